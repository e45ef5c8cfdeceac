' Backs a dialog that asks whether to promote one item (a news article, a new member, or an
' organizational or community event) on Twitter and Facebook. The constructor fixes the posting
' type and seeds the two post flags and the two prompting flags from a settings manager. The
' caller then sets the ID property that matches that type. Title, button text and both preview
' strings are computed on each read by switching on the posting type. For previews, the
' integration manager is also asked using the ID that type uses. PostCommand runs
' PostCommandMethod, which sends the item to each network whose flag is True, Twitter first and
' then Facebook.
Imports BelreNo

Partial Public Class WC_SocialMediaPostingDialogViewModel
    Inherits WC_ViewModelBase

    ''' <summary>
    ''' Chooses which ID is used. NewsArticlePost reads ArticleID, NewMemberPost reads ProfileID,
    ''' and both event kinds read EventID. Every Select Case in the class switches on this value.
    ''' </summary>
    Public Enum SocialMediaPostingTypeEnum
        NewsArticlePost
        NewMemberPost
        OrganizationalEventPost
        CommunityEventPost
    End Enum

    ''' <summary>
    ''' Created with the view model and shared by the preview properties and PostCommandMethod, so
    ''' previews and actual posts go through the same instance.
    ''' </summary>
    Private mobj_SocialMediaIntegrationManager As New WC_SocialMediaIntegrationManager
    ''' <summary>
    ''' Read only in the constructor, to seed the prompting flags and the default post choices.
    ''' </summary>
    Private mobj_SocialMediaSettingsManager As New WC_SocialMediaSettingsManager

    ''' <summary>
    ''' Default label texts. Their setters replace them and notify, while the constructor leaves
    ''' them unchanged.
    ''' </summary>
    Private mstr_PostToTwitterText As String = "Post to Twitter"
    Private mstr_PostToFacebookText As String = "Post to Facebook"
    Private mstr_TwitterPreviewOfPostText As String = "Preview of post:"
    Private mstr_FacebookPreviewOfPostText As String = "Preview of post:"

    ''' <summary>
    ''' False until the constructor copies the setting for the chosen posting type.
    ''' PostCommandMethod posts only to a network whose flag is True at the moment it runs.
    ''' </summary>
    Private mbol_PostToTwitter As Boolean = False
    Private mbol_PostToFacebook As Boolean = False

    ''' <summary>
    ''' Copied from the settings manager in the constructor. Within this class they are only exposed
    ''' through their properties.
    ''' </summary>
    Private mbol_PromptingIsRequiredForFacebook As Boolean = False
    Private mbol_PromptingIsRequiredForTwitter As Boolean = False

    ''' <summary>
    ''' Computed on every read, and the two event kinds share one wording. The empty default is
    ''' returned only for a value outside the four enum members.
    ''' </summary>
    Public ReadOnly Property Title() As String
        Get
            Dim str_Title As String = ""

            Select Case SocialMediaPostingType
                Case SocialMediaPostingTypeEnum.NewsArticlePost
                    str_Title = "Would you like to promote this news item?"
                Case SocialMediaPostingTypeEnum.NewMemberPost
                    str_Title = "Would you like to promote this new member?"
                Case SocialMediaPostingTypeEnum.CommunityEventPost
                    str_Title = "Would you like to promote this event?"
                Case SocialMediaPostingTypeEnum.OrganizationalEventPost
                    str_Title = "Would you like to promote this event?"
            End Select

            Return str_Title
        End Get
    End Property

    ''' <summary>
    ''' Fixed label that does not depend on the posting type, unlike the don't-post text.
    ''' </summary>
    Public ReadOnly Property PostButtonText() As String
        Get
            Return "Post Selected Item(s)"
        End Get
    End Property

    ''' <summary>
    ''' Follows the same switch as Title, so a NewMemberPost dialog shows "Don't Promote This
    ''' Member".
    ''' </summary>
    Public ReadOnly Property DontPostButtonText() As String
        Get
            Dim str_Title As String = ""

            Select Case SocialMediaPostingType
                Case SocialMediaPostingTypeEnum.NewsArticlePost
                    str_Title = "Don't Promote This News Item"
                Case SocialMediaPostingTypeEnum.NewMemberPost
                    str_Title = "Don't Promote This Member"
                Case SocialMediaPostingTypeEnum.CommunityEventPost
                    str_Title = "Don't Promote This Event"
                Case SocialMediaPostingTypeEnum.OrganizationalEventPost
                    str_Title = "Don't Promote This Event"
            End Select

            Return str_Title
        End Get
    End Property

    Public Property PostToTwitterText() As String
        Get
            Return mstr_PostToTwitterText
        End Get
        Set(value As String)
            mstr_PostToTwitterText = value

            ' Notifies with the property's own name so that bound labels refresh after a
            ' replacement text is set.
            OnPropertyChanged("PostToTwitterText")
        End Set
    End Property

    Public Property PostToFacebookText() As String
        Get
            Return mstr_PostToFacebookText
        End Get
        Set(value As String)
            mstr_PostToFacebookText = value

            OnPropertyChanged("PostToFacebookText")
        End Set
    End Property

    Public Property PromptingIsRequiredForFacebook() As Boolean
        Get
            Return mbol_PromptingIsRequiredForFacebook
        End Get
        Set(value As Boolean)
            mbol_PromptingIsRequiredForFacebook = value

            OnPropertyChanged("PromptingIsRequiredForFacebook")
        End Set
    End Property

    Public Property PromptingIsRequiredForTwitter() As Boolean
        Get
            Return mbol_PromptingIsRequiredForTwitter
        End Get
        Set(value As Boolean)
            mbol_PromptingIsRequiredForTwitter = value

            OnPropertyChanged("PromptingIsRequiredForTwitter")
        End Set
    End Property

    Public Property TwitterPreviewOfPostText() As String
        Get
            Return mstr_TwitterPreviewOfPostText
        End Get
        Set(value As String)
            mstr_TwitterPreviewOfPostText = value

            OnPropertyChanged("TwitterPreviewOfPostText")
        End Set
    End Property

    Public Property FacebookPreviewOfPostText() As String
        Get
            Return mstr_FacebookPreviewOfPostText
        End Get
        Set(value As String)
            mstr_FacebookPreviewOfPostText = value

            OnPropertyChanged("FacebookPreviewOfPostText")
        End Set
    End Property

    ''' <summary>
    ''' Not cached. Each read calls the integration manager again with the current posting type and
    ''' ID. For example, with CommunityEventPost and EventID 7 it returns
    ''' PostCommunityEventToTwitterPreview(7), and ArticleID and ProfileID are ignored.
    ''' </summary>
    Public ReadOnly Property TwitterPreviewOfPost() As String
        Get
            Dim str_Msg As String = ""

            Select Case SocialMediaPostingType
                Case SocialMediaPostingTypeEnum.NewsArticlePost
                    str_Msg = mobj_SocialMediaIntegrationManager.PostNewsArticleToTwitterPreview(ArticleID)
                Case SocialMediaPostingTypeEnum.NewMemberPost
                    str_Msg = mobj_SocialMediaIntegrationManager.PostNewMemberToTwitterPreview(ProfileID)
                Case SocialMediaPostingTypeEnum.CommunityEventPost
                    str_Msg = mobj_SocialMediaIntegrationManager.PostCommunityEventToTwitterPreview(EventID)
                Case SocialMediaPostingTypeEnum.OrganizationalEventPost
                    str_Msg = mobj_SocialMediaIntegrationManager.PostOrganizationalEventToTwitterPreview(EventID)
            End Select

            Return str_Msg
        End Get
    End Property

    ''' <summary>
    ''' Uses the same type-to-ID routing as TwitterPreviewOfPost, but calls the Facebook preview
    ''' methods. Each network is therefore asked for its own preview text.
    ''' </summary>
    Public ReadOnly Property FacebookPreviewOfPost() As String
        Get
            Dim str_Msg As String = ""

            Select Case SocialMediaPostingType
                Case SocialMediaPostingTypeEnum.NewsArticlePost
                    str_Msg = mobj_SocialMediaIntegrationManager.PostNewsArticleToFacebookPreview(ArticleID)
                Case SocialMediaPostingTypeEnum.NewMemberPost
                    str_Msg = mobj_SocialMediaIntegrationManager.PostNewMemberToFacebookPreview(ProfileID)
                Case SocialMediaPostingTypeEnum.CommunityEventPost
                    str_Msg = mobj_SocialMediaIntegrationManager.PostCommunityEventToFacebookPreview(EventID)
                Case SocialMediaPostingTypeEnum.OrganizationalEventPost
                    str_Msg = mobj_SocialMediaIntegrationManager.PostOrganizationalEventToFacebookPreview(EventID)
            End Select

            Return str_Msg
        End Get
    End Property

    ''' <summary>
    ''' Set by the constructor before any other state. Its setter announces only its own name, and
    ''' the dependent texts are recomputed whenever they are next read.
    ''' </summary>
    Public Property SocialMediaPostingType() As SocialMediaPostingTypeEnum
        Get
            Return mobj_SocialMediaPostingType
        End Get
        Set(value As SocialMediaPostingTypeEnum)
            mobj_SocialMediaPostingType = value

            OnPropertyChanged("SocialMediaPostingType")
        End Set
    End Property
    ''' <summary>
    ''' Backing field declared after its property. The NewsArticlePost default is overwritten on the
    ''' first line of the constructor, before any getter can read it.
    ''' </summary>
    Private mobj_SocialMediaPostingType As SocialMediaPostingTypeEnum = SocialMediaPostingTypeEnum.NewsArticlePost

    Public Property PostToTwitter() As Boolean
        Get
            Return mbol_PostToTwitter
        End Get
        Set(value As Boolean)
            mbol_PostToTwitter = value

            OnPropertyChanged("PostToTwitter")
        End Set
    End Property

    Public Property PostToFacebook() As Boolean
        Get
            Return mbol_PostToFacebook
        End Get
        Set(value As Boolean)
            mbol_PostToFacebook = value

            OnPropertyChanged("PostToFacebook")
        End Set
    End Property

    Public Property ArticleID() As Integer
        Get
            Return mint_ArticleID
        End Get
        Set(value As Integer)
            mint_ArticleID = value

            OnPropertyChanged("ArticleID")
            ' Both previews are derived from this ID, so they are announced too. A view bound to
            ' them re-reads them, which calls the integration manager again with the new ID.
            OnPropertyChanged("TwitterPreviewOfPost")
            OnPropertyChanged("FacebookPreviewOfPost")
        End Set
    End Property
    ''' <summary>
    ''' Stays 0 until the caller sets it. Only the NewsArticlePost branches read it.
    ''' </summary>
    Private mint_ArticleID As Integer = 0

    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(value As Integer)
            mint_ProfileID = value

            OnPropertyChanged("ProfileID")
            OnPropertyChanged("TwitterPreviewOfPost")
            OnPropertyChanged("FacebookPreviewOfPost")
        End Set
    End Property
    ''' <summary>
    ''' Read only by the NewMemberPost branches.
    ''' </summary>
    Private mint_ProfileID As Integer = 0

    Public Property EventID() As Integer
        Get
            Return mint_EventID
        End Get
        Set(value As Integer)
            mint_EventID = value

            OnPropertyChanged("EventID")
            OnPropertyChanged("TwitterPreviewOfPost")
            OnPropertyChanged("FacebookPreviewOfPost")
        End Set
    End Property
    ''' <summary>
    ''' Shared by both event posting types.
    ''' </summary>
    Private mint_EventID As Integer = 0

    ''' <summary>
    ''' Initializes a new instance of the WC_SocialMediaPostingDialogViewModel class.
    ''' </summary>
    Public Sub New(SocialMediaPostingType As SocialMediaPostingTypeEnum)
        ' Assigned first because the Select below reads the property rather than the parameter.
        Me.SocialMediaPostingType = SocialMediaPostingType

        ' The prompting flags come from settings that do not vary with the posting type.
        PromptingIsRequiredForTwitter = mobj_SocialMediaSettingsManager.PromptingIsRequiredForTwitter
        PromptingIsRequiredForFacebook = mobj_SocialMediaSettingsManager.PromptingIsRequiredForFacebook

        ' Sets the starting post flags for each type. Community and organizational events read the
        ' same event settings, so they start identically. For example, a NewMemberPost dialog
        ' starts with PostToTwitter equal to PostingIsRequireForNewMembersForTwitter.
        Select Case Me.SocialMediaPostingType
            Case SocialMediaPostingTypeEnum.NewsArticlePost
                PostToTwitter = mobj_SocialMediaSettingsManager.PostingIsRequireForNewsArticlesForTwitter
                PostToFacebook = mobj_SocialMediaSettingsManager.PostingIsRequireForNewsArticlesForFacebook
            Case SocialMediaPostingTypeEnum.NewMemberPost
                PostToTwitter = mobj_SocialMediaSettingsManager.PostingIsRequireForNewMembersForTwitter
                PostToFacebook = mobj_SocialMediaSettingsManager.PostingIsRequireForNewMembersForFacebook
            Case SocialMediaPostingTypeEnum.CommunityEventPost
                PostToTwitter = mobj_SocialMediaSettingsManager.PostingIsRequireForEventsForTwitter
                PostToFacebook = mobj_SocialMediaSettingsManager.PostingIsRequireForEventsForFacebook
            Case SocialMediaPostingTypeEnum.OrganizationalEventPost
                PostToTwitter = mobj_SocialMediaSettingsManager.PostingIsRequireForEventsForTwitter
                PostToFacebook = mobj_SocialMediaSettingsManager.PostingIsRequireForEventsForFacebook
        End Select


    End Sub

    ''' <summary>
    ''' Disposes the ViewModel.
    ''' </summary>
    Protected Overrides Sub OnDispose()
    End Sub

    ' PostCommand
    Public ReadOnly Property PostCommand() As WC_RelayCommand
        Get
            ' Created on first read and then reused, so every binding receives the same command
            ' object. The can-execute function returns True, and the command parameter is ignored.
            If mobj_PostCommand Is Nothing Then
                mobj_PostCommand = New WC_RelayCommand(Sub(param) PostCommandMethod(), Function(param) True)
            End If

            Return mobj_PostCommand
        End Get
    End Property
    Public Sub PostCommandMethod()
        ' The Twitter and Facebook checks are independent, so both, one or neither network may be
        ' posted to. With both flags False, no integration call is made.
        If PostToTwitter = True Then
            Select Case SocialMediaPostingType
                Case SocialMediaPostingTypeEnum.NewsArticlePost
                    ' The ID passed matches the one used by TwitterPreviewOfPost for this type, so
                    ' the post concerns the same item that was previewed.
                    mobj_SocialMediaIntegrationManager.PostNewsArticleToTwitter(ArticleID)
                Case SocialMediaPostingTypeEnum.NewMemberPost
                    mobj_SocialMediaIntegrationManager.PostNewMemberToTwitter(ProfileID)
                Case SocialMediaPostingTypeEnum.CommunityEventPost
                    mobj_SocialMediaIntegrationManager.PostCommunityEventToTwitter(EventID)
                Case SocialMediaPostingTypeEnum.OrganizationalEventPost
                    mobj_SocialMediaIntegrationManager.PostOrganizationalEventToTwitter(EventID)

            End Select
        End If

        ' Runs after the Twitter branch, using the same type-to-ID routing as
        ' FacebookPreviewOfPost.
        If PostToFacebook = True Then
            Select Case SocialMediaPostingType
                Case SocialMediaPostingTypeEnum.NewsArticlePost
                    mobj_SocialMediaIntegrationManager.PostNewsArticleToFacebook(ArticleID)
                Case SocialMediaPostingTypeEnum.NewMemberPost
                    mobj_SocialMediaIntegrationManager.PostNewMemberToFacebook(ProfileID)
                Case SocialMediaPostingTypeEnum.CommunityEventPost
                    ' Community and organizational events both pass EventID and differ only in
                    ' which integration method receives it.
                    mobj_SocialMediaIntegrationManager.PostCommunityEventToFacebook(EventID)
                Case SocialMediaPostingTypeEnum.OrganizationalEventPost
                    mobj_SocialMediaIntegrationManager.PostOrganizationalEventToFacebook(EventID)

            End Select
        End If
    End Sub

    ' DontPostCommand
    Public ReadOnly Property DontPostCommand() As WC_RelayCommand
        Get
            ' Follows the same pattern as PostCommand: built once on first read and always
            ' executable, and it invokes DontPostCommandMethod.
            If mobj_DontPostCommand Is Nothing Then
                mobj_DontPostCommand = New WC_RelayCommand(Sub(param) DontPostCommandMethod(), Function(param) True)
            End If

            Return mobj_DontPostCommand
        End Get
    End Property
    Public Sub DontPostCommandMethod()

    End Sub
End Class
