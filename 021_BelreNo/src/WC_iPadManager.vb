' Adapts payments taken on the iPad to the membership, event and invoice managers. Each method
' turns the Payment's PayType of credit card, check or cash into a payment type ID read from the
' iPad group of config settings and writes it onto the Payment. It then hands off to
' WC_MemberManager, WC_EventSignUpManager or WC_RevenueManager and returns that manager's
' WC_BooleanWithMessage. When a type has to be resolved, any other PayType throws before the
' handoff. The membership, event and invoice paths read different setting keys, so one card
' payment can get a different type ID on each path.
Imports WelviNo

Public Class WC_iPadManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' Resolves the payment type only when Payment.PaymentTypeID is zero or negative, so a positive
    ''' ID set by the caller is kept. The membership year, API ID and membership ID are read from
    ''' settings on every call.
    ''' </summary>
    Public Function MakeProfileAMemberAndAcceptPayment(ProfileID As Integer, Payment As WC_Payment, Listing As WC_Listing) As WC_BooleanWithMessage

        Dim bm As WC_BooleanWithMessage
        Dim ConfigSettingManager As New WC_ConfigSettingManager

        Dim MembershipPaymentTypeID As Integer
        If Payment.PaymentTypeID <= 0 Then
            Dim PaymentTypeID As Integer = 0
            Select Case Payment.PayType
                Case WC_Payment.PayTypeEnum.CreditCard
                    PaymentTypeID = ConfigSettingManager.GetConfigSetting(WC_ConfigSetting.SettingGroupEnum.iPad, "", "", WC_ConfigSetting.iPadSettings.MembershipCCPayTypeID).SettingValue
                Case WC_Payment.PayTypeEnum.Check
                    PaymentTypeID = ConfigSettingManager.GetConfigSetting(WC_ConfigSetting.SettingGroupEnum.iPad, "", "", WC_ConfigSetting.iPadSettings.MembershipCheckPayTypeID).SettingValue
                Case WC_Payment.PayTypeEnum.Cash
                    PaymentTypeID = ConfigSettingManager.GetConfigSetting(WC_ConfigSetting.SettingGroupEnum.iPad, "", "", WC_ConfigSetting.iPadSettings.MembershipCashPayTypeID).SettingValue
                Case Else
                    Throw New Exception("PayType on Payment not recognized.")
            End Select
            Payment.PaymentTypeID = PaymentTypeID
        End If
        Dim MembershipYearID As Integer = ConfigSettingManager.GetConfigSetting(WC_ConfigSetting.SettingGroupEnum.iPad, "", "", WC_ConfigSetting.iPadSettings.MembershipYearID).SettingValue
        ' SettingValue is turned into text and trimmed, so spaces around the stored setting do not
        ' reach the member manager.
        Dim MembershipAPIID As String = ConfigSettingManager.GetConfigSetting(WC_ConfigSetting.SettingGroupEnum.iPad, "", "", WC_ConfigSetting.iPadSettings.MembershipAPIID).SettingValue.ToString.Trim
        Dim MembershipID As Integer = ConfigSettingManager.GetConfigSetting(WC_ConfigSetting.SettingGroupEnum.iPad, "", "", WC_ConfigSetting.iPadSettings.MembershipID).SettingValue
        ' The caller's Listing is changed in place to active, web and print before it is passed
        ' on.
        Listing.Active = True
        Listing.WebListing = True
        Listing.PrintListing = True

        Dim MemberManager As New WC_MemberManager
        bm = MemberManager.MakeProfileAMemberAndAcceptPayment(ProfileID, MembershipYearID, MembershipID, Payment, Listing, MembershipAPIID)
        Return bm
    End Function

    ''' <summary>
    ''' Resolution here runs only when PaymentTypeID is exactly zero, so a negative ID passes
    ''' through unchanged, unlike on the membership path.
    ''' </summary>
    Public Function AddEventSignUpAndAttendeesAndAcceptPayment(EventSignUp As WC_EventSignUp, Payment As WC_Payment) As WC_BooleanWithMessage
        If Payment.PaymentTypeID = 0 Then
            Dim PaymentTypeID As Integer = 0
            Dim ConfigSettingManager As New WC_ConfigSettingManager
            Select Case Payment.PayType
                Case WC_Payment.PayTypeEnum.CreditCard
                    PaymentTypeID = ConfigSettingManager.GetConfigSetting(WC_ConfigSetting.SettingGroupEnum.iPad, "", "", WC_ConfigSetting.iPadSettings.EventCCPayTypeID).SettingValue
                Case WC_Payment.PayTypeEnum.Check
                    PaymentTypeID = ConfigSettingManager.GetConfigSetting(WC_ConfigSetting.SettingGroupEnum.iPad, "", "", WC_ConfigSetting.iPadSettings.EventCheckPayTypeID).SettingValue
                Case WC_Payment.PayTypeEnum.Cash
                    PaymentTypeID = ConfigSettingManager.GetConfigSetting(WC_ConfigSetting.SettingGroupEnum.iPad, "", "", WC_ConfigSetting.iPadSettings.EventCashPayTypeID).SettingValue
                Case Else
                    Throw New Exception("PayType on Payment not recognized.")
            End Select
            Payment.PaymentTypeID = PaymentTypeID
            ' The sign-up gets the type ID only when it is resolved here; if Payment already had
            ' one, EventSignUp.PaymentTypeID is left as given.
            EventSignUp.PaymentTypeID = PaymentTypeID
        End If
        ' A Quantity of zero or less becomes 1, so 0 and -3 both sign up a single attendee.
        If EventSignUp.Quantity <= 0 Then EventSignUp.Quantity = 1
        Dim EventSignUpManager As New WC_EventSignUpManager
        Return EventSignUpManager.AddEventSignUpAndAttendeesAndAcceptPayment(EventSignUp, Payment, Nothing, False)
    End Function

    ''' <summary>
    ''' Uses the same type resolution and quantity rule as the method above, but Payment only
    ''' supplies the type ID and is not forwarded; the manager is asked for an invoice with no
    ''' payment.
    ''' </summary>
    Public Function AddEventSignUpAndAttendeesAndCreateInvoiceWithoutPayment(EventSignUp As WC_EventSignUp, Payment As WC_Payment) As WC_BooleanWithMessage
        If Payment.PaymentTypeID = 0 Then
            Dim PaymentTypeID As Integer = 0
            Dim ConfigSettingManager As New WC_ConfigSettingManager
            Select Case Payment.PayType
                Case WC_Payment.PayTypeEnum.CreditCard
                    PaymentTypeID = ConfigSettingManager.GetConfigSetting(WC_ConfigSetting.SettingGroupEnum.iPad, "", "", WC_ConfigSetting.iPadSettings.EventCCPayTypeID).SettingValue
                Case WC_Payment.PayTypeEnum.Check
                    PaymentTypeID = ConfigSettingManager.GetConfigSetting(WC_ConfigSetting.SettingGroupEnum.iPad, "", "", WC_ConfigSetting.iPadSettings.EventCheckPayTypeID).SettingValue
                Case WC_Payment.PayTypeEnum.Cash
                    PaymentTypeID = ConfigSettingManager.GetConfigSetting(WC_ConfigSetting.SettingGroupEnum.iPad, "", "", WC_ConfigSetting.iPadSettings.EventCashPayTypeID).SettingValue
                Case Else
                    Throw New Exception("PayType on Payment not recognized.")
            End Select
            Payment.PaymentTypeID = PaymentTypeID
            EventSignUp.PaymentTypeID = PaymentTypeID
        End If
        If EventSignUp.Quantity <= 0 Then EventSignUp.Quantity = 1
        Dim EventSignUpManager As New WC_EventSignUpManager
        Return EventSignUpManager.AddEventSignUpAndAttendeesAndCreateInvoiceWithoutPayment(EventSignUp, Nothing, False)
    End Function

    ''' <summary>
    ''' Always overwrites Payment.PaymentTypeID, even when the caller set one, using the general CC,
    ''' check and cash keys rather than the membership or event ones.
    ''' </summary>
    Public Function PayExistingInvoice(ByVal InvoiceNum As Integer, Payment As WC_Payment) As WC_BooleanWithMessage
        Dim ConfigSettingManager As New WC_ConfigSettingManager
        Dim PayTypeID As Integer = 0
        Select Case Payment.PayType
            Case WC_Payment.PayTypeEnum.CreditCard
                PayTypeID = ConfigSettingManager.GetConfigSetting(WC_ConfigSetting.SettingGroupEnum.iPad, "", "", WC_ConfigSetting.iPadSettings.CCPayTypeID).SettingValue
            Case WC_Payment.PayTypeEnum.Check
                PayTypeID = ConfigSettingManager.GetConfigSetting(WC_ConfigSetting.SettingGroupEnum.iPad, "", "", WC_ConfigSetting.iPadSettings.CheckPayTypeID).SettingValue
            Case WC_Payment.PayTypeEnum.Cash
                PayTypeID = ConfigSettingManager.GetConfigSetting(WC_ConfigSetting.SettingGroupEnum.iPad, "", "", WC_ConfigSetting.iPadSettings.CashPayTypeID).SettingValue
            Case Else
                Throw New Exception("PayType on Payment not recognized.")
        End Select
        ' Read after the PayType check, so an unrecognised type throws before this setting is
        ' fetched.
        Dim DefaultThirdPartyProcessorID As String = ConfigSettingManager.GetConfigSetting(WC_ConfigSetting.SettingGroupEnum.iPad, "", "", WC_ConfigSetting.iPadSettings.DefaultThirdPartyProcessorID).SettingValue.ToString.Trim
        Payment.PaymentTypeID = PayTypeID

        Dim RevenueManager As New WC_RevenueManager
        Return RevenueManager.PayExistingInvoice(InvoiceNum, Payment, DefaultThirdPartyProcessorID)
    End Function
End Class
