Imports System.Net
Imports System.Collections.Specialized
Imports System.Math
Imports BelreNo
Imports Belbenix.ws_AuthorizeNetServiceAPI

''' <summary>
''' Two gateway interfaces sit side by side here. The AIM methods post form fields and take
''' credentials and card data as arguments. The SOAP methods read credentials, card data and stored
''' IDs from this object's properties. Both kinds leave a readable outcome in ProcessingResult.
''' </summary>
Public Class IG_AuthNet

#Region "Properties"
    '************ Properties ************
    Private mstr_Username As String = ""
    Private mstr_Password As String = ""
    Private mstr_TransactionKey As String = ""
    Private mstr_ProcessingResult As String = ""
    Private mstr_TransactionID As String = ""
    Private mstr_AuthorizationCode As String = ""
    ''' <summary>
    ''' Sent as text in merchantCustomerId by CreatCustomerProfile and UpdateCustomerProfile.
    ''' </summary>
    Private mint_ProfileID As Integer = 0
    ''' <summary>
    ''' Set by CreatCustomerProfile, or by the caller. Every other SOAP method needs it, and it
    ''' stays 0 until set.
    ''' </summary>
    Private mlng_CustomerProfileID As Int64 = 0
    ''' <summary>
    ''' Set by CreatCustomerPaymentProfile. The payment profile update, delete and get calls and
    ''' CreatCustomerProfileTransaction all need it.
    ''' </summary>
    Private mlng_CustomerPaymentProfileID As Int64 = 0
    ''' <summary>
    ''' Every SOAP method uses this production endpoint; the SOAP methods have no switch to a test
    ''' gateway.
    ''' </summary>
    Private mstr_APIServiceURL As String = "https://api.authorize.net/soap/v1/Service.asmx"

    Private mstr_FirstName As String = ""
    Private mstr_LastName As String = ""
    Private mstr_Address As String = ""
    Private mstr_City As String = ""
    Private mstr_State As String = ""
    Private mstr_Zip As String = ""
    Private mstr_Country As String = ""
    Private mstr_PhoneNumber As String = ""
    Private mstr_CardNumber As String = ""
    Private mstr_TypeOfCard As String = ""
    Private mint_MonthExpires As Integer = 0
    Private mint_YearExpires As Integer = 0
    Private mstr_SecurityCode As String = ""
    Private mdbl_Amount As Double = 0

    '************ Public Properties ************
    Public Property ProcessingResult() As String
        Get
            Return mstr_ProcessingResult
        End Get
        Set(ByVal Value As String)
            mstr_ProcessingResult = Value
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

    Public Property Amount() As Double
        Get
            Return mdbl_Amount
        End Get
        Set(ByVal Value As Double)
            mdbl_Amount = Value
        End Set
    End Property
#End Region

    Public Sub New()
        ' This sets the culture of the calling thread, not just of this object, and it stays set
        ' after the object is gone. The AIM methods depend on it: Amount.ToString must use a point
        ' as the decimal separator, so 12.5 is sent as "12.5" and never as "12,5".
        Dim uiculture As New System.Globalization.CultureInfo("en-US")
        System.Threading.Thread.CurrentThread.CurrentCulture = uiculture
    End Sub

