' Handles card payments through the Beanstream gateway. The caller fills properties with merchant
' ids, credentials, customer, card and amount, then calls one operation, which posts form fields
' through WebClient and parses the reply back into the same object. Purchase, void, refund and
' subscription creation share one request shape and one ampersand-delimited key=value reply
' parser. Each reads trnApproved for its Boolean result and stores messageText, trnId and authCode
' in ProcessingResult, TransactionID and AuthorizationCode. Cancelling a subscription posts to a
' separate URL and reads code and message tags instead. GetArbTransactions uses the SDK reporting
' query, and state lists built in the constructors let a missing country be inferred from the
' state.
Imports WelviNo
Imports System.Net
Imports System.Collections.Specialized
Imports System.Security.Cryptography
Imports System.Text.RegularExpressions
Imports System.Text
Imports System.Web
Imports VelvoLin.WC_Beanstream
Imports Beanstream
Imports Beanstream.Api.Sdk
Imports Beanstream.Api.SDK.Exceptions

''' <summary>
''' One instance holds one customer, card and transaction at a time. Every call reads the current
''' properties and writes results back into them, so reusing an instance carries over values such as
''' TransactionID, ProcessingResult and any defaulted email or phone.
''' </summary>
Public Class WC_Beanstream

	''' <summary>
	''' Both constructors set the current thread's culture to en-US so that amounts and dates turned
	''' into strings for the gateway use a period decimal separator and US formats. The change stays
	''' on the calling thread after this object is gone. The ByRef arguments are only read.
	''' </summary>
	Public Sub New(ByRef BeanstreamUsername As String, ByRef BeanstreamTransactionKey As String)
		System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
		mstr_BSUser = BeanstreamUsername
		mstr_BSAPIKey = BeanstreamTransactionKey
		' Must run in every constructor, because GetCountryCodeFromState reads these lists and
		' matches nothing while they are empty.
		BuildStateLookups()

	End Sub
       ''' <summary>
       ''' This form leaves the username empty, so no username or password field goes with any
       ''' request until BeanstreamUsername is set.
       ''' </summary>
       Public Sub New()
           System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
           BuildStateLookups()

       End Sub
       ''' <summary>
       ''' Fills the three lookup lists with both abbreviations and full names, lowercased so
       ''' GetCountryCodeFromState can match any casing. Each call appends again, which is why it
       ''' runs once per instance from the constructors.
       ''' </summary>
       Private Sub BuildStateLookups()
           For Each state As String In const_US_Abrv.Split("|")
               mlst_StateCodes_US.Add(state.ToLower())
           Next
           For Each state As String In const_US_Full.Split("|")
               mlst_StateCodes_US.Add(state.ToLower())
           Next
           For Each state As String In const_USM_Abrv.Split("|")
               mlst_StateCodes_USM.Add(state.ToLower())
           Next
           For Each state As String In const_USM_Full.Split("|")
               mlst_StateCodes_USM.Add(state.ToLower())
           Next
           For Each state As String In const_CA_Abrv.Split("|")
               mlst_StateCodes_CA.Add(state.ToLower())
           Next
           For Each state As String In const_CA_Full.Split("|")
               mlst_StateCodes_CA.Add(state.ToLower())
           Next
       End Sub

       ''' <summary>
       ''' Voids a transaction by sending trnType VP with Amount and the original TransactionID as
       ''' adjId, under the merchant id chosen by CurrencyType. On return TransactionID holds the
       ''' trnId the gateway sends for the void itself. There is no Try block here, so network
       ''' errors reach the caller as exceptions instead of landing in ProcessingResult.
       ''' </summary>
       Public Function VoidPurchase() As Boolean
		Dim return_value As Boolean = False
		Dim webClient As WebClient = New WebClient
		Dim myResponse() As Byte
		Dim postData As NameValueCollection = New NameValueCollection(8)

		If CurrencyType = BeanstreamCurrencyType.USD Then
			postData.Add("merchant_id", Me.mstr_MerchID_US)
		ElseIf CurrencyType = BeanstreamCurrencyType.CAD Then
			postData.Add("merchant_id", Me.mstr_MerchID_CAN)
		ElseIf CurrencyType = BeanstreamCurrencyType.MEX Then
		End If

		postData.Add("requestType", "BACKEND")
		postData.Add("trnType", "VP")
		' Username and password are sent as a pair, and only when a username is set.
		If Not BeanstreamUsername = "" Then
			postData.Add("username", Me.BeanstreamUsername)
			postData.Add("password", Me.BeanstreamPassword)
		End If

		If Not mstr_OrderNumber = "" Then
			postData.Add("trnOrderNumber", Me.mstr_OrderNumber)
		End If
		' Amount goes out unrounded here, formatted under the en-US culture, so 12.5 is sent as
		' "12.5".
		postData.Add("trnAmount", Me.mdbl_Amount.ToString)

		postData.Add("adjId", Me.mstr_TransactionID)
		webClient.BaseAddress = mstr_APIServiceURL
		myResponse = webClient.UploadValues(webClient.BaseAddress, "POST", postData)
		Dim responseString As String = System.Text.Encoding.ASCII.GetString(myResponse)
		' Each &-separated piece is split at its first "=" into key and value. Keys not handled
		' below are ignored. Values are used without URL decoding, except messageText, which goes
		' through StripCodes.
		Dim arrayResponse() As String = responseString.Split("&".ToCharArray)

		Dim iIndex As Integer = 0
		Dim sResponseSection As String = String.Empty

		For Each sResponseLine As String In arrayResponse
			iIndex = sResponseLine.IndexOf("=")
			Select Case sResponseLine.Substring(0, iIndex)
				Case "trnApproved"
					' Only the exact value "1" counts as approval; if trnApproved is absent the
					' result stays False.
					If sResponseLine.Substring(iIndex + 1) = "1" Then
						return_value = True
					End If

				Case "messageText"
					sResponseSection = sResponseLine.Substring(iIndex + 1)
					sResponseSection = StripCodes(sResponseSection)
					mstr_ProcessingResult = sResponseSection
				Case "trnId"
					' Replaces the caller's original id, so read TransactionID before the call if
					' that id is still needed.
					mstr_TransactionID = sResponseLine.Substring(iIndex + 1)
				Case "authCode"
					mstr_AuthorizationCode = sResponseLine.Substring(iIndex + 1)
			End Select
		Next

		Return return_value
	End Function

	''' <summary>
	''' Refunds TransactionID for Amount (trnType R) with the same fields as VoidPurchase, except
	''' that trnOrderNumber is always sent, even when empty. Any exception is caught and its message
	''' placed in front of whatever ProcessingResult already held, and the method returns the
	''' approval flag gathered so far.
	''' </summary>
	Public Function RefundTransaction() As Boolean
		Dim return_value As Boolean = False
		Dim webClient As WebClient = New WebClient
		Dim myResponse() As Byte
		Dim postData As NameValueCollection = New NameValueCollection(8)

		Try
			If CurrencyType = BeanstreamCurrencyType.USD Then
				postData.Add("merchant_id", Me.mstr_MerchID_US)
			ElseIf CurrencyType = BeanstreamCurrencyType.CAD Then
				postData.Add("merchant_id", Me.mstr_MerchID_CAN)
			End If

			postData.Add("requestType", "BACKEND")
			postData.Add("trnType", "R")
			If Not BeanstreamUsername = "" Then
				postData.Add("username", Me.BeanstreamUsername)
				postData.Add("password", Me.BeanstreamPassword)
			End If

			postData.Add("trnOrderNumber", Me.mstr_OrderNumber)

			postData.Add("trnAmount", Me.mdbl_Amount.ToString)

			postData.Add("adjId", Me.mstr_TransactionID)
			webClient.BaseAddress = mstr_APIServiceURL
			myResponse = webClient.UploadValues(webClient.BaseAddress, "POST", postData)
			Dim responseString As String = System.Text.Encoding.ASCII.GetString(myResponse)
			Dim arrayResponse() As String = responseString.Split("&".ToCharArray)

			Dim iIndex As Integer = 0
			For Each sResponseLine As String In arrayResponse
				iIndex = sResponseLine.IndexOf("=")
				Select Case sResponseLine.Substring(0, iIndex)
					Case "trnApproved"
						If sResponseLine.Substring(iIndex + 1) = "1" Then
							return_value = True
						End If
					Case "messageText"
						mstr_ProcessingResult = StripCodes(sResponseLine.Substring(iIndex + 1))
					Case "trnId"
						mstr_TransactionID = sResponseLine.Substring(iIndex + 1)
					Case "authCode"
						mstr_AuthorizationCode = sResponseLine.Substring(iIndex + 1)
				End Select
			Next
		Catch ex As Exception
			' ProcessingResult is not cleared at the start of a call, so an exception message is
			' prefixed to text left over from the previous call.
			mstr_ProcessingResult = ex.Message & " " & mstr_ProcessingResult
		End Try

		Return return_value
	End Function

	''' <summary>
	''' Lists approved recurring-billing charges between two dates. With no arguments the window
	''' runs from the start of yesterday to the start of tomorrow. A given end date is moved to
	''' midnight of the following day so the whole end day is covered: an end of the 10th at 15:00
	''' becomes the 11th at 00:00.
	''' </summary>
	Public Function GetArbTransactions(Optional dateStart As Date? = Nothing, Optional dateEnd As Date? = Nothing) As List(Of WC_ArbTransaction)
		If Not dateStart.HasValue Then dateStart = Date.Now.Date.AddDays(-1)
		If Not dateEnd.HasValue Then
			dateEnd = Date.Now.Date.AddDays(1)
		Else
			dateEnd = dateEnd.Value.Date.AddDays(1)
		End If
		Dim gateway As New Gateway()
		' The Canadian merchant id is used whenever it is set, whatever CurrencyType says, so each
		' call reports on a single merchant.
		If Not String.IsNullOrEmpty(Me.mstr_MerchID_CAN) Then
			gateway.MerchantId = Me.mstr_MerchID_CAN
		Else
			gateway.MerchantId = Me.mstr_MerchID_US
		End If
		gateway.ReportingApiKey = Me.mstr_ReportingApiKey
		gateway.ApiVersion = "1"

		' Results are filtered on the CardType query field equal to "1".
		Dim crit As New Criteria()
		crit.Field = QueryFields.CardType
		crit.Operator = Operators.EqualTo
		crit.Value = "1"
		Dim listArbTransactions As New List(Of WC_ArbTransaction)
		Dim listTransRecord As List(Of TransactionRecord)
		Try
			' Requests page 1 with at most 400 records; any further records in the window are not
			' fetched.
			listTransRecord = gateway.Reporting.Query(Date.Parse(dateStart.Value), Date.Parse(dateEnd.Value), 1, 400, crit)
		Catch ex As Beanstream.Api.SDK.Exceptions.InternalServerException
			' A server error with code 9 and category 3 is treated as no data and yields an empty
			' list. Every other error is rethrown to the caller.
			If ((ex.Code = 9) AndAlso (ex.Category = 3)) Then
				Return listArbTransactions
			Else
				Throw
			End If
		Catch ex As Exception
			Throw
		End Try

		For Each transRecord As Beanstream.TransactionRecord In listTransRecord
			' Keeps records with a nonzero Reference and Response 1. Reference becomes
			' SubscriptionKey so each charge can be matched to its subscription.
			If (transRecord.Reference <> 0) AndAlso (transRecord.Response = 1) Then
				' AccountNumber and Email get fixed values rather than data from the record, and
				' Gateway is tagged so callers can tell where the entry came from.
				listArbTransactions.Add(New WC_ArbTransaction() With {
					.TransactionId = transRecord.TransactionId,
					.SubscriptionKey = transRecord.Reference,
					.TransactionDate = transRecord.DateTime,
					.Amount = transRecord.Amount,
					.ResponseCode = transRecord.Response,
					.AuthCode = transRecord.ApprovalCode,
					.AccountNumber = "1234",
					.CardType = transRecord.CardType,
					.Address = transRecord.BillingAddress1,
					.City = transRecord.BillingCity,
					.Country = transRecord.BillingCountry,
					.Email = "",
					.Name = transRecord.BillingName,
					.Phone = transRecord.BillingPhone,
					.State = transRecord.BillingProvince,
					.Zip = transRecord.BillingPostal,
					.Gateway = "Beanstream"
				})
			End If
		Next

		Return listArbTransactions
	End Function

	''' <summary>
	''' Charges the card once (trnType P). Before building the request it fills gaps on the object
	''' itself: placeholder email and phone, Country inferred from State, NameOnCard from FirstName
	''' and LastName, and ProfileName from NameOnCard. These values stay on the instance after the
	''' call. Errors are caught and reported through ProcessingResult.
	''' </summary>
	Public Function AuthorizePayment() As Boolean
		Dim return_value As Boolean = False
		Dim webClient As WebClient = New WebClient
		Dim myResponse() As Byte
		Dim postData As NameValueCollection = New NameValueCollection(24)

		Try
			' In test mode the caller's card number is replaced by the fixed approved MasterCard
			' test number and stays replaced afterwards.
			If mbol_Testmode Then
				mstr_CCNumber = GetTestCardCardNumber(DesiredTestResponse.Approved, CardType.MasterCard)
			End If

			If mstr_Email = "" Then
				Me.mstr_Email = "donotreply@merchant.example"
			End If
			If Me.mstr_PhoneNumber = "" Then
				Me.mstr_PhoneNumber = "5555550100"
			End If

			If CurrencyType = BeanstreamCurrencyType.USD Then
				postData.Add("merchant_id", Me.mstr_MerchID_US)
			ElseIf CurrencyType = BeanstreamCurrencyType.CAD Then
				postData.Add("merchant_id", Me.mstr_MerchID_CAN)
			End If



			Dim sCountryCodeFromState As String = ""
			' Inference runs only when Country is blank or one character long and State has at
			' least two characters. GetCountryCodeFromState falls back to "US", so a State of
			' "Ontario" sets Country to CA and an unrecognised one sets US.
			If Me.Country.Trim.Length < 2 And Me.State.Trim.Length > 1 Then
				sCountryCodeFromState = GetCountryCodeFromState(Me.State)
				If sCountryCodeFromState.Length > 0 Then
					Me.Country = sCountryCodeFromState
				End If
			End If

			postData.Add("serviceVersion", mstr_ServiceVersion)
			postData.Add("requestType", "BACKEND")
			postData.Add("trnType", "P")
			If Not mstr_OrderNumber = "" Then
				postData.Add("trnOrderNumber", Me.mstr_OrderNumber)
			End If
			' An empty FirstName and LastName still produce a single space as the card owner.
			If Me.NameOnCard = "" Then Me.NameOnCard = Me.FirstName & " " & Me.LastName
			If Me.ProfileName = "" Then Me.ProfileName = NameOnCard

			' Rounded to two places first, so 19.999 becomes 20 and is sent as "20".
			postData.Add("trnAmount", Math.Round(Me.mdbl_Amount, 2).ToString)

			postData.Add("trnCardOwner", Me.NameOnCard)
			postData.Add("trnCardNumber", Me.mstr_CCNumber)
			postData.Add("trnCardCvd", Me.mstr_CCCvd)
			' The month is zero-padded, so 3 becomes "03"; the year keeps only its last two
			' characters, so a four-digit year sends its final two digits.
			postData.Add("trnExpMonth", mint_CCExpMonth.ToString.PadLeft(2, Convert.ToChar("0")))
			postData.Add("trnExpYear", Right(mstr_CCExpYear, 2))

			postData.Add("ordName", ProfileName)

			postData.Add("ordEmailAddress", mstr_Email)
			postData.Add("ordPhoneNumber", mstr_PhoneNumber)

			postData.Add("ordAddress1", mstr_Address1)
			If Not mstr_Address2 = "" Then
				postData.Add("ordAddress2", mstr_Address2)
			End If
			postData.Add("ordCity", mstr_City)
			postData.Add("ordProvince", mstr_State)
			postData.Add("ordPostalCode", mstr_Zip)
			postData.Add("ordCountry", Me.Country)

			' vbvEnabled 0 and paymentMethod CC mark the request as a plain card payment.
			postData.Add("vbvEnabled", "0")

			postData.Add("paymentMethod", "CC")
			If Not BeanstreamUsername = "" Then
				postData.Add("username", Me.BeanstreamUsername)
				postData.Add("password", Me.BeanstreamPassword)
			End If
			webClient.BaseAddress = mstr_APIServiceURL
			myResponse = webClient.UploadValues(webClient.BaseAddress, "POST", postData)
			Dim responseString As String = System.Text.Encoding.ASCII.GetString(myResponse)
			Dim arrayResponse() As String = responseString.Split("&".ToCharArray)

			Dim iIndex As Integer = 0
			Dim sResponseSection As String = String.Empty

			For Each sResponseLine As String In arrayResponse
				iIndex = sResponseLine.IndexOf("=")
				Select Case sResponseLine.Substring(0, iIndex)
					Case "trnApproved"
						If sResponseLine.Substring(iIndex + 1) = "1" Then
							return_value = True
						End If

					Case "messageText"
						sResponseSection = sResponseLine.Substring(iIndex + 1)
						sResponseSection = StripCodes(sResponseSection)
						mstr_ProcessingResult = sResponseSection
					' AVS text is appended to the message after " | ". If avsMessage arrives
					' before messageText, the later messageText overwrites it, so the combined
					' text depends on the order of the reply.
					Case "avsMessage"
						sResponseSection = sResponseLine.Substring(iIndex + 1)
						sResponseSection = StripCodes(sResponseSection)
						If mstr_ProcessingResult.Length > 0 Then
							mstr_ProcessingResult = mstr_ProcessingResult & " | " & sResponseSection
						Else
							mstr_ProcessingResult = sResponseSection
						End If
					Case "trnId"
						mstr_TransactionID = sResponseLine.Substring(iIndex + 1)
					Case "authCode"
						mstr_AuthorizationCode = sResponseLine.Substring(iIndex + 1)
				End Select
			Next

		Catch ex As Exception
			mstr_ProcessingResult = ex.Message & " " & mstr_ProcessingResult
		End Try

		Return return_value
	End Function

	''' <summary>
	''' Sets up recurring billing on the card (trnRecurring 1). It shares the email, phone and
	''' country defaulting of AuthorizePayment but not the name defaulting, so NameOnCard and
	''' ProfileName must already be set. On success the gateway's rbAccountId is stored in
	''' SubscriptionID, which CancelARBSubscription needs later.
	''' </summary>
	Public Function CreateARBSubscription() As Boolean
		Dim return_value As Boolean = False
		Dim webClient As WebClient = New WebClient
		Dim myResponse() As Byte
		Dim postData As NameValueCollection = New NameValueCollection(27)

		Try
			'ADDED 10-17-2008 FOR BEANSTREAM
			postData.Add("requestType", "BACKEND")

			'ADDED 10-11-2007 FOR BEANSTREAM TEST FUNCTIONALITY
			If mbol_Testmode Then
				mstr_CCNumber = GetTestCardCardNumber(DesiredTestResponse.Approved, CardType.Visa)
			End If

			If mstr_Email = "" Then
				Me.mstr_Email = "donotreply@merchant.example"
			End If
			If Me.mstr_PhoneNumber = "" Then
				Me.mstr_PhoneNumber = "5555550100"
			End If

			If CurrencyType = BeanstreamCurrencyType.USD Then
				postData.Add("merchant_id", Me.mstr_MerchID_US)
			ElseIf CurrencyType = BeanstreamCurrencyType.CAD Then
				postData.Add("merchant_id", Me.mstr_MerchID_CAN)
			End If

			Dim sCountryCodeFromState As String = ""
			If Me.Country.Trim.Length < 2 And Me.State.Trim.Length > 1 Then
				sCountryCodeFromState = GetCountryCodeFromState(Me.State)
				If sCountryCodeFromState.Length > 0 Then
					Me.Country = sCountryCodeFromState
				End If
			End If

			postData.Add("trnAmount", Math.Round(Me.mdbl_Amount, 2).ToString)
			If Not BeanstreamUsername = "" Then
				postData.Add("username", Me.BeanstreamUsername)
				postData.Add("password", Me.BeanstreamPassword)
			End If

			' ARBExpireDate starts at the 1/1/1900 default, which means no end date. Only a later
			' date sends rbExpiry, together with rbNeverExpires 0.
			If ARBExpireDate > Convert.ToDateTime("1/1/1900") Then
				postData.Add("rbExpiry", ARBExpireDate.ToString("MMddyyyy"))
				postData.Add("rbNeverExpires", "0")
			End If
			' StartDate is sent as a two-digit month, a two-digit day and a four-digit year with
			' no separators. rbCharge 0 goes with every request.
			postData.Add("rbFirstBilling", StartDate.ToString("MMddyyyy"))
			postData.Add("rbCharge", Convert.ToString(0))

			postData.Add("trnCardOwner", Me.NameOnCard)
			postData.Add("trnCardNumber", Me.mstr_CCNumber)
			postData.Add("trnCardCvd", Me.mstr_CCCvd)
			postData.Add("trnExpMonth", mint_CCExpMonth.ToString.PadLeft(2, Convert.ToChar("0")))
			postData.Add("trnExpYear", Right(mstr_CCExpYear, 2))


			postData.Add("ordName", ProfileName)
			postData.Add("ordEmailAddress", mstr_Email)
			postData.Add("ordPhoneNumber", mstr_PhoneNumber)

			postData.Add("ordAddress1", mstr_Address1)
			If Not mstr_Address2 = "" Then
				postData.Add("ordAddress2", mstr_Address2)
			End If
			postData.Add("ordCity", mstr_City)
			postData.Add("ordProvince", mstr_State)
			postData.Add("ordPostalCode", mstr_Zip)
			postData.Add("ordCountry", Me.Country)

			'ARB ADDITIONS
			postData.Add("trnRecurring", Convert.ToString(1))
			'for beanstream D is days and M is month
			Dim strBillingCycleIntervalUnit As String = "M"
			' Maps the enum by its numeric value: Days (0) becomes D and Months (1) becomes M, and
			' M is kept for any other value.
			Select Case mobj_BillingCycleIntervalUnits
				Case 0
					strBillingCycleIntervalUnit = "D"
				Case 1
					strBillingCycleIntervalUnit = "M"
			End Select
			postData.Add("rbBillingPeriod", strBillingCycleIntervalUnit)
			' With the default BillingCycle of 12 and Months, the request asks for a charge every
			' 12 months.
			postData.Add("rbBillingIncrement", CStr(mint_BillingCycle))

			webClient.BaseAddress = mstr_APIServiceURL
			myResponse = webClient.UploadValues(webClient.BaseAddress, "POST", postData)
			Dim responseString As String = System.Text.Encoding.ASCII.GetString(myResponse)
			Dim arrayResponse() As String = responseString.Split("&".ToCharArray)

			Dim iIndex As Integer = 0
			Dim sResponseSection As String = String.Empty

			For Each sResponseLine As String In arrayResponse
				iIndex = sResponseLine.IndexOf("=")
				Select Case sResponseLine.Substring(0, iIndex)
					Case "trnApproved"
						If sResponseLine.Substring(iIndex + 1) = "1" Then
							return_value = True
						End If
					Case "messageText"
						sResponseSection = sResponseLine.Substring(iIndex + 1)
						sResponseSection = StripCodes(sResponseSection)
						mstr_ProcessingResult = sResponseSection
					Case "avsMessage"
						sResponseSection = sResponseLine.Substring(iIndex + 1)
						sResponseSection = StripCodes(sResponseSection)
						If mstr_ProcessingResult.Length > 0 Then
							mstr_ProcessingResult = mstr_ProcessingResult & " | " & sResponseSection
						Else
							mstr_ProcessingResult = sResponseSection
						End If
					Case "trnId"
						mstr_TransactionID = sResponseLine.Substring(iIndex + 1)
					Case "authCode"
						mstr_AuthorizationCode = sResponseLine.Substring(iIndex + 1)
					Case "rbAccountId"
						mstr_SubscriptionID = sResponseLine.Substring(iIndex + 1)
				End Select
			Next
		Catch ex As Exception
			mstr_ProcessingResult = ex.Message & " " & mstr_ProcessingResult
		End Try

		Return return_value
	End Function

	''' <summary>
	''' Stops a subscription by posting operationType C and rbBillingState C, with SubscriptionID
	''' and ARBPasscode, to the billing-change URL. It sends serviceVersion 1.0 instead of the
	''' purchase version.
	''' </summary>
	Public Function CancelARBSubscription() As Boolean
		Dim VERSION As String = "1.0"
		Dim return_value As Boolean = False

		Dim webClient As WebClient = New WebClient
		Dim myResponse() As Byte
		Dim postData As NameValueCollection = New NameValueCollection(24)

		Try
			'ADDED 10-11-2007 FOR BEANSTREAM TEST FUNCTIONALITY
			If mbol_Testmode Then
				mstr_CCNumber = GetTestCardCardNumber(DesiredTestResponse.Approved, CardType.Visa)
			End If

			If mstr_Email = "" Then
				Me.mstr_Email = "donotreply@merchant.example"
			End If
			If Me.mstr_PhoneNumber = "" Then
				Me.mstr_PhoneNumber = "5555550100"
			End If

			If CurrencyType = BeanstreamCurrencyType.USD Then
				postData.Add("merchantid", Me.mstr_MerchID_US)
			ElseIf CurrencyType = BeanstreamCurrencyType.CAD Then
				postData.Add("merchantid", Me.mstr_MerchID_CAN)
			End If

			postData.Add("serviceVersion", VERSION)

			postData.Add("operationType", "C")
			postData.Add("rbAccountId", Me.mstr_SubscriptionID)
			postData.Add("passcode", Me.mstr_ARBPasscode)


			postData.Add("rbBillingState", "C")

			webClient.BaseAddress = mstr_BillingChangeAPIServiceURL
			myResponse = webClient.UploadValues(webClient.BaseAddress, "POST", postData)
			Dim responseString As String = System.Text.Encoding.ASCII.GetString(myResponse)
			Dim arrayResponse() As String = responseString.Split("&".ToCharArray)

			For Each sResponseLine As String In arrayResponse
				' The offsets 6 and 9 are the lengths of "<code>" and "<message>", so each
				' Substring takes the text between the opening and closing tag.
				Dim iBegin As Integer = sResponseLine.IndexOf("<code>") + 6
				Dim iEnd As Integer = sResponseLine.IndexOf("</code>")
				Dim sCode As String = sResponseLine.Substring(iBegin, iEnd - iBegin)
				' Every &-separated piece overwrites both the result and the message, so the last
				' piece decides; a code of "1" means success.
				If sCode = "1" Then
					return_value = True
				Else
					return_value = False
				End If

				iBegin = sResponseLine.IndexOf("<message>") + 9
				iEnd = sResponseLine.IndexOf("</message>")
				mstr_ProcessingResult = sResponseLine.Substring(iBegin, iEnd - iBegin)
			Next

		Catch ex As Exception
			mstr_ProcessingResult = ex.Message & " " & mstr_ProcessingResult
		End Try

		Return return_value
	End Function

