' Sends customer and payment profile operations to a gateway-specific profile manager chosen by
' the gateway's type, and decides whether ACH payments are available for a gateway or a payment
' type. Gateway records and gateway types are looked up through database managers and kept in
' per-instance dictionaries keyed by id, so repeated calls on one instance can skip the database.
' Where it sets a connection string on a manager it creates, it uses ConnectionString2 when that
' is non-empty and the inherited ConnectionString otherwise. The same choice and TestMode are
' passed to the gateway-specific manager. Operations for gateway types that have no such manager
' return Nothing or do nothing.
Imports WelviNo

Public Class WC_GatewayProfileManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' When this is non-empty it takes the place of the inherited ConnectionString for the managers
    ''' this class sets up. The empty default means the inherited one is used.
    ''' </summary>
    Public Property ConnectionString2 As String = ""
    ''' <summary>
    ''' Copied onto each gateway-specific manager in GetGatewaySpecificProfileManager. It is not
    ''' read anywhere else here.
    ''' </summary>
    Public Property TestMode As Boolean = False


    ''' <summary>
    ''' Determines if ACH is supported for a PaymentType
    ''' </summary>
    ''' <param name="PaymentTypeId"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IsACHSupportedForPaymentType(ByVal PaymentTypeId As Integer) As Boolean
        ' ACH needs three things: the payment type resolves to a gateway, that gateway passes
        ' IsACHSupportedForGateway, and the payment type's own ACHType flag is set. If any of them
        ' fails, the result stays False.
        Dim IsSupported As Boolean = False

        Dim G As WelviNo.WC_CCGateways
        G = GetGatewayForPaymentTypeID(PaymentTypeId)
        If G IsNot Nothing AndAlso IsACHSupportedForGateway(G.CCGatewayID) Then
            Dim M As New WC_PaymentTypesManager
            ' The payment type is fetched through a one-element id list. FirstOrDefault yields
            ' Nothing when no row matches, and that leaves IsSupported False.
            Dim P = M.GetPaymentTypesList(New List(Of Integer) From {PaymentTypeId}).FirstOrDefault
            If P IsNot Nothing Then
                IsSupported = P.ACHType
            End If
        End If

        Return IsSupported

    End Function

    ''' <summary>
    ''' Determines if ACH is supported for a Gateway
    ''' </summary>
    ''' <param name="GatewayId"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IsACHSupportedForGateway(ByVal GatewayId As Integer) As Boolean
        ' AuthorizeNet is the only gateway type in this list, so a gateway of any other type
        ' returns False.
        Dim GatewaysWithACHSupport As New List(Of WC_GatewayTypeManager.GatewayType) From {
            WC_GatewayTypeManager.GatewayType.AuthorizeNet} 'Right now, only AuthorizeNet supports ACH.

        Dim M As New WC_CCGatewaysManager
        If Me.ConnectionString2 <> "" Then
            M.ConnectionString = Me.ConnectionString2
        Else
            M.ConnectionString = Me.ConnectionString
        End If
        Dim G = M.GetCCGatewayByCCGatewayID(GatewayId)
        ' Both the gateway type and the gateway record's AuthNet_eCheck flag must agree. For
        ' example, an AuthorizeNet gateway with AuthNet_eCheck off returns False. The Nothing
        ' check guards the flag read when the id has no record.
        Return GatewaysWithACHSupport.Contains(GetGatewayTypeForGatewayID(GatewayId)) AndAlso G IsNot Nothing AndAlso G.AuthNet_eCheck

    End Function


    'Returns a PaymentType that has ACH support enabled for a Gateway.
    Public Function GetDefaultAchPaymentTypeId(Optional ByVal GatewayId = 0) As Integer
        ' GatewayId has no declared type, so it is converted with CInt before the lookup. When it
        ' is omitted, 0 is passed through.
        Dim M As New WC_PaymentTypesManager
        Return (M.GetFirstAchPaymentTypeId(CInt(GatewayId)))
    End Function
    'Creates a customer profile with no associated credit card information - allows for easier adding of credit card info at a later time.
    Public Sub CreateCustomerProfile(ByVal PaymentInfo As WC_GatewayPaymentProfile, GatewayId As Integer)
        ' When the gateway's type has no profile manager, the call does nothing and raises no
        ' error.
        Dim PM As IWC_GatewayProfileManager = GetGatewaySpecificProfileManager(GatewayId)

        If PM IsNot Nothing Then
            PM.CreateCustomerProfile(PaymentInfo, GatewayId)
        End If

    End Sub

    'Returns an object containing the requested Customer's basic Profile information, but NOT Credit Card information
    Public Function GetCustomerProfile(ByVal ProfileId As Integer, GatewayId As Integer) As WC_GatewayCustomerProfile

        ' A GatewayId of 0 is replaced by the default gateway id from the CC gateways manager
        ' before dispatch.
        If GatewayId = 0 Then
            Dim CM = New WC_CCGatewaysManager
            If Me.ConnectionString2 <> "" Then
                CM.ConnectionString = Me.ConnectionString2
            Else
                CM.ConnectionString = Me.ConnectionString
            End If
            GatewayId = CM.GetDefaultCCGatewayID
        End If

        Dim PM As IWC_GatewayProfileManager = GetGatewaySpecificProfileManager(GatewayId)
        Dim Result As WC_GatewayCustomerProfile = Nothing

        If PM IsNot Nothing Then
            Result = PM.GetCustomerProfile(ProfileId, GatewayId)
        End If

        Return Result
    End Function
    ''' <summary>
    ''' Returns a profile only when Card on File is enabled in the first system-settings row and
    ''' GetCCGatewaysCount(False) reports exactly one gateway. Otherwise it returns Nothing without
    ''' asking any gateway.
    ''' </summary>
    Public Function CheckCOFConfigAndGatewayCountAndGetCustomerProfile(ByVal ProfileId As Integer, GatewayId As Integer) As WC_GatewayCustomerProfile
        Dim Result As WC_GatewayCustomerProfile = Nothing

        Dim SS As New TeltaTia.WC_SystemSettings
        Dim SM As New WC_SystemSettingsManager
        If Me.ConnectionString2 <> "" Then
            SM.ConnectionString = Me.ConnectionString2
        Else
            SM.ConnectionString = Me.ConnectionString
        End If

        Dim CM = New WC_CCGatewaysManager
        If Me.ConnectionString2 <> "" Then
            CM.ConnectionString = Me.ConnectionString2
        Else
            CM.ConnectionString = Me.ConnectionString
        End If

        Dim CCGatewayCount As Integer = 0

        ' Only the first settings row is used. Item(0) throws if the settings list is empty.
        SS = SM.GetSettingsList().Item(0)
        CCGatewayCount = CM.GetCCGatewaysCount(False)
        ' For example, with Card on File enabled but two gateways counted, the result is Nothing
        ' even if a profile exists.
        If SS.CardOnFileEnabled AndAlso CCGatewayCount = 1 Then
            Result = GetCustomerProfile(ProfileId, GatewayId)
        End If


        Return Result
    End Function
    ''' <summary>
    ''' Reports the CardOnFileEnabled flag of the first system-settings row, and uses the same
    ''' connection-string choice as the other lookups.
    ''' </summary>
    Public Function CheckCOFEnabledConfigSetting() As Boolean

        Dim SS As New TeltaTia.WC_SystemSettings
        Dim SM As New WC_SystemSettingsManager
        If Me.ConnectionString2 <> "" Then
            SM.ConnectionString = Me.ConnectionString2
        Else
            SM.ConnectionString = Me.ConnectionString
        End If

        SS = SM.GetSettingsList().Item(0)

        If SS.CardOnFileEnabled Then
            Return True
        Else
            Return False
        End If

    End Function


    ''' <summary>
    ''' Follows the same dispatch as CreateCustomerProfile: an unsupported gateway type makes this a
    ''' no-op.
    ''' </summary>
    Public Sub UpdateCustomerProfile(ByVal CustomerProfile As WC_GatewayCustomerProfile, GatewayId As Integer)
        Dim PM As IWC_GatewayProfileManager = GetGatewaySpecificProfileManager(GatewayId)

        If PM IsNot Nothing Then
            PM.UpdateCustomerProfile(CustomerProfile, GatewayId)
        End If

    End Sub

    Public Sub DeleteCustomerProfile(ByVal ProfileId As Integer, ByVal GatewayId As Integer)
        Dim PM As IWC_GatewayProfileManager = GetGatewaySpecificProfileManager(GatewayId)

        If PM IsNot Nothing Then
            PM.DeleteCustomerProfile(ProfileId, GatewayId)
        End If

    End Sub

    Public Sub CreatePaymentProfile(ByVal PaymentInfo As WC_GatewayPaymentProfile, GatewayId As Integer)
        Dim PM As IWC_GatewayProfileManager = GetGatewaySpecificProfileManager(GatewayId)

        If PM IsNot Nothing Then
            PM.CreatePaymentProfile(PaymentInfo, GatewayId)
        End If

    End Sub

    ''' <summary>
    ''' Returns Nothing when the gateway's type has no profile manager, as well as when the manager
    ''' finds nothing.
    ''' </summary>
    Public Function GetPaymentProfile(ByVal ProfileId As Integer, ByVal GatewayId As Integer, ByVal GatewayPaymentProfileId As Integer) As WC_GatewayPaymentProfile
        Dim PM As IWC_GatewayProfileManager = GetGatewaySpecificProfileManager(GatewayId)
        Dim Result As WC_GatewayPaymentProfile = Nothing

        If PM IsNot Nothing Then
            Result = PM.GetPaymentProfile(ProfileId, GatewayId, GatewayPaymentProfileId)
        End If

        Return Result
    End Function

    Public Sub UpdatePaymentProfile(ByVal PaymentInfo As WC_GatewayPaymentProfile, ByVal GatewayId As Integer, ByVal GatewayPaymentProfileId As Integer)
        Dim PM As IWC_GatewayProfileManager = GetGatewaySpecificProfileManager(GatewayId)

        If PM IsNot Nothing Then
            PM.UpdatePaymentProfile(PaymentInfo, GatewayId, GatewayPaymentProfileId)
        End If

    End Sub

    Public Sub DeletePaymentProfile(ByVal ProfileId As Integer, ByVal GatewayId As Integer, ByVal GatewayPaymentProfileId As Integer)
        Dim PM As IWC_GatewayProfileManager = GetGatewaySpecificProfileManager(GatewayId)

        If PM IsNot Nothing Then
            PM.DeletePaymentProfile(ProfileId, GatewayId, GatewayPaymentProfileId)
        End If

    End Sub
    ''' <summary>
    ''' Maps a gateway's type to its profile implementation. Only AuthorizeNet creates one; any
    ''' other type, Beanstream included, leaves PM as Nothing, which every public caller here checks
    ''' before use.
    ''' </summary>
    Private Function GetGatewaySpecificProfileManager(GatewayId As Integer) As IWC_GatewayProfileManager
        Dim PM As IWC_GatewayProfileManager = Nothing

        ' Get a profile manager for the type of gateway
        Dim GT = GetGatewayTypeForGatewayID(GatewayId)
        Select Case GT
            Case WC_GatewayTypeManager.GatewayType.AuthorizeNet
                PM = New WC_AuthorizeNetProfileManager
                If Me.ConnectionString2 <> "" Then
                    ' The AuthorizeNet manager gets the chosen connection string through its own
                    ' ConnectionString2 property.
                    PM.ConnectionString2 = Me.ConnectionString2
                Else
                    PM.ConnectionString2 = Me.ConnectionString
                End If
            Case WC_GatewayTypeManager.GatewayType.Beanstream
        End Select
        If PM IsNot Nothing Then
            PM.TestMode = Me.TestMode
        End If

        Return PM
    End Function

    ''' <summary>
    ''' Lives for the lifetime of this instance. Because lookups that find no gateway are also
    ''' stored as Nothing, a missing gateway is not queried again.
    ''' </summary>
    Private PaymentIdGatewayCache As New Dictionary(Of Integer, WC_CCGateways)
    Private Function GetGatewayForPaymentTypeID(ByVal paymentTypeID As Integer) As WC_CCGateways
        If Not Me.PaymentIdGatewayCache.ContainsKey(paymentTypeID) Then
            Dim GM As New WC_CCGatewaysManager

            ' The FirstOrDefault result is stored even when it is Nothing.
            Me.PaymentIdGatewayCache(paymentTypeID) =
                GM.GetCCGatewaysListByPaymentIDs(New List(Of Integer)({paymentTypeID}), "").FirstOrDefault
        End If
        Return (Me.PaymentIdGatewayCache(paymentTypeID))
    End Function
    Private Function GetGatewayTypeForPaymentTypeID(ByVal paymentTypeID As Integer) As WC_GatewayTypeManager.GatewayType
        Dim G = GetGatewayForPaymentTypeID(paymentTypeID)
        If G IsNot Nothing Then
            Dim GTM As New WC_GatewayTypeManager
            Return (GetGatewayTypeForGatewayID(G.CCGatewayID))
        Else
            ' A payment type with no gateway is treated as the Manual gateway type.
            Return (WC_GatewayTypeManager.GatewayType.Manual)
        End If
    End Function


    ''' <summary>
    ''' Unlike the payment-type cache, only gateways that were found are stored here.
    ''' </summary>
    Private GatewayIdGatewayCache As New Dictionary(Of Integer, WC_CCGateways)
    Private Function GetGatewayForGatewayID(ByVal GateWayId As Integer) As WelviNo.WC_CCGateways
        If Not Me.GatewayIdGatewayCache.ContainsKey(GateWayId) Then
            Dim GM As New WC_CCGatewaysManager
            If Me.ConnectionString2 <> "" Then
                GM.ConnectionString = Me.ConnectionString2

            Else
                GM.ConnectionString = Me.ConnectionString

            End If
            Dim Gateway = GM.GetCCGatewayByCCGatewayID(GateWayId)
            ' A missing gateway is not stored, so a later call for the same id queries the
            ' database again.
            If Gateway IsNot Nothing Then
                Me.GatewayIdGatewayCache(GateWayId) = (Gateway)
            End If
        End If

        Return (Me.GatewayIdGatewayCache(GateWayId))
    End Function

    ''' <summary>
    ''' An entry is added only when the gateway record exists.
    ''' </summary>
    Private GatewayIdGatewayTypeCache As New Dictionary(Of Integer, WC_GatewayTypeManager.GatewayType)
    Public Function GetGatewayTypeForGatewayID(ByVal GateWayId As Integer) As WC_GatewayTypeManager.GatewayType
        If Not Me.GatewayIdGatewayTypeCache.ContainsKey(GateWayId) Then
            Dim Gateway = GetGatewayForGatewayID(GateWayId)
            If Gateway IsNot Nothing Then
                Dim M As New WC_GatewayTypeManager
                If Me.ConnectionString2 <> "" Then
                    M.ConnectionString = Me.ConnectionString2
                Else
                    M.ConnectionString = Me.ConnectionString
                End If
                ' The type is looked up by the CCGatewayID on the fetched record rather than by
                ' the requested id.
                Me.GatewayIdGatewayTypeCache(GateWayId) = M.GetGatewayType(Gateway.CCGatewayID)
            End If
        End If
        Return (Me.GatewayIdGatewayTypeCache(GateWayId))
    End Function
End Class
