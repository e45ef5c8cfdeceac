' Charges and refunds credit cards through one of several payment gateways chosen by a row in the
' CCGateways table, and records each charge as a transaction row. A caller fills the cardholder,
' card and amount properties and calls ProcessCreditCardPayment. That method resolves the gateway
' ID, copies the gateway's credentials into this object's fields, dispatches to the matching
' Process method and stores the outcome through IG_CCTransaction. Each gateway method writes
' ProcessingResult, TransactionID and AuthorizationCode on the same instance, and the PayPal and
' Authorize.Net refund and void methods read them back without querying CCGateways, so their
' credential and transaction ID properties must already hold values. Helper functions turn a name
' on the card and a valid-through string into the name and expiry properties.
Imports System.Data.SqlClient
Imports System.Data
Imports paypal_base
Imports WC_Comm
Imports System.Web
Imports System.Net
Imports VelvoLin


Public Class IG_CreditCardProcessing


    ''' <summary>
    ''' Text of the latest gateway outcome or exception message; every Process method overwrites it,
    ''' and ProcessCreditCardPayment copies it into the stored transaction's Result.
    ''' </summary>
    Private mstr_ProcessingResult As String = ""
    Private mstr_ProcessingMessage As String = ""
    ''' <summary>
    ''' Set True only by the Manual branch of ProcessCreditCardPayment and never set back to False
    ''' by this class.
    ''' </summary>
    Private mbol_ProcessedManually As Boolean = False
    ''' <summary>
    ''' Set by ProcessCreditCardPayment from the gateway method's return value; the individual
    ''' Process methods do not touch it.
    ''' </summary>
    Private mbol_ProcessedSuccessfully As Boolean = False
    Private mdbl_Amount As Double = 0
    Private mstr_CardNumber As String = ""
    Private mstr_TypeOfCard As String = ""
    Private mstr_FirstName As String = ""
    Private mstr_LastName As String = ""
    Private mstr_Address1 As String = ""
    Private mstr_Address2 As String = ""
    Private mstr_City As String = ""
    Private mstr_State As String = ""
    Private mstr_Zip As String = ""
    Private mstr_Country As String = ""
    Private mint_MonthExpires As Integer = 0
    Private mint_YearExpires As Integer = 0
    Private mstr_SecurityCode As String = ""
    Private mstr_RevenueDesc As String = ""
    Private mstr_RevenueItem As String = ""
    Private mint_EventID As Integer = 0
    Private mstr_EventName As String = ""
    Private mstr_ChangedBy As String = ""
    Private mstr_Email As String = ""
    ''' <summary>
    ''' Filled from the gateway after a charge; the refund and void methods send it as the original
    ''' transaction and then replace it with the ID the gateway returns.
    ''' </summary>
    Private mstr_TransactionID As String = ""
    Private mstr_AuthorizationCode As String = ""
    Private mstr_PayPointApplicationID As String = ""
    Private mstr_PayPointSecurityKey As String = ""
    Private mstr_BeanstreamUsername As String = ""
    Private mstr_BeanstreamPassword As String = ""
    Private mstr_BeanstreamCAMerchID As String = ""
    Private mstr_BeanstreamUSMerchID As String = ""
    Private mstr_AuthNetUsername As String = ""
    Private mstr_AuthNetPassword As String = ""
    Private mstr_AuthNetTransactionKey As String = ""
    Private mstr_TPNVendorCode As String = ""
    Private mstr_TPNEncryptionKey As String = ""
    Private mstr_TPNPassword As String = ""
    ''' <summary>
    ''' Sent to TPN as text, so the default of 0 goes out as "0".
    ''' </summary>
    Private mint_TPNOrderID As Integer = 0
    Private mstr_PayPalUsername As String = ""
    Private mstr_PayPalIPAddress As String = ""
    ''' <summary>
    ''' ID of the transaction row written by ProcessCreditCardPayment; the PayPoint and CardConnect
    ''' refunds load the original transaction by this ID.
    ''' </summary>
    Private mint_CCTransactionID As Integer = 0
    Private mstr_CreditCardNumberKey As String = ""
    ''' <summary>
    ''' The constructor fills this with the default gateway, and a value of 0 triggers one more
    ''' default lookup in ProcessCreditCardPayment.
    ''' </summary>
    Private mint_CCGatewayID As Integer = 0
    Private mint_RefundRequired As Integer = 0
    Private mstr_RefundReason As String = ""
    Private mstr_PaymentTransactionID As String = ""
    Private mstr_PurchaseDescr As String = ""
    Private mint_EventSignUpID As Integer = 0
    Private mint_WebInputResponseID As Integer = 0
    Private mstr_CardConnectReferenceNumber
    Private mobj_CCRefundType As CCRefundTypeEnum
    Private mint_ProfileID As Integer = 0

    ''' <summary>
    ''' Values match the GatewayTypeID numbers in CCGateways as mapped by GetCCGatewayType, where
    ''' Manual also absorbs any unknown type number.
    ''' </summary>
    Public Enum CCGateWayType
        AuthroizeNet = 1
        TPN = 2
        PayPal = 3
        Manual = 0
        Beanstream = 4
        PayPoint = 5
    End Enum

    Public Enum CCRefundTypeEnum
        FullRefund = 0
        PartialRefund = 1
    End Enum
    Public Property ProfileID As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(value As Integer)
            mint_ProfileID = value
        End Set
    End Property

    Public Property Amount() As Double
        Get
            Return mdbl_Amount
        End Get
        Set(ByVal Value As Double)
            mdbl_Amount = Value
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
    Public Property SecurityCode() As String
        Get
            Return mstr_SecurityCode
        End Get
        Set(ByVal Value As String)
            mstr_SecurityCode = Value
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
    Public Property Country() As String
        Get
            Return mstr_Country
        End Get
        Set(ByVal Value As String)
            mstr_Country = Value
        End Set
    End Property
    Public Property RevenueDesc() As String
        Get
            Return mstr_RevenueDesc
        End Get
        Set(ByVal Value As String)
            mstr_RevenueDesc = Value
        End Set
    End Property
    Public Property RevenueItem() As String
        Get
            Return mstr_RevenueItem
        End Get
        Set(ByVal Value As String)
            mstr_RevenueItem = Value
        End Set
    End Property
    Public Property EventID() As Integer
        Get
            Return mint_EventID
        End Get
        Set(ByVal Value As Integer)
            mint_EventID = Value
        End Set
    End Property
    Public Property EventName() As String
        Get
            Return mstr_EventName
        End Get
        Set(ByVal Value As String)
            mstr_EventName = Value
        End Set
    End Property
    Public Property ChangedBy() As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(ByVal Value As String)
            mstr_ChangedBy = Value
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
    Public Property CCTransactionID() As Integer
        Get
            Return mint_CCTransactionID
        End Get
        Set(ByVal Value As Integer)
            mint_CCTransactionID = Value
        End Set
    End Property
    Public Property CreditCardNumberKey() As String
        Get
            Return mstr_CreditCardNumberKey
        End Get
        Set(ByVal Value As String)
            mstr_CreditCardNumberKey = Value
        End Set
    End Property
    Public Property CCGatewayID() As Integer
        Get
            Return mint_CCGatewayID
        End Get
        Set(ByVal Value As Integer)
            mint_CCGatewayID = Value
        End Set
    End Property

    Public Property TransactionID() As String
        Get
            Return mstr_TransactionID
        End Get
        Set(ByVal Value As String)
            mstr_TransactionID = Value
        End Set
    End Property

    Public Property AuthorizationCode() As String
        Get
            Return mstr_AuthorizationCode
        End Get
        Set(ByVal Value As String)
            mstr_AuthorizationCode = Value
        End Set
    End Property

    Public Property AuthNetUsername() As String
        Get
            Return mstr_AuthNetUsername
        End Get
        Set(ByVal Value As String)
            mstr_AuthNetUsername = Value
        End Set
    End Property

    Public Property AuthNetPassword() As String
        Get
            Return mstr_AuthNetPassword
        End Get
        Set(ByVal Value As String)
            mstr_AuthNetPassword = Value
        End Set
    End Property

    Public Property AuthNetTransactionKey() As String
        Get
            Return mstr_AuthNetTransactionKey
        End Get
        Set(ByVal Value As String)
            mstr_AuthNetTransactionKey = Value
        End Set
    End Property

    Public Property TPNVendorCode() As String
        Get
            Return mstr_TPNVendorCode
        End Get
        Set(ByVal Value As String)
            mstr_TPNVendorCode = Value
        End Set
    End Property

    Public Property TPNEncryptionKey() As String
        Get
            Return mstr_TPNEncryptionKey
        End Get
        Set(ByVal Value As String)
            mstr_TPNEncryptionKey = Value
        End Set
    End Property

    Public Property TPNPassword() As String
        Get
            Return mstr_TPNPassword
        End Get
        Set(ByVal Value As String)
            mstr_TPNPassword = Value
        End Set
    End Property

    Public Property TPNOrderID() As Integer
        Get
            Return mint_TPNOrderID
        End Get
        Set(ByVal Value As Integer)
            mint_TPNOrderID = Value
        End Set
    End Property

    Public Property PayPalUsername() As String
        Get
            Return mstr_PayPalUsername
        End Get
        Set(ByVal Value As String)
            mstr_PayPalUsername = Value
        End Set
    End Property

    Public Property PayPalIPAddress() As String
        Get
            Return mstr_PayPalIPAddress
        End Get
        Set(ByVal Value As String)
            mstr_PayPalIPAddress = Value
        End Set
    End Property

    Public Property BeanstreamUSMerchID() As String
        Get
            Return mstr_BeanstreamUSMerchID
        End Get
        Set(value As String)
            mstr_BeanstreamUSMerchID = value
        End Set
    End Property

    Public Property BeanstreamCAMerchID() As String
        Get
            Return mstr_BeanstreamCAMerchID
        End Get
        Set(value As String)
            mstr_BeanstreamCAMerchID = value
        End Set
    End Property

    Public Property BeanstreamUsername() As String
        Get
            Return mstr_BeanstreamUsername
        End Get
        Set(value As String)
            mstr_BeanstreamUsername = value
        End Set
    End Property

    Public Property BeanstreamPassword() As String
        Get
            Return mstr_BeanstreamPassword
        End Get
        Set(value As String)
            mstr_BeanstreamPassword = value
        End Set
    End Property

    Public Property PayPointApplicationID() As String
        Get
            Return mstr_PayPointApplicationID
        End Get
        Set(value As String)
            mstr_PayPointApplicationID = value
        End Set
    End Property

    Public Property PayPointSecurityKey() As String
        Get
            Return mstr_PayPointSecurityKey
        End Get
        Set(value As String)
            mstr_PayPointSecurityKey = value
        End Set
    End Property

    Public Property RefundRequired() As Integer
        Get
            Return mint_RefundRequired
        End Get
        Set(value As Integer)
            mint_RefundRequired = value
        End Set
    End Property

    Public Property RefundReason() As String
        Get
            Return mstr_RefundReason
        End Get
        Set(value As String)
            mstr_RefundReason = value
        End Set
    End Property

    Public Property PaymentTransactionID() As String
        Get
            Return mstr_PaymentTransactionID
        End Get
        Set(value As String)
            mstr_PaymentTransactionID = value
        End Set
    End Property

    Public Property PurchaseDescr() As String
        Get
            Return mstr_PurchaseDescr
        End Get
        Set(value As String)
            mstr_PurchaseDescr = value
        End Set
    End Property

    Public Property EventSignUpID() As Integer
        Get
            Return mint_EventSignUpID
        End Get
        Set(value As Integer)
            mint_EventSignUpID = value
        End Set
    End Property

    Public Property WebInputResponseID() As Integer
        Get
            Return mint_WebInputResponseID
        End Get
        Set(value As Integer)
            mint_WebInputResponseID = value
        End Set
    End Property
    Public ReadOnly Property ProcessingResult() As String
        Get
            Return mstr_ProcessingResult
        End Get
    End Property
    Public ReadOnly Property ProcessingMessage() As String
        Get
            Return mstr_ProcessingMessage
        End Get
    End Property
    ''' <summary>
    ''' True only after a charge that ran through the Manual branch of ProcessCreditCardPayment.
    ''' </summary>
    Public ReadOnly Property ProcessedManually() As Boolean
        Get
            Return mbol_ProcessedManually
        End Get
    End Property
    Public ReadOnly Property ProcessedSuccessfully() As Boolean
        Get
            Return mbol_ProcessedSuccessfully
        End Get
    End Property
    Public Property CreditCardRefundMode As CCRefundTypeEnum
        Get
            Return mobj_CCRefundType
        End Get
        Set(ByVal value As CCRefundTypeEnum)
            mobj_CCRefundType = value
        End Set
    End Property

	Public Property CardConnectReferenceNumber() As String
		Get
			Return mstr_CardConnectReferenceNumber
		End Get
		Set(value As String)
			mstr_CardConnectReferenceNumber = value
		End Set
	End Property

	''' <summary>
	''' Changes the culture of the calling thread, not just this object, so every later number and
	''' date conversion on that thread uses US formats after the instance is gone. It also reads the
	''' default gateway, so constructing an instance needs database access, and a query failure is
	''' rethrown to the caller.
	''' </summary>
	Public Sub New()

		Try
