' Creates and cancels recurring-billing (ARB) subscriptions on a payment gateway and keeps
' matching local ARB records. Each public method looks up the gateway type for a payment type or
' ARB ID, then hands off to a private per-gateway method; only the AuthorizeNet and Beanstream
' types have branches. A create method reads the gateway credentials for the payment type, turns
' the billing record's cycle text into a month count, works out the start date and the amount, and
' fills the gateway service object with card or bank data. When the gateway call succeeds, it
' inserts a card contact row and saves a new ARB record pointing at that row. The ConnectionString
' property is shared by the lookup helpers and passed on to the create methods; the cancel and
' synchronize methods create their data managers without it.
Imports WelviNo
Imports DralaTor
Imports VelvoLin
Imports Belbenix_TPN

''' <summary>
''' Stateless apart from the connection string, so one instance can serve many create and cancel
''' calls in a row.
''' </summary>
Public Class WC_ARBSubscriptionManager
    ''' <summary>
    ''' Connection string used by the gateway-type lookups and passed to the create methods; when
    ''' blank, each manager is left on its own default connection.
    ''' </summary>
    Private mstr_ConnectionString As String

    ''' <summary>
    ''' Numeric codes for gateway providers; the dispatch code below switches on
    ''' WC_GatewayTypeManager.GatewayType instead of this enum.
    ''' </summary>
    Protected Enum GatewayProvider
        None = 0
        AuthNet = 1
        TPN = 2
        PayPal = 3
        Beanstream = 4
    End Enum

    ''' <summary>
    ''' Set this before any call if the managers should use a connection other than their defaults.
    ''' </summary>
    Public Property ConnectionString() As String
        Get
            Return mstr_ConnectionString
        End Get
        Set(ByVal value As String)
            mstr_ConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Creates a subscription for an existing billing record by ID. For AuthorizeNet the string
    ''' returned is the gateway subscription ID on success or the processing message on failure; for
    ''' Beanstream it is the processing message in both cases; for any other gateway type it stays
    ''' empty. Passing no startDateOverride leaves it at Date's default value, which the
    ''' AuthorizeNet path treats as "use the billing anchor date".
    ''' </summary>
    Public Function CreateARBSubscription(intBillingID As Integer, strFirstName As String, strLastName As String, strAddress As String, strCity As String, strState As String, strZip As String, strCountry As String, strPhone As String, intPaymentTypeID As Integer, strCompany As String, strDescription As String, intBillingCycleOccurrences As Integer, Optional aryCC() As Object = Nothing, Optional aryACH() As Object = Nothing, Optional startDateOverride As Date = Nothing) As String
        Dim strResult As String = String.Empty
        ' The gateway type comes from the first gateway record set up for this payment type.
        Dim gateway As WC_GatewayTypeManager.GatewayType = GetGatewayTypeFromPaymentTypeID(intPaymentTypeID)

        Select Case gateway
            Case WC_GatewayTypeManager.GatewayType.AuthorizeNet
                ' Only this branch passes startDateOverride along.
                strResult = CreateARBSubscription_AuthNet(intBillingID, strFirstName, strLastname, strAddress, strCity, strState, strZip, strCountry, strPhone, intPaymentTypeID, strCompany, strDescription, intBillingCycleOccurrences, aryCC, aryACH, startDateOverride, ConnectionString)
            Case WC_GatewayTypeManager.GatewayType.Beanstream
                ' startDateOverride is not passed here, so the Beanstream subscription always
                ' starts on the billing record's anchor date.
                strResult = CreateARBSubscription_Beanstream(intBillingID, strFirstName, strLastname, strAddress, strCity, strState, strZip, strCountry, strPhone, intPaymentTypeID, strCompany, strDescription, intBillingCycleOccurrences, aryCC, aryACH, ConnectionString)
        End Select

        Return strResult
    End Function

    ''' <summary>
    ''' Creates a subscription from a billing object that is already loaded. Both gateway branches
    ''' return the new local ARBID as text on success, not the gateway's subscription ID. Neither
    ''' branch links the ARB back to a billing record. Other gateway types return an empty string.
    ''' </summary>
    Public Function CreateARBSubscription(objBilling As WC_Billing, strFirstName As String, strLastName As String, strAddress As String, strCity As String, strState As String, strZip As String, strCountry As String, strPhone As String, intPaymentTypeID As Integer, strCompany As String, strDescription As String, intBillingCycleOccurrences As Integer, Optional aryCC() As Object = Nothing, Optional aryACH() As Object = Nothing) As String
        Dim strResult As String = String.Empty
        Dim gateway As WC_GatewayTypeManager.GatewayType = GetGatewayTypeFromPaymentTypeID(intPaymentTypeID)

        Select Case gateway
            Case WC_GatewayTypeManager.GatewayType.AuthorizeNet
                strResult = CreateARBSubscription_AuthNet(objBilling, strFirstName, strLastname, strAddress, strCity, strState, strZip, strCountry, strPhone, intPaymentTypeID, strCompany, strDescription, intBillingCycleOccurrences, aryCC, aryACH, ConnectionString)
            Case WC_GatewayTypeManager.GatewayType.Beanstream
                strResult = CreateARBSubscription_Beanstream(objBilling, strFirstName, strLastname, strAddress, strCity, strState, strZip, strCountry, strPhone, intPaymentTypeID, strCompany, strDescription, intBillingCycleOccurrences, aryCC, aryACH, ConnectionString)
        End Select

        Return strResult
    End Function

    ''' <summary>
    ''' Cancels at the gateway and, on success, marks the local ARB inactive. If the ARB's gateway
    ''' is neither AuthorizeNet nor Beanstream, no cancel call is made and the new result object is
    ''' returned with its default values.
    ''' </summary>
    Public Function CancelARBSubscription(intARBID As Integer) As WC_ArbCommandResult
        Dim result As New WC_ArbCommandResult
        ' Throws if no ARB with this ID exists, because the lookup reads the ARB's payment type.
        Dim gateway As WC_GatewayTypeManager.GatewayType = GetGatewayTypeFromArbID(intARBID)

        Select Case gateway
            Case WC_GatewayTypeManager.GatewayType.AuthorizeNet
                result = CancelARBSubscription_AuthNet(intARBID)
            Case WC_GatewayTypeManager.GatewayType.Beanstream
                result = CancelARBSubscription_Beanstream(intARBID)
        End Select

        ' Set after the Select so the caller always learns which gateway type was resolved, even
        ' when no branch ran.
        result.GatewayTypeId = gateway

        Return result
    End Function

    ''' <summary>
    ''' Reconciles each ARB returned by GetUnmatchedArbs with its gateway: an ARB still active at
    ''' AuthorizeNet is cancelled there, and one the gateway reports as finished is only marked
    ''' inactive locally. Each loop pass makes its own database lookups and one gateway status call.
    ''' </summary>
    Public Function SynchronizeARBSubscriptions()
        Dim result

        Dim arbMan As New WC_ARBManager
        Dim ccGatewayMan As New WC_CCGatewaysManager
        Dim unmatched As List(Of WC_ARB) = arbMan.GetUnmatchedArbs("")
        For Each arb In unmatched
            ' Resolved separately for every ARB, because unmatched ARBs can belong to different
            ' payment types and so different gateways.
            Dim gateway As WC_GatewayTypeManager.GatewayType = GetGatewayTypeFromArbID(arb.ARBID)
            Select Case gateway
                Case WC_GatewayTypeManager.GatewayType.AuthorizeNet
                    Dim auth As New WC_AuthorizeNet
                    Dim gateways As New List(Of WC_CCGateways)
                    ' Credentials come from the first gateway record for the ARB's payment type;
                    ' with no record, the service object keeps its default credentials.
                    gateways = ccGatewayMan.GetCCGatewaysListByPaymentIDs({arb.PaymentTypeID}.ToList, "")

                    auth.SubscriptionID = arb.SubscriptionKey
                    If gateways.Count > 0 Then
                        auth.TransactionKey = gateways.FirstOrDefault.AuthNet_APITranKey
                        auth.Username = gateways.FirstOrDefault.AuthNet_APILogin
                    End If
                    ' The status text is compared exactly, so its case must match the literals
                    ' below.
                    Dim status As String = auth.GetARBSubscriptionStatus
                    ' Goes through the full cancel path, which marks the local record inactive
                    ' only if the gateway confirms the cancellation. An "active" status never
                    ' matches the list below, so at most one of the two branches runs.
                    If status = "active" Then
                        'Cancel
                        CancelARBSubscription_AuthNet(arb.ARBID)
                    End If
                    ' These statuses (and the listed code, matched as returned) lead to a local
                    ' inactive flag without any call to the gateway.
                    If {"expired", "suspended", "canceled", "terminated", "E00035"}.Contains(status) Then
                        'Set Inactive
                        arbMan.SetARBRecordInactive(arb.ARBID, Nothing, Nothing)
                    End If
                ' No action is taken for Beanstream ARBs, so they are left as they are.
                Case WC_GatewayTypeManager.GatewayType.Beanstream

            End Select
        Next

        Return result
    End Function

#Region "Authorize.Net"

    ''' <summary>
    ''' AuthorizeNet create for a billing ID. It loads the billing rows for the ID and the gateway
    ''' credentials for the payment type, then sends one subscription request per billing row. On
    ''' success it saves the contact and ARB rows and links the ARB to the billing ID. strResult is
    ''' overwritten on every pass, so with several rows the last one decides the return value; with
    ''' none, an empty string is returned and nothing is sent.
    ''' </summary>
    Private Shared Function CreateARBSubscription_AuthNet(intBillingID As Integer, strFirstName As String, strLastName As String, strAddress As String, strCity As String, strState As String, strZip As String, strCountry As String, strPhone As String, intPaymentTypeID As Integer, strCompany As String, strDescription As String, intBillingCycleOccurrences As Integer, Optional aryCC() As Object = Nothing, Optional aryACH() As Object = Nothing, Optional startDateOverride As Date = Nothing, Optional connectionString As String = "") As String
        Dim strResult As String = ""
        Dim gateway As New WC_CCGateways
        Dim ccgatewayManager As WC_CCGatewaysManager
        Dim billingManager As WC_BillingManager
        Dim billing As New WC_Billing

        ' A blank connection string leaves both managers on their defaults instead of overriding
        ' them with an empty value.
        If Not String.IsNullOrWhiteSpace(connectionString) Then
            ccgatewayManager = New WC_CCGatewaysManager With {.ConnectionString = connectionString}
            billingManager = New WC_BillingManager With {.ConnectionString = connectionString}
        Else
            ccgatewayManager = New WC_CCGatewaysManager
            billingManager = New WC_BillingManager
        End If

        Dim apiTranKey As String = ""
        Dim apiLogin As String = ""
        Dim apiPassword As String = ""
        Dim isSandbox As Boolean = False
        Dim intBillingIDs As New List(Of Integer)
        intBillingIDs.Add(intBillingID)
        Dim lstBillings As New List(Of WC_Billing)
        lstBillings = billingManager.GetBillingList(intBillingIDs)

        Dim lstPaymentTypeIDs As New List(Of Integer)
        lstPaymentTypeIDs.Add(intPaymentTypeID)
        Dim gatewayList As New List(Of WC_CCGateways)
        gatewayList = ccgatewayManager.GetCCGatewaysListByPaymentIDs(lstPaymentTypeIDs, "")
        ' The loop keeps the values of the last gateway record. With no record, the key and login
        ' stay empty and sandbox mode stays off.
        For Each gate As WC_CCGateways In gatewayList
            apiTranKey = gate.AuthNet_APITranKey
            apiLogin = gate.AuthNet_APILogin
            apiPassword = gate.AuthNet_Password
            isSandbox = gate.IsSandbox
        Next
        ' Reuses the billing variable declared above as the loop variable.
        For Each billing In lstBillings
            Dim objServiceAuthNet As New WC_AuthorizeNet
            objServiceAuthNet.IsTestMode = isSandbox
            objServiceAuthNet.TransactionKey = apiTranKey
            objServiceAuthNet.Username = apiLogin

            objServiceAuthNet.BillingCycleIntervalUnits = WC_AuthorizeNet.BillingCycleIntervalUnitsEnum.Months
            objServiceAuthNet.BillingCycleOccurrences = intBillingCycleOccurrences
            ' Exact, case-sensitive match. Unknown text, including "every month" in lower case,
            ' falls back to 12 months. CalculateARBStartDate lowercases before matching, so the
            ' two can disagree for the same record.
            Select Case billing.BillingCycle
                Case "Every 12 Months"
                    objServiceAuthNet.BillingCycle = 12
                Case "Every 6 Months"
                    objServiceAuthNet.BillingCycle = 6
                Case "Every 3 Months"
                    objServiceAuthNet.BillingCycle = 3
                Case "Every Month"
                    objServiceAuthNet.BillingCycle = 1
                Case Else
                    objServiceAuthNet.BillingCycle = 12
            End Select

            Dim strFullName As String = ""
            Dim strCCLastFour As String = ""
            ' A Date parameter left out equals Date's default value, so this test tells an
            ' explicit override from none.
            If Not startDateOverride = Nothing Then
                objServiceAuthNet.StartDate = startDateOverride
            Else
                ' Built as month/day/year text, e.g. anchor month 3 and day 15 give "3/15/"
                ' followed by the year. Unlike CalculateARBStartDate, it is not moved forward, so
                ' it can lie in the past.
                objServiceAuthNet.StartDate = billing.AnchorMonth.ToString & "/" & billing.AnchorDay.ToString & "/" & billing.StartingYear.ToString
            End If

            If billing.Taxable Then
                ' Tax is added per cycle and rounded to two places, e.g. 50 + 4.1234 gives 54.12.
                ' The non-taxable amount is passed through unrounded.
                objServiceAuthNet.Amount = Math.Round(billing.AmountPerCycle + billing.TaxAmount, 2)
            Else
                objServiceAuthNet.Amount = billing.AmountPerCycle
            End If

            ' Card layout: index 0 is kept as strFullName and later saved as CCType, 1 is the
            ' number, 2 the security code, 3 the expiry month, 4 the expiry year. When aryCC is
            ' Nothing, aryACH must be supplied, or indexing it throws.
            If Not aryCC Is Nothing Then
                objServiceAuthNet.PaymentType = WC_AuthorizeNet.PaymentTypeEnum.CreditCard
                strFullName = aryCC(0).ToString
                objServiceAuthNet.CardNumber = aryCC(1).ToString
                objServiceAuthNet.SecurityCode = aryCC(2).ToString
                objServiceAuthNet.MonthExpires = CInt(aryCC(3))
                objServiceAuthNet.YearExpires = CInt(aryCC(4))
                ' Right keeps the last four characters; a shorter value is kept whole.
                strCCLastFour = Right(aryCC(1).ToString, 4)
            Else
                objServiceAuthNet.PaymentType = WC_AuthorizeNet.PaymentTypeEnum.BankAccount
                ' Bank layout: 0 name on account, 1 bank name, 2 routing number, 3 account number,
                ' 4 account type text.
                objServiceAuthNet.NameOnAccount = aryACH(0).ToString
                objServiceAuthNet.BankName = aryACH(1).ToString
                objServiceAuthNet.RoutingNumber = aryACH(2).ToString
                objServiceAuthNet.AccountNumber = aryACH(3).ToString
                ' Only the exact texts "Business Checking" and "Checking" are recognised; anything
                ' else, including a misspelling, becomes Savings.
                Select Case aryACH(4).ToString
                    Case "Business Checking"
                        objServiceAuthNet.BankAccountType = WC_AuthorizeNet.BankAccountTypeEnum.BusinessChecking
                    Case "Checking"
                        objServiceAuthNet.BankAccountType = WC_AuthorizeNet.BankAccountTypeEnum.Checking
                    Case Else
                        objServiceAuthNet.BankAccountType = WC_AuthorizeNet.BankAccountTypeEnum.Savings
                End Select
                strCCLastFour = Right(aryACH(3).ToString, 4)
            End If
            objServiceAuthNet.ProfileID = billing.ProfileID
            Dim profileMan As New WC_ProfileManager
            If Not String.IsNullOrWhiteSpace(connectionString) Then
                profileMan.ConnectionString = connectionString
            End If
            Dim objProfile As New WC_Profile
            Dim lstProfileIDs As New List(Of Integer)
            lstProfileIDs.Add(billing.ProfileID)
            Dim lstProfiles As New List(Of WC_Profile)
            ' The email comes from the last profile returned; if there is none, Email is not set
            ' on the request.
            lstProfiles = profileMan.GetProfileList(lstProfileIDs, "")
            For Each objProfile In lstProfiles
                objServiceAuthNet.Email = objProfile.Email
            Next
            objServiceAuthNet.PhoneNumber = strPhone
            objServiceAuthNet.FirstName = strFirstName
            objServiceAuthNet.LastName = strLastname
            objServiceAuthNet.Address = strAddress
            objServiceAuthNet.City = strCity
            objServiceAuthNet.State = strState
            objServiceAuthNet.Zip = strZip
            objServiceAuthNet.Country = strCountry
            objServiceAuthNet.Company = strCompany
            objServiceAuthNet.Description = strDescription

            ' The local rows are written only after the gateway reports success, so a failed
            ' request leaves no ARB or contact row behind.
            If objServiceAuthNet.CreateARBSubscription Then
                strResult = objServiceAuthNet.SubscriptionID.ToString

                Dim memCCContactMan As New WC_CreditCardContactInfoManager
                Dim memCCContact As New WC_CreditCardContactInfo
                Dim memARBMan As New WC_ARBManager
                Dim memARB As New WC_ARB
                If Not String.IsNullOrWhiteSpace(connectionString) Then
                    memCCContactMan.ConnectionString = connectionString
                    memARBMan.ConnectionString = connectionString
                End If
                memCCContact.Address1 = strAddress
                memCCContact.City = strCity
                memCCContact.Country = strCountry
                memCCContact.FirstName = strFirstName
                memCCContact.IsCCAddress = True
                memCCContact.LastName = strLastname
                memCCContact.Zip = strZip
                ' Must run before the ARB is built, because memCCContact.ID is read afterwards for
                ' CC_ContactInfoID.
                memCCContactMan.Insert(memCCContact, Nothing, Nothing)
                Dim intARBID As Integer = 0
                memARB.SubscriptionKey = objServiceAuthNet.SubscriptionID.ToString
                memARB.Last4Digits = strCCLastFour
                memARB.CCType = strFullName
                memARB.PaymentTypeID = intPaymentTypeID
                memARB.ProfileID = billing.ProfileID
                memARB.Inactive = False
                memARB.CC_ContactInfoID = memCCContact.ID
                ' Stores the amount actually sent, including any tax, not the untaxed billing
                ' amount.
                memARB.AmountPerCycle = objServiceAuthNet.Amount
                Dim lstARBs As New List(Of WC_ARB)
                lstARBs.Add(memARB)
                memARBMan.Save(lstARBs)
                ' ARBID is read from the object after Save, so Save has to come first.
                intARBID = memARB.ARBID
                ' Only the billing-ID create paths link the new ARB to the billing record.
                billingManager.UpdateARBBillingInfo(intARBID, intBillingID, Nothing, Nothing)
            Else
                ' A failure also returns a string, so callers must tell a subscription ID apart
                ' from a message themselves.
                strResult = objServiceAuthNet.ProcessingResult
            End If
        Next

        Return strResult
    End Function

    ''' <summary>
    ''' Starts from the billing anchor date and, if that is today or earlier, steps forward by whole
    ''' billing cycles until it lands after today. Example: a 3-month cycle whose anchor is 10
    ''' months back gets 3 added four times (12 months), ending 2 months ahead. AddMonths clamps the
    ''' day, so day 31 plus one month lands on a month's last day, and later steps keep that smaller
    ''' day.
    ''' </summary>
    Private Shared Function CalculateARBStartDate(objBilling As WC_Billing) As Date
        Dim result As New Date
        ' CDate parses the text using the current culture's date order, and it throws if the text
        ' is not a valid date, e.g. day 31 in a 30-day month.
        result = CDate(objBilling.AnchorMonth.ToString & "/" & objBilling.AnchorDay.ToString & "/" & objBilling.StartingYear.ToString)

        Dim intDays As Integer = 0

        ' intDays holds a number of months. Matching is case-insensitive, and any other text,
        ' including the split-payment cycle texts, steps one month at a time.
        Select Case objBilling.BillingCycle.ToLower
            Case "every 12 months"
                intDays = 12
            Case "every 6 months"
                intDays = 6
            Case "every 3 months"
                intDays = 3
            Case Else
                intDays = 1
        End Select

        ' A future anchor is returned unchanged. The loop runs at least once and compares calendar
        ' dates only, so a result equal to today always moves one more cycle.
        If result <= Date.Today Then
            Do
                result = result.AddMonths(intDays)
            Loop Until result.Date > Date.Today
        End If

        Return result
    End Function

    ''' <summary>
    ''' AuthorizeNet create for a billing object that is already loaded. The start date is always
    ''' after today, the sandbox flag is applied only when set, and the whole request plus the local
    ''' saves happen once per profile found. On success it returns the new local ARBID as text; on
    ''' failure, the gateway message.
    ''' </summary>
    Private Shared Function CreateARBSubscription_AuthNet(objBilling As WC_Billing, strFirstName As String, strLastName As String, strAddress As String, strCity As String, strState As String, strZip As String, strCountry As String, strPhone As String, intPaymentTypeID As Integer, strCompany As String, strDescription As String, intBillingCycleOccurrences As Integer, Optional aryCC() As Object = Nothing, Optional aryACH() As Object = Nothing, Optional connectionString As String = "") As String
        Dim strResult As String = ""
        Dim gateway As New WC_CCGateways
        Dim ccgatewayManager As WC_CCGatewaysManager

        If Not String.IsNullOrWhiteSpace(connectionString) Then
            ccgatewayManager = New WC_CCGatewaysManager With {.ConnectionString = connectionString}
            Dim billingManager As New WC_BillingManager With {.ConnectionString = connectionString}
        Else
            ccgatewayManager = New WC_CCGatewaysManager
            Dim billingManager As New WC_BillingManager
        End If

        Dim apiTranKey As String = ""
        Dim apiLogin As String = ""
        Dim apiPassword As String = ""
        Dim isSandbox As Boolean = False
        Dim lstPaymentTypeIDs As New List(Of Integer)
        lstPaymentTypeIDs.Add(intPaymentTypeID)
        Dim gatewayList As New List(Of WC_CCGateways)
        gatewayList = ccgatewayManager.GetCCGatewaysListByPaymentIDs(lstPaymentTypeIDs, "")
        For Each gate As WC_CCGateways In gatewayList
            apiTranKey = gate.AuthNet_APITranKey
            apiLogin = gate.AuthNet_APILogin
            apiPassword = gate.AuthNet_Password
            isSandbox = gate.IsSandbox
        Next

        Dim objServiceAuthNet As New WC_AuthorizeNet

        ' Test mode is only switched on here, never off, so when the gateway record is not sandbox
        ' the service keeps its own default.
        If isSandbox Then
            objServiceAuthNet.IsTestMode = isSandbox
        End If

        objServiceAuthNet.TransactionKey = apiTranKey
        objServiceAuthNet.Username = apiLogin

        objServiceAuthNet.BillingCycleIntervalUnits = WC_AuthorizeNet.BillingCycleIntervalUnitsEnum.Months
        Select Case objBilling.BillingCycle
            Case "Every 12 Months"
                objServiceAuthNet.BillingCycle = 12
            Case "Every 6 Months"
                objServiceAuthNet.BillingCycle = 6
            Case "Every 3 Months"
                objServiceAuthNet.BillingCycle = 3
            ' The split-payment cycle texts are billed monthly, with BillingCycleOccurrences
            ' limiting how many charges are made.
            Case "Every Month", "⅓ per month for 3 months", "½ now, ½ in 90 days"
                objServiceAuthNet.BillingCycle = 1
            Case Else
                objServiceAuthNet.BillingCycle = 12
        End Select

        Dim strFullName As String = ""
        Dim strCCLastFour As String = ""
        ' Unlike the billing-ID overload, there is no start date override here.
        objServiceAuthNet.StartDate = CalculateARBStartDate(objBilling)

        If objBilling.Taxable Then
            objServiceAuthNet.Amount = Math.Round(objBilling.AmountPerCycle + objBilling.TaxAmount, 2)
        Else
            objServiceAuthNet.Amount = objBilling.AmountPerCycle
        End If

        objServiceAuthNet.BillingCycleOccurrences = intBillingCycleOccurrences
        If Not aryCC Is Nothing Then
            objServiceAuthNet.PaymentType = WC_AuthorizeNet.PaymentTypeEnum.CreditCard
            strFullName = aryCC(0).ToString
            objServiceAuthNet.CardNumber = aryCC(1).ToString
            objServiceAuthNet.SecurityCode = aryCC(2).ToString
            objServiceAuthNet.MonthExpires = CInt(aryCC(3))
            objServiceAuthNet.YearExpires = CInt(aryCC(4))
            strCCLastFour = Right(aryCC(1).ToString, 4)
        Else
            objServiceAuthNet.PaymentType = WC_AuthorizeNet.PaymentTypeEnum.BankAccount
            objServiceAuthNet.NameOnAccount = aryACH(0).ToString
            objServiceAuthNet.BankName = aryACH(1).ToString
            objServiceAuthNet.RoutingNumber = aryACH(2).ToString
            objServiceAuthNet.AccountNumber = aryACH(3).ToString
            Select Case aryACH(4).ToString
                Case "Business Checking"
                    objServiceAuthNet.BankAccountType = WC_AuthorizeNet.BankAccountTypeEnum.BusinessChecking
                Case "Checking"
                    objServiceAuthNet.BankAccountType = WC_AuthorizeNet.BankAccountTypeEnum.Checking
                Case Else
                    objServiceAuthNet.BankAccountType = WC_AuthorizeNet.BankAccountTypeEnum.Savings
            End Select
            strCCLastFour = Right(aryACH(3).ToString, 4)
        End If
        ' Card and bank layouts match the billing-ID overload.
        objServiceAuthNet.ProfileID = objBilling.ProfileID
        Dim profileMan As New WC_ProfileManager
        Dim objProfile As New WC_Profile
        If Not String.IsNullOrWhiteSpace(connectionString) Then
            profileMan.ConnectionString = connectionString
        End If
        Dim lstProfileIDs As New List(Of Integer)
        lstProfileIDs.Add(objBilling.ProfileID)
        Dim lstProfiles As New List(Of WC_Profile)
        lstProfiles = profileMan.GetProfileList(lstProfileIDs, "")
        ' The request is sent inside this loop: with no profile for the billing record, nothing is
        ' sent and an empty string comes back; with two profiles, two subscriptions and two ARB
        ' rows would be created.
        For Each objProfile In lstProfiles
            objServiceAuthNet.Email = objProfile.Email
            objServiceAuthNet.PhoneNumber = strPhone
            objServiceAuthNet.FirstName = strFirstName
            objServiceAuthNet.LastName = strLastname
            objServiceAuthNet.Address = strAddress
            objServiceAuthNet.City = strCity
            objServiceAuthNet.State = strState
            objServiceAuthNet.Zip = strZip
            objServiceAuthNet.Country = strCountry
            objServiceAuthNet.Company = strCompany
            objServiceAuthNet.Description = strDescription
            If objServiceAuthNet.CreateARBSubscription Then
                Dim memCCContactMan As New WC_CreditCardContactInfoManager
                Dim memCCContact As New WC_CreditCardContactInfo
                Dim memARBMan As New WC_ARBManager
                Dim memARB As New WC_ARB
                If Not String.IsNullOrWhiteSpace(connectionString) Then
                    memCCContactMan.ConnectionString = connectionString
                    memARBMan.ConnectionString = connectionString
                End If
                memCCContact.Address1 = strAddress
                memCCContact.City = strCity
                memCCContact.Country = strCountry
                memCCContact.FirstName = strFirstName
                memCCContact.IsCCAddress = True
                memCCContact.LastName = strLastname
                memCCContact.Zip = strZip
                memCCContactMan.Insert(memCCContact, Nothing, Nothing)
                Dim intARBID As Integer = 0
                memARB.SubscriptionKey = objServiceAuthNet.SubscriptionID.ToString
                memARB.Last4Digits = strCCLastFour
                memARB.CCType = strFullName
                memARB.PaymentTypeID = intPaymentTypeID
                memARB.ProfileID = objBilling.ProfileID
                memARB.Inactive = False
                memARB.CC_ContactInfoID = memCCContact.ID
                memARB.AmountPerCycle = objServiceAuthNet.Amount
                Dim lstARBs As New List(Of WC_ARB)
                lstARBs.Add(memARB)
                memARBMan.Save(lstARBs)
                intARBID = memARB.ARBID
                ' Returns the local ARBID, not the gateway subscription ID that the billing-ID
                ' overload returns.
                strResult = intARBID.ToString
            Else
                strResult = objServiceAuthNet.ProcessingResult
            End If
        Next

        Return strResult
    End Function

    ''' <summary>
    ''' Cancels one ARB at AuthorizeNet using the credentials of its payment type's gateway. The
    ''' managers here use their default connections, not the class ConnectionString. The result
    ''' carries the gateway's success flag, message and the ARB's subscription key.
    ''' </summary>
    Private Shared Function CancelARBSubscription_AuthNet(intARBID As Integer) As WC_ArbCommandResult
        Dim result As New WC_ArbCommandResult
        Dim bCancel As Boolean = False
        Dim memARBMan As New WC_ARBManager
        Dim memArb As New WC_ARB
        Dim gateway As New WC_CCGateways
        Dim ccgatewayManager As New WC_CCGatewaysManager

        Dim apiTranKey As String = ""
        Dim apiLogin As String = ""
        Dim apiPassword As String = ""
        Dim isSandbox As Boolean = False
        Dim intSubscriptionID As Integer = 0
        Dim strSubscriptionID As String = ""
        Dim intPaymentTypeID As Integer = 0

        Dim intARBIDs As New List(Of Integer)
        intARBIDs.Add(intARBID)
        Dim lstARBs As New List(Of WC_ARB)
        lstARBs = memARBMan.GetARBList(intARBIDs, "")
        ' The last ARB returned supplies the key and the payment type. With none, the key stays
        ' empty and the later CInt throws.
        For Each memArb In lstARBs
            strSubscriptionID = memArb.SubscriptionKey
            intPaymentTypeID = memArb.PaymentTypeID
        Next

        Dim lstPaymentTypeIDs As New List(Of Integer)
        lstPaymentTypeIDs.Add(intPaymentTypeID)
        Dim gatewayList As New List(Of WC_CCGateways)
        gatewayList = ccgatewayManager.GetCCGatewaysListByPaymentIDs(lstPaymentTypeIDs, "")
        ' As in the create path, the last gateway record's credentials win.
        For Each gate As WC_CCGateways In gatewayList
            apiTranKey = gate.AuthNet_APITranKey
            apiLogin = gate.AuthNet_APILogin
            apiPassword = gate.AuthNet_Password
            isSandbox = gate.IsSandbox
        Next

        Dim objServiceAuthNet As New WC_AuthorizeNet
        objServiceAuthNet.TransactionKey = apiTranKey
        objServiceAuthNet.Username = apiLogin
        ' The stored key must be numeric, because AuthorizeNet subscription IDs are held here as
        ' Integer.
        objServiceAuthNet.SubscriptionID = CInt(strSubscriptionID)
        bCancel = objServiceAuthNet.CancelARBSubscription()
        If bCancel Then
            ' The local record is marked inactive only after the gateway confirms, so a failed
            ' cancel leaves it active and it can be retried.
            memARBMan.SetARBRecordInactive(intARBID, Nothing, Nothing)
        End If

        result.Success = bCancel
        result.Message = objServiceAuthNet.ProcessingResult
        ' memArb is the loop variable, so this is the last ARB loaded.
        result.SubscriptionKey = memArb.SubscriptionKey

        Return result
    End Function

