Imports System.IO
Imports System.Net
Imports System.Text
Imports BelreNo
Imports WebApi
Imports Xunit

''' <summary>
''' The login's user step against the sign-in stand-in (stubs/WebApi). frmLogin (026) sends the access token that the
''' sign-in page hands back (in the address it sends the browser on to) to BelbenixAuthUrl/connect/userinfo and takes
''' the user's number from the claims (pelnovel_usernum); its handler also opens the WPF LoginWindow, so Mono cannot compile it. The same request is made
''' here by the program's WC_IdentityServerManager.RequestUserInfoFromAccessToken: the endpoint from the environment
''' file, the Bearer token, the reply read as WC_UserInfoResponse.
''' </summary>
Public Class WC_IdentityServerManagerTests
    Implements IDisposable

    Private ReadOnly mobj_SignIn As New WebApiStandIn(New WebApiStandIn.User With {.UserName = "pat", .Password = "s3cret", .Name = "Pat Member", .UserNum = 7})
    Private ReadOnly mstr_ConfigFile As String = Path.GetTempFileName()

    Public Sub New()
        File.WriteAllText(mstr_ConfigFile, "{ ""BelbenixAuthUrl"": """ & mobj_SignIn.BaseUrl.TrimEnd("/"c) & """ }")
        Environment.SetEnvironmentVariable("WC_ENVIRONMENT_CONFIG", mstr_ConfigFile)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("WC_ENVIRONMENT_CONFIG", Nothing)
        File.Delete(mstr_ConfigFile)
        mobj_SignIn.Dispose()
    End Sub

    <Fact>
    Public Sub TheUserInfoForASignedInUsersTokenGivesTheUsersNumber()
        ' The user signs in on the page that frmLogin's browser opens; the page sends the browser on to the redirect URI,
        ' and frmLogin reads the token from that address as ExtractTokensFromUrlAndLogin does.
        Dim authUrl As String = mobj_SignIn.BaseUrl.TrimEnd("/"c)
        Dim request As HttpWebRequest = CType(WebRequest.Create(authUrl & "/connect/authorize?client_id=YOUR_CLIENT_ID&redirect_uri=" & Uri.EscapeDataString(authUrl & "/sclogin.aspx") & "&prompt=login&response_type=code%20id_token%20token&scope=InternalWebApi%20PublicWebApi%20openid&state=177&nonce=212&acr_values=tenant:assoc"), HttpWebRequest)
        request.Method = "POST"
        request.AllowAutoRedirect = False
        request.ContentType = "application/x-www-form-urlencoded"
        Dim form As Byte() = Encoding.UTF8.GetBytes("username=pat&password=s3cret")
        request.GetRequestStream().Write(form, 0, form.Length)
        Dim landedOn As String
        Using response As HttpWebResponse = CType(request.GetResponse(), HttpWebResponse)
            landedOn = response.Headers("Location")
        End Using
        Assert.Contains("sclogin.aspx", landedOn.ToLower)
        Dim sToken As String = WC_QueryStringHelper.GetQueryStringParameterValueIfExists("access_token", WC_QueryStringHelper.ExpectedType.StringType, landedOn.Replace("#", "?"))

        Dim info As WelviNo.WC_UserInfoResponse = New WC_IdentityServerManager().RequestUserInfoFromAccessToken(sToken)

        Assert.False(info.HasError, info.ErrorMessage)
        Assert.Equal("pat", info.sub)
        Assert.Equal("7", info.pelnovel_usernum)
    End Sub

    <Fact>
    Public Sub ATokenTheSignInServerDidNotGiveIsRefused()
        Dim info As WelviNo.WC_UserInfoResponse = New WC_IdentityServerManager().RequestUserInfoFromAccessToken("not-a-token")

        Assert.True(info.HasError)
        Assert.Equal(401, info.StatusCode)
        Assert.Null(info.pelnovel_usernum)
    End Sub
End Class
