''' <summary>
''' Carries four string values (a web root, a secure domain, a site id and an entity id) between
''' callers as a plain holder. Each backing field starts as an empty string, so a read never returns
''' Nothing until a caller assigns Nothing. The setters store values unchanged, with no validation
''' and no change notification.
''' </summary>
Public Class WC_BaseUrls
    Private mstr_WebRoot As String = ""
    Private mstr_SecureDomain As String = ""
    Private mstr_SiteId As String = ""
    Private mstr_EntityId As String = ""

    Public Property WebRoot() As String
        Get
            Return mstr_WebRoot
        End Get
        Set(ByVal value As String)
            mstr_WebRoot = value
        End Set
    End Property

    Public Property SecureDomain() As String
        Get
            Return mstr_SecureDomain
        End Get
        Set(ByVal value As String)
            mstr_SecureDomain = value
        End Set
    End Property

    Public Property SiteId() As String
        Get
            Return mstr_SiteId
        End Get
        Set(ByVal value As String)
            mstr_SiteId = value
        End Set
    End Property

    Public Property EntityId() As String
        Get
            Return mstr_EntityId
        End Get
        Set(ByVal value As String)
            mstr_EntityId = value
        End Set
    End Property
End Class
