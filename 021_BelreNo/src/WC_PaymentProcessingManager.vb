' Charges payments through several card and bank gateways and records each attempt as a credit
' card transaction row. The public entry points cover a new card, a saved card profile, a check
' and a saved ACH profile. Each one resolves a gateway ID, falling back to the default gateway,
' and calls a gateway-specific helper. It then stamps the shared transaction object with gateway
' ID, process method, success flag, time, host IP and user, and inserts it. The helpers fill
' Result, TransactionID and AuthorizationCode on that same object, and the card flows judge
' success by finding "Success" or "Approved" in the returned text. Test mode, the transaction time
' zone and the processed flags live on the manager instance, so they carry from one call to the
' next.
Imports System.IO
Imports System.Net
Imports DralaTor
Imports VelvoLin
Imports FentaVan
Imports Belbenix_PayPoint
Imports Belbenix_TPN
Imports WelviNo

''' <summary>
''' Uses the ConnectionString inherited from the base manager for every helper manager it creates,
''' so that property must be set before any public method is called.
''' </summary>
Public Class WC_PaymentProcessingManager
    Inherits WC_DataManagerBase
#Region "-- Fields --"
    ''' <summary>
    ''' Set to True only in the manual branch of ProcessCreditCardPayment; nothing here clears it,
    ''' so once one manual payment runs on an instance the flag stays True.
    ''' </summary>
    Private mbol_ProcessedManually As Boolean = False
    ''' <summary>
    ''' Overwritten after every gateway call in ProcessCreditCardPayment from the same
    ''' "Success"/"Approved" text test that sets the record's Succeeded value; the other entry
    ''' points leave it untouched.
    ''' </summary>
    Private mbol_ProcessedSuccessfully As Boolean = False
    ''' <summary>
    ''' Backing store for IsTestMode; the saved-card flow can switch it on, and several helpers read
    ''' it when configuring their gateway client.
    ''' </summary>
    Private mbol_IsTestMode As Boolean = False
    ''' <summary>
    ''' When set, every recorded TranDate is the current UTC time converted into this zone; when
    ''' Nothing, the server's local clock is used instead.
    ''' </summary>
    Public TranDateTimeZone As TimeZoneInfo = Nothing

#End Region
#Region "-- Properties --"
    ''' <summary>
    ''' Copied onto the saved record by the saved-card, check and saved-ACH flows, and ORed into the
    ''' test decision of the Authorize.Net and PayPoint card helpers.
    ''' </summary>
    Public Property IsTestMode() As Boolean
        Get
            ' Returns the field directly, so a value forced on by ProcessSavedCreditCardPayment is
            ' visible to later calls on the same instance.
            Return mbol_IsTestMode
        End Get
        Set(ByVal value As Boolean)
            mbol_IsTestMode = value
        End Set
    End Property
#End Region

#Region " Constructors "

#End Region
#Region "-- Public Methods --"
    ''' <summary>
    ''' Charges a card stored as a gateway payment profile and always writes a transaction row
    ''' afterwards, whether the charge worked or not. The gateway is chosen by the profile's
    ''' GatewayType, not by looking up the type of the gateway record. The return value is the
    ''' gateway text or an exception message, and callers must inspect it to learn the outcome.
    ''' </summary>
    Public Function ProcessSavedCreditCardPayment(ByVal CreditCardTransaction As WC_CreditCardTransaction, ByVal CcPaymentProfile As WC_GatewayPaymentProfile, ByVal ChangedBy As String, Optional ByVal lstRevenueItems As List(Of WC_RevenueItem) = Nothing, Optional ByVal EventList As WC_Event = Nothing, Optional ByVal InvoiceNum As Integer = 0, Optional lstLineItems As List(Of WC_InvoiceLineItem) = Nothing) As String
        Dim strResultText As String = ""
        Dim strProcessMethod As String = ""

        ' The gateway manager is used both to test for a manual gateway and to resolve and load
        ' the gateway record.
        Dim CCGatewaysMgr As New WC_CCGatewaysManager
        CCGatewaysMgr.ConnectionString = ConnectionString

        ' Starts from the gateway stored on the transaction; 0 means none was chosen.
        Dim intCCGatewayID As Integer = CreditCardTransaction.CCGatewayID

        'Check if gateway is belivling to manual credit card payment
        If (CCGatewaysMgr.IsManualCCGateway(intCCGatewayID)) Then
            ' A manual gateway cannot charge a saved profile, so it is discarded and the default
            ' gateway is used in its place.
            intCCGatewayID = 0
        End If

        If intCCGatewayID = 0 Then
            ' Falls back to the configured default gateway when the transaction carries none or
            ' carried a manual one.
            intCCGatewayID = CCGatewaysMgr.GetDefaultCCGatewayID()
        End If

        ' These two throws happen before the Try, so a missing or unknown gateway propagates to
        ' the caller and no transaction row is written.
        If intCCGatewayID = 0 Then
            Throw New Exception("The CCGatewayID must be set.")
        End If

        Dim CCGatewayIDs As New List(Of Integer)
        Dim CCGateways As New List(Of WC_CCGateways)
        CCGatewayIDs.Add(intCCGatewayID)
        ' Loads the record for the single resolved ID; an empty list means the ID matches no
        ' gateway.
        CCGateways = CCGatewaysMgr.GetCCGatewaysList(CCGatewayIDs)

        If CCGateways.Count = 0 Then
            Throw New Exception("The CCGatewayID " & intCCGatewayID.ToString() & " is not a valid credit card gateway ID.")
        End If

        ' Starts as success and is only lowered by the text test or by an exception below.
        Dim intSucceeded As Integer = 1
        'Se the test mode for the payment gateway
        If CreditCardTransaction.TestMode Or
           WC_ApplicationManager.ApplicationInstance.InitialCatalog.Trim().ToLower() = "cwtdb" Or CCGateways(0).IsSandbox Then
            ' Test mode is forced on for a test transaction, for the fixed test catalog name or
            ' for a sandbox gateway; it is never set back to False here, so it stays on for later
            ' calls on this instance.
            mbol_IsTestMode = True
        End If

        'Call payment processing
        Try
            ' Dispatch uses the profile's gateway type. Any other type makes no call, leaves the
            ' result text empty and so records a failure with an empty process method.
            If CcPaymentProfile.GatewayType = WC_GatewayTypeManager.GatewayType.AuthorizeNet Then
                strProcessMethod = "Authorize.Net"
                strResultText = ProcessAuthNetSavedCreditCardPayment(CCGateways(0), CreditCardTransaction, CcPaymentProfile, ChangedBy, lstRevenueItems, EventList, InvoiceNum, lstLineItems)
            ElseIf CcPaymentProfile.GatewayType = WC_GatewayTypeManager.GatewayType.CardConnect Then
                strProcessMethod = "CardConnect"
                ' CardConnect identifies a stored card by "customerProfileId/paymentProfileId" in
                ' the card number field; for example IDs 123 and 456 give "123/456", which the
                ' CardConnect helper sends as the profile.
                CreditCardTransaction.CardNum = CcPaymentProfile.CcCustomerProfileId & "/" & CcPaymentProfile.CcPaymentProfileId
                strResultText = ProcessCardConnectSavedCreditCard(CCGateways(0), CreditCardTransaction, lstRevenueItems, EventList, InvoiceNum, CcPaymentProfile)
            End If


            ' Success is read from the text: a CardConnect result such as "Success  authcode: ..."
            ' gives 1, while any text lacking both words, including an exception message returned
            ' by a helper, gives 0.
            If strResultText.Contains("Success") OrElse strResultText.Contains("Approved") Then
                intSucceeded = 1
            Else
                intSucceeded = 0
            End If
        Catch ex As Exception
            ' Exceptions thrown here are turned into the result text so the row below is still
            ' written with Succeeded 0.
            strResultText = ex.Message
            intSucceeded = 0
        End Try

        ' Stores the resolved gateway, which may differ from the one the caller supplied when a
        ' manual or empty ID was replaced.
        CreditCardTransaction.CCGatewayID = intCCGatewayID
        ' Card type and IP are blanked first; IP is refilled below only if the host lookup finds
        ' an address.
        CreditCardTransaction.CardType = ""
        CreditCardTransaction.TestMode = IsTestMode
        CreditCardTransaction.IPAddress = ""
        CreditCardTransaction.ProcessedBy = ChangedBy
        CreditCardTransaction.ProcessMethod = strProcessMethod
        CreditCardTransaction.Succeeded = intSucceeded
        ' With a zone set, e.g. UTC 15:00 and a zone at UTC-5 gives 10:00; without one,
        ' DateTime.Now on the server is stored.
        CreditCardTransaction.TranDate = If(TranDateTimeZone Is Nothing, DateTime.Now(), TimeZoneInfo.ConvertTime(DateTime.UtcNow(), TimeZoneInfo.Utc, TranDateTimeZone))
        ' Takes the last four characters of the profile's card number, or an empty string when the
        ' profile holds no number.
        CreditCardTransaction.CardNumLast4Digits = If(String.IsNullOrWhiteSpace(CcPaymentProfile.CardNumber), "", Right(CcPaymentProfile.CardNumber, 4))
        ' The profile IDs are stored as text so the row can be traced back to the saved profile
        ' used.
        CreditCardTransaction.CustomerProfileID = CcPaymentProfile.CcCustomerProfileId.ToString()
        CreditCardTransaction.CustomerPaymentProfileID = CcPaymentProfile.CcPaymentProfileId.ToString()

        Dim ChostEntry As IPHostEntry
        ' Records the first address the server's own host name resolves to, not the address of the
        ' paying customer.
        ChostEntry = Dns.GetHostByName(Dns.GetHostName)
        If (Not ChostEntry.AddressList Is Nothing) AndAlso (CInt(ChostEntry.AddressList.Length) > 0) Then
            CreditCardTransaction.IPAddress = ChostEntry.AddressList.GetValue(0).ToString
        End If

        'Insert the payment record into the tbl_mo_CCTrans (Credit Card Transactions) table
        Dim CreditCardTransactionMgr As New WC_CreditCardTransactionManager
        CreditCardTransactionMgr.ConnectionString = ConnectionString
        ' Runs outside the Try, so a failure while inserting propagates to the caller even though
        ' the charge may already have been made.
        CreditCardTransactionMgr.Insert(CreditCardTransaction, Nothing, Nothing)

        ' Returns the gateway or exception text rather than a flag; callers repeat the
        ' "Success"/"Approved" test if they need a Boolean.
        Return strResultText
    End Function


    ''' <summary>
    ''' Charges a saved Authorize.Net customer payment profile and fills Result, TransactionID and
    ''' AuthorizationCode on the transaction even when the charge fails. Returns the gateway's
    ''' ProcessingResult on success and the exception message on failure.
    ''' </summary>
    Public Function ProcessAuthNetSavedCreditCardPayment(ByVal CcGateway As WC_CCGateways, ByVal CreditCardTransaction As WC_CreditCardTransaction, ByVal CcCustomerProfile As WC_GatewayPaymentProfile, ByVal ChangedBy As String, ByVal lstRevenueItems As List(Of WC_RevenueItem), ByVal EventList As WC_Event, ByVal InvoiceNum As Integer, Optional lstLineItems As List(Of WC_InvoiceLineItem) = Nothing) As String
        Dim AuthNetMgr As New WC_AuthorizeNet

        ' The test catalog name or a sandbox gateway always means test mode; otherwise the
        ' instance's test flag, possibly raised by the caller, decides.
        If WC_ApplicationManager.ApplicationInstance.InitialCatalog.Trim().ToLower() = "cwtdb" Or CcGateway.IsSandbox Then
            AuthNetMgr.IsTestMode = True
        Else
            AuthNetMgr.IsTestMode = mbol_IsTestMode
        End If

        ' The charge is made against the stored customer and payment profile IDs, so no card
        ' number or expiry is sent.
        AuthNetMgr.CustomerProfileID = CcCustomerProfile.CcCustomerProfileId
        AuthNetMgr.CustomerPaymentProfileID = CcCustomerProfile.CcPaymentProfileId
        AuthNetMgr.Amount = CreditCardTransaction.Amount
        AuthNetMgr.Username = CcGateway.AuthNet_APILogin
        AuthNetMgr.TransactionKey = CcGateway.AuthNet_APITranKey

        Try
            ' A False result is turned into an exception carrying the gateway's text, so the Catch
            ' returns that text to the caller.
            If AuthNetMgr.CreateCustomerProfileTransaction(ChangedBy, InvoiceNum, lstRevenueItems, EventList, lstLineItems) = False Then
                Throw New Exception(AuthNetMgr.ProcessingResult)
            End If
        Catch ex As Exception
            ' Returning from the Catch still runs the Finally block first, so the transaction
            ' Result is always filled in.
            Return ex.Message
        Finally
            ' Builds a multi-line Result: the gateway text plus authorization code and transaction
            ' ID, then lines for the process method, the current local time and the saved-profile
            ' markers.
            CreditCardTransaction.Result = AuthNetMgr.ProcessingResult & " Authorization Code " & AuthNetMgr.AuthorizationCode & " TransactionID " & AuthNetMgr.TransactionID _
                                           & vbCrLf & "Process Method:  Authorize.NET" _
                                           & vbCrLf & "Date/Time:  " & DateTime.Now.ToString _
                                           & vbCrLf & "Card On File" _
                                           & vbCrLf & "Saved Profile"
            CreditCardTransaction.TransactionID = AuthNetMgr.TransactionID
            CreditCardTransaction.AuthorizationCode = AuthNetMgr.AuthorizationCode
        End Try
        ' Reached only when the charge succeeded; the caller then tests this text for "Success" or
        ' "Approved".
        Return AuthNetMgr.ProcessingResult
    End Function

    ''' <summary>
    ''' Charges a card entered for this payment. It resolves the gateway, decrypts the card data if
    ''' needed, picks a processor from the gateway type stored for that gateway, and inserts a
    ''' transaction row. Everything runs inside one Try, so if any step throws, the method returns
    ''' the exception message and no row is inserted.
    ''' </summary>
    Public Function ProcessCreditCardPayment(ByVal CreditCardTransaction As WC_CreditCardTransaction, Optional ByVal lstRevenueItems As List(Of WC_RevenueItem) = Nothing, Optional ByVal EventList As WC_Event = Nothing, Optional ByVal InvoiceNum As Integer = 0, Optional lstLineItems As List(Of WC_InvoiceLineItem) = Nothing) As String
        Dim strResultText As String = ""

        Dim CCGatewaysMgr As New WC_CCGatewaysManager
        CCGatewaysMgr.ConnectionString = ConnectionString

        ' Unlike the saved-card flow, manual gateways are not replaced here; a manual gateway
        ' falls through to the manual branch below.
        Dim intCCGatewayID As Integer = CreditCardTransaction.CCGatewayID
        Try
            ' A zero ID is replaced by the default gateway, and the default is then checked the
            ' same way.
            If intCCGatewayID = 0 Then
                intCCGatewayID = CCGatewaysMgr.GetDefaultCCGatewayID()
            End If

            If intCCGatewayID = 0 Then
                Throw New Exception("The CCGatewayID must be set.")
            End If

            Dim CCGatewayIDs As New List(Of Integer)
            Dim CCGateways As New List(Of WC_CCGateways)
            CCGatewayIDs.Add(intCCGatewayID)
            CCGateways = CCGatewaysMgr.GetCCGatewaysList(CCGatewayIDs)

            ' An ID that matches no gateway record ends the method with this message and no row
            ' written.
            If CCGateways.Count = 0 Then
                Throw New Exception("The CCGatewayID " & intCCGatewayID.ToString() & " is not a valid credit card gateway ID.")
            End If

            ' Card numbers flagged as encrypted by the application are decrypted in place before
            ' any gateway sees them.
            If CreditCardTransaction.CardEncryptedWC Then
                CreditCardTransaction.CardNum = WC_EncryptionManager.DeCryptString(CreditCardTransaction.CardNum)
            End If

            ' Data from a card reader device is decrypted with the device serial number and the
            ' algorithm the transaction names. The card number and expiry month and year are then
            ' parsed out of the decrypted text and replace whatever the transaction held.
            If CreditCardTransaction.CardEncryptedANSIX9241 Then
                Dim objIDTechEncryption As New WC_EncryptionManager_IDTech
                Dim decryptedString As String = ""
                Select Case CreditCardTransaction.CardDeviceAlgorithm
                    Case WC_CreditCardTransaction.CardDeviceAlgorithmEnum.AES
                        decryptedString = objIDTechEncryption.Decrypt(CreditCardTransaction.CardDeviceSerialNumber, CreditCardTransaction.CardDeviceEncryptedText, WC_EncryptionManager_IDTech.DeviceAlgorithm.AES)
                    Case WC_CreditCardTransaction.CardDeviceAlgorithmEnum.TDES
                        decryptedString = objIDTechEncryption.Decrypt(CreditCardTransaction.CardDeviceSerialNumber, CreditCardTransaction.CardDeviceEncryptedText, WC_EncryptionManager_IDTech.DeviceAlgorithm.TDES)
                    Case Else
                        ' An unset or unknown algorithm aborts the payment, and the Catch returns
                        ' this message.
                        Throw New Exception("CardDeviceAlgorithm property is needed and either not set or not recognized.")
                End Select
                CreditCardTransaction.CardNum = objIDTechEncryption.GetCardNumFromDecryptedText(decryptedString)
                CreditCardTransaction.ValidThruMonth = objIDTechEncryption.GetExpirationMonthFromDecryptedText(decryptedString)
                CreditCardTransaction.ValidThruYear = objIDTechEncryption.GetExpirationYearFromDecryptedText(decryptedString)
            End If

            ' Card type is only derived from the number when the caller left it blank, so a type
            ' supplied by the caller wins.
            If CreditCardTransaction.CardType.Trim = "" Then
                CreditCardTransaction.CardType = WC_CreditCardUtilities.GetCardTypeAsString(CreditCardTransaction.CardNum)
            End If

            'Insert the payment record into the tbl_mo_CCTrans (Credit Card Transactions) table
            Dim CreditCardTransactionMgr As New WC_CreditCardTransactionManager
            CreditCardTransactionMgr.ConnectionString = ConnectionString

            Dim strIPAddress As String = ""
            Dim strProcessMethod As String = ""
            Dim intSucceeded As Integer = 0
            Dim strDate As String = DateTime.Now.ToString

            '******************************************************************************************
            'Insert a record into the tbl_mo_CCTrans table
            Dim CHostEntry As IPHostEntry
            ' Records the first address the server's own host name resolves to, not the address of
            ' the paying customer.
            CHostEntry = Dns.GetHostByName(Dns.GetHostName)
            If (Not CHostEntry.AddressList Is Nothing) AndAlso (CInt(CHostEntry.AddressList.Length) > 0) Then
                strIPAddress = CHostEntry.AddressList.GetValue(0).ToString
            End If

            'Check the gateway type
            Dim GatewayTypeMgr As New WC_GatewayTypeManager
            GatewayTypeMgr.ConnectionString = ConnectionString
            Dim GateWayType As WC_GatewayTypeManager.GatewayType = Nothing
            Dim CurrentCCGateway As New WC_CCGateways
            CurrentCCGateway = CCGateways(0)
            ' Gateway type comes from the stored gateway record here, while the saved-card flow
            ' takes it from the payment profile.
            GateWayType = GatewayTypeMgr.GetGatewayType(CurrentCCGateway.CCGatewayID)

            ' Each card processor catches its own exceptions and returns their message, so a
            ' failed call still reaches the success test below as text.
            Select Case GateWayType
                Case WC_GatewayTypeManager.GatewayType.AuthorizeNet
                    'Call the Authorize.Net function to process the payment
                    strProcessMethod = "Authorize.Net"
                    strResultText = ProcessAuthNetCreditCard(CurrentCCGateway, CreditCardTransaction, lstRevenueItems, EventList, InvoiceNum, lstLineItems)
                Case WC_GatewayTypeManager.GatewayType.PayPal
                    'Call the PayPal function to process the payment
                    strProcessMethod = "PayPal"
                    strResultText = ProcessPayPalCreditCard(CurrentCCGateway, CreditCardTransaction, lstRevenueItems, EventList, InvoiceNum)
                Case WC_GatewayTypeManager.GatewayType.TPN
                    'Call the Transnetwork function to process the payment
                    strProcessMethod = "TPN"
                    strResultText = ProcessTPNCreditCard(CurrentCCGateway, CreditCardTransaction)
                Case WC_GatewayTypeManager.GatewayType.Beanstream
                    'Call the Beanstream function to process the payment
                    strProcessMethod = "Beanstream"
                    strResultText = ProcessBeanstreamCreditCard(CurrentCCGateway, CreditCardTransaction, lstRevenueItems, EventList, InvoiceNum)
                Case WC_GatewayTypeManager.GatewayType.PayPoint
                    strProcessMethod = "PayPoint"
                    strResultText = ProcessPayPointCreditCard(CurrentCCGateway, CreditCardTransaction, lstRevenueItems, EventList, InvoiceNum)

                Case WC_GatewayTypeManager.GatewayType.CardConnect
                    strProcessMethod = "CardConnect"

                    strResultText = ProcessCardConnectCreditCard(CurrentCCGateway, CreditCardTransaction, lstRevenueItems, EventList, InvoiceNum)

                Case Else
                    'Handle manual payment processing
                    'If the gateway is none of the above then the payment is handled manually.  No need to call an API or anything like that.
                    strProcessMethod = "Manual"
                    ' A gateway type not listed above is treated as a manual payment: no external
                    ' call is made and a fixed text is returned.
                    strResultText = ProcessManualCreditCard()
                    ' Marks the instance as having handled a manual payment; later calls never
                    ' clear this.
                    mbol_ProcessedManually = True
            End Select

            'Set the succeeded flag
            If strResultText.Contains("Success") Or strResultText.Contains("Approved") Then
                intSucceeded = 1
                mbol_ProcessedSuccessfully = True
            Else
                intSucceeded = 0
                mbol_ProcessedSuccessfully = False
            End If

            ' Stores only the last four characters of the card number, which may just have been
            ' decrypted.
            CreditCardTransaction.CardNumLast4Digits = Right(CreditCardTransaction.CardNum, 4)
            CreditCardTransaction.CCGatewayID = intCCGatewayID
            CreditCardTransaction.IPAddress = strIPAddress
            ' The recording user comes from the running application instance, not from a parameter
            ' as in the other entry points.
            CreditCardTransaction.ProcessedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
            CreditCardTransaction.ProcessMethod = strProcessMethod
            CreditCardTransaction.Succeeded = intSucceeded
            ' With a zone set, current UTC is converted into it; otherwise server local time is
            ' used.
            CreditCardTransaction.TranDate = If(TranDateTimeZone Is Nothing, DateTime.Now(), TimeZoneInfo.ConvertTime(DateTime.UtcNow(), TimeZoneInfo.Utc, TranDateTimeZone))
            ' The processors set Result themselves, but it is replaced here by the returned text,
            ' which equals that Result on success and is an exception message on failure.
            CreditCardTransaction.Result = strResultText

            'Insert the payment record into the tbl_mo_CCTrans (Credit Card Transactions) table
            CreditCardTransactionMgr.Insert(CreditCardTransaction, Nothing, Nothing)
        Catch ex As Exception
            ' Any exception, including one from the insert, is returned as text; callers cannot
            ' tell from the return value whether a row was written.
            strResultText = ex.Message
        End Try

        Return strResultText
    End Function

    ''' <summary>
    ''' Charges a card through Beanstream, using the association's country to pick the currency and
    ''' the invoice's profile report name as a label. Returns the composed Result on success, or the
    ''' exception message if any step throws.
    ''' </summary>
    Public Function ProcessBeanstreamCreditCard(ByVal CCGateway As WC_CCGateways, ByVal CreditCardTransaction As WC_CreditCardTransaction, ByVal lstRevenueItems As List(Of WC_RevenueItem), ByVal EventList As WC_Event, ByVal InvoiceNum As Integer) As String
        Dim strResultText As String = ""

        Try
            Dim BeanstreamMgr As New WC_Beanstream
            ' The test flag is only ever raised here, for the test catalog name or a sandbox
            ' gateway; the instance and transaction test flags are not consulted.
            If WC_ApplicationManager.ApplicationInstance.InitialCatalog.Trim().ToLower() = "cwtdb" Or CCGateway.IsSandbox Then
                BeanstreamMgr.TestMode = True
            End If

            ' Credentials and both Canadian and US merchant IDs come from the gateway record.
            BeanstreamMgr.BeanstreamUsername = CCGateway.Beanstream_Username
            BeanstreamMgr.BeanstreamPassword = CCGateway.Beanstream_Password
            BeanstreamMgr.MerchantID_CAN = CCGateway.Beanstream_CAMerchantID
            BeanstreamMgr.MerchantID_US = CCGateway.Beanstream_USMerchantID

            ''Set contact names
            BeanstreamMgr.FirstName = CreditCardTransaction.CreditCardContactInfo.FirstName
            BeanstreamMgr.LastName = CreditCardTransaction.CreditCardContactInfo.LastName

            'Set address properties
            BeanstreamMgr.Address1 = CreditCardTransaction.CreditCardContactInfo.Address1
            BeanstreamMgr.Address2 = CreditCardTransaction.CreditCardContactInfo.Address2
            BeanstreamMgr.City = CreditCardTransaction.CreditCardContactInfo.City
            BeanstreamMgr.State = CreditCardTransaction.CreditCardContactInfo.State
            BeanstreamMgr.Zip = CreditCardTransaction.CreditCardContactInfo.Zip
            BeanstreamMgr.Country = CreditCardTransaction.CreditCardContactInfo.Country
            BeanstreamMgr.PhoneNumber = CreditCardTransaction.CreditCardContactInfo.Phone
            BeanstreamMgr.Email = CreditCardTransaction.CreditCardContactInfo.Email

            Try
                'Get invoice
                If InvoiceNum <> 0 Then
                    Dim InvMgr As New WC_InvoiceManager(ConnectionString)
                    Dim Invoice As WC_Invoice = InvMgr.GetInvoiceByInvoiceNum(InvoiceNum, "")

                    'Pass the profile name to beanstream for reports
                    Dim ProfileMgr As New WC_ProfileManager
                    ProfileMgr.ConnectionString = ConnectionString
                    Dim Profile As WC_Profile = ProfileMgr.GetProfileFromProfileID(Invoice.ProfileID)
                    BeanstreamMgr.ProfileName = Profile.ReportName
                Else
                    BeanstreamMgr.ProfileName = ""
                End If

            Catch ex As Exception
                ' Rethrows to the outer Catch, which returns the message, so a missing invoice or
                ' profile stops the charge before it is sent.
                Throw ex
            End Try

            BeanstreamMgr.Amount = CreditCardTransaction.Amount

            Dim AssoInfoMgr As New WC_AssociationInfoManager
            AssoInfoMgr.ConnectionString = ConnectionString
            Dim AssoInfo As New WC_AssociationInfo
            ' The association's country is upper-cased so the match below is case-insensitive.
            Dim strAssoCountry As String = AssoInfoMgr.GetAssociationInfo.Country.ToUpper

            ' For example "ca" becomes "CA" and selects CAD, "Mexico" selects MEX, and anything
            ' else, including "US" or an empty string, selects USD.
            Select Case strAssoCountry
                Case "CAN", "CA", "CANADA"
                    BeanstreamMgr.CurrencyType = WC_Beanstream.BeanstreamCurrencyType.CAD
                Case "MEX", "MX", "MEXICO"
                    BeanstreamMgr.CurrencyType = WC_Beanstream.BeanstreamCurrencyType.MEX
                Case Else
                    BeanstreamMgr.CurrencyType = WC_Beanstream.BeanstreamCurrencyType.USD
            End Select


            ' Card number, expiry and CVV are sent as the transaction holds them, already
            ' decrypted by ProcessCreditCardPayment.
            BeanstreamMgr.CreditCardNumber = CreditCardTransaction.CardNum
            BeanstreamMgr.CreditCardExpirationMonth = CreditCardTransaction.ValidThruMonth
            BeanstreamMgr.CreditCardExpirationYear = CreditCardTransaction.ValidThruYear
            BeanstreamMgr.CreditCardCVD = CreditCardTransaction.CVV2

            ' An empty contact email is replaced by the payment notification address from the web
            ' settings.
            If BeanstreamMgr.Email = "" Then
                BeanstreamMgr.Email = GetPaymentNotificationEmailAddress(CreditCardTransaction.ProfileID)
            End If

            ' The charge is sent here; the processing result, transaction ID and authorization
            ' code are read from the Beanstream client afterwards.
            BeanstreamMgr.AuthorizePayment()

            ' Result holds the gateway text followed by the process method and the current local
            ' time on separate lines.
            CreditCardTransaction.Result = BeanstreamMgr.ProcessingResult _
                                           & vbCrLf & "Process Method: Beanstream" _
                                           & vbCrLf & "Date/Time: " & DateTime.Now.ToString()

            CreditCardTransaction.TransactionID = BeanstreamMgr.TransactionID
            CreditCardTransaction.AuthorizationCode = BeanstreamMgr.AuthorizationCode

            ' The caller tests this text for "Success" or "Approved" to decide the Succeeded
            ' value.
            strResultText = CreditCardTransaction.Result

        Catch ex As Exception
            strResultText = ex.Message
        End Try

        Return strResultText
    End Function

    ''' <summary>
    ''' Charges a card through PayPoint. The gateway record is loaded again to get the application
    ''' ID and security key. The contact country is temporarily converted to a two-character code
    ''' for the call, then put back.
    ''' </summary>
    Public Function ProcessPayPointCreditCard(ByVal CCGateway As WC_CCGateways, ByVal CreditCardTransaction As WC_CreditCardTransaction, ByVal lstRevenueItems As List(Of WC_RevenueItem), ByVal EventList As WC_Event, ByVal InvoiceNum As Integer) As String
        Dim strResultText As String = ""

        Try
            Dim PayPointMgr As New WC_PayPoint


            Dim AssoInfoMgr As New WC_AssociationInfoManager
            AssoInfoMgr.ConnectionString = ConnectionString
            ' The association's country is passed to the PayPoint client.
            PayPointMgr.Country = AssoInfoMgr.GetAssociationInfo.Country

            Dim PayPointGateway As New WC_CCGateways
            Dim CcGatewaysMgr As New WC_CCGatewaysManager
            CcGatewaysMgr.ConnectionString = ConnectionString
            ' A zero gateway ID on the transaction is replaced by the default, which also changes
            ' the ID held on the caller's transaction object.
            If CreditCardTransaction.CCGatewayID = 0 Then
                CreditCardTransaction.CCGatewayID = CcGatewaysMgr.GetDefaultCCGatewayID()
            End If
            ' Credentials come from this freshly loaded record, while the sandbox test below still
            ' uses the CCGateway passed in.
            PayPointGateway = CcGatewaysMgr.GetCCGatewayByCCGatewayID(CreditCardTransaction.CCGatewayID)

            ' Any of instance test mode, transaction test mode, the test catalog name or a sandbox
            ' gateway forces test mode.
            If Me.IsTestMode Or CreditCardTransaction.TestMode Or
                WC_ApplicationManager.ApplicationInstance.InitialCatalog.Trim().ToLower() = "cwtdb" Or CCGateway.IsSandbox Then
                PayPointMgr.IsTestMode = True
            End If

            Dim strCountry As String = ""
            ' The conversion only happens when contact info exists and holds a non-blank country.
            If Not CreditCardTransaction.CreditCardContactInfo Is Nothing AndAlso
                Not String.IsNullOrWhiteSpace(CreditCardTransaction.CreditCardContactInfo.Country) Then
                ' Look up 2-character country currently saved in CC table
                Dim strCountry2Character As String = WC_RegionHelper.GetCountryTwoCharacterAbbreviation(CreditCardTransaction.CreditCardContactInfo.Country)

                ' strCountry keeps the original value only when a two-character code was found; it
                ' stays empty otherwise, which is how the restore step below knows whether to act.
                If Not String.IsNullOrWhiteSpace(strCountry2Character) Then
                    ' Countries are successfully changed to two-character and vice versa if necessary in Paypoint's
                    ' function, so if we change it here, we must change it back before returning to the
                    ' calling function. Otherwise even with a successful punch into Paypoint it will be
                    ' changed to 2 characters in the database.
                    strCountry = CreditCardTransaction.CreditCardContactInfo.Country
                    ' The contact object is changed in place, so the PayPoint client reads the
                    ' two-character code from the transaction itself.
                    CreditCardTransaction.CreditCardContactInfo.Country = strCountry2Character
                End If
            End If

            PayPointMgr.ApplicationID = PayPointGateway.PayPoint_ApplicationID
            PayPointMgr.SecurityKey = PayPointGateway.PayPoint_SecurityKey

            ' The transaction's own ProcessedBy is passed as the acting user, with the revenue
            ' items, event and invoice number.
            PayPointMgr.MakePayment(CreditCardTransaction, CreditCardTransaction.ProcessedBy, lstRevenueItems, False, EventList, InvoiceNum)

            CreditCardTransaction.Result = PayPointMgr.ProcessingResult _
                                           & vbCrLf & "Process Method:  PayPoint" _
                                           & vbCrLf & "Date/Time:  " & DateTime.Now.ToString
            ' PayPoint's confirmation number is stored as the transaction ID.
            CreditCardTransaction.TransactionID = PayPointMgr.ConfirmationNumber
            CreditCardTransaction.AuthorizationCode = PayPointMgr.AuthorizationCode

            ' Put the country code back to the way it was
            If Not CreditCardTransaction.CreditCardContactInfo Is Nothing AndAlso
                Not String.IsNullOrWhiteSpace(strCountry) Then
                ' Restores the original country, e.g. a stored full country name, so the
                ' two-character code is not saved with the transaction record.
                CreditCardTransaction.CreditCardContactInfo.Country = strCountry
            End If

            strResultText = CreditCardTransaction.Result

        Catch ex As Exception
            strResultText = ex.Message
        End Try

        Return strResultText
    End Function