#Region " Properties "

	''' <summary>
	''' Defaults to 1/1/1900, which CreateARBSubscription reads as never expiring.
	''' </summary>
	Public Property ARBExpireDate() As Date
		Get
			Return mdte_ARBExpireDate
		End Get
		Set(ByVal Value As Date)
			mdte_ARBExpireDate = Value
		End Set
	End Property

	Public Property ARBPasscode() As String
		Get
			Return mstr_ARBPasscode
		End Get
		Set(ByVal Value As String)
			mstr_ARBPasscode = Value
		End Set
	End Property

	Public Enum BankAccountTypeEnum
		Checking
		BusinessChecking
		Savings
	End Enum

	''' <summary>
	''' When empty, no username or password is sent with any request.
	''' </summary>
	Public Property BeanstreamUsername() As String
		Get
			Return mstr_BSUser
		End Get
		Set(ByVal Value As String)
			mstr_BSUser = Value
		End Set
	End Property

	Public Property BeanstreamTransactionKey() As String
		Get
			Return mstr_BSAPIKey
		End Get
		Set(ByVal Value As String)
			mstr_BSAPIKey = Value
		End Set
	End Property

	Public Property BeanstreamPassword() As String
		Get
			Return mstr_BSPassword
		End Get
		Set(ByVal Value As String)
			mstr_BSPassword = Value
		End Set
	End Property

	''' <summary>
	''' Filled by each posting call from messageText and avsMessage, or with an exception message in
	''' front. It is not cleared between calls.
	''' </summary>
	Public ReadOnly Property ProcessingResult() As String
		Get
			Return mstr_ProcessingResult
		End Get

	End Property

	Public Enum BeanstreamCurrencyType
		USD
		CAD
		MEX
	End Enum

	''' <summary>
	''' USD selects MerchantID_US and CAD selects MerchantID_CAN in the posting calls. The field
	''' starts at the first enum value, USD.
	''' </summary>
	Public Property CurrencyType() As BeanstreamCurrencyType
		Get
			Return mobj_CurrencyType
		End Get
		Set(ByVal value As BeanstreamCurrencyType)
			mobj_CurrencyType = value
		End Set
	End Property

	''' <summary>
	''' When True, AuthorizePayment, CreateARBSubscription and CancelARBSubscription overwrite
	''' CreditCardNumber with a fixed test number.
	''' </summary>
	Public Property TestMode() As Boolean
		Get
			Return mbol_Testmode
		End Get
		Set(ByVal value As Boolean)
			mbol_Testmode = value
		End Set
	End Property

	Public Property APIServiceURL() As String
		Get
			Return mstr_APIServiceURL
		End Get
		Set(ByVal Value As String)
			mstr_APIServiceURL = Value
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

	''' <summary>
	''' Always puts a space between the parts, so with both names empty it returns " ".
	''' </summary>
	Public ReadOnly Property FullName() As String
		Get
			Return Me.mstr_FirstName & " " & Me.mstr_LastName
		End Get
	End Property

	Public Property NameOnCard() As String
		Get
			Return mstr_NameOnCard
		End Get
		Set(ByVal Value As String)
			mstr_NameOnCard = Value
		End Set
	End Property

	Public Property Address1() As String
		Get
			Return mstr_Address1
		End Get
		Set(ByVal Value As String)
			mstr_Address1 = Value
		End Set
	End Property

	Public Property Address2() As String
		Get
			Return mstr_Address2
		End Get
		Set(ByVal Value As String)
			mstr_Address2 = Value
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

	''' <summary>
	''' The getter normalises common spellings after removing periods and commas and lowercasing.
	''' "U.S.A." and "United States" give US, and "Can." and "cad" give CA. Anything else, including
	''' "USM", comes back exactly as stored, and the setter keeps the raw value.
	''' </summary>
	Public Property Country() As String
		Get
			Dim return_value As String = String.Empty
			If mstr_Country.Replace(".", "").Replace(",", "").ToLower = "usa" _
			Or mstr_Country.Replace(".", "").Replace(",", "").ToLower = "united states" _
			Or mstr_Country.Replace(".", "").Replace(",", "").ToLower = "united states of america" Then
				return_value = "US"
			ElseIf mstr_Country.Replace(".", "").Replace(",", "").ToLower = "canada" _
			Or mstr_Country.Replace(".", "").Replace(",", "").ToLower = "can" _
			Or mstr_Country.Replace(".", "").Replace(",", "").ToLower = "ca" _
			Or mstr_Country.Replace(".", "").Replace(",", "").ToLower = "cad" Then
				return_value = "CA"
			Else
				return_value = mstr_Country
			End If

			Return return_value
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

	Public Property Email() As String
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

	''' <summary>
	''' Set this before VoidPurchase or RefundTransaction to name the original transaction. Every
	''' posting call replaces it with the trnId in the reply.
	''' </summary>
	Public Property TransactionID() As String
		Get
			Return mstr_TransactionID
		End Get
		Set(ByVal Value As String)
			mstr_TransactionID = Value
		End Set
	End Property

	Public ReadOnly Property AuthorizationCode() As String
		Get
			Return mstr_AuthorizationCode
		End Get
	End Property

	Public Property CreditCardCVD() As String
		Get
			Return mstr_CCCvd
		End Get
		Set(ByVal Value As String)
			mstr_CCCvd = Value
		End Set
	End Property

	Public Property CreditCardExpirationYear() As String
		Get
			Return mstr_CCExpYear
		End Get
		Set(ByVal Value As String)
			mstr_CCExpYear = Value
		End Set
	End Property

	Public Property CreditCardExpirationMonth() As Integer
		Get
			Return mint_CCExpMonth
		End Get
		Set(ByVal Value As Integer)
			mint_CCExpMonth = Value
		End Set
	End Property

	Public Property CreditCardNumber() As String
		Get
			Return mstr_CCNumber
		End Get
		Set(ByVal Value As String)
			mstr_CCNumber = Value
		End Set
	End Property

	''' <summary>
	''' Purchase and subscription calls round it to two decimals, while void and refund send it
	''' unrounded.
	''' </summary>
	Public Property Amount() As Double
		Get
			Return mdbl_Amount
		End Get
		Set(ByVal Value As Double)
			mdbl_Amount = Value
		End Set
	End Property

	Public Property MerchantID_US() As String
		Get
			Return mstr_MerchID_US
		End Get
		Set(ByVal Value As String)
			mstr_MerchID_US = Value
		End Set
	End Property

	''' <summary>
	''' Also preferred over MerchantID_US by GetArbTransactions whenever it is non-empty.
	''' </summary>
	Public Property MerchantID_CAN() As String
		Get
			Return mstr_MerchID_CAN
		End Get
		Set(ByVal Value As String)
			mstr_MerchID_CAN = Value
		End Set
	End Property

	''' <summary>
	''' Read only by GetArbTransactions, for the SDK reporting gateway.
	''' </summary>
	Public Property ReportingApiKey() As String
		Get
			Return mstr_ReportingApiKey
		End Get
		Set(ByVal Value As String)
			mstr_ReportingApiKey = Value
		End Set
	End Property

	Public Property OrderNumber() As String
		Get
			Return mstr_OrderNumber
		End Get
		Set(ByVal Value As String)
			mstr_OrderNumber = Value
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
			Return mdte_StartDate
		End Get
		Set(ByVal Value As Date)
			mdte_StartDate = Value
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

	''' <summary>
	''' Written by CreateARBSubscription from rbAccountId and read by CancelARBSubscription.
	''' </summary>
	Public Property SubscriptionID() As String
		Get
			Return mstr_SubscriptionID
		End Get
		Set(ByVal Value As String)
			mstr_SubscriptionID = Value
		End Set
	End Property

	''' <summary>
	''' Needs more than four characters: a 16-digit number gives its last four, while a number of
	''' exactly four characters, or Nothing, gives "".
	''' </summary>
	Public ReadOnly Property CreditCardLast4() As String
		Get
			Dim return_value As String = String.Empty
			If Not mstr_CCNumber Is Nothing AndAlso mstr_CCNumber.Length > 4 Then
				return_value = mstr_CCNumber.Substring(mstr_CCNumber.Length - 4)
			End If

			Return return_value
		End Get
	End Property

	Public Enum PaymentTypeEnum
		CreditCard
		BankAccount
	End Enum

	Public Property PaymentType() As PaymentTypeEnum
		Get
			Return mobj_PaymentType
		End Get
		Set(ByVal Value As PaymentTypeEnum)
			mobj_PaymentType = Value
		End Set
	End Property

	Public Enum BillingCycleIntervalUnitsEnum
		Days
		Months
	End Enum

	Public Property BillingCycleIntervalUnits() As BillingCycleIntervalUnitsEnum
		Get
			Return mobj_BillingCycleIntervalUnits
		End Get
		Set(ByVal Value As BillingCycleIntervalUnitsEnum)
			mobj_BillingCycleIntervalUnits = Value
		End Set
	End Property

	''' <summary>
	''' Classifies the stored number by prefix and length, checking four patterns in turn. Their
	''' leading digits differ, so at most one matches. A 16-digit number starting with 4 gives Visa,
	''' 15 digits starting with 37 give American Express, and anything unmatched, including numbers
	''' with spaces or dashes, gives "".
	''' </summary>
	Public ReadOnly Property CreditCardType() As String
		Get
			Dim return_value As String = ""
			'Amex	REQUIRED: BEGINS WITH 34 OR 37. LENGTH MUST BE 15 DIGITS.

			Dim regAmex As New System.Text.RegularExpressions.Regex("^3[47][0-9]{13}$")
			'Visa	REQUIRED: Begins with 4. New cards have 16 digits. Old cards have 13.
			Dim regVisa As New System.Text.RegularExpressions.Regex("^4[0-9]{12}(?:[0-9]{3})?$")

			'MC	REQUIRED: Begins with 51-55. (length must be 16 digits).
			Dim regMasterCard As New System.Text.RegularExpressions.Regex("^5[1-5][0-9]{14}$")

			'Disc	REQUIRED: Begins with 6011 or 65. (length must be 16 digits).
			Dim regDiscover As New System.Text.RegularExpressions.Regex("^6(?:011|5[0-9]{2})[0-9]{12}$")

			If regVisa.IsMatch(Me.mstr_CCNumber) = True Then
				return_value = "Visa"
			End If
			If regMasterCard.IsMatch(Me.mstr_CCNumber) = True Then
				return_value = "Mastercard"
			End If
			If regAmex.IsMatch(Me.mstr_CCNumber) = True Then
				return_value = "American Express"
			End If
			If regDiscover.IsMatch(Me.mstr_CCNumber) = True Then
				return_value = "Discover"
			End If

			Return return_value
		End Get
	End Property

	Public Property ProfileName() As String
		Get
			Return mstr_ProfileName
		End Get
		Set(ByVal Value As String)
			mstr_ProfileName = Value
		End Set
	End Property

#End Region

#Region " Private methods "

	Public Enum DesiredTestResponse
		Approved
		Declined
	End Enum

	Public Enum CardType
		Visa
		MasterCard
		AmericanExpress
		Discover
	End Enum

	''' <summary>
	''' Picks one of the fixed test numbers by card type and desired result. The calls in this class
	''' only request the approved Visa and MasterCard numbers. The ByRef arguments are only read.
	''' </summary>
	Private Function GetTestCardCardNumber(ByRef desiredResponse As DesiredTestResponse, ByRef targetCardType As CardType) As String
		Dim return_value As String = String.Empty
		If targetCardType = CardType.Visa Then
			If desiredResponse = DesiredTestResponse.Approved Then
				return_value = const_CCVisaApproved
			End If
			If desiredResponse = DesiredTestResponse.Declined Then
				return_value = const_CCVisaDeclined
			End If
		ElseIf targetCardType = CardType.MasterCard Then
			If desiredResponse = DesiredTestResponse.Approved Then
				return_value = const_CCMasterCardApproved
			End If
			If desiredResponse = DesiredTestResponse.Declined Then
				return_value = const_CCMasterCardDeclined
			End If
		ElseIf targetCardType = CardType.AmericanExpress Then
			If desiredResponse = DesiredTestResponse.Approved Then
				return_value = const_CCAmexApproved
			End If
			If desiredResponse = DesiredTestResponse.Declined Then
				return_value = const_CCAmexDeclined
			End If
		ElseIf targetCardType = CardType.Discover Then
			If desiredResponse = DesiredTestResponse.Approved Then
				return_value = const_CCDiscoverApproved
			End If
			If desiredResponse = DesiredTestResponse.Declined Then
				return_value = const_CCDiscoverDeclined
			End If
		End If

		Return return_value
	End Function

	''' <summary>
	''' Cleans gateway message text. Encoded line breaks become ". ", plus signs and encoded slashes
	''' become spaces, and a few encoded tags and encoded periods are dropped. Any remaining
	''' &lt;...&gt; markup is then removed lazily and the ends trimmed, so
	''' "Approved+by+bank%3Cbr%3E" becomes "Approved by bank.".
	''' </summary>
	Private Function StripCodes(ByRef text As String) As String
           Return Regex.Replace(text.Replace("%3Cbr%3E", ". ").Replace("+", " ").Replace("%2F", " ").Replace("%3Clr%3E", String.Empty).Replace("%3CLI%3E", String.Empty).Replace("%2E", String.Empty), "<.*?>", "").Trim()

       End Function

       ''' <summary>
       ''' Lowercases the input and checks the lists in the order US, USM, CA, with a later match
       ''' winning; no match still gives "US". So "qc" gives CA, "Guam" gives USM and "Texas" gives
       ''' US. The text is not trimmed, so " ontario" with a leading space falls back to US.
       ''' </summary>
       Public Function GetCountryCodeFromState(state As String) As String
           state = state.ToLower()
           Dim return_value As String = "US"
           If mlst_StateCodes_US.Contains(state) Then
               return_value = "US"
           End If
           If mlst_StateCodes_USM.Contains(state) Then
               return_value = "USM"
           End If
           If mlst_StateCodes_CA.Contains(state) Then
               return_value = "CA"
           End If
           Return return_value
       End Function