#Region "Authorize.NET AIM Methods"
    ''' <summary>
    ''' Charges the card in one step (AUTH_CAPTURE). Credentials, card and address come only from
    ''' the parameters; this object's Username, TransactionKey, card and address properties are not
    ''' read. PIN is sent as the card code. Returns True only for response code 1. In both outcomes
    ''' ProcessingResult holds a message and TransactionID is set. An expiry part of the wrong
    ''' length throws before any request is made. Network failures and short responses are thrown,
    ''' not returned as False.
    ''' </summary>
    Public Function AuthorizePayment(ByVal AuthNetUsername As String, ByVal AuthNetTransactionKey As String, _
                                     ByVal CardNumber As String, ByVal PIN As String, ByVal Amount As Double, _
                                     ByVal ExpireMonth As Integer, ByVal ExpireYear As Integer, ByVal LastName As String, _
                                     ByVal FirstName As String, ByVal Address As String, ByVal City As String, _
                                     ByVal State As String, ByVal Zip As String, ByVal Country As String, _
                                     ByVal ChangedBy As String, ByVal RevenueItem As String) As Boolean

        Dim blnResult As Boolean = False

        '*************************************
        '*** Create the Server Response Class
        '*************************************
        Dim x_version As String = "3.1"
        Dim x_login As String = AuthNetUsername
        Dim x_tran_key As String = AuthNetTransactionKey
        Dim strPostServer As New WebClient() 'create a connection to the server
        Dim Fields As New NameValueCollection(30) 'special class that stores values with multiple keys (key: FIELD, value: VALUE)
        Dim NewFields As New NameValueCollection(30)
        Dim ResponseBytes() As Byte
        Dim ResponseList() As String
        Dim strAuthorizeNetMessage As String = ""
        Dim ProcessingResult As String = ""
        Dim strExpDate As String = ""
        Dim strExpMonth As String = ExpireMonth.ToString
        Dim strExpYear As String = ExpireYear.ToString
        Dim extraInfo As String = ""
        '**********************************
        '*** Format the input parameters
        '**********************************
        If strExpMonth.ToString.Length = 1 Then
            strExpMonth = "0" & strExpMonth
        End If
        Select Case strExpMonth.ToString.Length
            Case 1
                strExpMonth = "0" & strExpMonth
            Case 2
                strExpMonth = strExpMonth
            Case Else
                Throw New System.Exception("Expire Month must have 1 or 2 digits.")
        End Select
        ' Two-digit years are read as 20xx, so 25 becomes "2025". Years of 1 or 3 digits, such as
        ' 5 or 125, throw.
        Select Case strExpYear.ToString.Length
            Case 2
                strExpYear = "20" & strExpYear
            Case 4
                strExpYear = strExpYear
            Case Else
                Throw New System.Exception("Expire Year must have 2 or 4 digits.")
        End Select
        ' The format is MMYYYY: month 3 and year 25 give "032025".
        strExpDate = strExpMonth & strExpYear
        ' Left keeps at most 255 characters. This text is sent only inside the line item below.
        extraInfo = Left("Changed by: " & ChangedBy & " / Revenue Item: " & RevenueItem, 255)
        '**********************************
        '*** Build Form Fields
        '**********************************
        Fields.Add("x_version", x_version)                      'This parameter specifies the version of the Advanced Integration Method to which the submitted data adheres.
        Fields.Add("x_delim_data", "True")                      'This parameter tells the server to expect name/value pairs in the form of fields that have been delimited by a separator. 
        Fields.Add("x_login", x_login)                          'This is the account number or alphanumeric (called an API Login ID) that is used to identify the merchant.
        Fields.Add("x_tran_key", x_tran_key)                    'This is used to authenticate the transaction submitted to Authorize.Net.
        Fields.Add("x_relay_response", "False")                 'This specifies the format in which the response will be returned.
        Fields.Add("x_test_request", "False")                   'Set this value to True for testing purposes.
        ' The "," delimiter and the "|" encapsulation character set here are what the response
        ' parsing below splits on and trims off. Changing either one means changing that parsing
        ' too.
        Fields.Add("x_delim_char", ",")                         'Set this to change the default separator (a comma) to something else.
        Fields.Add("x_encap_char", "|")                         'The character to be used when encapsulating name/value pairs.
        Fields.Add("x_first_name", FirstName)                   'Purchaser's first name.  
        Fields.Add("x_last_name", LastName)                     'Purchaser's last name.
        Fields.Add("x_address", Address)                        'Purchaser's address.
        Fields.Add("x_city", City)                              'Purchaser's city.
        Fields.Add("x_state", State)                            'Purchaser's state or province.
        Fields.Add("x_zip", Zip)                                'Purchaser's zip or postal code.
        Fields.Add("x_country", Country)                        'Purchaser's country.
        Fields.Add("x_description", "SyvaTix Transaction")  'Brief description of the transaction. 
        ' An identical charge resubmitted within 30 seconds, such as a retry after a timeout, is
        ' refused as a duplicate instead of being charged again.
        Fields.Add("x_duplicate_window", "30")                  'This is an integer value indicating the time in seconds from when a transaction is submitted during which any subsequent submission of the same transaction will be rejected as a duplicate.
        Fields.Add("x_card_num", CardNumber)                    'Purchaser's credit card number.
        Fields.Add("x_exp_date", strExpDate)                    'The expiration date of the purchaser's credit card. 
        Fields.Add("x_card_code", PIN)                          'The Card Code is a three- or four-digit security number found on the back of credit and debit cards.
        Fields.Add("x_method", "CC")                            'Credit Card
        Fields.Add("x_type", "AUTH_CAPTURE")                   'The type of credit card transaction. 
        ' Under the en-US culture set in New, 10.5 is sent as "10.5" and 10 is sent as "10".
        Fields.Add("x_amount", Amount.ToString)                 'This parameter indicates the amount, in dollars, of the transaction.
        'Items will be added as 'line items'
#Region "FUTURE USE-LINE ITEMS"
        Fields.Add("x_currency_code", "USD")                    'The currency of the transaction submitted in the x_amount field. (currently support US Dollars ONLY)
        ' The line item is added only while the amount's text is shorter than 9 characters.
        ' "1234.56" (7) is itemised; "123456.78" (9) is charged without a line item. Item fields
        ' are separated by "<|>": id, name, description, quantity 1, unit price and taxable 0.
        If Amount.ToString.Length < 9 Then
            Fields.Add("x_line_item", "item1" & "<|>" & "payment" & "<|>" & extraInfo & "<|>" & "1" & "<|>" & Amount.ToString & "<|>" & "0")
        End If
