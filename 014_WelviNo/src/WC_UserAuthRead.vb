''' <summary>
''' Carries one user's login and tenant details. The constructor sets every integer to 0 and every
''' string to an empty string, so no property starts as Nothing.
''' </summary>
Public Class WC_UserAuthRead
    Public Sub New()
        UserId = 0
        CustomerId = 0
        UserTypeId = 0
        Username = ""
        Salt = ""
        SaltedHash = ""
        TenantProfileId = 0
        TenantUserNum = 0
        Tenant = ""
        UserRoleId = 0
        Role = ""
    End Sub

    Public Property UserId() As Integer

    Public Property CustomerId() As Integer

    Public Property UserTypeId() As Integer

    ''' <summary>
    ''' Maps UserTypeId 1 and 2 to their display labels; the constructor's 0 and any other id give
    ''' an empty string.
    ''' </summary>
    Public ReadOnly Property UserType() As String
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

    Public Property Username() As String

    Public Property Salt() As String

    Public Property SaltedHash() As String

    Public Property TenantProfileId() As Integer

    Public Property TenantUserNum() As Integer

    Public Property Tenant() As String

    Public Property UserRoleId() As Integer

    Public Property Role() As String
End Class
