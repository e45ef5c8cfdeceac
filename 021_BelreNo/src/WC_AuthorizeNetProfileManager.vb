' Keeps a program's local payment profiles in step with Authorize.Net customer and payment
' profiles, working through the WC_AuthorizeNet wrapper to meet the IWC_GatewayProfileManager
' contract. Most operations first turn the local profile id into a gateway customer profile id,
' using an external system map row. They then build a wrapper configured from the gateway record,
' copy fields across and call the gateway. A failed gateway call becomes an
' InvalidOperationException that carries the wrapper's ProcessingResult text. A successful
' customer profile creation writes the map row that later lookups depend on, and a successful
' customer profile deletion removes it.
Imports DralaTor
Imports WelviNo

''' <summary>
''' The connection string inherited from WC_DataManagerBase is handed to the gateway, map and
''' profile managers that are built here with ConnectionString, so it must be set before any call
''' that reads gateway or map rows.
''' </summary>
Public Class WC_AuthorizeNetProfileManager
    Inherits WC_DataManagerBase
    Implements IWC_GatewayProfileManager

    ''' <summary>
    ''' TestMode starts False, so the gateway record's IsSandbox flag alone decides test mode until
    ''' a caller sets the property.
    ''' </summary>
    Public Sub New()
        Me.TestMode = False
    End Sub

    ''' <summary>
    ''' When True, every wrapper built by MakeAuthorizeNetInterfaceObject runs in test mode whatever
    ''' the gateway record says; when False, the record's IsSandbox flag decides.
    ''' </summary>
    Public Property TestMode As Boolean Implements IWC_GatewayProfileManager.TestMode
    ''' <summary>
    ''' Private in the class but reachable through the interface, it reads and writes the base
    ''' ConnectionString, so setting it through the interface configures the same connection that
    ''' the internal managers copy.
    ''' </summary>
    Private Property ConnectionString2 As String Implements IWC_GatewayProfileManager.ConnectionString2
        Get
            Return MyBase.ConnectionString
        End Get
        Set(ByVal value As String)
            MyBase.ConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' ProfileId must be positive or an ArgumentException is thrown before any gateway work. The
    ''' gateway ids are written back onto PaymentInfo, and the profile map row is saved only when
    ''' the gateway reports success.
    ''' </summary>
    Public Sub CreateCustomerProfile(PaymentInfo As WC_GatewayPaymentProfile, GatewayId As Integer) Implements IWC_GatewayProfileManager.CreateCustomerProfile
        Dim ProfileMgr As New WC_GatewayProfileManager

        If (PaymentInfo.ProfileId <= 0) Then
            Throw New ArgumentException("ProfileId", "Invalid Profile Id")
        End If

        'setup the WC_AuthorizeNet object to create a customer profile
        Dim AuthNet As WC_AuthorizeNet = MakeAuthorizeNetInterfaceObject(GatewayId)

        'copy all the data into the object for AuthNet
        CopyPaymentInfo(AuthNet, PaymentInfo)

        'create the requested customer profile id
        Dim HasCC As Boolean = (Not String.IsNullOrWhiteSpace(PaymentInfo.CardNumber))
        ' When both an account number and a card number are present, the eCheck branch wins
        ' because it is tested first; for example, non-blank CardNumber and AccountNumber lead to
        ' CreateCustomerProfile(True, False, converted eCheck type).
        Dim HasECheck As Boolean = (Not String.IsNullOrWhiteSpace(PaymentInfo.AccountNumber))
        Dim Result As Boolean = False
        If (HasECheck) Then
            Result = AuthNet.CreateCustomerProfile(True, False, ConvertToAuthNetECheckType(PaymentInfo.ECheckType))
        ElseIf (HasCC) Then
            Result = AuthNet.CreateCustomerProfile(True, True, ws_AuthorizeNetServiceAPI.EcheckTypeEnum.WEB)
        Else
            ' With neither a card number nor an account number, the wrapper is still called, with
            ' False, True and the WEB eCheck type.
            Result = AuthNet.CreateCustomerProfile(False, True, ws_AuthorizeNetServiceAPI.EcheckTypeEnum.WEB)
        End If

        'copy the gateway ids back into the payment info
        PaymentInfo.CcCustomerProfileId = AuthNet.CustomerProfileID
        ' The ids are copied back before the result is checked, so on failure PaymentInfo still
        ' carries whatever ids the wrapper holds when the exception is raised.
        PaymentInfo.CcPaymentProfileId = AuthNet.CustomerPaymentProfileID

        'if processing failed then raise an exception with the error message
        If Not Result Then
            Throw New InvalidOperationException(AuthNet.ProcessingResult)
        Else
            ' This map row is what GetCustomerProfile, UpdateCustomerProfile,
            ' DeleteCustomerProfile and the payment profile methods look up; without it they treat
            ' the profile as having no gateway customer.
            SaveAuthorizeNetCustomerProfileIdForBelbeNixProfileId(PaymentInfo.CcCustomerProfileId, PaymentInfo.ProfileId)
        End If
    End Sub

    ''' <summary>
    ''' Returns Nothing when the local profile has no mapped customer id, or when the gateway
    ''' returns no profile; otherwise it returns the email and every masked payment profile that has
    ''' a payment item.
    ''' </summary>
    Public Function GetCustomerProfile(ProfileId As Integer, GatewayId As Integer) As WC_GatewayCustomerProfile Implements IWC_GatewayProfileManager.GetCustomerProfile
        Dim ProfileMgr As New WC_GatewayProfileManager With {.ConnectionString = ConnectionString}

        'get the customer profile id in authorize.net that goes with the BelbeNix Profile
        Dim CustomerProfileID As Long = GetAuthorizeNetCustomerProfileIdFromBelbenixProfileId(ProfileId)
        If CustomerProfileID <= 0 Then
            Return Nothing
        End If

        'setup the WC_AuthorizeNet object to retrieve a customer profile
        Dim AuthNet As WC_AuthorizeNet = MakeAuthorizeNetInterfaceObject(GatewayId)

        AuthNet.CustomerProfileID = CustomerProfileID
        Dim authNetProfile As ws_AuthorizeNetServiceAPI.CustomerProfileMaskedType = AuthNet.GetCustomerProfile

        ' A gateway lookup that yields Nothing falls through to the final Return Nothing, so
        ' callers cannot tell an unmapped profile from one the gateway did not return.
        If Not (authNetProfile Is Nothing) Then
            'copy it into the return value
            Dim returnValue As New WC_GatewayCustomerProfile With {.ProfileId = ProfileId, .Email = authNetProfile.email, .GatewayType = CCGatewayType.AuthorizeNet}
            returnValue.PaymentProfiles = New List(Of WC_GatewayPaymentProfile)
            If Not (authNetProfile.paymentProfiles Is Nothing) Then
                ' Payment profiles whose payment.Item is Nothing are left out, so the returned
                ' list can be shorter than the gateway's list, and it stays empty rather than
                ' Nothing when the gateway sends no payment profiles.
                For Each Profile In authNetProfile.paymentProfiles.Where(Function(p As ws_AuthorizeNetServiceAPI.CustomerPaymentProfileMaskedType) (Not p.payment.Item Is Nothing))
                    Dim NewPaymentProfile = New WC_GatewayPaymentProfile With {.CcCustomerProfileId = CustomerProfileID, .ProfileId = ProfileId, .Email = authNetProfile.email, .GatewayType = CCGatewayType.AuthorizeNet}
                    ' Each entry starts with the customer id, local id and email, then
                    ' CopyPaymentInfo overlays the gateway payment profile id plus the bill-to and
                    ' masked payment fields.
                    CopyPaymentInfo(NewPaymentProfile, Profile)
                    returnValue.PaymentProfiles.Add(NewPaymentProfile)
                Next
            End If
            Return returnValue
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Only the customer id, local profile id and email are sent. An unmapped profile returns
    ''' quietly, with no gateway call and no creation, unlike UpdatePaymentProfile.
    ''' </summary>
    Public Sub UpdateCustomerProfile(CustomerProfile As WC_GatewayCustomerProfile, GatewayId As Integer) Implements IWC_GatewayProfileManager.UpdateCustomerProfile
        Dim ProfileMgr As New WC_GatewayProfileManager()

        'Perform basic validation
        If (CustomerProfile.ProfileId <= 0) Then
            Throw New ArgumentException("ProfileId", "Invalid Profile Id")
        End If

        Dim CustomerProfileID As Long = GetAuthorizeNetCustomerProfileIdFromBelbenixProfileId(CustomerProfile.ProfileId)

        If CustomerProfileID <= 0 Then
            Return
        End If

        'setup the WC_AuthorizeNet object to update on the specified customer profile
        Dim AuthNet As WC_AuthorizeNet = MakeAuthorizeNetInterfaceObject(GatewayId)

        'copy the data input by caller onto object
        AuthNet.CustomerProfileID = CustomerProfileID
        AuthNet.ProfileID = CustomerProfile.ProfileId
        AuthNet.Email = CustomerProfile.Email

        'update the customer profile on authorize.net
        Dim Result As Boolean = AuthNet.UpdateCustomerProfile()
        If Not (Result) Then
            'throw an error message if it failed
            Throw New InvalidOperationException(AuthNet.ProcessingResult)
        End If
    End Sub

    Public Sub DeleteCustomerProfile(ProfileId As Integer, GatewayId As Integer) Implements IWC_GatewayProfileManager.DeleteCustomerProfile
        Dim ProfileMgr As New WC_GatewayProfileManager

        'get the customer profile id in authorize.net that goes with the BelbeNix Profile
        Dim CustomerProfileID As Long = GetAuthorizeNetCustomerProfileIdFromBelbenixProfileId(ProfileId)
        ' With no mapped customer id there is nothing to delete, so the call ends without touching
        ' the gateway or the map.
        If CustomerProfileID <= 0 Then
            Return
        End If

        'setup the WC_AuthorizeNet object to delete the customer profile
        Dim AuthNet As WC_AuthorizeNet = MakeAuthorizeNetInterfaceObject(GatewayId)

        AuthNet.CustomerProfileID = CustomerProfileID
        Dim Result As Boolean = AuthNet.DeleteCustomerProfile()
        If Not (Result) Then
            'throw an error message if deletion failed
            Throw New InvalidOperationException(AuthNet.ProcessingResult)
        End If

        ' The map row is removed only after the gateway delete succeeds; if the gateway call
        ' fails, the exception leaves the row in place so a retry can still find the customer id.
        DeleteAuthorizeNetCustomerProfileIdFromBelbenixProfileId(ProfileId)

    End Sub

    ''' <summary>
    ''' ProfileId must be positive. A GatewayId of zero or less is replaced by the default gateway
    ''' id, and a default of 0 is rejected; for example, GatewayId -1 with a default of 3 proceeds
    ''' on gateway 3.
    ''' </summary>
    Public Function CreatePaymentProfile(PaymentInfo As WC_GatewayPaymentProfile, GatewayId As Integer) As WC_GatewayPaymentProfile Implements IWC_GatewayProfileManager.CreatePaymentProfile
        Dim ProfileMgr As New WC_GatewayProfileManager With {.ConnectionString = ConnectionString}

        'validate the incoming data
        If (PaymentInfo.ProfileId <= 0) Then
            Throw New ArgumentException("ProfileId", "Invalid Profile Id")
        End If

        If (GatewayId <= 0) Then
            Dim GatewayMgr As New WC_CCGatewaysManager With {.ConnectionString = ConnectionString}
            GatewayId = GatewayMgr.GetDefaultCCGatewayID()
        End If
        If (GatewayId = 0) Then
            Throw New ArgumentException("GatewayId", "Invalid Gateway Id")
        End If

        'get the customer profile id in authorize.net that goes with the BelbeNix Profile
        Dim CustomerProfileID As Long = GetAuthorizeNetCustomerProfileIdFromBelbenixProfileId(PaymentInfo.ProfileId)

        ' An unmapped profile gets a new customer profile built from PaymentInfo, and that call
        ' also saves the map row. PaymentInfo is returned carrying the ids that call wrote back.
        If (CustomerProfileID <= 0) Then
            'no customer profile was found, so create one for this profile
            CreateCustomerProfile(PaymentInfo, GatewayId)
            Return PaymentInfo
        Else
            'setup the WC_AuthorizeNet object to create a payment profile
            Dim AuthNet As WC_AuthorizeNet = MakeAuthorizeNetInterfaceObject(GatewayId)

            'copy all the data into the object for AuthNet
            CopyPaymentInfo(AuthNet, PaymentInfo)

            'create the requested payment profile
            AuthNet.CustomerProfileID = CustomerProfileID
            Dim HasCC As Boolean = (Not String.IsNullOrWhiteSpace(PaymentInfo.CardNumber))
            Dim HasECheck As Boolean = (Not String.IsNullOrWhiteSpace(PaymentInfo.AccountNumber))
            Dim Result As Boolean = False
            ' Here a card number wins when both are present, which is the opposite of
            ' CreateCustomerProfile. HasCC is passed through, so it is True in this branch and
            ' False in the eCheck branch.
            If (HasCC) Then
                Result = AuthNet.CreateCustomerPaymentProfile(HasCC, ws_AuthorizeNetServiceAPI.EcheckTypeEnum.WEB)
            Else
                Result = AuthNet.CreateCustomerPaymentProfile(HasCC, ConvertToAuthNetECheckType(PaymentInfo.ECheckType))
            End If

            'copy the gateway ids back into the payment info
            PaymentInfo.CcCustomerProfileId = AuthNet.CustomerProfileID
            ' The new gateway ids are copied back before the result is checked, so a failed call
            ' still leaves the wrapper's ids on PaymentInfo.
            PaymentInfo.CcPaymentProfileId = AuthNet.CustomerPaymentProfileID

            'if processing failed then raise an exception with the error message
            If Not Result Then
                Throw New InvalidOperationException(AuthNet.ProcessingResult)
            End If

            Return PaymentInfo
        End If
    End Function

    ''' <summary>
    ''' Returns Nothing when the local profile is unmapped or the gateway finds no payment profile
    ''' for the given id.
    ''' </summary>
    Public Function GetPaymentProfile(ProfileId As Integer, GatewayId As Integer, AuthorizeNetPaymentProfileId As Integer) As WC_GatewayPaymentProfile Implements IWC_GatewayProfileManager.GetPaymentProfile
        Dim ProfileMgr As New WC_GatewayProfileManager

        'get the customer profile id in authorize.net that goes with the BelbeNix Profile
        Dim CustomerProfileID As Long = GetAuthorizeNetCustomerProfileIdFromBelbenixProfileId(ProfileId)
        If CustomerProfileID <= 0 Then
            Return Nothing
        End If

        'setup the WC_AuthorizeNet object to retrieve a payment profile
        Dim AuthNet As WC_AuthorizeNet = MakeAuthorizeNetInterfaceObject(GatewayId)

        AuthNet.CustomerProfileID = CustomerProfileID
        AuthNet.CustomerPaymentProfileID = AuthorizeNetPaymentProfileId
        Dim authNetPaymentProfile As ws_AuthorizeNetServiceAPI.CustomerPaymentProfileMaskedType = AuthNet.GetCustomerPaymentProfile

        Dim returnValue As WC_GatewayPaymentProfile = Nothing
        If Not (authNetPaymentProfile Is Nothing) Then
            'copy it into the return value
            returnValue = New WC_GatewayPaymentProfile With {.ProfileId = ProfileId, .CcCustomerProfileId = CustomerProfileID, .CcPaymentProfileId = AuthorizeNetPaymentProfileId, .GatewayType = CCGatewayType.AuthorizeNet}
            ' CopyPaymentInfo replaces CcPaymentProfileId with the gateway's
            ' customerPaymentProfileId, and fills only the bill-to, bank or card fields the
            ' gateway returned.
            CopyPaymentInfo(returnValue, authNetPaymentProfile)
        End If
        Return returnValue
    End Function

    ''' <summary>
    ''' ProfileId must be positive. An unmapped profile gets a new customer profile from PaymentInfo
    ''' instead of an update, and AuthorizeNetPaymentProfileId is ignored in that path.
    ''' </summary>
    Public Sub UpdatePaymentProfile(PaymentInfo As WC_GatewayPaymentProfile, GatewayId As Integer, AuthorizeNetPaymentProfileId As Integer) Implements IWC_GatewayProfileManager.UpdatePaymentProfile
        Dim ProfileMgr As New WC_GatewayProfileManager

        'validate the incoming data
        If (PaymentInfo.ProfileId <= 0) Then
            Throw New ArgumentException("ProfileId", "Invalid Profile Id")
        End If

        'get the customer profile id in authorize.net that goes with the BelbeNix Profile
        Dim CustomerProfileID As Long = GetAuthorizeNetCustomerProfileIdFromBelbenixProfileId(PaymentInfo.ProfileId)

        If (CustomerProfileID <= 0) Then
            'no customer profile was found, so create one for this profile
            CreateCustomerProfile(PaymentInfo, GatewayId)
            Return
        End If

        'setup the WC_AuthorizeNet object to update a payment profile
        Dim AuthNet As WC_AuthorizeNet = MakeAuthorizeNetInterfaceObject(GatewayId)

        'copy all the data into the object for AuthNet
        CopyPaymentInfo(AuthNet, PaymentInfo)

        'update the requested payment profile
        AuthNet.CustomerProfileID = CustomerProfileID
        ' These assignments run after CopyPaymentInfo, so the mapped customer id and the
        ' AuthorizeNetPaymentProfileId argument override any ids that PaymentInfo carried.
        AuthNet.CustomerPaymentProfileID = AuthorizeNetPaymentProfileId
        Dim Result As Boolean = AuthNet.UpdateCustomerPaymentProfile(False)

        'if processing failed then raise an exception with the error message
        If Not Result Then
            Throw New InvalidOperationException(AuthNet.ProcessingResult)
        End If
    End Sub

    ''' <summary>
    ''' Only the payment profile is deleted; the customer profile and its map row stay, so later
    ''' calls for this local profile still find the customer id.
    ''' </summary>
    Public Sub DeletePaymentProfile(ProfileId As Integer, GatewayId As Integer, AuthorizeNetPaymentProfileId As Integer) Implements IWC_GatewayProfileManager.DeletePaymentProfile
        Dim ProfileMgr As New WC_GatewayProfileManager

        'get the customer profile id in authorize.net that goes with the BelbeNix Profile
        Dim CustomerProfileID As Long = GetAuthorizeNetCustomerProfileIdFromBelbenixProfileId(ProfileId)
        If CustomerProfileID <= 0 Then
            Return
        End If

        'setup the WC_AuthorizeNet object to delete the payment profile identified
        Dim AuthNet As WC_AuthorizeNet = MakeAuthorizeNetInterfaceObject(GatewayId)

        AuthNet.CustomerProfileID = CustomerProfileID
        AuthNet.CustomerPaymentProfileID = AuthorizeNetPaymentProfileId
        Dim Result As Boolean = AuthNet.DeleteCustomerPaymentProfile()
        If Not (Result) Then
            'throw an error message if deletion failed
            Throw New InvalidOperationException(AuthNet.ProcessingResult)
        End If
    End Sub

    ''' <summary>
    ''' Loads the gateway record for GatewayId and sets the wrapper's API login, transaction key and
    ''' test mode. Each public operation builds a fresh wrapper through this method, so no gateway
    ''' state is carried between calls.
    ''' </summary>
    Private Function MakeAuthorizeNetInterfaceObject(GatewayId) As WC_AuthorizeNet
        Dim AuthNet As New WC_AuthorizeNet
        Dim CcGw As WC_CCGateways = New WC_CCGatewaysManager With {.ConnectionString = ConnectionString}.GetCCGatewayByCCGatewayID(GatewayId)
        AuthNet.TransactionKey = CcGw.AuthNet_APITranKey
        AuthNet.Username = CcGw.AuthNet_APILogin
        AuthNet.IsTestMode = Me.TestMode
        ' The test mode result is TestMode Or IsSandbox: True plus a live gateway gives test mode,
        ' and False plus a sandbox gateway also gives test mode.
        If Not (AuthNet.IsTestMode) Then
            AuthNet.IsTestMode = CcGw.IsSandbox
        End If
        Return AuthNet
    End Function

    ''' <summary>
    ''' Fills the wrapper from a local payment profile, ids included, and converts the account type.
    ''' It turns the free-form expiration string into a numeric month and year.
    ''' </summary>
    Private Sub CopyPaymentInfo(WCAuthorizeNet As WC_AuthorizeNet, PaymentInfo As WC_GatewayPaymentProfile)
        'copy the data into the object for AuthNet
        WCAuthorizeNet.CustomerProfileID = PaymentInfo.CcCustomerProfileId
        WCAuthorizeNet.CustomerPaymentProfileID = PaymentInfo.CcPaymentProfileId
        WCAuthorizeNet.ProfileID = PaymentInfo.ProfileId
        WCAuthorizeNet.Email = PaymentInfo.Email
        WCAuthorizeNet.FirstName = PaymentInfo.FirstName
        WCAuthorizeNet.LastName = PaymentInfo.LastName
        WCAuthorizeNet.Company = PaymentInfo.Company
        WCAuthorizeNet.Address = PaymentInfo.Address
        WCAuthorizeNet.City = PaymentInfo.City
        WCAuthorizeNet.State = PaymentInfo.State
        WCAuthorizeNet.Zip = PaymentInfo.Zip
        WCAuthorizeNet.Country = PaymentInfo.Country
        WCAuthorizeNet.PhoneNumber = PaymentInfo.Phone
        WCAuthorizeNet.AccountNumber = PaymentInfo.AccountNumber
        WCAuthorizeNet.BankName = PaymentInfo.BankName
        WCAuthorizeNet.RoutingNumber = PaymentInfo.RoutingNumber
        WCAuthorizeNet.NameOnAccount = PaymentInfo.NameOnAccount
        WCAuthorizeNet.AccountType = ConvertToAuthNetBankAccountType(PaymentInfo.AccountType)

        'The credit card expiration date comes in MMyy format, for instance 0525 or 05-25 or 05/25.
        'Split it on the non-numeric characters and pass only the numeric month and year to AuthorizeNet.
        '====================================================================================================================
        Dim returnValue As List(Of String) = New List(Of String)
        Dim intYear As Integer = 0
        Dim intMonth As Integer = 0
        If String.IsNullOrWhiteSpace(PaymentInfo.ExpirationDate) = False Then
            ' Splitting on each non-digit character gives one token for "0525" and two tokens,
            ' "05" and "25", for "05/25" or "05-25".
            returnValue = System.Text.RegularExpressions.Regex.Split(CStr(PaymentInfo.ExpirationDate), "\D").ToList
            ' A single four-digit token is read as MMyy: "0525" gives month 5 and year 25.
            If (returnValue IsNot Nothing AndAlso returnValue.Count = 1 AndAlso returnValue(0).Length = 4) Then
                Integer.TryParse(returnValue(0).Substring(0, 2), intMonth)
                Integer.TryParse(returnValue(0).Substring(2, 2), intYear)
            Else
                ' Otherwise the first token is the month and the second the year, so "05/2025"
                ' gives month 5 and year 2025; a token that does not parse leaves that part at 0.
                If (returnValue IsNot Nothing AndAlso returnValue.Count > 0) Then
                    Integer.TryParse(returnValue(0), intMonth)
                End If
                If (returnValue IsNot Nothing AndAlso returnValue.Count > 1) Then
                    Integer.TryParse(returnValue(1), intYear)
                End If
            End If
        End If
        '=====================================================================================================================

        WCAuthorizeNet.CardNumber = PaymentInfo.CardNumber
        ' A blank or unparseable expiration date reaches the wrapper as month 0 and year 0.
        WCAuthorizeNet.MonthExpires = intMonth
        WCAuthorizeNet.YearExpires = intYear
        WCAuthorizeNet.SecurityCode = PaymentInfo.CardCode
    End Sub

    ''' <summary>
    ''' Fills a local payment profile from a masked gateway payment profile. Fields are overwritten
    ''' only for parts the gateway returned, so a missing bill-to or payment section leaves the
    ''' caller's existing values in place.
    ''' </summary>
    Private Sub CopyPaymentInfo(PaymentInfo As WC_GatewayPaymentProfile, AuthorizePaymentProfile As ws_AuthorizeNetServiceAPI.CustomerPaymentProfileMaskedType)
        'copy the payment profile id
        PaymentInfo.CcPaymentProfileId = AuthorizePaymentProfile.customerPaymentProfileId

        'copy the billto data
        If (Not AuthorizePaymentProfile.billTo Is Nothing) Then
            ' The name and address fields are read through a cast to NameAndAddressType, while the
            ' phone number is read straight from billTo.
            PaymentInfo.FirstName = CType(AuthorizePaymentProfile.billTo, ws_AuthorizeNetServiceAPI.NameAndAddressType).firstName
            PaymentInfo.LastName = CType(AuthorizePaymentProfile.billTo, ws_AuthorizeNetServiceAPI.NameAndAddressType).lastName
            PaymentInfo.Company = CType(AuthorizePaymentProfile.billTo, ws_AuthorizeNetServiceAPI.NameAndAddressType).company
            PaymentInfo.Address = CType(AuthorizePaymentProfile.billTo, ws_AuthorizeNetServiceAPI.NameAndAddressType).address
            PaymentInfo.City = CType(AuthorizePaymentProfile.billTo, ws_AuthorizeNetServiceAPI.NameAndAddressType).city
            PaymentInfo.State = CType(AuthorizePaymentProfile.billTo, ws_AuthorizeNetServiceAPI.NameAndAddressType).state
            PaymentInfo.Zip = CType(AuthorizePaymentProfile.billTo, ws_AuthorizeNetServiceAPI.NameAndAddressType).zip
            PaymentInfo.Country = CType(AuthorizePaymentProfile.billTo, ws_AuthorizeNetServiceAPI.NameAndAddressType).country
            PaymentInfo.Phone = AuthorizePaymentProfile.billTo.phoneNumber
        End If

        'copy the bank account data
        If (Not AuthorizePaymentProfile.payment Is Nothing _
                AndAlso (Not AuthorizePaymentProfile.payment.Item Is Nothing) _
                AndAlso TypeOf AuthorizePaymentProfile.payment.Item Is ws_AuthorizeNetServiceAPI.BankAccountMaskedType) Then
            ' The masked bank values are stored as returned, so the routing and account numbers on
            ' PaymentInfo are the gateway's masked forms.
            With CType(AuthorizePaymentProfile.payment.Item, ws_AuthorizeNetServiceAPI.BankAccountMaskedType)
                PaymentInfo.RoutingNumber = .routingNumber
                PaymentInfo.AccountNumber = .accountNumber
                PaymentInfo.AccountType = ConvertFromAuthNetBankAccountType(.accountType)
                PaymentInfo.NameOnAccount = .nameOnAccount
                PaymentInfo.BankName = .bankName
            End With
        End If

        'copy the credit card account data
        If (Not AuthorizePaymentProfile.payment Is Nothing _
            AndAlso (Not AuthorizePaymentProfile.payment.Item Is Nothing) _
            AndAlso TypeOf AuthorizePaymentProfile.payment.Item Is ws_AuthorizeNetServiceAPI.CreditCardMaskedType) Then
            ' The card number and expiration date are the gateway's masked values and are stored
            ' as returned, not in the MMyy form that the other CopyPaymentInfo parses.
            With CType(AuthorizePaymentProfile.payment.Item, ws_AuthorizeNetServiceAPI.CreditCardMaskedType)
                PaymentInfo.CardNumber = .cardNumber
                PaymentInfo.ExpirationDate = .expirationDate
                PaymentInfo.CardType = .cardType
            End With
        End If


    End Sub

    ''' <summary>
    ''' Maps the local bank account type to the gateway enum, and any value outside the three cases
    ''' falls back to CHECKING.
    ''' </summary>
    Public Shared Function ConvertToAuthNetBankAccountType(WcBankAccountType As WC_GatewayPaymentProfile.BankAccountTypeEnum) As ws_AuthorizeNetServiceAPI.BankAccountTypeEnum
        Dim returnValue As ws_AuthorizeNetServiceAPI.BankAccountTypeEnum = ws_AuthorizeNetServiceAPI.BankAccountTypeEnum.CHECKING
        Select Case WcBankAccountType
            Case WC_GatewayPaymentProfile.BankAccountTypeEnum.Checking
                returnValue = ws_AuthorizeNetServiceAPI.BankAccountTypeEnum.CHECKING
            Case WC_GatewayPaymentProfile.BankAccountTypeEnum.Savings
                returnValue = ws_AuthorizeNetServiceAPI.BankAccountTypeEnum.SAVINGS
            Case WC_GatewayPaymentProfile.BankAccountTypeEnum.BusinessChecking
                returnValue = ws_AuthorizeNetServiceAPI.BankAccountTypeEnum.BUSINESSCHECKING
        End Select
        Return returnValue
    End Function

    ''' <summary>
    ''' Reverse of ConvertToAuthNetBankAccountType; any gateway value outside the three cases
    ''' becomes Checking.
    ''' </summary>
    Public Shared Function ConvertFromAuthNetBankAccountType(AuthNetBankAccountType As ws_AuthorizeNetServiceAPI.BankAccountTypeEnum) As WC_GatewayPaymentProfile.BankAccountTypeEnum
        Dim returnValue As WC_GatewayPaymentProfile.BankAccountTypeEnum = WC_GatewayPaymentProfile.BankAccountTypeEnum.Checking
        Select Case AuthNetBankAccountType
            Case ws_AuthorizeNetServiceAPI.BankAccountTypeEnum.CHECKING
                returnValue = WC_GatewayPaymentProfile.BankAccountTypeEnum.Checking
            Case ws_AuthorizeNetServiceAPI.BankAccountTypeEnum.SAVINGS
                returnValue = WC_GatewayPaymentProfile.BankAccountTypeEnum.Savings
            Case ws_AuthorizeNetServiceAPI.BankAccountTypeEnum.BUSINESSCHECKING
                returnValue = WC_GatewayPaymentProfile.BankAccountTypeEnum.BusinessChecking
        End Select
        Return returnValue
    End Function


    ''' <summary>
    ''' Maps the local check authorization method to the gateway eCheck type, and any unmatched
    ''' value falls back to WEB.
    ''' </summary>
    Public Shared Function ConvertToAuthNetECheckType(WcAuthMethod As WC_GatewayPaymentProfile.CheckAuthMethodEnum) As ws_AuthorizeNetServiceAPI.EcheckTypeEnum
        Dim returnValue As ws_AuthorizeNetServiceAPI.EcheckTypeEnum = ws_AuthorizeNetServiceAPI.EcheckTypeEnum.WEB
        Select Case WcAuthMethod
            Case WC_GatewayPaymentProfile.CheckAuthMethodEnum.ccd
                returnValue = ws_AuthorizeNetServiceAPI.EcheckTypeEnum.CCD
            Case WC_GatewayPaymentProfile.CheckAuthMethodEnum.ppd
                returnValue = ws_AuthorizeNetServiceAPI.EcheckTypeEnum.PPD
            Case WC_GatewayPaymentProfile.CheckAuthMethodEnum.tel
                returnValue = ws_AuthorizeNetServiceAPI.EcheckTypeEnum.TEL
            Case WC_GatewayPaymentProfile.CheckAuthMethodEnum.web
                returnValue = ws_AuthorizeNetServiceAPI.EcheckTypeEnum.WEB
        End Select
        Return returnValue
    End Function

    ''' <summary>
    ''' Reverse of ConvertToAuthNetECheckType; any gateway value outside the four cases becomes web.
    ''' </summary>
    Public Shared Function ConvertFromAuthNetECheckType(AuthNetECheckType As ws_AuthorizeNetServiceAPI.EcheckTypeEnum) As WC_GatewayPaymentProfile.CheckAuthMethodEnum
        Dim returnValue As WC_GatewayPaymentProfile.CheckAuthMethodEnum = WC_GatewayPaymentProfile.CheckAuthMethodEnum.web
        Select Case AuthNetECheckType
            Case ws_AuthorizeNetServiceAPI.EcheckTypeEnum.CCD
                returnValue = WC_GatewayPaymentProfile.CheckAuthMethodEnum.ccd
            Case ws_AuthorizeNetServiceAPI.EcheckTypeEnum.PPD
                returnValue = WC_GatewayPaymentProfile.CheckAuthMethodEnum.ppd
            Case ws_AuthorizeNetServiceAPI.EcheckTypeEnum.TEL
                returnValue = WC_GatewayPaymentProfile.CheckAuthMethodEnum.tel
            Case ws_AuthorizeNetServiceAPI.EcheckTypeEnum.WEB
                returnValue = WC_GatewayPaymentProfile.CheckAuthMethodEnum.web
        End Select
        Return returnValue
    End Function

    ''' <summary>
    ''' Upserts the map row that links a local profile id to its gateway customer profile id: an
    ''' existing row gets the new external id, otherwise a row is inserted.
    ''' </summary>
    Private Sub SaveAuthorizeNetCustomerProfileIdForBelbeNixProfileId(AuthorizeNetCustomerProfileId As Integer, BelbeNixProfileId As Integer)
        Dim EsMgr As New WC_ExternalSystemMapManager With {.ConnectionString = ConnectionString}
        Dim EsMap As WC_ExternalSystemMap = GetMapForAuthorizeNetCustomerProfileIdFromBelbenixProfileId(BelbeNixProfileId)
        If Not (EsMap Is Nothing) Then
            EsMap.ExternalID = AuthorizeNetCustomerProfileId
            EsMgr.Update(EsMap)
        Else
            EsMap = New WC_ExternalSystemMap
            EsMap.ExternalID = AuthorizeNetCustomerProfileId
            ' These two type values must match the lookup in
            ' GetMapForAuthorizeNetCustomerProfileIdFromBelbenixProfileId. If they differ, the
            ' lookup cannot find the saved row and a second row is inserted each time.
            EsMap.ExternalIDType = WC_ExternalSystemMap.ExternalIDTypeEnum.AuthorizeNetCustomerProfile
            EsMap.WCID = BelbeNixProfileId
            EsMap.WCIDType = WC_ExternalSystemMap.WCIDTypeEnum.Profile
            EsMgr.Insert(EsMap)
        End If
    End Sub

    ''' <summary>
    ''' The lookup key is the local profile id with the Profile WCID type and the
    ''' AuthorizeNetCustomerProfile external type; the save and delete paths both find their row
    ''' through this method.
    ''' </summary>
    Private Function GetMapForAuthorizeNetCustomerProfileIdFromBelbenixProfileId(BelbeNixProfileId As Integer) As WC_ExternalSystemMap
        Dim EsMgr As New WC_ExternalSystemMapManager With {.ConnectionString = ConnectionString}
        Dim EsMap As WC_ExternalSystemMap = EsMgr.GetWCSystemMapFromWCID(BelbeNixProfileId, WC_ExternalSystemMap.WCIDTypeEnum.Profile, WC_ExternalSystemMap.ExternalIDTypeEnum.AuthorizeNetCustomerProfile)
        Return EsMap
    End Function

    ''' <summary>
    ''' Returns 0 when no map row exists or when ExternalID is not numeric; every caller treats a
    ''' value of 0 or less as no gateway customer profile.
    ''' </summary>
    Private Function GetAuthorizeNetCustomerProfileIdFromBelbenixProfileId(BelbeNixProfileId As Integer) As Long
        Dim returnValue As Long = 0L

        Dim EsMap As WC_ExternalSystemMap = GetMapForAuthorizeNetCustomerProfileIdFromBelbenixProfileId(BelbeNixProfileId)

        If Not (EsMap Is Nothing) Then
            If (IsNumeric(EsMap.ExternalID)) Then
                ' For example, an ExternalID of "1234" gives 1234, while a non-numeric ExternalID
                ' leaves the result at 0 and GetCustomerProfile then returns Nothing.
                returnValue = EsMap.ExternalID
            End If
        End If

        Return returnValue
    End Function

    ''' <summary>
    ''' Removes the map row for the local profile if one exists, and does nothing when there is
    ''' none.
    ''' </summary>
    Private Sub DeleteAuthorizeNetCustomerProfileIdFromBelbenixProfileId(BelbeNixProfileId As Integer)
        Dim EsMgr As New WC_ExternalSystemMapManager
        Dim EsMap As WC_ExternalSystemMap = GetMapForAuthorizeNetCustomerProfileIdFromBelbenixProfileId(BelbeNixProfileId)

        If Not EsMap Is Nothing Then
            EsMgr.Delete(EsMap)
        End If

    End Sub

End Class
