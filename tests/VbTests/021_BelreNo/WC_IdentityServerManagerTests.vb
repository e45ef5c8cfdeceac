Imports System.Collections.Specialized
Imports System.IO
Imports System.Net
Imports System.Text
Imports BelreNo
Imports WebApi
Imports Xunit

''' <summary>
''' The login's user step against the sign-in stand-in (stubs/WebApi). frmLogin (026) sends the access token that the
''' sign-in page hands back to BelbenixAuthUrl/connect/userinfo and takes the user's number from the claims
''' (pelnovel_usernum); its handler also opens the WPF LoginWindow, so Mono cannot compile it. The same request is made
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
        ' What the sign-in page does when the user signs in: a token for the name and password.
        Dim sToken As String
        Using client As New WebClient()
            Dim reply As Byte() = client.UploadValues(mobj_SignIn.BaseUrl & "connect/token", New NameValueCollection From {{"grant_type", "password"}, {"username", "pat"}, {"password", "s3cret"}})
            sToken = WC_JSONUtilities.GetObject(Of WelviNo.WC_AccessTokenRequestResponse)(Encoding.UTF8.GetString(reply)).access_token
        End Using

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