#Region "-- Authorize.Net Credit Card --"
    ''' <summary>
    ''' Processes a credit card payment via Authorize.Net gateway
    ''' </summary>
    ''' <param name="CCGateway"></param>
    ''' <param name="CreditCardTransaction"></param>
    ''' <param name="lstRevenueItems"></param>
    ''' <param name="EventList"></param>
    ''' <param name="InvoiceNum"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ProcessAuthNetCreditCard(ByVal CCGateway As WC_CCGateways, ByVal CreditCardTransaction As WC_CreditCardTransaction, ByVal lstRevenueItems As List(Of WC_RevenueItem), ByVal EventList As WC_Event, ByVal InvoiceNum As Integer, Optional lstInvoiceLinteItems As List(Of WC_InvoiceLineItem) = Nothing) As String
        ' Charges a new card through Authorize.Net and returns the composed Result, or the
        ' exception message if the call throws.
        Dim strResultText As String = ""

        Try
            Dim AuthNetMgr As New WC_AuthorizeNet

            Dim AssoInfoMgr As New WC_AssociationInfoManager
            AssoInfoMgr.ConnectionString = ConnectionString
            ' The association's country is passed to the Authorize.Net client.
            AuthNetMgr.Country = AssoInfoMgr.GetAssociationInfo.Country

            ' Any of instance test mode, transaction test mode, the test catalog name or a sandbox
            ' gateway forces test mode; that flag is also passed into the SDK call below.
            If Me.IsTestMode Or CreditCardTransaction.TestMode Or
                WC_ApplicationManager.ApplicationInstance.InitialCatalog.Trim().ToLower() = "cwtdb" Or CCGateway.IsSandbox Then
                AuthNetMgr.IsTestMode = True
            End If

            ' The API login and transaction key come from the gateway record; the card and contact
            ' data are read from the transaction object itself.
            AuthNetMgr.AuthorizePaymentSDK(CCGateway.AuthNet_APILogin, CCGateway.AuthNet_APITranKey, CreditCardTransaction, CreditCardTransaction.ProcessedBy, lstRevenueItems, AuthNetMgr.IsTestMode, EventList, InvoiceNum, lstInvoiceLinteItems)

            ' Result holds the gateway text followed by the process method and the current local
            ' time on separate lines.
            CreditCardTransaction.Result = AuthNetMgr.ProcessingResult _
                                           & vbCrLf & "Process Method:  Authorize.NET" _
                                           & vbCrLf & "Date/Time:  " & DateTime.Now.ToString
            CreditCardTransaction.TransactionID = AuthNetMgr.TransactionID
            CreditCardTransaction.AuthorizationCode = AuthNetMgr.AuthorizationCode

            ' Returned text is what the caller tests for "Success" or "Approved".
            strResultText = CreditCardTransaction.Result

        Catch ex As Exception
            strResultText = ex.Message
        End Try

        Return strResultText
    End Function


