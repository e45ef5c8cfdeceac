' Sends tweets and reads the user timeline through TwitterVB2. The constructor sets CallbackURL
' and loads any stored token and token secret. Authenticate passes the fixed consumer key pair and
' those tokens to the TwitterAPI object, and AddTweet and GetUserTimeLine call it before each use.
' SendToTwitterToAuthenticate or GetTwitterAuthorizationURL starts OAuth with CallbackURL as the
' return address. On the return request, GetTwitterOAuthTokensFromCurrentRequest reads the access
' tokens into Token and TokenSecret but does not write them to settings.
Imports TwitterVB2
Imports WelviNo


Public Class WC_TwitterManager_deprecated

#Region "Methods"

    Public Sub New()

        Dim lobj_SystemURL As New WC_SystemURL

        CallbackURL = lobj_SystemURL.GetSocialMediaSettingsPage_FullyQualifiedInternallyAuthorizedURL()


        Dim lobj_SocialMediaSettings As New WC_SocialMediaSettingsManager

        ' Each setting is read only if it exists, so a missing one leaves its field empty and
        ' HasTwitterAPIAccess False.
        If lobj_SocialMediaSettings.HasSocialMediaSetting(WC_SocialMediaSetting.SettingNameEnum.TwitterToken) = True Then
            mstr_Token = lobj_SocialMediaSettings.GetSocialMediaSetting(WC_SocialMediaSetting.SettingNameEnum.TwitterToken).SettingValue.ToString
        End If

        If lobj_SocialMediaSettings.HasSocialMediaSetting(WC_SocialMediaSetting.SettingNameEnum.TwitterTokenSecret) = True Then
            mstr_TokenSecret = lobj_SocialMediaSettings.GetSocialMediaSetting(WC_SocialMediaSetting.SettingNameEnum.TwitterTokenSecret).SettingValue.ToString
        End If

    End Sub

    Private mstr_BelbenixConsumerKey As String = "YOUR_LEGACY_TWITTER_CONSUMER_KEY"
    Private mstr_BelbenixConsumerKeySecret As String = "YOUR_LEGACY_TWITTER_CONSUMER_SECRET"


    Private mstr_Token As String = ""
    Property Token() As String
        Get
            Return mstr_Token
        End Get
        Set(ByVal value__1 As String)
            mstr_Token = value__1
        End Set
    End Property

    Private mstr_TokenSecret As String = ""
    Property TokenSecret() As String
        Get
            Return mstr_TokenSecret
        End Get
        Set(ByVal value__1 As String)
            mstr_TokenSecret = value__1
        End Set
    End Property

    Private mobj_TwitterObject As TwitterAPI = New TwitterAPI()


    Private mstr_URLToRedirectBackToOnAuthentication As String = ""

    Private mobj_TwiiterSettings As DataTable = Nothing
    Property URLToRedirectBackToOnAuthentication() As String
        Get
            Return mstr_URLToRedirectBackToOnAuthentication
        End Get
        Set(ByVal value As String)
            mstr_URLToRedirectBackToOnAuthentication = value
        End Set
    End Property

    Property CallbackURL As String
        Get
            Return Me.URLToRedirectBackToOnAuthentication
        End Get
        Set(value As String)
            Me.URLToRedirectBackToOnAuthentication = value
        End Set
    End Property

    Public Sub Authenticate()

        ' Uses the fields as they stand now, including tokens set by
        ' GetTwitterOAuthTokensFromCurrentRequest on this instance.
        mobj_TwitterObject.AuthenticateWith(mstr_BelbenixConsumerKey, mstr_BelbenixConsumerKeySecret, mstr_Token, mstr_TokenSecret)

    End Sub


    Public ReadOnly Property TwitterObject As TwitterAPI
        Get
            Return mobj_TwitterObject
        End Get
    End Property


    Public Function HasTwitterAPIAccess() As Boolean

        Dim lbln_HasAccess As Boolean = False

        ' Only the token is tested; an empty secret still gives True.
        If mstr_Token.Trim <> "" Then
            lbln_HasAccess = True
        End If

        Return lbln_HasAccess

    End Function


    Public Sub SendToTwitterToAuthenticate()

        System.Web.HttpContext.Current.Response.Redirect(Me.mobj_TwitterObject.GetAuthorizationLink(mstr_BelbenixConsumerKey, mstr_BelbenixConsumerKeySecret, Me.URLToRedirectBackToOnAuthentication))

    End Sub


    Public Function GetTwitterAuthorizationURL() As String

        Return Me.mobj_TwitterObject.GetAuthorizationLink(mstr_BelbenixConsumerKey, mstr_BelbenixConsumerKeySecret, Me.URLToRedirectBackToOnAuthentication)

    End Function

    Public Function CurrentRequestHasTwitterOAuthTokens() As Boolean

        Dim lbln_HasTokens As Boolean = False

        If System.Web.HttpContext.Current.Request("oauth_token") IsNot Nothing Then
            lbln_HasTokens = True
        End If

        Return lbln_HasTokens

    End Function

    Public Sub GetTwitterOAuthTokensFromCurrentRequest()

        If System.Web.HttpContext.Current.Request("oauth_token") IsNot Nothing Then

            ' Exchanges the returned oauth_token and oauth_verifier for access tokens; the new
            ' values exist only in this instance unless the caller saves them.
            Me.mobj_TwitterObject.GetAccessTokens(mstr_BelbenixConsumerKey, mstr_BelbenixConsumerKeySecret, System.Web.HttpContext.Current.Request("oauth_token"), System.Web.HttpContext.Current.Request("oauth_verifier"))

            Token = CStr(mobj_TwitterObject.OAuth_Token)
            TokenSecret = CStr(mobj_TwitterObject.OAuth_TokenSecret)

        End If

    End Sub

    Public Sub AddTweet(ByVal Message As String)

        Try

            Me.Authenticate()

            ' At most 140 characters are sent, and failures are caught without being rethrown.
            Me.TwitterObject.Update(Left(Message, 140))

        Catch ex As Exception
            ex.GetBaseException.ToString()
        End Try

    End Sub

    Public Function GetUserTimeLine() As List(Of String)

        Dim llst_Tweets As New List(Of String)

        Me.Authenticate()

        ' Only each status's text is kept, in the order the timeline returns them.
        For Each lobj_Tweet As TwitterStatus In Me.mobj_TwitterObject.UserTimeline()
            llst_Tweets.Add(lobj_Tweet.Text)
        Next

        Return llst_Tweets

    End Function

#End Region


End Class
