' Wraps the PayPal SOAP API for direct card payments, refunds, voids and transaction lookups, and
' keeps the outcome of the latest call in fields. The payment, refund and void calls follow the
' same steps. Each builds a profile from the test or live credentials and sends the request
' through CallerServices. It then stores the returned ID and a readable ProcessingResult, catching
' any exception into that text and returning False. Callers set ClientPayPalUsername, IPAddress
' and AssociationCountry first and read the result properties afterwards. The lookups use a SOAP
' binding with the live credentials and let failures propagate as exceptions.
Imports com.paypal.soap.api
Imports com.paypal.sdk.profiles
Imports com.paypal.sdk.services
Imports WelviNo
''' <summary>
''' One instance holds the state of the latest call. DoDirectPayment, IssueRefund and DoVoid each
''' overwrite TransactionID, AuthorizationCode and ProcessingResult, so read them before making the
''' next call on the same object.
''' </summary>
Public Class WC_PayPal
    ''' <summary>
    ''' IssueRefund maps FullRefund and PartialRefund to the SDK's Full and Partial refund purposes,
    ''' and any other value, OtherRefund included, to None.
    ''' </summary>
    Enum RefundTypeEnum
        OtherRefund = 0
        FullRefund = 1
        PartialRefund = 2
    End Enum

    ''' <summary>
    ''' DoDirectPayment translates each of these to the SDK's PaymentActionCodeType and sends None
    ''' for anything it does not list; Order is bracketed as an escaped identifier.
    ''' </summary>
    Enum PaymentActionCodeTypeEnum
        None
        Authorization
        Sale
        [Order]
    End Enum

    ''' <summary>
    ''' Test-mode credentials are read from application settings when the object is built, and they
    ''' are used only when a payment, refund or void is called with bolTestMode True.
    ''' </summary>
    Private mstr_TestModeAPIUsername As String = My.Settings.PayPal_TestModeAPIUsername
    Private mstr_TestModeAPIPassword As String = My.Settings.PayPal_TestModeAPIPassword
    Private mstr_TestModeEnvironment As String = My.Settings.PayPal_TestModeEnvironment
    Private mstr_TestModeSignatureHash As String = My.Settings.PayPal_TestModeSignatureHash

    ''' <summary>
    ''' Live credentials are used by the payment calls when not in test mode, and always by the two
    ''' lookups, which have no test-mode switch.
    ''' </summary>
    Private mstr_APIUsername As String = My.Settings.PayPal_APIUsername
    Private mstr_APIPassword As String = My.Settings.PayPal_APIPassword
    Private mstr_Environment As String = My.Settings.PayPal_Environment
    Private mstr_SignatureHash As String = My.Settings.PayPal_SignatureHash

    ''' <summary>
    ''' Only the SOAP-binding lookups use this endpoint; the CallerServices calls are given a
    ''' profile Environment instead.
    ''' </summary>
    Private mstr_PayPalAPIURL As String = My.Settings.PayPal_APIURL

    ''' <summary>
    ''' Holds the PayPal account the calls run on behalf of. It is set through ClientPayPalUsername
    ''' and sent as the profile Subject unless it matches the placeholder address.
    ''' </summary>
    Private mstr_Subject As String = ""
    Private mstr_IPAddress As String = ""
    ''' <summary>
    ''' Holds the text outcome of the last call: the Ack name, with code, time and message on
    ''' warnings or errors, or an exception message.
    ''' </summary>
    Private mstr_ProcessingResult As String = ""
    Private mstr_TransactionKey As String = ""
    ''' <summary>
    ''' Set from each response: the payment's transaction ID, the refund's transaction ID, or the
    ''' void's authorization ID. AuthorizationCode is given the same value every time.
    ''' </summary>
    Private mstr_TransactionID As String = ""
    Private mstr_AuthorizationCode As String = ""
    Private mstr_PendingReason As String = ""
    Private mstr_AssociationCountry As String = ""
    Private mobj_PaymentActionCodeType As PaymentActionCodeTypeEnum
    Private mobj_RefundType As RefundTypeEnum

    Public ReadOnly Property APIUsername As String
        Get
            Return Me.mstr_APIUsername
        End Get
    End Property

    Public ReadOnly Property APIPassword As String
        Get
            Return Me.mstr_APIPassword
        End Get
    End Property

    Public ReadOnly Property SignatureHash As String
        Get
            Return Me.mstr_SignatureHash
        End Get
    End Property

    Public ReadOnly Property ProcessingResult As String
        Get
            Return Me.mstr_ProcessingResult
        End Get
    End Property

    ''' <summary>
    ''' A blank value does not block a call. It only writes a prompt into ProcessingResult, and the
    ''' request then goes out with an empty Subject.
    ''' </summary>
    Public Property ClientPayPalUsername As String
        Get
            Return Me.mstr_Subject
        End Get
        Set(value As String)
            Me.mstr_Subject = value
        End Set
    End Property

    Public Property IPAddress As String
        Get
            Return Me.mstr_IPAddress
        End Get
        Set(value As String)
            Me.mstr_IPAddress = value
        End Set
    End Property

    Public ReadOnly Property TransactionKey As String
        Get
            Return Me.mstr_TransactionKey
        End Get
    End Property

    Public ReadOnly Property TransactionID As String
        Get
            Return Me.mstr_TransactionID
        End Get
    End Property

    Public ReadOnly Property AuthorizationCode As String
        Get
            Return Me.mstr_AuthorizationCode
        End Get
    End Property

    Public ReadOnly Property PendingReason As String
        Get
            Return Me.mstr_PendingReason
        End Get
    End Property

    ''' <summary>
    ''' Compared trimmed and case-insensitively with "canada" and "mexico". Any other value, empty
    ''' included, selects US dollars and the US country code.
    ''' </summary>
    Public Property AssociationCountry As String
        Get
            Return Me.mstr_AssociationCountry
        End Get
        Set(value As String)
            Me.mstr_AssociationCountry = value
        End Set
    End Property

    ''' <summary>
    ''' Fixing the culture to en-US makes Format(..., "0.00") write a period as the decimal
    ''' separator and keeps Date.Now.ToString and CDbl consistent. It changes the culture of the
    ''' whole constructing thread, not just this object.
    ''' </summary>
    Public Sub New()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

    ''' <summary>
    ''' Sends one card payment and returns True when PayPal acknowledges it. It also returns True
    ''' when a failure with code 15008 turns out, on search, to be a transaction already Pending,
    ''' Processing or Completed. Any exception, including an unsupported card type, is caught; its
    ''' message goes into ProcessingResult and False is returned.
    ''' </summary>
    Public Function DoDirectPayment(ByVal CCTrans As WC_CreditCardTransaction, ByVal paymentAction As PaymentActionCodeTypeEnum, ByVal lstRevenueItems As List(Of WC_RevenueItem), ByVal EventList As WC_Event, Optional ByVal bolTestMode As Boolean = False
                                    ) As Boolean
        Dim processed As Boolean = False
        Try
            Dim services As CallerServices = New CallerServices

            Dim profile As IAPIProfile = New DefaultAPIProfile


            ' Set up your API credentials, PayPal end point, and API version.
            If bolTestMode Then
                profile.APIUsername = mstr_TestModeAPIUsername
                profile.APIPassword = mstr_TestModeAPIPassword
                profile.Environment = mstr_TestModeEnvironment
                profile.APISignature = mstr_TestModeSignatureHash
            Else
                profile.APIUsername = mstr_APIUsername
                profile.APIPassword = mstr_APIPassword
                profile.APISignature = mstr_SignatureHash
                profile.Environment = mstr_Environment

            End If

            ' This only records a prompt; the request still goes ahead, and every later branch
            ' assigns ProcessingResult again.
            If mstr_Subject.Trim = "" Then
                mstr_ProcessingResult = "Please add your PayPal Username to your PayPal Gateway record."
            End If

            ' Both sides are upper-cased and trimmed, so any casing of the placeholder address
            ' clears Subject, and the call then runs as the API account itself.
            If mstr_Subject.ToUpper.Trim = "PayPal@merchant.example".ToUpper.Trim Then
                profile.Subject = ""
            Else
                profile.Subject = mstr_Subject
            End If


            services.APIProfile = profile

            Dim pp_request As DoDirectPaymentRequestDetailsType = New DoDirectPaymentRequestDetailsType()

            ' Currency comes only from AssociationCountry. The country also starts from it, but
            ' the cardholder's country below can replace it. Example: association "Canada" with
            ' card country "MX" gives CAD and MX, while card country "France" gives CAD and US.
            Dim currencyCode As CurrencyCodeType = CurrencyCodeType.USD
            Dim countryCode As CountryCodeType = CountryCodeType.US
            Select Case mstr_AssociationCountry.ToLower.Trim
                Case "canada"
                    currencyCode = CurrencyCodeType.CAD
                    countryCode = CountryCodeType.CA
                Case ("mexico")
                    currencyCode = CurrencyCodeType.MXN
                    countryCode = CountryCodeType.MX
                Case Else
                    currencyCode = CurrencyCodeType.USD
                    countryCode = CountryCodeType.US
            End Select
            ' A blank card country keeps the association's country. Any nonblank value other than
            ' the Canadian or Mexican name or code becomes US.
            If CCTrans.CreditCardContactInfo.Country.Trim <> "" Then
                Select Case CCTrans.CreditCardContactInfo.Country.ToLower.Trim
                    Case "canada", "ca"
                        countryCode = CountryCodeType.CA
                    Case ("mexico"), ("mx")
                        countryCode = CountryCodeType.MX
                    Case Else
                        countryCode = CountryCodeType.US
                End Select
            End If

            pp_request.CreditCard = New CreditCardDetailsType()
            pp_request.CreditCard.CardOwner = New PayerInfoType()
            pp_request.CreditCard.CardOwner.PayerName = New PersonNameType
            pp_request.CreditCard.CardOwner.PayerName.FirstName = CCTrans.CreditCardContactInfo.FirstName
            pp_request.CreditCard.CardOwner.PayerName.LastName = CCTrans.CreditCardContactInfo.LastName

            pp_request.CreditCard.CardOwner.Address = New AddressType
            pp_request.CreditCard.CardOwner.Address.Street1 = CCTrans.CreditCardContactInfo.Address1
            pp_request.CreditCard.CardOwner.Address.Street2 = CCTrans.CreditCardContactInfo.Address2
            pp_request.CreditCard.CardOwner.Address.CityName = CCTrans.CreditCardContactInfo.City
            pp_request.CreditCard.CardOwner.Address.StateOrProvince = CCTrans.CreditCardContactInfo.State
            pp_request.CreditCard.CardOwner.Address.PostalCode = CCTrans.CreditCardContactInfo.Zip
            pp_request.CreditCard.CardOwner.Address.CountrySpecified = True
            pp_request.CreditCard.CardOwner.Address.Country = countryCode

            pp_request.CreditCard.CreditCardNumber = CCTrans.CardNum
            ' Accepts exactly four names, compared upper-cased. Anything else throws here, and the
            ' outer Catch turns that into a False return with this text in ProcessingResult.
            Select Case CCTrans.CardType.ToUpper
                Case ("VISA")
                    pp_request.CreditCard.CreditCardType = CreditCardTypeType.Visa
                Case ("MASTERCARD")
                    pp_request.CreditCard.CreditCardType = CreditCardTypeType.MasterCard
                Case ("DISCOVER")
                    pp_request.CreditCard.CreditCardType = CreditCardTypeType.Discover
                Case ("AMEX")
                    pp_request.CreditCard.CreditCardType = CreditCardTypeType.Amex
                Case Else
                    Throw New Exception("Credit card type was not valid.  It must be 'Visa', 'MasterCard', 'Discover' or 'Amex'")
            End Select

            ' CVV and expiry are passed through unchanged, so their format is whatever
            ' WC_CreditCardTransaction holds.
            pp_request.CreditCard.CVV2 = CCTrans.CVV2
            pp_request.CreditCard.ExpMonth = CCTrans.ValidThruMonth
            pp_request.CreditCard.ExpYear = CCTrans.ValidThruYear

            pp_request.PaymentDetails = New PaymentDetailsType()
            pp_request.PaymentDetails.ShipToAddress = New AddressType
            ' The new AddressType is replaced at once by the card owner's address, so the ship-to
            ' starts with its values, Street2 included, and the lines below set the remaining
            ' fields again.
            pp_request.PaymentDetails.ShipToAddress = pp_request.CreditCard.CardOwner.Address
            pp_request.PaymentDetails.ShipToAddress.Name = CCTrans.CreditCardContactInfo.FirstName & " " & CCTrans.CreditCardContactInfo.LastName
            pp_request.PaymentDetails.ShipToAddress.Street1 = CCTrans.CreditCardContactInfo.Address1
            pp_request.PaymentDetails.ShipToAddress.CityName = CCTrans.CreditCardContactInfo.City
            pp_request.PaymentDetails.ShipToAddress.CountrySpecified = True
            pp_request.PaymentDetails.ShipToAddress.Country = countryCode
            pp_request.PaymentDetails.ShipToAddress.StateOrProvince = CCTrans.CreditCardContactInfo.State
            pp_request.PaymentDetails.ShipToAddress.PostalCode = CCTrans.CreditCardContactInfo.Zip

            pp_request.PaymentDetails.OrderTotal = New BasicAmountType()
            ' Order total and item total both carry the full amount, and shipping, handling and
            ' tax are fixed at zero. Example: an Amount of 49.5 is sent as "49.50" for both.
            pp_request.PaymentDetails.OrderTotal.Value = Format(CCTrans.Amount, "0.00")
            pp_request.PaymentDetails.OrderTotal.currencyID = currencyCode

            pp_request.PaymentDetails.ItemTotal = New BasicAmountType()
            pp_request.PaymentDetails.ItemTotal.Value = Format(CCTrans.Amount, "0.00")
            pp_request.PaymentDetails.ItemTotal.currencyID = currencyCode

            pp_request.PaymentDetails.ShippingTotal = New BasicAmountType
            pp_request.PaymentDetails.ShippingTotal.Value = "0.00"
            pp_request.PaymentDetails.ShippingTotal.currencyID = currencyCode

            pp_request.PaymentDetails.HandlingTotal = New BasicAmountType
            pp_request.PaymentDetails.HandlingTotal.Value = "0.00"
            pp_request.PaymentDetails.HandlingTotal.currencyID = currencyCode

            pp_request.PaymentDetails.TaxTotal = New BasicAmountType
            pp_request.PaymentDetails.TaxTotal.Value = "0.00"
            pp_request.PaymentDetails.TaxTotal.currencyID = currencyCode

            ' Counts one line for an event with a nonzero ID plus one per revenue item. Example:
            ' an event and two items give 3.
            Dim arrSize As Integer = 0
            If EventList IsNot Nothing AndAlso EventList.EventId <> 0 Then
                arrSize += 1
            End If
            If lstRevenueItems IsNot Nothing AndAlso lstRevenueItems.Count > 0 Then
                arrSize += lstRevenueItems.Count
            End If

            ' A VB array bound is the upper index, so this holds arrSize + 1 elements and the
            ' final one is left Nothing. With no event and no items it is a single Nothing entry.
            Dim myItemList(arrSize) As PaymentDetailsItemType
            Dim itemObject As PaymentDetailsItemType = New PaymentDetailsItemType
            Dim itemCount As Integer = 0

            ' The event line is numbered with the event ID, its name is cut to 127 characters, and
            ' it is priced at the whole transaction amount with quantity 1.
            If EventList IsNot Nothing AndAlso EventList.EventId <> 0 Then
                Dim evntObject As PaymentDetailsItemType = New PaymentDetailsItemType
                evntObject.Number = EventList.EventId.ToString
                evntObject.Name = Left(EventList.EventName, 127)
                evntObject.Amount = New BasicAmountType
                evntObject.Amount.currencyID = currencyCode
                evntObject.Amount.Value = Format(CCTrans.Amount, "0.00")
                evntObject.Quantity = "1"
                myItemList.SetValue(evntObject, itemCount)
                itemCount += 1
            End If
            If lstRevenueItems IsNot Nothing AndAlso lstRevenueItems.Count > 0 Then
                ' Revenue lines are numbered with itemCount, which continues after the event line.
                ' With an event they run 1, 2, and so on; without one they start at 0.
                For Each rItem In lstRevenueItems
                    Dim rvnObject As PaymentDetailsItemType = New PaymentDetailsItemType
                    rvnObject.Number = itemCount
                    ' Count here counts the characters of the string. The description is used when
                    ' it has any characters, otherwise the item name, and either is cut to 127
                    ' characters.
                    If rItem.Descr.Count > 0 Then
                        If rItem.Descr.Count > 127 Then
                            rvnObject.Name = Left(rItem.Descr, 127)
                        Else
                            rvnObject.Name = rItem.Descr
                        End If
                    Else
                        If rItem.ItemName.Count > 127 Then
                            rvnObject.Name = Left(rItem.ItemName, 127)
                        Else
                            rvnObject.Name = rItem.ItemName
                        End If
                    End If
                    rvnObject.Amount = New BasicAmountType
                    rvnObject.Amount.currencyID = currencyCode
                    ' Each revenue line is priced at its own UnitPrice with quantity 1, formatted
                    ' to two decimals.
                    rvnObject.Amount.Value = Format(rItem.UnitPrice, "0.00")
                    rvnObject.Quantity = "1"
                    myItemList.SetValue(rvnObject, itemCount)
                    itemCount += 1
                Next
            End If

            pp_request.PaymentDetails.PaymentDetailsItem = myItemList

            ' Translates the local enum to the SDK's action, falling back to None for anything
            ' unlisted.
            Select Case paymentAction
                Case PaymentActionCodeTypeEnum.Authorization
                    pp_request.PaymentAction = PaymentActionCodeType.Authorization
                Case PaymentActionCodeTypeEnum.Sale
                    pp_request.PaymentAction = PaymentActionCodeType.Sale
                Case PaymentActionCodeTypeEnum.Order
                    pp_request.PaymentAction = PaymentActionCodeType.Order
                Case Else
                    pp_request.PaymentAction = PaymentActionCodeType.None
            End Select

            ' Sent as set on the IPAddress property; it stays empty if the caller never set it.
            pp_request.IPAddress = Me.mstr_IPAddress

            Dim pp_raq As DoDirectPaymentRequestType = New DoDirectPaymentRequestType()
            pp_raq.DoDirectPaymentRequestDetails = pp_request

            Dim pp_response As DoDirectPaymentResponseType = New DoDirectPaymentResponseType()

            ' The transaction ID is copied before Ack is checked, so it is set on failures too, to
            ' whatever the response carries.
            pp_response = services.Call("DoDirectPayment", pp_raq)
            mstr_TransactionID = pp_response.TransactionID
            mstr_AuthorizationCode = mstr_TransactionID

            ' Success and SuccessWithWarning both count as processed; Failure gets a second look
            ' for one error code; any other Ack is reported as an error.
            Select Case pp_response.Ack
                Case AckCodeType.Success
                    processed = True
                    mstr_ProcessingResult = pp_response.Ack.ToString
                    mstr_ProcessingResult &= vbNewLine & "Payment Processed."
                Case AckCodeType.SuccessWithWarning
                    processed = True
                    mstr_ProcessingResult = pp_response.Ack.ToString
                    ' Only the first entry of Errors is reported; any further warnings are not
                    ' shown.
                    If pp_response.Errors(0) IsNot Nothing Then
                        mstr_ProcessingResult &= vbNewLine & "Warning Code:  " & pp_response.Errors(0).ErrorCode
                        mstr_ProcessingResult &= vbNewLine & "Warning Date/Time:  " & Date.Now.ToString
                        mstr_ProcessingResult &= vbNewLine & "Message:  " & pp_response.Errors(0).LongMessage
                    End If
                Case AckCodeType.Failure
                    ' For this code, searches the last 24 hours for the returned transaction ID. A
                    ' row with that exact ID and status Pending, Processing or Completed counts as
                    ' processed, and the result reads the Ack name, then "Payment Processed." and
                    ' the warning details. The search always uses live credentials, and if it
                    ' throws, the outer Catch replaces the result and False is returned.
                    If pp_response.Errors(0).ErrorCode = "15008" Then
                        Dim dtTransactions As New DataTable
                        Dim startDate As Date = Date.Now.AddDays(-1)
                        Dim endDate As Date = Date.Now
                        dtTransactions = GetPayPalTransactions(startDate, endDate, mstr_TransactionID)
                        If dtTransactions.Rows.Count > 0 Then
                            For Each drT As DataRow In dtTransactions.Rows
                                If drT("TransactionID").ToString = mstr_TransactionID Then
                                    If drT("Status").ToString = "Pending" Or drT("Status").ToString = "Processing" Or drT("Status").ToString = "Completed" Then
                                        processed = True
                                        mstr_ProcessingResult = pp_response.Ack.ToString & vbNewLine & "Payment Processed."
                                        mstr_ProcessingResult &= vbNewLine & "Warning Code:  " & pp_response.Errors(0).ErrorCode
                                        mstr_ProcessingResult &= vbNewLine & "Warning Date/Time:  " & Date.Now.ToString
                                        mstr_ProcessingResult &= vbNewLine & "Message:  " & pp_response.Errors(0).LongMessage
                                    End If
                                End If
                            Next
                        End If

                    End If
                    ' Any other failure, or a 15008 with no matching row, is reported with
                    ' "Warning" labels, unlike the Case Else branch, which uses "Error" labels.
                    If Not processed Then
                        mstr_ProcessingResult = pp_response.Ack.ToString
                        mstr_ProcessingResult &= vbNewLine & "Warning Code:  " & pp_response.Errors(0).ErrorCode
                        mstr_ProcessingResult &= vbNewLine & "Warning Date/Time:  " & Date.Now.ToString
                        mstr_ProcessingResult &= vbNewLine & "Message:  " & pp_response.Errors(0).LongMessage
                    End If
                Case Else
                    mstr_ProcessingResult = pp_response.Ack.ToString
                    mstr_ProcessingResult &= vbNewLine & "Error Code:  " & pp_response.Errors(0).ErrorCode
                    mstr_ProcessingResult &= vbNewLine & "Error Date/Time:  " & Date.Now.ToString
                    mstr_ProcessingResult &= vbNewLine & "Message:  " & pp_response.Errors(0).LongMessage
            End Select

        Catch ex As Exception
            ' Every exception in the method ends here, so the caller sees only False and this
            ' message, never the exception itself.
            mstr_ProcessingResult = ex.Message
        End Try

        Return processed
    End Function

    ''' <summary>
    ''' Searches PayPal transactions between two dates, optionally for one ID, and copies each
    ''' result into a DataTable with seven fixed columns. It uses the SOAP binding with the live
    ''' credentials and mstr_PayPalAPIURL. A successful search with no results yields an empty
    ''' table. A failing Ack throws with the first error's message, and other exceptions are
    ''' rethrown to the caller.
    ''' </summary>
    Private Function GetPayPalTransactions(ByVal StartDate As Date, ByVal Enddate As Date, Optional ByVal TransactionID As String = "") As Data.DataTable
        Dim dtTrans As New DataTable
        Dim dcTransID As New DataColumn("TransactionID", GetType(String))
        Dim dcPayer As New DataColumn("Payer", GetType(String))
        Dim dcTimeStamp As New DataColumn("TimeStamp", GetType(Date))
        Dim dcGrossAmount As New DataColumn("GrossAmount", GetType(Double))
        Dim dcNetAmount As New DataColumn("NetAmount", GetType(Double))
        Dim dcStatus As New DataColumn("Status", GetType(String))
        Dim dcType As New DataColumn("Type", GetType(String))
        dtTrans.Columns.AddRange(New DataColumn() {dcTransID, dcPayer, dcTimeStamp, dcGrossAmount, dcNetAmount, dcStatus, dcType})

        Try

            Dim getReq As New TransactionSearchReq
            getReq.TransactionSearchRequest = New TransactionSearchRequestType
            getReq.TransactionSearchRequest.Version = "2.0"

            getReq.TransactionSearchRequest.StartDate = StartDate
            getReq.TransactionSearchRequest.EndDate = Enddate
            ' An empty ID leaves the request unfiltered by transaction, so every transaction in
            ' the date range comes back.
            If TransactionID <> "" Then
                getReq.TransactionSearchRequest.TransactionID = TransactionID
            End If

            Dim getResp As New TransactionSearchResponseType

            Dim _service As PayPalAPISoapBinding = New PayPalAPISoapBinding

            Dim uipt As UserIdPasswordType = New UserIdPasswordType()
            uipt.Username = mstr_APIUsername
            uipt.Password = mstr_APIPassword
            uipt.Signature = mstr_SignatureHash

            _service.Url = mstr_PayPalAPIURL
            ' The credentials travel in the SOAP security header instead of a profile, which is
            ' why this path never sees the Subject or the test-mode settings.
            _service.RequesterCredentials = New CustomSecurityHeaderType()
            _service.RequesterCredentials.Credentials = New UserIdPasswordType()
            _service.RequesterCredentials.Credentials = uipt
            getResp = _service.TransactionSearch(getReq)
            Select Case getResp.Ack
                Case AckCodeType.Success, AckCodeType.SuccessWithWarning
                    ' When the response has no transaction array, the loop is skipped and the
                    ' empty table is returned.
                    If Not getResp.PaymentTransactions Is Nothing Then
                        For i As Integer = 0 To (getResp.PaymentTransactions.Length - 1)
                            Dim dRow As DataRow = dtTrans.NewRow
                            dRow("TransactionID") = getResp.PaymentTransactions(i).TransactionID
                            dRow("Payer") = getResp.PaymentTransactions(i).Payer
                            ' Only the short date string is stored, and the Date column converts
                            ' it back, so the time of day is lost and each row reads as midnight.
                            dRow("TimeStamp") = getResp.PaymentTransactions(i).Timestamp.ToShortDateString
                            ' CDbl parses the amount strings under the current culture, which the
                            ' constructor set to en-US on its thread.
                            dRow("GrossAmount") = CDbl(getResp.PaymentTransactions(i).GrossAmount.Value)
                            dRow("NetAmount") = CDbl(getResp.PaymentTransactions(i).NetAmount.Value)
                            dRow("Status") = getResp.PaymentTransactions(i).Status
                            dRow("Type") = getResp.PaymentTransactions(i).Type
                            dtTrans.Rows.Add(dRow)
                        Next
                    End If
                Case Else
                    ' Only the first error's LongMessage becomes the exception text.
                    Throw New Exception(getResp.Errors(0).LongMessage)
            End Select


        Catch ex As Exception
            Throw ex
        End Try


        Return dtTrans
    End Function

    ''' <summary>
    ''' Looks up one transaction and returns the name of its payment status. PendingReason is
    ''' updated only when the status is Pending; otherwise it keeps its previous value. It uses the
    ''' live credentials, and failures propagate as exceptions rather than a False return.
    ''' </summary>
    Public Function GetPaymentStatus(ByVal strTransactionID As String
                                     ) As String

        Dim sResult As String = ""
        Try

            Dim getReq As New GetTransactionDetailsReq
            getReq.GetTransactionDetailsRequest = New GetTransactionDetailsRequestType
            getReq.GetTransactionDetailsRequest.Version = "2.0"

            getReq.GetTransactionDetailsRequest.TransactionID = strTransactionID
            Dim getResp As New GetTransactionDetailsResponseType

            Dim _service As PayPalAPISoapBinding = New PayPalAPISoapBinding
            Dim uipt As UserIdPasswordType = New UserIdPasswordType()
            uipt.Username = mstr_APIUsername
            uipt.Password = mstr_APIPassword
            uipt.Signature = mstr_SignatureHash

            _service.Url = mstr_PayPalAPIURL

            _service.RequesterCredentials = New CustomSecurityHeaderType()
            _service.RequesterCredentials.Credentials = New UserIdPasswordType()
            _service.RequesterCredentials.Credentials = uipt

            getResp = _service.GetTransactionDetails(getReq)
            Select Case getResp.Ack
                Case AckCodeType.Success, AckCodeType.SuccessWithWarning
                    ' A missing PaymentInfo is replaced with an empty object, so the status read
                    ' below yields the enum's default value instead of failing on a null
                    ' reference.
                    If getResp.PaymentTransactionDetails.PaymentInfo Is Nothing Then
                        getResp.PaymentTransactionDetails.PaymentInfo = New PaymentInfoType
                    End If
                    sResult = getResp.PaymentTransactionDetails.PaymentInfo.PaymentStatus.ToString
                    If getResp.PaymentTransactionDetails.PaymentInfo.PaymentStatus = PaymentStatusCodeType.Pending Then
                        mstr_PendingReason = getResp.PaymentTransactionDetails.PaymentInfo.PendingReason.ToString
                    End If
                Case Else
                    Throw New Exception(getResp.Errors(0).LongMessage)
            End Select


        Catch ex As Exception
            Throw ex
        End Try


        Return sResult
    End Function


    ''' <summary>
    ''' Refunds a transaction in full or in part and returns True on Success or SuccessWithWarning.
    ''' The refund's own transaction ID replaces TransactionID. Exceptions are caught into
    ''' ProcessingResult with False returned.
    ''' </summary>
    Public Function IssueRefund(ByVal TransactionID As String, ByVal RefundType As RefundTypeEnum, Optional ByVal refundReason As String = "", Optional ByVal buyerCountry As String = "", Optional ByVal RefundAmount As Double = 0.0, Optional ByVal bolTestMode As Boolean = False) As Boolean
        Dim Processed As Boolean = False

        Try
            Dim services As CallerServices = New CallerServices
            Dim profile As IAPIProfile = New DefaultAPIProfile
            ' Set up your API credentials, PayPal end point, and API version.
            If bolTestMode Then
                profile.APIUsername = mstr_TestModeAPIUsername
                profile.APIPassword = mstr_TestModeAPIPassword
                profile.Environment = mstr_TestModeEnvironment
                profile.APISignature = mstr_TestModeSignatureHash
            Else
                profile.APIUsername = mstr_APIUsername
                profile.APIPassword = mstr_APIPassword
                profile.APISignature = mstr_SignatureHash
                profile.Environment = mstr_Environment
            End If

            ' As in DoDirectPayment, a blank username only writes a prompt and the refund is still
            ' sent.
            If mstr_Subject.Trim = "" Then
                mstr_ProcessingResult = "Please add your PayPal Username to your PayPal Gateway record."
            End If

            ' The placeholder address clears Subject, so the refund runs as the API account
            ' itself.
            If mstr_Subject.ToUpper.Trim = "PayPal@merchant.example".ToUpper.Trim Then
                profile.Subject = ""
            Else
                profile.Subject = mstr_Subject
            End If

            services.APIProfile = profile

            ' The currency, taken from AssociationCountry, matters only for a partial refund,
            ' where it labels the amount.
            Dim currencyCode As CurrencyCodeType = CurrencyCodeType.USD
            Dim countryCode As CountryCodeType = CountryCodeType.US
            Select Case mstr_AssociationCountry.ToLower.Trim
                Case "canada"
                    currencyCode = CurrencyCodeType.CAD
                Case ("mexico")
                    currencyCode = CurrencyCodeType.MXN
                Case Else
                    currencyCode = CurrencyCodeType.USD
            End Select
            If buyerCountry.Trim <> "" Then
                Select Case buyerCountry.ToLower.Trim
                    Case "canada", "ca"
                        countryCode = CountryCodeType.CA
                    Case "mexico", "mx"
                        countryCode = CountryCodeType.MX
                    Case Else
                        countryCode = CountryCodeType.US
                End Select
            End If

            Dim refundReq As New RefundTransactionReq()

            refundReq.RefundTransactionRequest = New RefundTransactionRequestType
            refundReq.RefundTransactionRequest.TransactionID = TransactionID
            refundReq.RefundTransactionRequest.Version = "2.20"

            ' A full refund sends no amount. A partial one sends RefundAmount to two decimals,
            ' with a memo that defaults to "Partial Refund"; refundReason is not sent for other
            ' kinds. Example: a RefundAmount of 12.5 is sent as "12.50".
            Select Case RefundType
                Case RefundTypeEnum.FullRefund
                    refundReq.RefundTransactionRequest.RefundType = RefundPurposeTypeCodeType.Full
                Case RefundTypeEnum.PartialRefund
                    refundReq.RefundTransactionRequest.RefundType = RefundPurposeTypeCodeType.Partial
                    refundReq.RefundTransactionRequest.Amount = New BasicAmountType
                    refundReq.RefundTransactionRequest.Amount.Value = Format(RefundAmount, "0.00")
                    refundReq.RefundTransactionRequest.Amount.currencyID = currencyCode
                    If refundReason = String.Empty Then
                        refundReason = "Partial Refund"
                    End If
                    refundReq.RefundTransactionRequest.Memo = refundReason
                Case Else
                    refundReq.RefundTransactionRequest.RefundType = RefundPurposeTypeCodeType.None
            End Select
            ' The Specified flag is set on every path, so RefundType is serialized even when it is
            ' None.
            refundReq.RefundTransactionRequest.RefundTypeSpecified = True

            Dim refundRes As New RefundTransactionResponseType

            ' The inner request type is passed to Call, not the RefundTransactionReq wrapper.
            refundRes = services.Call("RefundTransaction", refundReq.RefundTransactionRequest)
            mstr_TransactionID = refundRes.RefundTransactionID
            mstr_AuthorizationCode = mstr_TransactionID

            ' Failures report only the first error's code and message, each part prefixed with " |
            ' ".
            If refundRes.Ack = AckCodeType.Success Or refundRes.Ack = AckCodeType.SuccessWithWarning Then
                mstr_ProcessingResult = "Success.  Refund Processed."
                Processed = True
            Else
                '' throw out error,if condition like Invalid CountryCode
                mstr_ProcessingResult = refundRes.Ack.ToString
                mstr_ProcessingResult &= vbNewLine & " | Error Code:  " & refundRes.Errors(0).ErrorCode
                mstr_ProcessingResult &= vbNewLine & " | Error Date/Time:  " & Date.Now.ToString
                mstr_ProcessingResult &= vbNewLine & " | Message:  " & refundRes.Errors(0).LongMessage
            End If

        Catch ex As Exception
            mstr_ProcessingResult = ex.Message
        End Try

        Return Processed
    End Function

    ''' <summary>
    ''' Voids an earlier authorization and returns True on Success or SuccessWithWarning, storing
    ''' the authorization ID the response returns. Exceptions are caught into ProcessingResult with
    ''' False returned.
    ''' </summary>
    Public Function DoVoid(ByVal TransactionID As String, Optional ByVal bolTestMode As Boolean = False
                           ) As Boolean
        Dim bolVoided As Boolean = False
        Try
            Dim services As CallerServices = New CallerServices
            Dim profile As IAPIProfile = New DefaultAPIProfile

            ' Set up your API credentials, PayPal end point, and API version.
            If bolTestMode Then
                profile.APIUsername = mstr_TestModeAPIUsername
                profile.APIPassword = mstr_TestModeAPIPassword
                profile.Environment = mstr_TestModeEnvironment
                profile.APISignature = mstr_TestModeSignatureHash
            Else
                profile.APIUsername = mstr_APIUsername
                profile.APIPassword = mstr_APIPassword
                profile.APISignature = mstr_SignatureHash
                profile.Environment = mstr_Environment

            End If

            ' As in the other calls, a blank username only writes a prompt and the void is still
            ' sent.
            If mstr_Subject.Trim = "" Then
                mstr_ProcessingResult = "Please add your PayPal Username to your PayPal Gateway record."
            End If

            If mstr_Subject.ToUpper.Trim = "PayPal@merchant.example".ToUpper.Trim Then
                profile.Subject = ""
            Else
                profile.Subject = mstr_Subject
            End If

            services.APIProfile = profile

            Dim voidReq As New DoVoidReq()
            voidReq.DoVoidRequest = New DoVoidRequestType
            ' The ID passed in is sent as the authorization to void.
            voidReq.DoVoidRequest.AuthorizationID = TransactionID
            voidReq.DoVoidRequest.Version = "51.0"

            Dim voidRes As New DoVoidResponseType

            voidRes = services.Call("DoVoid", voidReq.DoVoidRequest)
            ' The response's authorization ID replaces TransactionID and AuthorizationCode whether
            ' or not the void succeeded.
            mstr_TransactionID = voidRes.AuthorizationID
            mstr_AuthorizationCode = mstr_TransactionID

            ' On failure, only the first error is reported, in the same " | " layout as
            ' IssueRefund.
            If voidRes.Ack = AckCodeType.Success Or voidRes.Ack = AckCodeType.SuccessWithWarning Then
                mstr_ProcessingResult = "Success.  Void Processed."
                bolVoided = True
            Else
                '' throw out error
                mstr_ProcessingResult = voidRes.Ack.ToString
                mstr_ProcessingResult &= vbNewLine & " | Error Code:  " & voidRes.Errors(0).ErrorCode
                mstr_ProcessingResult &= vbNewLine & " | Error Date/Time:  " & Date.Now.ToString
                mstr_ProcessingResult &= vbNewLine & " | Message:  " & voidRes.Errors(0).LongMessage
            End If
        Catch ex As Exception
            mstr_ProcessingResult = ex.Message
        End Try

        Return bolVoided

    End Function

End Class
