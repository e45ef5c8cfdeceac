Option Explicit On
Imports System.Collections.Specialized
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Xml.XPath
Imports WelviNo

''' <summary>
''' One instance holds the state of one customer's payment work: contact fields, card or bank
''' fields, the gateway profile IDs, the last transaction ID, the subscription ID and the text of
''' the last result. Most methods read these fields instead of taking parameters, and write their
''' results back into them. The order of calls on one instance therefore matters, and one instance
''' should not be used from several threads at once. Card and eCheck charges go either as form posts
''' to the transact endpoint or through the AuthorizeNet SDK. Profile, subscription and reporting
''' calls go through the SOAP service at the URLs below.
''' </summary>
Public Class WC_AuthorizeNet

#Region "Constructors"

    Sub New(ByVal AuthNetUsername As String, ByVal AuthNetTransactionKey As String)

        ' This switches the culture of the whole calling thread, not only this object, and it
        ' stays in force after the object is gone. Amounts go to the gateway as text through
        ' Double.ToString, and the form-post responses are split on commas. Under en-US, 12.5 is
        ' written "12.5", never "12,5". Keep this before any amount is formatted.
        System.Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        mstr_AuthNetUsername = AuthNetUsername
        mstr_AuthNetTransactionKey = AuthNetTransactionKey

    End Sub

    Sub New()

        ' This leaves the constructor credentials empty. Only PriorAuthorizationAndCapture reads
        ' them.
        System.Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")

    End Sub

#End Region

#Region " Variables Used Globally Within WC_AuthorizeNet Class "

#Region "Local Variables"
    'Username and Password required to process transaction.
    Private mstr_Username As String = ""
    Private mstr_Password As String = ""
    ''' <summary>
    ''' Username and TransactionKey authenticate every SOAP call and AuthorizeCaptureEcheckSDK. They
    ''' are separate from the constructor credentials.
    ''' </summary>
    Private mstr_TransactionKey As String = ""

    'Hold the processing result that comes back from authorize.net
    Private mstr_ProcessingResult As String = ""

    'Hold the TransactionID returned from processing the transaction.
    'This will be need by other functions such as voiding a transaction.
    Private mstr_TransactionID As String = ""

    'Hold Authorization ID
    Private mstr_AuthorizationCode As String = ""

    'Hold contact ID
    Private mint_ProfileID As Integer = 0

    'Holds CustomerProfileID (owner)
    Private mlng_CustomerProfileID As Int64 = 0
    ''' <summary>
    ''' Set by CreateCustomerProfile (first ID returned) or CreateCustomerPaymentProfile. Charges,
    ''' voids, refunds, updates and deletes use whichever value it holds last.
    ''' </summary>
    Private mlng_CustomerPaymentProfileID As Int64 = 0

    '---Constant URL path to API services.---
    'PROD
    Private mstr_APIServiceURL As String = My.Settings.AuthorizeNet_APIServiceURL

    'TEST
    Private mstr_APIServiceTestURL As String = My.Settings.AuthorizeNet_APIServiceTestURL

#End Region

#Region "Transaction information"

    'Hold all of the values being passed to the API.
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

    'Holds credit card information
    Private mstr_CardNumber As String = ""
    Private mstr_TypeOfCard As String = ""
    Private mint_MonthExpires As Integer = 0
    Private mint_YearExpires As Integer = 0
    Private mstr_SecurityCode As String = ""

    'Hold bank information
    Private mstr_BankName As String = ""
    Private mstr_RoutingNumber As String = ""
    Private mstr_AccountNumber As String = ""
    Private mstr_NameOnAccount As String = ""
    ''' <summary>
    ''' AccountType uses the web service's enum and is read by the profile methods and
    ''' AuthorizeCaptureEcheckSDK. CreateARBSubscription reads BankAccountType instead, so a caller
    ''' using both paths sets both.
    ''' </summary>
    Private mint_AccountType As ws_AuthorizeNetServiceAPI.BankAccountTypeEnum = ws_AuthorizeNetServiceAPI.BankAccountTypeEnum.checking

    'Hold amount to authorized, and DB amount.
    Private mdbl_Amount As Double = 0

    'AuthorizeNet specific
    Private mstr_AuthNetUsername As String = ""
    ''' <summary>
    ''' These two fields are set only by the credentialed constructor and read only by
    ''' PriorAuthorizationAndCapture. Profile, subscription, reporting and AuthorizeCaptureEcheckSDK
    ''' calls use the Username and TransactionKey properties instead. The direct charge, void and
    ''' credit methods take their credentials as arguments.
    ''' </summary>
    Private mstr_AuthNetTransactionKey As String = ""

    'ARB specifics
    Private mint_BillingCycle As Integer = 0
    Private mdat_StartDate As Date = "1900-01-01"
    ''' <summary>
    ''' This default is sent as the total number of occurrences unless the caller changes
    ''' BillingCycleOccurrences.
    ''' </summary>
    Private mint_BillingCycleOccurrences As Integer = 9999
    Public Enum BankAccountTypeEnum
        Checking = 0
        BusinessChecking = 1
        Savings = 2
    End Enum
    Public Enum PaymentTypeEnum
        CreditCard = 0
        BankAccount = 1
    End Enum
    ''' <summary>
    ''' BankAccountType and PaymentType are read only by CreateARBSubscription.
    ''' </summary>
    Private mobj_BankAccountType As BankAccountTypeEnum
    Private mobj_PaymentType As PaymentTypeEnum
    Public Enum BillingCycleIntervalUnitsEnum
        Days = 0
        Months = 1
    End Enum
    Private mobj_BillingCycleIntervalUnits As BillingCycleIntervalUnitsEnum
    Private mstr_Description As String = ""

    ''' <summary>
    ''' Filled by CreateARBSubscription. The status and cancel calls read it, so it must be set
    ''' through the property on a new instance.
    ''' </summary>
    Private mint_SubscriptionID As Integer = 0
    ''' <summary>
    ''' This chooses the SOAP test URL for profile, subscription and reporting calls.
    ''' AuthorizePayment and AuthorizePaymentSDK overwrite it.
    ''' </summary>
    Private mbol_IsTestMode As Boolean = False
#End Region

#End Region

#Region "Properties"
    Property ProcessingResult() As String
        Get
            Return mstr_ProcessingResult
        End Get
        Set(ByVal value As String)
            mstr_ProcessingResult = value
        End Set
    End Property

    Public Property Username() As String
        Get
            Return mstr_Username
        End Get
        Set(ByVal Value As String)
            mstr_Username = Value
        End Set
    End Property

    Public ReadOnly Property Password() As String
        Get
            Return mstr_Password
        End Get
    End Property

    Public Property TransactionKey() As String
        Get
            Return mstr_TransactionKey
        End Get
        Set(ByVal Value As String)
            mstr_TransactionKey = Value
        End Set
    End Property

    ''' <summary>
    ''' This is read-only. Only the charge, void and credit methods of this class assign it, and the
    ''' profile void and refund send it back to the gateway.
    ''' </summary>
    Public ReadOnly Property TransactionID() As String
        Get
            Return mstr_TransactionID
        End Get
    End Property

    Public ReadOnly Property AuthorizationCode() As String
        Get
            Return mstr_AuthorizationCode
        End Get
    End Property

    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal Value As Integer)
            mint_ProfileID = Value
        End Set
    End Property

    Public Property CustomerProfileID() As Int64
        Get
            Return mlng_CustomerProfileID
        End Get
        Set(ByVal Value As Int64)
            mlng_CustomerProfileID = Value
        End Set
    End Property

    Public Property CustomerPaymentProfileID() As Int64
        Get
            Return mlng_CustomerPaymentProfileID
        End Get
        Set(ByVal Value As Int64)
            mlng_CustomerPaymentProfileID = Value
        End Set
    End Property

    Public Property FirstName() As String
        Get
            Return mstr_FirstName
        End Get
        Set(ByVal Value As String)
            mstr_FirstName = Value
        End Set
    End Property

    Public Property LastName() As String
        Get
            Return mstr_LastName
        End Get
        Set(ByVal Value As String)
            mstr_LastName = Value
        End Set
    End Property

    Public Property Address() As String
        Get
            Return mstr_Address
        End Get
        Set(ByVal Value As String)
            mstr_Address = Value
        End Set
    End Property

    Public Property City() As String
        Get
            Return mstr_City
        End Get
        Set(ByVal Value As String)
            mstr_City = Value
        End Set
    End Property

    Public Property State() As String
        Get
            Return mstr_State
        End Get
        Set(ByVal Value As String)
            mstr_State = Value
        End Set
    End Property

    Public Property Zip() As String
        Get
            Return mstr_Zip
        End Get
        Set(ByVal Value As String)
            mstr_Zip = Value
        End Set
    End Property

    Public Property Country() As String
        Get
            Return mstr_Country
        End Get
        Set(ByVal Value As String)
            mstr_Country = Value
        End Set
    End Property

    Public Property PhoneNumber() As String
        Get
            Return mstr_PhoneNumber
        End Get
        Set(ByVal Value As String)
            mstr_PhoneNumber = Value
        End Set
    End Property

    Property Email() As String
        Get
            Return mstr_Email
        End Get
        Set(ByVal Value As String)
            mstr_Email = Value
        End Set
    End Property

    Public Property Company() As String
        Get
            Return mstr_Company
        End Get
        Set(ByVal Value As String)
            mstr_Company = Value
        End Set
    End Property

    Public Property CardNumber() As String
        Get
            Return mstr_CardNumber
        End Get
        Set(ByVal Value As String)
            mstr_CardNumber = Value
        End Set
    End Property

    Public Property TypeOfCard() As String
        Get
            Return mstr_TypeOfCard
        End Get
        Set(ByVal Value As String)
            mstr_TypeOfCard = Value
        End Set
    End Property

    Public Property MonthExpires() As Integer
        Get
            Return mint_MonthExpires
        End Get
        Set(ByVal Value As Integer)
            mint_MonthExpires = Value
        End Set
    End Property

    Public Property YearExpires() As Integer
        Get
            Return mint_YearExpires
        End Get
        Set(ByVal Value As Integer)
            mint_YearExpires = Value
        End Set
    End Property

    Public Property SecurityCode() As String
        Get
            Return mstr_SecurityCode
        End Get
        Set(ByVal Value As String)
            mstr_SecurityCode = Value
        End Set
    End Property

    Public Property BankName() As String
        Get
            Return mstr_BankName
        End Get
        Set(ByVal Value As String)
            mstr_BankName = Value
        End Set
    End Property

    Public Property RoutingNumber() As String
        Get
            Return mstr_RoutingNumber
        End Get
        Set(ByVal Value As String)
            mstr_RoutingNumber = Value
        End Set
    End Property

    Public Property AccountNumber() As String
        Get
            Return mstr_AccountNumber
        End Get
        Set(ByVal Value As String)
            mstr_AccountNumber = Value
        End Set
    End Property

    Public Property NameOnAccount() As String
        Get
            Return mstr_NameOnAccount
        End Get
        Set(ByVal Value As String)
            mstr_NameOnAccount = Value
        End Set
    End Property

    Public Property AccountType() As ws_AuthorizeNetServiceAPI.BankAccountTypeEnum
        Get
            Return mint_AccountType
        End Get
        Set(ByVal Value As ws_AuthorizeNetServiceAPI.BankAccountTypeEnum)
            mint_AccountType = Value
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
    Public Property BillingCycle() As Integer
        Get
            Return mint_BillingCycle
        End Get
        Set(ByVal Value As Integer)
            mint_BillingCycle = Value
        End Set
    End Property

    Public Property StartDate() As Date
        Get
            Return mdat_StartDate
        End Get
        Set(ByVal Value As Date)
            mdat_StartDate = Value
        End Set
    End Property

    Public Property BillingCycleOccurrences() As Integer
        Get
            Return mint_BillingCycleOccurrences
        End Get
        Set(ByVal Value As Integer)
            mint_BillingCycleOccurrences = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mstr_Description
        End Get
        Set(ByVal Value As String)
            mstr_Description = Value
        End Set
    End Property

    Public Property SubscriptionID() As Integer
        Get
            Return mint_SubscriptionID
        End Get
        Set(ByVal Value As Integer)
            mint_SubscriptionID = Value
        End Set
    End Property
    Public Property IsTestMode() As Boolean
        Get
            Return mbol_IsTestMode
        End Get
        Set(ByVal bol_Value As Boolean)
            mbol_IsTestMode = bol_Value
        End Set
    End Property
    Public Property BankAccountType() As BankAccountTypeEnum
        Get
            Return mobj_BankAccountType
        End Get
        Set(ByVal Value As BankAccountTypeEnum)
            mobj_BankAccountType = Value
        End Set
    End Property

    Public Property PaymentType() As PaymentTypeEnum
        Get
            Return mobj_PaymentType
        End Get
        Set(ByVal Value As PaymentTypeEnum)
            mobj_PaymentType = Value
        End Set
    End Property

    Public Property BillingCycleIntervalUnits() As BillingCycleIntervalUnitsEnum
        Get
            Return mobj_BillingCycleIntervalUnits
        End Get
        Set(ByVal Value As BillingCycleIntervalUnitsEnum)
            mobj_BillingCycleIntervalUnits = Value
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' This charges a card with AUTH_CAPTURE through the AuthorizeNet SDK. It returns True only
    ''' when the gateway reports success. It can throw only for a malformed expiry month or year,
    ''' before anything is sent.
    ''' </summary>
    Function AuthorizePaymentSDK(ByVal AuthNetUsername As String, ByVal AuthNetTransactionKey As String, ByVal CCTrans As WC_CreditCardTransaction, ByVal ChangedBy As String, lstRevenueItems As List(Of WC_RevenueItem), Optional ByVal bolTestMode As Boolean = False, Optional ByVal EventList As WC_Event = Nothing, Optional ByVal InvoiceNum As Integer = 0, Optional ByVal lstInvoiceLineItems As List(Of WC_InvoiceLineItem) = Nothing) As Boolean
        'This function puts together the transaction to be processed.
        'The following sections look up the necessary information based on the user selected options.
        Dim bolSuccess As Boolean = False

        ' Either flag turns on test mode. The result is stored in the instance field, so any later
        ' profile or subscription call on this object also goes to the SOAP test URL.
        mbol_IsTestMode = bolTestMode
        If Not (mbol_IsTestMode) Then
            mbol_IsTestMode = CCTrans.TestMode
        End If

        'Param #1 is the username.
        Dim strUsername As String = AuthNetUsername

        'Param #2 is transaction key.
        Dim strTransactionKey As String = AuthNetTransactionKey


        Dim nvcString As New Specialized.NameValueCollection(30), nvcResponse As New Specialized.NameValueCollection(30)

        Dim strErrorText As String = ""

        'Separate the expire date back out into month and year
        Dim strExpireDate As String = ""
        Dim strMonthExpires As String = CCTrans.ValidThruMonth
        Dim strYearExpires As String = CCTrans.ValidThruYear

        ' A one-digit month is padded here, so the Select below always sees 2 or more digits. A
        ' month of 3 or more digits throws.
        If strMonthExpires.ToString.Length = 1 Then strMonthExpires = "0" & strMonthExpires

        Dim intLEN As Integer

        'Make sure that the Month and year fields are formatted correctly.
        intLEN = strMonthExpires.ToString.Length
        Select Case intLEN
            Case 1
                strMonthExpires = "0" & strMonthExpires
            Case 2
                strMonthExpires = strMonthExpires
            Case Else
                Throw New System.Exception("Expire Month must have 1 or 2 digits.")
        End Select

        intLEN = strYearExpires.ToString.Length
        Select Case intLEN
            Case 2
                ' A two-digit year is read as 20xx, so "27" becomes "2027". Any other length than
                ' 2 or 4 throws before any request is built.
                strYearExpires = "20" & strYearExpires
            Case 4
                strYearExpires = strYearExpires
            Case Else
                Throw New System.Exception("Expire Year must have 2 or 4 digits.")
        End Select
        ' The expiry is sent as MMYYYY. For example, month "3" and year "27" give "032027".
        strExpireDate = strMonthExpires & strYearExpires

        ' A non-empty invoice line list takes precedence, and the revenue items are then ignored
        ' completely. An empty invoice list, or Nothing, falls back to the revenue items. The same
        ' precedence decides both the description and the line items below.
        Dim intNumItems As Integer = 0

        '---First decide how many items we will be dealing with, maybe there will be a sub to the event as well.---
        If Not (lstInvoiceLineItems Is Nothing) AndAlso lstInvoiceLineItems.Any Then
            ' Invoice line item mode
            intNumItems += lstInvoiceLineItems.Count
        ElseIf Not (lstRevenueItems Is Nothing) Then
            ' Legacy Revenue Item mode
            intNumItems += lstRevenueItems.Count
        End If


        If Not (EventList Is Nothing) Then intNumItems += 1

        'Format the description the right way.
        '---The Description is 255 characters long so this seems sufficient to display the different components.---
        Dim strDescription As String = ""
        If intNumItems > 0 Then
            Dim intRemainingLEN As Integer = 0
            ' Each item gets an equal share of the 255-character description, less 3 characters
            ' for the ", " separator. With 4 items, Int(255 / 4) = 63 and 63 - 3 = 60, so each
            ' piece is at most 60 characters plus 2 for the separator. That is 248 in all, or 246
            ' once the last separator is removed. At 85 items the share is 0, so every piece is
            ' empty. From 86 items the share is negative, and Strings.Left raises
            ' ArgumentException.
            intRemainingLEN = Int(255 / intNumItems) - 3
            If Not (lstInvoiceLineItems Is Nothing) AndAlso lstInvoiceLineItems.Any Then
                ' Invoice line item mode
                For Each item As WC_InvoiceLineItem In lstInvoiceLineItems
                    strDescription &= Strings.Left("RI:" & item.Descr, intRemainingLEN) & ", "
                Next
            ElseIf Not (lstRevenueItems Is Nothing) Then
                ' Legacy Revenue Item mode
                For Each item As WC_RevenueItem In lstRevenueItems
                    strDescription &= Strings.Left("RI:" & item.Descr, intRemainingLEN) & ", "
                Next
            End If

            If Not (EventList Is Nothing) Then strDescription &= Strings.Left("Event:" & EventList.EventName, intRemainingLEN) & ", "
            ' This strips the final ", ". intNumItems > 0 means at least one piece was appended,
            ' so the length is never below 2 here. The counting above and the appending here must
            ' pick the same list, or the piece count will not match the share computed for it.
            strDescription = strDescription.Substring(0, strDescription.Length - 2)

        Else
            strDescription = "SyvaTix Transaction"

        End If


        Dim ogateway As AuthorizeNet.Gateway = New AuthorizeNet.Gateway(strUsername, strTransactionKey)

        Dim oRequest As AuthorizeNet.AuthorizationRequest = New AuthorizeNet.AuthorizationRequest(CCTrans.CardNum, strExpireDate, New Decimal(CCTrans.Amount), strDescription)

        oRequest.Version = "3.1"
        oRequest.DelimData = "True"

        'Set Login/TransKey
        oRequest.Login = strUsername
        oRequest.TranKey = strTransactionKey

        oRequest.RelayResponse = "False"

        ' TestRequest follows only the bolTestMode argument. The gateway's TestMode further down
        ' follows the combined flag that also includes CCTrans.TestMode.
        If bolTestMode Then
            oRequest.TestRequest = "True"
        Else
            oRequest.TestRequest = "False"
        End If

        'The Gateway service'll respond with a delimited response
        oRequest.DelimChar = ","

        'Every field that contains text (text, address, city, etc) that may contain the
        'delimiting characters must be encapsulated (surrounded) by another character to indicate
        'the field contents. Here we will use the vertical bar ("|")
        'Encapsulation is required for any name or address data.
        'However, encapsulation is only required for variable length fields.
        oRequest.EncapChar = "|"

        oRequest.FirstName = CCTrans.CreditCardContactInfo.FirstName
        oRequest.LastName = CCTrans.CreditCardContactInfo.LastName
        oRequest.Address = (CCTrans.CreditCardContactInfo.Address1 + " " + CCTrans.CreditCardContactInfo.Address2).Trim
        oRequest.City = CCTrans.CreditCardContactInfo.City
        oRequest.State = CCTrans.CreditCardContactInfo.State
        oRequest.Zip = CCTrans.CreditCardContactInfo.Zip
        oRequest.Country = CCTrans.CreditCardContactInfo.Country
        If Not (CCTrans.CreditCardContactInfo.OrgName.Trim = "") Then oRequest.Company = CCTrans.CreditCardContactInfo.OrgName

        If InvoiceNum > 0 Then oRequest.InvoiceNum = InvoiceNum


        'Assign all the pertinent information to be processed.
        oRequest.DuplicateWindow = "30"
        oRequest.CardNum = CCTrans.CardNum
        oRequest.ExpDate = strExpireDate
        oRequest.CardCode = CCTrans.CVV2
        oRequest.Method = "CC"
        oRequest.Type = "AUTH_CAPTURE"

        'Line Items will be used to simulate multiple Revenue String/UnitPrice combinations.
        'The description field will have the full Revenue String in it.
        'The UnitPrice field will hold the amount for each Revenue String.
        oRequest.Amount = Left(CCTrans.Amount.ToString, 15)

        ' Item IDs run item1, item2 and so on across the revenue or invoice lines and then the
        ' event line, so they stay unique within one request.
        Dim intLINO As Integer = 1
        If Not (lstInvoiceLineItems Is Nothing) AndAlso lstInvoiceLineItems.Any Then
            ' Invoice line item mode
            For Each item As WC_InvoiceLineItem In lstInvoiceLineItems

                ' A zero or negative quantity is sent as 1. This also keeps the division below
                ' away from zero.
                Dim quantity As Integer = Math.Max(1, item.Quantity)
                ' The unit price is the adjusted amount due spread over the quantity and rounded
                ' to cents. For example, 10.00 over 3 gives 3.33, so quantity times unit price
                ' (9.99) can differ from the amount due by a few cents.
                Dim unitPrice As Decimal = Math.Round(item.AdjustedAmountDue / quantity, 2, MidpointRounding.AwayFromZero)
                Dim descr As String = Left("Changed by: " & ChangedBy & ", Revenue Item: " & item.Descr, 255)
                oRequest.AddLineItem("item" & intLINO, "payment", descr, quantity, unitPrice, False)

                intLINO += 1

            Next item
        ElseIf Not (lstRevenueItems Is Nothing) Then
            ' Legacy Revenue Item mode
            If lstRevenueItems.Count > 0 And CCTrans.Amount.ToString.Length < 9 Then
                ' Revenue lines are sent only while the amount's text is shorter than 9
                ' characters. 1234.56 is "1234.56" (7) and gets lines; 123456.78 is 9 characters
                ' and gets none. Invoice lines above have no such limit here, and the event line
                ' below is added either way.
                Dim descr As String

                For Each item As WC_RevenueItem In lstRevenueItems
                    descr = Left("Changed by: " & ChangedBy & ", Revenue Item: " & item.Descr, 255)
                    oRequest.AddLineItem("item" & intLINO, "payment", descr, 1, New Decimal(item.UnitPrice), False)

                    intLINO += 1
                Next item
            End If
        End If

        If Not (EventList Is Nothing) Then
            Dim descr As String = Left("Event ID: " & EventList.EventId & ", Event Name: " & EventList.EventName, 255)
            ' The event line carries the whole transaction amount as its unit price, not a share
            ' of it.
            oRequest.AddLineItem("item" & intLINO, "payment", descr, 1, New Decimal(CCTrans.Amount), False)
            intLINO += 1
        End If


        'Send the request to authorize.net
        Try

            'If we are not in test mode, then set it to NOT BE IN TEST MODE for live processing.
            If mbol_IsTestMode = True Then
                ogateway.TestMode = True
            Else
                ogateway.TestMode = False
            End If

            'Set the response from authorize.net to our local objects/variables.
            Dim oResponse As AuthorizeNet.GatewayResponse

            oResponse = DirectCast(ogateway.Send(oRequest), AuthorizeNet.GatewayResponse)

            ' RawResponse positions are not the positions of the split string in AuthorizePayment:
            ' the transaction ID is at 13 here and at 6 there. It is stored before the success
            ' check, so a decline also sets it.
            mstr_TransactionID = oResponse.RawResponse.GetValue(13).ToString

            'Set the Authorization code to that of the TransactionID
            'There is no authorization code anymore that we are aware of.  Setting both equal to the TransactionID just in case.
            mstr_AuthorizationCode = mstr_TransactionID


            '---CHECK THE SUCCESS OF THE TRANSACTION, AND PROCESS ACCORDINGLY---
            If CInt(oResponse.RawResponse.GetValue(1)) = 1 Then
                ' Element 1 equal to 1 is the only success case. Element 9 is shown as the
                ' authorization code.
                mstr_ProcessingResult = "Success.  Authorization Code " & oResponse.RawResponse.GetValue(9).ToString & " TransactionID " & mstr_TransactionID
                bolSuccess = True
            Else
                ' The message is element 7 (text) followed by element 5 (reason code) in
                ' parentheses.
                strErrorText = oResponse.RawResponse.GetValue(7).ToString & " (" & oResponse.RawResponse.GetValue(5).ToString & ")"

                Dim strCardCodeResponse As String

                'Check to see if the card code is in decline status.  Update the error message accordingly if so.
                If CInt(oResponse.RawResponse.GetValue(5)) = 6 Then
                    ' When reason code 5 is 6, the letter in element 11 adds a card-code
                    ' explanation. Any letter not listed adds nothing.
                    strCardCodeResponse = oResponse.RawResponse.GetValue(11).ToString.ToUpper
                    Select Case strCardCodeResponse
                        Case "N"
                            strErrorText += "Card Code does not match."
                        Case "P"
                            strErrorText += "Card Code was not processed."
                        Case "S"
                            strErrorText += "Card Code should be on card but was not indicated."
                        Case "U"
                            strErrorText += "Issuer was not certified for Card Code."
                    End Select
                End If

                'Save the error text to the result variable.
                mstr_ProcessingResult = strErrorText
            End If

        Catch exc As System.Exception
            ' Gateway and network failures do not propagate from this method. Only the message is
            ' kept in ProcessingResult, and the method returns False. Only the expiry checks above
            ' throw.
            mstr_ProcessingResult = exc.Message
        End Try

        Return bolSuccess

    End Function

    ''' <summary>
    ''' This returns one text line for each transaction in each reported transaction's batch. Every
    ''' reported transaction costs two SOAP calls: its details and its whole batch list.
    ''' </summary>
    Function LookupTransactions(ByVal AuthNetUsername As String, ByVal AuthNetTransKey As String) As String

        Dim gateway As New AuthorizeNet.ReportingGateway(AuthNetUsername, AuthNetTransKey)
        Dim transactionList As List(Of AuthorizeNet.Transaction) = gateway.GetTransactionList()

        Dim CheckHistory As List(Of ws_AuthorizeNetServiceAPI.TransactionSummaryType) = New List(Of ws_AuthorizeNetServiceAPI.TransactionSummaryType)
        Dim SB As StringBuilder = New StringBuilder

        Dim AuthNetSoapAPIGateway As IG_AuthNetSoapAPIUtilities = New IG_AuthNetSoapAPIUtilities()
        AuthNetSoapAPIGateway.APIURL = mstr_APIServiceTestURL
        AuthNetSoapAPIGateway.Username = AuthNetUsername
        AuthNetSoapAPIGateway.TransactionKey = AuthNetTransKey

        ' The batch list is fetched again for every reported transaction, even when several share
        ' one batch.
        For Each transaction As AuthorizeNet.Transaction In transactionList
            Dim response As ws_AuthorizeNetServiceAPI.GetTransactionDetailsResponseType = AuthNetSoapAPIGateway.Service.GetTransactionDetails(AuthNetSoapAPIGateway.MerchantAuthentication, transaction.TransactionID)
            Dim listRequest As ws_AuthorizeNetServiceAPI.GetTransactionListRequestType = New ws_AuthorizeNetServiceAPI.GetTransactionListRequestType
            listRequest.batchId = response.transaction.batch.batchId
            Dim transactionDetails As ws_AuthorizeNetServiceAPI.GetTransactionListResponseType = AuthNetSoapAPIGateway.Service.GetTransactionList(AuthNetSoapAPIGateway.MerchantAuthentication, listRequest)

            Dim SB2 As StringBuilder = New StringBuilder

            For Each transactionSummary As ws_AuthorizeNetServiceAPI.TransactionSummaryType In transactionDetails.transactions
                Dim LineItem As String = String.Format("Response {0}, Response Reason {1}, AVS Code {2}, Auth Code {3}, Transactio Id {4}, Method {5}, Card Type {6}, First Name {7}, Last Name {8}, Account Number {9}, Ammount {10}, Subscription {11}, Date Submit {12}", response.transaction.responseCode, response.transaction.responseReasonDescription, response.transaction.AVSResponse, response.transaction.authCode, transaction.TransactionID, response.transaction.transactionType, transactionSummary.accountType, transaction.FirstName, transaction.LastName, transactionSummary.accountNumber, transaction.SettleAmount, transactionSummary.subscription.id, transaction.DateSubmitted.ToString("MM/dd/yyyy"))
                SB.AppendLine(LineItem)
            Next
        Next

        Return SB.ToString

    End Function
    ''' <summary>
    ''' This charges a card with AUTH_CAPTURE by posting form fields to the transact endpoint. It
    ''' returns True only when response field 0 is "1". Unlike AuthorizePaymentSDK, a network or
    ''' parse failure propagates to the caller. This path has no invoice line item mode.
    ''' </summary>
    Function AuthorizePayment(ByVal AuthNetUsername As String, ByVal AuthNetTransactionKey As String, ByVal CCTrans As WC_CreditCardTransaction, ByVal ChangedBy As String, lstRevenueItems As List(Of WC_RevenueItem), Optional ByVal bolTestMode As Boolean = False, Optional ByVal EventList As WC_Event = Nothing, Optional ByVal InvoiceNum As Integer = 0) As Boolean
        'This function puts together the transaction to be processed.
        'The following sections look up the necessary information based on the user selected options.
        Dim bolSuccess As Boolean = False

        ' Either flag turns on test mode. The result is stored in the instance field, so later
        ' profile and subscription calls on this object use the SOAP test URL as well.
        mbol_IsTestMode = bolTestMode
        If Not (mbol_IsTestMode) Then
            mbol_IsTestMode = CCTrans.TestMode
        End If

        'Param #1 is the version.
        Dim strVersion As String = "3.1"

        'Param #2 is the username.
        Dim strUsername As String = AuthNetUsername

        'Param #3 is transaction key.
        Dim strTransactionKey As String = AuthNetTransactionKey

        Dim wbcCreditCardTransaction As System.Net.WebClient = New WebClient()

        Dim nvcString As New Specialized.NameValueCollection(30), nvcResponse As New Specialized.NameValueCollection(30)
        Dim bytResponse() As Byte
        Dim strResponse() As String

        Dim strErrorText As String = ""

        'This section takes the input fields and converts them to the proper format
        'for the NameValueCollection.  The name side of the collection must be string,
        'but the value side must be of type object.  This is why almost every value
        'is converted from a string to a numerical value while being added to the collection.

        'Separate the expire date back out into month and year
        Dim strExpireDate As String = ""
        Dim strMonthExpires As String = CCTrans.ValidThruMonth
        Dim strYearExpires As String = CCTrans.ValidThruYear

        If strMonthExpires.ToString.Length = 1 Then strMonthExpires = "0" & strMonthExpires

        Dim intLEN As Integer

        'Make sure that the Month and year fields are formatted correctly.
        intLEN = strMonthExpires.ToString.Length
        Select Case intLEN
            Case 1
                strMonthExpires = "0" & strMonthExpires
            Case 2
                strMonthExpires = strMonthExpires
            Case Else
                Throw New System.Exception("Expire Month must have 1 or 2 digits.")
        End Select

        intLEN = strYearExpires.ToString.Length
        Select Case intLEN
            Case 2
                strYearExpires = "20" & strYearExpires
            Case 4
                strYearExpires = strYearExpires
            Case Else
                Throw New System.Exception("Expire Year must have 2 or 4 digits.")
        End Select
        strExpireDate = strMonthExpires & strYearExpires

        'Assign the values to the name-value collection. Note that these values need to
        'be passed to the authorize.net object with the proper datatype otherwise a null
        'exception error will occur.
        nvcString.Add("x_version", strVersion)
        nvcString.Add("x_delim_data", "True")
        nvcString.Add("x_login", strUsername)
        nvcString.Add("x_tran_key", strTransactionKey)

        nvcString.Add("x_relay_response", "False")

        'For testing purposes.
        If bolTestMode = True Then
            ' x_test_request follows only the bolTestMode argument. The endpoint chosen below
            ' follows the combined flag that also includes CCTrans.TestMode.
            nvcString.Add("x_test_request", "True")
        Else
            nvcString.Add("x_test_request", "False")
        End If

        'The Gateway service'll respond with a delimited response
        'string that we'll apporpriately parse.
        nvcString.Add("x_delim_char", ",")

        'Every field that contains text (text, address, city, etc) that may contain the
        'delimiting characters must be encapsulated (surrounded) by another character to indicate
        'the field contents. Here we will use the vertical bar ("|")
        'Encapsulation is required for any name or address data.
        'However, encapsulation is only required for variable length fields.
        nvcString.Add("x_encap_char", "|")

        nvcString.Add("x_first_name", CCTrans.CreditCardContactInfo.FirstName)
        nvcString.Add("x_last_name", CCTrans.CreditCardContactInfo.LastName)
        nvcString.Add("x_address", (CCTrans.CreditCardContactInfo.Address1 + " " + CCTrans.CreditCardContactInfo.Address2).Trim)
        nvcString.Add("x_city", CCTrans.CreditCardContactInfo.City)
        nvcString.Add("x_state", CCTrans.CreditCardContactInfo.State)
        nvcString.Add("x_zip", CCTrans.CreditCardContactInfo.Zip)
        nvcString.Add("x_country", CCTrans.CreditCardContactInfo.Country)
        If Not (CCTrans.CreditCardContactInfo.OrgName.Trim = "") Then nvcString.Add("x_company", CCTrans.CreditCardContactInfo.OrgName)

        If InvoiceNum > 0 Then nvcString.Add("x_invoice_num", InvoiceNum)

        Dim intNumItems As Integer = 0

        '---First decide how many items we will be dealing with, maybe there will be a sub to the event as well.---
        If Not (lstRevenueItems Is Nothing) Then intNumItems += lstRevenueItems.Count
        If Not (EventList Is Nothing) Then intNumItems += 1

        Dim intLINO As Integer = 1
        Dim strDescription As String = ""

        ' This uses "/ " as the separator where the SDK methods use ", ". Both are 2 characters,
        ' so the share formula and the strip below still hold. For example, two revenue items and
        ' an event give 255 / 3 = 85, less 3 = 82 characters per piece.
        If intNumItems > 0 Then
            Dim intRemainingLEN As Integer = 0
            intRemainingLEN = Int(255 / intNumItems) - 3
            If Not (lstRevenueItems Is Nothing) Then
                For Each item As WC_RevenueItem In lstRevenueItems
                    strDescription &= Strings.Left("RI:" & item.Descr, intRemainingLEN) & "/ "
                Next
            End If
            If Not (EventList Is Nothing) Then strDescription &= Strings.Left("Event:" & EventList.EventName, intRemainingLEN) & "/ "
            strDescription = strDescription.Substring(0, strDescription.Length - 2)
            nvcString.Add("x_description", strDescription)
        Else
            strDescription = "SyvaTix Transaction"
            nvcString.Add("x_description", strDescription)
        End If

        ' The gateway treats a repeat of the same charge within this window as a duplicate.
        ' Retries of an identical charge inside it are rejected, not charged twice.
        nvcString.Add("x_duplicate_window", "30")
        nvcString.Add("x_card_num", CCTrans.CardNum)
        nvcString.Add("x_exp_date", strExpireDate)
        nvcString.Add("x_card_code", CCTrans.CVV2)


        nvcString.Add("x_method", "CC")
        nvcString.Add("x_type", "AUTH_CAPTURE")

        ' The amount is sent as text cut to 15 characters, formatted under the en-US culture set
        ' in the constructor.
        nvcString.Add("x_amount", Left(CCTrans.Amount.ToString, 15))
        ' Only this charge path sends a currency code. The SDK charge paths leave it to the
        ' account default.
        nvcString.Add("x_currency_code", "USD")

        'Line Items will be used to simulate multiple Revenue String/UnitPrice combinations.
        'The description field will have the full Revenue String in it.
        'The UnitPrice field will hold the amount for each Revenue String.
        If Not (lstRevenueItems Is Nothing) Then
            ' 1234.56 is written "1234.56" (7 characters) and gets lines; 123456.78 is 9
            ' characters and gets none. The event line below is added either way.
            If lstRevenueItems.Count > 0 And CCTrans.Amount.ToString.Length < 9 Then
                For Each item As WC_RevenueItem In lstRevenueItems
                    strDescription = Left("Changed by: " & ChangedBy & " / Revenue Item: " & item.Descr, 255)
                    ' Fields are separated by "<|>": id, name, description, quantity, unit price
                    ' and taxable flag. This is the same order as the AddLineItem arguments in the
                    ' SDK methods. UnitPrice.ToString depends on the thread culture set in the
                    ' constructor.
                    nvcString.Add("x_line_item", "item" & intLINO & "<|>payment<|>" & strDescription & "<|>1<|>" & item.UnitPrice.ToString & "<|>0")
                    intLINO += 1
                Next item
            End If
        End If

        If Not (EventList Is Nothing) Then
            strDescription = Left("Event ID: " & EventList.EventId & " / Event Name: " & EventList.EventName, 255)
            ' The event line carries the whole transaction amount as its unit price.
            nvcString.Add("x_line_item", "item" & intLINO & "<|>payment<|>" & strDescription & "<|>1<|>" & CCTrans.Amount.ToString & "<|>0")
            intLINO += 1
        End If

        'Send the request to authorize.net
        Try

            'If we are not in test mode, then set it to NOT BE IN TEST MODE for live processing.
            If mbol_IsTestMode Then
                ' The endpoint follows the combined test flag set at the top of the method.
                wbcCreditCardTransaction.BaseAddress = My.Settings.AuthorizeNet_GatewayTestURL
            Else
                wbcCreditCardTransaction.BaseAddress = My.Settings.AuthorizeNet_GatewayURL
            End If

            bytResponse = wbcCreditCardTransaction.UploadValues(wbcCreditCardTransaction.BaseAddress, "POST", nvcString)
            ' Fields are split on the x_delim_char sent above. Each field arrives wrapped in the
            ' x_encap_char "|", which every read below trims off. Changing either request field
            ' means changing this parsing too.
            strResponse = System.Text.Encoding.ASCII.GetString(bytResponse).Split(",".ToCharArray())

            ' Field 6 is read as the transaction ID. It is stored before the success check, so it
            ' is also filled in on a declined charge.
            mstr_TransactionID = strResponse(6).Trim(Char.Parse("|"))

            'Set the Authorization code to that of the TransactionID
            'There is no authorization code anymore that we are aware of.  Setting both equal to the TransactionID just in case.
            mstr_AuthorizationCode = mstr_TransactionID

            '---CHECK THE SUCCESS OF THE TRANSACTION, AND PROCESS ACCORDINGLY---
            If strResponse(0).Trim(Char.Parse("|")) = "1" Then
                ' Field 4 is shown as the authorization code.
                mstr_ProcessingResult = "Success.  Authorization Code " & strResponse(4).Trim(Char.Parse("|")) & " TransactionID " & mstr_TransactionID
                bolSuccess = True
            Else
                ' The message is field 3 (text) followed by field 2 (reason code) in parentheses.
                ' The card-code and AVS checks below add detail only for reason codes "44" and
                ' "45".
                strErrorText = strResponse(3).Trim(Char.Parse("|")) & " (" & strResponse(2).Trim(Char.Parse("|")) & ")"

                'Check to see if the card code is in decline status.  Update the error message accordingly if so.
                If strResponse(2).Trim(Char.Parse("|")) = "44" Then
                    ' For reason "44", field 38 holds the card-code letter. Letters not listed add
                    ' nothing.
                    Select Case strResponse(38).Trim(Char.Parse("|"))
                        Case "N"
                            strErrorText += "Card Code does not match."
                        Case "P"
                            strErrorText += "Card Code was not processed."
                        Case "S"
                            strErrorText += "Card Code should be on card but was not indicated."
                        Case "U"
                            strErrorText += "Issuer was not certified for Card Code."
                    End Select
                End If

                'Check to see if the AVS code is in decline status.  Update the error message accordingly if so.
                If strResponse(2).Trim(Char.Parse("|")) = "45" Then
                    ' For reason "45", field 5 holds the AVS letter. Letters not listed add
                    ' nothing.
                    Select Case strResponse(5).Trim(Char.Parse("|"))
                        Case "A"
                            strErrorText += " the zip code entered does not match the billing address."
                        Case "B"
                            strErrorText += " no information was provided for the AVS check."
                        Case "E"
                            strErrorText += " a general error occurred in the AVS system."
                        Case "G"
                            strErrorText += " the credit card was issued by a non-US bank."
                        Case "N"
                            strErrorText += " neither the entered street address nor zip code matches the billing address."
                        Case "P"
                            strErrorText += " AVS is not applicable for this transaction."
                        Case "R"
                            strErrorText += " please retry the transaction; the AVS system was unavailable or timed out."
                        Case "S"
                            strErrorText += " the AVS service is not supported by your credit card issuer."
                        Case "U"
                            strErrorText += " address information is unavailable for the credit card."
                        Case "W"
                            strErrorText += " the 9 digit zip code matches, but the street address does not."
                        Case "Z"
                            strErrorText += " the zip code matches, but the address does not."
                    End Select
                End If

                'Save the error text to the result variable.
                mstr_ProcessingResult = strErrorText
            End If

        Catch exc As System.Exception
            ' Failures reach the caller here, unlike AuthorizePaymentSDK, which only records the
            ' message.
            Throw exc
        End Try

        Return bolSuccess

    End Function

    ''' <summary>
    ''' The TransactionKey parameter is the gateway ID of the charge to void and is sent as
    ''' x_trans_id. It is not an API key. This returns True only when response field 0 is "1".
    ''' </summary>
    Function VoidTransaction(ByVal AuthNetUsername As String, ByVal AuthNetTransactionKey As String, ByVal TransactionKey As String, Optional ByVal bolTestMode As Boolean = False) As Boolean
        'This function voids a previous transaction. The Reference Transaction ID is the ID of
        'the original transaction to be voided. Note that only unsettled Transaction are eligible for
        'voiding. Therefore, the original transaction will exists within the current batch which is open.

        Dim bolSuccess As Boolean = False

        'Param #1 is the version.
        Dim strVersion As String = "3.1"

        'Param #2 is the username.
        Dim strUsername As String = AuthNetUsername

        'Param #3 is transaction key.
        Dim strTransactionKey As String = AuthNetTransactionKey


        Dim wbcCreditCardTransaction As System.Net.WebClient = New WebClient()

        Dim nvcString As New Specialized.NameValueCollection(30), nvcResponse As New Specialized.NameValueCollection(30)
        Dim bytResponse() As Byte
        Dim strResponse() As String

        Dim strErrorText As String = ""

        'Set Version and Login/TransKey
        nvcString.Add("x_version", strVersion)
        nvcString.Add("x_delim_data", "True")
        nvcString.Add("x_login", strUsername)
        nvcString.Add("x_tran_key", strTransactionKey)

        'Set Response header
        nvcString.Add("x_relay_response", "False")
        If bolTestMode = True Then
            nvcString.Add("x_test_request", "True")
        Else
            nvcString.Add("x_test_request", "False")
        End If

        'The Gateway service'll respond with a delimited response
        'string that we'll apporpriately parse.
        nvcString.Add("x_delim_char", ",")

        'Every field that contains text (text, address, city, etc) that may contain the
        'delimiting characters must be encapsulated (surrounded) by another character to indicate
        'the field contents. Here we will use the vertical bar ("|")
        'Encapsulation is required for any name or address data.
        'However, encapsulation is only required for variable length fields.
        nvcString.Add("x_encap_char", "|")

        'Void Gateway Funciton
        nvcString.Add("x_type", "VOID")
        nvcString.Add("x_trans_id", TransactionKey)

        'Send the request to authorize.net
        Try

            wbcCreditCardTransaction.BaseAddress = My.Settings.AuthorizeNet_GatewayURL
            bytResponse = wbcCreditCardTransaction.UploadValues(wbcCreditCardTransaction.BaseAddress, "POST", nvcString)
            strResponse = System.Text.Encoding.ASCII.GetString(bytResponse).Split(",".ToCharArray())

            mstr_TransactionID = strResponse(4).Trim(Char.Parse("|"))

            'Set the authorization code to the transaction ID.  This is because authorize.net discontinued 
            'passing a unique authorization code and now just passes the transaction ID for both.
            mstr_AuthorizationCode = mstr_TransactionID

            '---CHECK THE SUCCESS OF THE TRANSACTION, AND PROCESS ACCORDINGLY---
            If strResponse(0).Trim(Char.Parse("|")) = "1" Then
                mstr_ProcessingResult = "Transaction successfully voided.  Authorization Code " & strResponse(4).Trim(Char.Parse("|")) & " TransactionID " & strResponse(6).Trim(Char.Parse("|"))
                bolSuccess = True
            Else
                strErrorText = strResponse(3).Trim(Char.Parse("|")) & " (" & strResponse(2).Trim(Char.Parse("|")) & ")"
            End If

        Catch exc As System.Exception
            Throw exc
        End Try

        Return bolSuccess

    End Function

    ''' <summary>
    ''' This captures an earlier authorization. TransactionKey is that authorization's gateway ID,
    ''' sent as x_trans_id. The login and key come from the constructor, not from the Username and
    ''' TransactionKey properties.
    ''' </summary>
    Function PriorAuthorizationAndCapture(ByVal TransactionKey As String, Optional ByVal Amount As Double = 0, Optional ByVal bolTestMode As Boolean = False) As Boolean
        'This is essentially just the Capture portion of a previous authorization. This assumes that
        'someone has previously verified that there are enough funds to cover the transaction. By
        'submitting this transaction to the gateway, you are charging the customer.

        Dim bolSuccess As Boolean = False
        'Param #1 is the version.
        Dim strVersion As String = "3.1"

        'Param #2 is the username.
        Dim strUsername As String = mstr_AuthNetUsername

        'Param #3 is transaction key.
        Dim strTransactionKey As String = mstr_AuthNetTransactionKey


        Dim wbcCreditCardTransaction As System.Net.WebClient = New WebClient()

        Dim nvcString As New Specialized.NameValueCollection(30), nvcResponse As New Specialized.NameValueCollection(30)
        Dim bytResponse() As Byte
        Dim strResponse() As String

        Dim strErrorText As String = ""

        'Set Version and Login/TransKey
        nvcString.Add("x_version", strVersion)
        nvcString.Add("x_delim_data", "True")
        nvcString.Add("x_login", strUsername)
        nvcString.Add("x_tran_key", strTransactionKey)

        'Set Response header
        nvcString.Add("x_relay_response", "False")
        If bolTestMode = True Then
            nvcString.Add("x_test_request", "True")
        Else
            nvcString.Add("x_test_request", "False")
        End If

        'The Gateway service'll respond with a delimited response
        'string that we'll apporpriately parse.
        nvcString.Add("x_delim_char", ",")

        'Every field that contains text (text, address, city, etc) that may contain the
        'delimiting characters must be encapsulated (surrounded) by another character to indicate
        'the field contents. Here we will use the vertical bar ("|")
        'Encapsulation is required for any name or address data.
        'However, encapsulation is only required for variable length fields.
        nvcString.Add("x_encap_char", "|")
        ' An Amount of 0 means no amount is given, so the field is left out. A capture of exactly
        ' zero cannot be requested through this method.
        If Amount <> 0 Then nvcString.Add("x_amount", Strings.Left(Amount.ToString, 15))

        'Prior Authorization Gateway Function
        'This command will perform a capture on a prior authorized transaction.
        'Send a value for the authorization amount only if it is different from the original amount.
        'It is used in conjunction with AUTH_ONLY transaction type.
        nvcString.Add("x_type", "PRIOR_AUTH_CAPTURE")
        nvcString.Add("x_trans_id", TransactionKey)

        'Send the request to authorize.net
        Try

            wbcCreditCardTransaction.BaseAddress = My.Settings.AuthorizeNet_GatewayURL
            bytResponse = wbcCreditCardTransaction.UploadValues(wbcCreditCardTransaction.BaseAddress, "POST", nvcString)
            strResponse = System.Text.Encoding.ASCII.GetString(bytResponse).Split(",".ToCharArray())

            '---CHECK THE SUCCESS OF THE TRANSACTION, AND PROCESS ACCORDINGLY---
            If strResponse(0).Trim(Char.Parse("|")) = "1" Then
                mstr_ProcessingResult = "Success.  Authorization Code " & strResponse(4).Trim(Char.Parse("|")) & " TransactionID " & strResponse(6).Trim(Char.Parse("|"))
                bolSuccess = True
            Else
                strErrorText = strResponse(3).Trim(Char.Parse("|")) & " (" & strResponse(2).Trim(Char.Parse("|")) & ")"
            End If

        Catch exc As System.Exception
            Throw exc
        End Try

        Return bolSuccess

    End Function

    ''' <summary>
    ''' The TransactionKey parameter is the original charge's gateway ID, sent as x_trans_id. The
    ''' amount is always sent. The address fields go only when CCTrans is given.
    ''' </summary>
    Function CreditTransaction(ByVal AuthNetUsername As String, ByVal AuthNetTransactionKey As String, ByVal TransactionKey As String, ByVal CardNumber As String, ByVal Amount As Double, Optional ByVal bolTestMode As Boolean = False, Optional ByVal CCTrans As WC_CreditCardTransaction = Nothing) As Boolean
        'Can be used after a transaction has been settled to refund a purchase (post refund)
        'or before settlement to cancel a transaction
        'Takes full credit card number as input instead of just last four digits

        Dim bolSuccess As Boolean = False
        'Param #1 is the version.
        Dim strVersion As String = "3.1"

        'Param #2 is the username.
        Dim strUsername As String = AuthNetUsername

        'Param #3 is transaction key.
        Dim strTransactionKey As String = AuthNetTransactionKey


        Dim wbcCreditCardTransaction As System.Net.WebClient = New WebClient()

        Dim nvcString As New Specialized.NameValueCollection(30), nvcResponse As New Specialized.NameValueCollection(30)
        Dim bytResponse() As Byte
        Dim strResponse() As String

        Dim strErrorText As String = ""

        ' Billing address fields are optional here and are taken from CCTrans only when it is
        ' supplied.
        If CCTrans IsNot Nothing Then
            nvcString.Add("x_address", (CCTrans.CreditCardContactInfo.Address1 + " " + CCTrans.CreditCardContactInfo.Address2).Trim)
            nvcString.Add("x_city", CCTrans.CreditCardContactInfo.City)
            nvcString.Add("x_state", CCTrans.CreditCardContactInfo.State)
            nvcString.Add("x_zip", CCTrans.CreditCardContactInfo.Zip)
            nvcString.Add("x_country", CCTrans.CreditCardContactInfo.Country)
        End If

        'Set Version and Login/TransKey
        nvcString.Add("x_version", strVersion)
        nvcString.Add("x_delim_data", "True")
        nvcString.Add("x_login", strUsername)
        nvcString.Add("x_tran_key", strTransactionKey)

        'Set Response header
        nvcString.Add("x_relay_response", "False")
        If bolTestMode = True Then
            nvcString.Add("x_test_request", "True")
        Else
            nvcString.Add("x_test_request", "False")
        End If

        'The Gateway service'll respond with a delimited response
        'string that we'll apporpriately parse.
        nvcString.Add("x_delim_char", ",")

        'Every field that contains text (text, address, city, etc) that may contain the
        'delimiting characters must be encapsulated (surrounded) by another character to indicate
        'the field contents. Here we will use the vertical bar ("|")
        'Encapsulation is required for any name or address data.
        'However, encapsulation is only required for variable length fields.
        nvcString.Add("x_encap_char", "|")

        'CreditTransaction Gateway Function
        nvcString.Add("x_type", "CREDIT")
        nvcString.Add("x_trans_id", TransactionKey)
        nvcString.Add("x_card_num", CardNumber)


        ' The amount is sent as text cut to 15 characters, under the en-US culture set in the
        ' constructor.
        nvcString.Add("x_amount", Strings.Left(Amount.ToString, 15))

        'Send the request to authorize.net
        Try

            wbcCreditCardTransaction.BaseAddress = My.Settings.AuthorizeNet_GatewayURL
            bytResponse = wbcCreditCardTransaction.UploadValues(wbcCreditCardTransaction.BaseAddress, "POST", nvcString)
            strResponse = System.Text.Encoding.ASCII.GetString(bytResponse).Split(",".ToCharArray())

            ' Field 6 is read as the transaction ID. It is stored before the success check, so a
            ' declined credit also replaces the previous ID.
            mstr_TransactionID = strResponse(6).Trim(Char.Parse("|"))

            'Set the authorization code to the transaction ID.  This is because authorize.net discontinued 
            'passing a unique authorization code and now just passes the transaction ID for both.
            mstr_AuthorizationCode = mstr_TransactionID

            '---CHECK THE SUCCESS OF THE TRANSACTION, AND PROCESS ACCORDINGLY---
            If strResponse(0).Trim(Char.Parse("|")) = "1" Then
                mstr_ProcessingResult = "Success.  Authorization Code " & strResponse(4).Trim(Char.Parse("|")) & " TransactionID " & mstr_TransactionID
                bolSuccess = True
            Else
                strErrorText = strResponse(3).Trim(Char.Parse("|")) & " (" & strResponse(2).Trim(Char.Parse("|")) & ")"
                mstr_ProcessingResult = strErrorText
            End If

        Catch exc As System.Exception
            Throw exc
        End Try

        Return bolSuccess

    End Function

    ''' <summary>
    ''' Creates a customer profile - only CreateCustomerProfileTransaction can be called next with the IDs set automatically created from this transaction
    ''' </summary>
    ''' <param name="bolCreatePaymentProfile"></param>
    ''' <param name="isCCPaymentType"></param>
    ''' <param name="EcheckType">CCD, PPD, TEL, WEB</param>
    ''' <returns></returns>
    Public Function CreateCustomerProfile(ByVal bolCreatePaymentProfile As Boolean, ByVal isCCPaymentType As Boolean, Optional ByVal EcheckType As ws_AuthorizeNetServiceAPI.EcheckTypeEnum = ws_AuthorizeNetServiceAPI.EcheckTypeEnum.WEB) As Boolean

        ' This requires Username, TransactionKey, ProfileID and Email. When a payment profile is
        ' wanted, the billing fields and either the card fields or the bank fields are also
        ' needed. On return, CustomerProfileID is replaced and CustomerPaymentProfileID may be
        ' replaced, ready for CreateCustomerProfileTransaction.
        Dim bolSuccess As Boolean = False

        Dim strAllResponses As String = ""
        Dim intCOUNT As Integer = 0

        'Create new objects.
        Dim oCustomerProfile As New ws_AuthorizeNetServiceAPI.CustomerProfileType
        Dim oCustomerPaymentProfile As New ws_AuthorizeNetServiceAPI.CustomerPaymentProfileType
        Dim oPayment As New ws_AuthorizeNetServiceAPI.PaymentType
        Dim oCardType As New ws_AuthorizeNetServiceAPI.CreditCardType
        Dim oBankAcct As New ws_AuthorizeNetServiceAPI.BankAccountType
        Dim oResponse As New ws_AuthorizeNetServiceAPI.CreateCustomerProfileResponseType

        'Create SDK Utility object.
        Dim oSUtil As New IG_AuthNetSoapAPIUtilities

        Try
            'Set the properties of the connection object.
            oSUtil.Username = mstr_Username
            oSUtil.TransactionKey = mstr_TransactionKey
            ' This uses the production SOAP URL unless IsTestMode was set, possibly by an earlier
            ' charge call on this instance.
            oSUtil.APIURL = mstr_APIServiceURL
            If mbol_IsTestMode Then
                oSUtil.APIURL = mstr_APIServiceTestURL
            End If

            'Set Customer Profile fields.
            oCustomerProfile.merchantCustomerId = mint_ProfileID.ToString
            ' ProfileID is sent as the merchant customer ID, as text.
            oCustomerProfile.email = mstr_Email

            ' Without a payment profile, only the ID and email are sent. CustomerPaymentProfileID
            ' then keeps whatever value it had before.
            If bolCreatePaymentProfile Then
                'Initialize BillTo object of payment profile
                oCustomerPaymentProfile.billTo = New ws_AuthorizeNetServiceAPI.CustomerAddressType
                'Assign values.
                oCustomerPaymentProfile.billTo.firstName = mstr_FirstName
                oCustomerPaymentProfile.billTo.lastName = mstr_LastName
                oCustomerPaymentProfile.billTo.address = mstr_Address
                oCustomerPaymentProfile.billTo.city = mstr_City
                oCustomerPaymentProfile.billTo.state = mstr_State
                oCustomerPaymentProfile.billTo.zip = mstr_Zip
                oCustomerPaymentProfile.billTo.country = mstr_Country
                oCustomerPaymentProfile.billTo.phoneNumber = mstr_PhoneNumber

                If isCCPaymentType Then
                    'Set credit card fields.
                    oCardType.cardNumber = mstr_CardNumber
                    ' The expiry is the two-digit month followed by the year exactly as stored.
                    ' For example, month 3 and year 2027 give "032027", but a year stored as 27
                    ' gives "0327".
                    oCardType.expirationDate = mint_MonthExpires.ToString("D2") & mint_YearExpires.ToString
                    oCardType.cardCode = mstr_SecurityCode
                    oPayment.Item = oCardType
                Else
                    'Set bank account fields
                    oBankAcct.accountNumber = mstr_AccountNumber
                    oBankAcct.bankName = mstr_BankName
                    oBankAcct.routingNumber = mstr_RoutingNumber
                    oBankAcct.nameOnAccount = mstr_NameOnAccount
                    oBankAcct.accountType = mint_AccountType
                    ' The eCheck type below is sent with its Specified flag for the same reason as
                    ' the account type.
                    oBankAcct.accountTypeSpecified = True              'this needs to be set as True otherwise for req messagestype interface of service throws error
                    ' The default WEB applies when the caller gives no eCheck type.
                    oBankAcct.echeckType = EcheckType
                    oBankAcct.echeckTypeSpecified = True               'this needs to be set as True otherwise for req messagestype interface of service throws error
                    oPayment.Item = oBankAcct
                End If

                'Set profile payment information. (BillTo is already populated.)
                oCustomerPaymentProfile.payment = oPayment

                'Add payment profile.
                oCustomerProfile.paymentProfiles = New ws_AuthorizeNetServiceAPI.CustomerPaymentProfileType() {oCustomerPaymentProfile}

            End If

            'Create Customer Profile.
            oResponse = oSUtil.Service.CreateCustomerProfile(oSUtil.MerchantAuthentication, oCustomerProfile, ws_AuthorizeNetServiceAPI.ValidationModeEnum.liveMode)

            'Set Response returned from Authorize.net
            mlng_CustomerProfileID = oResponse.customerProfileId
            ' The profile ID above is stored before the result code is checked, so a failed call
            ' still overwrites it. An empty ID list stores 0 through FirstOrDefault. A missing
            ' list leaves the old payment profile ID in place.
            If Not (oResponse.customerPaymentProfileIdList Is Nothing) Then
                mlng_CustomerPaymentProfileID = oResponse.customerPaymentProfileIdList.FirstOrDefault
            End If

            'Unpack response messages.
            For intCOUNT = 0 To oResponse.messages.Length - 1
                ' Each message text is prefixed with a space, so the joined text starts with one.
                strAllResponses &= " " & oResponse.messages(intCOUNT).text
            Next

            'Set displayable transaction results.
            mstr_ProcessingResult = "Response Code: " & CInt(oResponse.resultCode) & " | Message: " & strAllResponses

            ' Only an Ok result code counts as success. Any other code returns False, with the
            ' gateway messages in ProcessingResult.
            If oResponse.resultCode = ws_AuthorizeNetServiceAPI.MessageTypeEnum.Ok Then
                bolSuccess = True
            End If

        Catch exc As System.Exception
            Throw exc
        End Try

        Return bolSuccess

    End Function

    ''' <summary>
    ''' Creates an additional payment profile to be associated with an existing customer profile - ensure that mlng_CustomerProfileID is set and the object is created with this property set before calling this function
    ''' </summary>
    ''' <param name="isCCPaymentType"></param>
    ''' <param name="EcheckType"></param>
    ''' <returns></returns>
    Public Function CreateCustomerPaymentProfile(Optional ByVal isCCPaymentType As Boolean = True, Optional ByVal EcheckType As ws_AuthorizeNetServiceAPI.EcheckTypeEnum = ws_AuthorizeNetServiceAPI.EcheckTypeEnum.WEB) As Boolean

        ' This adds a payment profile to the profile in CustomerProfileID. On return,
        ' CustomerPaymentProfileID holds the new profile's ID, taken from the response even when
        ' the call failed. Later charges, voids, refunds and deletes on this instance use that new
        ' ID.
        Dim bolSuccess As Boolean = False

        Dim strAllResponses As String = ""
        Dim intCOUNT As Integer

        'Create new objects.
        Dim oCustomerPaymentProfile As New ws_AuthorizeNetServiceAPI.CustomerPaymentProfileType
        Dim oResponse As New ws_AuthorizeNetServiceAPI.CreateCustomerPaymentProfileResponseType
        Dim oPayment As New ws_AuthorizeNetServiceAPI.PaymentType
        Dim oCardType As New ws_AuthorizeNetServiceAPI.CreditCardType

        'Create SDK Utility object.
        Dim oSUtil As New IG_AuthNetSoapAPIUtilities

        Try

            'Set the properties of the connection object.
            oSUtil.Username = mstr_Username
            oSUtil.TransactionKey = mstr_TransactionKey
            oSUtil.APIURL = mstr_APIServiceURL
            If mbol_IsTestMode Then
                oSUtil.APIURL = mstr_APIServiceTestURL
            End If

            'Initialize BillTo object of payment profile
            oCustomerPaymentProfile.billTo = New ws_AuthorizeNetServiceAPI.CustomerAddressType
            'Assign values.
            oCustomerPaymentProfile.billTo.firstName = mstr_FirstName
            oCustomerPaymentProfile.billTo.lastName = mstr_LastName
            oCustomerPaymentProfile.billTo.company = mstr_Company
            oCustomerPaymentProfile.billTo.address = mstr_Address
            oCustomerPaymentProfile.billTo.city = mstr_City
            oCustomerPaymentProfile.billTo.state = mstr_State
            oCustomerPaymentProfile.billTo.zip = mstr_Zip
            oCustomerPaymentProfile.billTo.country = mstr_Country
            oCustomerPaymentProfile.billTo.phoneNumber = mstr_PhoneNumber

            'Create Bank Account or Credit card based on true/false argument.
            If isCCPaymentType Then
                'Set credit card fields.
                oCardType.cardNumber = mstr_CardNumber
                ' Expiry format is the same as in CreateCustomerProfile: month 3 and year 2027
                ' give "032027".
                oCardType.expirationDate = mint_MonthExpires.ToString("D2") & mint_YearExpires.ToString
                oCardType.cardCode = mstr_SecurityCode
                oPayment.Item = oCardType
            Else
                'Set bank account fields
                Dim oBankAcct As New ws_AuthorizeNetServiceAPI.BankAccountType
                oBankAcct.accountNumber = mstr_AccountNumber
                oBankAcct.bankName = mstr_BankName
                oBankAcct.routingNumber = mstr_RoutingNumber
                oBankAcct.nameOnAccount = mstr_NameOnAccount
                oBankAcct.accountType = mint_AccountType
                oBankAcct.accountTypeSpecified = True              'this needs to be set as True otherwise for req messagestype interface of service throws error
                oBankAcct.echeckType = EcheckType
                oBankAcct.echeckTypeSpecified = True               'this needs to be set as True otherwise for req messagestype interface of service throws error
                oPayment.Item = oBankAcct
            End If

            'Set profile payment information. (BillTo is already populated.)
            oCustomerPaymentProfile.payment = oPayment

            'Create the payment profile.
            oResponse = oSUtil.Service.CreateCustomerPaymentProfile(oSUtil.MerchantAuthentication, mlng_CustomerProfileID, oCustomerPaymentProfile, ws_AuthorizeNetServiceAPI.ValidationModeEnum.liveMode)

            'Set Response Returned from Authorize.net.
            mlng_CustomerPaymentProfileID = oResponse.customerPaymentProfileId

            'Unpack response messages.
            For intCOUNT = 0 To oResponse.messages.Length - 1
                strAllResponses &= " " & oResponse.messages(intCOUNT).text
            Next

            'Set displayable transaction results.
            mstr_ProcessingResult = "Response Code: " & CInt(oResponse.resultCode) & " | Message: " & strAllResponses

            If oResponse.resultCode = ws_AuthorizeNetServiceAPI.MessageTypeEnum.Ok Then
                bolSuccess = True
            End If

        Catch exc As System.Exception
            Throw exc
        End Try

        Return bolSuccess

    End Function


    ''' <summary>
    ''' Utilizes saved customer profile ID and payment profile ID
    ''' </summary>
    ''' <param name="ChangedBy"></param>
    ''' <param name="InvoiceNumber"></param>
    ''' <param name="RevenueItems"></param>
    ''' <param name="EventList"></param>
    ''' <param name="LineItems"></param>
    ''' <returns></returns>
    Public Function CreateCustomerProfileTransaction(ByVal ChangedBy As String, Optional ByVal InvoiceNumber As Integer = 0, Optional ByVal RevenueItems As List(Of WC_RevenueItem) = Nothing, Optional ByVal EventList As WC_Event = Nothing, Optional ByVal LineItems As List(Of WC_InvoiceLineItem) = Nothing) As Boolean

        ' This charges the stored profile pair in CustomerProfileID and CustomerPaymentProfileID.
        ' The charged total is the Amount property, not the sum of the line items.
        Dim bolSuccess As Boolean = False

        Dim strAllResponses As String = ""

        Dim strResponse() As String

        'Create new objects.
        Dim oProfileTransCharge As New ws_AuthorizeNetServiceAPI.ProfileTransAuthCaptureType
        Dim oTransaction As New ws_AuthorizeNetServiceAPI.ProfileTransactionType
        Dim oResponse As New ws_AuthorizeNetServiceAPI.CreateCustomerProfileTransactionResponseType

        'Create SDK Utility object.
        Dim oSUtil As New IG_AuthNetSoapAPIUtilities


        'Initialize and define auth capture object.
        Dim intNumItems As Integer = 0

        ' A non-empty invoice line list takes precedence; otherwise the revenue items are used, as
        ' in AuthorizePaymentSDK.
        If Not (LineItems Is Nothing) AndAlso LineItems.Any Then
            ' Invoice line item mode
            intNumItems += LineItems.Count
        ElseIf Not (RevenueItems Is Nothing) Then
            ' Legacy Revenue Item mode
            intNumItems += RevenueItems.Count
        End If

        If Not (EventList Is Nothing) Then intNumItems += 1

        'Format the description the right way.
        Dim strDescription As String = ""

        If intNumItems > 0 Then
            Dim intRemainingLEN As Integer = 0
            ' Same share rule as in AuthorizePaymentSDK: with 4 items, each piece is at most 60
            ' characters plus ", ". At 86 or more items Strings.Left raises ArgumentException.
            intRemainingLEN = Int(255 / intNumItems) - 3
            If Not (LineItems Is Nothing) AndAlso LineItems.Any Then
                ' Invoice line item mode
                For Each item As WC_InvoiceLineItem In LineItems
                    strDescription &= Strings.Left("RI:" & item.Descr, intRemainingLEN) & ", "
                Next
            ElseIf Not (RevenueItems Is Nothing) Then
                ' Legacy Revenue Item mode
                For Each item As WC_RevenueItem In RevenueItems
                    strDescription &= Strings.Left("RI:" & item.Descr, intRemainingLEN) & ", "
                Next
            End If

            If Not (EventList Is Nothing) Then strDescription &= Strings.Left("Event:" & EventList.EventName, intRemainingLEN) & ", "
            strDescription = strDescription.Substring(0, strDescription.Length - 2)
        Else
            strDescription = "SyvaTix Transaction"
        End If


        Try

            'Set the properties of the connection object.
            oSUtil.Username = mstr_Username
            oSUtil.TransactionKey = mstr_TransactionKey
            oSUtil.APIURL = mstr_APIServiceURL
            If mbol_IsTestMode Then
                oSUtil.APIURL = mstr_APIServiceTestURL
            End If


            oProfileTransCharge.customerProfileId = mlng_CustomerProfileID
            oProfileTransCharge.customerPaymentProfileId = mlng_CustomerPaymentProfileID
            oProfileTransCharge.amount = mdbl_Amount
            oProfileTransCharge.order = New ws_AuthorizeNetServiceAPI.OrderExType()
            ' A negative invoice number is sent as 0.
            oProfileTransCharge.order.invoiceNumber = Math.Max(0, InvoiceNumber)
            oProfileTransCharge.order.description = strDescription

            Dim intLINO As Integer = 1

            Dim lstLineItems As New List(Of ws_AuthorizeNetServiceAPI.LineItemType)

            'Only add line items if the amount to bill is less than 9 characters.
            If mdbl_Amount.ToString.Length < 9 Then

                ' Here the 9-character amount limit applies to invoice lines too, unlike
                ' AuthorizePaymentSDK, where invoice lines are always sent.
                If Not (LineItems Is Nothing) AndAlso LineItems.Any Then
                    ' Invoice line item mode
                    For Each item As WC_InvoiceLineItem In LineItems
                        'Description of LineItem = RevenueString
                        Dim strDescriptionCustomerProfileTransaction As String = Left("Changed by: " & ChangedBy & ", Revenue Item: " & item.Descr, 255)
                        ' A zero or negative quantity becomes 1 before the division below.
                        Dim quantity As Integer = Math.Max(1, item.Quantity)
                        ' For example, 10.00 over 3 gives 3.33 per unit, so the lines can differ
                        ' from the amount due by a few cents.
                        Dim unitPrice As Decimal = Math.Round(item.AdjustedAmountDue / quantity, 2, MidpointRounding.AwayFromZero)

                        Dim oLineItem As New ws_AuthorizeNetServiceAPI.LineItemType
                        oLineItem.itemId = "item" & intLINO
                        oLineItem.name = "payment"
                        oLineItem.description = strDescriptionCustomerProfileTransaction
                        oLineItem.quantity = quantity
                        oLineItem.unitPrice = unitPrice
                        oLineItem.taxable = False
                        lstLineItems.Add(oLineItem)
                        intLINO += 1
                    Next item
                ElseIf Not (RevenueItems Is Nothing) AndAlso RevenueItems.Any Then
                    ' Legacy Revenue Item mode
                    For Each item As WC_RevenueItem In RevenueItems
                        'Description of LineItem = RevenueString
                        Dim strDescriptionCustomerProfileTransaction As String = Left("Changed by: " & ChangedBy & ", Revenue Item: " & item.Descr, 255)
                        Dim oLineItem As New ws_AuthorizeNetServiceAPI.LineItemType
                        oLineItem.itemId = "item" & intLINO
                        oLineItem.name = "payment"
                        oLineItem.description = strDescriptionCustomerProfileTransaction
                        oLineItem.quantity = 1
                        oLineItem.unitPrice = item.UnitPrice
                        oLineItem.taxable = False
                        lstLineItems.Add(oLineItem)

                        intLINO += 1
                    Next item
                End If

            End If

            If Not (EventList Is Nothing) Then
                Dim eventDescription As String = Left("Event ID: " & EventList.EventId & ", Event Name: " & EventList.EventName, 255)
                Dim oLineItemEvent As New ws_AuthorizeNetServiceAPI.LineItemType
                oLineItemEvent.itemId = "item" & intLINO
                oLineItemEvent.name = "payment"
                oLineItemEvent.description = eventDescription
                oLineItemEvent.quantity = 1
                ' The event line carries the whole Amount as its unit price.
                oLineItemEvent.unitPrice = mdbl_Amount
                oLineItemEvent.taxable = False
                lstLineItems.Add(oLineItemEvent)
                intLINO += 1
            End If

            oProfileTransCharge.lineItems = lstLineItems.ToArray()
            oTransaction.Item = oProfileTransCharge

            ' No extra options are passed with the charge.
            oResponse = oSUtil.Service.CreateCustomerProfileTransaction(oSUtil.MerchantAuthentication, oTransaction, Nothing)

            ' Without a direct response, TransactionID keeps its previous value. A later void or
            ' refund on this instance would then use that older ID. Fields are taken as they are,
            ' with no encapsulation character trimmed.
            If Not (oResponse.directResponse Is Nothing) Then
                'Parse mini direct respone object
                strResponse = oResponse.directResponse.Split(",".ToCharArray())

                'Assign DirectResponse to TransactionID property.
                mstr_TransactionID = strResponse(6).ToString
                'Set the Authorization code to that of the TransactionID
                'There is no authorization code anymore that we are aware of.  Setting both equal to the TransactionID just in case.
                mstr_AuthorizationCode = mstr_TransactionID
            End If

            For Intcount As Integer = 0 To oResponse.messages.Length - 1
                strAllResponses &= " " & oResponse.messages(Intcount).text
            Next

            'Set displayable transaction results.
            mstr_ProcessingResult = "Response Code: " & CInt(oResponse.resultCode) & " | Message: " & strAllResponses

            If oResponse.resultCode = 0 Then
                bolSuccess = True
            End If

        Catch exc As System.Exception
            Throw exc
        End Try

        Return bolSuccess

    End Function

    ''' <summary>
    ''' Utilizes saved customer profile ID and payment profile ID and the TransactionID from the authorization
    ''' </summary>
    ''' <returns></returns>
    Public Function VoidCustomerProfileTransaction() As Boolean

        ' The transaction ID comes from mstr_TransactionID. TransactionID is read-only, and only
        ' the charge, void and credit methods of this class assign it. The charge to be voided
        ' must therefore have been made earlier through this same instance, with CustomerProfileID
        ' and CustomerPaymentProfileID still set to the profile that was charged.
        Dim bolSuccess As Boolean = False

        Dim strAllResponses As String = ""

        'Create SDK Utility object.
        Dim oSUtil As New IG_AuthNetSoapAPIUtilities

        'Create new objects.
        Dim oTransaction As New ws_AuthorizeNetServiceAPI.ProfileTransactionType
        Dim oResponse As New ws_AuthorizeNetServiceAPI.CreateCustomerProfileTransactionResponseType
        Dim oVoid As New ws_AuthorizeNetServiceAPI.ProfileTransVoidType

        Try
            'Set the properties of the connection object.
            oSUtil.Username = mstr_Username
            oSUtil.TransactionKey = mstr_TransactionKey
            oSUtil.APIURL = mstr_APIServiceURL
            If mbol_IsTestMode Then
                oSUtil.APIURL = mstr_APIServiceTestURL
            End If

            'Set void object fields.
            oVoid.customerProfileId = mlng_CustomerProfileID
            oVoid.customerPaymentProfileId = mlng_CustomerPaymentProfileID

            'This seems to be the type of transaction (profileTransVoid), and the item in question would now be set up to this type of transaction.
            'Here the item is assigned a specific transaction id.
            oVoid.transId = mstr_TransactionID
            oTransaction.Item = oVoid


            oResponse = oSUtil.Service.CreateCustomerProfileTransaction(oSUtil.MerchantAuthentication, oTransaction, Nothing)

            'Unpack response messages.
            For intCOUNT As Integer = 0 To oResponse.messages.Length - 1
                strAllResponses &= " " & oResponse.messages(intCOUNT).text
            Next

            'Set displayable transaction results.
            mstr_ProcessingResult = "Response Code: " & CInt(oResponse.resultCode) & " | Message: " & strAllResponses

            If oResponse.resultCode = 0 Then
                bolSuccess = True
            End If
        Catch exc As System.Exception
            Throw exc
        End Try

        Return bolSuccess

    End Function

    ''' <summary>
    ''' Utilizes saved customer profile ID and payment profile ID and the TransactionID from the authorization
    ''' </summary>
    ''' <returns></returns>
    Public Function RefundCustomerProfileTransaction() As Boolean

        ' This follows the same rule as VoidCustomerProfileTransaction: the transaction ID must
        ' come from a charge made on this same instance. The refund amount is the Amount property
        ' as it stands now, not the amount of the original charge. Set Amount before calling for a
        ' partial or a full refund.
        Dim bolSuccess As Boolean = False

        Dim strAllResponses As String = ""

        'Create SDK Utility object.
        Dim oSUtil As New IG_AuthNetSoapAPIUtilities

        'Create new objects.
        Dim oTransaction As New ws_AuthorizeNetServiceAPI.ProfileTransactionType
        Dim oResponse As New ws_AuthorizeNetServiceAPI.CreateCustomerProfileTransactionResponseType
        Dim oRefund As New ws_AuthorizeNetServiceAPI.ProfileTransRefundType

        Try
            'Set the properties of the connection object.
            oSUtil.Username = mstr_Username
            oSUtil.TransactionKey = mstr_TransactionKey
            oSUtil.APIURL = mstr_APIServiceURL
            If mbol_IsTestMode Then
                oSUtil.APIURL = mstr_APIServiceTestURL
            End If

            'Set refund object fields.
            oRefund.customerProfileId = mlng_CustomerProfileID
            oRefund.customerPaymentProfileId = mlng_CustomerPaymentProfileID
            oRefund.transId = mstr_TransactionID
            ' The refund amount is the current Amount, which may differ from the original charge.
            oRefund.amount = mdbl_Amount

            oTransaction.Item = oRefund

            oResponse = oSUtil.Service.CreateCustomerProfileTransaction(oSUtil.MerchantAuthentication, oTransaction, Nothing)

            'Unpack response messages.
            For intCOUNT As Integer = 0 To oResponse.messages.Length - 1
                strAllResponses &= " " & oResponse.messages(intCOUNT).text
            Next

            'Set displayable transaction results.
            mstr_ProcessingResult = "Response Code: " & CInt(oResponse.resultCode) & " | Message: " & strAllResponses

            If oResponse.resultCode = 0 Then
                bolSuccess = True
            End If
        Catch exc As System.Exception
            Throw exc
        End Try

        Return bolSuccess

    End Function

    ''' <summary>
    ''' Process authorization capture transaction.
    ''' </summary>
    ''' <returns></returns>
    Function AuthorizeCaptureEcheckSDK(ByVal ChangedBy As String, Optional ByVal InvoiceNum As Integer = 0,
                                       Optional ByVal RevenueItems As List(Of WC_RevenueItem) = Nothing, Optional ByVal EventList As WC_Event = Nothing,
                                       Optional EcheckType As ws_AuthorizeNetServiceAPI.EcheckTypeEnum = ws_AuthorizeNetServiceAPI.EcheckTypeEnum.WEB,
                                       Optional BankCheckNumber As Integer = 0) As Boolean
        'This section performs the authorization capture transaction.

        Dim bolSuccess As Boolean = False

        'Param #1 is the username.
        Dim strUsername As String = Username

        'Param #2 is transaction key.
        Dim strTransactionKey As String = TransactionKey

        ' This uses the Username and TransactionKey properties, the Amount property and the
        ' AccountType property, not the BankAccountType used by subscriptions. Only revenue items
        ' are supported here, with no invoice line mode. Gateway and network failures are stored
        ' in ProcessingResult and the method returns False.
        Dim strErrorText As String = ""

        Dim intNumItems As Integer = 0
        If Not (RevenueItems Is Nothing) Then intNumItems += RevenueItems.Count
        If Not (EventList Is Nothing) Then intNumItems += 1

        'Format the description the right way.
        Dim strDescription As String = ""
        If intNumItems > 0 Then
            Dim intRemainingLEN As Integer = 0
            intRemainingLEN = Int(255 / intNumItems) - 3
            If Not (RevenueItems Is Nothing) Then
                For Each item As WC_RevenueItem In RevenueItems
                    strDescription &= Strings.Left("RI:" & item.Descr, intRemainingLEN) & ", "
                Next
            End If
            If Not (EventList Is Nothing) Then strDescription &= Strings.Left("Event:" & EventList.EventName, intRemainingLEN) & ", "
            strDescription = strDescription.Substring(0, strDescription.Length - 2)
        Else
            strDescription = "SyvaTix Transaction"
        End If

        ' An AccountType outside the three cases listed keeps Checking.
        Dim lNewBankAcctType As AuthorizeNet.BankAccountType = AuthorizeNet.BankAccountType.Checking
        Select Case mint_AccountType
            Case ws_AuthorizeNetServiceAPI.BankAccountTypeEnum.checking
                lNewBankAcctType = AuthorizeNet.BankAccountType.Checking
            Case ws_AuthorizeNetServiceAPI.BankAccountTypeEnum.savings
                lNewBankAcctType = AuthorizeNet.BankAccountType.Savings
            Case ws_AuthorizeNetServiceAPI.BankAccountTypeEnum.businessChecking
                lNewBankAcctType = AuthorizeNet.BankAccountType.BusinessChecking
        End Select
        ' A BankCheckNumber of 0 is passed when the caller gives none.
        Dim oRequest As AuthorizeNet.EcheckRequest = New AuthorizeNet.EcheckRequest(New Decimal(mdbl_Amount), mstr_RoutingNumber, mstr_AccountNumber, lNewBankAcctType, mstr_BankName, mstr_NameOnAccount, BankCheckNumber)
        Select Case EcheckType
            Case ws_AuthorizeNetServiceAPI.EcheckTypeEnum.CCD
                oRequest.EcheckType = AuthorizeNet.EcheckType.CCD
            Case ws_AuthorizeNetServiceAPI.EcheckTypeEnum.PPD
                oRequest.EcheckType = AuthorizeNet.EcheckType.PPD
            Case ws_AuthorizeNetServiceAPI.EcheckTypeEnum.TEL
                oRequest.EcheckType = AuthorizeNet.EcheckType.TEL
            Case ws_AuthorizeNetServiceAPI.EcheckTypeEnum.WEB
                oRequest.EcheckType = AuthorizeNet.EcheckType.WEB
        End Select

        oRequest.Version = "3.1"
        oRequest.DelimData = "True"
        oRequest.DelimChar = ","
        oRequest.EncapChar = "|"
        oRequest.Login = strUsername
        oRequest.TranKey = strTransactionKey
        oRequest.RelayResponse = "False"
        oRequest.DuplicateWindow = "30"
        oRequest.Type = "AUTH_CAPTURE"

        oRequest.FirstName = mstr_FirstName
        oRequest.LastName = mstr_LastName
        oRequest.Company = mstr_Company
        oRequest.Address = mstr_Address
        oRequest.City = mstr_City
        oRequest.State = mstr_State
        oRequest.Zip = mstr_Zip
        oRequest.Country = mstr_Country
        oRequest.Phone = mstr_PhoneNumber
        oRequest.Email = mstr_Email
        oRequest.Description = strDescription
        If InvoiceNum > 0 Then
            oRequest.InvoiceNum = InvoiceNum
        End If

        Dim intLINO As Integer = 1
        If Not (RevenueItems Is Nothing) Then
            ' The 9-character limit is checked on the Amount property's text, for example
            ' "1234.56" (7 characters) gets lines.
            If RevenueItems.Count > 0 And Amount.ToString.Length < 9 Then
                For Each item As WC_RevenueItem In RevenueItems
                    Dim strDescriptionACE As String = Left("Changed by: " & ChangedBy & ", Revenue Item: " & item.Descr, 255)
                    oRequest.AddLineItem("item" & intLINO, "payment", strDescriptionACE, 1, item.UnitPrice, False)
                    intLINO += 1
                Next item
            End If
        End If
        If Not (EventList Is Nothing) Then
            Dim strDescriptionACE As String = Left("Event ID: " & EventList.EventId & ", Event Name: " & EventList.EventName, 255)
            oRequest.AddLineItem("item" & intLINO, "payment", strDescriptionACE, 1, mdbl_Amount, False)
            intLINO += 1
        End If

        Try
            Dim gateway As AuthorizeNet.Gateway

            ' Test mode is taken from the instance flag at construction of the gateway.
            gateway = New AuthorizeNet.Gateway(strUsername, strTransactionKey, IsTestMode)
            Dim oResponse As AuthorizeNet.GatewayResponse = DirectCast(gateway.Send(oRequest), AuthorizeNet.GatewayResponse)
            ' RawResponse positions follow AuthorizePaymentSDK: 13 is the transaction ID, 1 the
            ' response code, 9 the authorization code, 7 the text and 5 the reason code.
            mstr_TransactionID = oResponse.RawResponse.GetValue(13).ToString

            'Set the Authorization code to that of the TransactionID
            mstr_AuthorizationCode = mstr_TransactionID

            If CInt(oResponse.RawResponse.GetValue(1)) = 1 Then
                mstr_ProcessingResult = "Success.  Authorization Code " & oResponse.RawResponse.GetValue(9).ToString & " TransactionID " & mstr_TransactionID
                bolSuccess = True
            Else
                'Assign the error text to a local variable.
                strErrorText = oResponse.RawResponse.GetValue(7).ToString & " (" & oResponse.RawResponse.GetValue(5).ToString & ")"

                'Check to see if the card code is in decline status.  Update the error message accordingly if so.
                If CInt(oResponse.RawResponse.GetValue(5)) = 6 Then
                    Dim strCardCodeResponse As String = oResponse.RawResponse.GetValue(11).ToString.ToUpper
                    Select Case strCardCodeResponse
                        Case "N"
                            strErrorText += "Card Code does not match."
                        Case "P"
                            strErrorText += "Card Code was not processed."
                        Case "S"
                            strErrorText += "Card Code should be on card but was not indicated."
                        Case "U"
                            strErrorText += "Issuer was not certified for Card Code."
                    End Select
                End If

                mstr_ProcessingResult = strErrorText
            End If

        Catch exc As System.Exception
            ' Exceptions do not propagate; the message becomes ProcessingResult and the result is
            ' False.
            mstr_ProcessingResult = exc.Message
        End Try

        Return bolSuccess

    End Function

    ''' <summary>
    ''' Utilizes saved customer profile ID and payment profile ID.
    ''' </summary>
    ''' <returns></returns>
    Public Function DeleteCustomerProfile() As Boolean
        ' This deletes the profile in CustomerProfileID. The local profile IDs are not cleared
        ' afterwards, so later calls on this instance still refer to the deleted profile.
        Dim bolSuccess As Boolean = False

        Dim strAllResponses As String = ""
        Dim intCOUNT As Integer = 0


        'Create new objects.
        Dim oResponse As New ws_AuthorizeNetServiceAPI.DeleteCustomerProfileResponseType

        'Create SDK Utility object.
        Dim oSUtil As New IG_AuthNetSoapAPIUtilities

        Try
            'Set the properties of the connection object.
            oSUtil.Username = mstr_Username
            oSUtil.TransactionKey = mstr_TransactionKey
            oSUtil.APIURL = mstr_APIServiceURL
            If mbol_IsTestMode Then
                oSUtil.APIURL = mstr_APIServiceTestURL
            End If

            'Delete Customer Profile.
            oResponse = oSUtil.Service.DeleteCustomerProfile(oSUtil.MerchantAuthentication, mlng_CustomerProfileID)

            'Unpack response messages.
            For intCOUNT = 0 To oResponse.messages.Length - 1
                strAllResponses &= " " & oResponse.messages(intCOUNT).text
            Next

            'Set displayable transaction results.
            mstr_ProcessingResult = "Response Code: " & CInt(oResponse.resultCode) & " | Message: " & strAllResponses

            If oResponse.resultCode = ws_AuthorizeNetServiceAPI.MessageTypeEnum.Ok Then
                bolSuccess = True
            End If

        Catch exc As System.Exception
            Throw exc
        End Try

        Return bolSuccess

    End Function

    ''' <summary>
    ''' Utilizes saved customer profile ID and payment profile ID.
    ''' </summary>
    ''' <returns></returns>
    Public Function DeleteCustomerPaymentProfile() As Boolean
        ' This needs both CustomerProfileID and CustomerPaymentProfileID. Neither is cleared after
        ' deletion.
        Dim bolSuccess As Boolean = False

        Dim strAllResponses As String = ""
        Dim intCOUNT As Integer = 0


        'Create new objects.
        Dim oResponse As New ws_AuthorizeNetServiceAPI.DeleteCustomerPaymentProfileResponseType

        'Create SDK Utility object.
        Dim oSUtil As New IG_AuthNetSoapAPIUtilities

        Try
            'Set the properties of the connection object.
            oSUtil.Username = mstr_Username
            oSUtil.TransactionKey = mstr_TransactionKey
            oSUtil.APIURL = mstr_APIServiceURL
            If mbol_IsTestMode Then
                oSUtil.APIURL = mstr_APIServiceTestURL
            End If

            'Delete Customer Payment Profile.
            oResponse = oSUtil.Service.DeleteCustomerPaymentProfile(oSUtil.MerchantAuthentication, mlng_CustomerProfileID, mlng_CustomerPaymentProfileID)

            'Unpack response messages.
            For intCOUNT = 0 To oResponse.messages.Length - 1
                strAllResponses &= " " & oResponse.messages(intCOUNT).text
            Next

            'Set displayable transaction results.
            mstr_ProcessingResult = "Response Code: " & CInt(oResponse.resultCode) & " | Message: " & strAllResponses

            If oResponse.resultCode = ws_AuthorizeNetServiceAPI.MessageTypeEnum.Ok Then
                bolSuccess = True
            End If

        Catch exc As System.Exception
            Throw exc
        End Try

        Return bolSuccess

    End Function

    ''' <summary>
    ''' Gets the customer profile stored on the payment gateway.
    ''' </summary>
    ''' <returns></returns>
    Public Function GetCustomerProfile() As ws_AuthorizeNetServiceAPI.CustomerProfileMaskedType
        ' The result code is not checked here. The caller gets whatever profile the response
        ' carries.
        Dim oResponse As New ws_AuthorizeNetServiceAPI.GetCustomerProfileResponseType

        'Create SDK Utility object.
        Dim oSUtil As New IG_AuthNetSoapAPIUtilities

        Try
            'Set the properties of the connection object.
            oSUtil.Username = mstr_Username
            oSUtil.TransactionKey = mstr_TransactionKey
            oSUtil.APIURL = mstr_APIServiceURL
            If mbol_IsTestMode Then
                oSUtil.APIURL = mstr_APIServiceTestURL
            End If

            'Get Customer Profile.
            oResponse = oSUtil.Service.GetCustomerProfile(oSUtil.MerchantAuthentication, mlng_CustomerProfileID)
        Catch exc As System.Exception
            Throw exc
        End Try

        Return oResponse.profile
    End Function

    ''' <summary>
    ''' Returns the customer payment profile stored on the payment gateway.
    ''' </summary>
    ''' <returns></returns>
    Public Function GetCustomerPaymentProfile() As ws_AuthorizeNetServiceAPI.CustomerPaymentProfileMaskedType
        Dim oResponse As New ws_AuthorizeNetServiceAPI.GetCustomerPaymentProfileResponseType

        'Create SDK Utility object.
        Dim oSUtil As New IG_AuthNetSoapAPIUtilities

        Try
            'Set the properties of the connection object.
            oSUtil.Username = mstr_Username
            oSUtil.TransactionKey = mstr_TransactionKey
            oSUtil.APIURL = mstr_APIServiceURL
            If mbol_IsTestMode Then
                oSUtil.APIURL = mstr_APIServiceTestURL
            End If

            'Get Customer Payment Profile.
            oResponse = oSUtil.Service.GetCustomerPaymentProfile(oSUtil.MerchantAuthentication, mlng_CustomerProfileID, mlng_CustomerPaymentProfileID)
        Catch exc As System.Exception
            Throw exc
        End Try

        Return oResponse.paymentProfile
    End Function

    ''' <summary>
    ''' Utilizes saved customer profile ID and payment profile ID.
    ''' </summary>
    ''' <returns></returns>
    Public Function UpdateCustomerProfile() As Boolean
        ' Only the profile ID, ProfileID as the merchant customer ID, and Email are sent.
        Dim bolSuccess As Boolean = False

        Dim strAllResponses As String = ""
        Dim intCOUNT As Integer = 0

        'Create new objects.
        Dim oProfile As New ws_AuthorizeNetServiceAPI.CustomerProfileExType
        Dim oResponse As New ws_AuthorizeNetServiceAPI.UpdateCustomerProfileResponseType

        'Create SDK Utility object.
        Dim oSUtil As New IG_AuthNetSoapAPIUtilities

        Try
            'Set the properties of the connection object.
            oSUtil.Username = mstr_Username
            oSUtil.TransactionKey = mstr_TransactionKey
            oSUtil.APIURL = mstr_APIServiceURL
            If mbol_IsTestMode Then
                oSUtil.APIURL = mstr_APIServiceTestURL
            End If

            'Set ID info.
            oProfile.customerProfileId = mlng_CustomerProfileID
            oProfile.merchantCustomerId = mint_ProfileID.ToString
            oProfile.email = mstr_Email

            'Send update profile request.
            oResponse = oSUtil.Service.UpdateCustomerProfile(oSUtil.MerchantAuthentication, oProfile)

            'Unpack response messages.
            For intCOUNT = 0 To oResponse.messages.Length - 1
                strAllResponses &= " " & oResponse.messages(intCOUNT).text
            Next

            'Set displayable transaction results.
            mstr_ProcessingResult = "Response Code: " & CInt(oResponse.resultCode) & " | Message: " & strAllResponses

            If oResponse.resultCode = ws_AuthorizeNetServiceAPI.MessageTypeEnum.Ok Then
                bolSuccess = True
            End If
        Catch exc As System.Exception
            Throw exc
        End Try

        Return bolSuccess
    End Function

    ''' <summary>
    ''' This replaces the payment profile in CustomerPaymentProfileID under CustomerProfileID with
    ''' either the card fields or the bank fields, plus the full billing address.
    ''' </summary>
    Public Function UpdateCustomerPaymentProfile(Optional ByVal isCCPaymentType = True) As Boolean

        Dim bolSuccess As Boolean = False

        Dim strAllResponses As String = ""
        Dim intCOUNT As Integer

        'Create new objects.
        Dim oCustomerPaymentProfile As New ws_AuthorizeNetServiceAPI.CustomerPaymentProfileExType
        Dim oResponse As New ws_AuthorizeNetServiceAPI.UpdateCustomerPaymentProfileResponseType
        Dim oPayment As New ws_AuthorizeNetServiceAPI.PaymentType
        Dim oCardType As New ws_AuthorizeNetServiceAPI.CreditCardType

        'Create SDK Utility object.
        Dim oSUtil As New IG_AuthNetSoapAPIUtilities

        Try
            'Set the properties of the connection object.
            oSUtil.Username = mstr_Username
            oSUtil.TransactionKey = mstr_TransactionKey
            oSUtil.APIURL = mstr_APIServiceURL
            If mbol_IsTestMode Then
                oSUtil.APIURL = mstr_APIServiceTestURL
            End If

            'Set ID info
            oCustomerPaymentProfile.customerPaymentProfileId = mlng_CustomerPaymentProfileID

            'Create Bank Account or Credit card based on true/false argument.
            If isCCPaymentType = True Then

                'Set credit card fields.
                oCardType.cardNumber = mstr_CardNumber
                ' Same expiry format as the create methods: month 3 and year 2027 give "032027".
                oCardType.expirationDate = mint_MonthExpires.ToString("D2") & mint_YearExpires.ToString
                oCardType.cardCode = mstr_SecurityCode
                oPayment.Item = oCardType
            Else
                'Set bank account fields.
                Dim oBankAcct As New ws_AuthorizeNetServiceAPI.BankAccountType
                oBankAcct.accountNumber = mstr_AccountNumber
                oBankAcct.bankName = mstr_BankName
                oBankAcct.routingNumber = mstr_RoutingNumber
                oBankAcct.nameOnAccount = mstr_NameOnAccount
                oPayment.Item = oBankAcct
            End If

            'Set billing info.
            oCustomerPaymentProfile.billTo = New ws_AuthorizeNetServiceAPI.CustomerAddressType
            oCustomerPaymentProfile.billTo.firstName = mstr_FirstName
            oCustomerPaymentProfile.billTo.lastName = mstr_LastName
            oCustomerPaymentProfile.billTo.company = mstr_Company
            oCustomerPaymentProfile.billTo.address = mstr_Address
            oCustomerPaymentProfile.billTo.city = mstr_City
            oCustomerPaymentProfile.billTo.state = mstr_State
            oCustomerPaymentProfile.billTo.zip = mstr_Zip
            oCustomerPaymentProfile.billTo.country = mstr_Country
            oCustomerPaymentProfile.billTo.phoneNumber = mstr_PhoneNumber

            'Set payment info.
            oCustomerPaymentProfile.payment = oPayment

            'Update the payment profile.
            oResponse = oSUtil.Service.UpdateCustomerPaymentProfile(oSUtil.MerchantAuthentication, mlng_CustomerProfileID, oCustomerPaymentProfile, ws_AuthorizeNetServiceAPI.ValidationModeEnum.liveMode)

            'Unpack response messages.
            For intCOUNT = 0 To oResponse.messages.Length - 1
                strAllResponses &= " " & oResponse.messages(intCOUNT).text
            Next

            'Set displayable transaction results.
            mstr_ProcessingResult = "Response Code: " & CInt(oResponse.resultCode) & " | Message: " & strAllResponses

            If oResponse.resultCode = ws_AuthorizeNetServiceAPI.MessageTypeEnum.Ok Then
                bolSuccess = True
            End If

        Catch exc As System.Exception
            Throw exc
        End Try

        Return bolSuccess

    End Function

    ''' <summary>
    ''' This needs Username and TransactionKey, Amount, BillingCycle with BillingCycleIntervalUnits,
    ''' StartDate, BillingCycleOccurrences, PaymentType and the matching card or bank fields. On
    ''' return, SubscriptionID holds the gateway's subscription ID.
    ''' </summary>
    Public Function CreateARBSubscription() As Boolean

        Dim bolSuccess As Boolean = False

        Dim strAllResponses As String = ""
        Dim intCOUNT As Integer = 0

        'Create SDK Utility object.
        Dim oSUtil As New IG_AuthNetSoapAPIUtilities

        'Create subscription request object.
        Dim oSubscription As New ws_AuthorizeNetServiceAPI.ARBSubscriptionType
        Dim oCustomer As New ws_AuthorizeNetServiceAPI.CustomerType
        Dim oBillTo As New ws_AuthorizeNetServiceAPI.NameAndAddressType
        Dim oResponse As New ws_AuthorizeNetServiceAPI.ARBCreateSubscriptionResponseType


        Try
            'Set the properties of the connection object.
            oSUtil.Username = mstr_Username
            oSUtil.TransactionKey = mstr_TransactionKey
            oSUtil.APIURL = mstr_APIServiceURL
            If IsTestMode Then
                oSUtil.APIURL = mstr_APIServiceTestURL
            End If


            Dim oPaymentSchedule As New ws_AuthorizeNetServiceAPI.PaymentScheduleType
            Dim oPaymentInterval As New ws_AuthorizeNetServiceAPI.PaymentScheduleTypeInterval
            Dim oOrder As New ws_AuthorizeNetServiceAPI.OrderType

            ' BillingCycle is the number of units between charges. For example, 3 with Months
            ' bills every three months.
            oPaymentInterval.length = mint_BillingCycle

            ' Any unit other than Days is sent as months.
            If BillingCycleIntervalUnits = BillingCycleIntervalUnitsEnum.Days Then
                oPaymentInterval.unit = ws_AuthorizeNetServiceAPI.ARBSubscriptionUnitEnum.days
            Else
                oPaymentInterval.unit = ws_AuthorizeNetServiceAPI.ARBSubscriptionUnitEnum.months
            End If

            oPaymentSchedule.interval = oPaymentInterval
            ' Without a StartDate set by the caller, the field default of 1900-01-01 is sent.
            oPaymentSchedule.startDate = mdat_StartDate
            oPaymentSchedule.startDateSpecified = True            'Must be set to TRUE to register.
            oPaymentSchedule.totalOccurrences = mint_BillingCycleOccurrences
            oPaymentSchedule.totalOccurrencesSpecified = True     'Must be set to TRUE to register.
            ' There is never a trial period: zero trial occurrences and a zero trial amount.
            oPaymentSchedule.trialOccurrences = 0
            oPaymentSchedule.trialOccurrencesSpecified = True     'Must be set to TRUE to register.

            'Assign the payment schedule to the subscription
            oSubscription.paymentSchedule = oPaymentSchedule

            ' The subscription name is Company when it is non-empty; otherwise it is FirstName, a
            ' space and LastName.
            If Not (mstr_Company = "") Then
                oSubscription.name = mstr_Company
            Else
                oSubscription.name = mstr_FirstName & " " & mstr_LastName
            End If

            oSubscription.amount = mdbl_Amount
            oSubscription.amountSpecified = True
            oSubscription.trialAmount = Decimal.Zero
            oSubscription.trialAmountSpecified = True

            oSubscription.payment = New ws_AuthorizeNetServiceAPI.PaymentType

            If mobj_PaymentType = PaymentTypeEnum.CreditCard Then

                Dim oCard As New ws_AuthorizeNetServiceAPI.CreditCardType

                oCard.cardNumber = mstr_CardNumber
                ' This format is year first and the month unpadded: 2027 and 3 give "2027-3". It
                ' differs from the profile methods' MMYYYY.
                oCard.expirationDate = mint_YearExpires.ToString & "-" & mint_MonthExpires.ToString
                oCard.cardCode = mstr_SecurityCode


                'Assign credit card to payment object
                oSubscription.payment.Item = oCard
            Else

                Dim oCheck As New ws_AuthorizeNetServiceAPI.BankAccountType

                oCheck.accountNumber = mstr_AccountNumber
                oCheck.bankName = mstr_BankName
                oCheck.routingNumber = mstr_RoutingNumber
                oCheck.nameOnAccount = mstr_NameOnAccount

                ' Business checking is sent with eCheck type CCD, and checking with PPD. Any other
                ' value, including Savings, is sent as a savings account with PPD.
                If mobj_BankAccountType = BankAccountTypeEnum.BusinessChecking Then
                    oCheck.accountTypeSpecified = True
                    oCheck.accountType = ws_AuthorizeNetServiceAPI.BankAccountTypeEnum.businessChecking
                    oCheck.echeckTypeSpecified = True
                    oCheck.echeckType = ws_AuthorizeNetServiceAPI.EcheckTypeEnum.CCD
                ElseIf mobj_BankAccountType = BankAccountTypeEnum.Checking Then
                    oCheck.accountTypeSpecified = True
                    oCheck.accountType = ws_AuthorizeNetServiceAPI.BankAccountTypeEnum.checking
                    oCheck.echeckTypeSpecified = True
                    oCheck.echeckType = ws_AuthorizeNetServiceAPI.EcheckTypeEnum.PPD
                Else
                    oCheck.accountTypeSpecified = True
                    oCheck.accountType = ws_AuthorizeNetServiceAPI.BankAccountTypeEnum.savings
                    oCheck.echeckTypeSpecified = True
                    oCheck.echeckType = ws_AuthorizeNetServiceAPI.EcheckTypeEnum.PPD
                End If

                'Assign bank account to payment object
                oSubscription.payment.Item = oCheck
            End If

            ' The order is attached only when Description is non-empty.
            If Not (mstr_Description = "") Then
                oOrder.description = mstr_Description
                oSubscription.order = oOrder
            End If

            'Set customer information.
            oCustomer.id = mint_ProfileID.ToString
            ' ProfileID is sent as the subscription's customer ID, as text.
            oCustomer.email = mstr_Email
            oCustomer.phoneNumber = mstr_PhoneNumber
            oSubscription.customer = oCustomer

            'Set billing information.
            oBillTo.firstName = mstr_FirstName
            oBillTo.lastName = mstr_LastName
            oBillTo.address = mstr_Address
            oBillTo.city = mstr_City
            oBillTo.state = mstr_State
            oBillTo.zip = mstr_Zip
            oBillTo.country = mstr_Country
            oBillTo.company = mstr_Company
            oSubscription.billTo = oBillTo

            'Sending the request.
            oResponse = oSUtil.Service.ARBCreateSubscription(oSUtil.MerchantAuthentication, oSubscription)

            ' The ID is stored before the result code is checked, so a failed call overwrites
            ' SubscriptionID with whatever the response carries.
            mint_SubscriptionID = oResponse.subscriptionId

            'Parse response messages.
            For intCOUNT = 0 To oResponse.messages.Length - 1
                strAllResponses &= " " & oResponse.messages(intCOUNT).text
            Next

            mstr_ProcessingResult = "Response Code: " & CInt(oResponse.resultCode) & " | Message: " & strAllResponses

            If oResponse.resultCode = ws_AuthorizeNetServiceAPI.MessageTypeEnum.Ok Then
                bolSuccess = True
            End If

        Catch exc As System.Exception
            Throw exc
        End Try

        Return bolSuccess

    End Function

    Public Function UpdateARBSubscription() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Return values are active, expired, or canceled
    ''' </summary>
    ''' <returns></returns>
    Public Function GetARBSubscriptionStatus() As String

        ' This returns the status text on an Ok result, otherwise the first message code. It
        ' returns "" when a failed result carries no messages.
        Dim strStatus As String = ""

        'Create SDK Utility object.
        Dim oSUtil As New IG_AuthNetSoapAPIUtilities
        Dim oResponse As New ws_AuthorizeNetServiceAPI.ARBGetSubscriptionStatusResponseType

        Try
            'Set the properties of the connection object.
            oSUtil.Username = mstr_Username
            oSUtil.TransactionKey = mstr_TransactionKey
            oSUtil.APIURL = mstr_APIServiceURL

            oResponse = oSUtil.Service.ARBGetSubscriptionStatus(oSUtil.MerchantAuthentication, mint_SubscriptionID)
            'Set the displayable response iff response successful.
            If oResponse.resultCode = ws_AuthorizeNetServiceAPI.MessageTypeEnum.Ok Then
                strStatus = oResponse.status.ToString
            Else
                If oResponse.messages.Count > 0 Then
                    ' The first message code is returned as the status, so callers compare against
                    ' both status words and error codes.
                    strStatus = oResponse.messages.FirstOrDefault.code

                End If
            End If
        Catch exc As System.Exception
            Throw exc
        End Try

        Return strStatus
    End Function

    Public Function CancelARBSubscription() As Boolean
        Dim bolSuccess As Boolean = False

        Dim strAllResponses As String = ""
        Dim intCOUNT As Integer = 0

        'Create SDK Utility object.
        Dim oSUtil As New IG_AuthNetSoapAPIUtilities
        Dim oResponse As New ws_AuthorizeNetServiceAPI.ARBCancelSubscriptionResponseType

        Try

            'Set the properties of the connection object.
            oSUtil.Username = mstr_Username
            oSUtil.TransactionKey = mstr_TransactionKey
            oSUtil.APIURL = mstr_APIServiceURL
            If IsTestMode Then
                oSUtil.APIURL = mstr_APIServiceTestURL
            End If

            'Sending the request.
            oResponse = oSUtil.Service.ARBCancelSubscription(oSUtil.MerchantAuthentication, mint_SubscriptionID)

            ' The flag starts True and stays True only if every message carries E00035. With no
            ' messages at all, it stays True, so the method reports success whatever the result
            ' code.
            Dim OkIfAlreadyCancelled As Boolean = True


            'Parse response messages.
            For intCOUNT = 0 To oResponse.messages.Length - 1
                strAllResponses &= " " & oResponse.messages(intCOUNT).text
                ' Each message is checked, not only the first.
                OkIfAlreadyCancelled = OkIfAlreadyCancelled AndAlso (oResponse.messages(intCOUNT).code = "E00035") '-  E00035—Subscription could not be cancelled because its status is already terminated.
            Next

            mstr_ProcessingResult = "Response Code: " & CInt(oResponse.resultCode) & " | Message: " & strAllResponses

            ' An Ok result, or a response made up only of already-terminated messages, counts as
            ' success. This makes a repeated cancel of the same subscription return True.
            If oResponse.resultCode = ws_AuthorizeNetServiceAPI.MessageTypeEnum.Ok OrElse OkIfAlreadyCancelled Then
                bolSuccess = True
            End If
        Catch exc As System.Exception
            Throw exc
        End Try

        Return bolSuccess

    End Function

    ''' <summary>
    ''' This collects successful subscription charges from the settled list for the date range and
    ''' from all unsettled transactions. Each transaction costs one SOAP details call. The result
    ''' holds each transaction ID once.
    ''' </summary>
    Public Function LookupArbTransactions(Optional ByVal startDate As Date? = Nothing, Optional ByVal endDate As Date? = Nothing) As List(Of WC_ArbTransaction)
        ' AuthNet has an ARB transaction reporting issue.  We need to perform a period query over a range or dates and aggregate the results from the Settled and Unsettled batches

        Dim SoapGateway As IG_AuthNetSoapAPIUtilities = New IG_AuthNetSoapAPIUtilities
        ' The reporting gateway is built for live mode and replaced by a test-mode one when
        ' IsTestMode is set, together with the SOAP URL.
        Dim RestReportingGateway As AuthorizeNet.ReportingGateway = New AuthorizeNet.ReportingGateway(mstr_Username, mstr_TransactionKey, AuthorizeNet.ServiceMode.Live)
        SoapGateway.APIURL = mstr_APIServiceURL
        If IsTestMode Then
            SoapGateway.APIURL = mstr_APIServiceTestURL
            RestReportingGateway = New AuthorizeNet.ReportingGateway(mstr_Username, mstr_TransactionKey, AuthorizeNet.ServiceMode.Test)

        End If

        ' Both dates are required. Calling .Value on a Date? that is Nothing raises
        ' InvalidOperationException before any request is made.
        Dim ReportedTransactions As List(Of AuthorizeNet.Transaction) = RestReportingGateway.GetTransactionList(startDate.Value, endDate.Value)
        ' The unsettled list takes no dates, so it is returned in full whatever range was asked
        ' for.
        Dim UnsettledTransactions As List(Of AuthorizeNet.Transaction) = RestReportingGateway.GetUnsettledTransactionList()
        SoapGateway.Username = mstr_Username
        SoapGateway.TransactionKey = mstr_TransactionKey

        Dim lstArbTransactions As List(Of WC_ArbTransaction) = New List(Of WC_ArbTransaction)

        ' Settled transactions are appended first. When the same ID also appears as unsettled, the
        ' settled entry is the one kept.
        appendArbTransactions(ReportedTransactions, lstArbTransactions, SoapGateway)
        appendArbTransactions(UnsettledTransactions, lstArbTransactions, SoapGateway)

        Return lstArbTransactions

    End Function

    Private Sub appendArbTransactions(ByVal transactions As List(Of AuthorizeNet.Transaction), ByRef arbTransactions As List(Of WC_ArbTransaction), ByVal soapGateway As IG_AuthNetSoapAPIUtilities)

        ' Every reported transaction costs one SOAP GetTransactionDetails call, even ones that the
        ' subscription filter below then drops.
        For Each onetransaction As AuthorizeNet.Transaction In transactions
            'this is pulled from our reporting gateway and this includes both unsettled and settled transactions

            Dim Response = soapGateway.Service.GetTransactionDetails(soapGateway.MerchantAuthentication, onetransaction.TransactionID)
            Dim Transaction As ws_AuthorizeNetServiceAPI.TransactionDetailsType
            Transaction = Response.transaction

            ' Only transactions that belong to a subscription and have response code 1 are kept.
            If (Transaction.subscription IsNot Nothing) AndAlso (Transaction.responseCode = 1) Then

                ' This builds a name=value&... string in the gateway's x_ field naming, stored as
                ' SilentPostText. Fields with no source are left empty, and x_method, x_type and
                ' x_test_request are fixed text. Address and name values are inserted as they are.
                Dim SilentPostString As String = String.Format("x_response_code={0}&x_response_reason_code={1}&x_response_reason_text={2}&x_avs_code={3}&x_auth_code={4}&x_trans_id={5}&x_method=CC&x_card_type={7}&x_account_number={8}&x_first_name={9}&x_last_name={10}&x_company=&x_address={15}&x_city={16}&x_state={17}&x_zip={18}&x_country={19}&x_phone={20}&x_fax=&x_email=&x_invoice_num=&x_description=&x_type=auth_capture&x_cust_id=&x_ship_to_first_name=&x_ship_to_last_name=&x_ship_to_company=&x_ship_to_address=&x_ship_to_city=&x_ship_to_state=&x_ship_to_zip=&x_ship_to_country=&x_amount={11}&x_tax=0.00&x_duty=0.00&x_freight=0.00&x_tax_exempt={12}&x_po_num=&x_MD5_Hash=&x_cvv2_resp_code=&x_cavv_response=&x_test_request=false&x_subscription_id={13}&x_subscription_paynum={14}",
                                                              onetransaction.ResponseCode, Transaction.responseReasonCode, Transaction.responseReasonDescription, onetransaction.AVSResponse, Transaction.authCode, Transaction.transId, onetransaction.TransactionType, onetransaction.CardType, onetransaction.CardNumber, onetransaction.FirstName, onetransaction.LastName, onetransaction.SettleAmount, onetransaction.TaxExempt, Transaction.subscription.id, Transaction.subscription.PayNum,
                                                              Transaction.billTo.address, Transaction.billTo.city, Transaction.billTo.state, Transaction.billTo.zip, Transaction.billTo.country, Transaction.billTo.phoneNumber)


                ' A transaction ID already in the list is skipped, so the first occurrence wins.
                Dim dupCheck = From x In arbTransactions Where x.TransactionId = Transaction.transId
                ' TransactionDate keeps only the date part of the local submit time. Email is
                ' always empty because the details used here are not read for it.
                If dupCheck.Any = False Then arbTransactions.Add(New WC_ArbTransaction With {.TransactionId = Transaction.transId,
                                                                                            .SubscriptionKey = Transaction.subscription.id,
                                                                                            .TransactionDate = Transaction.submitTimeLocal.Date,
                                                                                            .SilentPostText = SilentPostString,
                                                                                            .Amount = Transaction.settleAmount,
                                                                                            .AuthCode = Transaction.authCode,
                                                                                            .AccountNumber = onetransaction.CardNumber,
                                                                                            .CardType = onetransaction.CardType,
                                                                                            .Description = Transaction.description,
                                                                                            .ResponseCode = Transaction.responseCode,
                                                                                            .ResponseReasonText = Transaction.responseReasonDescription,
                                                                                            .Address = Transaction.billTo.address,
                                                                                            .City = Transaction.billTo.city,
                                                                                            .Country = Transaction.billTo.country,
                                                                                            .Email = "",
                                                                                            .Name = Transaction.billTo.firstName & " " & Transaction.billTo.lastName,
                                                                                            .Phone = Transaction.billTo.phoneNumber,
                                                                                            .State = Transaction.billTo.state,
                                                                                            .Zip = Transaction.billTo.zip,
                                                                                            .Gateway = "Authorize.Net"})

            End If
        Next


    End Sub

#End Region

End Class
