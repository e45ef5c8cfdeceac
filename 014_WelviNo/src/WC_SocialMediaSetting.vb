''' <summary>
''' Represents one named setting with a value whose expected type follows from its name. SettingName
''' selects an enum member, SettingType maps that member to Integer, Boolean or String, and
''' SettingValue fills itself with that type's default on first read when nothing was assigned.
''' Change notices go through the base class's string overload of OnPropertyChanged.
''' </summary>
Public Class WC_SocialMediaSetting
    Inherits WC_DataStructureBase

    Sub New()

    End Sub

    ''' <summary>
    ''' Only NotSet has an explicit value and the rest number on from it, so inserting or reordering
    ''' members shifts the integers of every later member.
    ''' </summary>
    Public Enum SettingNameEnum As Integer
        NotSet = 0
        FacebookUsername
        FacebookToken
        FacebookTokenSecret
        TwitterUsername
        TwitterToken
        TwitterTokenSecret
        FacebookPublishNewMembers
        FacebookPublishUpcomingEvents
        FacebookPublishNews
        FacebookPublishEventsXDaysBeforeEventStarts
        TwitterPublishNewMembers
        TwitterPublishUpcomingEvents
        TwitterPublishNews
        TwitterPublishEventsXDaysBeforeEventStarts
        FacebookAdminEmail
        TwitterAdminEmail
        FacebookPromptUserToPost
        TwitterPropmtUserToPost
        FacebookPageID
        FacebookPageName
        FacebookPageAuthenticationToken
        FacebookUserID
        TimeOfDayForOfflineToPostings
    End Enum

    Private mint_ID As Integer = 0
    Public Property ID As Integer
        Get
            Return Me.mint_ID
        End Get
        Set(value As Integer)
            Me.mint_ID = value
            OnPropertyChanged("ID")
        End Set
    End Property

    Private mobj_SettingName As SettingNameEnum = SettingNameEnum.NotSet
    Public Property SettingName As SettingNameEnum
        Get
            Return Me.mobj_SettingName
        End Get
        Set(value As SettingNameEnum)
            Me.mobj_SettingName = value
            OnPropertyChanged("SettingName")
            ' SettingDisplayName is computed from the name, so its change is raised here as well.
            OnPropertyChanged("SettingDisplayName")
        End Set
    End Property

    Public ReadOnly Property SettingName_String As String
        Get
            Return Me.mobj_SettingName.ToString
        End Get
    End Property

    Public ReadOnly Property SettingDisplayName As String
        Get
            Return Me.mobj_SettingName.ToString
        End Get
    End Property

    Private mobj_SettingValue As Object = Nothing
    Public Property SettingValue As Object
        Get
            ' Assigns through the property rather than the field, so the first read of an unset
            ' value also raises PropertyChanged for SettingValue. A later change of SettingName
            ' does not retype a value already filled.
            If Me.mobj_SettingValue Is Nothing Then
                Me.SettingValue = WC_DataStructureBase.GetObjectDefaultValue(Me.SettingType)
            End If
            Return Me.mobj_SettingValue
        End Get
        Set(value As Object)
            Me.mobj_SettingValue = value
            OnPropertyChanged("SettingValue")
        End Set
    End Property

    Public ReadOnly Property SettingType As Type
        Get
            ' The two XDays members map to Integer and the eight publish or prompt flags map to
            ' Boolean; NotSet and every other member fall through to String.
            Select Case Me.SettingName
                Case SettingNameEnum.FacebookPublishEventsXDaysBeforeEventStarts,
                     SettingNameEnum.TwitterPublishEventsXDaysBeforeEventStarts
                    Return GetType(Integer)
                Case SettingNameEnum.FacebookPublishNewMembers,
                     SettingNameEnum.FacebookPublishUpcomingEvents,
                     SettingNameEnum.FacebookPublishNews,
                     SettingNameEnum.TwitterPublishNewMembers,
                     SettingNameEnum.TwitterPublishUpcomingEvents,
                     SettingNameEnum.TwitterPublishNews,
                     SettingNameEnum.FacebookPromptUserToPost,
                     SettingNameEnum.TwitterPropmtUserToPost
                    Return GetType(Boolean)
                Case Else
                    Return GetType(String)
            End Select
        End Get
    End Property

End Class
