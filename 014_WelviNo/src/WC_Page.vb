''' <summary>
''' Describes one page to be built: its page type, the master page path, the setting batch names,
''' the menu, and the lists of modules and configuration settings. Unlike the data structures beside
''' it, it does not inherit WC_DataStructureBase, and its setters raise no change notification. Each
''' list starts empty rather than Nothing. Each list property hands out the live list, so adding to
''' the returned list changes the page itself.
''' </summary>
Public Class WC_Page
    Private mobj_DataContext As Object = Nothing
    ''' <summary>
    ''' Computed from the runtime type when the instance is created, so a subclass gets its own
    ''' name: an instance of a type whose full name is Site.HomePage yields
    ''' Site.HomePage_DataContext.
    ''' </summary>
    Private mstr_ViewStateDataContextObjectName As String = Me.GetType.ToString & "_DataContext"
    Private mstr_MasterPagePath As String = ""
    Private mstr_SettingBatch As String = ""
    Private mstr_SettingSubBatch As String = ""
    ''' <summary>
    ''' A new page has type None (0) until a caller assigns one.
    ''' </summary>
    Private mobj_PageType As WC_PageType = WC_PageType.None
    Private mlst_PageModules As New List(Of WC_PageModule)
    ''' <summary>
    ''' WebMenuID and WebMenuItems are independent; setting the ID does not load or filter the
    ''' items.
    ''' </summary>
    Private mint_WebMenuID As Integer = 0
    Private mlst_WebMenuItems As New List(Of WC_WebMenu)
    Private mlst_ConfigSettings As New List(Of WC_ConfigSetting)
    Public Enum WC_PageType
        None = 0
        DirectorySearch = 1
        DirectorySearchAdvanced = 2
        DirectoryCategoryList = 3
        DirectoryResults = 4
        DirectoryListingDetails = 5
        DirectoryEmailForm = 6
        DirectoryMap = 7
        DirectoryDirections = 8
        WebContent = 9
        EventStart = 10
        EventCalendar = 11
        EventResults = 12
        EventDetail = 13
        EventRegistration = 14
        EventRegistrationSummary = 15
        SocialNetworksUpdate = 16
        Portal = 17
        PortalEventRegistrations = 18
        PortalLogin = 19
        PayPalExpressReturn = 20
        ' Page types 021's WC_PageManager and WC_PageModuleManager name besides the above.
        Home = 21
        Form = 22
        Reviews = 23
        PageSearchEvent = 24
        PageSearchResultAdvanced = 25
    End Enum
    Public Property PageType As WC_PageType
        Get
            Return mobj_PageType
        End Get
        Set(ByVal value As WC_PageType)
            mobj_PageType = value
        End Set
    End Property
    ''' <summary>
    ''' The setter replaces the list reference outright. After Nothing is assigned, the page has no
    ''' list, so later reads must check for Nothing.
    ''' </summary>
    Public Property PageModules As List(Of WC_PageModule)
        Get
            Return mlst_PageModules
        End Get
        Set(ByVal value As List(Of WC_PageModule))
            mlst_PageModules = value
        End Set
    End Property
    Public Property WebMenuID As Integer
        Get
            Return mint_WebMenuID
        End Get
        Set(ByVal value As Integer)
            mint_WebMenuID = value
        End Set
    End Property
    Public Property WebMenuItems As List(Of WC_WebMenu)
        Get
            Return mlst_WebMenuItems
        End Get
        Set(ByVal value As List(Of WC_WebMenu))
            mlst_WebMenuItems = value
        End Set
    End Property
    Public Property MasterPagePath As String
        Get
            Return mstr_MasterPagePath
        End Get
        Set(ByVal value As String)
            mstr_MasterPagePath = value
        End Set
    End Property
    Public Property SettingBatch As String
        Get
            Return mstr_SettingBatch
        End Get
        Set(ByVal value As String)
            mstr_SettingBatch = value
        End Set
    End Property
    Public Property SettingSubBatch As String
        Get
            Return mstr_SettingSubBatch
        End Get
        Set(ByVal value As String)
            mstr_SettingSubBatch = value
        End Set
    End Property

    Public Property ConfigSettings As List(Of WC_ConfigSetting)
        Get
            Return mlst_ConfigSettings
        End Get
        Set(ByVal value As List(Of WC_ConfigSetting))
            mlst_ConfigSettings = value
        End Set
    End Property
End Class
