''' <summary>
''' Holds the access token, its expires_in lifetime and its token type returned for a token request;
''' they start as empty or zero.
''' </summary>
Public Class WC_AccessTokenRequestResponse
    Public Property access_token As String = ""
    Public Property expires_in As Double = 0
    Public Property token_type As String = ""
End Class