#Region "Force Culture to US to ensureproper conversion of currency"
			'Handles currency conversion as currency is verified based on the operating system's current culture when it should always be US
			System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
#End Region

			Me.CCGatewayID = Me.GetDefaultCCGatewayID

		Catch ex As Exception

			Throw ex

		End Try

	End Sub

	''' <summary>
	''' Looks up GatewayTypeID for the given gateway row and maps it to the enum. Both 0 and any
	''' number outside 1 to 5 give Manual, so a type number added to the table without a matching
	''' Case would be charged through the manual path.
	''' </summary>
	Public Function GetCCGatewayType(ByVal CCGatewayID As Integer) As CCGateWayType

		Try
			Dim int_GatewayTypeID As Integer = 0
			Dim obj_IGdata As New IG_Data("")
			Dim str_sql As String = "Select GatewayTypeID From CCGateways Where CCGatewayID = " & CCGatewayID.ToString
			int_GatewayTypeID = obj_IGdata.ExecuteScalarCommand(str_sql, IG_Data.ExpectedType.NumberType, Nothing, Nothing)

			Select Case int_GatewayTypeID
				Case 0
					Return CCGateWayType.Manual
				Case 1
					Return CCGateWayType.AuthroizeNet
				Case 2
					Return CCGateWayType.TPN
				Case 3
					Return CCGateWayType.PayPal
				Case 4
					Return CCGateWayType.Beanstream
				Case 5
					Return CCGateWayType.PayPoint
				Case Else
					Return CCGateWayType.Manual
			End Select

		Catch ex As Exception
			Throw ex
		End Try

	End Function

	''' <summary>
	''' Chooses one gateway row when none is set. Because SQL Server sorts NULLs lowest, the
	''' descending order puts rows that have an Authorize.Net login first, then ranks by PayPal
	''' username and then by TPN password. For example, a row with only a PayPal username comes
	''' after any row with an Authorize.Net login.
	''' </summary>
	Public Function GetDefaultCCGatewayID() As Integer
		Dim int_CCGatewayID As Integer = 0
		Try
			Dim obj_IGdata As IG_Data = New IG_Data("")
			Dim Str_Sql As String = "Select Top 1 CCGatewayID From CCGateways Order By AuthNet_APILogin Desc, PayPal_UserName Desc, TPN_Password Desc"
			int_CCGatewayID = obj_IGdata.ExecuteScalarCommand(Str_Sql, IG_Data.ExpectedType.NumberType, Nothing, Nothing)
			obj_IGdata.Dispose()
		Catch ex As Exception
			Throw ex
		End Try
		Return int_CCGatewayID

	End Function

	''' <summary>
	''' Runs the full charge: it validates the gateway, loads credentials, dispatches by gateway
	''' type, sets the success flags and writes a transaction row. Exceptions are not passed to the
	''' caller; the caller gets False or the gateway's result, with any error text in
	''' ProcessingResult.
	''' </summary>
	Public Function ProcessCreditCardPayment() As Boolean

		Dim bol_Status As Boolean = False

		Try

			' A zero ID, whether left by the constructor's lookup or set by the caller, gets one
			' more default lookup; if that still yields 0 the check below throws.
			If Me.CCGatewayID = 0 Then
				Me.CCGatewayID = Me.GetDefaultCCGatewayID
			End If

			Dim obj_IGdata As New IG_Data("")
			Dim str_sql As String = "Select Count(*) From CCGateways Where CCGatewayID = " & Me.CCGatewayID.ToString
			Dim int_Count As Integer = 0

			' Both thrown exceptions land in the Catch at the end, so an unset or unknown gateway
			' reaches the caller as False with the message in ProcessingResult.
			If Me.CCGatewayID = 0 Then
				Throw New Exception("The CCGatewayID must be set.")
			Else
				int_Count = obj_IGdata.ExecuteScalarCommand(str_sql, IG_Data.ExpectedType.NumberType, Nothing, Nothing)
				If int_Count = 0 Then
					Throw New Exception("The CCGatewayID " & Me.CCGatewayID.ToString & " is not a valid credit card gateway ID.")
				End If
			End If

			Dim obj_CCTransaction As New IG_CCTransaction
			Dim str_clientIP As String = ""
			Dim str_ProcessMethod As String = ""
			Dim int_IntSucceeded As Integer = 0
			' The transaction date is captured as text before the gateway call and formatted in
			' the current thread culture, which is en-US when the constructor ran on this thread.
			Dim str_tranDate As String = DateTime.Now.ToString

			' Resolves this machine's own host name and keeps the first address listed. That is
			' the server's address, not the cardholder's, and it is what the transaction row
			' stores and what PayPal is given below.
			Dim myIP As System.Net.IPHostEntry = System.Net.Dns.GetHostByName(System.Net.Dns.GetHostName)
			If Not myIP.AddressList Is Nothing Then
				If myIP.AddressList.Length > 0 Then
					str_clientIP = myIP.AddressList.GetValue(0).ToString
				End If
			End If


			' Reads every credential column of the chosen gateway. If more than one row matched,
			' the values from the last row read would remain.
			str_sql = "Select * From CCGateways Where CCgatewayID = " & Me.CCGatewayID.ToString
			obj_IGdata.OpenDataReader(str_sql)

			While obj_IGdata.DataReader.Read
				' Credentials for every gateway type are copied, not only for the one in use. A
				' NULL column becomes an empty string through DBNull.ToString, and Trim drops
				' padding.
				Me.AuthNetTransactionKey = obj_IGdata.DataReader.Item("AuthNet_APITranKey").ToString.Trim
				Me.AuthNetUsername = obj_IGdata.DataReader.Item("AuthNet_APILogin").ToString.Trim
				Me.AuthNetPassword = obj_IGdata.DataReader.Item("AuthNet_Password").ToString.Trim
				Me.PayPalUsername = obj_IGdata.DataReader.Item("PayPal_Username").ToString.Trim
				' When DNS gave no address, the PayPal_IP column value becomes the address that is
				' logged and PayPalIPAddress is left as it was; otherwise the DNS address is also
				' handed to PayPal.
				If str_clientIP.Trim = "" Then
					Me.PayPalUsername = obj_IGdata.DataReader.Item("PayPal_IP").ToString.Trim
					str_clientIP = Me.PayPalUsername
				Else
					Me.PayPalIPAddress = str_clientIP
				End If
				Me.TPNVendorCode = obj_IGdata.DataReader.Item("TPN_VendorCode").ToString.Trim
				Me.TPNEncryptionKey = obj_IGdata.DataReader.Item("TPN_EncryptKey").ToString.Trim
				Me.TPNPassword = obj_IGdata.DataReader.Item("TPN_Password").ToString.Trim
				Me.BeanstreamCAMerchID = obj_IGdata.DataReader.Item("Beanstream_CAMerchantID").ToString.Trim
				Me.BeanstreamUSMerchID = obj_IGdata.DataReader.Item("Beanstream_USMerchantID").ToString.Trim
				Me.BeanstreamPassword = obj_IGdata.DataReader.Item("Beanstream_Password").ToString.Trim
				Me.BeanstreamUsername = obj_IGdata.DataReader.Item("Beanstream_Username").ToString.Trim
				Me.PayPointApplicationID = obj_IGdata.DataReader.Item("PayPoint_ApplicationID").ToString.Trim
				Me.PayPointSecurityKey = obj_IGdata.DataReader.Item("PayPoint_SecurityKey").ToString.Trim

			End While

			' The reader and data object are released before the gateway call, so no connection
			' stays open across the network round trip.
			obj_IGdata.CloseDataReader()
			obj_IGdata.Dispose()

			' GetCCGatewayType queries the table again for the type number, and each branch sets
			' the label stored as ProcessMethod.
			Select Case GetCCGatewayType(Me.CCGatewayID)

				Case CCGateWayType.AuthroizeNet
					str_ProcessMethod = "Authorize.Net"
					bol_Status = ProcessAuthNetCreditCard()
				Case CCGateWayType.PayPal
					str_ProcessMethod = "PayPal"
					bol_Status = ProcessPayPalCreditCard()
				Case CCGateWayType.TPN
					str_ProcessMethod = "TPN"
					bol_Status = ProcessTPNCreditCard()
				Case CCGateWayType.Beanstream
					str_ProcessMethod = "Beanstream"
					bol_Status = ProcessBeanstreamCreditCard()
				Case CCGateWayType.PayPoint
					str_ProcessMethod = "PayPoint"
					' For PayPoint this calls ProcessPayPointCreditCardRefund, which works from
					' the transaction named by CCTransactionID rather than from the card fields.
					bol_Status = ProcessPayPointCreditCardRefund()
				Case CCGateWayType.Manual
					str_ProcessMethod = "Manual"
					bol_Status = ProcessManualCreditCard()
					mbol_ProcessedManually = True
				Case Else

			End Select

			' The success flag and the 1 or 0 stored with the transaction come only from the
			' gateway method's return value.
			If bol_Status = True Then
				int_IntSucceeded = 1
				mbol_ProcessedSuccessfully = True
			Else
				int_IntSucceeded = 0
				mbol_ProcessedSuccessfully = False
			End If

			' A row is written for failed attempts as well as successful ones. Only the last four
			' card characters are kept, so "4111111111111111" gives "1111", and a number shorter
			' than four characters is stored whole.
			obj_CCTransaction.Amount = Me.Amount
			obj_CCTransaction.CardNumLast4Digits = Microsoft.VisualBasic.Right(Me.CardNumber, 4)
			obj_CCTransaction.CardType = Me.TypeOfCard
			obj_CCTransaction.CCGatewayID = Me.CCGatewayID
			obj_CCTransaction.IPAddress = str_clientIP
			' The user recorded as processing the charge is the application instance's current
			' user name, not ChangedBy.
			obj_CCTransaction.ProcessedBy = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
			obj_CCTransaction.ProcessMethod = str_ProcessMethod
			obj_CCTransaction.Result = Me.ProcessingResult
			obj_CCTransaction.Succeeded = int_IntSucceeded
			obj_CCTransaction.TranDate = str_tranDate
			obj_CCTransaction.AuthorizationCode = mstr_AuthorizationCode
			obj_CCTransaction.TransactionID = mstr_TransactionID
			obj_CCTransaction.PurchaseDescr = mstr_PurchaseDescr
			obj_CCTransaction.EventSignUpID = mint_EventSignUpID
			obj_CCTransaction.RefundReason = mstr_RefundReason
			obj_CCTransaction.RefundRequired = mint_RefundRequired
			obj_CCTransaction.PaymentTransactionID = mstr_PaymentTransactionID
			obj_CCTransaction.WebInputResponseID = mint_WebInputResponseID
			' CCTransactionID and CreditCardNumberKey are set only after the insert returns: ID 42
			' gives the key "ccid_42". If the insert throws, both keep their earlier values.
			obj_CCTransaction.InsertCC_Transaction(Nothing, Nothing)
			Me.CCTransactionID = obj_CCTransaction.ID
			Me.CreditCardNumberKey = "ccid_" & Me.CCTransactionID.ToString

		Catch ex As Exception
			' Every failure in this method ends here, including validation, database and insert
			' errors. bol_Status keeps whatever the gateway returned, so a charge that went
			' through can still return True while ProcessingResult holds the insert's error text.
			mstr_ProcessingResult = ex.Message
		End Try

		Return bol_Status

	End Function

	''' <summary>
	''' Loads the stored transaction by CCTransactionID and takes the PayPoint credentials from that
	''' transaction's own gateway row rather than from this object's properties. It then cancels the
	''' full stored amount, passing False as the third argument. Errors surface only as text in
	''' ProcessingResult.
	''' </summary>
	Public Function ProcessPayPointCreditCardRefund() As Boolean

		Dim bol_Status As Boolean = False

		Try

			Dim BelbenixPayPoint As New Belbenix_PayPoint.WC_PayPoint
			Dim belbenixCCTransaction As New WelviNo.WC_CreditCardTransaction
			Dim BelbenixCCTransactionManager As New BelreNo.WC_CreditCardTransactionManager
			Dim BelbenixCCGatewaysManager As New BelreNo.WC_CCGatewaysManager
			Dim BelbenixCCGateway As New WelviNo.WC_CCGateways


			belbenixCCTransaction = BelbenixCCTransactionManager.GetCC_Transaction(Me.CCTransactionID)
			BelbenixCCGateway = BelbenixCCGatewaysManager.GetCCGatewayByCCGatewayID(belbenixCCTransaction.CCGatewayID)
			BelbenixPayPoint.ApplicationID = BelbenixCCGateway.PayPoint_ApplicationID
			BelbenixPayPoint.SecurityKey = BelbenixCCGateway.PayPoint_SecurityKey
			BelbenixPayPoint.CancelPayment(belbenixCCTransaction, belbenixCCTransaction.Amount, False)

		Catch ex As Exception
			Me.mstr_ProcessingResult = ex.Message
		End Try

		Return bol_Status

	End Function

	''' <summary>
	''' Refunds the stored amount of the transaction named by CCTransactionID through CardConnect.
	''' The original charge is identified by CardConnectReferenceNumber, which the caller must set
	''' first. The response text, or "Success.", goes to ProcessingResult.
	''' </summary>
	Public Function ProcessCardConnectCreditCardRefund() As Boolean

		Dim bol_Status As Boolean = False

		Try
			Dim BelbenixCardConnectClient As New SyvaLio.Integration.CardConnect.CardConnectClient
			Dim belbenixCCTransaction As New WelviNo.WC_CreditCardTransaction
			Dim BelbenixCCTransactionManager As New BelreNo.WC_CreditCardTransactionManager
			Dim RefundRequest As New WelviNo.WC_CardConnectRefundRequest
			Dim RefundResponse As WelviNo.WC_CardConnectRefundResponse

			belbenixCCTransaction = BelbenixCCTransactionManager.GetCC_Transaction(Me.CCTransactionID)
			RefundRequest.amount = belbenixCCTransaction.Amount
			RefundRequest.ccgatewayid = belbenixCCTransaction.CCGatewayID
			RefundRequest.retref = Me.CardConnectReferenceNumber
			RefundResponse = BelbenixCardConnectClient.RefundTransaction(RefundRequest)

			If Not RefundResponse.Succeeded Then
				Me.mstr_ProcessingResult = RefundResponse.resptext
			Else
				Me.mstr_ProcessingResult = "Success."
			End If

		Catch ex As Exception
			Me.mstr_ProcessingResult = ex.Message
		End Try

		Return bol_Status

	End Function

	Public Function ProcessBeanstreamCreditCard() As Boolean

		Dim bol_Status As Boolean = False

		Try
			' The email is taken from the Email property first, then from the profile when
			' ProfileID is positive, and finally, below, from the payment-notification address in
			' web settings.
			If Me.mstr_Email = "" And mint_ProfileID > 0 Then
				Dim Profile As New IG_Profile()
				mstr_Email = Profile.GetProfileEmail(mint_ProfileID)
			End If

			Dim bsapi As New WC_Beanstream
			bsapi.BeanstreamUsername = Me.BeanstreamUsername
			bsapi.BeanstreamPassword = Me.BeanstreamPassword
			bsapi.MerchantID_CAN = Me.BeanstreamCAMerchID
			bsapi.MerchantID_US = Me.BeanstreamUSMerchID
			bsapi.FirstName = mstr_FirstName
			bsapi.LastName = mstr_LastName
			bsapi.Address1 = Me.mstr_Address1
			bsapi.Address2 = Me.mstr_Address2
			bsapi.City = Me.mstr_City
			bsapi.State = Me.mstr_State
			bsapi.Zip = Me.mstr_Zip
			bsapi.Country = Me.mstr_Country
			bsapi.OrderNumber = ""
			' The name on the card is rebuilt from the name fields: FirstName "Ann" and LastName
			' "Lee" give "Ann Lee".
			bsapi.NameOnCard = mstr_FirstName & " " & mstr_LastName
			bsapi.CreditCardNumber = Me.mstr_CardNumber
			bsapi.CreditCardExpirationMonth = MonthExpires
			bsapi.CreditCardExpirationYear = YearExpires
			bsapi.CreditCardCVD = Me.mstr_SecurityCode
			bsapi.Amount = Me.mdbl_Amount
			If (mstr_Email = "") Then
				bsapi.Email = GetPaymentNotificationEmailAddress(Me.ProfileID)
			Else
				bsapi.Email = mstr_Email
			End If

			Dim assoInfo As New IG_AssociationInfo
			' Currency follows the association's country setting, not the cardholder's Country.
			' After upper-casing, "ca" or "Canada" gives CAD, "MX" gives MEX, and any other value
			' gives USD.
			Dim CountryCode As String = assoInfo.GetFieldValue("Country").ToUpper

			Select Case CountryCode
				Case "CAN", "CA", "CANADA"
					bsapi.CurrencyType = WC_Beanstream.BeanstreamCurrencyType.CAD
				Case "MEX", "MX", "MEXICO"
					bsapi.CurrencyType = WC_Beanstream.BeanstreamCurrencyType.MEX
				Case Else
					bsapi.CurrencyType = WC_Beanstream.BeanstreamCurrencyType.USD
			End Select

			assoInfo = Nothing

			bol_Status = bsapi.AuthorizePayment

			' The result is stored in the same form the other gateway methods use: the gateway's
			' text, then the method name, then the time stamp, each on its own line.
			mstr_ProcessingResult = bsapi.ProcessingResult & vbNewLine & "Process Method: Beanstream" & vbNewLine & "Date/Time: " & DateTime.Now.ToString
			mstr_TransactionID = bsapi.TransactionID
			mstr_AuthorizationCode = bsapi.AuthorizationCode

		Catch ex As Exception
		End Try

		Return bol_Status

	End Function

	''' <summary>
	''' Returns MO_PaymentNotifyEmail from the first web settings record. Any failure, including an
	''' empty settings list, yields an empty string instead of an exception.
	''' </summary>
	Private Function GetPaymentNotificationEmailAddress(ByRef profileID As Integer) As String
		Dim email As String = String.Empty
		Try
			Dim webSettingsManager As New BelreNo.WC_WebSettingsManager()
			Dim webSettings As New WelviNo.WC_WebSettings()

			webSettings = webSettingsManager.GetWebSettingsList("")(0)
			email = webSettings.MO_PaymentNotifyEmail
		Catch ex As Exception

		End Try
		Return email
	End Function
	''' <summary>
	''' Sends the login, transaction key, card, security code, amount, expiry and billing fields to
	''' IG_AuthNet, with the last name ahead of the first name. ChangedBy and RevenueItem go as the
	''' last two arguments, and AuthNetPassword and Address2 are not passed.
	''' </summary>
	Public Function ProcessAuthNetCreditCard() As Boolean

		Dim bol_Status As Boolean = False

		Try
			Dim obj_AuthNetPayment As New IG_AuthNet

			bol_Status = obj_AuthNetPayment.AuthorizePayment(Me.mstr_AuthNetUsername, Me.mstr_AuthNetTransactionKey, Me.mstr_CardNumber, Me.mstr_SecurityCode, Me.mdbl_Amount, Me.mint_MonthExpires, Me.mint_YearExpires, Me.mstr_LastName, Me.mstr_FirstName, Me.mstr_Address1, Me.mstr_City, Me.mstr_State, Me.mstr_Zip, Me.mstr_Country, Me.mstr_ChangedBy, Me.mstr_RevenueItem)

			mstr_ProcessingResult = obj_AuthNetPayment.ProcessingResult & vbNewLine & "Process Method:  Authorize.NET" & vbNewLine & "Date/Time:  " & DateTime.Now.ToString
			mstr_TransactionID = obj_AuthNetPayment.TransactionID
			mstr_AuthorizationCode = obj_AuthNetPayment.AuthorizationCode

		Catch ex As Exception
			mstr_ProcessingResult = ex.Message
		End Try

		Return bol_Status

	End Function

	''' <summary>
	''' Charges with PaymentActionCodeType.Sale through IG_PayPal, using the PayPal username and IP
	''' address loaded by ProcessCreditCardPayment. The last name goes ahead of the first name, and
	''' the event and revenue fields are passed through.
	''' </summary>
	Public Function ProcessPayPalCreditCard() As Boolean

		Dim bol_Status As Boolean = False

		Try

			Dim obj_PayPal As New IG_PayPal

			obj_PayPal.ClientPayPalUsername = mstr_PayPalUsername
			obj_PayPal.IPAddress = mstr_PayPalIPAddress

			bol_Status = obj_PayPal.DoDirectPayment(mdbl_Amount, mstr_LastName, mstr_FirstName, mstr_Address1, mstr_Address2, mstr_City, mstr_State, mstr_Zip, mstr_TypeOfCard, mstr_CardNumber, mstr_SecurityCode, mint_MonthExpires, mint_YearExpires, com.paypal.soap.api.PaymentActionCodeType.Sale, mstr_RevenueDesc, mstr_RevenueItem, mint_EventID, mstr_EventName, mstr_Country)

			mstr_ProcessingResult = obj_PayPal.ProcessingResult & vbNewLine & "Process Method:  PayPal" & vbNewLine & "Date/Time:  " & DateTime.Now.ToString
			mstr_TransactionID = obj_PayPal.TransactionID
			mstr_AuthorizationCode = obj_PayPal.AuthorizationCode


		Catch ex As Exception
			mstr_ProcessingResult = ex.Message
		End Try

		Return bol_Status

	End Function

	''' <summary>
	''' Builds the MMYY expiry that TPN expects and formats the amount with two decimals. A bad
	''' expiry length throws, and the Catch below turns that into a False result with the message in
	''' ProcessingResult.
	''' </summary>
	Public Function ProcessTPNCreditCard() As Boolean

		Dim bol_Status As Boolean = False

		Try

			Dim obj_TPN As New IG_TPN
			Dim str_ExpiryMonth As String = ""
			Dim str_ExpiryYear As String = ""
			Dim str_ExpirationDate As String = ""

			' A one-digit month is zero-padded, so 5 gives "05" and 11 stays "11". Three or more
			' digits throw.
			Select Case mint_MonthExpires.ToString.Trim.Length
				Case 1
					str_ExpiryMonth = "0" & mint_MonthExpires.ToString.Trim
				Case 2
					str_ExpiryMonth = mint_MonthExpires.ToString.Trim
				Case Else
					Throw New Exception("Month Expires property must be 1 or 2 digits long.")
			End Select

			' A four-digit year keeps its last two digits, so 2027 gives "27"; with month 5 the
			' expiry becomes "0527". Any length other than 2 or 4 throws.
			Select Case mint_YearExpires.ToString.Trim.Length
				Case 2
					str_ExpiryYear = mint_YearExpires.ToString.Trim
				Case 4
					str_ExpiryYear = Microsoft.VisualBasic.Right(mint_YearExpires.ToString.Trim, 2)
				Case Else
					Throw New Exception("Year Expires property must be 2 or 4 digits.")
			End Select

			str_ExpirationDate = str_ExpiryMonth & str_ExpiryYear

			' Format with "0.00" turns 12.5 into "12.50", and the order ID goes as text.
			bol_Status = obj_TPN.ProcessTransaction(mstr_TPNVendorCode, mstr_TPNEncryptionKey, mstr_CardNumber, str_ExpirationDate, Format(mdbl_Amount, "0.00"), mint_TPNOrderID.ToString, mstr_Address1, mstr_Address2, mstr_City, mstr_State, mstr_Zip, mstr_Country)

			mstr_ProcessingResult = obj_TPN.ProcessingResult & vbNewLine & "Process Method:  TPN" & vbNewLine & "Date/Time:  " & DateTime.Now.ToString
			mstr_TransactionID = obj_TPN.TransactionID
			mstr_AuthorizationCode = obj_TPN.AuthorizationCode

		Catch ex As Exception
			mstr_ProcessingResult = ex.Message
		End Try

		Return bol_Status

	End Function

	''' <summary>
	''' Makes no network call and always returns True with a "Payment Processed" result;
	''' ProcessCreditCardPayment then marks the charge as manual.
	''' </summary>
	Public Function ProcessManualCreditCard() As Boolean
		Dim bol_Status As Boolean = False
		Me.mstr_ProcessingResult = "Payment Processed" & vbNewLine & "Process Method:  Manual" & vbNewLine & "Date/Time:  " & DateTime.Now.ToString
		bol_Status = True
		Return bol_Status
	End Function

	''' <summary>
	''' Returns the first space-separated word after titles and suffixes are stripped, in upper
	''' case: "Mr John Smith" gives "JOHN". An empty or blank input gives an empty string, because
	''' Split returns one empty element.
	''' </summary>
	Public Function ConvertNameOnCardToFirstName(ByVal Input As String) As String

		Dim str_first As String = ""

		Try
			Input = Me.StripPrefixAndSuffixFromFullName(Input.Trim)

			Dim strarray As String() = Input.Split(" ".ToCharArray)

			str_first = strarray(0)


		Catch ex As Exception
			Throw ex
		End Try

		Return str_first

	End Function

	''' <summary>
	''' Mid is 1-based while IndexOf is 0-based, so the text taken starts at the first space itself
	''' and Trim removes it. "Mary Ann Lee" gives "ANN LEE", and a single word gives an empty
	''' string.
	''' </summary>
	Public Function ConvertNameOnCardToLastName(ByVal Input As String) As String

		Dim str_last As String = ""

		Try
			Input = Me.StripPrefixAndSuffixFromFullName(Input.Trim)

			If Input.ToUpper.IndexOf(" ") >= 0 Then
				str_last = Mid(Input, Input.ToUpper.IndexOf(" ") + 1).Trim
			Else
				str_last = ""
			End If

		Catch ex As Exception
			Throw ex
		End Try

		Return str_last

	End Function

	''' <summary>
	''' Upper-cases the name and removes common titles only when followed by a space, and suffixes
	''' only when preceded by one, in the listed order, then trims. For example, "Mr John Smith"
	''' gives "JOHN SMITH". The result is always upper case, so the first and last name helpers
	''' return upper-case text.
	''' </summary>
	Public Function StripPrefixAndSuffixFromFullName(ByVal Input As String) As String

		Dim str_result As String = ""

		Try

			Input = Input.ToUpper.Replace("MR ", "")
			Input = Input.ToUpper.Replace("MR. ", "")
			Input = Input.ToUpper.Replace("MRS ", "")
			Input = Input.ToUpper.Replace("MRS. ", "")
			Input = Input.ToUpper.Replace("MISS ", "")
			Input = Input.ToUpper.Replace("MISS. ", "")
			Input = Input.ToUpper.Replace("MS ", "")
			Input = Input.ToUpper.Replace("MS. ", "")
			Input = Input.ToUpper.Replace("DR ", "")
			Input = Input.ToUpper.Replace("DR. ", "")
			Input = Input.ToUpper.Replace(" JR", "")
			Input = Input.ToUpper.Replace(" JR.", "")
			Input = Input.ToUpper.Replace(" SR", "")
			Input = Input.ToUpper.Replace(" SR.", "")
			Input = Input.ToUpper.Replace(" ESQ", "")
			Input = Input.ToUpper.Replace(" ESQ.", "")
			Input = Input.ToUpper.Replace(" ESQUIRE", "")
			Input = Input.ToUpper.Replace(" ESQUIRE.", "")
			Input = Input.ToUpper.Replace(" III", "")
			Input = Input.ToUpper.Replace(" III.", "")
			Input = Input.ToUpper.Replace(" IV.", "")
			Input = Input.ToUpper.Replace(" V.", "")

			Input = Input.Trim

			str_result = Input

		Catch ex As Exception
			Throw ex
		End Try

		Return str_result

	End Function

	''' <summary>
	''' Accepts "MMYY" or "MMYYYY" and always reads the first two characters as the month: "0526"
	''' gives 5 and "122027" gives 12. Other lengths throw, and non-digit text makes CInt throw.
	''' </summary>
	Public Function ConvertValidThroughToExpiresMonth(ByVal Input As String) As Integer

		Dim str_result As String = ""
		Dim int_result As Integer

		Try

			Select Case Input.Length
				Case 4
					str_result = Input.Substring(0, 2)
				Case 6
					str_result = Input.Substring(0, 2)
				Case Else
					Throw New Exception("The valid through property must be 4 or 6 charcters long")
			End Select

			If str_result.Substring(0, 1) = "0" Then
				int_result = CInt(str_result.Substring(1, 1))
			Else
				int_result = CInt(str_result)
			End If

		Catch ex As Exception
			Throw ex
		End Try

		Return int_result

	End Function

	''' <summary>
	''' A four-character value is assumed to be in the 2000s: "0526" gives 2026. A six-character
	''' value takes the four-digit year directly: "052026" gives 2026.
	''' </summary>
	Public Function ConvertValidThroughToExpiresYear(ByVal Input As String) As Integer

		Dim str_result As String = ""
		Dim int_result As Integer

		Try

			Select Case Input.Length
				Case 4
					str_result = "20" & Input.Substring(2, 2)
				Case 6
					str_result = Input.Substring(2, 4)
				Case Else
					Throw New Exception("The valid through property must be 4 or 6 charcters long")
			End Select

			int_result = CInt(str_result)

		Catch ex As Exception
			Throw ex
		End Try

		Return int_result

	End Function

	''' <summary>
	''' Refunds the charge named by TransactionID through IG_PayPal, which needs the PayPal username
	''' and IP already set. Without buyerCountry it sends an empty country and amount 0 whatever
	''' RefundAmount holds; otherwise it passes both. TransactionID is then replaced with the ID
	''' PayPal returns, so a second call on the same instance sends that new ID.
	''' </summary>
	Public Function ProcessPayPalCreditCardRefund(ByVal RefundType As com.paypal.soap.api.RefundPurposeTypeCodeType, Optional ByVal buyerCountry As String = "", Optional ByVal RefundAmount As Double = 0) As Boolean

		Dim bol_Status As Boolean = False

		Try

			Dim obj_PayPal As New IG_PayPal

			obj_PayPal.ClientPayPalUsername = mstr_PayPalUsername
			obj_PayPal.IPAddress = mstr_PayPalIPAddress

			If buyerCountry = "" Then
				bol_Status = obj_PayPal.IssueRefund(mstr_TransactionID, RefundType, "", 0)
			Else
				bol_Status = obj_PayPal.IssueRefund(mstr_TransactionID, RefundType, buyerCountry, RefundAmount)
			End If

			' The result lines carry " | " markers, unlike the charge methods' format.
			mstr_ProcessingResult = obj_PayPal.ProcessingResult & vbNewLine & " | Process Method:  PayPal" & vbNewLine & " | Date/Time:  " & DateTime.Now.ToString
			mstr_TransactionID = obj_PayPal.TransactionID
			mstr_AuthorizationCode = obj_PayPal.AuthorizationCode

		Catch ex As Exception
			mstr_ProcessingResult = ex.Message
		End Try

		Return bol_Status

	End Function

	''' <summary>
	''' Credits Amount back to the card for the charge in TransactionID. AuthNetUsername,
	''' AuthNetTransactionKey, TransactionID, CardNumber and Amount must all be set before the call,
	''' since nothing here reads them from the database.
	''' </summary>
	Public Function ProcessAuthNetCreditCardRefund() As Boolean

		Dim bol_Status As Boolean = False

		Try
			Dim obj_AuthNetPayment As New IG_AuthNet

			bol_Status = obj_AuthNetPayment.CreditTransaction(Me.mstr_AuthNetUsername, Me.mstr_AuthNetTransactionKey, Me.mstr_TransactionID, Me.mstr_CardNumber, Me.mdbl_Amount)

			mstr_ProcessingResult = obj_AuthNetPayment.ProcessingResult & vbNewLine & "Process Method:  Authorize.net" & vbNewLine & "Date/Time:  " & DateTime.Now.ToString
			mstr_TransactionID = obj_AuthNetPayment.TransactionID
			mstr_AuthorizationCode = obj_AuthNetPayment.AuthorizationCode

		Catch ex As Exception
			mstr_ProcessingResult = ex.Message
		End Try

		Return bol_Status

	End Function

	''' <summary>
	''' Calls DoVoid without passing a transaction ID from this object; only the PayPal username and
	''' IP address are handed to IG_PayPal beforehand. Afterwards the same result fields are
	''' overwritten as in the refund.
	''' </summary>
	Public Function ProcessPayPalCreditCardVoid() As Boolean
		Dim bol_Status As Boolean = False

		Try

			Dim obj_PayPal As New IG_PayPal

			obj_PayPal.ClientPayPalUsername = mstr_PayPalUsername
			obj_PayPal.IPAddress = mstr_PayPalIPAddress

			bol_Status = obj_PayPal.DoVoid()

			mstr_ProcessingResult = obj_PayPal.ProcessingResult & vbNewLine & " | Process Method:  PayPal" & vbNewLine & " | Date/Time:  " & DateTime.Now.ToString
			mstr_TransactionID = obj_PayPal.TransactionID
			mstr_AuthorizationCode = obj_PayPal.AuthorizationCode

		Catch ex As Exception
			mstr_ProcessingResult = ex.Message
		End Try

		Return bol_Status
	End Function

	''' <summary>
	''' Voids the Authorize.Net transaction in TransactionID using the stored login and transaction
	''' key, then replaces TransactionID and AuthorizationCode with what the gateway returns.
	''' </summary>
	Public Function ProcessAuthNetCreditCardVoid() As Boolean

		Dim bol_Status As Boolean = False

		Try
			Dim obj_AuthNetPayment As New IG_AuthNet

			bol_Status = obj_AuthNetPayment.VoidTransaction(Me.mstr_AuthNetUsername, Me.mstr_AuthNetTransactionKey, Me.mstr_TransactionID)

			mstr_ProcessingResult = obj_AuthNetPayment.ProcessingResult & vbNewLine & "Process Method:  Authorize.net" & vbNewLine & "Date/Time:  " & DateTime.Now.ToString
			mstr_TransactionID = obj_AuthNetPayment.TransactionID
			mstr_AuthorizationCode = obj_AuthNetPayment.AuthorizationCode

		Catch ex As Exception
			mstr_ProcessingResult = ex.Message
		End Try

		Return bol_Status

	End Function


End Class
