' Holds the settings for one card payment gateway as a plain property bag. It has an identifier,
' an owning entity, a display name, a type number, and groups of credential and option fields for
' several providers, so one record may fill only some of them. Each property reads and writes its
' own private field, and most setters then raise OnPropertyChanged from WC_DataStructureBase with
' the property's name so listeners can react. No property checks or converts its value, and no
' field depends on another, so the properties can be set in any order. Every property carries the
' same WC_DataStructure(True) attribute.
Imports System.ComponentModel

Public Class WC_CCGateways
    Inherits WC_DataStructureBase

    ''' <summary>
    ''' Identifier of this gateway record; a new instance reads 0 here until one is assigned.
    ''' </summary>
    Private mint_CCGatewayID As Integer = 0
    Private mint_EntityID As Integer = 0
    Private mstr_Name As String = ""
    ''' <summary>
    ''' Number that picks the gateway type; this class only stores it and never checks it against
    ''' which provider fields are filled.
    ''' </summary>
    Private mint_GatewayTypeID As Integer = 0
    ''' <summary>
    ''' String fields start as empty strings rather than Nothing, so a fresh instance can be read
    ''' and concatenated without null checks, though a setter will still store Nothing if it is
    ''' given one.
    ''' </summary>
    Private mstr_AuthNet_APILogin As String = ""
    Private mstr_AuthNet_Password As String = ""
    Private mstr_AuthNet_APITranKey As String = ""
    Private mstr_TPN_VendorCode As String = ""
    Private mstr_TPN_Password As String = ""
    Private mstr_TPN_EncryptKey As String = ""
    Private mstr_PayPal_Username As String = ""
    Private mstr_PayPal_IP As String = ""
    ''' <summary>
    ''' Boolean options default to False, so an option that was never set reads as off.
    ''' </summary>
    Private mbol_AuthNet_ARB As Boolean = False
    Private mbol_AuthNet_eCheck As Boolean = False
    Private mstr_Beanstream_Username As String = ""
    Private mstr_Beanstream_Password As String = ""
    ''' <summary>
    ''' The two Beanstream merchant identifiers are integers, unlike the other credential fields, so
    ''' they default to 0 and cannot keep leading zeros or letters.
    ''' </summary>
    Private mint_Beanstream_CAMerchantID As Integer = 0
    Private mint_Beanstream_USMerchantID As Integer = 0
    Private mstr_Beanstream_ARBPasscode As String = ""
    Private mstr_Beanstream_ReportingPasscode As String = ""
    Private mstr_PayPoint_ApplicationID As String = ""
    Private mstr_PayPoint_SecurityKey As String = ""
    ''' <summary>
    ''' A single flag with no provider prefix, shared by every provider group instead of one flag
    ''' per provider.
    ''' </summary>
    Private mbol_IsSandbox As Boolean = False
    ''' <summary>
    ''' The seven CardConnect fields below are stored and returned exactly as given, and their
    ''' setters, like the PayPoint ones, raise no change notification.
    ''' </summary>
    Private mstr_CardConnectMerchId As String = ""
    Private mstr_CardConnectUsername As String = ""
    Private mstr_CardConnectPassword As String = ""
    Private mstr_CardConnectCoPilotUsername As String = ""
    Private mstr_CardConnectCoPilotPassword As String = ""
    Private mstr_CardConnectCoPilotClientId As String = ""
    Private mstr_CardConnectCoPilotClientSecret As String = ""

#Region " Properties "
    ''' <summary>
    ''' Every property in this class carries this attribute with the same True argument.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property CCGatewayID As Integer
        Get
            Return mint_CCGatewayID
        End Get
        Set(value As Integer)
            mint_CCGatewayID = value
            ' The event is raised after the field is written, so a handler that reads CCGatewayID
            ' sees the new value; it fires even when the value is unchanged, since nothing
            ' compares old and new first.
            OnPropertyChanged(New PropertyChangedEventArgs("CCGatewayID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property EntityID As Integer
        Get
            Return mint_EntityID
        End Get
        Set(value As Integer)
            mint_EntityID = value
            OnPropertyChanged(New PropertyChangedEventArgs("EntityID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Name As String
        Get
            Return mstr_Name
        End Get
        Set(value As String)
            mstr_Name = value
            OnPropertyChanged(New PropertyChangedEventArgs("Name"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property GatewayTypeID As Integer
        Get
            Return mint_GatewayTypeID
        End Get
        Set(value As Integer)
            mint_GatewayTypeID = value
            OnPropertyChanged(New PropertyChangedEventArgs("GatewayTypeID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property AuthNet_APILogin As String
        Get
            Return mstr_AuthNet_APILogin
        End Get
        Set(value As String)
            mstr_AuthNet_APILogin = value
            ' The name passed must match the property name exactly, or listeners bound to
            ' AuthNet_APILogin miss the change, so renaming the property needs the same edit to
            ' this string.
            OnPropertyChanged(New PropertyChangedEventArgs("AuthNet_APILogin"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property AuthNet_Password As String
        Get
            Return mstr_AuthNet_Password
        End Get
        Set(value As String)
            mstr_AuthNet_Password = value
            OnPropertyChanged(New PropertyChangedEventArgs("AuthNet_Password"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property AuthNet_APITranKey As String
        Get
            Return mstr_AuthNet_APITranKey
        End Get
        Set(value As String)
            mstr_AuthNet_APITranKey = value
            OnPropertyChanged(New PropertyChangedEventArgs("AuthNet_APITranKey"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property TPN_VendorCode As String
        Get
            Return mstr_TPN_VendorCode
        End Get
        Set(value As String)
            mstr_TPN_VendorCode = value
            OnPropertyChanged(New PropertyChangedEventArgs("TPN_VendorCode"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property TPN_Password As String
        Get
            Return mstr_TPN_Password
        End Get
        Set(value As String)
            mstr_TPN_Password = value
            OnPropertyChanged(New PropertyChangedEventArgs("TPN_Password"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property TPN_EncryptKey As String
        Get
            Return mstr_TPN_EncryptKey
        End Get
        Set(value As String)
            mstr_TPN_EncryptKey = value
            OnPropertyChanged(New PropertyChangedEventArgs("TPN_EncryptKey"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property PayPal_Username As String
        Get
            Return mstr_PayPal_Username
        End Get
        Set(value As String)
            mstr_PayPal_Username = value
            OnPropertyChanged(New PropertyChangedEventArgs("PayPal_Username"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property PayPal_IP As String
        Get
            Return mstr_PayPal_IP
        End Get
        Set(value As String)
            mstr_PayPal_IP = value
            OnPropertyChanged(New PropertyChangedEventArgs("PayPal_IP"))
        End Set
    End Property
    ''' <summary>
    ''' Flags like this one are plain switches, and nothing in this class ties them to GatewayTypeID
    ''' or to the other AuthNet fields.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property AuthNet_ARB As Boolean
        Get
            Return mbol_AuthNet_ARB
        End Get
        Set(value As Boolean)
            mbol_AuthNet_ARB = value
            OnPropertyChanged(New PropertyChangedEventArgs("AuthNet_ARB"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property AuthNet_eCheck As Boolean
        Get
            Return mbol_AuthNet_eCheck
        End Get
        Set(value As Boolean)
            mbol_AuthNet_eCheck = value
            OnPropertyChanged(New PropertyChangedEventArgs("AuthNet_eCheck"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Beanstream_Username As String
        Get
            Return mstr_Beanstream_Username
        End Get
        Set(value As String)
            mstr_Beanstream_Username = value
            OnPropertyChanged(New PropertyChangedEventArgs("Beanstream_Username"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Beanstream_Password As String
        Get
            Return mstr_Beanstream_Password
        End Get
        Set(value As String)
            mstr_Beanstream_Password = value
            OnPropertyChanged(New PropertyChangedEventArgs("Beanstream_Password"))
        End Set
    End Property
    ''' <summary>
    ''' Setting 0 here looks the same as never having set the value, because 0 is also the default.
    ''' </summary>
    <WC_DataStructure(True)>
    Public Property Beanstream_CAMerchantID As Integer
        Get
            Return mint_Beanstream_CAMerchantID
        End Get
        Set(value As Integer)
            mint_Beanstream_CAMerchantID = value
            OnPropertyChanged(New PropertyChangedEventArgs("Beanstream_CAMerchantID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Beanstream_USMerchantID As Integer
        Get
            Return mint_Beanstream_USMerchantID
        End Get
        Set(value As Integer)
            mint_Beanstream_USMerchantID = value
            OnPropertyChanged(New PropertyChangedEventArgs("Beanstream_USMerchantID"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Beanstream_ARBPasscode As String
        Get
            Return mstr_Beanstream_ARBPasscode
        End Get
        Set(value As String)
            mstr_Beanstream_ARBPasscode = value
            OnPropertyChanged(New PropertyChangedEventArgs("Beanstream_ARBPasscode"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property Beanstream_ReportingPasscode As String
        Get
            Return mstr_Beanstream_ReportingPasscode
        End Get
        Set(value As String)
            mstr_Beanstream_ReportingPasscode = value
            OnPropertyChanged(New PropertyChangedEventArgs("Beanstream_ReportingPasscode"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property PayPoint_ApplicationID As String
        Get
            Return mstr_PayPoint_ApplicationID
        End Get
        Set(value As String)
            ' Unlike the properties above, this setter writes the field without calling
            ' OnPropertyChanged, so no change event is raised when PayPoint_ApplicationID changes.
            mstr_PayPoint_ApplicationID = value
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property PayPoint_SecurityKey As String
        Get
            Return mstr_PayPoint_SecurityKey
        End Get
        Set(value As String)
            ' No change event is raised for PayPoint_SecurityKey either.
            mstr_PayPoint_SecurityKey = value
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property IsSandbox As Boolean
        Get
            Return mbol_IsSandbox
        End Get
        Set(value As Boolean)
            mbol_IsSandbox = value
            ' IsSandbox raises a change event, while the PayPoint and CardConnect properties on
            ' either side of it do not.
            OnPropertyChanged(New PropertyChangedEventArgs("IsSandbox"))
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property CardConnectMerchId As String
        Get
            Return mstr_CardConnectMerchId
        End Get
        Set(value As String)
            ' From here to the end of the class, each CardConnect setter stores the value without
            ' raising a change event.
            mstr_CardConnectMerchId = value
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property CardConnectUsername As String
        Get
            Return mstr_CardConnectUsername
        End Get
        Set(value As String)
            mstr_CardConnectUsername = value
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property CardConnectPassword As String
        Get
            Return mstr_CardConnectPassword
        End Get
        Set(value As String)
            mstr_CardConnectPassword = value
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property CardConnectCoPilotUsername As String
        Get
            Return mstr_CardConnectCoPilotUsername
        End Get
        Set(value As String)
            mstr_CardConnectCoPilotUsername = value
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property CardConnectCoPilotPassword As String
        Get
            Return mstr_CardConnectCoPilotPassword
        End Get
        Set(value As String)
            mstr_CardConnectCoPilotPassword = value
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property CardConnectCoPilotClientId As String
        Get
            Return mstr_CardConnectCoPilotClientId
        End Get
        Set(value As String)
            mstr_CardConnectCoPilotClientId = value
        End Set
    End Property
    <WC_DataStructure(True)>
    Public Property CardConnectCoPilotClientSecret As String
        Get
            Return mstr_CardConnectCoPilotClientSecret
        End Get
        Set(value As String)
            ' The client secret is held as a plain string like every other credential here, and
            ' any caller can read it back unchanged through this property.
            mstr_CardConnectCoPilotClientSecret = value
        End Set
    End Property

#End Region
End Class
