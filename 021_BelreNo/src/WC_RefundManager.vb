' Issues refunds and voids for stored card payments through several payment gateways, and records
' each outcome as a new transaction row. RefundCreditCardTransaction is the main entry point. It
' checks the current user's refund access, resolves the gateway record and its type, and calls one
' of the gateway-specific Process routines. It then inserts a refund transaction and updates the
' original payment's refund status. Each Process routine writes the gateway's result text,
' transaction ID and authorization code into shared private fields and returns a success flag, so
' the caller must read those fields before another gateway call overwrites them. Gateway routines
' catch their own exceptions and keep only the message, while RefundCreditCardTransaction lets
' exceptions reach its caller.
Imports System.IO
Imports System.Web
Imports System.Net
Imports WelviNo
Imports DralaTor
Imports FentaVan
Imports VelvoLin

''' <summary>
''' The result fields are instance state and are never reset between calls, so an instance reused
''' for several refunds keeps the previous call's values until a gateway routine overwrites them.
''' </summary>
Public Class WC_RefundManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' The PayPal and Authorize.Net routines recompute this from the refund amount instead of
    ''' trusting the value passed in, and OtherRefund makes them skip the gateway call.
    ''' </summary>
    Public Enum RefundTypeEnum
        OtherRefund = 0
        FullRefund = 1
        PartialRefund = 2
    End Enum

