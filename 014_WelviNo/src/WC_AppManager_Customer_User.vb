' Holds one customer user record as plain get/set properties over private fields. Integer fields
' start at 0 and string fields at empty text, so an unset value reads as 0 or "" rather than
' Nothing. The only computed member is UserType, which turns UserTypeId into a display label on
' every read. No setter validates, trims or raises change notifications. The class keeps no link
' between its ids and the Tenant or Email text it carries.
Imports Newtonsoft.Json

Public Class WC_AppManager_Customer_User

    Public Sub New()

    End Sub

    Private _UserId As Int32 = 0
    ''' <summary>
    ''' CustomerUser UserId
    ''' </summary>
    Public Property UserId() As Integer
        Get
            Return _UserId
        End Get
        Set(ByVal value As Integer)
            _UserId = value
        End Set
    End Property

    Private _CustomerId As Int32 = 0
    ''' <summary>
    ''' Customer CustomerId
    ''' </summary>
    Public Property CustomerId() As Integer
        Get
            Return _CustomerId
        End Get
        Set(ByVal value As Integer)
            _CustomerId = value
        End Set
    End Property

    Private _UserTypeId As Int32 = 0
    Public Property UserTypeId() As Int32
        Get
            Return _UserTypeId
        End Get
        Set(ByVal value As Int32)
            _UserTypeId = value
        End Set
    End Property

    ''' <summary>
    ''' Recomputed from UserTypeId on each read, so it follows any later change to that id. Example:
    ''' UserTypeId 1 gives "Back Office User" and 2 gives "Portal User". 0, or any other number,
    ''' falls through to an empty string.
    ''' </summary>
    Public ReadOnly Property UserType As String
        Get
            If UserTypeId = 1 Then
                Return "Back Office User"
            ElseIf UserTypeId = 2 Then
                Return "Portal User"
            End If
            Return ""
        End Get
    End Property

    Private _Username As String = ""
    ''' <summary>
    ''' CustomerUser Username
    ''' </summary>
    Public Property Username() As String
        Get
            Return _Username
        End Get
        Set(ByVal value As String)
            _Username = value
        End Set
    End Property

    ''' <summary>
    ''' Salt and SaltedHash are stored as given. Nothing in this class derives one from the other or
    ''' compares them, so callers that change one are responsible for keeping the pair together.
    ''' </summary>
    Private _Salt As String = ""
    ''' <summary>
    ''' CustomerUser Salt
    ''' </summary>
    Public Property Salt() As String
        Get
            Return _Salt
        End Get
        Set(ByVal value As String)
            _Salt = value
        End Set
    End Property

    Private _SaltedHash As String = ""
    ''' <summary>
    ''' CustomerUser SaltedHash
    ''' </summary>
    Public Property SaltedHash() As String
        Get
            Return _SaltedHash
        End Get
        Set(ByVal value As String)
            _SaltedHash = value
        End Set
    End Property

    ''' <summary>
    ''' TenantProfileId, TenantUserNum and Tenant are set independently, and nothing here checks
    ''' that the name agrees with the ids.
    ''' </summary>
    Private _TenantProfileId As Int32 = 0
    ''' <summary>
    ''' rpt_Users TenantProfileId
    ''' </summary>
    Public Property TenantProfileId() As Integer
        Get
            Return _TenantProfileId
        End Get
        Set(ByVal value As Integer)
            _TenantProfileId = value
        End Set
    End Property

    Private _TenantUserNum As Int32 = 0
    ''' <summary>
    ''' rpt_Users TenantUserNum
    ''' </summary>
    Public Property TenantUserNum() As Integer
        Get
            Return _TenantUserNum
        End Get
        Set(ByVal value As Integer)
            _TenantUserNum = value
        End Set
    End Property

    Private _Tenant As String = ""
    ''' <summary>
    ''' rpt_Tenants.Profile.Name
    ''' </summary>
    Public Property Tenant() As String
        Get
            Return _Tenant
        End Get
        Set(ByVal value As String)
            _Tenant = value
        End Set
    End Property

    Private _Email As String = ""
    ''' <summary>
    ''' rpt_Users.Email
    ''' </summary>
    Public Property Email() As String
        Get
            Return _Email
        End Get
        Set(ByVal value As String)
            _Email = value
        End Set
    End Property
End Class
