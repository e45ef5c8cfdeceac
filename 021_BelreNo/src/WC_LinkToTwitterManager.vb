' Posts and reads tweets through LinqToTwitter and runs Twitter's three-legged OAuth web flow
' inside an ASP.NET request. Authenticate first loads stored tokens from the social media
' settings. If there are none, it either starts authorization by redirecting the browser to
' Twitter or, when the request carries oauth_token or oauth_verifier, completes authorization and
' saves the returned credentials. If tokens are stored, it builds a TwitterContext from them
' directly. AddTweet and GetUserTimeLine call Authenticate before every use of the context, so
' each call reads the settings again.
Imports LinqToTwitter
Imports WelviNo

Public Class WC_LinkToTwitterManager

#Region "Properties"

    ''' <summary>
    ''' Set only by CompleteWebAuthorizer and by the stored-token branch of Authenticate;
    ''' BeginWebAuthorizer redirects instead and leaves it as it was.
    ''' </summary>
    Public mobj_TwitterContext As TwitterContext
    Private mobj_WebAuthorizer As WebAuthorizer

    Public ReadOnly Property ConsumerKey As String
        Get
            Return "YOUR_TWITTER_CONSUMER_KEY"
        End Get
    End Property

    Public ReadOnly Property ConsumerSecret As String
        Get
            Return "YOUR_TWITTER_CONSUMER_SECRET"
        End Get
    End Property

    Public ReadOnly Property DevAccountToken As String
        Get
            Return "YOUR_TWITTER_DEV_ACCOUNT_TOKEN"
        End Get
    End Property

    Public ReadOnly Property DevAccountTokenSecret As String
        Get
            Return "YOUR_TWITTER_DEV_ACCOUNT_TOKEN_SECRET"
        End Get
    End Property

    ''' <summary>
    ''' Empty when the query string has no oauth_token. Authenticate pairs it with the verifier to
    ''' tell a first visit from Twitter's return redirect.
    ''' </summary>
    Public ReadOnly Property QueryStringOauth_Token As String
        Get
            If System.Web.HttpContext.Current.Request.QueryString("oauth_token") IsNot Nothing Then
                Return System.Web.HttpContext.Current.Request.QueryString("oauth_token")
            Else
                Return ""
            End If

        End Get
    End Property

    Public ReadOnly Property QueryStringOauth_Token_Verifier As String
        Get
            If System.Web.HttpContext.Current.Request.QueryString("oauth_verifier") IsNot Nothing Then
                Return System.Web.HttpContext.Current.Request.QueryString("oauth_verifier")
            Else
                Return ""
            End If

        End Get
    End Property


    ''' <summary>
    ''' These three are filled by GetTwitterSocialMediaSettings from the TwitterUsername,
    ''' TwitterToken and TwitterTokenSecret settings, each trimmed.
    ''' </summary>
    Public mstr_TwitterUserName As String = ""
    Public mstr_OAuthToken As String = ""
    Public mstr_AccessToken As String = ""

    Public Property OAuthToken As String
        Get
            Return mstr_OAuthToken
        End Get
        Set(value As String)
            mstr_OAuthToken = value
        End Set
    End Property

    Public Property AccessToken As String
        Get
            Return mstr_AccessToken
        End Get
        Set(value As String)
            mstr_AccessToken = value
        End Set
    End Property

    ' URLToRedirectBackTo
    ' Required: In OAuth authentication, after successful login on Twitter's website, Twitter will redirect the 
    ' browser back to CallbackUrl. For desktop applications, use PIN-based authentication instead.

    Private mstr_URLToRedirectBackToOnAuthentication As String = ""
    Public Property URLToRedirectBackToOnAuthentication As String
        Get
            Return mstr_URLToRedirectBackToOnAuthentication
        End Get
        Set(value As String)
            mstr_URLToRedirectBackToOnAuthentication = value
        End Set
    End Property

    ''' <summary>
    ''' An alias: both property names read and write the same field.
    ''' </summary>
    Public Property CallbackURL As String
        Get
            Return URLToRedirectBackToOnAuthentication
        End Get
        Set(value As String)
            URLToRedirectBackToOnAuthentication = value
        End Set
    End Property

#End Region

#Region "Methods"

    Public Sub New()

        Dim lobj_SystemURL As New WC_SystemURL

        ' Stored here, but the authorizers are given the current request URL instead.
        CallbackURL = lobj_SystemURL.GetSocialMediaSettingsPage_FullyQualifiedInternallyAuthorizedURL()

    End Sub

    ''' <summary>
    ''' Starts the handshake with only the consumer key and secret. PerformRedirect sends the
    ''' browser to Twitter's authorization page, with the current page URL as the return address,
    ''' and Response.Redirect ends the current response there.
    ''' </summary>
    Private Sub BeginWebAuthorizer()

        mobj_WebAuthorizer = New WebAuthorizer

        Dim credentials = New InMemoryCredentials()
        credentials.ConsumerKey = ConsumerKey
        credentials.ConsumerSecret = ConsumerSecret

        mobj_WebAuthorizer.Credentials = credentials
        mobj_WebAuthorizer.PerformRedirect = Sub(authUrl)
                                                 System.Web.HttpContext.Current.Response.Redirect(authUrl)
                                             End Sub

        mobj_WebAuthorizer.BeginAuthorization(System.Web.HttpContext.Current.Request.Url)

    End Sub


    ''' <summary>
    ''' Runs on the return from Twitter: CompleteAuthorization gets the current URL, which carries
    ''' oauth_token and oauth_verifier, and fills in the credentials. Saving them here means the
    ''' next Authenticate takes the stored-token branch.
    ''' </summary>
    Private Sub CompleteWebAuthorizer()

        Dim credentials = New SingleUserInMemoryCredentials()
        credentials.ConsumerKey = ConsumerKey
        credentials.ConsumerSecret = ConsumerSecret

        mobj_WebAuthorizer = New WebAuthorizer()
        mobj_WebAuthorizer.Credentials = credentials
        mobj_WebAuthorizer.CompleteAuthorization(System.Web.HttpContext.Current.Request.Url)

        mobj_TwitterContext = New TwitterContext(mobj_WebAuthorizer)

        ' SaveTwitterCredentials stores these as TwitterToken, TwitterTokenSecret and
        ' TwitterUsername, and saves nothing if any of the three is empty.
        SaveTwitterCredentials(mobj_WebAuthorizer.Credentials.OAuthToken, mobj_WebAuthorizer.Credentials.AccessToken, mobj_WebAuthorizer.Credentials.ScreenName)

    End Sub

    Public Sub Authenticate()

        Me.GetTwitterSocialMediaSettings()

        If HasTwitterAPIAccess() = False Then

            ' VB And evaluates both sides; a new handshake starts only when both query values are
            ' empty, and either value being present leads to completing authorization.
            If QueryStringOauth_Token = "" And QueryStringOauth_Token_Verifier = "" Then
                ' Begin handshake which will initiate grabbing the oauth_token
                BeginWebAuthorizer()
            Else
                CompleteWebAuthorizer()
            End If

        Else

            Dim permissions = New InMemoryCredentials()
            With permissions
                .ConsumerKey = ConsumerKey
                .ConsumerSecret = ConsumerSecret

                ' Uses the stored pair only when the token contains a hyphen and the secret does
                ' not; any other combination throws.
                If mstr_OAuthToken.Contains("-") = True And mstr_AccessToken.Contains("-") = False Then
                    .OAuthToken = mstr_OAuthToken
                    .AccessToken = mstr_AccessToken
                Else
                    Throw New Exception("Incorrect credentials<br/><br/>")
                End If

            End With

            mobj_WebAuthorizer = New WebAuthorizer()
            mobj_WebAuthorizer.Credentials = permissions

            mobj_TwitterContext = New TwitterContext(mobj_WebAuthorizer)

        End If

    End Sub

    ''' <summary>
    ''' True when both stored values are non-empty. Only the token is trimmed here, but
    ''' GetTwitterSocialMediaSettings has already trimmed both.
    ''' </summary>
    Public Function HasTwitterAPIAccess() As Boolean

        Dim lbln_HasAccess As Boolean = False

        If mstr_OAuthToken.Trim <> "" And mstr_AccessToken <> "" Then

            lbln_HasAccess = True

        End If

        Return lbln_HasAccess

    End Function

    ''' <summary>
    ''' Reads the three settings, trims each and overwrites whatever the fields held before.
    ''' </summary>
    Public Sub GetTwitterSocialMediaSettings()

        Dim lobj_SocialMediaSettings As New WC_SocialMediaSettingsManager

        mstr_OAuthToken = lobj_SocialMediaSettings.GetSocialMediaSetting(WC_SocialMediaSetting.SettingNameEnum.TwitterToken).SettingValue.ToString.Trim
        mstr_AccessToken = lobj_SocialMediaSettings.GetSocialMediaSetting(WC_SocialMediaSetting.SettingNameEnum.TwitterTokenSecret).SettingValue.ToString.Trim
        mstr_TwitterUserName = lobj_SocialMediaSettings.GetSocialMediaSetting(WC_SocialMediaSetting.SettingNameEnum.TwitterUsername).SettingValue.ToString.Trim

    End Sub

    Public Sub AddTweet(ByVal Message As String)

        Try

            Me.Authenticate()

            ' Left keeps at most the first 140 characters, so a 150-character message is cut to
            ' 140 and a shorter one is sent whole.
            mobj_TwitterContext.UpdateStatus(Left(Message, 140))

        Catch ex As Exception
            ex.GetBaseException.ToString()
        End Try

    End Sub

    Public Function GetUserTimeLine() As List(Of String)

        Dim llst_Tweets As New List(Of String)

        Me.Authenticate()

        ' Queries the Search source with Type 0 and expects at most one result; SingleOrDefault
        ' throws if more than one comes back and returns Nothing if none does.
        Dim searchResponse = (From srch In mobj_TwitterContext.Search
                              Where srch.Type = 0
                              Select srch).SingleOrDefault()

        For Each tweet In searchResponse.Statuses
            llst_Tweets.Add(tweet.Text)
        Next

        Return llst_Tweets

    End Function

    ''' <summary>
    ''' Shared, so it can be called without an instance. Nothing is saved unless all three values
    ''' are non-empty; when saving, the existing Twitter settings are deleted first so the new three
    ''' replace them.
    ''' </summary>
    Public Shared Sub SaveTwitterCredentials(ByVal AccessToken As String, ByVal AccessTokenSecret As String, ByVal Username As String)

        If AccessToken <> "" And AccessTokenSecret <> "" And Username <> "" Then

            Dim lobj_SocialMediaSettings As New WC_SocialMediaSettingsManager
            lobj_SocialMediaSettings.DeleteTwitterSettings()

            Dim llst_SocialMediaSettings As New List(Of WC_SocialMediaSetting)

            Dim lobj_SocialMediaSettingAccessToken As New WC_SocialMediaSetting
            With lobj_SocialMediaSettingAccessToken
                .SettingName = lobj_SocialMediaSettingAccessToken.SettingNameEnum.TwitterToken
                .SettingValue = AccessToken
            End With
            llst_SocialMediaSettings.Add(lobj_SocialMediaSettingAccessToken)


            Dim lobj_SocialMediaSettingAccessTokenSecret As New WC_SocialMediaSetting
            With lobj_SocialMediaSettingAccessTokenSecret
                .SettingName = lobj_SocialMediaSettingAccessTokenSecret.SettingNameEnum.TwitterTokenSecret
                .SettingValue = AccessTokenSecret
            End With
            llst_SocialMediaSettings.Add(lobj_SocialMediaSettingAccessTokenSecret)

            Dim lobj_SocialMediaSettingUsername As New WC_SocialMediaSetting
            With lobj_SocialMediaSettingUsername
                .SettingName = lobj_SocialMediaSettingUsername.SettingNameEnum.TwitterUsername
                .SettingValue = Username
            End With
            llst_SocialMediaSettings.Add(lobj_SocialMediaSettingUsername)

            lobj_SocialMediaSettings.Save(llst_SocialMediaSettings)

        End If

    End Sub

#End Region


End Class