#Region "  Class Private Variables  "

    ''' <summary>
    ''' Set by every gateway routine, either to the gateway's text plus a method/time suffix or to
    ''' an exception message; RefundCreditCardTransaction stores it as the refund row's Result and
    ''' may return it as the user message.
    ''' </summary>
    Private mstr_ProcessingResult As String = ""
    Private mstr_TransactionID As String = ""
    Private mstr_AuthorizationCode As String = ""
    ''' <summary>
    ''' Written only by RefundCreditCardTransaction: cleared to False at its start and set to that
    ''' call's overall process success, which also counts a successful void or a Manual gateway.
    ''' </summary>
    Private mbol_RefundOrVoidSucceeded As Boolean = False

#End Region

#Region "  Public Class Properties "

    ''' <summary>
    ''' Read after RefundCreditCardTransaction returns; it reports whether the gateway step
    ''' succeeded, not which of refund or void actually happened.
    ''' </summary>
    Public Property RefundOrVoidSucceeded As Boolean
        Get
            Return mbol_RefundOrVoidSucceeded
        End Get
        Set(value As Boolean)
            mbol_RefundOrVoidSucceeded = value
        End Set
    End Property

#End Region

#Region "  Public Methods  "

    ''' <summary>
    ''' Returns True only when PayPal's IssueRefund reports success; any exception yields False with
    ''' the message kept in the result field.
    ''' </summary>
    Public Function ProcessPayPalCreditCardRefund(ByVal CCGateway As WC_CCGateways, ByVal CreditCardTransaction As WC_CreditCardTransaction, ByVal RefundType As RefundTypeEnum, Optional ByVal buyerCountry As String = "", Optional ByVal RefundAmount As Double = 0.0, Optional ByVal bolTestMode As Boolean = False) As Boolean

        Dim bolProcessedSuccessfully As Boolean = False

        Try
            Dim objPayPal As New WC_PayPal

            objPayPal.ClientPayPalUsername = CCGateway.PayPal_Username
            objPayPal.IPAddress = CCGateway.PayPal_IP

            Dim objAssociationInfoMgr As New WC_AssociationInfoManager
            objAssociationInfoMgr.ConnectionString = ConnectionString

            objPayPal.AssociationCountry = objAssociationInfoMgr.GetAssociationInfo.Country

            ' PayPal's own enum is chosen alongside this class's enum so both stay in step in the
            ' branch below.
            Dim paypalRefundType As WC_PayPal.RefundTypeEnum

            ' Any value other than the Canada or Mexico spellings, including an empty string,
            ' falls through to "US"; for example " Canada " becomes "CA" after lowercasing and
            ' trimming.
            Select Case buyerCountry.ToLower.Trim
                Case "canada", "ca"
                    buyerCountry = "CA"
                Case "mexico", "mx"
                    buyerCountry = "MX"
                Case Else
                    buyerCountry = "US"
            End Select

            ' The caller's RefundType is overwritten here. With an original Amount of 100, a
            ' RefundAmount of 40 gives Partial, 100 or 150 gives Full, and 0 gives Other.
            If RefundAmount > 0.0# Then
                If RefundAmount < CreditCardTransaction.Amount Then
                    paypalRefundType = WC_PayPal.RefundTypeEnum.PartialRefund
                    RefundType = WC_RefundManager.RefundTypeEnum.PartialRefund
                Else
                    paypalRefundType = WC_PayPal.RefundTypeEnum.FullRefund
                    RefundType = WC_RefundManager.RefundTypeEnum.FullRefund
                End If
            Else
                paypalRefundType = WC_PayPal.RefundTypeEnum.OtherRefund
                RefundType = WC_RefundManager.RefundTypeEnum.OtherRefund
            End If

            ' OtherRefund never contacts PayPal, yet the result fields below are still copied from
            ' the unused WC_PayPal object.
            Select Case RefundType
                Case WC_RefundManager.RefundTypeEnum.FullRefund
                    ' A full refund sends an empty reason and a zero amount, leaving the amount to
                    ' PayPal's full-refund handling.
                    bolProcessedSuccessfully = objPayPal.IssueRefund(CreditCardTransaction.TransactionID, paypalRefundType, "", buyerCountry, 0.0#, bolTestMode)
                Case WC_RefundManager.RefundTypeEnum.PartialRefund
                    ' Only partial refunds pass the stored RefundReason and the explicit amount.
                    bolProcessedSuccessfully = objPayPal.IssueRefund(CreditCardTransaction.TransactionID, paypalRefundType, CreditCardTransaction.RefundReason, buyerCountry, RefundAmount, bolTestMode)
                Case WC_RefundManager.RefundTypeEnum.OtherRefund
                    bolProcessedSuccessfully = False
                Case Else
                    bolProcessedSuccessfully = False
            End Select

            ' Runs after the call whether or not it succeeded, so the caller always sees PayPal's
            ' latest text, ID and code.
            mstr_ProcessingResult = objPayPal.ProcessingResult & vbCrLf & " | Process Method:  PayPal"
            mstr_TransactionID = objPayPal.TransactionID
            mstr_AuthorizationCode = objPayPal.AuthorizationCode

        Catch ex As Exception
            ' The exception message replaces the result text, but the ID and code fields keep
            ' whatever an earlier call left there.
            mstr_ProcessingResult = ex.Message
        End Try

        Return bolProcessedSuccessfully
    End Function

    ''' <summary>
    ''' Unlike the PayPal version, success is not returned by the gateway call but is inferred
    ''' afterwards from the text of the processing result.
    ''' </summary>
    Public Function ProcessAuthNetCreditCardRefund(ByVal CCGateway As WC_CCGateways, ByVal CreditCardTransaction As WC_CreditCardTransaction, ByVal RefundType As RefundTypeEnum, Optional ByVal buyerCountry As String = "", Optional ByVal RefundAmount As Double = 0.0, Optional ByVal bolTestMode As Boolean = False) As Boolean

        Dim bolProcessedSuccessfully As Boolean = False

        Try
            Dim objAuthNet As New WC_AuthorizeNet

            ' Normalized the same way as in the PayPal routine, but the value is not used by the
            ' Authorize.Net calls below.
            Select Case buyerCountry.ToLower.Trim
                Case "canada", "ca"
                    buyerCountry = "CA"
                Case "mexico", "mx"
                    buyerCountry = "MX"
                Case Else
                    buyerCountry = "US"
            End Select

            ' Same amount rule as the PayPal routine: a positive amount below the original is
            ' partial, a positive amount at or above it is full, and zero or less skips the
            ' gateway.
            If RefundAmount > 0.0# Then
                If RefundAmount < CreditCardTransaction.Amount Then
                    RefundType = WC_RefundManager.RefundTypeEnum.PartialRefund
                Else
                    RefundType = WC_RefundManager.RefundTypeEnum.FullRefund
                End If
            Else
                RefundType = WC_RefundManager.RefundTypeEnum.OtherRefund
            End If

            ' Full refunds credit the original Amount and partial ones credit RefundAmount.
            ' OtherRefund has no case, so no credit is sent and the result below comes from a
            ' fresh WC_AuthorizeNet object.
            Select Case RefundType
                Case WC_RefundManager.RefundTypeEnum.FullRefund
                    objAuthNet.CreditTransaction(CCGateway.AuthNet_APILogin, CCGateway.AuthNet_APITranKey, CreditCardTransaction.TransactionID, CreditCardTransaction.CardNumLast4Digits, CreditCardTransaction.Amount, bolTestMode, CreditCardTransaction)
                Case WC_RefundManager.RefundTypeEnum.PartialRefund
                    objAuthNet.CreditTransaction(CCGateway.AuthNet_APILogin, CCGateway.AuthNet_APITranKey, CreditCardTransaction.TransactionID, CreditCardTransaction.CardNumLast4Digits, RefundAmount, bolTestMode, CreditCardTransaction)
            End Select

            ' The method/time suffix is appended only to the stored copy. The success test on the
            ' next line reads the raw gateway text, so the suffix cannot affect it.
            mstr_ProcessingResult = objAuthNet.ProcessingResult & vbCrLf & "Process Method:  Authorize.net" & vbCrLf & "Date/Time:  " & DateTime.Now.ToString
            ' Success means the trimmed result starts with "SUCCESS" in any case; for example
            ' "success: approved" gives True and "Error (54)" gives False.
            bolProcessedSuccessfully = ("SUCCESS" = UCase(Left(Trim(objAuthNet.ProcessingResult), 7)))
            mstr_TransactionID = objAuthNet.TransactionID
            mstr_AuthorizationCode = objAuthNet.AuthorizationCode
        Catch ex As Exception
            mstr_ProcessingResult = ex.Message
        End Try

        Return bolProcessedSuccessfully

    End Function

    ''' <summary>
    ''' Voids through PayPal always with test mode off; the result text gets the method name and a
    ''' local timestamp.
    ''' </summary>
    Public Function ProcessPayPalCreditCardVoid(ByVal CCGateway As WC_CCGateways, ByVal CreditCardTransaction As WC_CreditCardTransaction) As Boolean

        Dim bolProcessedSuccessfully As Boolean = False

        Try
            Dim objPayPal As New WC_PayPal

            objPayPal.ClientPayPalUsername = CCGateway.PayPal_Username
            objPayPal.IPAddress = CCGateway.PayPal_IP

            ' The success flag comes straight from DoVoid. The result fields are filled even on
            ' failure, so the caller can inspect the reason.
            bolProcessedSuccessfully = objPayPal.DoVoid(CreditCardTransaction.TransactionID, False)

            mstr_ProcessingResult = objPayPal.ProcessingResult & vbCrLf & " | Process Method:  PayPal" & vbCrLf & " | Date/Time:  " & DateTime.Now.ToString
            mstr_TransactionID = objPayPal.TransactionID
            mstr_AuthorizationCode = objPayPal.AuthorizationCode

        Catch ex As Exception
            mstr_ProcessingResult = ex.Message
        End Try

        Return bolProcessedSuccessfully

    End Function

    ''' <summary>
    ''' Dispatches on the gateway's GatewayTypeID. Types without a case here, such as CardConnect,
    ''' PayPoint, TPN or Manual, return False without any gateway call.
    ''' </summary>
    Public Function ProcessCreditCardVoid(ByVal CCGateway As WC_CCGateways, ByVal CreditCardTransaction As WC_CreditCardTransaction) As Boolean
        Dim bolVoidSucceeded As Boolean = False

        Dim objGatewayTypeMgr As New WC_GatewayTypeManager
        objGatewayTypeMgr.GetGatewayType(CCGateway.CCGatewayID)

        Select Case CCGateway.GatewayTypeID
            Case WC_GatewayTypeManager.GatewayType.AuthorizeNet
                bolVoidSucceeded = ProcessAuthNetCreditCardVoid(CCGateway, CreditCardTransaction)
            ' The Beanstream currency comes from the association's country, not from the
            ' transaction, and the void always runs with test mode off.
            Case WC_GatewayTypeManager.GatewayType.Beanstream
                Dim BeanstreamCurrType As VelvoLin.WC_Beanstream.BeanstreamCurrencyType
                BeanstreamCurrType = GetBeanstreamCurrencyType()
                bolVoidSucceeded = ProcessBeanstreamCreditCardVoid(CCGateway, CreditCardTransaction, BeanstreamCurrType, False)
            Case WC_GatewayTypeManager.GatewayType.PayPal
                bolVoidSucceeded = ProcessPayPalCreditCardVoid(CCGateway, CreditCardTransaction)
        End Select

        Return bolVoidSucceeded
    End Function

    ''' <summary>
    ''' Success comes directly from VoidTransaction, called with test mode off; exceptions leave
    ''' False and keep only the message.
    ''' </summary>
    Public Function ProcessAuthNetCreditCardVoid(ByVal CCGateway As WC_CCGateways, ByVal CreditCardTransaction As WC_CreditCardTransaction) As Boolean

        Dim bolProcessedSuccessfully As Boolean = False

        Try
            Dim objAuthNet As New WC_AuthorizeNet
            ' Only the API login, the transaction key and the original gateway transaction ID are
            ' needed to void; no amount is sent.
            bolProcessedSuccessfully = objAuthNet.VoidTransaction(CCGateway.AuthNet_APILogin, CCGateway.AuthNet_APITranKey, CreditCardTransaction.TransactionID, False)
            mstr_ProcessingResult = objAuthNet.ProcessingResult & vbCrLf & "Process Method:  Authorize.net" & vbCrLf & "Date/Time:  " & DateTime.Now.ToString

            mstr_TransactionID = objAuthNet.TransactionID
            mstr_AuthorizationCode = objAuthNet.AuthorizationCode
        Catch ex As Exception
            mstr_ProcessingResult = ex.Message
        End Try

        Return bolProcessedSuccessfully

    End Function

    ''' <summary>
    ''' Sends the refund through the application's own HTTP API rather than a gateway library. The
    ''' success flag comes from the deserialized response's Succeeded property, and any transport or
    ''' parse exception yields False.
    ''' </summary>
    Public Function ProcessCardConnectCreditCardRefund(ByVal CCGateway As WC_CCGateways, ByVal CreditCardTransaction As WC_CreditCardTransaction, ByVal refundAmount As Double, ByVal testMode As Boolean) As Boolean
        Dim bolProcessedSuccessfully As Boolean = False

        Try
            ' When a debugger is attached the base URL is replaced with a local host, so
            ' development runs never post to the configured HTTPS site.
            Dim URLBase As String = WC_ApplicationManager.ApplicationInstance.SSL_HTTPS_URL
            If System.Diagnostics.Debugger.IsAttached Then
                URLBase = "https://localhost.example"
            End If

            Dim url As String = URLBase & "/" & "api/CardConnect/Refund"

            Dim usrMgr As WC_UserManager = New WC_UserManager()
            Dim apiUser As WC_User = usrMgr.GetFirstActiveAdminUser()
            ' The call is made as the first active admin user, so it fails if no such user exists;
            ' the JWT returned by that login goes into the request's "token" header.
            Dim jwtToken As String = usrMgr.GetUserAuthenticated(apiUser.UserName, apiUser.Pass).Token

            ' Generate the JSON from the request data object
            Dim request As WC_CardConnectRefundRequest = New WC_CardConnectRefundRequest()

            request.ccgatewayid = CCGateway.CCGatewayID
            request.retref = CreditCardTransaction.TransactionID
            ' The gateway ID, the original retref and the merchant ID identify the charge to the
            ' API; the amount is taken as text from the original transaction's Amount.
            request.amount = CreditCardTransaction.Amount.ToString()
            request.merchid = CCGateway.CardConnectMerchId

            ' Create a web request
            Dim httpRequest As HttpWebRequest = CType(WebRequest.Create(url), HttpWebRequest)

            ' Configure the web request
            httpRequest.Accept = "application/json"
            httpRequest.ContentType = "application/json"
            httpRequest.Headers.Add("token", jwtToken)
            httpRequest.Method = "POST"

            ' Provide the request JSON payload
            Dim requestJSON As String = WC_JSONUtilities.GetJSON(request)
            ' The request body must be fully written and the stream closed before GetResponse is
            ' called, otherwise the POST would be sent without its JSON payload.
            Using writer As StreamWriter = New StreamWriter(httpRequest.GetRequestStream())
                writer.Write(requestJSON)
                writer.Flush()
                writer.Close()
            End Using

            ' Get the response data
            Dim responseJSON As String = ""
            ' For error HTTP status codes GetResponse throws a WebException, which the Catch below
            ' turns into a False result holding only the exception message.
            Dim httpResponse As HttpWebResponse = DirectCast(httpRequest.GetResponse(), HttpWebResponse)
            Using reader As StreamReader = New StreamReader(httpResponse.GetResponseStream())
                responseJSON = reader.ReadToEnd()
            End Using

            ' Convert the response data JSON to a class insance
            Dim response As WC_CardConnectRefundResponse = New WC_CardConnectRefundResponse()
            response = WC_JSONUtilities.GetObject(Of WC_CardConnectRefundResponse)(responseJSON)

            ' Create the transaction result
            Dim authorizationCodeStr As String = "Process Method:  Card Connect" &
                  "respcode: ".PadLeft(15) & response.respcode & vbCrLf &
                  "retref: ".PadLeft(15) & response.retref & vbCrLf &
                  "resptext: ".PadLeft(15) & response.resptext & vbCrLf &
                  "restat: ".PadLeft(15) & response.respstat

            ' On success the new gateway retref becomes the refund's transaction ID and the
            ' authorization code is cleared. On failure the ID and code fields keep their earlier
            ' values.
            If response.Succeeded Then
                bolProcessedSuccessfully = True

                ' The stored result is a status word followed by the original transaction's Result
                ' text, not the CardConnect response fields.
                mstr_ProcessingResult = "Success  " & CreditCardTransaction.Result
                mstr_TransactionID = response.retref
                mstr_AuthorizationCode = ""
            Else
                bolProcessedSuccessfully = False

                mstr_ProcessingResult = "Failure  " & CreditCardTransaction.Result
            End If
        Catch ex As Exception
            ' Parse and network errors land here as well, so a malformed response shows up only as
            ' its exception message.
            mstr_ProcessingResult = ex.Message
        End Try

        Return bolProcessedSuccessfully
    End Function

    ''' <summary>
    ''' Voids a Beanstream charge using the US and Canadian merchant IDs, the login credentials and
    ''' the currency the caller chose; success comes directly from VoidPurchase.
    ''' </summary>
    Public Function ProcessBeanstreamCreditCardVoid(ByVal CCGateway As WC_CCGateways, ByVal CreditCardTransaction As WC_CreditCardTransaction, ByVal BeanstreamCurrType As WC_Beanstream.BeanstreamCurrencyType, Optional ByVal bolTestMode As Boolean = False) As Boolean

        Dim bolProcessedSuccessfully As Boolean = False

        Try
            Dim objBeanstream As New WC_Beanstream
            objBeanstream.TestMode = bolTestMode
            objBeanstream.MerchantID_US = CCGateway.Beanstream_USMerchantID
            objBeanstream.MerchantID_CAN = CCGateway.Beanstream_CAMerchantID

            objBeanstream.BeanstreamUsername = CCGateway.Beanstream_Username
            objBeanstream.BeanstreamPassword = CCGateway.Beanstream_Password
            objBeanstream.CurrencyType = BeanstreamCurrType
            objBeanstream.OrderNumber = ""
            objBeanstream.TransactionID = CreditCardTransaction.TransactionID
            ' A void sends the transaction's RefundableAmount, while the refund routine below
            ' sends AmountToRefund.
            objBeanstream.Amount = CreditCardTransaction.RefundableAmount


            ' The result fields are copied back from the same object afterwards, so TransactionID
            ' reflects whatever VoidPurchase left in it.
            bolProcessedSuccessfully = objBeanstream.VoidPurchase()
            mstr_ProcessingResult = objBeanstream.ProcessingResult
            mstr_TransactionID = objBeanstream.TransactionID
            mstr_AuthorizationCode = objBeanstream.AuthorizationCode

        Catch ex As Exception
            mstr_ProcessingResult = ex.Message
        End Try

        Return bolProcessedSuccessfully

    End Function

    ''' <summary>
    ''' Same setup as the Beanstream void, but RefundTransaction is called instead of VoidPurchase.
    ''' </summary>
    Public Function ProcessBeanstreamCreditCardRefund(ByVal CCGateway As WC_CCGateways, ByVal CreditCardTransaction As WC_CreditCardTransaction, ByVal BeanstreamCurrType As WC_Beanstream.BeanstreamCurrencyType, Optional ByVal bolTestMode As Boolean = False) As Boolean

        Dim bolProcessedSuccessfully As Boolean = False

        Try
            Dim objBeanstream As New WC_Beanstream
            objBeanstream.TestMode = bolTestMode
            objBeanstream.MerchantID_US = CCGateway.Beanstream_USMerchantID
            objBeanstream.MerchantID_CAN = CCGateway.Beanstream_CAMerchantID
            objBeanstream.BeanstreamUsername = CCGateway.Beanstream_Username
            objBeanstream.BeanstreamPassword = CCGateway.Beanstream_Password
            objBeanstream.CurrencyType = BeanstreamCurrType
            objBeanstream.OrderNumber = ""
            objBeanstream.TransactionID = CreditCardTransaction.TransactionID
            ' The refund amount comes from the transaction object, not from any parameter, so
            ' callers must set AmountToRefund before calling.
            objBeanstream.Amount = CreditCardTransaction.AmountToRefund

            bolProcessedSuccessfully = objBeanstream.RefundTransaction()
            mstr_ProcessingResult = objBeanstream.ProcessingResult
            mstr_TransactionID = objBeanstream.TransactionID
            mstr_AuthorizationCode = objBeanstream.AuthorizationCode

        Catch ex As Exception
            mstr_ProcessingResult = ex.Message
        End Try

        Return bolProcessedSuccessfully

    End Function

    ''' <summary>
    ''' No return type is declared, so the Boolean is returned as Object; the caller therefore wraps
    ''' this call in CBool.
    ''' </summary>
    Public Function ProcessPayPointCreditCardRefund(ByVal CCGateway As WC_CCGateways, ByVal CreditCardTransaction As WC_CreditCardTransaction, ByVal RefundAmount As Double, Optional ByVal TestMode As Boolean = False)

        Dim bolProcessedSuccessfully As Boolean = False

        Try
            Dim objPayPoint As New Belbenix_PayPoint.WC_PayPoint

            objPayPoint.ApplicationID = CCGateway.PayPoint_ApplicationID
            objPayPoint.SecurityKey = CCGateway.PayPoint_SecurityKey

            ' CancelPayment receives the whole transaction together with the explicit amount and
            ' test flag, and its Boolean is the success flag.
            bolProcessedSuccessfully = objPayPoint.CancelPayment(CreditCardTransaction, RefundAmount, TestMode)
            mstr_ProcessingResult = objPayPoint.ProcessingResult & vbCrLf & "Process Method:  PayPoint" & vbCrLf & "Date/Time:  " & DateTime.Now.ToString

            ' PayPoint's confirmation number takes the place of a gateway transaction ID in the
            ' stored result.
            mstr_TransactionID = objPayPoint.ConfirmationNumber
            mstr_AuthorizationCode = objPayPoint.AuthorizationCode

        Catch ex As Exception
            mstr_ProcessingResult = ex.Message
        End Try

        Return bolProcessedSuccessfully

    End Function

    ''' <summary>
    ''' This call will record the credit card payment refund.  This code will also add a new credit card transaction record for the refund.
    ''' </summary>
    ''' <param name="CreditCardTransaction">Pass in the <see cref="WC_CreditCardTransaction">credit card transaction</see> object being refunded.</param>
    ''' <param name="RefundReason">A descriptive reason for the refund.</param>
    ''' <param name="RefundType">The <see cref="WC_RefundManager.RefundTypeEnum">refund type</see> determines if it is a full or partial refund.</param>
    ''' <param name="RefundAmount">A <see cref="Double">double value</see> that indicates the monetary amount that is being refunded.</param>
    ''' <param name="BuyerCountry">A <see cref="String">string value</see> that contains the country of the buyer.</param>
    ''' <param name="bolTestMode">A <see cref="Boolean">boolean</see> variable used to indicate test mode (True) or live mode (False).</param>
    ''' <returns>A <see cref="String">string value</see> that contains the results of the refund.</returns>
    Public Function RefundCreditCardTransaction(ByVal CreditCardTransaction As WC_CreditCardTransaction, ByVal RefundReason As String, Optional ByVal RefundType As RefundTypeEnum = RefundTypeEnum.FullRefund, Optional ByVal RefundAmount As Double = 0.0, Optional ByVal BuyerCountry As String = "", Optional ByVal bolTestMode As Boolean = False) As String
        ' The returned text is a user-facing message chosen from the refund/void flags at the end,
        ' or the raw processing result when no fixed message fits.
        Dim strMessage As String = ""

        Dim bolVoidSucceeded As Boolean = False
        Dim bolRefundSucceeded As Boolean = False
        Dim bolRefundInitiated As Boolean = False
        Dim bolVoidInitiated As Boolean = False

        ' Cleared first so a caller never reads the previous call's success if this call throws
        ' before reaching the end.
        Me.mbol_RefundOrVoidSucceeded = False

        Dim CCGatewayMgr As New WC_CCGatewaysManager
        CCGatewayMgr.ConnectionString = Me.ConnectionString
        Dim intCCGatewayID As Integer = CreditCardTransaction.CCGatewayID

        Try
            'Get the refund access level of the logged in user's role
            Dim SecurityManager As New WC_SecurityManager
            SecurityManager.ConnectionString = Me.ConnectionString
            Dim currentUserAccessLevel As WC_UserSecurityElement.WC_SecurityElementAccessLevel
            currentUserAccessLevel = SecurityManager.GetUserAccessType(WC_SecurityElement.WC_SecurityElementName.Credit_Card_Refund_Processing, WC_ApplicationManager.ApplicationInstance.WC_UserRoleID)

            ' Anything less than FullAccess skips every gateway call and only records a pending
            ' manual refund in the Else branch.
            If currentUserAccessLevel = WC_UserSecurityElement.WC_SecurityElementAccessLevel.FullAccess Then
                'First, if intCCGatewayID is not set, then get the default gateway
                If intCCGatewayID = Nothing OrElse intCCGatewayID = 0 Then
                    ' A transaction with no gateway ID falls back to the system default gateway;
                    ' if that is also 0 the exception below reaches the caller.
                    intCCGatewayID = CCGatewayMgr.GetDefaultCCGatewayID
                End If
                'Throw an exception if credit card gateway ID is set to zero
                If intCCGatewayID = Nothing OrElse intCCGatewayID = 0 Then
                    Throw New Exception("The CCGatewayID must be set.")
                End If

                'Get the credit card gateway record so we can get the Username, password, etc needed for the refund
                Dim lstCCGatewayIDs As New List(Of Integer)
                Dim lstCCGateways As New List(Of WelviNo.WC_CCGateways)
                lstCCGatewayIDs.Add(intCCGatewayID)
                ' The manager takes a list of IDs; only the first returned gateway is used.
                lstCCGateways = CCGatewayMgr.GetCCGatewaysList(lstCCGatewayIDs)

                If Not lstCCGateways.Count > 0 Then
                    Throw New Exception("The CCGatewayID " & intCCGatewayID.ToString & " is not a valid credit card gateway ID.")
                End If


                'Create the credit card transaction manager object
                Dim CCTransactionMgr As New WC_CreditCardTransactionManager
                'Get the type of the gateway
                Dim GatewayTypeMgr As New WC_GatewayTypeManager
                ' Stays at the enum's default value until GetGatewayType assigns it two lines
                ' below.
                Dim enumCCGatewayType As New WC_GatewayTypeManager.GatewayType

                Dim CCGateway As New WC_CCGateways()

                CCTransactionMgr.ConnectionString = Me.ConnectionString
                GatewayTypeMgr.ConnectionString = Me.ConnectionString

                CCGateway = lstCCGateways.Item(0)
                ' Every branch below is selected by this type.
                enumCCGatewayType = GatewayTypeMgr.GetGatewayType(CCGateway.CCGatewayID)

                Dim bolProcessSuccess As Boolean = False

                Select Case enumCCGatewayType
                    Case WC_GatewayTypeManager.GatewayType.AuthorizeNet
                        bolProcessSuccess = ProcessAuthNetCreditCardRefund(CCGateway, CreditCardTransaction, RefundType, BuyerCountry, RefundAmount, bolTestMode)

                        bolRefundInitiated = True

                        ' The caller's RefundType, not the one recomputed inside the gateway
                        ' routine, decides whether to fall back to a void; a failed full or Other
                        ' refund can lead to a void, a failed partial one cannot.
                        If bolProcessSuccess = False And RefundType <> WC_RefundManager.RefundTypeEnum.PartialRefund Then
                            'A full refund in Authorize.Net gets processed immediately.  Any error processing full refund may mean refund processing must be deferred.
                            'If full refund didn't succeed and error indicates transaction has not yet settled then a void is possible
                            If mstr_ProcessingResult.Contains("(54)") Then
                                ' This call overwrites the refund's result text, ID and code with
                                ' the void's, so the stored row reflects the void attempt.
                                bolProcessSuccess = ProcessAuthNetCreditCardVoid(CCGateway, CreditCardTransaction)
                                bolVoidInitiated = True

                                'Set a flag variable to determine the resulting message
                                'We are adding the next "If" condition here because we want positive void result to be checked
                                'first before deciding on whether to proceed with the refund
                                If bolProcessSuccess = True Then
                                    bolVoidSucceeded = True
                                End If
                            End If
                        Else
                            'Process was successful or we may want to do a partial refund
                            If bolProcessSuccess Then
                                bolRefundSucceeded = True
                            End If
                        End If
                    Case WC_GatewayTypeManager.GatewayType.PayPal
                        ' Unlike Authorize.Net, any failed non-partial PayPal refund is followed
                        ' by a void, with no check of the error text.
                        bolProcessSuccess = ProcessPayPalCreditCardRefund(CCGateway, CreditCardTransaction, RefundType, BuyerCountry, RefundAmount, bolTestMode)

                        bolRefundInitiated = True

                        If bolProcessSuccess = False And RefundType <> WC_RefundManager.RefundTypeEnum.PartialRefund Then
                            'A full refund in PayPal gets processed immediately.  Any error processing full refund may mean refund processing must be deferred.
                            'If full refund didn't succeed then a void is possible
                            bolProcessSuccess = ProcessPayPalCreditCardVoid(CCGateway, CreditCardTransaction)
                            bolVoidInitiated = True

                            'Set a flag variable to determine the resulting message
                            'We are adding the next "If" condition here because we want positive void result to be checked
                            'first before deciding on whether to proceed with the refund
                            If bolProcessSuccess = True Then
                                bolVoidSucceeded = True
                            End If
                        Else
                            'Process was successful or we may want to do a partial refund
                            If bolProcessSuccess Then
                                bolRefundSucceeded = True
                            End If
                        End If
                    ' No gateway call is made. The row is still written with Succeeded False, and
                    ' its ID and code come from whatever this instance last stored.
                    Case WC_GatewayTypeManager.GatewayType.TPN
                        bolProcessSuccess = False
                        mstr_ProcessingResult = "Cannot refund TPN transactions online.  Please process refund manually."
                    Case WC_GatewayTypeManager.GatewayType.Beanstream
                        Dim BeanstreamCurrType As VelvoLin.WC_Beanstream.BeanstreamCurrencyType
                        BeanstreamCurrType = GetBeanstreamCurrencyType()
                        'No void is possible so only attempt to process refund when void was not successful
                        If bolProcessSuccess = False AndAlso Not bolVoidSucceeded Then
                            ' Both flags are still at their initial False here, so the Beanstream
                            ' refund is always attempted.
                            bolProcessSuccess = ProcessBeanstreamCreditCardRefund(CCGateway, CreditCardTransaction, BeanstreamCurrType, bolTestMode)

                            bolRefundInitiated = True

                            If bolProcessSuccess Then
                                bolRefundSucceeded = True
                            End If
                        End If
                    Case WC_GatewayTypeManager.GatewayType.PayPoint
                        ' A failed PayPoint refund has no void fallback and is marked pending
                        ' below.
                        bolProcessSuccess = CBool(ProcessPayPointCreditCardRefund(CCGateway, CreditCardTransaction, RefundAmount, bolTestMode))

                        bolRefundInitiated = True

                        If bolProcessSuccess Then
                            bolRefundSucceeded = True
                        End If
                    Case WC_GatewayTypeManager.GatewayType.CardConnect
                        bolProcessSuccess = ProcessCardConnectCreditCardRefund(CCGateway, CreditCardTransaction, RefundAmount, bolTestMode)

                        bolRefundInitiated = True

                        If bolProcessSuccess Then
                            bolRefundSucceeded = True
                        End If
                    ' Counts as success without any gateway call; the row is flagged
                    ' ManuallyProcessed and the refund stays pending because bolRefundSucceeded
                    ' remains False.
                    Case WC_GatewayTypeManager.GatewayType.Manual
                        bolProcessSuccess = True
                End Select

                'Add another credit card transaction for this refund
                Dim CreditCardTransactionRefund As New WC_CreditCardTransaction

                ' Uses the caller's RefundType: a partial refund records RefundAmount, and any
                ' other type records the full original Amount.
                If RefundType = WC_RefundManager.RefundTypeEnum.PartialRefund Then
                    CreditCardTransactionRefund.Amount = RefundAmount
                Else
                    CreditCardTransactionRefund.Amount = CreditCardTransaction.Amount
                End If

                ' These come from the shared fields just set by whichever gateway routine ran
                ' last, void or refund.
                CreditCardTransactionRefund.AuthorizationCode = mstr_AuthorizationCode
                CreditCardTransactionRefund.CardNumLast4Digits = CreditCardTransaction.CardNumLast4Digits
                CreditCardTransactionRefund.CardType = CreditCardTransaction.CardType
                CreditCardTransactionRefund.CCGatewayID = CreditCardTransaction.CCGatewayID
                CreditCardTransactionRefund.EventSignUpID = CreditCardTransaction.EventSignUpID
                CreditCardTransactionRefund.IPAddress = CreditCardTransaction.IPAddress

                If enumCCGatewayType = WC_GatewayTypeManager.GatewayType.Manual Then
                    CreditCardTransactionRefund.ManuallyProcessed = True
                End If

                CreditCardTransactionRefund.PaymentTransactionID = CreditCardTransaction.ID
                CreditCardTransactionRefund.ProcessedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                CreditCardTransactionRefund.ProcessMethod = CreditCardTransaction.ProcessMethod
                CreditCardTransactionRefund.ProfileID = CreditCardTransaction.ProfileID
                CreditCardTransactionRefund.PurchaseDescr = CreditCardTransaction.PurchaseDescr
                CreditCardTransactionRefund.RefundReason = RefundReason
                CreditCardTransactionRefund.Result = mstr_ProcessingResult
                ' Stores the overall process flag, which is True for a successful void and for
                ' Manual, not just for a completed refund.
                CreditCardTransactionRefund.Succeeded = bolProcessSuccess
                CreditCardTransactionRefund.TranDate = Date.Now()
                CreditCardTransactionRefund.TransactionID = mstr_TransactionID
                ' Void is True only when a void was attempted and succeeded.
                If bolVoidSucceeded Then
                    CreditCardTransactionRefund.Void = True
                Else
                    CreditCardTransactionRefund.Void = False
                End If
                CreditCardTransactionRefund.WebInputResponseID = CreditCardTransaction.WebInputResponseID
                ' The new row links back to the original payment through PaymentTransactionID,
                ' which is set from the original ID above.
                CCTransactionMgr.Insert(CreditCardTransactionRefund, Nothing, Nothing)

                'ACCT-4619 If refund succeeded or fails then refund is definitely no longer pending
                Dim isRefundPending As Boolean = False
                ' Pending clears only on a real refund success, so a successful void or a Manual
                ' entry still leaves pending True. Failed is driven by the process flag; for
                ' example a voided PayPal charge gives pending True and failed False.
                Dim isRefundFailed As Boolean = False
                If bolRefundSucceeded = False Then
                    isRefundPending = True
                End If
                If bolProcessSuccess = False Then
                    isRefundFailed = True
                End If

                ' The attempt counter is the original's count plus one, and the update is keyed by
                ' the original transaction's profile and ID.
                CCTransactionMgr.Update_TransactionRefundData(isRefundPending, RefundReason, isRefundFailed, CreditCardTransaction.RefundAttempts + 1, CreditCardTransaction.ProfileID, CreditCardTransaction.ID, Nothing, Nothing)

                'Set a flag variable to determine the resulting message
                If bolRefundSucceeded = False AndAlso bolVoidSucceeded = False AndAlso bolRefundInitiated AndAlso bolVoidInitiated Then
                    ' Both a refund and a void were tried and both failed, which happens only on
                    ' the Authorize.Net or PayPal fallback path.
                    strMessage = String.Concat("This transaction could not be refunded or voided. It has been added to the Manual Credit Card Refund Processing screen for your reference until you are able to complete the refund at a later time.")
                ElseIf bolRefundSucceeded = False AndAlso bolVoidSucceeded = True AndAlso bolRefundInitiated AndAlso bolVoidInitiated Then
                    ' The refund failed but the fallback void worked.
                    strMessage = String.Concat("This transaction has been VOIDED and the credit card will not be charged. The attempted refund could not be completed because the charge had not yet settled. No further action is required.")
                ElseIf bolRefundSucceeded = True AndAlso bolVoidSucceeded = False AndAlso bolRefundInitiated AndAlso bolVoidInitiated = False Then
                    ' Requires that no void was attempted; for example a successful Beanstream,
                    ' PayPoint or CardConnect refund ends here.
                    strMessage = String.Concat("Credit Card payment refunded.")
                Else
                    ' Covers every other case, such as a failed refund with no void attempt, TPN,
                    ' Manual or an unlisted gateway type, and shows the raw processing text.
                    strMessage = mstr_ProcessingResult
                End If

                ' Mirrors the flag stored on the refund row, so callers see True for a void or a
                ' Manual entry too.
                Me.mbol_RefundOrVoidSucceeded = bolProcessSuccess


            Else
                'User does not have required access level--
                'Create "manual" transaction records to indicate that user needs to process refund manually,
                'then send a message to UI that the same
                Dim CCTransactionMgr As New WC_CreditCardTransactionManager

                'Add another credit card transaction for this refund
                Dim CreditCardTransactionRefund As New WC_CreditCardTransaction
                CCTransactionMgr.ConnectionString = Me.ConnectionString

                ' Same amount rule as the authorized path, so the manual-processing screen shows
                ' the amount that was meant to be refunded.
                If RefundType = WC_RefundManager.RefundTypeEnum.PartialRefund Then
                    CreditCardTransactionRefund.Amount = RefundAmount
                Else
                    CreditCardTransactionRefund.Amount = CreditCardTransaction.Amount
                End If
                ' With no gateway call, the authorization code and transaction ID are both
                ' recorded as 0.
                CreditCardTransactionRefund.AuthorizationCode = 0
                CreditCardTransactionRefund.CardNumLast4Digits = CreditCardTransaction.CardNumLast4Digits
                CreditCardTransactionRefund.CardType = CreditCardTransaction.CardType
                CreditCardTransactionRefund.CCGatewayID = CreditCardTransaction.CCGatewayID
                CreditCardTransactionRefund.EventSignUpID = CreditCardTransaction.EventSignUpID
                CreditCardTransactionRefund.IPAddress = CreditCardTransaction.IPAddress
                CreditCardTransactionRefund.ManuallyProcessed = False

                CreditCardTransactionRefund.PaymentTransactionID = CreditCardTransaction.ID
                CreditCardTransactionRefund.ProcessedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                CreditCardTransactionRefund.ProcessMethod = CreditCardTransaction.ProcessMethod
                CreditCardTransactionRefund.ProfileID = CreditCardTransaction.ProfileID
                CreditCardTransactionRefund.PurchaseDescr = CreditCardTransaction.PurchaseDescr
                CreditCardTransactionRefund.RefundReason = RefundReason
                CreditCardTransactionRefund.Result = "Insufficient user security authorization to issue a refund.  Please process refund manually."
                CreditCardTransactionRefund.Succeeded = False
                CreditCardTransactionRefund.TranDate = Date.Now()
                CreditCardTransactionRefund.TransactionID = 0
                CreditCardTransactionRefund.Void = False
                CreditCardTransactionRefund.WebInputResponseID = CreditCardTransaction.WebInputResponseID
                CCTransactionMgr.Insert(CreditCardTransactionRefund, Nothing, Nothing)

                'ACCT-4619 If user doesn't have refund access then treat like failure and set refund pending flag
                CCTransactionMgr.Update_TransactionRefundData(True, RefundReason, False, CreditCardTransaction.RefundAttempts + 1, CreditCardTransaction.ProfileID, CreditCardTransaction.ID, Nothing, Nothing)

                ' The same text is stored as the row's Result and returned to the caller.
                strMessage = "Insufficient user security authorization to issue a refund.  Please process refund manually."
            End If

        Catch ex As Exception
            ' Rethrowing sends gateway-ID errors and database failures to the caller. Gateway call
            ' errors never get here, because each routine catches its own.
            Throw ex
        End Try


        Return strMessage

    End Function


#End Region

#Region "  Private Methods  "


    ''' <summary>
    ''' Maps the association's country to a Beanstream currency. It reads the association record on
    ''' each call, and every caller in this class sends this currency.
    ''' </summary>
    Private Function GetBeanstreamCurrencyType() As WC_Beanstream.BeanstreamCurrencyType

        Dim enumBeanstreamCurrencyType As New WC_Beanstream.BeanstreamCurrencyType

        Dim objAssociationInfo As New WC_AssociationInfo

        Dim objAssociationInfoMngr As New WC_AssociationInfoManager
        objAssociationInfoMngr.ConnectionString = Me.ConnectionString


        objAssociationInfo = objAssociationInfoMngr.GetAssociationInfo()

        Dim AssocCountry As String = objAssociationInfo.Country
        ' Matching is case-insensitive but not trimmed; "can", "Ca" and "CANADA" all give CAD,
        ' while " CA" falls through to USD.
        Select Case AssocCountry.ToUpper
            Case "CAN", "CA", "CANADA"
                enumBeanstreamCurrencyType = WC_Beanstream.BeanstreamCurrencyType.CAD
            Case "MEX", "MX", "MEXICO"
                enumBeanstreamCurrencyType = WC_Beanstream.BeanstreamCurrencyType.MEX
            Case Else
                'We are assuming that all other countries use US currency for our purposes
                enumBeanstreamCurrencyType = WC_Beanstream.BeanstreamCurrencyType.USD
        End Select

        Return enumBeanstreamCurrencyType

    End Function

#End Region

End Class