#End Region

#Region "-- PayPal Credit Card --"
    ''' <summary>
    ''' Processes a credit card payment via PayPal gateway
    ''' </summary>
    ''' <param name="CCGateway"></param>
    ''' <param name="CreditCardTransaction"></param>
    ''' <param name="lstRevenueItems"></param>
    ''' <param name="EventList"></param>
    ''' <param name="InvoiceNum"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ProcessPayPalCreditCard(ByVal CCGateway As WC_CCGateways, ByVal CreditCardTransaction As WC_CreditCardTransaction, ByVal lstRevenueItems As List(Of WC_RevenueItem), ByVal EventList As WC_Event, ByVal InvoiceNum As Integer) As String
        ' Charges a card through PayPal as an immediate sale and returns the composed Result, or
        ' the exception message if anything throws.
        Dim strResultText As String = ""

        Try
            Dim PayPalMgr As New WC_PayPal

            ' The PayPal username and IP address come from the gateway record; no test flag is set
            ' on the client here.
            PayPalMgr.ClientPayPalUsername = CCGateway.PayPal_Username
            PayPalMgr.IPAddress = CCGateway.PayPal_IP

            Dim AssoInfoMgr As New WC_AssociationInfoManager
            AssoInfoMgr.ConnectionString = ConnectionString
            PayPalMgr.AssociationCountry = AssoInfoMgr.GetAssociationInfo.Country

            ' Sale is requested rather than authorization only, so the funds are captured in the
            ' same call.
            PayPalMgr.DoDirectPayment(CreditCardTransaction, WC_PayPal.PaymentActionCodeTypeEnum.Sale, lstRevenueItems, EventList, False)

            ' Result holds the gateway text followed by the process method and the current local
            ' time on separate lines.
            CreditCardTransaction.Result = PayPalMgr.ProcessingResult _
                                           & vbCrLf & "Process Method:  PayPal" _
                                           & vbCrLf & "Date/Time:  " & DateTime.Now.ToString
            CreditCardTransaction.TransactionID = PayPalMgr.TransactionID
            CreditCardTransaction.AuthorizationCode = PayPalMgr.AuthorizationCode

            strResultText = CreditCardTransaction.Result

        Catch ex As Exception
            strResultText = ex.Message
        End Try

        Return strResultText
    End Function
