' Backs a settings page that links the site to Facebook and Twitter, keeps each network's
' publishing choices, and posts items to either network. The constructor copies the stored
' settings from the settings manager into bindable properties. The page then runs the initialize
' commands, which set ConnectedToFacebook and ConnectedToTwitter. The save command writes back
' only the settings of networks flagged as connected, then clears and reloads the scheduled jobs.
' The post commands send the prepared message fields to a network and email the stored admin
' address with the result, and the disconnect commands remove stored settings.
Imports BelreNo
Imports WelviNo
Imports Facebook
Imports System.Data.SqlClient

''' <summary>
''' Each settable property stores its value and then calls OnPropertyChanged with a name string
''' matching the property. A view bound to these properties refreshes on that name, so renaming a
''' property means changing its string too.
''' </summary>
Public Class WC_SocialMediaSettingsViewModel
    Inherits WC_ViewModelBase
    ''' <summary>
    ''' The four managers are created by field initializers, which run before the constructor body.
    ''' That is why New can already read stored settings through mobj_SocialMediaSettingsManager.
    ''' Each view model instance gets its own managers, so the state they hold is not shared between
    ''' instances.
    ''' </summary>
    Private mobj_TwitterManager As New WC_LinkToTwitterManager
    Private mobj_FacebookManager As New WC_FacebookManager
    ''' <summary>
    ''' This settings manager instance is used for loading in New, saving, the page lookups and the
    ''' disconnect steps. HasTwitterToken is the exception and builds a separate manager of its own.
    ''' </summary>
    Private mobj_SocialMediaSettingsManager As New WC_SocialMediaSettingsManager
    Private mobj_SocialMediaIntegrationManager As New WC_SocialMediaIntegrationManager
    ''' <summary>
    ''' The strings from here down to the error messages are default label and message texts. They
    ''' are exposed through properties so a caller can replace them before the view binds.
    ''' </summary>
    Private mstr_Title As String = "Social Media Settings"
    Private mstr_TwitterTitle As String = "Twitter Publishing Settings"
    Private mstr_FacebookTitle As String = "Facebook Publishing Settings"
    Private mstr_FacebookConnectedText As String = "Connected to Facebook as"
    Private mstr_TwitterConnectedText As String = "Connected to Twitter as"
    Private mstr_FacebookNotConnectedText As String = "Not Connected to Facebook"
    Private mstr_TwitterNotConnectedText As String = "Not Connected to Twitter"
    Private mstr_SaveButtonText As String = "Save Social Media Settings"
    Private mstr_HelpToolTip As String = "Social Media Settings Help"
    Private mstr_FacebookChangeAccountText As String = "disconnect"
    Private mstr_TwitterChangeAccountText As String = "disconnect"
    Private mstr_FacebookReauthorizeAccountText As String = "Reauthorize Account"
    Private mstr_TwitterReauthorizeAccountText As String = "Reauthorize Account"
    ''' <summary>
    ''' This is the long help paragraph shown above both networks' settings. It is only held and
    ''' returned, and nothing in this class reads it back.
    ''' </summary>
    Private mstr_InformationMessageText As String = "Once connected, your social media accounts will automatically publish the items you’ve chosen.  Posts will include links to your members, events and news on your website.  If you’d rather have users prompted when saving these items, please check the 'Prompt User' box.    If you no longer want to publish items to a connected network, simply uncheck all items or click 'disconnect.'"
    Private mstr_TwitterPromptInformationText As String = "Check this box if you’d like users to be prompted to post selected items to Twitter instead of having them post automatically."
    Private mstr_FacebookPromptInformationText As String = "Check this box if you’d like users to be prompted to post selected items to Facebook instead of having them post automatically."
    Private mstr_SettingsSavedText As String = "Settings Saved."
    ''' <summary>
    ''' This text and the next one cover a Facebook account that has no organizational page and an
    ''' account that has pages but none chosen. This class only exposes them and never picks between
    ''' them.
    ''' </summary>
    Private mstr_FacebookAccountMustHaveSubPageText As String = "You must have a Facebook Organizational Page tied to your Facebook account in order to post from Belbenix Connect.  Please logon to Facebook and create one"
    Private mstr_FacebookAccountHasSubPagesButNotSelectedOneYetText As String = "You must have a Facebook Organizational Page tied to your Facebook account in order to post from Belbenix Connect.  You must select one below before you can begin posting from Belbenix Connect."
    Private mstr_GeneralErrorText As String = "Oops there was a problem connecting to one of your social media accounts.  Please try again in a few minutes."
    ''' <summary>
    ''' These two flags start false and change only through their property setters. No method in
    ''' this class assigns them.
    ''' </summary>
    Private mbol_HasFacebookSettings As Boolean = False
    Private mbol_HasTwitterSettings As Boolean = False

    ''' <summary>
    ''' These are the Facebook publishing choices. New fills them from stored settings and
    ''' SaveSocialMediaSettingsCommandMethod writes them back, but only when ConnectedToFacebook is
    ''' true.
    ''' </summary>
    Private mbol_FacebookPublishNewMembers As Boolean = False
    Private mbol_FacebookPublishUpcomingEvents As Boolean = False
    Private mbol_FacebookPublishNews As Boolean = False
    ''' <summary>
    ''' Stays 0 when no stored value exists. No code in this class enforces the "greater than 0"
    ''' rule given in FacebookPublishEventXDaysInvalidErrorMessage, so any integer can be saved.
    ''' </summary>
    Private mint_FacebookPublishEventsXDaysBeforeEventStarts As Integer = 0
    Private mstr_FacebookAdminEmail As String = ""
    Private mbol_FacebookPromptUserToPost As Boolean = False
    ''' <summary>
    ''' This is the chosen page's ID, name and authentication token as loaded or as set by the view.
    ''' The Facebook sub-page properties further down ignore these fields and read the stored values
    ''' instead.
    ''' </summary>
    Private mstr_FacebookPageID As String = ""
    Private mstr_FacebookPageName As String = ""
    Private mstr_FacebookPageAuthenticationToken As String = ""

    ''' <summary>
    ''' These Twitter settings mirror the Facebook ones but have no page ID, name or token. The save
    ''' command writes exactly these six values when ConnectedToTwitter is true.
    ''' </summary>
    Private mbol_TwitterPublishNewMembers As Boolean = False
    Private mbol_TwitterPublishUpcomingEvents As Boolean = False
    Private mbol_TwitterPublishNews As Boolean = False
    Private mint_TwitterPublishEventsXDaysBeforeEventStarts As Integer = 0
    Private mstr_TwitterAdminEmail As String = ""
    Private mbol_TwitterPromptUserToPost As Boolean = False

    ''' <summary>
    ''' These are the label texts for the Facebook publishing options. The event lead-in text and
    ''' end text are meant to sit on either side of the days-before number.
    ''' </summary>
    Private mstr_FacebookPublishUpcomingEventsText As String = "Upcoming Events"
    Private mstr_FacebookPublishNewMembersText As String = "New Members"
    Private mstr_FacebookPublishNewsText As String = "News"
    Private mstr_FacebookPublisheventsXdaysStartText As String = "Publish events"
    Private mstr_FacebookPublisheventsXdaysEndText As String = "days before the event starts"
    Private mstr_FacebookItemsToPublishText As String = "Items to publish:"
    Private mstr_FacebookAdminEmailText As String = "Facebook Admin Email:"
    Private mstr_FacebookPromptUserToPostText As String = "Prompt user when posting New Members and News to Facebook"
    Private mstr_FacebookPageIDText As String = "Choose a Facebook page to post to:"

    ''' <summary>
    ''' These are the Twitter counterparts of the Facebook labels above, with the same default
    ''' wording apart from the admin email and prompt texts.
    ''' </summary>
    Private mstr_TwitterPublishUpcomingEventsText As String = "Upcoming Events"
    Private mstr_TwitterPublishNewMembersText As String = "New Members"
    Private mstr_TwitterPublishNewsText As String = "News"
    Private mstr_TwitterPublisheventsXdaysStartText As String = "Publish events"
    Private mstr_TwitterPublisheventsXdaysEndText As String = "days before the event starts"
    Private mstr_TwitterItemsToPublishText As String = "Items to publish:"
    Private mstr_TwitterAdminEmailText As String = "Twitter Admin Email:"
    Private mstr_TwitterPromptUserToPostText As String = "Prompt user when posting New Members and News to Twitter"

    ''' <summary>
    ''' These texts are exposed for a caller to show. No method here decides when an email address
    ''' or the day count is invalid.
    ''' </summary>
    Private mstr_PromptingForEventsMessageText As String = "BelbeNix will send an email confirmation when events have been posted"
    Private mstr_FacebookAdminEmailInvalidErrorMessage As String = "Facebook Admin Email Invalid"
    Private mstr_TwitterAdminEmailInvalidErrorMessage As String = "Twitter Admin Email Invalid"
    Private mstr_FacebookPublishEventXDaysInvalidErrorMessage As String = "Facebook publish events X days before event starts value must be a number greater than 0"
    Private mstr_TwitterPublishEventXDaysInvalidErrorMessage As String = "Twitter publish events X days before event starts value must be a number greater than 0"

    ''' <summary>
    ''' Title follows the same pattern as nearly every settable property below: assign the field,
    ''' then raise a change notification with the property's own name.
    ''' </summary>
    Public Property Title() As String
        Get
            Return mstr_Title
        End Get
        Set(ByVal value As String)
            mstr_Title = value
            OnPropertyChanged("Title")
        End Set
    End Property
    Public Property TwitterTitle() As String
        Get
            Return mstr_TwitterTitle
        End Get
        Set(ByVal value As String)
            mstr_TwitterTitle = value
            OnPropertyChanged("TwitterTitle")
        End Set
    End Property
    Public Property FacebookTitle() As String
        Get
            Return mstr_FacebookTitle
        End Get
        Set(ByVal value As String)
            mstr_FacebookTitle = value
            OnPropertyChanged("FacebookTitle")
        End Set
    End Property
    ''' <summary>
    ''' HasFacebookSettings and HasTwitterSettings raise notifications like the others. Their values
    ''' come only from whoever sets them, never from the stored settings.
    ''' </summary>
    Public Property HasFacebookSettings() As Boolean
        Get
            Return mbol_HasFacebookSettings
        End Get
        Set(ByVal value As Boolean)
            mbol_HasFacebookSettings = value
            OnPropertyChanged("HasFacebookSettings")
        End Set
    End Property
    Public Property HasTwitterSettings() As Boolean
        Get
            Return mbol_HasTwitterSettings
        End Get
        Set(ByVal value As Boolean)
            mbol_HasTwitterSettings = value
            OnPropertyChanged("HasTwitterSettings")
        End Set
    End Property
    Public Property FacebookConnectedText() As String
        Get
            Return mstr_FacebookConnectedText
        End Get
        Set(ByVal value As String)
            mstr_FacebookConnectedText = value
            OnPropertyChanged("FacebookConnectedText")
        End Set
    End Property
    Public Property FacebookNotConnectedText() As String
        Get
            Return mstr_FacebookNotConnectedText
        End Get
        Set(ByVal value As String)
            mstr_FacebookNotConnectedText = value
            OnPropertyChanged("FacebookNotConnectedText")
        End Set
    End Property
    Public Property TwitterConnectedText() As String
        Get
            Return mstr_TwitterConnectedText
        End Get
        Set(ByVal value As String)
            mstr_TwitterConnectedText = value
            OnPropertyChanged("TwitterConnectedText")
        End Set
    End Property
    Public Property TwitterNotConnectedText() As String
        Get
            Return mstr_TwitterNotConnectedText
        End Get
        Set(ByVal value As String)
            mstr_TwitterNotConnectedText = value
            OnPropertyChanged("TwitterNotConnectedText")
        End Set
    End Property
    Public Property FacebookChangeAccountText() As String
        Get
            Return mstr_FacebookChangeAccountText
        End Get
        Set(ByVal value As String)
            mstr_FacebookChangeAccountText = value
            OnPropertyChanged("FacebookChangeAccountText")
        End Set
    End Property
    Public Property TwitterChangeAccountText() As String
        Get
            Return mstr_TwitterChangeAccountText
        End Get
        Set(ByVal value As String)
            mstr_TwitterChangeAccountText = value
            OnPropertyChanged("TwitterChangeAccountText")
        End Set
    End Property
    Public Property FacebookReauthorizeAccountText() As String
        Get
            Return mstr_FacebookReauthorizeAccountText
        End Get
        Set(ByVal value As String)
            mstr_FacebookReauthorizeAccountText = value
            OnPropertyChanged("FacebookReauthorizeAccountText")
        End Set
    End Property
    Public Property TwitterReauthorizeAccountText() As String
        Get
            Return mstr_TwitterReauthorizeAccountText
        End Get
        Set(ByVal value As String)
            mstr_TwitterReauthorizeAccountText = value
            OnPropertyChanged("TwitterReauthorizeAccountText")
        End Set
    End Property
    Public Property InformationMessageText() As String
        Get
            Return mstr_InformationMessageText
        End Get
        Set(ByVal value As String)
            mstr_InformationMessageText = value
            OnPropertyChanged("InformationMessageText")
        End Set
    End Property
    Public Property TwitterPromptInformationText() As String
        Get
            Return mstr_TwitterPromptInformationText
        End Get
        Set(ByVal value As String)
            mstr_TwitterPromptInformationText = value
            OnPropertyChanged("TwitterPromptInformationText")
        End Set
    End Property
    Public Property FacebookPromptInformationText() As String
        Get
            Return mstr_FacebookPromptInformationText
        End Get
        Set(ByVal value As String)
            mstr_FacebookPromptInformationText = value
            OnPropertyChanged("FacebookPromptInformationText")
        End Set
    End Property
    Public Property SettingsSavedText() As String
        Get
            Return mstr_SettingsSavedText
        End Get
        Set(ByVal value As String)
            mstr_SettingsSavedText = value
            OnPropertyChanged("SettingsSavedText")
        End Set
    End Property
    Public Property FacebookAccountMustHaveSubPageText() As String
        Get
            Return mstr_FacebookAccountMustHaveSubPageText
        End Get
        Set(ByVal value As String)
            mstr_FacebookAccountMustHaveSubPageText = value
            OnPropertyChanged("FacebookAccountMustHaveSubPageText")
        End Set
    End Property
    Public Property FacebookAccountHasSubPagesButNotSelectedOneYetText() As String
        Get
            Return mstr_FacebookAccountHasSubPagesButNotSelectedOneYetText
        End Get
        Set(ByVal value As String)
            mstr_FacebookAccountHasSubPagesButNotSelectedOneYetText = value
            OnPropertyChanged("FacebookAccountHasSubPagesButNotSelectedOneYetText")
        End Set
    End Property
    ''' <summary>
    ''' Replacing the Twitter manager redirects TwitterUsername, the authenticate and post commands,
    ''' and CurrentRequestHasTwitterOAuthTokens to the new instance. The setter raises no change
    ''' notification.
    ''' </summary>
    Public Property TwitterManager() As WC_LinkToTwitterManager
        Get
            Return mobj_TwitterManager
        End Get
        Set(ByVal value As WC_LinkToTwitterManager)
            mobj_TwitterManager = value
        End Set
    End Property
    ''' <summary>
    ''' Calls GetFacebookMe on every read, with no caching, and reads the result late-bound through
    ''' CType to Object. The member lookup therefore happens at run time. It returns an empty string
    ''' when there is no user or when the user has no username.
    ''' </summary>
    Public ReadOnly Property FacebookUsername As String
        Get
            Dim lobj_User = mobj_FacebookManager.GetFacebookMe
            If Not lobj_User Is Nothing Then
                If Not CType(lobj_User, Object).username Is Nothing Then
                    Return CType(lobj_User, Object).username.ToString
                Else
                    Return ""
                End If
            Else
                Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' The guard tests username, not id, so this returns the user's id only when a username is also
    ''' present. For a user with an id but no username it returns an empty string. Each read calls
    ''' GetFacebookMe again.
    ''' </summary>
    Public ReadOnly Property FacebookUserID As String
        Get
            Dim lobj_User = mobj_FacebookManager.GetFacebookMe
            If Not lobj_User Is Nothing Then
                If Not CType(lobj_User, Object).username Is Nothing Then
                    Return CType(lobj_User, Object).id.ToString
                Else
                    Return ""
                End If
            Else
                Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' Appends FacebookUsername to the fixed Facebook profile address. With no user the result is
    ''' the bare base address with nothing after the slash.
    ''' </summary>
    Public ReadOnly Property FacebookPageURL As String
        Get
            Return "http://www.facebook.com/" & FacebookUsername
        End Get
    End Property
    ''' <summary>
    ''' The picture address is built from the user's id, but it is produced only when a username
    ''' exists. This is the same guard as in FacebookUserID.
    ''' </summary>
    Public ReadOnly Property FacebookProfileImageURL As String
        Get
            'http://graph.facebook.com/USERNAME/picture  (user's profile page.. aka facebook.com/USERNAME)
            Dim lobj_User = mobj_FacebookManager.GetFacebookMe
            If Not lobj_User Is Nothing Then
                If Not CType(lobj_User, Object).username Is Nothing Then
                    Return "https://graph.facebook.com/" & CType(lobj_User, Object).id & "/picture"
                Else
                    Return ""
                End If
            Else
                Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' Reads the stored FacebookPageID through the settings manager rather than the in-memory
    ''' FacebookPageID property. A page chosen in the view but not yet saved therefore does not
    ''' change this address. The stored value is trimmed before it is concatenated.
    ''' </summary>
    Public ReadOnly Property FacebookSubPageImageURL As String
        Get
            If mobj_SocialMediaSettingsManager.HasSocialMediaSetting(WC_SocialMediaSetting.SettingNameEnum.FacebookPageID, Nothing, Nothing) Then
                Dim lstr_PageUsername = CType(mobj_SocialMediaSettingsManager.GetSocialMediaSettingValue(WC_SocialMediaSetting.SettingNameEnum.FacebookPageID), Object).ToString.Trim
                Return "https://graph.facebook.com/" & lstr_PageUsername & "/picture"
            Else
                Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' This also uses the stored page name, not FacebookPageName. The result is trimmed, and it is
    ''' empty when the setting does not exist.
    ''' </summary>
    Public ReadOnly Property FacebookSubPageName As String
        Get
            If mobj_SocialMediaSettingsManager.HasSocialMediaSetting(WC_SocialMediaSetting.SettingNameEnum.FacebookPageName, Nothing, Nothing) Then
                Dim lstr_PageUsername = CType(mobj_SocialMediaSettingsManager.GetSocialMediaSettingValue(WC_SocialMediaSetting.SettingNameEnum.FacebookPageName), Object).ToString.Trim
                Return lstr_PageUsername
            Else
                Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' Builds the public page address from the stored page ID, trimmed. The value stays the same
    ''' until SaveSocialMediaSettingsCommandMethod persists a new ID.
    ''' </summary>
    Public ReadOnly Property FacebookSubPageURL As String
        Get
            If mobj_SocialMediaSettingsManager.HasSocialMediaSetting(WC_SocialMediaSetting.SettingNameEnum.FacebookPageID, Nothing, Nothing) Then
                Dim lstr_PageUsername = CType(mobj_SocialMediaSettingsManager.GetSocialMediaSettingValue(WC_SocialMediaSetting.SettingNameEnum.FacebookPageID), Object).ToString.Trim
                Return "http://www.facebook.com/" & lstr_PageUsername
            Else
                Return ""
            End If
        End Get
    End Property
    Public ReadOnly Property FacebookAppLogoutURL As String
        Get
            Return mobj_FacebookManager.GetAppLogoutURL
        End Get
    End Property
    ''' <summary>
    ''' Reads the Twitter manager's public user-name field directly. Its value depends on what
    ''' Authenticate left there.
    ''' </summary>
    Public ReadOnly Property TwitterUsername As String
        Get
            Return mobj_TwitterManager.mstr_TwitterUserName
        End Get
    End Property
    Public ReadOnly Property TwitterPageURL As String
        Get
            Return "http://twitter.com/" & TwitterUsername
        End Get
    End Property
    ''' <summary>
    ''' Returns an empty string regardless of connection state.
    ''' </summary>
    Public ReadOnly Property TwitterProfileImageURL As String
        Get
            Return ""
        End Get
    End Property
    Public ReadOnly Property CurrentRequestHasFacebookOAuthTokens As Boolean
        Get
            Return mobj_FacebookManager.CurrentRequestHasFacebookOAuthTokens
        End Get
    End Property
    ''' <summary>
    ''' Despite the name, this reports whether the Twitter manager currently has API access. It does
    ''' not inspect the request.
    ''' </summary>
    Public ReadOnly Property CurrentRequestHasTwitterOAuthTokens As Boolean
        Get
            Return mobj_TwitterManager.HasTwitterAPIAccess
        End Get
    End Property
    ''' <summary>
    ''' A token made only of spaces counts as absent because it is trimmed before the comparison.
    ''' </summary>
    Public ReadOnly Property HasFacebookToken As Boolean
        Get
            If mobj_FacebookManager.Token.Trim <> "" Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property
    ''' <summary>
    ''' Reads the stored token and secret through a fresh settings manager. When the secret setting
    ''' exists, its check decides the result and overrides the token check. For example, token "abc"
    ''' with secret "" gives False, token "" with secret "x" gives True, and token "abc" with no
    ''' secret setting gives True.
    ''' </summary>
    Public ReadOnly Property HasTwitterToken As Boolean
        Get
            Dim lbol_Return As Boolean = False
            Dim lmgr As New WC_SocialMediaSettingsManager

            If lmgr.HasSocialMediaSetting(WC_SocialMediaSetting.SettingNameEnum.TwitterToken, Nothing, Nothing) Then
                If CType(lmgr.GetSocialMediaSetting(WC_SocialMediaSetting.SettingNameEnum.TwitterToken).SettingValue, Object).ToString.Trim <> "" Then
                    lbol_Return = True
                End If
            End If
            If lmgr.HasSocialMediaSetting(WC_SocialMediaSetting.SettingNameEnum.TwitterTokenSecret, Nothing, Nothing) Then
                If CType(lmgr.GetSocialMediaSetting(WC_SocialMediaSetting.SettingNameEnum.TwitterTokenSecret).SettingValue, Object).ToString.Trim <> "" Then
                    lbol_Return = True
                Else
                    lbol_Return = False
                End If
            End If
            Return lbol_Return
        End Get
    End Property
    ''' <summary>
    ''' The manager builds the address that AuthorizeFacebookCommandMethod redirects to.
    ''' </summary>
    Public ReadOnly Property FacebookAuthorizationURL As String
        Get
            Return mobj_FacebookManager.AuthorizationLinkGet
        End Get
    End Property
    Public Property FacebookPublishNewMembers() As Boolean
        Get
            Return mbol_FacebookPublishNewMembers
        End Get
        Set(ByVal value As Boolean)
            mbol_FacebookPublishNewMembers = value
            OnPropertyChanged("FacebookPublishNewMembers")
        End Set
    End Property
    Public Property FacebookPublishUpcomingEvents() As Boolean
        Get
            Return mbol_FacebookPublishUpcomingEvents
        End Get
        Set(ByVal value As Boolean)
            mbol_FacebookPublishUpcomingEvents = value
            OnPropertyChanged("FacebookPublishUpcomingEvents")
        End Set
    End Property
    Public Property FacebookPublishNews() As Boolean
        Get
            Return mbol_FacebookPublishNews
        End Get
        Set(ByVal value As Boolean)
            mbol_FacebookPublishNews = value
            OnPropertyChanged("FacebookPublishNews")
        End Set
    End Property
    ''' <summary>
    ''' This is an Integer, so the value loaded in New must convert to a number. A stored value that
    ''' cannot be converted throws during construction.
    ''' </summary>
    Public Property FacebookPublishEventsXDaysBeforeEventStarts() As Integer
        Get
            Return mint_FacebookPublishEventsXDaysBeforeEventStarts
        End Get
        Set(ByVal value As Integer)
            mint_FacebookPublishEventsXDaysBeforeEventStarts = value
            OnPropertyChanged("FacebookPublishEventsXDaysBeforeEventStarts")
        End Set
    End Property
    Public Property FacebookAdminEmail() As String
        Get
            Return mstr_FacebookAdminEmail
        End Get
        Set(ByVal value As String)
            mstr_FacebookAdminEmail = value
            OnPropertyChanged("FacebookAdminEmail")
        End Set
    End Property
    Public Property FacebookPromptUserToPost() As Boolean
        Get
            Return mbol_FacebookPromptUserToPost
        End Get
        Set(ByVal value As Boolean)
            mbol_FacebookPromptUserToPost = value
            OnPropertyChanged("FacebookPromptUserToPost")
        End Set
    End Property
    Public Property FacebookPageIDText() As String
        Get
            Return mstr_FacebookPageIDText
        End Get
        Set(ByVal value As String)
            mstr_FacebookPageIDText = value
            OnPropertyChanged("FacebookPageIDText")
        End Set
    End Property
    ''' <summary>
    ''' This is the in-memory page selection. It is saved with the page name and token only when
    ''' ConnectedToFacebook is true.
    ''' </summary>
    Public Property FacebookPageID() As String
        Get
            Return mstr_FacebookPageID
        End Get
        Set(ByVal value As String)
            mstr_FacebookPageID = value
            OnPropertyChanged("FacebookPageID")
        End Set
    End Property
    Public Property FacebookPageName() As String
        Get
            Return mstr_FacebookPageName
        End Get
        Set(ByVal value As String)
            mstr_FacebookPageName = value
            OnPropertyChanged("FacebookPageName")
        End Set
    End Property
    ''' <summary>
    ''' The page token is held as plain text and passed to the settings manager as an ordinary
    ''' setting value on save.
    ''' </summary>
    Public Property FacebookPageAuthenticationToken() As String
        Get
            Return mstr_FacebookPageAuthenticationToken
        End Get
        Set(ByVal value As String)
            mstr_FacebookPageAuthenticationToken = value
            OnPropertyChanged("FacebookPageAuthenticationToken")
        End Set
    End Property

    Public Property TwitterPublishNewMembers() As Boolean
        Get
            Return mbol_TwitterPublishNewMembers
        End Get
        Set(ByVal value As Boolean)
            mbol_TwitterPublishNewMembers = value
            OnPropertyChanged("TwitterPublishNewMembers")
        End Set
    End Property
    Public Property TwitterPublishUpcomingEvents() As Boolean
        Get
            Return mbol_TwitterPublishUpcomingEvents
        End Get
        Set(ByVal value As Boolean)
            mbol_TwitterPublishUpcomingEvents = value
            OnPropertyChanged("TwitterPublishUpcomingEvents")
        End Set
    End Property
    Public Property TwitterPublishNews() As Boolean
        Get
            Return mbol_TwitterPublishNews
        End Get
        Set(ByVal value As Boolean)
            mbol_TwitterPublishNews = value
            OnPropertyChanged("TwitterPublishNews")
        End Set
    End Property
    ''' <summary>
    ''' The Twitter day count follows the same rules as the Facebook one: default 0, no range check
    ''' here, and saved only when ConnectedToTwitter is true.
    ''' </summary>
    Public Property TwitterPublishEventsXDaysBeforeEventStarts() As Integer
        Get
            Return mint_TwitterPublishEventsXDaysBeforeEventStarts
        End Get
        Set(ByVal value As Integer)
            mint_TwitterPublishEventsXDaysBeforeEventStarts = value
            OnPropertyChanged("TwitterPublishEventsXDaysBeforeEventStarts")
        End Set
    End Property
    Public Property TwitterAdminEmail() As String
        Get
            Return mstr_TwitterAdminEmail
        End Get
        Set(ByVal value As String)
            mstr_TwitterAdminEmail = value
            OnPropertyChanged("TwitterAdminEmail")
        End Set
    End Property
    Public Property TwitterPromptUserToPost() As Boolean
        Get
            Return mbol_TwitterPromptUserToPost
        End Get
        Set(ByVal value As Boolean)
            mbol_TwitterPromptUserToPost = value
            OnPropertyChanged("TwitterPromptUserToPost")
        End Set
    End Property
    Public Property FacebookPublishUpcomingEventsText() As String
        Get
            Return mstr_FacebookPublishUpcomingEventsText
        End Get
        Set(ByVal value As String)
            mstr_FacebookPublishUpcomingEventsText = value
            OnPropertyChanged("FacebookPublishUpcomingEventsText")
        End Set
    End Property
    Public Property FacebookPublishNewMembersText() As String
        Get
            Return mstr_FacebookPublishNewMembersText
        End Get
        Set(ByVal value As String)
            mstr_FacebookPublishNewMembersText = value
            OnPropertyChanged("FacebookPublishNewMembersText")
        End Set
    End Property
    Public Property FacebookPublishNewsText() As String
        Get
            Return mstr_FacebookPublishNewsText
        End Get
        Set(ByVal value As String)
            mstr_FacebookPublishNewsText = value
            OnPropertyChanged("FacebookPublishNewsText")
        End Set
    End Property
    Public Property FacebookPublisheventsXdaysStartText() As String
        Get
            Return mstr_FacebookPublisheventsXdaysStartText
        End Get
        Set(ByVal value As String)
            mstr_FacebookPublisheventsXdaysStartText = value
            OnPropertyChanged("FacebookPublisheventsXdaysStartText")
        End Set
    End Property
    Public Property FacebookPublisheventsXdaysEndText() As String
        Get
            Return mstr_FacebookPublisheventsXdaysEndText
        End Get
        Set(ByVal value As String)
            mstr_FacebookPublisheventsXdaysEndText = value
            OnPropertyChanged("FacebookPublisheventsXdaysEndText")
        End Set
    End Property
    Public Property FacebookAdminEmailText() As String
        Get
            Return mstr_FacebookAdminEmailText
        End Get
        Set(ByVal value As String)
            mstr_FacebookAdminEmailText = value
            OnPropertyChanged("FacebookAdminEmailText")
        End Set
    End Property
    Public Property FacebookPromptUserToPostText() As String
        Get
            Return mstr_FacebookPromptUserToPostText
        End Get
        Set(ByVal value As String)
            mstr_FacebookPromptUserToPostText = value
            OnPropertyChanged("FacebookPromptUserToPostText")
        End Set
    End Property

    Public Property TwitterPublishUpcomingEventsText() As String
        Get
            Return mstr_TwitterPublishUpcomingEventsText
        End Get
        Set(ByVal value As String)
            mstr_TwitterPublishUpcomingEventsText = value
            OnPropertyChanged("TwitterPublishUpcomingEventsText")
        End Set
    End Property
    Public Property TwitterPublishNewMembersText() As String
        Get
            Return mstr_TwitterPublishNewMembersText
        End Get
        Set(ByVal value As String)
            mstr_TwitterPublishNewMembersText = value
            OnPropertyChanged("TwitterPublishNewMembersText")
        End Set
    End Property
    Public Property TwitterPublishNewsText() As String
        Get
            Return mstr_TwitterPublishNewsText
        End Get
        Set(ByVal value As String)
            mstr_TwitterPublishNewsText = value
            OnPropertyChanged("TwitterPublishNewsText")
        End Set
    End Property
    Public Property TwitterPublisheventsXdaysStartText() As String
        Get
            Return mstr_TwitterPublisheventsXdaysStartText
        End Get
        Set(ByVal value As String)
            mstr_TwitterPublisheventsXdaysStartText = value
            OnPropertyChanged("TwitterPublisheventsXdaysStartText")
        End Set
    End Property
    Public Property TwitterPublisheventsXdaysEndText() As String
        Get
            Return mstr_TwitterPublisheventsXdaysEndText
        End Get
        Set(ByVal value As String)
            mstr_TwitterPublisheventsXdaysEndText = value
            OnPropertyChanged("TwitterPublisheventsXdaysEndText")
        End Set
    End Property
    Public Property FacebookItemsToPublishText() As String
        Get
            Return mstr_FacebookItemsToPublishText
        End Get
        Set(ByVal value As String)
            mstr_FacebookItemsToPublishText = value
            OnPropertyChanged("FacebookItemsToPublishText")
        End Set
    End Property
    Public Property TwitterItemsToPublishText() As String
        Get
            Return mstr_TwitterItemsToPublishText
        End Get
        Set(ByVal value As String)
            mstr_TwitterItemsToPublishText = value
            OnPropertyChanged("TwitterItemsToPublishText")
        End Set
    End Property
    Public Property TwitterAdminEmailText() As String
        Get
            Return mstr_TwitterAdminEmailText
        End Get
        Set(ByVal value As String)
            mstr_TwitterAdminEmailText = value
            OnPropertyChanged("TwitterAdminEmailText")
        End Set
    End Property
    Public Property TwitterPromptUserToPostText() As String
        Get
            Return mstr_TwitterPromptUserToPostText
        End Get
        Set(ByVal value As String)
            mstr_TwitterPromptUserToPostText = value
            OnPropertyChanged("TwitterPromptUserToPostText")
        End Set
    End Property
    Public Property PromptingForEventsMessageText() As String
        Get
            Return mstr_PromptingForEventsMessageText
        End Get
        Set(ByVal value As String)
            mstr_PromptingForEventsMessageText = value
            OnPropertyChanged("PromptingForEventsMessageText")
        End Set
    End Property
    Public Property SaveButtonText() As String
        Get
            Return mstr_SaveButtonText
        End Get
        Set(ByVal value As String)
            mstr_SaveButtonText = value
            OnPropertyChanged("SaveButtonText")
        End Set
    End Property
    ''' <summary>
    ''' Unlike its neighbours, this setter raises no change notification, so a bound view is not
    ''' refreshed when it is reassigned.
    ''' </summary>
    Public Property HelpToolTip() As String
        Get
            Return mstr_HelpToolTip
        End Get
        Set(ByVal value As String)
            mstr_HelpToolTip = value
        End Set
    End Property
    Public Property TwitterAdminEmailInvalidErrorMessage() As String
        Get
            Return mstr_TwitterAdminEmailInvalidErrorMessage
        End Get
        Set(ByVal value As String)
            mstr_TwitterAdminEmailInvalidErrorMessage = value
            OnPropertyChanged("TwitterAdminEmailInvalidErrorMessage")
        End Set
    End Property
    Public Property FacebookAdminEmailInvalidErrorMessage() As String
        Get
            Return mstr_FacebookAdminEmailInvalidErrorMessage
        End Get
        Set(ByVal value As String)
            mstr_FacebookAdminEmailInvalidErrorMessage = value
            OnPropertyChanged("FacebookAdminEmailInvalidErrorMessage")
        End Set
    End Property
    Public Property FacebookPublishEventXDaysInvalidErrorMessage() As String
        Get
            Return mstr_FacebookPublishEventXDaysInvalidErrorMessage
        End Get
        Set(ByVal value As String)
            mstr_FacebookPublishEventXDaysInvalidErrorMessage = value
            OnPropertyChanged("FacebookPublishEventXDaysInvalidErrorMessage")
        End Set
    End Property
    Public Property TwitterPublishEventXDaysInvalidErrorMessage() As String
        Get
            Return mstr_TwitterPublishEventXDaysInvalidErrorMessage
        End Get
        Set(ByVal value As String)
            mstr_TwitterPublishEventXDaysInvalidErrorMessage = value
            OnPropertyChanged("TwitterPublishEventXDaysInvalidErrorMessage")
        End Set
    End Property
    ''' <summary>
    ''' Starts false and becomes true only in InitializeFacebookClientCommandMethod after a
    ''' successful GetFacebookMe. It gates whether save writes any Facebook settings. Nothing in
    ''' this class sets it back to false, including disconnect.
    ''' </summary>
    Private mbol_ConnectedToFacebook As Boolean = False
    Public Property ConnectedToFacebook() As Boolean
        Get
            Return mbol_ConnectedToFacebook
        End Get
        Set(ByVal value As Boolean)
            mbol_ConnectedToFacebook = value
            OnPropertyChanged("ConnectedToFacebook")
        End Set
    End Property

    ''' <summary>
    ''' Set to true by InitializeTwitterClientCommandMethod when the manager reports API access
    ''' after Authenticate. It gates the Twitter part of save.
    ''' </summary>
    Private mbol_ConnectedToTwitter As Boolean = False
    Public Property ConnectedToTwitter() As Boolean
        Get
            Return mbol_ConnectedToTwitter
        End Get
        Set(ByVal value As Boolean)
            mbol_ConnectedToTwitter = value
            OnPropertyChanged("ConnectedToTwitter")
        End Set
    End Property

    ''' <summary>
    ''' The post fields from here to FacebookPostDescription are the inputs to the two post
    ''' commands. They must be filled before PostToFacebookCommandMethod or
    ''' PostToTwitterCommandMethod runs, because those methods read them at call time.
    ''' </summary>
    Private mstr_TwitterPostMessage As String = ""
    Public Property TwitterPostMessage() As String
        Get
            Return mstr_TwitterPostMessage
        End Get
        Set(ByVal value As String)
            mstr_TwitterPostMessage = value
            OnPropertyChanged("TwitterPostMessage")
        End Set
    End Property

    ''' <summary>
    ''' Passed to PostToWall as its message argument. The success and error emails do not include
    ''' it.
    ''' </summary>
    Private mstr_FacebookPostMessage As String = ""
    Public Property FacebookPostMessage() As String
        Get
            Return mstr_FacebookPostMessage
        End Get
        Set(ByVal value As String)
            mstr_FacebookPostMessage = value
            OnPropertyChanged("FacebookPostMessage")
        End Set
    End Property

    ''' <summary>
    ''' Appended after TwitterPostMessage with one space between them, and the joined text is
    ''' trimmed before it is tweeted.
    ''' </summary>
    Private mstr_TwitterPostLink As String = ""
    Public Property TwitterPostLink() As String
        Get
            Return mstr_TwitterPostLink
        End Get
        Set(ByVal value As String)
            mstr_TwitterPostLink = value
            OnPropertyChanged("TwitterPostLink")
        End Set
    End Property

    Private mstr_FacebookPostLink As String = ""
    Public Property FacebookPostLink() As String
        Get
            Return mstr_FacebookPostLink
        End Get
        Set(ByVal value As String)
            mstr_FacebookPostLink = value
            OnPropertyChanged("FacebookPostLink")
        End Set
    End Property

    ''' <summary>
    ''' The Facebook image address, name, caption and description go to PostToWall in that argument
    ''' order after the message and link. The caption is left out of both notification emails.
    ''' </summary>
    Private mstr_FacebookPostImageURL As String = ""
    Public Property FacebookPostImageURL() As String
        Get
            Return mstr_FacebookPostImageURL
        End Get
        Set(ByVal value As String)
            mstr_FacebookPostImageURL = value
            OnPropertyChanged("FacebookPostImageURL")
        End Set
    End Property

    Private mstr_FacebookPostCaption As String = ""
    Public Property FacebookPostCaption() As String
        Get
            Return mstr_FacebookPostCaption
        End Get
        Set(ByVal value As String)
            mstr_FacebookPostCaption = value
            OnPropertyChanged("FacebookPostCaption")
        End Set
    End Property

    Private mstr_FacebookPostName As String = ""
    Public Property FacebookPostName() As String
        Get
            Return mstr_FacebookPostName
        End Get
        Set(ByVal value As String)
            mstr_FacebookPostName = value
            OnPropertyChanged("FacebookPostName")
        End Set
    End Property

    Private mstr_FacebookPostDescription As String = ""
    Public Property FacebookPostDescription() As String
        Get
            Return mstr_FacebookPostDescription
        End Get
        Set(ByVal value As String)
            mstr_FacebookPostDescription = value
            OnPropertyChanged("FacebookPostDescription")
        End Set
    End Property

    ''' <summary>
    ''' Filled in New from the system URL helper. The setter raises no change notification.
    ''' </summary>
    Private mstr_SocialMediaSettingsPageURL As String = ""
    Public Property SocialMediaSettingsPageURL As String
        Get
            Return mstr_SocialMediaSettingsPageURL
        End Get
        Set(value As String)
            mstr_SocialMediaSettingsPageURL = value
        End Set
    End Property

    Public Property GeneralErrorText() As String
        Get
            Return mstr_GeneralErrorText
        End Get
        Set(ByVal value As String)
            mstr_GeneralErrorText = value
            OnPropertyChanged("GeneralErrorText")
        End Set
    End Property

    Private mstr_TimeOfDayForOfflineToPostingsText As String = "Time of day to perform event Social Media postings"
    Public Property TimeOfDayForOfflineToPostingsText() As String
        Get
            Return mstr_TimeOfDayForOfflineToPostingsText
        End Get
        Set(ByVal value As String)
            mstr_TimeOfDayForOfflineToPostingsText = value
            OnPropertyChanged("TimeOfDayForOfflineToPostingsText")
        End Set
    End Property

    ''' <summary>
    ''' Stored and saved as a plain string. This class does not parse or check the time format, and
    ''' the value is saved whenever either network is connected.
    ''' </summary>
    Private mstr_TimeOfDayForOfflineToPostings As String = ""
    Public Property TimeOfDayForOfflineToPostings() As String
        Get
            Return mstr_TimeOfDayForOfflineToPostings
        End Get
        Set(ByVal value As String)
            mstr_TimeOfDayForOfflineToPostings = value
            OnPropertyChanged("TimeOfDayForOfflineToPostings")
        End Set
    End Property

    ''' <summary>
    ''' The settings page address is filled first. After that, every stored setting is mapped onto
    ''' its property, whose setter raises a change notification. Values are assigned without
    ''' explicit conversion, so Visual Basic converts them to Boolean, Integer or String at run
    ''' time, and a value that cannot convert throws out of the constructor. Setting names not
    ''' listed in the Select are ignored, such as the user name, user ID and Twitter token. If a
    ''' name appears twice, the later record wins.
    ''' </summary>
    Public Sub New()
        Dim lobj_SystemURL As New WC_SystemURL
        SocialMediaSettingsPageURL = lobj_SystemURL.GetSocialMediaSettingsPage_FullyQualifiedInternallyAuthorizedURL

        ' The manager returns the settings collection, and the loop only reads each record's
        ' SettingName and SettingValue.
        For Each lobj_SocialMediaSetting In mobj_SocialMediaSettingsManager.GetSocialMediaSettings
            Select Case lobj_SocialMediaSetting.SettingName
                ' For example, a stored value "3" here becomes 3 in
                ' FacebookPublishEventsXDaysBeforeEventStarts through the Integer setter.
                Case WC_SocialMediaSetting.SettingNameEnum.FacebookPublishEventsXDaysBeforeEventStarts
                    FacebookPublishEventsXDaysBeforeEventStarts = lobj_SocialMediaSetting.SettingValue
                Case WC_SocialMediaSetting.SettingNameEnum.FacebookPublishNewMembers
                    FacebookPublishNewMembers = lobj_SocialMediaSetting.SettingValue
                Case WC_SocialMediaSetting.SettingNameEnum.FacebookPublishNews
                    FacebookPublishNews = lobj_SocialMediaSetting.SettingValue
                Case WC_SocialMediaSetting.SettingNameEnum.FacebookPublishUpcomingEvents
                    FacebookPublishUpcomingEvents = lobj_SocialMediaSetting.SettingValue
                Case WC_SocialMediaSetting.SettingNameEnum.FacebookAdminEmail
                    FacebookAdminEmail = lobj_SocialMediaSetting.SettingValue
                Case WC_SocialMediaSetting.SettingNameEnum.FacebookPromptUserToPost
                    FacebookPromptUserToPost = lobj_SocialMediaSetting.SettingValue
                ' The page ID, name and token are loaded into the in-memory fields that the save
                ' command later writes back unchanged unless the view edits them.
                Case WC_SocialMediaSetting.SettingNameEnum.FacebookPageID
                    FacebookPageID = lobj_SocialMediaSetting.SettingValue
                Case WC_SocialMediaSetting.SettingNameEnum.FacebookPageName
                    FacebookPageName = lobj_SocialMediaSetting.SettingValue
                Case WC_SocialMediaSetting.SettingNameEnum.FacebookPageAuthenticationToken
                    FacebookPageAuthenticationToken = lobj_SocialMediaSetting.SettingValue

                Case WC_SocialMediaSetting.SettingNameEnum.TwitterPublishEventsXDaysBeforeEventStarts
                    TwitterPublishEventsXDaysBeforeEventStarts = lobj_SocialMediaSetting.SettingValue
                Case WC_SocialMediaSetting.SettingNameEnum.TwitterPublishNewMembers
                    TwitterPublishNewMembers = lobj_SocialMediaSetting.SettingValue
                Case WC_SocialMediaSetting.SettingNameEnum.TwitterPublishNews
                    TwitterPublishNews = lobj_SocialMediaSetting.SettingValue
                Case WC_SocialMediaSetting.SettingNameEnum.TwitterPublishUpcomingEvents
                    TwitterPublishUpcomingEvents = lobj_SocialMediaSetting.SettingValue
                Case WC_SocialMediaSetting.SettingNameEnum.TwitterAdminEmail
                    TwitterAdminEmail = lobj_SocialMediaSetting.SettingValue
                ' The enum member is used as spelled, and the same spelling is used in the save
                ' command, so the loaded key and the saved key match.
                Case WC_SocialMediaSetting.SettingNameEnum.TwitterPropmtUserToPost
                    TwitterPromptUserToPost = lobj_SocialMediaSetting.SettingValue
                ' The time of day is a single shared setting rather than one per network. It is
                ' loaded whatever networks are configured.
                Case WC_SocialMediaSetting.SettingNameEnum.TimeOfDayForOfflineToPostings
                    TimeOfDayForOfflineToPostings = lobj_SocialMediaSetting.SettingValue
            End Select
        Next
    End Sub
    ''' <summary>
    ''' No return type is declared, so this returns the manager's setting record typed as Object.
    ''' Callers need late binding or a cast to use its members.
    ''' </summary>
    Private Function GetSocilaMediaSetting(ByVal SettingName As WC_SocialMediaSetting.SettingNameEnum)
        Return mobj_SocialMediaSettingsManager.GetSocialMediaSetting(SettingName)
    End Function

    ''' <summary>
    ''' Each command property builds its relay command the first time it is read and caches it. The
    ''' second argument is a lambda that always returns true, so the command can always run.
    ''' </summary>
    Private mobj_SaveSocialMediaSettingsCommand As WC_RelayCommand
    Public ReadOnly Property SaveSocialMediaSettingsCommand() As WC_RelayCommand
        Get
            If (mobj_SaveSocialMediaSettingsCommand Is Nothing) Then
                mobj_SaveSocialMediaSettingsCommand = New WC_RelayCommand(AddressOf SaveSocialMediaSettingsCommandMethod, Function(param) True)
            End If
            Return mobj_SaveSocialMediaSettingsCommand
        End Get
    End Property
    ''' <summary>
    ''' Builds a list of setting records from the current property values and persists it in one
    ''' Save call. A network not flagged as connected contributes nothing, so this method leaves its
    ''' stored values alone.
    ''' </summary>
    Public Sub SaveSocialMediaSettingsCommandMethod()
        Dim llst_SocialMediaSettings As New List(Of WC_SocialMediaSetting)

        'save settings
        If ConnectedToFacebook = True Then
            ' FacebookUsername and FacebookUserID each call GetFacebookMe again here. Saving the
            ' Facebook settings therefore makes two more profile requests.
            Dim llst_FacebookUserName As New WC_SocialMediaSetting
            llst_FacebookUserName.SettingName = WC_SocialMediaSetting.SettingNameEnum.FacebookUserName
            llst_FacebookUserName.SettingValue = FacebookUsername

            Dim llst_FacebookUserID As New WC_SocialMediaSetting
            llst_FacebookUserID.SettingName = WC_SocialMediaSetting.SettingNameEnum.FacebookUserID
            llst_FacebookUserID.SettingValue = FacebookUserID

            Dim llst_FacebookPublishNewMembers As New WC_SocialMediaSetting
            llst_FacebookPublishNewMembers.SettingName = WC_SocialMediaSetting.SettingNameEnum.FacebookPublishNewMembers
            llst_FacebookPublishNewMembers.SettingValue = FacebookPublishNewMembers

            Dim llst_FacebookPublishNews As New WC_SocialMediaSetting
            llst_FacebookPublishNews.SettingName = WC_SocialMediaSetting.SettingNameEnum.FacebookPublishNews
            llst_FacebookPublishNews.SettingValue = FacebookPublishNews

            Dim llst_FacebookPublishUpcomingEvents As New WC_SocialMediaSetting
            llst_FacebookPublishUpcomingEvents.SettingName = WC_SocialMediaSetting.SettingNameEnum.FacebookPublishUpcomingEvents
            llst_FacebookPublishUpcomingEvents.SettingValue = FacebookPublishUpcomingEvents

            Dim llst_FacebookPublishEventsXDaysBeforeEventStarts As New WC_SocialMediaSetting
            llst_FacebookPublishEventsXDaysBeforeEventStarts.SettingName = WC_SocialMediaSetting.SettingNameEnum.FacebookPublishEventsXDaysBeforeEventStarts
            ' The Integer day count is assigned as the setting value; how it is stored is up to
            ' the settings manager.
            llst_FacebookPublishEventsXDaysBeforeEventStarts.SettingValue = FacebookPublishEventsXDaysBeforeEventStarts

            Dim llst_FacebookAdminEmail As New WC_SocialMediaSetting
            llst_FacebookAdminEmail.SettingName = WC_SocialMediaSetting.SettingNameEnum.FacebookAdminEmail
            llst_FacebookAdminEmail.SettingValue = FacebookAdminEmail

            Dim llst_FacebookPromptUserToPost As New WC_SocialMediaSetting
            llst_FacebookPromptUserToPost.SettingName = WC_SocialMediaSetting.SettingNameEnum.FacebookPromptUserToPost
            llst_FacebookPromptUserToPost.SettingValue = FacebookPromptUserToPost

            Dim llst_FacebookPageID As New WC_SocialMediaSetting
            llst_FacebookPageID.SettingName = WC_SocialMediaSetting.SettingNameEnum.FacebookPageID
            llst_FacebookPageID.SettingValue = FacebookPageID

            Dim llst_FacebookPageName As New WC_SocialMediaSetting
            llst_FacebookPageName.SettingName = WC_SocialMediaSetting.SettingNameEnum.FacebookPageName
            llst_FacebookPageName.SettingValue = FacebookPageName

            Dim llst_FacebookPageAuthenticationToken As New WC_SocialMediaSetting
            llst_FacebookPageAuthenticationToken.SettingName = WC_SocialMediaSetting.SettingNameEnum.FacebookPageAuthenticationToken
            llst_FacebookPageAuthenticationToken.SettingValue = FacebookPageAuthenticationToken

            ' This adds eleven Facebook records in a fixed order. Their names match the cases that
            ' New reads, apart from the user name and user ID, which New skips.
            llst_SocialMediaSettings.Add(llst_FacebookUserName)
            llst_SocialMediaSettings.Add(llst_FacebookUserID)
            llst_SocialMediaSettings.Add(llst_FacebookPublishNewMembers)
            llst_SocialMediaSettings.Add(llst_FacebookPublishNews)
            llst_SocialMediaSettings.Add(llst_FacebookPublishUpcomingEvents)
            llst_SocialMediaSettings.Add(llst_FacebookPublishEventsXDaysBeforeEventStarts)
            llst_SocialMediaSettings.Add(llst_FacebookAdminEmail)
            llst_SocialMediaSettings.Add(llst_FacebookPromptUserToPost)
            llst_SocialMediaSettings.Add(llst_FacebookPageID)
            llst_SocialMediaSettings.Add(llst_FacebookPageName)
            llst_SocialMediaSettings.Add(llst_FacebookPageAuthenticationToken)
        End If

        ' The Twitter block adds six records and includes no user name or token records.
        If ConnectedToTwitter = True Then
            Dim llst_TwitterPublishNewMembers As New WC_SocialMediaSetting
            llst_TwitterPublishNewMembers.SettingName = WC_SocialMediaSetting.SettingNameEnum.TwitterPublishNewMembers
            llst_TwitterPublishNewMembers.SettingValue = TwitterPublishNewMembers

            Dim llst_TwitterPublishNews As New WC_SocialMediaSetting
            llst_TwitterPublishNews.SettingName = WC_SocialMediaSetting.SettingNameEnum.TwitterPublishNews
            llst_TwitterPublishNews.SettingValue = TwitterPublishNews

            Dim llst_TwitterPublishUpcomingEvents As New WC_SocialMediaSetting
            llst_TwitterPublishUpcomingEvents.SettingName = WC_SocialMediaSetting.SettingNameEnum.TwitterPublishUpcomingEvents
            llst_TwitterPublishUpcomingEvents.SettingValue = TwitterPublishUpcomingEvents

            Dim llst_TwitterPublishEventsXDaysBeforeEventStarts As New WC_SocialMediaSetting
            llst_TwitterPublishEventsXDaysBeforeEventStarts.SettingName = WC_SocialMediaSetting.SettingNameEnum.TwitterPublishEventsXDaysBeforeEventStarts
            llst_TwitterPublishEventsXDaysBeforeEventStarts.SettingValue = TwitterPublishEventsXDaysBeforeEventStarts

            Dim llst_TwitterAdminEmail As New WC_SocialMediaSetting
            llst_TwitterAdminEmail.SettingName = WC_SocialMediaSetting.SettingNameEnum.TwitterAdminEmail
            llst_TwitterAdminEmail.SettingValue = TwitterAdminEmail

            Dim llst_TwitterPromptUserToPost As New WC_SocialMediaSetting
            ' Uses the same oddly spelled enum member as New so the stored key round-trips.
            llst_TwitterPromptUserToPost.SettingName = WC_SocialMediaSetting.SettingNameEnum.TwitterPropmtUserToPost
            llst_TwitterPromptUserToPost.SettingValue = TwitterPromptUserToPost

            llst_SocialMediaSettings.Add(llst_TwitterPublishNewMembers)
            llst_SocialMediaSettings.Add(llst_TwitterPublishNews)
            llst_SocialMediaSettings.Add(llst_TwitterPublishUpcomingEvents)
            llst_SocialMediaSettings.Add(llst_TwitterPublishEventsXDaysBeforeEventStarts)
            llst_SocialMediaSettings.Add(llst_TwitterAdminEmail)
            llst_SocialMediaSettings.Add(llst_TwitterPromptUserToPost)
        End If

        ' The shared time-of-day record is added once when either network is connected and never
        ' when neither is.
        If ConnectedToFacebook Or ConnectedToTwitter Then
            Dim llst_TimeOfDayForOfflineToPostings As New WC_SocialMediaSetting
            llst_TimeOfDayForOfflineToPostings.SettingName = WC_SocialMediaSetting.SettingNameEnum.TimeOfDayForOfflineToPostings
            llst_TimeOfDayForOfflineToPostings.SettingValue = TimeOfDayForOfflineToPostings

            llst_SocialMediaSettings.Add(llst_TimeOfDayForOfflineToPostings)
        End If

        ' With neither network connected the list is empty and Save is skipped entirely.
        If llst_SocialMediaSettings.Count > 0 Then
            mobj_SocialMediaSettingsManager.Save(llst_SocialMediaSettings)
        End If
        ' The job scheduler is cleared and reloaded after the save step on every call, even when
        ' nothing was saved. All existing jobs are deleted before the reload.
        Dim lobj_JobSchedulerManager As New WC_JobSchedulerManager
        lobj_JobSchedulerManager.DeleteAllJobs()
        lobj_JobSchedulerManager.LoadJobSchedulerJobs()
    End Sub

    Private mobj_InitializeFacebookClientCommand As WC_RelayCommand
    Public ReadOnly Property InitializeFacebookClientCommand() As WC_RelayCommand
        Get
            If (mobj_InitializeFacebookClientCommand Is Nothing) Then
                mobj_InitializeFacebookClientCommand = New WC_RelayCommand(AddressOf InitializeFacebookClientCommandMethod, Function(param) True)
            End If
            Return mobj_InitializeFacebookClientCommand
        End Get
    End Property
    ''' <summary>
    ''' With API access, a GetFacebookMe probe decides the connection. Success sets
    ''' ConnectedToFacebook, an OAuth error with code 190 is swallowed and leaves the flag false,
    ''' and any other error propagates. Without access it calls AuthorizeFacebookCommandMethod,
    ''' which redirects the response or throws when there is no HTTP context.
    ''' </summary>
    Public Sub InitializeFacebookClientCommandMethod()
        If mobj_FacebookManager.HasFacebookAPIAccess = True Then
            'we have access, now just make sure we're connected
            Try
                mobj_FacebookManager.GetFacebookMe()
                ConnectedToFacebook = True
            Catch fex As FacebookOAuthException
                ' Only this specific OAuth error code is tolerated. Any other
                ' FacebookOAuthException goes to the caller.
                If fex.ErrorCode = 190 Then
                    'do nothing and hope the re-authorization works this time.
                Else
                    Throw fex
                End If
            Catch ex As Exception
                Throw ex
            End Try
        Else
            'we do not have access, fire a delegate.  the page should redirect to facebook to get it
            AuthorizeFacebookCommandMethod()
        End If
    End Sub

    Private mobj_GetFacebookOAuthTokensFromCurrentRequestCommand As WC_RelayCommand
    Public ReadOnly Property GetFacebookOAuthTokensFromCurrentRequestCommand() As WC_RelayCommand
        Get
            If (mobj_GetFacebookOAuthTokensFromCurrentRequestCommand Is Nothing) Then
                mobj_GetFacebookOAuthTokensFromCurrentRequestCommand = New WC_RelayCommand(AddressOf GetFacebookOAuthTokensFromCurrentRequestCommandMethod, Function(param) True)
            End If
            Return mobj_GetFacebookOAuthTokensFromCurrentRequestCommand
        End Get
    End Property
    ''' <summary>
    ''' Hands the token reading for the current request to the Facebook manager. This view model
    ''' keeps no copy of the tokens.
    ''' </summary>
    Public Sub GetFacebookOAuthTokensFromCurrentRequestCommandMethod()
        mobj_FacebookManager.GetFacebookOAuthTokensFromCurrentRequest()
    End Sub

    Private mobj_InitializeTwitterClientCommand As WC_RelayCommand
    Public ReadOnly Property InitializeTwitterClientCommand() As WC_RelayCommand
        Get
            If (mobj_InitializeTwitterClientCommand Is Nothing) Then
                mobj_InitializeTwitterClientCommand = New WC_RelayCommand(AddressOf InitializeTwitterClientCommandMethod, Function(param) True)
            End If
            Return mobj_InitializeTwitterClientCommand
        End Get
    End Property
    ''' <summary>
    ''' Authenticate runs on every call. ConnectedToTwitter becomes true only if the manager then
    ''' reports API access, and it is never cleared here.
    ''' </summary>
    Public Sub InitializeTwitterClientCommandMethod()
        mobj_TwitterManager.Authenticate()
        If mobj_TwitterManager.HasTwitterAPIAccess = True Then
            ConnectedToTwitter = True
        End If
    End Sub

    Private mobj_AuthorizeFacebookCommand As WC_RelayCommand
    Public ReadOnly Property AuthorizeFacebookCommand() As WC_RelayCommand
        Get
            If (mobj_AuthorizeFacebookCommand Is Nothing) Then
                mobj_AuthorizeFacebookCommand = New WC_RelayCommand(AddressOf AuthorizeFacebookCommandMethod, Function(param) True)
            End If
            Return mobj_AuthorizeFacebookCommand
        End Get
    End Property
    ''' <summary>
    ''' Redirects the current response to the Facebook authorization address. Response.Redirect with
    ''' a single argument ends the response in ASP.NET, so caller code after this does not run on
    ''' that request.
    ''' </summary>
    Public Sub AuthorizeFacebookCommandMethod()
        If Not System.Web.HttpContext.Current Is Nothing Then
            System.Web.HttpContext.Current.Response.Redirect(FacebookAuthorizationURL)
        Else
            ' Outside a web request, for example in a background job, there is no HTTP context, so
            ' authorization fails here rather than silently doing nothing.
            Throw New Exception("Can only authorize facebook with a valid httpcontext.")
        End If
    End Sub

    ''' <summary>
    ''' No relay command property wraps this method, so it can only be called directly. It needs an
    ''' HTTP context and then calls the same Authenticate that InitializeTwitterClientCommandMethod
    ''' uses.
    ''' </summary>
    Public Sub AuthorizeTwitterCommandMethod()
        If Not System.Web.HttpContext.Current Is Nothing Then
            mobj_TwitterManager.Authenticate()
        Else
            Throw New Exception("Can only authorize twitter with a valid httpcontext.")
        End If
    End Sub

    Private mobj_PostToFacebookCommand As WC_RelayCommand
    Public ReadOnly Property PostToFacebookCommand() As WC_RelayCommand
        Get
            If (mobj_PostToFacebookCommand Is Nothing) Then
                mobj_PostToFacebookCommand = New WC_RelayCommand(AddressOf PostToFacebookCommandMethod, Function(param) True)
            End If
            Return mobj_PostToFacebookCommand
        End Get
    End Property
    ''' <summary>
    ''' The admin email is read from the stored setting before the Try, so a failure to read it goes
    ''' straight to the caller. Inside the Try, a failure from either PostToWall or the success
    ''' email is caught and reported in an error email to the same address.
    ''' </summary>
    Public Sub PostToFacebookCommandMethod()
        Dim lobj_EmailUtilities As New WC_EmailUtilities
        Dim lstr_FacebookAdminEmail As String = CType(mobj_SocialMediaSettingsManager.GetSocialMediaSettingValue(WC_SocialMediaSetting.SettingNameEnum.FacebookAdminEmail), Object).ToString
        Try
            mobj_FacebookManager.PostToWall(FacebookPostMessage, FacebookPostLink, FacebookPostImageURL, FacebookPostName, FacebookPostCaption, FacebookPostDescription)
            ' This success email lists the link, name, image address and description on separate
            ' lines. It is sent only after PostToWall returns without throwing.
            lobj_EmailUtilities.SendEmail(lstr_FacebookAdminEmail, lstr_FacebookAdminEmail, WC_EmailUtilities.DefaultSyvaTixEmailAddress, WC_EmailUtilities.DefaultSyvaTixEmailAddress, "Facebook Auto Post", "BelbeNix Connect has auto posted the following to your Facebook account:  " & vbCrLf & FacebookPostLink & vbCrLf & FacebookPostName & vbCrLf & FacebookPostImageURL & vbCrLf & FacebookPostDescription, False, "", "", "", "")
        Catch ex As Exception
            ' The error email body starts with the exception message, followed by the machine name
            ' and the current request's host. This path therefore reads
            ' HttpContext.Current.Request, and when there is no web request that read fails inside
            ' the catch block.
            lobj_EmailUtilities.SendEmail(lstr_FacebookAdminEmail, lstr_FacebookAdminEmail, WC_EmailUtilities.DefaultSyvaTixEmailAddress, WC_EmailUtilities.DefaultSyvaTixEmailAddress, "Facebook Posting Error", ex.Message & " SOURCE:  " & My.Computer.Name & " - " & System.Web.HttpContext.Current.Request.Url.Host & vbCrLf & vbCrLf & FacebookPostLink & vbCrLf & FacebookPostName & vbCrLf & FacebookPostImageURL & vbCrLf & FacebookPostDescription, False, "", "", "", "")
        End Try
    End Sub

    Private mobj_PostToTwitterCommand As WC_RelayCommand
    Public ReadOnly Property PostToTwitterCommand() As WC_RelayCommand
        Get
            If (mobj_PostToTwitterCommand Is Nothing) Then
                mobj_PostToTwitterCommand = New WC_RelayCommand(AddressOf PostToTwitterCommandMethod, Function(param) True)
            End If
            Return mobj_PostToTwitterCommand
        End Get
    End Property
    ''' <summary>
    ''' Sends one tweet and emails the stored Twitter admin address with the result, following the
    ''' same pattern as the Facebook post. The admin address is read outside the Try, so failures
    ''' reading it are not reported by email.
    ''' </summary>
    Public Sub PostToTwitterCommandMethod()
        Dim lobj_EmailUtilities As New WC_EmailUtilities
        Dim lstr_TwitterAdminEmail As String = CType(mobj_SocialMediaSettingsManager.GetSocialMediaSettingValue(WC_SocialMediaSetting.SettingNameEnum.TwitterAdminEmail), Object).ToString

        Try
            ' The tweet text is the message and the link joined by one space and then trimmed. For
            ' example, "Hi" with an empty link gives "Hi", and an empty message with link "x"
            ' gives "x".
            mobj_TwitterManager.AddTweet((TwitterPostMessage & " " & TwitterPostLink).Trim)
            lobj_EmailUtilities.SendEmail(lstr_TwitterAdminEmail, lstr_TwitterAdminEmail, WC_EmailUtilities.DefaultSyvaTixEmailAddress, WC_EmailUtilities.DefaultSyvaTixEmailAddress, "Twitterk Auto Post", "BelbeNix Connect has auto posted the following to your Twitter account:  " & vbCrLf & TwitterPostMessage & vbCrLf & TwitterPostLink, False, "", "", "", "")
        Catch ex As Exception
            ' The error email includes the exception message, the machine name, the request host
            ' and the attempted message and link. Like the Facebook version, it needs an HTTP
            ' context.
            lobj_EmailUtilities.SendEmail(lstr_TwitterAdminEmail, lstr_TwitterAdminEmail, WC_EmailUtilities.DefaultSyvaTixEmailAddress, WC_EmailUtilities.DefaultSyvaTixEmailAddress, "Twitter Posting Error", ex.Message & " SOURCE:  " & My.Computer.Name & " - " & System.Web.HttpContext.Current.Request.Url.Host & vbCrLf & vbCrLf & TwitterPostMessage & vbCrLf & TwitterPostLink, False, "", "", "", "")
        End Try
    End Sub

    Private mobj_DisconnectFromTwitterCommand As WC_RelayCommand
    Public ReadOnly Property DisconnectFromTwitterCommand() As WC_RelayCommand
        Get
            If (mobj_DisconnectFromTwitterCommand Is Nothing) Then
                mobj_DisconnectFromTwitterCommand = New WC_RelayCommand(AddressOf DisconnectFromTwitterCommandMethod, Function(param) True)
            End If
            Return mobj_DisconnectFromTwitterCommand
        End Get
    End Property
    ''' <summary>
    ''' Only the stored Twitter settings are deleted. ConnectedToTwitter and the Twitter manager
    ''' keep their current state, and any exception from the delete reaches the caller.
    ''' </summary>
    Public Sub DisconnectFromTwitterCommandMethod()
        mobj_SocialMediaSettingsManager.DeleteTwitterSettings(Nothing, Nothing)
    End Sub

    Private mobj_DisconnectFromFacebookCommand As WC_RelayCommand
    Public ReadOnly Property DisconnectFromFacebookCommand() As WC_RelayCommand
        Get
            If (mobj_DisconnectFromFacebookCommand Is Nothing) Then
                mobj_DisconnectFromFacebookCommand = New WC_RelayCommand(AddressOf DisconnectFromFacebookCommandMethod, Function(param) True)
            End If
            Return mobj_DisconnectFromFacebookCommand
        End Get
    End Property
    ''' <summary>
    ''' The delete and the app deauthorization are in separate Try blocks, so the deauthorization is
    ''' still attempted when the delete throws. Exceptions from both steps are discarded, and
    ''' ConnectedToFacebook is not reset.
    ''' </summary>
    Public Sub DisconnectFromFacebookCommandMethod()
        Try
            mobj_SocialMediaSettingsManager.DeleteFacebookSettings(Nothing, Nothing)
        Catch ex As Exception

        End Try
        Try
            mobj_FacebookManager.DeauthorizeApp()
        Catch ex As Exception

        End Try
    End Sub
End Class
