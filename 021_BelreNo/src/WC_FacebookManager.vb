' Connects the application to the Facebook Graph API through OAuth: it builds the authorize link,
' exchanges the returned code for an access token, stores that token in the social media settings,
' and posts to a page feed. The constructor loads any stored token and token secret and then
' primes the shared FacebookClient, so a new instance can make Graph calls at once if a token was
' saved earlier. On the OAuth return request, GetFacebookOAuthTokensFromCurrentRequest reads the
' code, calls AccessTokenGet (which goes through WebRequest and WebResponseGet), saves the result
' and primes the client again. PostToWall swaps the client's token for the stored page token, and
' later calls on the same instance keep using that page token.
Imports WelviNo

Public Class WC_FacebookManager

    ''' <summary>
    ''' The version is not used to build the URLs below or the Graph paths in the methods; each
    ''' repeats it literally, so all of them must be changed together.
    ''' </summary>
    Public Const ApiVersionTarget As String = "v2.10"
    Public Const mstr_Authorize As String = "https://graph.facebook.com/v2.10/oauth/authorize"
    Public Const ACCESS_TOKEN As String = "https://graph.facebook.com/v2.10/oauth/access_token"

    Private mstr_CallbackURL As String = "http://qa.example/External/WCPages/v12/SocialMedia/SocialMediaSettings.aspx"
    Private mstr_AppKey As String = "YOUR_FACEBOOK_APP_ID"
    Private mstr_AppKeySecret As String = "YOUR_FACEBOOK_APP_SECRET"
    Private mstr_Token As String = ""
    Private mstr_TokenSecret As String = ""
    Private mstr_Name As String = ""
    Private mstr_ImageURL As String = ""
    Private mobj_AssociationInfoManager As New WC_AssociationInfoManager
    ''' <summary>
    ''' Shared by every Graph call on this instance; its AccessToken is whatever
    ''' InitializeFacebookClient, GetFacebookOAuthTokensFromCurrentRequest or PostToWall set last.
    ''' </summary>
    Private mobj_FacebookClient As New Facebook.FacebookClient
    Private mstr_BelbenixFBOrgIntegrationAccessTolken As String = "YOUR_FACEBOOK_APP_ID"

    Public Property AppKey As String
        Get
            Return mstr_AppKey
        End Get
        Set(value As String)
            mstr_AppKey = value
        End Set
    End Property

    Public Property CallbackURL As String
        Get
            Return mstr_CallbackURL
        End Get
        Set(value As String)
            mstr_CallbackURL = value
        End Set
    End Property

    Public Property AppKeySecret As String
        Get
            Return mstr_AppKeySecret
        End Get
        Set(value As String)
            mstr_AppKeySecret = value
        End Set
    End Property

    Public Property Token As String
        Get
            Return mstr_Token
        End Get
        Set(value As String)
            mstr_Token = value
        End Set
    End Property

    Public Property TokenSecret As String
        Get
            Return mstr_TokenSecret
        End Get
        Set(value As String)
            mstr_TokenSecret = value
        End Set
    End Property

    Public Property Name As String
        Get
            Return mstr_Name
        End Get
        Set(value As String)
            mstr_Name = value
        End Set
    End Property

    Public Property ImageURL As String
        Get
            Return mstr_ImageURL
        End Get
        Set(value As String)
            mstr_ImageURL = value
        End Set
    End Property

    Public Sub New()

        Dim lobj_Data As New WC_Data("")
        Dim lobj_Cache As WC_Cache = Nothing

        Dim lobj_SystemURL As New WC_SystemURL

        ' Replaces the field's default callback with the settings page URL;
        ' PostAuthorizationLinkGet and GetAppLogoutURL read this value.
        CallbackURL = lobj_SystemURL.GetSocialMediaSettingsPage_FullyQualifiedInternallyAuthorizedURL()


        Dim lobj_SocialMediaSettings As New WC_SocialMediaSettingsManager

        ' Each setting is checked before it is read, so a missing setting leaves its field empty,
        ' and an empty token makes HasFacebookAPIAccess return False.
        If lobj_SocialMediaSettings.HasSocialMediaSetting(WC_SocialMediaSetting.SettingNameEnum.FacebookToken) = True Then
            mstr_Token = lobj_SocialMediaSettings.GetSocialMediaSetting(WC_SocialMediaSetting.SettingNameEnum.FacebookToken).SettingValue.ToString
        End If

        If lobj_SocialMediaSettings.HasSocialMediaSetting(WC_SocialMediaSetting.SettingNameEnum.FacebookTokenSecret) = True Then
            mstr_TokenSecret = lobj_SocialMediaSettings.GetSocialMediaSetting(WC_SocialMediaSetting.SettingNameEnum.FacebookTokenSecret).SettingValue.ToString
        End If

        ' Must come after the token is loaded, because it copies the current AppKey, AppKeySecret
        ' and Token into the client; changing those properties later has no effect on the client
        ' until this runs again.
        InitializeFacebookClient()

    End Sub

    Public Sub InitializeFacebookClient()

        mobj_FacebookClient.AppId = AppKey
        mobj_FacebookClient.AppSecret = AppKeySecret
        mobj_FacebookClient.AccessToken = Token

    End Sub

    ''' <summary>
    ''' Uses a fixed landing page as redirect_uri rather than CallbackURL, and AccessTokenGet sends
    ''' the same page. With AppKey 123 the result is the authorize endpoint followed by
    ''' ?client_id=123&amp;redirect_uri=, the landing page, and
    ''' &amp;scope=manage_pages,publish_pages,user_likes.
    ''' </summary>
    Public Function AuthorizationLinkGet() As String
        Dim authorizationLink As String = "https://corp.example/external/wcpages/v12/socialmedia/facebookauthlanding.aspx"
        Return String.Format("{0}?client_id={1}&redirect_uri={2}&scope=manage_pages,publish_pages,user_likes", Me.mstr_Authorize, Me.AppKey, authorizationLink)
    End Function

    Public Function GetFacebookAuthorizationURL() As String
        Return Me.AuthorizationLinkGet
    End Function

    ''' <summary>
    ''' Only checks that a token string is present after trimming; Facebook is not contacted, so an
    ''' expired token still gives True.
    ''' </summary>
    Public Function HasFacebookAPIAccess() As Boolean

        Dim lbln_HasAccess As Boolean = False

        If mstr_Token.Trim <> "" Then

            lbln_HasAccess = True

        End If

        Return lbln_HasAccess

    End Function

    ''' <summary>
    ''' Exchanges an OAuth code for an access token. Token first holds the code itself and is
    ''' replaced only when the reply parses and carries a non-blank access_token, so a caller that
    ''' tests Token.Length afterwards sees a non-empty value either way.
    ''' </summary>
    Public Sub AccessTokenGet(ByVal authToken As String)

        Try

            Token = authToken

            Dim lstr_CurrentPage As String = System.Web.HttpContext.Current.Request.RawUrl

            Dim authorizeCode As String = CStr(WC_QueryStringHelper.GetQueryStringParameterValueIfExists("wciv", WC_QueryStringHelper.ExpectedType.StringType, ""))

            Dim authorizationLink As String = "https://corp.example/external/wcpages/v12/socialmedia/facebookauthlanding.aspx"


            ' The redirect_uri here matches the one sent by AuthorizationLinkGet, since OAuth
            ' requires the code exchange to repeat the redirect_uri it was issued for.
            Dim lstr_RequestURL As String = String.Format("{0}?client_id={1}&redirect_uri={2}&client_secret={3}&code={4}", ACCESS_TOKEN, Me.AppKey, authorizationLink, Me.AppKeySecret, authToken)
            ' A GET, so no body is sent; an HTTP error status makes WebRequest throw a
            ' WebException, which the handler below turns into an exception carrying the response
            ' body.
            Dim lstr_Response As String = Me.WebRequest(WC_FacebookManager.Method.GET, lstr_RequestURL, String.Empty)

            ' An empty body leaves Token holding the code.
            If lstr_Response.Length > 0 Then

                Dim lobj_FacebookTokenResponseDto As WC_FacebookTokenResponseDto = Newtonsoft.Json.JsonConvert.DeserializeObject(Of WC_FacebookTokenResponseDto)(lstr_Response)

                If lobj_FacebookTokenResponseDto IsNot Nothing Then

                    If String.IsNullOrWhiteSpace(lobj_FacebookTokenResponseDto.access_token) = False Then

                        Token = lobj_FacebookTokenResponseDto.access_token

                    End If

                End If

            End If

        Catch ex As Net.WebException

            Dim lstr_ErrorText As String = ex.Message

            ' The new exception's message is the error body Facebook returned, read from the
            ' failed response.
            Throw New Exception(New System.IO.StreamReader(ex.Response.GetResponseStream).ReadToEnd)

        Catch ex As Exception

            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Uses whatever AccessToken the client holds now, so after PostToWall this runs with the page
    ''' token; the result is returned late-bound as Object.
    ''' </summary>
    Public Function GetFacebookMe()

        Return mobj_FacebookClient.Get("v2.10/me")

    End Function

    Public Function GetFacebookMeAccounts()

        Return mobj_FacebookClient.Get("v2.10/me/accounts")

    End Function

    ''' <summary>
    ''' Sends one HTTP request with a 20-second timeout and returns the whole response body as text.
    ''' For POST the body is written form-encoded before the response is read; for GET postData is
    ''' not sent.
    ''' </summary>
    Public Function WebRequest(
        method__1 As Method,
        url As String,
        postData As String) As String

        Dim webRequest__2 As Net.HttpWebRequest = Nothing
        Dim requestWriter As System.IO.StreamWriter = Nothing

        webRequest__2 = TryCast(Net.WebRequest.Create(url), Net.HttpWebRequest)
        webRequest__2.Method = method__1.ToString()
        ' Turns off the Expect: 100-continue handshake, so a POST body goes out with the headers
        ' instead of waiting for an interim reply.
        webRequest__2.ServicePoint.Expect100Continue = False
        webRequest__2.UserAgent = "BelbeNix International"
        webRequest__2.Timeout = 20000

        If method__1 = Method.POST Then

            webRequest__2.ContentType = "application/x-www-form-urlencoded"
            requestWriter = New System.IO.StreamWriter(webRequest__2.GetRequestStream())

            Try
                requestWriter.Write(postData)
            Catch
                Throw
            Finally
                ' Closing the writer also closes the request stream, which has to happen before
                ' WebResponseGet asks for the response.
                requestWriter.Close()
                requestWriter = Nothing
            End Try

        End If

        Dim lstr_Response As String = WebResponseGet(webRequest__2)
        webRequest__2 = Nothing
        Return lstr_Response

    End Function

    ''' <summary>
    ''' Reads the full response body as a string. An HTTP error status makes GetResponse throw a
    ''' WebException, which is rethrown unchanged.
    ''' </summary>
    Public Function WebResponseGet(ByVal webRequest As Net.HttpWebRequest) As String

        Dim lstr_Response As String = ""
        Dim responseReader As System.IO.StreamReader = Nothing

        Try
            responseReader = New System.IO.StreamReader(webRequest.GetResponse().GetResponseStream())
            lstr_Response = responseReader.ReadToEnd
        Catch
            Throw
        Finally
            webRequest.GetResponse().GetResponseStream.Close()
            responseReader.Close()
            responseReader = Nothing
        End Try

        Return lstr_Response

    End Function


    ''' <summary>
    ''' Differs from AuthorizationLinkGet in using CallbackURL as redirect_uri and asking for the
    ''' offline_access and publish_stream scopes.
    ''' </summary>
    Public Function PostAuthorizationLinkGet() As String

        Return String.Format("{0}?client_id={1}&redirect_uri={2}&scope=offline_access,publish_stream", Me.mstr_Authorize, Me.AppKey, Me.CallbackURL)

    End Function

    Public Function CurrentRequestHasFacebookOAuthTokens() As Boolean
        Dim lbln_HasTokens As Boolean = False
        ' The HttpRequest indexer looks through the query string, form, cookies and server
        ' variables, so a code in any of them counts.
        If System.Web.HttpContext.Current.Request("code") IsNot Nothing Then
            lbln_HasTokens = True
        End If
        Return lbln_HasTokens
    End Function

    ''' <summary>
    ''' Does nothing unless the request carries a code. Otherwise it exchanges the code, and if
    ''' Token is non-empty afterwards it saves Token and the raw code and primes the client with the
    ''' new token.
    ''' </summary>
    Public Sub GetFacebookOAuthTokensFromCurrentRequest()
        If System.Web.HttpContext.Current.Request("code") IsNot Nothing Then
            Me.AccessTokenGet(System.Web.HttpContext.Current.Request("code"))
            If Me.Token.Length > 0 Then
                ' TokenSecret holds the authorization code itself; the constructor reloads it from
                ' the FacebookTokenSecret setting.
                TokenSecret = System.Web.HttpContext.Current.Request("code").ToString

                Dim lobj_SocialMediaSettings As New WC_SocialMediaSettingsManager
                Dim lobj_SocialMediaSetting_Token As New WC_SocialMediaSetting
                With lobj_SocialMediaSetting_Token
                    .SettingName = lobj_SocialMediaSetting_Token.SettingNameEnum.FacebookToken
                    .SettingValue = Me.Token
                End With

                Dim lobj_SocialMediaSetting_TokenSecret As New WC_SocialMediaSetting
                With lobj_SocialMediaSetting_TokenSecret
                    .SettingName = lobj_SocialMediaSetting_Token.SettingNameEnum.FacebookTokenSecret
                    .SettingValue = Me.TokenSecret
                End With

                Dim llst_SMS As New List(Of WC_SocialMediaSetting)
                llst_SMS.Add(lobj_SocialMediaSetting_Token)
                llst_SMS.Add(lobj_SocialMediaSetting_TokenSecret)
                ' Both settings go to the settings manager in one Save call.
                lobj_SocialMediaSettings.Save(llst_SMS)

                ' Same steps as InitializeFacebookClient, so later Graph calls on this instance
                ' use the new token.
                mobj_FacebookClient.AppId = AppKey
                mobj_FacebookClient.AppSecret = AppKeySecret
                mobj_FacebookClient.AccessToken = Token

            End If
        End If
    End Sub

    ''' <summary>
    ''' Only Message and Link are posted; ImageURL, Name, Caption and Description appear only in the
    ''' error text built when both attempts fail. A message or link that is blank after trimming is
    ''' left out, and a Nothing Message or Link throws before any request is made.
    ''' </summary>
    Public Sub PostToWall(ByVal Message As String, ByVal Link As String, ByVal ImageURL As String, ByVal Name As String, ByVal Caption As String, ByVal Description As String)

        Dim lobj_Parameters As Object = New System.Dynamic.ExpandoObject
        With lobj_Parameters
            If Message.Trim <> "" Then
                .message = WC_HTMLUtilities.StripHTMLTags(GetFacebookSafeString(Message))
            End If

            If Link.Trim <> "" Then
                .link = GetFacebookSafeString(Link)
            End If

        End With

        Dim lobj_SocialMediaSettings As New WC_SocialMediaSettingsManager
        ' The target is the page id from stored settings, so the post goes to that page's feed
        ' rather than to the signed-in user's.
        Dim lstr_LinkID As String = lobj_SocialMediaSettings.GetSocialMediaSettingValue(WC_SocialMediaSetting.SettingNameEnum.FacebookPageID).ToString

        Try
            ' From here on the client holds the stored page token, for this post and for every
            ' later call on this instance.
            mobj_FacebookClient.AccessToken = lobj_SocialMediaSettings.GetSocialMediaSettingValue(WC_SocialMediaSetting.SettingNameEnum.FacebookPageAuthenticationToken).ToString
            mobj_FacebookClient.Post("v2.10/" & lstr_LinkID & "/feed", lobj_Parameters)
        Catch ex As Exception
            ' After any failure the same post is tried once more with the same token and
            ' parameters; if that also fails, the thrown message adds the feed path and every
            ' argument passed in.
            Try
                mobj_FacebookClient.Post("v2.10/" & lstr_LinkID & "/feed", lobj_Parameters)
            Catch ex2 As Exception
                Dim lstr_ExTrace As String = lstr_LinkID & "/feed with parameters:  "
                lstr_ExTrace &= vbCrLf & "message = " & GetFacebookSafeString(Message)
                lstr_ExTrace &= vbCrLf & "link = " & GetFacebookSafeString(Link)
                lstr_ExTrace &= vbCrLf & "picture = " & GetFacebookSafeString(ImageURL)
                lstr_ExTrace &= vbCrLf & "name = " & GetFacebookSafeString(Name)
                lstr_ExTrace &= vbCrLf & "caption = " & GetFacebookSafeString(Caption)
                lstr_ExTrace &= vbCrLf & "description = " & GetFacebookSafeString(Description)
                Throw New Exception(ex2.Message & vbCrLf & lstr_ExTrace)
            End Try
        End Try

    End Sub

    ''' <summary>
    ''' Removes every [ and ] and keeps everything else, so "[News] today" becomes "News today"; a
    ''' Nothing argument throws.
    ''' </summary>
    Public Function GetFacebookSafeString(ByVal s As String) As String

        Return s.Replace("[", "").Replace("]", "")

    End Function

    Public Sub DeauthorizeApp()

        ' Revokes the app's permissions for whoever owns the client's current token; the returned
        ' result is not used.
        Dim result = mobj_FacebookClient.Delete("v2.10/me/permissions")

    End Sub

    Public Function GetAppLogoutURL() As String

        ' Puts CallbackURL in the next parameter of Facebook's logout URL.
        Dim lstr_LogoutURL As String = "https://www.facebook.com/logout.php?next=" + Me.CallbackURL + "&access_token=https://graph.facebook.com/v2.10/oauth/access_token"

        Return lstr_LogoutURL

    End Function


#Region "Enums"

    ''' <summary>
    ''' WebRequest passes the member name through ToString as the HTTP method, so each name has to
    ''' be spelled exactly like the HTTP verb.
    ''' </summary>
    Public Enum Method
        [GET]
        [POST]
    End Enum

#End Region


End Class