#End Region


	'DECLARE CONSTANTS FOR TEST CREDIT CARD NUMBERS
       Private Const const_CCVisaApproved As String = "4030000010001234"
       Private Const const_CCVisaDeclined As String = "4003050500040005"
       Private Const const_CCMasterCardApproved As String = "5100000010001004"
       Private Const const_CCMasterCardDeclined As String = "5100000020002000"
       Private Const const_CCAmexApproved As String = "371100001000131"
       Private Const const_CCAmexDeclined As String = "342400001000180"
       Private Const const_CCDiscoverApproved As String = "6011500080009080"
       Private Const const_CCDiscoverDeclined As String = "6011000900901111"

       ''' <summary>
       ''' Pipe-delimited lists that BuildStateLookups splits. Abbreviations and full names are kept
       ''' in separate constants but end up in the same lookup list.
       ''' </summary>
       Private Const const_US_Abrv As String = "AL|AK|AZ|AR|CA|CO|CT|DE|DC|FM|FL|GA|HI|ID|IL|IN|IA|KS|KY|LA|ME|MH|MD|MA|MI|MN|MS|MO|MT|NE|NV|NH|NJ|NM|NY|NC|ND|OH|OK|OR|PW|PA|RI|SC|SD|TN|TX|UT|VT|VA|WA|WV|WI|WY"
       Private Const const_US_Full As String = "Alabama|Alaska|Arizona|Arkansas|California|Colorado|Connecticut|Delaware|Florida|Georgia|Hawaii|Idaho|Illinois|Indiana|Iowa|Kansas|Kentucky|Louisiana|Maine|Maryland|Massachusetts|Michigan|Minnesota|Mississippi|Missouri|Montana|Nebraska|Nevada|New Hampshire|New Jersey|New Mexico|New York|North Carolina|North Dakota|Ohio|Oklahoma|Oregon|Pennsylvania|Rhode Island|South Carolina|South Dakota|Tennessee|Texas|Utah|Vermont|Virginia|Washington|West Virginia|Wisconsin|Wyoming"
       Private Const const_USM_Abrv As String = "AS|GU|MP|PR|VI|UM"
       Private Const const_USM_Full As String = "American Samoa|Guam|Northern Mariana Islands|Puerto Rico|Virgin Islands|Outlying Islands"

       ''' <summary>
       ''' Both YT and YK are listed, so either abbreviation maps to CA.
       ''' </summary>
       Private Const const_CA_Abrv As String = "AB|BC|MB|NB|NL|NS|NT|NU|ON|PE|QC|SK|YT|YK"
       Private Const const_CA_Full As String = "Alberta|British Columbia|Manitoba|New Brunswick|Newfoundland|Nova Scotia|Northwest Territories|Nunavut|Ontario|Prince Edward Island|Quebec|Saskatchewan|Yukon"

#Region " Class-level variables "

	Private mobj_CurrencyType As BeanstreamCurrencyType
	Private mbol_Testmode As Boolean = False
	''' <summary>
	''' Both posting URLs come from application settings; the cancel call uses the billing-change
	''' URL on the next line.
	''' </summary>
	Private mstr_APIServiceURL As String = My.Settings.Beanstream_APIServiceURL
	Private mstr_BillingChangeAPIServiceURL = My.Settings.Beanstream_BillingChangeAPIServiceURL
	Private mstr_ReportingApi As String = "https://www.beanstream.com/api/v1/reports"
	''' <summary>
	''' Sent as serviceVersion by AuthorizePayment only.
	''' </summary>
	Private mstr_ServiceVersion = "1.3"

	' BEANSTREAM CREDENTIALS AND SETTINGS
	Private mstr_BSUser As String = ""
	Private mstr_BSPassword As String = ""
	Private mstr_BSAPIKey As String = ""

	Private mstr_ProcessingResult As String = ""
	Private mstr_TransactionID As String = ""
	Private mstr_AuthorizationCode As String = ""

	' MERCHANT LOCATION SPECIFIC ID FOR USING BEANSTREAM FOR ALL PAYMENT PROCESSING 
	Private mstr_MerchID_CAN As String = ""
	Private mstr_MerchID_US As String = ""
	Private mstr_ReportingApiKey As String = ""

	Private mstr_FirstName As String = ""
	Private mstr_LastName As String = ""
	Private mstr_Address1 As String = ""
	Private mstr_Address2 As String = ""
	Private mstr_City As String = ""
	Private mstr_State As String = ""
	Private mstr_Zip As String = ""
	Private mstr_Country As String = ""
	Private mstr_PhoneNumber As String = ""
	Private mstr_Email As String = ""
	Private mstr_Company As String = ""
	Private mstr_ProfileName As String = ""
	Private mstr_CCNumber As String = ""
	Private mint_CCExpMonth As Integer = 0
       Private mstr_CCExpYear As String = ""
	Private mstr_CCCvd As String = ""
       Private mstr_NameOnCard As String = ""
       Private mdbl_Amount As Double = 0

	' ARB SPECIFIC PROPERTIES
	Private mstr_OrderNumber As String = ""
	Private mint_BillingCycle As Integer = 12
	Private mint_BillingCycleOccurrences As Integer = 0
	Private mdte_StartDate As Date 'Needs to be a future date, so the next day could be supplied.
	Private mstr_SubscriptionID As String = ""
	Private mobj_PaymentType As PaymentTypeEnum
	Private mobj_BillingCycleIntervalUnits As BillingCycleIntervalUnitsEnum
	Private mstr_ARBPasscode As String = ""
	''' <summary>
	''' The 1/1/1900 value means no expiry; CreateARBSubscription compares against the same date.
	''' </summary>
	Private mdte_ARBExpireDate As Date = Convert.ToDateTime("1/1/1900")
       ''' <summary>
       ''' Filled once by BuildStateLookups and read only by GetCountryCodeFromState.
       ''' </summary>
       Private mlst_StateCodes_US As New List(Of String)
       Private mlst_StateCodes_USM As New List(Of String)
       Private mlst_StateCodes_CA As New List(Of String)

#End Region


End Class