#End Region

#Region "-- Transnetwork TPN Credit Card --"
    ''' <summary>
    ''' Processes a credit card payment via TPN gateway
    ''' </summary>
    ''' <param name="CCGateway"></param>
    ''' <param name="CreditCardTransaction"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ProcessTPNCreditCard(ByVal CCGateway As WC_CCGateways, ByVal CreditCardTransaction As WC_CreditCardTransaction) As String
        ' Charges a card through TPN. The expiry is first reduced to a four-digit MMYY string; a
        ' month or year of the wrong length aborts with a message.
        Dim strResultText As String = ""

        Try
            Dim TPNMgr As New WC_TPN
            Dim strExpirationMonthAndYear As String = ""
            Dim strMonth As String = ""
            Dim strYear As String = ""
            ' The month is read as text: 3 gives "03", 12 stays "12", and any other length throws.
            Dim intLen As Integer = CreditCardTransaction.ValidThruMonth.ToString.Trim.Length
            Select Case intLen
                Case 1
                    strMonth = "0" & CreditCardTransaction.ValidThruMonth.ToString.Trim
                Case 2
                    strMonth = CreditCardTransaction.ValidThruMonth.ToString.Trim
                Case Else
                    Throw New Exception("Month Expires property must be 1 or 2 digits long.")
            End Select
            ' The year keeps its last two digits: 2027 gives "27", 27 stays "27", and a
            ' three-digit year throws.
            intLen = CreditCardTransaction.ValidThruYear.ToString.Trim.Length
            Select Case intLen
                Case 2
                    strYear = CreditCardTransaction.ValidThruYear.ToString.Trim
                Case 4
                    strYear = Right(CreditCardTransaction.ValidThruYear.ToString.Trim, 2)
                Case Else
                    Throw New Exception("Year Expires property must be 2 or 4 digits.")
            End Select
            ' For example month 3 and year 2027 give "0327".
            strExpirationMonthAndYear = strMonth & strYear
            ' The amount is passed as its default string form, and the billing address comes from
            ' the contact info, which must not be Nothing here.
            TPNMgr.ProcessTransaction(CCGateway.TPN_VendorCode, CCGateway.TPN_EncryptKey, CreditCardTransaction.CardNum, strExpirationMonthAndYear, CreditCardTransaction.Amount.ToString, 0, CreditCardTransaction.CreditCardContactInfo.Address1, CreditCardTransaction.CreditCardContactInfo.Address2, CreditCardTransaction.CreditCardContactInfo.City, CreditCardTransaction.CreditCardContactInfo.State, CreditCardTransaction.CreditCardContactInfo.Zip, CreditCardTransaction.CreditCardContactInfo.Country)
            ' Result holds the gateway text followed by the process method and the current local
            ' time on separate lines.
            CreditCardTransaction.Result = TPNMgr.ProcessingResult _
                                           & vbCrLf & "Process Method:  TPN" _
                                           & vbCrLf & "Date/Time:  " & DateTime.Now.ToString
            CreditCardTransaction.TransactionID = TPNMgr.TransactionID
            CreditCardTransaction.AuthorizationCode = TPNMgr.AuthorizationCode

            strResultText = CreditCardTransaction.Result

        Catch ex As Exception
            strResultText = ex.Message
        End Try

        Return strResultText
    End Function
#End Region

#Region "-- Manual Credit Card --"
    ''' <summary>
    ''' Builds the fixed text recorded for a manual payment, stamped with the server's local time;
    ''' nothing is charged.
    ''' </summary>
    Public Function ProcessManualCreditCard() As String
        Dim strResultText As String = ""

        strResultText = _
                        "Payment Processed" & _
                        vbCrLf & "Process Method:  Manual" & _
                        vbCrLf & "Date/Time:  " & DateTime.Now.ToString

        Return strResultText
    End Function

#End Region

#Region "-- Process Check --"

    ''' <summary>
    ''' Charges a one-off bank check through Authorize.Net or CardConnect, chosen by the gateway's
    ''' stored type, and then writes a transaction row. A failure still writes the row and then
    ''' throws InvalidOperationException with the failure text. Every path that returns therefore
    ''' returns True.
    ''' </summary>
    Public Function ProcessCheckPayment(CreditCardTransaction As WC_CreditCardTransaction, RoutingNumber As String, AccountNumber As String, BankName As String, NameOnAccount As String, AccountType As WC_GatewayPaymentProfile.BankAccountTypeEnum, Amount As Double, ChangedBy As String, Optional GatewayId As Integer = 0, Optional InvoiceNum As Integer = 0, Optional RevenueItems As List(Of WC_RevenueItem) = Nothing, Optional EventList As WC_Event = Nothing, Optional CheckAuthMethod As WC_GatewayPaymentProfile.CheckAuthMethodEnum = WC_GatewayPaymentProfile.CheckAuthMethodEnum.WEB) As Boolean
        Dim CCGatewaysManager As New WC_CCGatewaysManager
        CCGatewaysManager.ConnectionString = ConnectionString
        ' Zero or negative IDs fall back to the default gateway; a default of zero or less throws
        ' before any row is written.
        If GatewayId <= 0 Then GatewayId = CCGatewaysManager.GetDefaultCCGatewayID()
        If GatewayId <= 0 Then Throw New Exception("The CCGatewayID must be set.")

        ' FirstOrDefault gives Nothing when the ID matches no gateway record, which is reported by
        ' the next line.
        Dim ccGateway = CCGatewaysManager.GetCCGatewaysList(New List(Of Integer) From {GatewayId}).FirstOrDefault
        If ccGateway Is Nothing Then Throw New Exception("The CCGatewayID " & GatewayId.ToString & " is not a valid credit card gateway ID.")

        Dim gatewayTypeMgr = New WC_GatewayTypeManager With {.ConnectionString = ConnectionString}
        ' The gateway type is read from the stored gateway record, not from a payment profile.
        Dim GateWayType = gatewayTypeMgr.GetGatewayType(ccGateway.CCGatewayID)

        Dim strProcessMethod As String = ""
        ' Starts as success; only an exception lowers it, since the returned text is not tested
        ' here.
        Dim intSucceeded As Integer = 1
        Dim strResultText As String = ""
        Try
            ' The Authorize.Net helper throws when the charge is declined, which the Catch turns
            ' into Succeeded 0.
            If GateWayType = WC_GatewayTypeManager.GatewayType.AuthorizeNet Then
                strProcessMethod = "Authorize.Net"
                strResultText = ProcessAuthNetCheckPayment(CreditCardTransaction, RoutingNumber, AccountNumber, BankName, NameOnAccount, AccountType, Amount, ChangedBy, ccGateway, CreditCardTransaction.CreditCardContactInfo, InvoiceNum, RevenueItems, EventList, CheckAuthMethod)
            End If

            ' The CardConnect helper catches its own exceptions and returns "Failure ..." text
            ' instead of throwing.
            If GateWayType = WC_GatewayTypeManager.GatewayType.CardConnect Then
                strProcessMethod = "CardConnect"
                strResultText = ProcessCardConnectCheckPayment(CreditCardTransaction, RoutingNumber, AccountNumber, BankName, NameOnAccount, AccountType, Amount, ChangedBy, ccGateway, CreditCardTransaction.CreditCardContactInfo, InvoiceNum, RevenueItems, EventList, CheckAuthMethod)
            End If
        Catch ex As Exception
            ' The caught message becomes the text thrown after the row is written.
            intSucceeded = 0
            strResultText = ex.Message
        End Try

        CreditCardTransaction.CCGatewayID = GatewayId
        ' The last four characters of the bank account number are stored in the card digits field,
        ' e.g. account 000123456789 gives "6789".
        CreditCardTransaction.CardNumLast4Digits = Right(AccountNumber, 4)
        CreditCardTransaction.Amount = Amount
        CreditCardTransaction.CardType = ""
        CreditCardTransaction.TestMode = IsTestMode
        CreditCardTransaction.IPAddress = ""
        CreditCardTransaction.ProcessedBy = ChangedBy
        CreditCardTransaction.ProcessMethod = strProcessMethod
        CreditCardTransaction.Succeeded = intSucceeded
        ' With a zone set, current UTC is converted into it; otherwise server local time is used.
        CreditCardTransaction.TranDate = If(TranDateTimeZone Is Nothing, DateTime.Now(), TimeZoneInfo.ConvertTime(DateTime.UtcNow(), TimeZoneInfo.Utc, TranDateTimeZone))

        Dim CHostEntry As IPHostEntry
        CHostEntry = Dns.GetHostByName(Dns.GetHostName)
        If (Not CHostEntry.AddressList Is Nothing) AndAlso (CInt(CHostEntry.AddressList.Length) > 0) Then
            ' Records the first address the server's own host name resolves to.
            CreditCardTransaction.IPAddress = CHostEntry.AddressList.GetValue(0).ToString
        End If

        'Insert the payment record into the tbl_mo_CCTrans (Credit Card Transactions) table
        Dim CreditCardTransactionMgr = New WC_CreditCardTransactionManager
        CreditCardTransactionMgr.Insert(CreditCardTransaction, Nothing, Nothing)

        ' The row is written before this throw, so a failed check is both logged and reported as
        ' an exception.
        If intSucceeded = 0 Then Throw New InvalidOperationException(strResultText)
        Return intSucceeded = 1
    End Function

    ''' <summary>
    ''' Sends a check (ECHK) authorize-and-capture request for CardConnect to the internal payments
    ''' API. Success is read from the response's Succeeded flag, and the result text is prefixed
    ''' with "Success" or "Failure". Network, authentication and parsing errors are returned as the
    ''' exception message.
    ''' </summary>
    Private Function ProcessCardConnectCheckPayment(creditCardTransaction As WC_CreditCardTransaction, routingNumber As String, accountNumber As String, bankName As String, nameOnAccount As String, accountType As WC_GatewayPaymentProfile.BankAccountTypeEnum, amount As Double, changedBy As String, cCGateway As WC_CCGateways, creditCardContactInfo As WC_CreditCardContactInfo, invoiceNum As Integer, revenueItems As List(Of WC_RevenueItem), eventList As WC_Event, checkAuthMethod As WC_GatewayPaymentProfile.CheckAuthMethodEnum) As String
        Dim strResultText As String = ""
        Try
            ' A fixed API base address is used, switched to a local one when a debugger is
            ' attached.
            Dim jsonCreditCardAPI_URL As String = "https://api-internal.payments.example"
            If Debugger.IsAttached Then
                jsonCreditCardAPI_URL = "https://localhost.payments.example"
            End If
            Dim jsonCardConnectAuthCaptureURL As String = jsonCreditCardAPI_URL & "/api/CardConnect/AuthorizeAndCapture"

            'Get token
            Dim userMgr As New WC_UserManager
            ' The API token is obtained by authenticating as the first active admin user, so the
            ' call fails if no such user exists.
            Dim User As WC_User = userMgr.GetFirstActiveAdminUser
            Dim strToken As String = userMgr.GetUserAuthenticated(User.UserName, User.Pass).Token

            Dim web As HttpWebRequest = WebRequest.Create(jsonCardConnectAuthCaptureURL)
            web.Accept = "application/json"
            web.ContentType = "application/json"
            ' The token is sent in a "token" header; this request carries no tenant header.
            web.Headers.Add("token", strToken)

            web.Method = "POST"

            Dim response As HttpWebResponse

            '*******************************************************************************************
            'Call payment function
            Dim cardConnectCheck As New WC_CardConnectAuthCaptureRequest
            Dim strJSON As String
            Dim strResponseFromAPI As String
            Dim cardConnectAuthCaptureResponse As WC_CardConnectAuthCaptureResponse

            '* Build the JSON for the check
            '*****************************************************************************************************
            cardConnectCheck.ccgatewayid = cCGateway.CCGatewayID                            ' Gateway ID
            ' Gateway ID, amount and billing city come from the transaction; currency defaults to
            ' USD when the request object leaves it empty.
            cardConnectCheck.account = creditCardTransaction.CardNum                        ' Needed for Credit Card validation
            cardConnectCheck.amount = creditCardTransaction.Amount.ToString                 ' Dollar amount
            cardConnectCheck.city = creditCardTransaction.CreditCardContactInfo.City        ' Credit card account city
            If cardConnectCheck.currency = "" Then cardConnectCheck.currency = "USD"        'US Dollars


            ' For check processing
            '******************************************************************************************************
            cardConnectCheck.accttype = "ECHK"
            cardConnectCheck.account = accountNumber
            cardConnectCheck.bankaba = routingNumber

            ' Continue with regular stuff
            '******************************************************************************************************
            cardConnectCheck.name = nameOnAccount                                           ' Name on the credit card/check
            ' Capture "Y" asks for authorization and capture in one request.
            cardConnectCheck.capture = "Y"
            cardConnectCheck.address = (creditCardTransaction.CreditCardContactInfo.Address1 & " " & creditCardTransaction.CreditCardContactInfo.Address2).Trim
            cardConnectCheck.country = creditCardTransaction.CreditCardContactInfo.Country  ' Credit card Country
            cardConnectCheck.cvv2 = creditCardTransaction.CVV2                              ' CVV
            cardConnectCheck.email = creditCardTransaction.CreditCardContactInfo.Email      ' Contact email address
            ' Expiry is taken from the transaction's four-digit month-and-year string.
            cardConnectCheck.expiry = creditCardTransaction.ValidThroughMonthAndYearAs4DigitString    ' Expiration (concatenated month and year)
            cardConnectCheck.invoiceid = invoiceNum.ToString                                ' Invoice Number
            cardConnectCheck.name = creditCardTransaction.CreditCardContactInfo.Name        ' Name
            cardConnectCheck.phone = creditCardTransaction.CreditCardContactInfo.Phone      ' Phone
            cardConnectCheck.postal = creditCardTransaction.CreditCardContactInfo.Zip       ' Zip
            cardConnectCheck.region = creditCardTransaction.CreditCardContactInfo.State     ' State

            ' The request object is serialized to JSON and written as the POST body.
            strJSON = WC_JSONUtilities.GetJSON(cardConnectCheck)

            ' Use a StreamWriter to serialize and send the request.
            Using streamWriter = New StreamWriter(web.GetRequestStream())
                ' The writer is flushed and closed before GetResponse so the whole body is sent
                ' first.
                streamWriter.Write(strJSON)
                streamWriter.Flush()
                streamWriter.Close()
            End Using

            strResponseFromAPI = ""
            ' GetResponse throws on an HTTP error status, which the Catch turns into the returned
            ' message.
            response = web.GetResponse
            Using reader As New StreamReader(response.GetResponseStream)
                strResponseFromAPI = reader.ReadToEnd()
            End Using

            ' deserialize result
            cardConnectAuthCaptureResponse = New WC_CardConnectAuthCaptureResponse
            ' The response JSON is parsed into the auth-capture response type.
            cardConnectAuthCaptureResponse = WC_JSONUtilities.GetObject(Of WC_CardConnectAuthCaptureResponse)(strResponseFromAPI)

            ' Example: authcode A1, respcode 00, retref 99 and text Approval give "authcode: A1
            ' respcode: 00  retref: 99 Approval" before the prefix is added.
            creditCardTransaction.Result = "authcode: " & cardConnectAuthCaptureResponse.authcode & " respcode: " & cardConnectAuthCaptureResponse.respcode & "  retref: " & cardConnectAuthCaptureResponse.retref & " " & cardConnectAuthCaptureResponse.resptext
            ' The gateway's retrieval reference is stored as the transaction ID.
            creditCardTransaction.TransactionID = cardConnectAuthCaptureResponse.retref
            creditCardTransaction.AuthorizationCode = cardConnectAuthCaptureResponse.authcode

            ' The Succeeded flag of the response decides the "Success  " or "Failure  " prefix,
            ' and the caller's own success rules then read this text.
            If cardConnectAuthCaptureResponse.Succeeded Then
                creditCardTransaction.Succeeded = True
                creditCardTransaction.Result = "Success  " & creditCardTransaction.Result
            Else
                creditCardTransaction.Succeeded = False
                creditCardTransaction.Result = "Failure  " & creditCardTransaction.Result
            End If

            strResultText = creditCardTransaction.Result

        Catch ex As Exception
            ' Errors come back as plain text without a prefix.
            strResultText = ex.Message
        End Try

        Return strResultText
    End Function
#End Region

#Region "-- Process Saved Ach Profile --"

    ''' <summary>
    ''' Charges a saved bank account profile, currently only for Authorize.Net profiles, and then
    ''' writes a transaction row. A failure still writes the row and then throws
    ''' InvalidOperationException. Every path that returns therefore returns True.
    ''' </summary>
    Public Function ProcessSavedAchProfilePayment(CreditCardTransaction As WC_CreditCardTransaction, AchPaymentProfile As WC_GatewayPaymentProfile, ChangedBy As String, Amount As Double, Optional GatewayId As Integer = 0, Optional InvoiceNumber As Integer = 0, Optional RevenueItems As List(Of WC_RevenueItem) = Nothing, Optional EventList As WC_Event = Nothing) As Boolean


        Dim CCGatewaysManager As New WC_CCGatewaysManager
        CCGatewaysManager.ConnectionString = ConnectionString
        ' Only an ID of exactly zero falls back to the default gateway, unlike the check flow,
        ' which also treats negative IDs that way.
        If GatewayId = 0 Then GatewayId = CCGatewaysManager.GetDefaultCCGatewayID
        If GatewayId = 0 Then Throw New Exception("The CCGatewayID must be set.")

        ' The gateway record supplies credentials and the sandbox flag to the helper.
        Dim ccGateway = CCGatewaysManager.GetCCGatewaysList(New List(Of Integer) From {GatewayId}).FirstOrDefault
        If ccGateway Is Nothing Then Throw New Exception("The CCGatewayID " & GatewayId.ToString & " is not a valid credit card gateway ID.")

        Dim strProcessMethod As String = ""
        Dim strResultText As String = ""
        Dim intSucceeded As Integer = 1

        Try
            ' The profile's gateway type decides; for any other type no call is made and the row
            ' is written with an empty process method.
            If AchPaymentProfile.GatewayType = WC_GatewayTypeManager.GatewayType.AuthorizeNet Then
                strProcessMethod = "Authorize.Net"
                strResultText = ProcessAuthNetSavedAchProfilePayment(CreditCardTransaction, AchPaymentProfile, ChangedBy, Amount, ccGateway, InvoiceNumber, RevenueItems, EventList)
            End If
        Catch ex As Exception
            ' The helper throws on a decline, so this branch is how failures are recorded.
            intSucceeded = 0
            strResultText = ex.Message
        End Try


        ' The amount passed in replaces whatever the transaction held before the row is written.
        CreditCardTransaction.CCGatewayID = GatewayId
        CreditCardTransaction.Amount = Amount
        CreditCardTransaction.CardType = ""
        CreditCardTransaction.TestMode = IsTestMode
        CreditCardTransaction.IPAddress = ""
        CreditCardTransaction.ProcessedBy = ChangedBy
        CreditCardTransaction.ProcessMethod = strProcessMethod
        CreditCardTransaction.Succeeded = intSucceeded
        ' With a zone set, current UTC is converted into it; otherwise server local time is used.
        CreditCardTransaction.TranDate = If(TranDateTimeZone Is Nothing, DateTime.Now(), TimeZoneInfo.ConvertTime(DateTime.UtcNow(), TimeZoneInfo.Utc, TranDateTimeZone))

        Dim CHostEntry As IPHostEntry
        CHostEntry = Dns.GetHostByName(Dns.GetHostName)
        If (Not CHostEntry.AddressList Is Nothing) AndAlso (CInt(CHostEntry.AddressList.Length) > 0) Then
            ' Records the first address the server's own host name resolves to.
            CreditCardTransaction.IPAddress = CHostEntry.AddressList.GetValue(0).ToString
        End If

        'Insert the payment record into the tbl_mo_CCTrans (Credit Card Transactions) table
        Dim CreditCardTransactionMgr As New WC_CreditCardTransactionManager
        CreditCardTransactionMgr.Insert(CreditCardTransaction, Nothing, Nothing)

        ' The row is inserted before this throw, so a failed charge is both logged and reported as
        ' an exception.
        If intSucceeded = 0 Then Throw New InvalidOperationException(strResultText)
        Return intSucceeded = 1
    End Function

    ''' <summary>
    ''' Charges a saved Authorize.Net ACH profile. It has no Catch, so a decline or error reaches
    ''' the caller as an exception after the Finally block has filled Result, TransactionID and
    ''' AuthorizationCode.
    ''' </summary>
    Public Function ProcessAuthNetSavedAchProfilePayment(CreditCardTransaction As WC_CreditCardTransaction, AchCustomerProfile As WC_GatewayPaymentProfile, ChangedBy As String, Amount As Double, Gateway As WC_CCGateways, Optional ByVal InvoiceNumber As Integer = 0, Optional ByVal RevenueItems As List(Of WC_RevenueItem) = Nothing, Optional ByVal EventList As WC_Event = Nothing) As String
        Dim AuthNetMgr As New WC_AuthorizeNet

        ' The test catalog name or a sandbox gateway forces test mode; otherwise the instance flag
        ' decides.
        If WC_ApplicationManager.ApplicationInstance.InitialCatalog.Trim().ToLower() = "cwtdb" Or Gateway.IsSandbox Then
            AuthNetMgr.IsTestMode = True
        Else
            AuthNetMgr.IsTestMode = mbol_IsTestMode
        End If

        ' The charge uses the stored customer and payment profile IDs, so no bank account details
        ' are sent.
        AuthNetMgr.CustomerProfileID = AchCustomerProfile.CcCustomerProfileId
        AuthNetMgr.CustomerPaymentProfileID = AchCustomerProfile.CcPaymentProfileId

        AuthNetMgr.Amount = Amount
        AuthNetMgr.Username = Gateway.AuthNet_APILogin
        AuthNetMgr.TransactionKey = Gateway.AuthNet_APITranKey

        Try
            ' Line items are not passed for ACH profile charges; a False result becomes an
            ' exception carrying the gateway text.
            If AuthNetMgr.CreateCustomerProfileTransaction(ChangedBy, InvoiceNumber, RevenueItems, EventList, Nothing) = False Then
                Throw New Exception(AuthNetMgr.ProcessingResult)
            End If
        Finally
            ' Result lists the gateway text, process method, current local time, the profile's
            ' bank name and a saved-profile marker on separate lines.
            CreditCardTransaction.Result = AuthNetMgr.ProcessingResult _
           & vbCrLf & "Process Method:  Authorize.NET" _
           & vbCrLf & "Date/Time:  " & DateTime.Now.ToString _
           & vbCrLf & "ACH: " & AchCustomerProfile.BankName _
           & vbCrLf & "Saved Profile"
            CreditCardTransaction.TransactionID = AuthNetMgr.TransactionID
            CreditCardTransaction.AuthorizationCode = AuthNetMgr.AuthorizationCode
        End Try
        ' Reached only on success; this text is what ProcessSavedAchProfilePayment records.
        Return AuthNetMgr.ProcessingResult
    End Function

#End Region

#Region "-- Process Check --"


    ''' <summary>
    ''' Authorizes and captures a one-off e-check through Authorize.Net. Result, TransactionID and
    ''' AuthorizationCode are filled whether or not the charge succeeds. It throws with the gateway
    ''' text when the charge does not succeed.
    ''' </summary>
    Public Function ProcessAuthNetCheckPayment(CreditCardTransaction As WC_CreditCardTransaction, RoutingNumber As String, AccountNumber As String, BankName As String, NameOnAccount As String, AccountType As WC_GatewayPaymentProfile.BankAccountTypeEnum, Amount As Double, ChangedBy As String, Gateway As WC_CCGateways, Optional ContactInfo As WC_CreditCardContactInfo = Nothing, Optional InvoiceNum As Integer = 0, Optional RevenueItems As List(Of WC_RevenueItem) = Nothing, Optional EventList As WC_Event = Nothing, Optional CheckAuthMethod As WC_GatewayPaymentProfile.CheckAuthMethodEnum = WC_GatewayPaymentProfile.CheckAuthMethodEnum.WEB) As String
        Dim AuthNetMgr As New WC_AuthorizeNet

        ' The test catalog name or a sandbox gateway forces test mode; otherwise the instance flag
        ' decides.
        If WC_ApplicationManager.ApplicationInstance.InitialCatalog.Trim().ToLower() = "cwtdb" Or Gateway.IsSandbox Then
            AuthNetMgr.IsTestMode = True
        Else
            AuthNetMgr.IsTestMode = mbol_IsTestMode
        End If

        AuthNetMgr.Username = Gateway.AuthNet_APILogin
        AuthNetMgr.TransactionKey = Gateway.AuthNet_APITranKey

        AuthNetMgr.Amount = Amount

        AuthNetMgr.RoutingNumber = RoutingNumber
        AuthNetMgr.AccountNumber = AccountNumber
        AuthNetMgr.NameOnAccount = NameOnAccount
        ' The account type and, below, the check authorization method are converted to their
        ' Authorize.Net equivalents.
        AuthNetMgr.AccountType = WC_AuthorizeNetProfileManager.ConvertToAuthNetBankAccountType(AccountType)
        AuthNetMgr.BankName = BankName

        ' Billing details are optional; without contact info only the bank account data and amount
        ' are sent.
        If Not ContactInfo Is Nothing Then
            AuthNetMgr.FirstName = ContactInfo.FirstName
            AuthNetMgr.LastName = ContactInfo.LastName
            AuthNetMgr.Company = ContactInfo.OrgName
            AuthNetMgr.Address = ContactInfo.Address1
            ' Address2 is appended after a space only when it is not blank, e.g. "1 Main St" and
            ' "Suite 4" give "1 Main St Suite 4".
            If Not String.IsNullOrWhiteSpace(ContactInfo.Address2) Then AuthNetMgr.Address &= " " & ContactInfo.Address2
            AuthNetMgr.City = ContactInfo.City
            AuthNetMgr.State = ContactInfo.State
            AuthNetMgr.Zip = ContactInfo.Zip
            AuthNetMgr.Country = ContactInfo.Country
            AuthNetMgr.PhoneNumber = ContactInfo.Phone
            AuthNetMgr.Email = ContactInfo.Email
        End If

        ' The authorization method defaults to WEB when the caller gives none.
        Dim authNetCheckType = WC_AuthorizeNetProfileManager.ConvertToAuthNetECheckType(CheckAuthMethod)
        Dim success As Boolean = False
        Try
            ' An exception from the SDK call skips the success test below but still runs the
            ' Finally block first.
            success = AuthNetMgr.AuthorizeCaptureEcheckSDK(ChangedBy, InvoiceNum, RevenueItems, EventList, authNetCheckType, 0)
        Finally
            ' Result lists the gateway text, process method, current local time and bank name on
            ' separate lines.
            CreditCardTransaction.Result = AuthNetMgr.ProcessingResult _
           & vbCrLf & "Process Method:  Authorize.NET" _
           & vbCrLf & "Date/Time:  " & DateTime.Now.ToString _
           & vbCrLf & "ACH: " & BankName
            CreditCardTransaction.TransactionID = AuthNetMgr.TransactionID
            CreditCardTransaction.AuthorizationCode = AuthNetMgr.AuthorizationCode
        End Try

        ' A decline becomes an exception so ProcessCheckPayment records Succeeded 0.
        If Not success Then Throw New Exception(AuthNetMgr.ProcessingResult)
        Return AuthNetMgr.ProcessingResult
    End Function

