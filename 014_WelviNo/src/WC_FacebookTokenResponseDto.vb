''' <summary>
''' Holds an access token, which defaults to an empty string, and an integer expiry value, both
''' stored with no conversion.
''' </summary>
Public Class WC_FacebookTokenResponseDto
    Sub New()

    End Sub

    Property access_token As String = ""

    Property expires_in As Integer
End Class
