''' <summary>
''' Carries the scope, client_id and client_secret for an access-token request; each one starts as
''' an empty string.
''' </summary>
Public Class WC_AccessTokenRequest
    Public Property scope As String = ""
    Public Property client_id As String = ""
    Public Property client_secret As String = ""
End Class