#End Region

#Region "Beanstream"

    ''' <summary>
    ''' Beanstream create for a billing ID. It takes the first billing row and the first gateway
    ''' record, and both must exist, since their members are read without a Nothing check. Only card
    ''' data is sent, and BillingCycleOccurrences and the description are not set here. The method
    ''' returns the processing message whether or not creation succeeds, and links the new ARB to
    ''' the billing ID on success.
    ''' </summary>
    Private Shared Function CreateARBSubscription_Beanstream(intBillingID As Integer, strFirstName As String, strLastName As String, strAddress As String, strCity As String, strState As String, strZip As String, strCountry As String, strPhone As String, intPaymentTypeID As Integer, strCompany As String, strDescription As String, intBillingCycleOccurrences As Integer, Optional aryCC() As Object = Nothing, Optional aryACH() As Object = Nothing, Optional connectionString As String = "") As String
        Dim strResult As String = ""
        Dim objGateway As New WC_CCGateways
        Dim ccgatewayManager As WC_CCGatewaysManager
        Dim billingManager As WC_BillingManager

        If Not String.IsNullOrWhiteSpace(connectionString) Then
            ccgatewayManager = New WC_CCGatewaysManager With {.ConnectionString = connectionString}
            billingManager = New WC_BillingManager With {.ConnectionString = connectionString}
        Else
            ccgatewayManager = New WC_CCGatewaysManager
            billingManager = New WC_BillingManager
        End If

        Dim intBillingIDs As New List(Of Integer)
        intBillingIDs.Add(intBillingID)
        Dim lstBillings As List(Of WC_Billing) = billingManager.GetBillingList(intBillingIDs)
        Dim billing As WC_Billing = (From gp In lstBillings Select gp).FirstOrDefault

        Dim lstPaymentTypeIDs As New List(Of Integer)
        lstPaymentTypeIDs.Add(intPaymentTypeID)
        Dim gatewayList As List(Of WC_CCGateways) = ccgatewayManager.GetCCGatewaysListByPaymentIDs(lstPaymentTypeIDs, "")
        Dim gate As WC_CCGateways = (From gp In gatewayList Select gp).FirstOrDefault

        Dim objServiceBeanstream As New WC_Beanstream

        ' Both the US and the Canadian merchant IDs are passed on.
        objServiceBeanstream.MerchantID_US = CStr(gate.Beanstream_USMerchantID)
        objServiceBeanstream.MerchantID_CAN = CStr(gate.Beanstream_CAMerchantID)

        objServiceBeanstream.BeanstreamUsername = gate.Beanstream_Username
        objServiceBeanstream.BeanstreamPassword = gate.Beanstream_Password
        objServiceBeanstream.BeanstreamUsername = gate.Beanstream_Username
        objServiceBeanstream.BeanstreamPassword = gate.Beanstream_Password

        objServiceBeanstream.BillingCycleIntervalUnits = WC_Beanstream.BillingCycleIntervalUnitsEnum.Months
        Select Case billing.BillingCycle
            Case "Every 12 Months"
                objServiceBeanstream.BillingCycle = 12
            Case "Every 6 Months"
                objServiceBeanstream.BillingCycle = 6
            Case "Every 3 Months"
                objServiceBeanstream.BillingCycle = 3
            Case "Every Month"
                objServiceBeanstream.BillingCycle = 1
            Case Else
                objServiceBeanstream.BillingCycle = 12
        End Select

        Dim strFullName As String = ""
        Dim strCCLastFour As String = ""
        ' The anchor day is not clamped here, so an anchor day beyond the month's length makes
        ' CDate throw. The date is also not moved past today.
        objServiceBeanstream.StartDate = CDate(billing.AnchorMonth.ToString & "/" & billing.AnchorDay.ToString & "/" & billing.StartingYear.ToString)

        If billing.Taxable Then
            objServiceBeanstream.Amount = Math.Round(billing.AmountPerCycle + billing.TaxAmount, 2)
        Else
            objServiceBeanstream.Amount = billing.AmountPerCycle
        End If

        ' With no card array, the payment type is left at the service default and no payment data
        ' is sent.
        If Not aryCC Is Nothing Then
            objServiceBeanstream.PaymentType = WC_Beanstream.PaymentTypeEnum.CreditCard
            objServiceBeanstream.CreditCardNumber = aryCC(1).ToString
            objServiceBeanstream.CreditCardCVD = aryCC(2).ToString
            objServiceBeanstream.CreditCardExpirationMonth = CInt(aryCC(3))
            objServiceBeanstream.CreditCardExpirationYear = CStr(CInt(aryCC(4)))
        End If
        Dim profileMan As New WC_ProfileManager
        If Not String.IsNullOrWhiteSpace(connectionString) Then
            profileMan.ConnectionString = connectionString
        End If
        ' The email comes from the shared GetProfileEmail helper, which is given the connection
        ' string directly rather than going through profileMan.
        objServiceBeanstream.Email = WC_ProfileManager.GetProfileEmail(billing.ProfileID, connectionString)
        objServiceBeanstream.PhoneNumber = strPhone
        objServiceBeanstream.FirstName = strFirstName
        objServiceBeanstream.LastName = strLastname
        objServiceBeanstream.Address1 = strAddress
        objServiceBeanstream.City = strCity
        objServiceBeanstream.State = strState
        objServiceBeanstream.Zip = strZip
        objServiceBeanstream.Country = strCountry
        objServiceBeanstream.Company = strCompany
        ' Read after FirstName and LastName are set, so the name on the card is taken from
        ' whatever FullName returns at that point.
        objServiceBeanstream.NameOnCard = objServiceBeanstream.FullName
        Dim objeProfile As WC_Profile
        objeProfile = profileMan.GetProfileFromProfileID(billing.ProfileID)
        ' The profile's ReportName is sent as the subscription's profile name.
        objServiceBeanstream.ProfileName = objeProfile.ReportName

        If objServiceBeanstream.CreateARBSubscription Then
            ' Success also returns the processing message, so the caller gets the same kind of
            ' string either way.
            strResult = objServiceBeanstream.ProcessingResult
            Dim memCCContactMan As New WC_CreditCardContactInfoManager
            Dim memCCContact As New WC_CreditCardContactInfo
            Dim memARBMan As New WC_ARBManager
            Dim memARB As New WC_ARB
            If Not String.IsNullOrWhiteSpace(connectionString) Then
                memCCContactMan.ConnectionString = connectionString
                memARBMan.ConnectionString = connectionString
            End If
            memCCContact.Address1 = strAddress
            memCCContact.City = strCity
            memCCContact.Country = strCountry
            memCCContact.FirstName = strFirstName
            memCCContact.IsCCAddress = True
            memCCContact.LastName = strLastname
            memCCContact.Zip = strZip
            memCCContactMan.Insert(memCCContact, Nothing, Nothing)
            Dim intARBID As Integer = 0
            memARB.SubscriptionKey = objServiceBeanstream.SubscriptionID.ToString
            ' strCCLastFour and strFullName are never filled on this path, so the saved
            ' Last4Digits and CCType are empty.
            memARB.Last4Digits = strCCLastFour
            memARB.CCType = strFullName
            memARB.PaymentTypeID = intPaymentTypeID
            memARB.ProfileID = billing.ProfileID
            memARB.Inactive = False
            memARB.CC_ContactInfoID = memCCContact.ID
            memARB.AmountPerCycle = objServiceBeanstream.Amount
            Dim lstARBs As New List(Of WC_ARB)
            lstARBs.Add(memARB)
            memARBMan.Save(lstARBs)
            intARBID = memARB.ARBID
            ' Links the new ARB to the billing record, as the AuthorizeNet billing-ID path does.
            billingManager.UpdateARBBillingInfo(intARBID, intBillingID, Nothing, Nothing)
        Else
            strResult = objServiceBeanstream.ProcessingResult
        End If

        Return strResult
    End Function

    ''' <summary>
    ''' Beanstream create for a billing object that is already loaded. It clamps the anchor day to
    ''' the month's length, sets the occurrence count and expiry date, and sends the request once
    ''' per profile found. On success it saves the card type and last four digits reported by the
    ''' service and returns the local ARBID; on failure, the processing message.
    ''' </summary>
    Private Shared Function CreateARBSubscription_Beanstream(objBilling As WC_Billing, strFirstName As String, strLastName As String, strAddress As String, strCity As String, strState As String, strZip As String, strCountry As String, strPhone As String, intPaymentTypeID As Integer, strCompany As String, strDescription As String, intBillingCycleOccurrences As Integer, Optional aryCC() As Object = Nothing, Optional aryACH() As Object = Nothing, Optional connectionString As String = "") As String
        Dim strResult As String = ""
        Dim objGateway As New WC_CCGateways
        Dim ccgatewayManager As WC_CCGatewaysManager

        If Not String.IsNullOrWhiteSpace(connectionString) Then
            ccgatewayManager = New WC_CCGatewaysManager With {.ConnectionString = connectionString}
            Dim billingManager As New WC_BillingManager With {.ConnectionString = connectionString}
        Else
            ccgatewayManager = New WC_CCGatewaysManager
            Dim billingManager As New WC_BillingManager
        End If

        Dim lstPaymentTypeIDs As New List(Of Integer)
        lstPaymentTypeIDs.Add(intPaymentTypeID)
        Dim gatewayList As List(Of WC_CCGateways) = ccgatewayManager.GetCCGatewaysListByPaymentIDs(lstPaymentTypeIDs, "")
        Dim gate As WC_CCGateways = (From gp In gatewayList Select gp).FirstOrDefault

        Dim objServiceBeanstream As New WC_Beanstream

        objServiceBeanstream.MerchantID_US = CStr(gate.Beanstream_USMerchantID)
        objServiceBeanstream.MerchantID_CAN = CStr(gate.Beanstream_CAMerchantID)

        objServiceBeanstream.BeanstreamUsername = gate.Beanstream_Username
        objServiceBeanstream.BeanstreamPassword = gate.Beanstream_Password

        objServiceBeanstream.BillingCycleIntervalUnits = WC_Beanstream.BillingCycleIntervalUnitsEnum.Months
        Select Case objBilling.BillingCycle
            Case "Every 12 Months"
                objServiceBeanstream.BillingCycle = 12
            Case "Every 6 Months"
                objServiceBeanstream.BillingCycle = 6
            Case "Every 3 Months"
                objServiceBeanstream.BillingCycle = 3
            Case "Every Month"
                objServiceBeanstream.BillingCycle = 1
            Case Else
                objServiceBeanstream.BillingCycle = 12
        End Select

        ' Throws if AnchorMonth is outside 1 to 12 or StartingYear is outside the Date range.
        Dim daysInMonth As Integer = DateTime.DaysInMonth(objBilling.StartingYear, objBilling.AnchorMonth)

        Dim intAnchorDay As Integer = objBilling.AnchorDay

        ' Pulls the day back to the month's last day, e.g. day 31 with a 30-day month becomes 30,
        ' and day 30 in a 28-day month becomes 28.
        Do While intAnchorDay > daysInMonth
            intAnchorDay -= 1
        Loop

        ' The clamped anchor is used as-is and is not moved past today, unlike the AuthorizeNet
        ' object path.
        objServiceBeanstream.StartDate = CDate(objBilling.AnchorMonth.ToString & "/" & intAnchorDay.ToString & "/" & objBilling.StartingYear.ToString)

        If objBilling.Taxable Then
            objServiceBeanstream.Amount = Math.Round(objBilling.AmountPerCycle + objBilling.TaxAmount, 2)
        Else
            objServiceBeanstream.Amount = objBilling.AmountPerCycle
        End If
        objServiceBeanstream.BillingCycleOccurrences = intBillingCycleOccurrences
        ' Bank data is never sent to Beanstream; without a card array, no payment details are set.
        If Not aryCC Is Nothing Then
            objServiceBeanstream.PaymentType = WC_Beanstream.PaymentTypeEnum.CreditCard
            Dim strFullName As String = aryCC(0).ToString
            objServiceBeanstream.CreditCardNumber = aryCC(1).ToString
            objServiceBeanstream.CreditCardCVD = aryCC(2).ToString
            objServiceBeanstream.CreditCardExpirationMonth = CInt(aryCC(3))
            objServiceBeanstream.CreditCardExpirationYear = CStr(CInt(aryCC(4)))

        End If
        Dim profileMan As New WC_ProfileManager
        Dim objProfile As New WC_Profile
        If Not String.IsNullOrWhiteSpace(connectionString) Then
            profileMan.ConnectionString = connectionString
        End If
        Dim lstProfileIDs As New List(Of Integer)
        lstProfileIDs.Add(objBilling.ProfileID)
        Dim lstProfiles As New List(Of WC_Profile)
        lstProfiles = profileMan.GetProfileList(lstProfileIDs, "")
        ' As in the AuthorizeNet object path, no profile means no request and an empty result, and
        ' each extra profile creates another subscription.
        For Each objProfile In lstProfiles
            objServiceBeanstream.Email = objProfile.Email
            objServiceBeanstream.PhoneNumber = strPhone
            objServiceBeanstream.FirstName = strFirstName
            objServiceBeanstream.LastName = strLastname
            objServiceBeanstream.Address1 = strAddress
            objServiceBeanstream.City = strCity
            objServiceBeanstream.State = strState
            objServiceBeanstream.Zip = strZip
            objServiceBeanstream.Country = strCountry
            objServiceBeanstream.Company = strCompany
            objServiceBeanstream.NameOnCard = objServiceBeanstream.FullName
            ' When billing does not expire, the fixed year-1900 value is sent in place of an
            ' expiry date.
            If Not objBilling.BillingExpires Then
                objServiceBeanstream.ARBExpireDate = New Date(year:=1900, month:=1, day:=1)
            Else
                objServiceBeanstream.ARBExpireDate = objBilling.BillingExpireDate
            End If
            If objServiceBeanstream.CreateARBSubscription Then
                Dim memCCContactMan As New WC_CreditCardContactInfoManager
                Dim memCCContact As New WC_CreditCardContactInfo
                Dim memARBMan As New WC_ARBManager
                Dim memARB As New WC_ARB
                If Not String.IsNullOrWhiteSpace(connectionString) Then
                    memCCContactMan.ConnectionString = connectionString
                    memARBMan.ConnectionString = connectionString
                End If
                memCCContact.Address1 = strAddress
                memCCContact.City = strCity
                memCCContact.Country = strCountry
                memCCContact.FirstName = strFirstName
                memCCContact.IsCCAddress = True
                memCCContact.LastName = strLastname
                memCCContact.Zip = strZip
                memCCContactMan.Insert(memCCContact, Nothing, Nothing)
                Dim intARBID As Integer = 0
                ' The subscription ID, card type and last four are read back from the service
                ' after creation instead of from the input array.
                memARB.SubscriptionKey = objServiceBeanstream.SubscriptionID
                memARB.Last4Digits = objServiceBeanstream.CreditCardLast4
                memARB.CCType = objServiceBeanstream.CreditCardType
                memARB.PaymentTypeID = intPaymentTypeID
                memARB.ProfileID = objBilling.ProfileID
                memARB.Inactive = False
                memARB.CC_ContactInfoID = memCCContact.ID
                memARB.AmountPerCycle = objServiceBeanstream.Amount
                Dim lstARBs As New List(Of WC_ARB)
                lstARBs.Add(memARB)
                memARBMan.Save(lstARBs)
                intARBID = memARB.ARBID
                strResult = intARBID.ToString
            Else
                strResult = objServiceBeanstream.ProcessingResult
            End If
        Next

        Return strResult
    End Function

    ''' <summary>
    ''' Cancels one ARB at Beanstream. It takes the first ARB and the first gateway for its payment
    ''' type, and both must exist, since their members are read without a Nothing check. The ARB
    ''' passcode and merchant credentials come from that gateway record, and the managers use their
    ''' default connections.
    ''' </summary>
    Private Shared Function CancelARBSubscription_Beanstream(intARBID As Integer) As WC_ArbCommandResult
        Dim success As Boolean = False
        Dim memArbMan As New WC_ARBManager
        Dim ccGatewayMan As New WC_CCGatewaysManager
        Dim beanstream As New WC_Beanstream
        Dim billingMan As New WC_BillingManager

        Dim result As New WC_ArbCommandResult

        Dim arbs As List(Of WC_ARB) = memArbMan.GetARBList(New List(Of Integer)({intARBID}), "")
        Dim arb As WC_ARB = (From gp In arbs Select gp).FirstOrDefault
        Dim ccGateways As List(Of WC_CCGateways) = ccGatewayMan.GetCCGatewaysListByPaymentIDs(New List(Of Integer)({arb.PaymentTypeID}), "")
        Dim gate As WC_CCGateways = (From gp In ccGateways Select gp).FirstOrDefault

        ' The cancel request also needs the ARB passcode, which the create paths do not set.
        beanstream.ARBPasscode = gate.Beanstream_ARBPasscode
        beanstream.MerchantID_US = CStr(gate.Beanstream_USMerchantID)
        beanstream.MerchantID_CAN = CStr(gate.Beanstream_CAMerchantID)
        beanstream.BeanstreamUsername = gate.Beanstream_Username
        beanstream.BeanstreamPassword = gate.Beanstream_Password
        beanstream.SubscriptionID = arb.SubscriptionKey
        success = beanstream.CancelARBSubscription()

        ' As with AuthorizeNet, the local record goes inactive only after the gateway confirms the
        ' cancellation.
        If success Then
            memArbMan.SetARBRecordInactive(intARBID, Nothing, Nothing)
        End If

        result.Success = success
        result.Message = beanstream.ProcessingResult
        result.SubscriptionKey = arb.SubscriptionKey

        Return result
    End Function

#End Region

    ''' <summary>
    ''' Determines whether an ARB/RecurringBilling in the system is associated to the Authorize.net (AuthNet) or Beanstream Platform.
    ''' </summary>
    ''' <param name="arbID">The ARBID of the Recurring Billing Record to check</param>
    ''' <returns>The gateway type of the payment type used by the record.</returns>
    Private Function GetGatewayTypeFromArbID(arbID As Integer) As WC_GatewayTypeManager.GatewayType
        ' The class connection string is passed as GetARBList's second argument. If no ARB is
        ' found, arb is Nothing and reading its PaymentTypeID throws.
        Dim arbMan As New WC_ARBManager
        Dim arbs As List(Of WC_ARB) = arbMan.GetARBList(New List(Of Integer)({arbID}), mstr_ConnectionString)
        Dim arb As WC_ARB = (From i In arbs Select i).FirstOrDefault

        Dim ccGatewayMan As New WC_CCGatewaysManager
        Dim gatewayMan As New WC_GatewayTypeManager

        If Not String.IsNullOrWhiteSpace(mstr_ConnectionString) Then
            ccGatewayMan.ConnectionString = mstr_ConnectionString
            gatewayMan.ConnectionString = mstr_ConnectionString
        End If

        Dim ccGateways As List(Of WC_CCGateways) = ccGatewayMan.GetCCGatewaysListByPaymentIDs(New List(Of Integer)({arb.PaymentTypeID}), "")
        ' Uses the first gateway record for the payment type; with none, the ID is 0 and that 0 is
        ' what GetGatewayType receives.
        Dim ccGatewayID As Integer = (From gp In ccGateways Select gpId = gp.CCGatewayID).FirstOrDefault

        Return gatewayMan.GetGatewayType(ccGatewayID)
    End Function

    ''' <summary>
    ''' Same lookup as GetGatewayTypeFromArbID, starting from a payment type ID, used by both create
    ''' overloads before dispatching.
    ''' </summary>
    Private Function GetGatewayTypeFromPaymentTypeID(paymentTypeID As Integer) As WC_GatewayTypeManager.GatewayType
        Dim ccGatewayMan As New WC_CCGatewaysManager
        Dim gatewayMan As New WC_GatewayTypeManager

        If Not String.IsNullOrWhiteSpace(mstr_ConnectionString) Then
            ccGatewayMan.ConnectionString = mstr_ConnectionString
            gatewayMan.ConnectionString = mstr_ConnectionString
        End If

        Dim ccGateways As List(Of WC_CCGateways) = ccGatewayMan.GetCCGatewaysListByPaymentIDs(New List(Of Integer)({paymentTypeID}), "")
        ' Yields 0 when the payment type has no gateway record; for the create methods, only a
        ' result of AuthorizeNet or Beanstream leads to any work.
        Dim ccGatewayId As Integer = (From gp In ccGateways Select gpId = gp.CCGatewayID).FirstOrDefault

        Return gatewayMan.GetGatewayType(ccGatewayId)
    End Function
End Class
