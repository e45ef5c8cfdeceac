''' <summary>
''' Describes one region of a page by type, ID, display name and placeholder name. The two enums
''' share the numbers 0 to 13 name for name, so Header1 and phHeader1 are both 1 and a cast between
''' them keeps the match. The names numbered 14 to 27 have no type counterpart.
''' </summary>
Public Class WC_PageRegion
    Inherits WC_DataStructureBase

    ''' <summary>
    ''' A new region has type None, name None and ID 0, so an unassigned region reads as the first
    ''' member of each enum.
    ''' </summary>
    Private mobj_PageRegionType As WC_PageRegionType = WC_PageRegionType.None
    Private mint_PageRegionID As Integer = 0
    Private mstr_PageRegionDisplayName As String = ""
    Private mobj_PageRegionName As WC_PageRegionName = WC_PageRegionName.None
    Public Enum WC_PageRegionType
        None = 0
        Header1 = 1
        Header2 = 2
        Header3 = 3
        Header4 = 4
        Content1 = 5
        SubContent1 = 6
        SubContent2 = 7
        SubContent3 = 8
        SubContent4 = 9
        Footer1 = 10
        Footer2 = 11
        Footer3 = 12
        Footer4 = 13
    End Enum
    Public Enum WC_PageRegionName
        None = 0
        phHeader1 = 1
        phHeader2 = 2
        phHeader3 = 3
        phHeader4 = 4
        phContent1 = 5
        phSubContent1 = 6
        phSubContent2 = 7
        phSubContent3 = 8
        phSubContent4 = 9
        phFooter1 = 10
        phFooter2 = 11
        phFooter3 = 12
        phFooter4 = 13
        ' The regions of a website theme, one per WebsiteThemeSettings.ThemeRegion*ModuleName
        ' setting, top to bottom (021 WC_PageManager.GetModulesForthisPage).
        HeaderLarge = 14
        HeaderSmall = 15
        PreMainContent = 16
        PreContent = 17
        Content = 18
        PostContent = 19
        PostMainContent = 20
        PreLeftSideBar = 21
        LeftSideBar = 22
        PostLeftSideBar = 23
        PreRightSideBar = 24
        RightSideBar = 25
        PostRightSideBar = 26
        Footer = 27
    End Enum
    Public Property PageRegionType As WC_PageRegionType
        Get
            Return mobj_PageRegionType
        End Get
        Set(ByVal value As WC_PageRegionType)
            mobj_PageRegionType = value
            OnPropertyChanged("PageRegionType")
        End Set
    End Property
    ''' <summary>
    ''' Each setter stores the value and then calls OnPropertyChanged with the property's name as
    ''' text.
    ''' </summary>
    Public Property PageRegionID As Integer
        Get
            Return mint_PageRegionID
        End Get
        Set(ByVal value As Integer)
            mint_PageRegionID = value
            OnPropertyChanged("PageRegionID")
        End Set
    End Property
    ''' <summary>
    ''' The display name is independent of PageRegionName and is not derived from it.
    ''' </summary>
    Public Property PageRegionDisplayName As String
        Get
            Return mstr_PageRegionDisplayName
        End Get
        Set(ByVal value As String)
            mstr_PageRegionDisplayName = value
            OnPropertyChanged("PageRegionDisplayName")
        End Set
    End Property
    ''' <summary>
    ''' Exposed as String over an enum field: assigning "5" stores phContent1, and reading
    ''' phContent1 returns the text "5", not the member name.
    ''' </summary>
    Public Property PageRegionName As String
        Get
            Return mobj_PageRegionName
        End Get
        Set(ByVal value As String)
            mobj_PageRegionName = value
            OnPropertyChanged("PageRegionName")
        End Set
    End Property
End Class
