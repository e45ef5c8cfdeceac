' Builds the sign-in server's endpoint URLs once from the environment config and calls two of them
' over HTTP. RequestAccessToken posts a client-credentials form to the token endpoint and
' deserializes the JSON reply, letting any WebException reach the caller. GetPublicSpaAccessToken
' only fills a fixed request and hands it to RequestAccessToken. RequestUserInfoFromAccessToken
' sends a bearer token to the userinfo endpoint and reports failures through flags on the returned
' object instead of throwing.
Imports WelviNo
Imports System.Net
Imports System.Text

''' <summary>
''' Client for the sign-in server. All endpoint URLs come from the single base BelbenixAuthUrl in
''' the environment config.
''' </summary>
Public Class WC_IdentityServerManager

#Region " Member Variables "
    ''' <summary>
    ''' Base URL from config. Each endpoint below is this value with a fixed path appended by plain
    ''' concatenation, so a base B yields B + "/connect/token", and a base ending in a slash would
    ''' produce a doubled slash.
    ''' </summary>
    Private _issuer As String
    Private _tokenEndpoint As String
    Private _jwksUri As String
    Private _authorizationEndpoint As String
    Private _userInfoEndpoint As String
    Private _endSessionEndpoint As String
    Private _checkSessionIframe As String
    Private _revocationEndpoint As String

    Private _environment As WC_EnvironmentConfig

#End Region

#Region " Constructors "
    ''' <summary>
    ''' Reads the environment config once, so the endpoints stay fixed for the life of this instance
    ''' and a changed config needs a new manager.
    ''' </summary>
    Sub New()
        Dim mgr As New WC_EnvironmentManager
        _environment = mgr.GetEnvironmentConfig()

        _issuer = _environment.BelbenixAuthUrl

        _tokenEndpoint = _issuer + "/connect/token"
        _jwksUri = _issuer + "/.well-known/jwks"
        _authorizationEndpoint = _issuer + "/connect/authorize"
        _userInfoEndpoint = _issuer + "/connect/userinfo"
        _endSessionEndpoint = _issuer + "/connect/endsession"
        _checkSessionIframe = _issuer + "/connect/checksession"
        _revocationEndpoint = _issuer + "/connect/revocation"

    End Sub
#End Region

#Region " Methods "

    Public Function GetPublicSpaAccessToken() As WC_AccessTokenRequestResponse
        Dim Request As New WC_AccessTokenRequest
        Request.client_id = "<client-id>"
        Request.client_secret = "<client-secret>"
        ' Scopes are space-separated in one string, as OAuth 2.0 expects, so one token is
        ' requested for both APIs.
        Request.scope = "InternalWebApi PublicWebApi"

        Return RequestAccessToken(Request)

    End Function

    Public Function RequestAccessToken(request As WC_AccessTokenRequest) As WC_AccessTokenRequestResponse
        Dim Response As New WC_AccessTokenRequestResponse

        Dim serverUrl As String = _tokenEndpoint
        Dim clientId As String = request.client_id
        Dim responseType As String = "token"
        ' Grant type and response type are fixed, so only the client id, secret and scope vary
        ' between calls.
        Dim grantType As String = "client_credentials"
        Dim clientSecret As String = request.client_secret
        Dim scope As String = request.scope

        Using client As New WebClient()
            Dim values As New System.Collections.Specialized.NameValueCollection() From {
                {"grant_type", grantType},
                {"scope", scope},
                {"client_id", clientId},
                {"client_secret", clientSecret},
                {"response_type", responseType}
            }

            ' UploadValues sends the pairs form-encoded and throws a WebException on an HTTP error
            ' status, which is not caught here; the reply bytes are decoded as UTF-8 before
            ' deserializing.
            Dim result As Byte() = client.UploadValues(serverUrl, "POST", values)
            Response = WC_JSONUtilities.GetObject(Of WC_AccessTokenRequestResponse)(New UTF8Encoding().GetString(result))

        End Using

        Return Response
    End Function

    Public Function RequestUserInfoFromAccessToken(accessToken As String) As WC_UserInfoResponse
        Dim t As WebClient
        Dim result As New WC_UserInfoResponse

        Dim serverUrl As String = _userInfoEndpoint

        Try
            t = New WebClient()
            t.Headers.Add("Authorization", "Bearer " + accessToken)
            t.Headers.Add("Content-Type", "application/json")
            Dim r As WC_UserInfoResponse = WC_JSONUtilities.GetObject(Of WC_UserInfoResponse)(t.DownloadString(serverUrl))
            ' A reply without a sub claim is discarded, so the caller gets the empty default
            ' object with HasError still False.
            If r.sub IsNot Nothing Then
                result = r
            End If
        Catch ex As WebException
            result.HasError = True
            result.ErrorMessage = ex.Message
            ' StatusCode is set only when the failure carried an HTTP response; timeouts or
            ' name-resolution failures leave it unset. The check compares the exact runtime type.
            If ex.Response IsNot Nothing AndAlso ex.Response.GetType Is GetType(HttpWebResponse) Then
                Dim t2 As HttpWebResponse = ex.Response
                result.StatusCode = t2.StatusCode
            End If
        Catch ex As Exception
            result.HasError = True
            result.ErrorMessage = ex.Message
        Finally
            ' Disposing in Finally releases the client on the success path and on both error
            ' paths.
            t.Dispose()
        End Try

        Return result
    End Function


#End Region

End Class
