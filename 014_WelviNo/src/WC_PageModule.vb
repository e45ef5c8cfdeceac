''' <summary>
''' Describes one module placed on a page: which kind of module it is, which region it goes in, the
''' path of its user control and whether it is active. Setters notify through the inherited
''' OnPropertyChanged by property name. The exception is DisplayName, which raises nothing and
''' derives a fallback from the module type.
''' </summary>
Public Class WC_PageModule
    Inherits WC_DataStructureBase

    Private mint_PageModuleID As Integer = 0
    Private mobj_PageModuleType As WC_PageModuleType = 0
    ''' <summary>
    ''' Both region fields are declared as String and initialised from 0, so they start as the text
    ''' "0". The properties convert between that text and Integer or the region enum on each read
    ''' and write.
    ''' </summary>
    Private mint_PageRegionID As String = 0
    Private mobj_PageRegionName As String = 0
    Private mstr_DisplayName As String = ""
    Private mstr_UserControlRootRelativePath As String = ""
    Private mbol_Active As Boolean = True

    Public Property PageModuleID As Integer
        Get
            Return mint_PageModuleID
        End Get
        Set(value As Integer)
            mint_PageModuleID = value
            OnPropertyChanged("PageModuleID")
        End Set
    End Property
    Public Property PageModuleType As WC_PageModuleType
        Get
            Return mobj_PageModuleType
        End Get
        Set(value As WC_PageModuleType)
            mobj_PageModuleType = value
            OnPropertyChanged("PageModuleType")
        End Set
    End Property
    Public Property PageRegionID As Integer
        Get
            Return mint_PageRegionID
        End Get
        Set(value As Integer)
            mint_PageRegionID = value
            OnPropertyChanged("PageRegionID")
        End Set
    End Property
    ''' <summary>
    ''' Reading converts the stored text back to the enum, so a field holding "5" returns
    ''' phContent1.
    ''' </summary>
    Public Property PageRegionName As WC_PageRegion.WC_PageRegionName
        Get
            Return mobj_PageRegionName
        End Get
        Set(value As WC_PageRegion.WC_PageRegionName)
            mobj_PageRegionName = value
            OnPropertyChanged("PageRegionName")
        End Set
    End Property
    Public Property DisplayName As String
        Get
            ' When the stored name is empty or only spaces, the getter writes the module type's
            ' name into the field and returns it: a module of type EventList with no name reads as
            ' "EventList". Because the name is stored on first read, a later change of
            ' PageModuleType does not change the display name.
            If mstr_DisplayName.Trim = "" Then
                mstr_DisplayName = PageModuleType.ToString
            End If
            Return mstr_DisplayName
        End Get
        Set(value As String)
            mstr_DisplayName = value
        End Set
    End Property
    Public Property UserControlRootRelativePath As String
        Get
            Return mstr_UserControlRootRelativePath
        End Get
        Set(value As String)
            mstr_UserControlRootRelativePath = value
            OnPropertyChanged("UserControlRootRelativePath")
        End Set
    End Property
    ''' <summary>
    ''' A module starts active; the flag is only stored here, and nothing in this class skips
    ''' inactive modules.
    ''' </summary>
    Public Property Active As Boolean
        Get
            Return mbol_Active
        End Get
        Set(value As Boolean)
            mbol_Active = value
            OnPropertyChanged("Active")
        End Set
    End Property
    Public Enum WC_PageModuleType
        None = 0

        Banner_Leaderboard = 1
        Banner_Full = 2
        Banner_Square1 = 3
        Banner_Square2 = 4
        Banner_Square3 = 5
        Banner_Generic = 6

        HorizontalNavigation = 7
        VerticalNavigation = 8

        WebContent = 9
        WebContent_Structured = 10

        EventList = 11
        EventResults = 12
        EventCalendar = 13
        EventDetail = 14
        EventRegistration = 15
        EventRegistrationSummary = 16

        NewsList = 17

        DirectorySearch = 18
        DirectorySearchAdvanced = 19
        DirectoryCategoryList = 20
        DirectoryResultList = 21
        DirectoryEmailForm = 22
        DirectoryListingDetail = 23
        DirectoryListingMap = 24
        DirectoryListingDirections = 25

        AssociationInfoFooter = 26

        SiteMap = 27

        SocialNetworksUpdate = 28

        Portal = 29
        PortalEventRegistrations = 30
        PortalLogin = 31

        PayPalExpressReturn = 32

        ' Modules that a theme region places and that have no default region (021
        ' WC_PageRegionManager.GetDefaultPageRegionForModuleType).
        General = 33
        DetailedMenu = 34
        ProductInfo = 35
        NewsletterRegistration = 36
        GoogleMapsLocator = 37
    End Enum
End Class