#End Region

#Region "-- Card Connect Credit Card --"
    ''' <summary>
    ''' Processes a credit card payment via Card Connect gateway
    ''' </summary>
    ''' <param name="CCGateway"></param>
    ''' <param name="CreditCardTransaction"></param>
    ''' <param name="lstRevenueItems"></param>
    ''' <param name="EventList"></param>
    ''' <param name="InvoiceNum"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ProcessCardConnectCreditCard(ByVal CCGateway As WC_CCGateways, ByVal CreditCardTransaction As WC_CreditCardTransaction, ByVal lstRevenueItems As List(Of WC_RevenueItem), ByVal EventList As WC_Event, ByVal InvoiceNum As Integer) As String
        ' Sends a card authorize-and-capture request for CardConnect to the internal payments API.
        ' The result text is prefixed with "Success" or "Failure" from the response's Succeeded
        ' flag. Network, authentication and parsing errors are returned as the exception message.
        Dim strResultText As String = ""

        Try
            Dim jsonCreditCardAPI_URL As String = "https://api-internal.payments.example"
            ' A fixed API base address is used, switched to a local one when a debugger is
            ' attached.
            If Debugger.IsAttached Then
                jsonCreditCardAPI_URL = "https://localhost.payments.example"
            End If
            Dim jsonCardConnectAuthCaptureURL As String = jsonCreditCardAPI_URL & "/api/CardConnect/AuthorizeAndCapture"

            'Get token
            Dim userMgr As New WC_UserManager
            ' The API token is obtained by authenticating as the first active admin user, so the
            ' call fails if no such user exists.
            Dim User As WC_User = userMgr.GetFirstActiveAdminUser
            Dim strToken As String = userMgr.GetUserAuthenticated(User.UserName, User.Pass).Token

            Dim web As HttpWebRequest = WebRequest.Create(jsonCardConnectAuthCaptureURL)
            web.Accept = "application/json"
            web.ContentType = "application/json"
            ' Unlike the check and saved-card variants, this request also carries the database
            ' catalog name in an x-tenant header.
            web.Headers.Add("token", strToken)

            'Pass the back-end database name in the header.
            web.Headers.Add("x-tenant", WC_ApplicationManager.ApplicationInstance.InitialCatalog)

            web.Method = "POST"

            Dim response As HttpWebResponse

            '*******************************************************************************************
            'Call payment function
            Dim cardConnectCreditCard As New WC_CardConnectAuthCaptureRequest
            Dim strJSON As String
            Dim strResponseFromAPI As String
            Dim cardConnectAuthCaptureResponse As WC_CardConnectAuthCaptureResponse
            ' Raw card number, CVV and four-digit expiry are sent as the account data, already
            ' decrypted by ProcessCreditCardPayment.
            cardConnectCreditCard.ccgatewayid = CCGateway.CCGatewayID
            cardConnectCreditCard.account = CreditCardTransaction.CardNum
            cardConnectCreditCard.amount = CreditCardTransaction.Amount.ToString
            cardConnectCreditCard.city = CreditCardTransaction.CreditCardContactInfo.City
            ' Currency defaults to USD only when the request object starts with an empty currency.
            If cardConnectCreditCard.currency = "" Then cardConnectCreditCard.currency = "USD"
            ' Address lines are joined with a space and trimmed, so an empty Address2 leaves no
            ' trailing space.
            cardConnectCreditCard.address = (CreditCardTransaction.CreditCardContactInfo.Address1 & " " & CreditCardTransaction.CreditCardContactInfo.Address2).Trim
            cardConnectCreditCard.country = CreditCardTransaction.CreditCardContactInfo.Country
            cardConnectCreditCard.cvv2 = CreditCardTransaction.CVV2
            cardConnectCreditCard.email = CreditCardTransaction.CreditCardContactInfo.Email
            cardConnectCreditCard.expiry = CreditCardTransaction.ValidThroughMonthAndYearAs4DigitString
            cardConnectCreditCard.invoiceid = InvoiceNum.ToString
            cardConnectCreditCard.name = CreditCardTransaction.CreditCardContactInfo.Name
            cardConnectCreditCard.phone = CreditCardTransaction.CreditCardContactInfo.Phone
            cardConnectCreditCard.postal = CreditCardTransaction.CreditCardContactInfo.Zip
            cardConnectCreditCard.region = CreditCardTransaction.CreditCardContactInfo.State

            ' The request object is serialized to JSON and written as the POST body.
            strJSON = WC_JSONUtilities.GetJSON(cardConnectCreditCard)

            ' Use a StreamWriter to serialize and send the request.
            Using streamWriter = New StreamWriter(web.GetRequestStream())
                streamWriter.Write(strJSON)
                streamWriter.Flush()
                streamWriter.Close()
            End Using

            strResponseFromAPI = ""
            ' GetResponse throws on an HTTP error status, which the Catch turns into the returned
            ' message.
            response = web.GetResponse
            Using reader As New StreamReader(response.GetResponseStream)
                strResponseFromAPI = reader.ReadToEnd()
            End Using

            ' deserialize result
            cardConnectAuthCaptureResponse = New WC_CardConnectAuthCaptureResponse
            ' The response JSON is parsed into the auth-capture response type.
            cardConnectAuthCaptureResponse = WC_JSONUtilities.GetObject(Of WC_CardConnectAuthCaptureResponse)(strResponseFromAPI)

            ' Result lists the authorization code, response code, retrieval reference and response
            ' text; the retrieval reference becomes the transaction ID.
            CreditCardTransaction.Result = "authcode: " & cardConnectAuthCaptureResponse.authcode & " respcode: " & cardConnectAuthCaptureResponse.respcode & "  retref: " & cardConnectAuthCaptureResponse.retref & " " & cardConnectAuthCaptureResponse.resptext
            CreditCardTransaction.TransactionID = cardConnectAuthCaptureResponse.retref
            CreditCardTransaction.AuthorizationCode = cardConnectAuthCaptureResponse.authcode

            ' The prefix "Success  " is what makes ProcessCreditCardPayment record the payment as
            ' succeeded.
            If cardConnectAuthCaptureResponse.Succeeded Then
                CreditCardTransaction.Succeeded = True
                CreditCardTransaction.Result = "Success  " & CreditCardTransaction.Result
            Else
                CreditCardTransaction.Succeeded = False
                CreditCardTransaction.Result = "Failure  " & CreditCardTransaction.Result
            End If

            strResultText = CreditCardTransaction.Result

        Catch ex As Exception
            ' Errors come back as plain text without a prefix, so the caller records them as
            ' failures.
            strResultText = ex.Message
        End Try

        Return strResultText
    End Function


    ''' <summary>
    ''' Processes a credit card payment via Card Connect gateway
    ''' </summary>
    ''' <param name="CCGateway"></param>
    ''' <param name="CreditCardTransaction"></param>
    ''' <param name="lstRevenueItems"></param>
    ''' <param name="EventList"></param>
    ''' <param name="InvoiceNum"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ProcessCardConnectSavedCreditCard(ByVal CCGateway As WC_CCGateways, ByVal CreditCardTransaction As WC_CreditCardTransaction,
                                                      ByVal lstRevenueItems As List(Of WC_RevenueItem), ByVal EventList As WC_Event, ByVal InvoiceNum As Integer,
                                                      ByVal CcPaymentProfile As WC_GatewayPaymentProfile) As String
        ' Charges a saved CardConnect profile. The caller puts the "customer/payment" profile
        ' reference in CardNum, and it is sent as the profile field instead of a card number. The
        ' stored expiry is normalized to MMYY. The result text is prefixed with "Success" or
        ' "Failure".
        Dim strResultText As String = ""

        Try
            Dim jsonCreditCardAPI_URL As String = "https://api-internal.payments.example"
            ' A fixed API base address is used, switched to a local one when a debugger is
            ' attached.
            If Debugger.IsAttached Then
                jsonCreditCardAPI_URL = "https://localhost.payments.example"
            End If
            Dim jsonCardConnectAuthCaptureURL As String = jsonCreditCardAPI_URL & "/api/CardConnect/AuthorizeAndCapture"

            'Get token
            Dim userMgr As New WC_UserManager
            ' The API token is obtained by authenticating as the first active admin user, so the
            ' call fails if no such user exists.
            Dim User As WC_User = userMgr.GetFirstActiveAdminUser
            Dim strToken As String = userMgr.GetUserAuthenticated(User.UserName, User.Pass).Token

            Dim web As HttpWebRequest = WebRequest.Create(jsonCardConnectAuthCaptureURL)
            web.Accept = "application/json"
            web.ContentType = "application/json"
            web.Headers.Add("token", strToken)
            web.Method = "POST"

            Dim response As HttpWebResponse

            '*******************************************************************************************
            'Call payment function
            Dim cardConnectCreditCard As New WC_CardConnectAuthCaptureRequest
            Dim strJSON As String
            Dim strResponseFromAPI As String
            Dim cardConnectAuthCaptureResponse As WC_CardConnectAuthCaptureResponse
            ' Expiry strings longer than four characters are parsed as dates and rewritten as
            ' MMYY, e.g. "2027-03-01" becomes "0327". A four-character value is used as is, and an
            ' unparsable one is left unchanged. The rewrite changes the caller's profile object.
            If CcPaymentProfile.ExpirationDate.Length > 4 Then
                Dim dteExpDate As Date = New Date
                If Date.TryParse(CcPaymentProfile.ExpirationDate, dteExpDate) Then
                    CcPaymentProfile.ExpirationDate = dteExpDate.ToString("MMyy")
                End If
            End If
            cardConnectCreditCard.ccgatewayid = CCGateway.CCGatewayID
            ' The profile reference built by ProcessSavedCreditCardPayment, e.g. "123/456", is
            ' sent instead of an account number.
            cardConnectCreditCard.profile = CreditCardTransaction.CardNum
            cardConnectCreditCard.amount = CreditCardTransaction.Amount.ToString
            cardConnectCreditCard.expiry = CcPaymentProfile.ExpirationDate
            cardConnectCreditCard.city = CreditCardTransaction.CreditCardContactInfo.City
            ' Currency defaults to USD only when the request object starts with an empty currency.
            If cardConnectCreditCard.currency = "" Then cardConnectCreditCard.currency = "USD"
            cardConnectCreditCard.address = (CreditCardTransaction.CreditCardContactInfo.Address1 & " " & CreditCardTransaction.CreditCardContactInfo.Address2).Trim
            cardConnectCreditCard.country = CreditCardTransaction.CreditCardContactInfo.Country
            ' CVV and billing details still come from the transaction and its contact info, which
            ' must not be Nothing.
            cardConnectCreditCard.cvv2 = CreditCardTransaction.CVV2
            cardConnectCreditCard.email = CreditCardTransaction.CreditCardContactInfo.Email
            cardConnectCreditCard.invoiceid = InvoiceNum.ToString
            cardConnectCreditCard.name = CreditCardTransaction.CreditCardContactInfo.Name
            cardConnectCreditCard.phone = CreditCardTransaction.CreditCardContactInfo.Phone
            cardConnectCreditCard.postal = CreditCardTransaction.CreditCardContactInfo.Zip
            cardConnectCreditCard.region = CreditCardTransaction.CreditCardContactInfo.State

            ' The request object is serialized to JSON and written as the POST body.
            strJSON = WC_JSONUtilities.GetJSON(cardConnectCreditCard)

            ' Use a StreamWriter to serialize and send the request.
            Using streamWriter = New StreamWriter(web.GetRequestStream())
                streamWriter.Write(strJSON)
                streamWriter.Flush()
                streamWriter.Close()
            End Using

            strResponseFromAPI = ""
            ' GetResponse throws on an HTTP error status, which the Catch turns into the returned
            ' message.
            response = web.GetResponse
            Using reader As New StreamReader(response.GetResponseStream)
                strResponseFromAPI = reader.ReadToEnd()
            End Using

            ' deserialize result
            cardConnectAuthCaptureResponse = New WC_CardConnectAuthCaptureResponse
            ' The response JSON is parsed into the auth-capture response type.
            cardConnectAuthCaptureResponse = WC_JSONUtilities.GetObject(Of WC_CardConnectAuthCaptureResponse)(strResponseFromAPI)

            ' Result lists the authorization code, response code, retrieval reference and response
            ' text; the retrieval reference becomes the transaction ID.
            CreditCardTransaction.Result = "authcode: " & cardConnectAuthCaptureResponse.authcode & " respcode: " & cardConnectAuthCaptureResponse.respcode & "  retref: " & cardConnectAuthCaptureResponse.retref & " " & cardConnectAuthCaptureResponse.resptext
            CreditCardTransaction.TransactionID = cardConnectAuthCaptureResponse.retref
            CreditCardTransaction.AuthorizationCode = cardConnectAuthCaptureResponse.authcode

            ' The "Success  " prefix is what ProcessSavedCreditCardPayment looks for when setting
            ' Succeeded.
            If cardConnectAuthCaptureResponse.Succeeded Then
                CreditCardTransaction.Succeeded = True
                CreditCardTransaction.Result = "Success  " & CreditCardTransaction.Result
            Else
                CreditCardTransaction.Succeeded = False
                CreditCardTransaction.Result = "Failure  " & CreditCardTransaction.Result
            End If

            strResultText = CreditCardTransaction.Result

        Catch ex As Exception
            strResultText = ex.Message
        End Try

        Return strResultText
    End Function
#End Region


#End Region

#Region "-- Private Methods --"
    ''' <summary>
    ''' Supplies the fallback email address for Beanstream charges that have no contact email.
    ''' </summary>
    Private Function GetPaymentNotificationEmailAddress(ByRef profileID As Integer) As String
        Dim strEmailAddress As String = String.Empty

        Dim webSettingsMgr As New WC_WebSettingsManager
        webSettingsMgr.ConnectionString = ConnectionString
        Dim webSettingsList As New WC_WebSettings
        ' All web settings rows are loaded using the manager's connection string.
        Dim listAllProfileWebSettings As List(Of WC_WebSettings) = webSettingsMgr.GetWebSettingsList(ConnectionString)

        ' Reads the notification address from the first row, so an empty list throws, and the
        ' Beanstream helper returns that message as its result.
        strEmailAddress = listAllProfileWebSettings(0).MO_PaymentNotifyEmail

        Return strEmailAddress
    End Function
#End Region

#Region "-- Save User Comments --"


#End Region

#Region "-- Process Check --"


#End Region

End Class