#End Region

        '===============================================================================
        '===  CALL SERVER                                                            ===
        '===============================================================================
        Try
            'resetting server URL
            If WC_ApplicationManager.ApplicationInstance.InitialCatalog.Trim.ToLower = "cwtdb" Then
                strPostServer.BaseAddress = "https://test.authorize.net/gateway/transact.dll"
            Else
                strPostServer.BaseAddress = "https://secure.authorize.net/gateway/transact.dll"
            End If
            'call the server
            ResponseBytes = strPostServer.UploadValues(strPostServer.BaseAddress, "POST", Fields)

            'convert to a string array, using the August 1999 AIM response format
            ResponseList = System.Text.Encoding.ASCII.GetString(ResponseBytes).Split(",".ToCharArray)
            'return pertinent values from the returned string
            mstr_TransactionID = ResponseList(6).Trim(Chr(124))      'Transaction ID
            ' AuthorizationCode receives the transaction ID here, not field 4. The success message
            ' below reports field 4 separately.
            mstr_AuthorizationCode = mstr_TransactionID
            'default status of this function is to return a False value
            If (ResponseList(0).Trim(Chr(124)) = "1") Then   'Response Code
                'Successful
                mstr_ProcessingResult = "Success.  " & "Authorization Code " & ResponseList(4).Trim(Chr(124)) & " TransactionID " & mstr_TransactionID
                blnResult = True
            Else
                'unable to authorize
                ProcessingResult = ResponseList(3).Trim(Chr(124)) & " " & "(" & ResponseList(2).Trim(Chr(124)) & ")"
                'Card Code Result Codes
                If ResponseList(2).Trim(Chr(124)) = "44" Then
                    ' A card code not listed here adds nothing to the message.
                    Select Case ResponseList(38).Trim(Chr(124))
                        Case "N"
                            ProcessingResult = ProcessingResult & "Card Code does not match."
                        Case "P"
                            ProcessingResult = ProcessingResult & "Card Code was not processed."
                        Case "S"
                            ProcessingResult = ProcessingResult & "Card Code should be on card but was not indicated."
                        Case "U"
                            ProcessingResult = ProcessingResult & "Issuer was not certified for Card Code."
                    End Select
                End If
                'AVS Result Codes
                If ResponseList(2).Trim(Chr(124)) = "45" Then
                    Select Case ResponseList(5).Trim(Chr(124))
                        Case "A"
                            ProcessingResult = ProcessingResult & " the zip code entered does not match the billing address."
                        Case "B"
                            ProcessingResult = ProcessingResult & " no information was provided for the AVS check."
                        Case "E"
                            ProcessingResult = ProcessingResult & " a general error occurred in the AVS system."
                        Case "G"
                            ProcessingResult = ProcessingResult & " the credit card was issued by a non-US bank."
                        Case "N"
                            ProcessingResult = ProcessingResult & " neither the entered street address nor zip code matches the billing address."
                        Case "P"
                            ProcessingResult = ProcessingResult & " AVS is not applicable for this transaction."
                        Case "R"
                            ProcessingResult = ProcessingResult & " please retry the transaction; the AVS system was unavailable or timed out."
                        Case "S"
                            ProcessingResult = ProcessingResult & " the AVS service is not supported by your credit card issuer."
                        Case "U"
                            ProcessingResult = ProcessingResult & " address information is unavailable for the credit card."
                        Case "W"
                            ProcessingResult = ProcessingResult & " the 9 digit zip code matches, but the street address does not."
                        Case "Z"
                            ProcessingResult = ProcessingResult & " the zip code matches, but the address does not."
                    End Select
                End If
                mstr_ProcessingResult = ProcessingResult
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return blnResult
    End Function

    ''' <summary>
    ''' Voids the gateway transaction whose ID is passed in TransactionKey. The API key travels
    ''' separately in AuthNetTransactionKey. Returns True only for response code 1, and the outcome
    ''' text is left in ProcessingResult.
    ''' </summary>
    Public Function VoidTransaction(ByVal AuthNetUsername As String, ByVal AuthNetTransactionKey As String, ByVal TransactionKey As String) As Boolean
        Dim blnResult As Boolean = False
        '*************************************
        '*** Create the Server Response Class
        '*************************************
        Dim x_version As String = "3.1"
        Dim x_login As String = AuthNetUsername
        Dim x_tran_key As String = AuthNetTransactionKey
        Dim strPostServer As New WebClient() 'create a connection to the server
        Dim Fields As New NameValueCollection(30) 'special class that stores values with multiple keys (key: FIELD, value: VALUE)
        Dim NewFields As New NameValueCollection(30)
        Dim ResponseBytes() As Byte
        Dim ResponseList() As String
        Dim ProcessingResult As String = ""

        '**********************************
        '*** Build Form Fields
        '**********************************
        Fields.Add("x_version", x_version)                      'This parameter specifies the version of the Advanced Integration Method to which the submitted data adheres.
        Fields.Add("x_delim_data", "True")                      'This parameter tells the server to expect name/value pairs in the form of fields that have been delimited by a separator. 
        Fields.Add("x_login", x_login)                          'This is the account number or alphanumeric (called an API Login ID) that is used to identify the merchant.
        Fields.Add("x_tran_key", x_tran_key)                    'This is used to authenticate the transaction submitted to Authorize.Net.
        Fields.Add("x_relay_response", "False")                 'This specifies the format in which the response will be returned.
        Fields.Add("x_test_request", "False")                   'Set this value to True for testing purposes.
        Fields.Add("x_delim_char", ",")                         'Set this to change the default separator (a comma) to something else.
        Fields.Add("x_encap_char", "|")                         'The character to be used when encapsulating name/value pairs.
        Fields.Add("x_type", "VOID")
        Fields.Add("x_trans_id", TransactionKey)

        '===============================================================================
        '===  CALL SERVER                                                            ===
        '===============================================================================
        Try
            ' This always posts to the production gateway. The catalog check that AuthorizePayment
            ' makes is not applied here.
            strPostServer.BaseAddress = "https://secure.authorize.net/gateway/transact.dll"

            'call the server
            ResponseBytes = strPostServer.UploadValues(strPostServer.BaseAddress, "POST", Fields)

            'convert to a string array, using the August 1999 AIM response format
            ResponseList = System.Text.Encoding.ASCII.GetString(ResponseBytes).Split(",".ToCharArray)
            'return pertinent values from the returned string
            mstr_TransactionID = ResponseList(4).Trim(Chr(124))      'Transaction ID
            mstr_AuthorizationCode = mstr_TransactionID
            'default status of this function is to return a False value
            If (ResponseList(0).Trim(Chr(124)) = "1") Then   'Response Code
                'Successful
                mstr_ProcessingResult = "Transaction successfully voided.  " & "Authorization Code " & ResponseList(4).Trim(Chr(124)) & " TransactionID " & ResponseList(6).Trim(Chr(124))
                blnResult = True
            Else
                'unable to authorize
                ProcessingResult = ResponseList(3).Trim(Chr(124)) & " " & "(" & ResponseList(2).Trim(Chr(124)) & ")"
                mstr_ProcessingResult = ProcessingResult
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return blnResult
    End Function

    ''' <summary>
    ''' Captures funds from an earlier authorisation identified by TransactionKey. TransactionID and
    ''' AuthorizationCode are left unchanged here. Returns True only for response code 1.
    ''' </summary>
    Public Function PriorAuthorizationAndCapture(ByVal AuthNetUsername As String, ByVal AuthNetTransactionKey As String, ByVal TransactionKey As String, Optional ByVal Amount As Double = 0) As Boolean
        Dim blnResult As Boolean = False
        '*************************************
        '*** Create the Server Response Class
        '*************************************
        Dim x_version As String = "3.1"
        Dim x_login As String = AuthNetUsername
        Dim x_tran_key As String = AuthNetTransactionKey
        Dim strPostServer As New WebClient() 'create a connection to the server
        Dim Fields As New NameValueCollection(30) 'special class that stores values with multiple keys (key: FIELD, value: VALUE)
        Dim NewFields As New NameValueCollection(30)
        Dim ResponseBytes() As Byte
        Dim ResponseList() As String
        Dim ProcessingResult As String = ""

        '**********************************
        '*** Build Form Fields
        '**********************************
        Fields.Add("x_version", x_version)                      'This parameter specifies the version of the Advanced Integration Method to which the submitted data adheres.
        Fields.Add("x_delim_data", "True")                      'This parameter tells the server to expect name/value pairs in the form of fields that have been delimited by a separator. 
        Fields.Add("x_login", x_login)                          'This is the account number or alphanumeric (called an API Login ID) that is used to identify the merchant.
        Fields.Add("x_tran_key", x_tran_key)                    'This is used to authenticate the transaction submitted to Authorize.Net.
        Fields.Add("x_relay_response", "False")                 'This specifies the format in which the response will be returned.
        Fields.Add("x_test_request", "False")                   'Set this value to True for testing purposes.
        Fields.Add("x_delim_char", ",")                         'Set this to change the default separator (a comma) to something else.
        Fields.Add("x_encap_char", "|")                         'The character to be used when encapsulating name/value pairs.
        'If no amount is provided to the method, omit the x_amount field to capture the funds of the original transaction.
        If Amount <> 0 Then
            ' A negative amount is not filtered out and is sent as given, formatted like
            ' AuthorizePayment amounts.
            Fields.Add("x_amount", Amount.ToString)             'This parameter indicates the amount, in dollars, of the transaction.
        End If
        Fields.Add("x_type", "PRIOR_AUTH_CAPTURE")
        Fields.Add("x_trans_id", TransactionKey)

        '===============================================================================
        '===  CALL SERVER                                                            ===
        '===============================================================================
        Try
            strPostServer.BaseAddress = "https://secure.authorize.net/gateway/transact.dll"

            'call the server
            ResponseBytes = strPostServer.UploadValues(strPostServer.BaseAddress, "POST", Fields)

            'convert to a string array, using the August 1999 AIM response format
            ResponseList = System.Text.Encoding.ASCII.GetString(ResponseBytes).Split(",".ToCharArray)
            'return pertinent values from the returned string
            'default status of this function is to return a False value
            If (ResponseList(0).Trim(Chr(124)) = "1") Then   'Response Code
                'Successful
                mstr_ProcessingResult = "Success.  " & "Authorization Code " & ResponseList(4).Trim(Chr(124)) & " TransactionID " & ResponseList(6).Trim(Chr(124))
                blnResult = True
            Else
                'unable to authorize
                ProcessingResult = ResponseList(3).Trim(Chr(124)) & " " & "(" & ResponseList(2).Trim(Chr(124)) & ")"
                mstr_ProcessingResult = ProcessingResult
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return blnResult
    End Function

    ''' <summary>
    ''' Refunds against the original transaction ID passed in TransactionKey. The card number and
    ''' amount are sent with it. On return, TransactionID holds the ID the gateway gave the credit
    ''' itself.
    ''' </summary>
    Public Function CreditTransaction(ByVal AuthNetUsername As String, ByVal AuthNetTransactionKey As String, ByVal TransactionKey As String, ByVal CardNumber As String, ByVal Amount As Double) As Boolean
        Dim blnResult As Boolean = False
        '*************************************
        '*** Create the Server Response Class
        '*************************************
        Dim x_version As String = "3.1"
        Dim x_login As String = AuthNetUsername
        Dim x_tran_key As String = AuthNetTransactionKey
        Dim strPostServer As New WebClient() 'create a connection to the server
        Dim Fields As New NameValueCollection(30) 'special class that stores values with multiple keys (key: FIELD, value: VALUE)
        Dim NewFields As New NameValueCollection(30)
        Dim ResponseBytes() As Byte
        Dim ResponseList() As String
        Dim ProcessingResult As String = ""

        '**********************************
        '*** Build Form Fields
        '**********************************
        Fields.Add("x_version", x_version)                      'This parameter specifies the version of the Advanced Integration Method to which the submitted data adheres.
        Fields.Add("x_delim_data", "True")                      'This parameter tells the server to expect name/value pairs in the form of fields that have been delimited by a separator. 
        Fields.Add("x_login", x_login)                          'This is the account number or alphanumeric (called an API Login ID) that is used to identify the merchant.
        Fields.Add("x_tran_key", x_tran_key)                    'This is used to authenticate the transaction submitted to Authorize.Net.
        Fields.Add("x_relay_response", "False")                 'This specifies the format in which the response will be returned.
        Fields.Add("x_test_request", "False")                   'Set this value to True for testing purposes.
        Fields.Add("x_delim_char", ",")                         'Set this to change the default separator (a comma) to something else.
        Fields.Add("x_encap_char", "|")                         'The character to be used when encapsulating name/value pairs.
        Fields.Add("x_type", "CREDIT")
        Fields.Add("x_trans_id", TransactionKey)
        Fields.Add("x_card_num", CardNumber)
        Fields.Add("x_amount", Amount.ToString)

        '===============================================================================
        '===  CALL SERVER                                                            ===
        '===============================================================================
        Try
            '*** Always in Production Mode
            strPostServer.BaseAddress = "https://secure.authorize.net/gateway/transact.dll"

            'call the server
            ResponseBytes = strPostServer.UploadValues(strPostServer.BaseAddress, "POST", Fields)

            'convert to a string array, using the August 1999 AIM response format
            ResponseList = System.Text.Encoding.ASCII.GetString(ResponseBytes).Split(",".ToCharArray)
            'return pertinent values from the returned string
            mstr_TransactionID = ResponseList(6).Trim(Chr(124))      'Transaction ID
            mstr_AuthorizationCode = mstr_TransactionID
            'default status of this function is to return a False value
            If (ResponseList(0).Trim(Chr(124)) = "1") Then   'Response Code
                'Successful
                mstr_ProcessingResult = "Success.  " & "Authorization Code " & ResponseList(4).Trim(Chr(124)) & " TransactionID " & mstr_TransactionID
                blnResult = True
            Else
                'unable to authorize
                ProcessingResult = ResponseList(3).Trim(Chr(124)) & " " & "(" & ResponseList(2).Trim(Chr(124)) & ")"
                mstr_ProcessingResult = ProcessingResult
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return blnResult
    End Function
