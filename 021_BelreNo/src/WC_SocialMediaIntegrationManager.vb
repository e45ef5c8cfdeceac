' Turns news articles, new member profiles and events into Facebook and Twitter posts, with a
' matching preview function for each that returns the text instead of sending it. Each posting
' method loads its record, builds a link to the record's public detail page, and calls
' RemotePost_Facebook or RemotePost_Twitter. Those two methods pack the fields into query string
' parameters on the internally authorized social media settings page URL and request that URL, so
' the request itself carries the post. Twitter links are first shortened through the Bitly
' service. The off-line section reads the publish settings, picks the events that start a set
' number of days after today, and posts each one.
Imports WelviNo

Public Class WC_SocialMediaIntegrationManager
    Inherits WC_DataManagerBase


#Region "Declarations"
    Private mobj_SocialMediaSettingsManager As WC_SocialMediaSettingsManager
#End Region

#Region "Public methods"

    ''' <summary>
    ''' Each instance gets its own settings manager; the posting methods below still build fresh
    ''' managers and fresh instances of this class for each call.
    ''' </summary>
    Public Sub New()
        mobj_SocialMediaSettingsManager = New WC_SocialMediaSettingsManager()
    End Sub

#Region "Posting"
    ''' <summary>
    ''' Empty or all-blank arguments are left off the URL entirely, so the receiving page only sees
    ''' the parameters that carry content. Every argument must be non-Nothing, because each one is
    ''' trimmed before the test; a Nothing argument fails there and comes back wrapped by the Catch
    ''' below.
    ''' </summary>
    Public Sub RemotePost_Facebook(Message As String, Link As String, ImageURL As String, Name As String, Caption As String, Description As String)
        Try
            Dim objSystemURL As New WC_SystemURL()

            Dim GETURL As String = objSystemURL.GetSocialMediaSettingsPage_FullyQualifiedInternallyAuthorizedURL()
            If Message.Trim() <> "" Then
                GETURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(GETURL, "facebookpostmessage", Message)
            End If
            If Link.Trim() <> "" Then
                GETURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(GETURL, "facebookpostlink", Link)
            End If
            If ImageURL.Trim() <> "" Then
                GETURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(GETURL, "facebookpostimageurl", ImageURL)
            End If
            If Name.Trim() <> "" Then
                GETURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(GETURL, "facebookpostname", Name)
            End If
            If Caption.Trim() <> "" Then
                GETURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(GETURL, "facebookpostcaption", Caption)
            End If
            If Description.Trim() <> "" Then
                GETURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(GETURL, "facebookpostdescription", Description)
            End If
            ' Trimming runs after every parameter has been appended, so long descriptions can lose
            ' their tail, and the later parameters go first.
            GETURL = WC_QueryStringHelper.TrimURLToMaxAllowableLength(GETURL)

            ' The request is made as a browser client against the site's own page. Nothing in this
            ' method talks to Facebook directly, and the returned HTML is discarded.
            WC_WebUtilities.GetHTMLFromURLAsWebBrowserClient(GETURL)
        Catch ex As Exception
            ' Callers get a plain Exception whose message is the site prefix followed by the inner
            ' message. The original exception type is not passed on.
            Throw New Exception("Error posting to Facebook.  " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Unlike the Facebook path, only the link is optional here, and the message is HTML-decoded
    ''' before it is added.
    ''' </summary>
    Public Sub RemotePost_Twitter(MessageToPost As String, Link As String)
        Try
            Dim objSystemURL As New WC_SystemURL()

            Dim GETURL As String = objSystemURL.GetSocialMediaSettingsPage_FullyQualifiedInternallyAuthorizedURL()
            ' The message parameter is always added, even when it is empty. HtmlDecode turns
            ' stored entities such as &amp; into plain characters first. The link is passed as
            ' given.
            GETURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(GETURL, "twitterpostmessage", System.Web.HttpUtility.HtmlDecode(MessageToPost))
            ' The link goes in as its own parameter rather than being appended to the message
            ' text.
            If Link.Trim() <> "" Then
                GETURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(GETURL, "twitterpostlink", Link)
            End If
            GETURL = WC_QueryStringHelper.TrimURLToMaxAllowableLength(GETURL)
            WC_WebUtilities.GetHTMLFromURLAsWebBrowserClient(GETURL)
        Catch ex As Exception
            Throw New Exception("Error posting to Twitter.  " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Shared, so it is called without an instance. Each call makes a new BitlyService with fixed
    ''' credentials and returns whatever Shorten gives back for the full URL. Both the Twitter
    ''' posting methods and the Twitter previews call it, so a preview also costs a call to the
    ''' Bitly service.
    ''' </summary>
    Public Shared Function GetShortenedURL(URL As String) As String
        Dim bitly As BitlyDotNET.Implementations.BitlyService
        bitly = New BitlyDotNET.Implementations.BitlyService("BITLY_LOGIN_PLACEHOLDER", "BITLY_API_KEY_PLACEHOLDER")
        Dim shortUrl As String = bitly.Shorten(URL)

        Return shortUrl
    End Function

#End Region

#Region "Social Media Postings - Posting News Articles"
    ''' <summary>
    ''' The Facebook message argument is passed empty, so the post is made up only of link, image,
    ''' name, caption and description.
    ''' </summary>
    Public Sub PostNewsArticleToFacebook(ArticleID As Integer)
        Dim objSystemURL As New WC_SystemURL()
        Dim objNewsManager As New WC_NewsManager()
        Dim objNewsArticle As WC_News = objNewsManager.GetNewsArticle(ArticleID)
        Dim tempShortDescriptionTrimmed As String = objNewsArticle.ShortDescr.Trim()

        Dim tempDetailPageLink As String = objSystemURL.GetNewsResultsPageURL_FullQualified(ArticleID)
        Dim tempPostingImage As String = objSystemURL.GetFacebookNewsPostingImage_FullyQualified()

        '#10217
        Dim tempPostingMessage As String = "News: " & objNewsArticle.ShortDescr & " " & tempDetailPageLink

        Dim objSocialMediaIntegrationManager As New WC_SocialMediaIntegrationManager()
        ' The arguments map as follows: the link is the article detail page, the name is "News: "
        ' plus the short description, the caption is the short description again, and the
        ' description is the long text. These are not trimmed here; RemotePost_Facebook only trims
        ' them to test for blanks.
        objSocialMediaIntegrationManager.RemotePost_Facebook("", tempDetailPageLink, tempPostingImage, "News: " & objNewsArticle.ShortDescr, objNewsArticle.ShortDescr, objNewsArticle.LongDescr)
    End Sub
    ''' <summary>
    ''' Returns the three text fields that PostNewsArticleToFacebook sends as name, caption and
    ''' description, one per line, without the link or the image.
    ''' </summary>
    Public Function PostNewsArticleToFacebookPreview(ArticleID As Integer) As String
        Dim objSystemURL As New WC_SystemURL()
        Dim objNewsManager As New WC_NewsManager()
        Dim objNewsArticle As WC_News = objNewsManager.GetNewsArticle(ArticleID)
        Dim tempShortDescriptionTrimmed As String = objNewsArticle.ShortDescr.Trim()

        Dim tempDetailPageLink As String = objSystemURL.GetNewsResultsPageURL_FullQualified(ArticleID)

        '#10217
        Dim tempPostingMessage As String = "News: " & tempDetailPageLink

        Return "News: " & objNewsArticle.ShortDescr & vbNewLine & objNewsArticle.ShortDescr & vbNewLine & objNewsArticle.LongDescr
    End Function
    ''' <summary>
    ''' For a short description "Spring sale  ", the tweet message becomes "News: Spring sale". The
    ''' Bitly-shortened detail link travels as a separate parameter.
    ''' </summary>
    Public Sub PostNewsArticleToTwitter(ArticleID As Integer)
        Dim objSystemURL As New WC_SystemURL()
        Dim objNewsManager As New WC_NewsManager()
        Dim tempShortDescriptionTrimmed As String = objNewsManager.GetNewsArticle(ArticleID).ShortDescr.Trim()

        Dim tempDetailPageLink As String = GetShortenedURL(objSystemURL.GetNewsResultsPageURL_FullQualified(ArticleID))

        Dim tempTweetMessage As String = "News: " & tempShortDescriptionTrimmed

        Dim objSocialMediaIntegrationManager As New WC_SocialMediaIntegrationManager()
        objSocialMediaIntegrationManager.RemotePost_Twitter(tempTweetMessage, tempDetailPageLink)
    End Sub
    ''' <summary>
    ''' Produces the same message and shortened link as PostNewsArticleToTwitter, joined by one
    ''' space, for example "News: Spring sale" followed by a space and the short URL.
    ''' </summary>
    Public Function PostNewsArticleToTwitterPreview(ArticleID As Integer) As String
        Dim objSystemURL As New WC_SystemURL()
        Dim objNewsManager As New WC_NewsManager()
        Dim tempShortDescriptionTrimmed As String = objNewsManager.GetNewsArticle(ArticleID).ShortDescr.Trim()

        Dim tempDetailPageLink As String = GetShortenedURL(objSystemURL.GetNewsResultsPageURL_FullQualified(ArticleID))

        Dim tempTweetMessage As String = "News: " & tempShortDescriptionTrimmed

        Return tempTweetMessage & " " & tempDetailPageLink
    End Function
#End Region

#Region "Social Media Postings - New Members"
    ''' <summary>
    ''' Unlike the news and event posts, this one fills the Facebook message argument: "New member:
    ''' " (two spaces), the report name, a space and the directory listing link.
    ''' </summary>
    Public Sub PostNewMemberToFacebook(ProfileID As Integer)
        Dim objSystemURL As New WC_SystemURL()
        Dim objProfileManager As New WC_ProfileManager()
        Dim objProfile As WC_Profile
        ' GetProfile is called through the class as a shared method, with an empty second
        ' argument; the WC_ProfileManager instance above is not used for it.
        objProfile = WC_ProfileManager.GetProfile(ProfileID, "")

        Dim MemberName As String = objProfile.ReportName
        ' The address parts are joined with a single space as the separator, and the zip is
        ' trimmed first, so the multiline helper gives back one line suitable for a post.
        Dim MemberAddress As String = WC_AddressUtilities.GetFullAddress_Multiline(" ", objProfile.Address1, objProfile.Address2, objProfile.City, objProfile.State, objProfile.Zip.Trim(), objProfile.ZipExt)
        Dim MemberWorkPhone As String = objProfile.WorkPhone

        Dim tempDetailPageLink As String = objSystemURL.GetDirectoryListingDetailsPageURLByProfileID_FullyQualified(ProfileID)
        Dim tempPostingImage As String = objSystemURL.GetFacebookNewMemberPostingImage_FullyQualified()

        '#10217
        Dim tempPostingMessage As String = "New member:  " & MemberName & " " & tempDetailPageLink

        Dim objSocialMediaIntegrationManager As New WC_SocialMediaIntegrationManager()
        ' The name is the "New member:  " heading, the caption is the bare member name, and the
        ' description is the address followed by the work phone.
        objSocialMediaIntegrationManager.RemotePost_Facebook(tempPostingMessage, tempDetailPageLink, tempPostingImage, "New member:  " & MemberName, MemberName, MemberAddress & " " & MemberWorkPhone)
    End Sub
    ''' <summary>
    ''' Repeats the data loading of PostNewMemberToFacebook so the preview shows the same values the
    ''' post would send.
    ''' </summary>
    Public Function PostNewMemberToFacebookPreview(ProfileID As Integer) As String
        Dim objSystemURL As New WC_SystemURL()
        Dim objProfileManager As New WC_ProfileManager()
        Dim objProfile As WC_Profile
        objProfile = WC_ProfileManager.GetProfile(ProfileID, "")

        Dim MemberName As String = objProfile.ReportName
        Dim MemberAddress As String = WC_AddressUtilities.GetFullAddress_Multiline(" ", objProfile.Address1, objProfile.Address2, objProfile.City, objProfile.State, objProfile.Zip.Trim(), objProfile.ZipExt)
        Dim MemberWorkPhone As String = objProfile.WorkPhone

        Dim tempDetailPageLink As String = objSystemURL.GetDirectoryListingDetailsPageURLByProfileID_FullyQualified(ProfileID)

        '#10217
        Dim tempPostingMessage As String = "New member:  " & MemberName & " " & tempDetailPageLink


        ' The layout is the message line, a blank line, the member name, then the address and
        ' phone. The "New member:  " name line that is posted is not repeated here.
        Return tempPostingMessage & vbNewLine & "" & vbNewLine & MemberName & vbNewLine & MemberAddress & " " & MemberWorkPhone
    End Function
    ''' <summary>
    ''' Only the report name is fetched, not the whole profile. Note that this prefix has one space
    ''' after the colon, while the Facebook prefix has two.
    ''' </summary>
    Public Sub PostNewMemberToTwitter(ProfileID As Integer)
        Dim objSystemURL As New WC_SystemURL()
        Dim tempReportName As String = WC_ProfileManager.GetProfileReportName(ProfileID)
        Dim tempDetailPageLink As String = GetShortenedURL(objSystemURL.GetDirectoryListingDetailsPageURLByProfileID_FullyQualified(ProfileID))

        Dim tempTweetMessage As String = "New member: " & tempReportName

        Dim objSocialMediaIntegrationManager As New WC_SocialMediaIntegrationManager()
        objSocialMediaIntegrationManager.RemotePost_Twitter(tempTweetMessage, tempDetailPageLink)
    End Sub
    ''' <summary>
    ''' Gives the tweet text and the shortened directory link joined by one space, as
    ''' PostNewMemberToTwitter would send them.
    ''' </summary>
    Public Function PostNewMemberToTwitterPreview(ProfileID As Integer) As String
        Dim objSystemURL As New WC_SystemURL()
        Dim tempReportName As String = WC_ProfileManager.GetProfileReportName(ProfileID)
        Dim tempDetailPageLink As String = GetShortenedURL(objSystemURL.GetDirectoryListingDetailsPageURLByProfileID_FullyQualified(ProfileID))

        Dim tempTweetMessage As String = "New member: " & tempReportName

        Return tempTweetMessage & " " & tempDetailPageLink
    End Function
#End Region

#Region "Social Media Postings - Posting Events"

#Region "Post Organizational Event"
    ''' <summary>
    ''' Posts an event as an "Upcoming Event". The message argument is empty, so the caption and
    ''' description carry the event details.
    ''' </summary>
    Public Sub PostOrganizationalEventToFacebook(EventID As Integer)
        Dim objSystemURL As New WC_SystemURL()
        Dim objEventManager As New WC_EventManager()
        Dim objEvent As WC_Event = objEventManager.GetEvent(EventID)

        ' The outer Trim removes the trailing space left when EventTime is blank. For example, a
        ' name "Gala", a date and a blank time give "Gala" plus the date, with no trailing space.
        Dim tempEventName As String = (objEvent.EventName & " " & objEvent.EventDate.ToShortDateString() & " " & objEvent.EventTime.Trim()).Trim()
        Dim tempEventDescrWithName As String = tempEventName & (" " & objEvent.Descr.Trim()).Trim()
        Dim tempEventDescr As String = (objEvent.EventDate.ToShortDateString & " " & objEvent.EventTime.Trim()).Trim() & " " & objEvent.Descr.Trim()

        Dim tempDetailPageLink As String = objSystemURL.GetEventsDetailPageURL_FullQualified(EventID)
        Dim tempPostingImage As String = objSystemURL.GetFacebookUpcomingEventPostingImage_FullyQualified()

        '#10217
        Dim tempPostingMessage As String = "Upcoming Event: " & tempDetailPageLink

        Dim objSocialMediaIntegrationManager As New WC_SocialMediaIntegrationManager()
        ' The description joins the short date, the trimmed time and the untrimmed description
        ' with single spaces. A blank time therefore leaves two spaces between the date and the
        ' description.
        objSocialMediaIntegrationManager.RemotePost_Facebook("", tempDetailPageLink, tempPostingImage, "Upcoming Event: " & objEvent.EventName, objEvent.EventName, objEvent.EventDate.ToShortDateString() & " " & objEvent.EventTime.Trim() & " " & objEvent.Descr)
    End Sub
    ''' <summary>
    ''' Returns the posted name, caption and description one per line, built the same way as the
    ''' arguments in PostOrganizationalEventToFacebook.
    ''' </summary>
    Public Function PostOrganizationalEventToFacebookPreview(EventID As Integer) As String
        Dim objSystemURL As New WC_SystemURL()
        Dim objEventManager As New WC_EventManager()
        Dim objEvent As WC_Event = objEventManager.GetEvent(EventID)

        Dim tempEventName As String = (objEvent.EventName & " " & objEvent.EventDate.ToShortDateString() & " " & objEvent.EventTime.Trim()).Trim()
        Dim tempEventDescrWithName As String = tempEventName & (" " & objEvent.Descr.Trim()).Trim()
        Dim tempEventDescr As String = (objEvent.EventDate.ToShortDateString & " " & objEvent.EventTime.Trim()).Trim() & " " & objEvent.Descr.Trim()

        Dim tempDetailPageLink As String = objSystemURL.GetEventsDetailPageURL_FullQualified(EventID)

        '#10217
        Dim tempPostingMessage As String = "Upcoming Event: " & tempDetailPageLink

        Return "Upcoming Event: " & objEvent.EventName & vbNewLine & objEvent.EventName & vbNewLine & objEvent.EventDate.ToShortDateString() & " " & objEvent.EventTime.Trim() & " " & objEvent.Descr
    End Function
    ''' <summary>
    ''' The tweet names the event and its short date but leaves out the time and the description;
    ''' the shortened detail link is passed separately.
    ''' </summary>
    Public Sub PostOrganizationalEventToTwitter(EventID As Integer)
        Dim objSystemURL As New WC_SystemURL()
        Dim objEventManager As New WC_EventManager()
        Dim objEvent As WC_Event = objEventManager.GetEvent(EventID)
        ' The Trim only affects the ends of the string, so a blank event name leaves the date
        ' alone after the prefix.
        Dim tempEventName As String = (objEvent.EventName & " " & objEvent.EventDate.ToShortDateString()).Trim()

        Dim tempDetailPageLink As String = GetShortenedURL(objSystemURL.GetEventsDetailPageURL_FullQualified(EventID))

        Dim tempTweetMessage As String = "Upcoming Event: " & tempEventName

        Dim objSocialMediaIntegrationManager As New WC_SocialMediaIntegrationManager()
        objSocialMediaIntegrationManager.RemotePost_Twitter(tempTweetMessage, tempDetailPageLink)
    End Sub
    ''' <summary>
    ''' Gives the same text PostOrganizationalEventToTwitter would send, followed by a space and a
    ''' freshly shortened link.
    ''' </summary>
    Public Function PostOrganizationalEventToTwitterPreview(EventID As Integer) As String
        Dim objSystemURL As New WC_SystemURL()
        Dim objEventManager As New WC_EventManager()
        Dim objEvent As WC_Event = objEventManager.GetEvent(EventID)
        Dim tempEventName As String = (objEvent.EventName & " " & objEvent.EventDate.ToShortDateString()).Trim()

        Dim tempDetailPageLink As String = GetShortenedURL(objSystemURL.GetEventsDetailPageURL_FullQualified(EventID))

        Dim tempTweetMessage As String = "Upcoming Event: " & tempEventName

        Return tempTweetMessage & " " & tempDetailPageLink
    End Function
#End Region

#Region "Post Community Event"
    ''' <summary>
    ''' Works like PostOrganizationalEventToFacebook, but uses the "Community Event: " prefix and
    ''' the community event posting image.
    ''' </summary>
    Public Sub PostCommunityEventToFacebook(EventID As Integer)
        Dim objSystemURL As New WC_SystemURL()
        Dim objEventManager As New WC_EventManager()
        Dim objEvent As WC_Event = objEventManager.GetEvent(EventID)

        Dim tempEventName As String = (objEvent.EventName & " " & objEvent.EventDate.ToShortDateString() & " " & objEvent.EventTime.Trim()).Trim()
        Dim tempEventDescrWithName As String = tempEventName

        Dim tempDetailPageLink As String = objSystemURL.GetEventsDetailPageURL_FullQualified(EventID)
        Dim tempPostingImage As String = objSystemURL.GetFacebookCommunityEventPostingImage_FullyQualified()

        '#10217
        Dim tempPostingMessage As String = "Community Event: " & tempDetailPageLink

        Dim objSocialMediaIntegrationManager As New WC_SocialMediaIntegrationManager()
        objSocialMediaIntegrationManager.RemotePost_Facebook("", tempDetailPageLink, tempPostingImage, "Community Event: " & objEvent.EventName, objEvent.EventName, objEvent.EventDate.ToShortDateString() & " " & objEvent.EventTime.Trim() & " " & objEvent.Descr)
    End Sub
    ''' <summary>
    ''' The text matches the name, caption and description sent by PostCommunityEventToFacebook, one
    ''' per line.
    ''' </summary>
    Public Function PostCommunityEventToFacebookPreview(EventID As Integer) As String
        Dim objSystemURL As New WC_SystemURL()
        Dim objEventManager As New WC_EventManager()
        Dim objEvent As WC_Event = objEventManager.GetEvent(EventID)

        Dim tempEventName As String = (objEvent.EventName & " " & objEvent.EventDate.ToShortDateString() & " " & objEvent.EventTime.Trim()).Trim()
        Dim tempEventDescrWithName As String = tempEventName

        Dim tempDetailPageLink As String = objSystemURL.GetEventsDetailPageURL_FullQualified(EventID)
        Dim tempPostingImage As String = ""

        '#10217
        Dim tempPostingMessage As String = "Community Event: " & tempDetailPageLink

        Return "Community Event: " & objEvent.EventName & vbNewLine & objEvent.EventName & vbNewLine & objEvent.EventDate.ToShortDateString() & " " & objEvent.EventTime.Trim() & " " & objEvent.Descr
    End Function

    ''' <summary>
    ''' Works like PostOrganizationalEventToTwitter, but with the "Community Event: " prefix.
    ''' </summary>
    Public Sub PostCommunityEventToTwitter(EventID As Integer)
        Dim objSystemURL As New WC_SystemURL()
        Dim objEventManager As New WC_EventManager()
        Dim objEvent As WC_Event = objEventManager.GetEvent(EventID)
        Dim tempEventName As String = (objEvent.EventName & " " & objEvent.EventDate.ToShortDateString()).Trim()

        Dim tempDetailPageLink As String = GetShortenedURL(objSystemURL.GetEventsDetailPageURL_FullQualified(EventID))

        Dim tempTweetMessage As String = "Community Event: " & tempEventName

        Dim objSocialMediaIntegrationManager As New WC_SocialMediaIntegrationManager()
        objSocialMediaIntegrationManager.RemotePost_Twitter(tempTweetMessage, tempDetailPageLink)
    End Sub
    ''' <summary>
    ''' Gives the community tweet text and a shortened detail link joined by one space.
    ''' </summary>
    Public Function PostCommunityEventToTwitterPreview(EventID As Integer) As String
        Dim objSystemURL As New WC_SystemURL()
        Dim objEventManager As New WC_EventManager()
        Dim objEvent As WC_Event = objEventManager.GetEvent(EventID)
        Dim tempEventName As String = (objEvent.EventName & " " & objEvent.EventDate.ToShortDateString()).Trim()

        Dim tempDetailPageLink As String = GetShortenedURL(objSystemURL.GetEventsDetailPageURL_FullQualified(EventID))

        Dim tempTweetMessage As String = "Community Event: " & tempEventName

        Return tempTweetMessage & " " & tempDetailPageLink
    End Function
#End Region

#End Region

#Region "Social Media Postings - Events - Off-line Posting"

    ''' <summary>
    ''' True when either site has events due under its own publish settings.
    ''' </summary>
    Public Function HasEventsToPostOfflineToSocialMediaSites(CurrentDate As DateTime) As Boolean
        Dim ret As Boolean = False

        ' VB's Or does not short-circuit, so both event queries always run, even when Facebook
        ' alone already has events.
        If HasEventsToPostOfflineToFacebook(CurrentDate) Or _
            HasEventsToPostOfflineToTwitter(CurrentDate) Then
            ret = True
        End If

        Return ret
    End Function

    ''' <summary>
    ''' Builds the full event list just to test its count. A settings value that cannot be converted
    ''' throws from here.
    ''' </summary>
    Public Function HasEventsToPostOfflineToFacebook(CurrentDate As DateTime) As Boolean
        Dim ret As Boolean = False

        If GetEventsToPostOfflineToFacebook(CurrentDate).Count > 0 Then
            ret = True
        End If

        Return ret
    End Function
    Public Function HasEventsToPostOfflineToTwitter(CurrentDate As DateTime) As Boolean
        Dim ret As Boolean = False

        If GetEventsToPostOfflineToTwitter(CurrentDate).Count > 0 Then
            ret = True
        End If

        Return ret
    End Function

    ''' <summary>
    ''' The CurrentDate argument does not take part in the calculation; the target day is always
    ''' worked out from DateTime.Today on the server clock.
    ''' </summary>
    Public Function GetEventsToPostOfflineToFacebook(CurrentDate As DateTime) As List(Of WC_Event)
        Dim ret As New List(Of WC_Event)

        Dim objSocialMediaSettingsManager As New WC_SocialMediaSettingsManager()
        ' CBool and the Integer conversion throw if the stored setting text cannot be converted,
        ' and nothing in this method catches that.
        Dim PostFacebookEventsOffline As Boolean = CBool(objSocialMediaSettingsManager.GetSocialMediaSettingValue(WC_SocialMediaSetting.SettingNameEnum.FacebookPublishUpcomingEvents))
        Dim PostFacebookEventsXDaysAhead As Integer = CType(objSocialMediaSettingsManager.GetSocialMediaSettingValue(WC_SocialMediaSetting.SettingNameEnum.FacebookPublishEventsXDaysBeforeEventStarts), Integer)
        ' When publishing is switched off, the empty list created above is returned, so callers
        ' see a count of zero.
        If PostFacebookEventsOffline = True Then
            Dim TodayPlusXDays As DateTime
            TodayPlusXDays = DateTime.Today
            ' Converting the date to text and back leaves midnight of today. For example, with the
            ' setting at 3, only events starting exactly three days from today are returned, not
            ' those within the next three days.
            TodayPlusXDays = CDate(TodayPlusXDays.ToShortDateString())
            TodayPlusXDays = TodayPlusXDays.AddDays(PostFacebookEventsXDaysAhead)

            Dim objEventManager As New WC_EventManager()
            ' Returns only the events that start on that single day.
            ret = objEventManager.GetEventsThatAreNotCommunityEventsStartingOnAGivenDate(TodayPlusXDays)

        End If

        Return ret
    End Function
    ''' <summary>
    ''' Mirrors GetEventsToPostOfflineToFacebook, but reads the Twitter publish flag and the Twitter
    ''' day offset, so the two sites can post the same event on different days.
    ''' </summary>
    Public Function GetEventsToPostOfflineToTwitter(CurrentDate As DateTime) As List(Of WC_Event)
        Dim ret As New List(Of WC_Event)

        Dim objSocialMediaSettingsManager As New WC_SocialMediaSettingsManager()
        Dim PostTwitterEventsOffline As Boolean = CBool(objSocialMediaSettingsManager.GetSocialMediaSettingValue(WC_SocialMediaSetting.SettingNameEnum.TwitterPublishUpcomingEvents))
        Dim PostTwitterEventsXDaysAhead As Integer = CType(objSocialMediaSettingsManager.GetSocialMediaSettingValue(WC_SocialMediaSetting.SettingNameEnum.TwitterPublishEventsXDaysBeforeEventStarts), Integer)
        If PostTwitterEventsOffline = True Then
            Dim TodayPlusXDays As DateTime
            TodayPlusXDays = DateTime.Today
            TodayPlusXDays = CDate(TodayPlusXDays.ToShortDateString())
            TodayPlusXDays = TodayPlusXDays.AddDays(PostTwitterEventsXDaysAhead)

            Dim objEventManager As New WC_EventManager()
            ret = objEventManager.GetEventsThatAreNotCommunityEventsStartingOnAGivenDate(TodayPlusXDays)

        End If

        Return ret
    End Function

    ''' <summary>
    ''' Intended to run once per day. Calling it twice on the same day posts the same events again,
    ''' because nothing here records what has already been posted.
    ''' </summary>
    Public Sub PostOfflineSocialMediaItemsIfNecessary(CurrentDate As DateTime)
        Dim objSocialMediaSettingsManager As New WC_SocialMediaSettingsManager()
        Dim objEmailUtilities As New WC_EmailUtilities()
        Dim objSystemURLManager As New WC_SystemURLManager()

        '#8413 - v13.71.1.27
        '#11231 - n.70.1.34
        If HasEventsToPostOfflineToFacebook(CurrentDate) Then
            ' The admin email setting is read and converted to text, but the result is not kept.
            objSocialMediaSettingsManager.GetSocialMediaSettingValue(WC_SocialMediaSetting.SettingNameEnum.FacebookAdminEmail).ToString()
            ' An exception thrown by any post ends the loop for Facebook and is not passed on, so
            ' the events after it are skipped and the Twitter section still runs. Exceptions from
            ' the HasEvents check above are outside this Try and do reach the caller.
            Try
                Dim LogMessage As String = ""
                Dim eventsToPostOfflineToFacebook As List(Of WC_Event) = GetEventsToPostOfflineToFacebook(CurrentDate)
                If eventsToPostOfflineToFacebook.Count > 0 Then
                    For Each objEvent As WC_Event In eventsToPostOfflineToFacebook
                        ' An event that is public and not internal goes out as a community event.
                        ' Every other event goes out as an organizational event.
                        If objEvent.IsPublic = True AndAlso objEvent.Internal = False Then
                            PostCommunityEventToFacebook(objEvent.EventId)
                        Else
                            PostOrganizationalEventToFacebook(objEvent.EventId)
                        End If
                        ' Adds one entry per event posted: a new line, the name and ID, then the
                        ' full detail URL on the next line.
                        LogMessage += vbNewLine & objEvent.EventName & " (Event ID " & objEvent.EventId & ") " & vbNewLine & objSystemURLManager.GetEventsDetailPageURL_FullQualified(objEvent.EventId)
                    Next
                End If
            Catch ex As Exception

            End Try
        End If

        '#8413 - v13.71.1.27
        '#11231 - n.70.1.34
        If HasEventsToPostOfflineToTwitter(CurrentDate) Then
            objSocialMediaSettingsManager.GetSocialMediaSettingValue(WC_SocialMediaSetting.SettingNameEnum.TwitterAdminEmail).ToString()
            ' The Twitter section follows the same pattern: any failure stops the remaining tweets
            ' and is swallowed at the Catch.
            Try
                Dim LogMessage As String = ""
                Dim eventsToPostOfflineToTwitter As List(Of WC_Event) = GetEventsToPostOfflineToTwitter(CurrentDate)
                If eventsToPostOfflineToTwitter.Count > 0 Then
                    For Each objEvent As WC_Event In eventsToPostOfflineToTwitter
                        ' For Twitter, the only test is IsPublic; the Internal flag is not
                        ' checked, unlike in the Facebook loop.
                        If objEvent.IsPublic = True Then
                            PostCommunityEventToTwitter(objEvent.EventId)
                        Else
                            PostOrganizationalEventToTwitter(objEvent.EventId)
                        End If
                        ' This is built the same way as the Facebook entry, so both sections
                        ' produce the same kind of per-event record.
                        LogMessage += vbNewLine & objEvent.EventName & " (Event ID " & objEvent.EventId & ") " & vbNewLine & objSystemURLManager.GetEventsDetailPageURL_FullQualified(objEvent.EventId)
                    Next
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub

#End Region

#End Region

#Region "Private methods"
#End Region
End Class
