' Data types that carry a user name, password and tenant in a request, and a validity flag, error
' text and a WC_UserAuthRead in a response. They also include read and upsert shapes for a user
' account record, a bindable result object and an external web-service user. Only
' WC_UserAuthenticated and WC_WebServiceExternalUser derive from WC_DataStructureBase and call
' OnPropertyChanged after storing each value; the rest are plain auto-properties with no
' notification. Of these, only WC_WebServiceExternalUser tags its properties with
' WC_DataStructure(True).
Imports System.ComponentModel
''' <summary>
''' Authenticated, Token and Message have no access modifier, which in a Visual Basic class makes
''' them Public like the rest.
''' </summary>
Public Class WC_UserAuthenticated : Inherits WC_DataStructureBase
    Private mbol_Authenticated As Boolean = False
    Private mstr_Message As String = ""
    ''' <summary>
    ''' User and both WC_Profile fields are created with New at construction, so their getters do
    ''' not return Nothing on a fresh instance unless Nothing is later assigned.
    ''' </summary>
    Private mobj_User As New WC_User
    Private mstr_Token As String = ""
    Private mint_CustomerID As Integer = 0
    Private mstr_WebRoot As String = ""
    Private mstr_WebRootSSL As String = ""
    Private mint_WelraNoProfile As New WC_Profile
    Private mint_WelraNoParentOrgProfile As New WC_Profile

    Property Authenticated() As Boolean
        Get
            Return mbol_Authenticated
        End Get
        Set(ByVal value As Boolean)
            mbol_Authenticated = value
            OnPropertyChanged("Authenticated")
        End Set
    End Property

    Property Token() As String
        Get
            Return mstr_Token
        End Get
        Set(ByVal value As String)
            mstr_Token = value
            OnPropertyChanged("Token")
        End Set
    End Property

    Property Message() As String
        Get
            Return mstr_Message
        End Get
        Set(ByVal value As String)
            mstr_Message = value
            OnPropertyChanged("Message")
        End Set
    End Property

    Public Property User() As WC_User
        Get
            Return mobj_User
        End Get
        Set(ByVal value As WC_User)
            mobj_User = value
            OnPropertyChanged("User")
        End Set
    End Property

    Public Property CustomerID() As Integer
        Get
            Return mint_CustomerID
        End Get
        Set(value As Integer)
            mint_CustomerID = value
            OnPropertyChanged("CustomerID")
        End Set
    End Property

    Public Property WebRoot() As String
        Get
            Return mstr_WebRoot
        End Get
        Set(value As String)
            mstr_WebRoot = value
            OnPropertyChanged("WebRoot")
        End Set
    End Property

    Public Property WebRootSSL() As String
        Get
            Return mstr_WebRootSSL
        End Get
        Set(value As String)
            mstr_WebRootSSL = value
            OnPropertyChanged("WebRootSSL")
        End Set
    End Property

    Public Property WelraNoProfile() As WC_Profile
        Get
            Return mint_WelraNoProfile
        End Get
        Set(value As WC_Profile)
            mint_WelraNoProfile = value
            OnPropertyChanged("WelraNoProfile")
        End Set
    End Property

    Public Property WelraNoParentOrgProfile() As WC_Profile
        Get
            Return mint_WelraNoParentOrgProfile
        End Get
        Set(value As WC_Profile)
            mint_WelraNoParentOrgProfile = value
            OnPropertyChanged("WelraNoParentOrgProfile")
        End Set
    End Property

End Class

Public Class WC_UserAuthRequest
    Public Property UserName As String = ""
    Public Property Password As String = ""
    Public Property Tenant As String = ""
End Class

Public Class WC_UserAuthResponse
    Public Property IsValid As Boolean = False
    Public Property HasError As Boolean = False
    ''' <summary>
    ''' Error is a reserved word in Visual Basic, so the brackets let it serve as the property name;
    ''' after a dot, callers can still write response.Error.
    ''' </summary>
    Public Property [Error] As String = ""
    ''' <summary>
    ''' Starts as a new WC_UserAuthRead, so User is not Nothing on a fresh response, even when
    ''' IsValid is False.
    ''' </summary>
    Public Property User As New WC_UserAuthRead
End Class

Public Class WC_UserAuthReadMinDto
    Public Property UserId As Integer = 0
    Public Property CustomerId As Integer = 0
    Public Property UserTypeId As Integer = 0

    ''' <summary>
    ''' Derived on each read from UserTypeId: 1 gives "Back Office User", 2 gives "Portal User", and
    ''' any other value, including the default 0, gives an empty string. It has no setter and the
    ''' class raises no change notification, so it changes silently whenever UserTypeId does.
    ''' </summary>
    Public ReadOnly Property UserType As String
        Get
            If UserTypeId = 1 Then
                Return "Back Office User"
            ElseIf UserTypeId = 2 Then
                Return "Portal User"
            Else
                Return ""
            End If
        End Get
    End Property

    Public Property Username As String = ""
    Public Property TenantProfileId As Integer = 0
    Public Property TenantUserNum As Integer = 0
    Public Property Tenant As String = ""
    Public Property UserRoleId As Integer = 0
    Public Property Role As String = ""
End Class


''' <summary>
''' Carries the fields of WC_UserAuthReadMinDto except the derived UserType and the role fields, and
''' adds Password, ChangedBy and Email; it has no derived properties.
''' </summary>
Public Class WC_UserAuthUpsert
    Public Property UserId As Integer = 0
    Public Property CustomerId As Integer = 0
    Public Property UserTypeId As Integer = 0
    Public Property Username As String = ""
    Public Property Password As String = ""
    Public Property ChangedBy As String = ""
    Public Property TenantProfileId As Integer = 0
    Public Property TenantUserNum As Integer = 0
    Public Property Email As String = ""
    Public Property Tenant As String = ""
End Class

Public Class WC_WebServiceExternalUser : Inherits WC_DataStructureBase
    Private mint_ID As Integer = 0
    Private mstr_Username As String = ""
    Private mstr_PassKey As String = ""

    <WC_DataStructure(True)>
    Public Property ID() As Integer
        Get
            Return mint_ID
        End Get
        Set(value As Integer)
            mint_ID = value
            OnPropertyChanged("ID")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Username() As String
        Get
            Return mstr_Username
        End Get
        Set(value As String)
            mstr_Username = value
            OnPropertyChanged("Username")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property PassKey() As String
        Get
            Return mstr_PassKey
        End Get
        Set(value As String)
            mstr_PassKey = value
            OnPropertyChanged("PassKey")
        End Set
    End Property
End Class