#End Region

#Region "Authorize.NET Web Services API Methods"
    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Function CreatCustomerProfile() As Boolean
        Dim blnResult As Boolean = False
        Dim strSystemMessages As String = ""
        Dim ctrMessage As Integer = 0
        Dim WS_CreateCustomerProfileRequest As New ws_AuthorizeNetServiceAPI.CustomerProfileType
        Dim WS_CreateCustomerProfileResponse As New ws_AuthorizeNetServiceAPI.CreateCustomerProfileResponseType
        Dim ANS_API_Utilities As New IG_AuthNetSoapAPIUtilities
        Try
            ANS_API_Utilities.MerchantAuthentication.name = mstr_Username
            ANS_API_Utilities.MerchantAuthentication.transactionKey = mstr_TransactionKey
            ANS_API_Utilities.Service.Url = mstr_APIServiceURL
            WS_CreateCustomerProfileRequest.merchantCustomerId = mint_ProfileID.ToString
            WS_CreateCustomerProfileResponse = ANS_API_Utilities.Service.CreateCustomerProfile(ANS_API_Utilities.MerchantAuthentication, _
                                                                                               WS_CreateCustomerProfileRequest, _
                                                                                               ValidationModeEnum.none)
            ' The returned ID is stored before the result code is checked, so a failed call still
            ' replaces CustomerProfileID.
            mlng_CustomerProfileID = WS_CreateCustomerProfileResponse.customerProfileId
            'display the error message
            For ctrMessage = 0 To WS_CreateCustomerProfileResponse.messages.Length - 1
                strSystemMessages = strSystemMessages & " " & WS_CreateCustomerProfileResponse.messages(ctrMessage).text
            Next
            mstr_ProcessingResult = "Response Code: " & WS_CreateCustomerProfileResponse.resultCode & " | Message: " & strSystemMessages
            If WS_CreateCustomerProfileResponse.resultCode = MessageTypeEnum.Ok Then
                blnResult = True
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return blnResult
    End Function

    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Function CreatCustomerPaymentProfile() As Boolean
        Dim blnResult As Boolean = False
        Dim strSystemMessages As String = ""
        Dim ctrMessage As Integer = 0
        Dim WS_CreateCustomerPaymentProfileRequest As New CustomerPaymentProfileType
        Dim WS_CreateCustomerPaymentProfileResponse As New CreateCustomerPaymentProfileResponseType
        Dim WS_PaymentType As New ws_AuthorizeNetServiceAPI.PaymentType()
        Dim WS_CreditCardType As New ws_AuthorizeNetServiceAPI.CreditCardType()
        Dim ANS_API_Utilities As New IG_AuthNetSoapAPIUtilities
        Try
            ANS_API_Utilities.MerchantAuthentication.name = mstr_Username
            ANS_API_Utilities.MerchantAuthentication.transactionKey = mstr_TransactionKey
            ANS_API_Utilities.Service.Url = mstr_APIServiceURL

            'Set up the server response object buy pasing in the API client object values
            'Payment Information
            WS_CreateCustomerPaymentProfileRequest.billTo = New CustomerAddressType()
            WS_CreateCustomerPaymentProfileRequest.billTo.firstName = mstr_FirstName
            WS_CreateCustomerPaymentProfileRequest.billTo.lastName = mstr_LastName
            WS_CreateCustomerPaymentProfileRequest.billTo.address = mstr_Address
            WS_CreateCustomerPaymentProfileRequest.billTo.city = mstr_City
            WS_CreateCustomerPaymentProfileRequest.billTo.state = mstr_State
            WS_CreateCustomerPaymentProfileRequest.billTo.zip = mstr_Zip
            WS_CreateCustomerPaymentProfileRequest.billTo.country = mstr_Country
            WS_CreateCustomerPaymentProfileRequest.billTo.phoneNumber = mstr_PhoneNumber
            WS_CreditCardType.cardNumber = mstr_CardNumber
            ' Year, hyphen, month, neither one padded: 2025 and 3 give "2025-3", and 25 and 11
            ' give "25-11". This is not the MMYYYY form built by AuthorizePayment.
            WS_CreditCardType.expirationDate = mint_YearExpires.ToString & "-" & mint_MonthExpires.ToString
            WS_CreditCardType.cardCode = mstr_SecurityCode
            WS_PaymentType.Item = WS_CreditCardType
            ' The call below uses liveMode validation, so the card is checked by the gateway and a
            ' declined card makes the creation fail.
            WS_CreateCustomerPaymentProfileRequest.payment = WS_PaymentType
            'call the server
            WS_CreateCustomerPaymentProfileResponse = ANS_API_Utilities.Service.CreateCustomerPaymentProfile(ANS_API_Utilities.MerchantAuthentication, _
                                                                                                             mlng_CustomerProfileID, _
                                                                                                             WS_CreateCustomerPaymentProfileRequest, _
                                                                                                             ValidationModeEnum.liveMode)

            ' This is stored before the result code is checked, so a failed call can replace a
            ' payment profile ID that was set earlier.
            mlng_CustomerPaymentProfileID = WS_CreateCustomerPaymentProfileResponse.customerPaymentProfileId
            'display the error message
            For ctrMessage = 0 To WS_CreateCustomerPaymentProfileResponse.messages.Length - 1
                strSystemMessages = strSystemMessages & " " & WS_CreateCustomerPaymentProfileResponse.messages(ctrMessage).text
            Next
            mstr_ProcessingResult = "Response Code: " & WS_CreateCustomerPaymentProfileResponse.resultCode & " | Message: " & strSystemMessages
            If WS_CreateCustomerPaymentProfileResponse.resultCode = MessageTypeEnum.Ok Then
                blnResult = True
            End If
            '
            'check out "ProcessingResults" to see system messages
            '
        Catch ex As Exception
            Throw ex
        End Try
        Return blnResult
    End Function

    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Function CreatCustomerProfileTransaction() As Boolean
        Dim blnResult As Boolean = False
        Dim strSystemMessages As String = ""
        Dim ctrMessage As Integer = 0
        Dim WS_CreateCustomerProfileTransactionRequestAuth As New ws_AuthorizeNetServiceAPI.ProfileTransAuthCaptureType
        Dim WS_CreateCustomerProfileTransactionRequest As New ws_AuthorizeNetServiceAPI.ProfileTransactionType
        Dim WS_CreateCustomerProfileTransactionResponse As New ws_AuthorizeNetServiceAPI.CreateCustomerProfileTransactionResponseType
        Dim ANS_API_Utilities As New IG_AuthNetSoapAPIUtilities
        Try
            ANS_API_Utilities.MerchantAuthentication.name = mstr_Username
            ANS_API_Utilities.MerchantAuthentication.transactionKey = mstr_TransactionKey
            ANS_API_Utilities.Service.Url = mstr_APIServiceURL
            WS_CreateCustomerProfileTransactionRequestAuth.customerProfileId = mlng_CustomerProfileID
            WS_CreateCustomerProfileTransactionRequestAuth.customerPaymentProfileId = mlng_CustomerPaymentProfileID
            ' CDec turns the Double into the Decimal the request expects, so 19.99 is sent as
            ' 19.99.
            WS_CreateCustomerProfileTransactionRequestAuth.amount = CDec(mdbl_Amount)
            WS_CreateCustomerProfileTransactionRequest.Item = WS_CreateCustomerProfileTransactionRequestAuth
            WS_CreateCustomerProfileTransactionResponse = ANS_API_Utilities.Service.CreateCustomerProfileTransaction(ANS_API_Utilities.MerchantAuthentication, _
                                                                                                                     WS_CreateCustomerProfileTransactionRequest, _
                                                                                                                     Nothing)
            'display the error message
            For ctrMessage = 0 To WS_CreateCustomerProfileTransactionResponse.messages.Length - 1
                strSystemMessages = strSystemMessages & " " & WS_CreateCustomerProfileTransactionResponse.messages(ctrMessage).text
            Next
            mstr_ProcessingResult = "Response Code: " & WS_CreateCustomerProfileTransactionResponse.resultCode & " | Message: " & strSystemMessages
            If WS_CreateCustomerProfileTransactionResponse.resultCode = MessageTypeEnum.Ok Then
                blnResult = True
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return blnResult
    End Function

    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Function DeleteCustomerProfile() As Boolean
        Dim blnResult As Boolean = False
        Dim strSystemMessages As String = ""
        Dim ctrMessage As Integer = 0
        Dim WS_DeleteCustomerProfileResponse As New ws_AuthorizeNetServiceAPI.DeleteCustomerProfileResponseType
        Dim ANS_API_Utilities As New IG_AuthNetSoapAPIUtilities
        Try
            ANS_API_Utilities.MerchantAuthentication.name = mstr_Username
            ANS_API_Utilities.MerchantAuthentication.transactionKey = mstr_TransactionKey
            ANS_API_Utilities.Service.Url = mstr_APIServiceURL
            WS_DeleteCustomerProfileResponse = ANS_API_Utilities.Service.DeleteCustomerProfile(ANS_API_Utilities.MerchantAuthentication, _
                                                                                               mlng_CustomerProfileID)
            'display the error message
            For ctrMessage = 0 To WS_DeleteCustomerProfileResponse.messages.Length - 1
                strSystemMessages = strSystemMessages & " " & WS_DeleteCustomerProfileResponse.messages(ctrMessage).text
            Next
            mstr_ProcessingResult = "Response Code: " & WS_DeleteCustomerProfileResponse.resultCode & " | Message: " & strSystemMessages
            If WS_DeleteCustomerProfileResponse.resultCode = MessageTypeEnum.Ok Then
                blnResult = True
            End If
            '
            'check out "ProcessingResults" to see system messages
            '
        Catch ex As Exception
            Throw ex
        End Try
        Return blnResult
    End Function

    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Function DeleteCustomerPaymentProfile() As Boolean
        Dim blnResult As Boolean = False
        Dim strSystemMessages As String = ""
        Dim ctrMessage As Integer = 0
        Dim WS_DeleteCustomerPaymentProfileResponse As New ws_AuthorizeNetServiceAPI.DeleteCustomerPaymentProfileResponseType
        Dim ANS_API_Utilities As New IG_AuthNetSoapAPIUtilities
        Try
            ANS_API_Utilities.MerchantAuthentication.name = mstr_Username
            ANS_API_Utilities.MerchantAuthentication.transactionKey = mstr_TransactionKey
            ANS_API_Utilities.Service.Url = mstr_APIServiceURL
            WS_DeleteCustomerPaymentProfileResponse = ANS_API_Utilities.Service.DeleteCustomerPaymentProfile(ANS_API_Utilities.MerchantAuthentication, _
                                                                                                             mlng_CustomerProfileID, _
                                                                                                             mlng_CustomerPaymentProfileID)
            'display the error message
            For ctrMessage = 0 To WS_DeleteCustomerPaymentProfileResponse.messages.Length - 1
                strSystemMessages = strSystemMessages & " " & WS_DeleteCustomerPaymentProfileResponse.messages(ctrMessage).text
            Next
            mstr_ProcessingResult = "Response Code: " & WS_DeleteCustomerPaymentProfileResponse.resultCode & " | Message: " & strSystemMessages
            If WS_DeleteCustomerPaymentProfileResponse.resultCode = MessageTypeEnum.Ok Then
                blnResult = True
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return blnResult
    End Function

    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Function GetCustomerProfile() As CustomerProfileMaskedType
        Dim WS_GetCustomerProfileResponse As New GetCustomerProfileResponseType
        Dim ANS_API_Utilities As New IG_AuthNetSoapAPIUtilities
        Try
            ANS_API_Utilities.MerchantAuthentication.name = mstr_Username
            ANS_API_Utilities.MerchantAuthentication.transactionKey = mstr_TransactionKey
            ANS_API_Utilities.Service.Url = mstr_APIServiceURL
            WS_GetCustomerProfileResponse = ANS_API_Utilities.Service.GetCustomerProfile(ANS_API_Utilities.MerchantAuthentication, _
                                                                                         mlng_CustomerProfileID)
        Catch ex As Exception
            Throw ex
        End Try
        Return WS_GetCustomerProfileResponse.profile
    End Function

    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Function GetCustomerPaymentProfile() As ws_AuthorizeNetServiceAPI.CustomerPaymentProfileMaskedType
        Dim WS_GetCustomerPaymentProfileResponse As New GetCustomerPaymentProfileResponseType
        Dim ANS_API_Utilities As New IG_AuthNetSoapAPIUtilities
        Try
            ANS_API_Utilities.MerchantAuthentication.name = mstr_Username
            ANS_API_Utilities.MerchantAuthentication.transactionKey = mstr_TransactionKey
            ANS_API_Utilities.Service.Url = mstr_APIServiceURL
            WS_GetCustomerPaymentProfileResponse = ANS_API_Utilities.Service.GetCustomerPaymentProfile(ANS_API_Utilities.MerchantAuthentication, _
                                                                                                       mlng_CustomerProfileID, _
                                                                                                       mlng_CustomerPaymentProfileID)
        Catch ex As Exception
            Throw ex
        End Try
        Return WS_GetCustomerPaymentProfileResponse.paymentProfile
    End Function

    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Function UpdateCustomerProfile() As Boolean

        Dim blnResult As Boolean = False
        Dim strSystemMessages As String = ""
        Dim ctrMessage As Integer = 0
        Dim WS_UpdateCustomerProfileRequest As New CustomerProfileExType
        Dim WS_UpdateCustomerProfileResponse As New UpdateCustomerProfileResponseType
        Dim ANS_API_Utilities As New IG_AuthNetSoapAPIUtilities
        Try
            ANS_API_Utilities.MerchantAuthentication.name = mstr_Username
            ANS_API_Utilities.MerchantAuthentication.transactionKey = mstr_TransactionKey
            ANS_API_Utilities.Service.Url = mstr_APIServiceURL

            WS_UpdateCustomerProfileRequest.customerProfileId = mlng_CustomerProfileID
            WS_UpdateCustomerProfileRequest.merchantCustomerId = mint_ProfileID.ToString
            WS_UpdateCustomerProfileResponse = ANS_API_Utilities.Service.UpdateCustomerProfile(ANS_API_Utilities.MerchantAuthentication, _
                                                                                               WS_UpdateCustomerProfileRequest)
            'display the error message
            For ctrMessage = 0 To WS_UpdateCustomerProfileResponse.messages.Length - 1
                strSystemMessages = strSystemMessages & " " & WS_UpdateCustomerProfileResponse.messages(ctrMessage).text
            Next
            mstr_ProcessingResult = "Response Code: " & WS_UpdateCustomerProfileResponse.resultCode & " | Message: " & strSystemMessages
            If WS_UpdateCustomerProfileResponse.resultCode = MessageTypeEnum.Ok Then
                blnResult = True
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return blnResult
    End Function

    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Function UpdateCustomerPaymentProfile() As Boolean
        Dim blnResult As Boolean = False
        Dim strSystemMessages As String = ""
        Dim ctrMessage As Integer = 0
        Dim WS_UpdateCustomerPaymentProfileRequest As New ws_AuthorizeNetServiceAPI.CustomerPaymentProfileExType
        Dim WS_UpdateCustomerPaymentProfileResponse As New ws_AuthorizeNetServiceAPI.UpdateCustomerPaymentProfileResponseType
        Dim WS_PaymentType As New ws_AuthorizeNetServiceAPI.PaymentType()
        Dim WS_CreditCardType As New ws_AuthorizeNetServiceAPI.CreditCardType()
        Dim ANS_API_Utilities As New IG_AuthNetSoapAPIUtilities
        Try
            ANS_API_Utilities.MerchantAuthentication.name = mstr_Username
            ANS_API_Utilities.MerchantAuthentication.transactionKey = mstr_TransactionKey
            ANS_API_Utilities.Service.Url = mstr_APIServiceURL

            WS_UpdateCustomerPaymentProfileRequest.customerPaymentProfileId = mlng_CustomerPaymentProfileID
            WS_CreditCardType.cardNumber = mstr_CardNumber
            ' Same unpadded year-month form as in CreatCustomerPaymentProfile: 2026 and 7 give
            ' "2026-7".
            WS_CreditCardType.expirationDate = mint_YearExpires.ToString & "-" & mint_MonthExpires.ToString
            WS_CreditCardType.cardCode = mstr_SecurityCode
            WS_PaymentType.Item = WS_CreditCardType

            'Payment Information
            WS_UpdateCustomerPaymentProfileRequest.billTo = New CustomerAddressType
            WS_UpdateCustomerPaymentProfileRequest.billTo.firstName = mstr_FirstName
            WS_UpdateCustomerPaymentProfileRequest.billTo.lastName = mstr_LastName
            WS_UpdateCustomerPaymentProfileRequest.billTo.address = mstr_Address
            WS_UpdateCustomerPaymentProfileRequest.billTo.city = mstr_City
            WS_UpdateCustomerPaymentProfileRequest.billTo.state = mstr_State
            WS_UpdateCustomerPaymentProfileRequest.billTo.zip = mstr_Zip
            WS_UpdateCustomerPaymentProfileRequest.billTo.country = mstr_Country
            WS_UpdateCustomerPaymentProfileRequest.billTo.phoneNumber = mstr_PhoneNumber

            WS_UpdateCustomerPaymentProfileRequest.payment = WS_PaymentType
            'call the server
            WS_UpdateCustomerPaymentProfileResponse = ANS_API_Utilities.Service.UpdateCustomerPaymentProfile(ANS_API_Utilities.MerchantAuthentication, _
                                                                                                             mlng_CustomerProfileID, _
                                                                                                             WS_UpdateCustomerPaymentProfileRequest, _
                                                                                                             ValidationModeEnum.liveMode)

            'display the error message
            For ctrMessage = 0 To WS_UpdateCustomerPaymentProfileResponse.messages.Length - 1
                strSystemMessages = strSystemMessages & " " & WS_UpdateCustomerPaymentProfileResponse.messages(ctrMessage).text
            Next
            mstr_ProcessingResult = "Response Code: " & WS_UpdateCustomerPaymentProfileResponse.resultCode & " | Message: " & strSystemMessages
            If WS_UpdateCustomerPaymentProfileResponse.resultCode = MessageTypeEnum.Ok Then
                blnResult = True
            End If
            '
            'check out "ProcessingResults" to see system messages
            '
        Catch ex As Exception
            Throw ex
        End Try
        Return blnResult
    End Function
#End Region


End Class
