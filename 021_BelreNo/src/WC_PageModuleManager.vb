' Describes which page modules (user controls) exist, where each one's .ascx file lives, which
' numeric ID it carries in the database, and which module a given page type uses by default. The
' catalogue is rebuilt on every call by walking each value of WC_PageModule.WC_PageModuleType and
' filling in type, control path and ID through GetPageModuleRootRelativePath and GetPageModuleID.
' GetPageModules keeps only entries with a positive ID, and GetPageModule looks a module up by ID
' in that catalogue. GetPageModulesFromDatabase uses that lookup to turn the rows stored for a web
' menu item into full module objects. Region names come from WC_PageRegionManager, either from the
' region stored per row or as the default region for a page type.
Imports WelviNo

Public Class WC_PageModuleManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' Supplies the two root-relative controls folder prefixes that GetPageModuleRootRelativePath
    ''' prepends to each control path; one instance is created per manager and shared by every path
    ''' lookup.
    ''' </summary>
    Private mobj_URLManager As New WC_SystemURLManager


    ''' <summary>
    ''' Gets the page modules that have been inserted in the database for a specific web menu item.
    ''' This method is used in Website Admin to define page region and module for a specific page
    ''' </summary>
    ''' <param name="WebMenuID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetPageModulesFromDatabase(WebMenuID As Integer, Optional ByVal GetInactivePageModules As Boolean = False) As List(Of WC_PageModule)

        ' Used only in the second phase below, to turn each stored PageRegionID into a region
        ' name.
        Dim RegionManager As New WC_PageRegionManager

        'get page module available in DB
        Dim dbPageModules As New List(Of WC_PageModule)


        ' A WebMenuID of zero or less skips the database entirely, so dbPageModules stays empty
        ' and an empty list is returned.
        If WebMenuID > 0 Then

            Dim da = Me.InitializeDataAccessLayer()

            Try

                'get page modules for specific WebMenu
                Dim sSQL As String = "Select * from PageModule Where WebMenuID = " & WebMenuID.ToString
                da.OpenDataReader(sSQL, CommandType.Text, Nothing)

                ' Each row read becomes its own WC_PageModule carrying only the PageRegionID,
                ' PageModuleID and Active values the row holds.
                Do Until Not da.DataReader.Read
                    Dim pageModule As New WC_PageModule
                    MapDataReaderToObject(da.DataReader, pageModule)

                    ' Runs on every mapped row, inactive ones included, before the Active filter
                    ' decides whether the row is kept.
                    pageModule.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                    ' With the default GetInactivePageModules = False, rows whose Active value is
                    ' False are dropped; passing True keeps every row of the menu item.
                    If GetInactivePageModules Then
                        dbPageModules.Add(pageModule)
                    Else
                        If pageModule.Active Then
                            dbPageModules.Add(pageModule)
                        Else
                            Continue Do
                        End If

                    End If

                    Continue Do
                Loop


                ' The reader is closed inside the Try, while Dispose sits in Finally so the data
                ' access layer is released even when reading throws.
                da.DataReader.Close()
                da.CloseDataReader()
            Catch ex As Exception
                Throw ex
            Finally
                da.Dispose()
            End Try

        End If


        'if page modules were found, complete this object information based on database value
        Dim pageModules As New List(Of WC_PageModule)
        ' Second phase: each stored row only knows its IDs, so the full module (type and control
        ' path) is rebuilt from the catalogue and the row's own values are laid over it.
        For Each Item As WC_PageModule In dbPageModules
            Dim pageModule As New WC_PageModule
            ' GetPageModule rebuilds the whole catalogue on each call, so this costs one full walk
            ' of the module type enum per stored row.
            pageModule = GetPageModule(Item.PageModuleID)
            ' The region name is resolved from the stored region ID, unlike the default-region
            ' methods, which derive it from the page type.
            pageModule.PageRegionName = RegionManager.GetPageRegionName(Item.PageRegionID)
            pageModule.PageRegionID = Item.PageRegionID
            pageModule.PageModuleID = Item.PageModuleID
            ' Active comes from the row, so when inactive rows were requested they come back with
            ' Active = False.
            pageModule.Active = Item.Active
            pageModules.Add(pageModule)
        Next


        Return pageModules
    End Function

    ''' <summary>
    ''' Copies only the columns the reader actually contains; a missing column leaves that property
    ''' at its current value, so the method works for SELECT * and for narrower queries alike.
    ''' </summary>
    Public Sub MapDataReaderToObject(DataReader As SqlClient.SqlDataReader, obj As WC_PageModule)
        If WC_Data.DataReaderHasColumn("PageRegionID", DataReader) = True Then obj.PageRegionID = WC_Data.GetDataReaderItemValue("PageRegionID", DataReader)
        If WC_Data.DataReaderHasColumn("PageModuleID", DataReader) = True Then obj.PageModuleID = WC_Data.GetDataReaderItemValue("PageModuleID", DataReader)
        If WC_Data.DataReaderHasColumn("Active", DataReader) = True Then obj.Active = WC_Data.GetDataReaderItemValue("Active", DataReader)
    End Sub

    ''' <summary>
    ''' Gets a list of page modules available.
    ''' The header module is always included.
    ''' This method does not take into account the actual Page Type (ie SearchResults, Form, HTML, etc...)
    ''' If you want to get page modules based on page type, get the Page having the PageType and then call the method GetPageModulesWithDefaultRegions
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function GetPageModules() As List(Of WC_PageModule)

        'Creates a list of all possible Page Modules by leveraging the WC_PageModuleType

        Dim ReturnValue As New List(Of WC_PageModule)
        ' Every enum value is visited in turn; each produces a fresh object, so callers may change
        ' the returned items without touching any shared state.
        For Each value As Integer In [Enum].GetValues(GetType(WC_PageModule.WC_PageModuleType))
            Dim PageModuleType As WC_PageModule.WC_PageModuleType = value
            Dim PageModule As New WC_PageModule

            PageModule.PageModuleType = PageModuleType
            PageModule.UserControlRootRelativePath = GetPageModuleRootRelativePath(PageModuleType)
            PageModule.PageModuleID = GetPageModuleID(PageModuleType)
            ' The ID filter is what removes None and any type GetPageModuleID does not list, since
            ' both map to 0. For example Banner_Full gets ID 2 and the path ending in
            ' /v12/banner/Full.ascx, so it is kept.
            If PageModule.PageModuleID > 0 Then ReturnValue.Add(PageModule)
        Next


        Return ReturnValue
    End Function

    ''' <summary>
    ''' Get the list of page module available for a Page of a specific Page Type
    ''' For instance, if the page is a Search page, then only page modules associated with the page typle WC_PageType.PageSearch will be returned
    ''' </summary>
    ''' <param name="PageType"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function GetPageModuleForPageType(PageType As WC_Page.WC_PageType) As List(Of WC_PageModule)
        Dim ReturnValue As New List(Of WC_PageModule)

        Dim ActualPageModuleType As WC_PageModule.WC_PageModuleType
        ' Every page type resolves to some module type, because unlisted page types fall back to
        ' SiteMap.
        ActualPageModuleType = GetDefaultModuleTypeForPageType(PageType)


        ' Builds the same entries as GetPageModules but keeps only those whose type equals the
        ' default type, without the positive-ID filter. For PageType EventDetail the default is
        ' EventDetail, so the result holds the module with ID 19 and the path ending in
        ' /v12/event/Detail.ascx.
        For Each value As Integer In [Enum].GetValues(GetType(WC_PageModule.WC_PageModuleType))
            Dim PageModuleType As WC_PageModule.WC_PageModuleType = value
            Dim PageModule As New WC_PageModule

            PageModule.PageModuleType = PageModuleType
            PageModule.UserControlRootRelativePath = GetPageModuleRootRelativePath(PageModuleType)
            PageModule.PageModuleID = GetPageModuleID(PageModuleType)

            'Only add the actual Page module associated with the Page Type
            If PageModule.PageModuleType = ActualPageModuleType Then ReturnValue.Add(PageModule)
        Next

        Return ReturnValue
    End Function

    ''' <summary>
    ''' Gets a list of all page modules available for a specific Page Type
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function GetPageModulesWithDefaultRegions(ByVal PageType As WC_Page.WC_PageType) As List(Of WC_PageModule)

        Dim RegionManager As New WC_PageRegionManager
        Dim pageModules As List(Of WC_PageModule)
        ' The module list does not depend on PageType; only the region name assigned below does.
        pageModules = GetPageModules()
        For Each Item As WC_PageModule In pageModules
            ' Overwrites PageRegionName on the freshly built items, giving each one the default
            ' region this page type uses for its module type.
            Item.PageRegionName = RegionManager.GetDefaultPageRegionForModuleType(PageType, Item.PageModuleType)
        Next


        Return pageModules

    End Function

    ''' <summary>
    ''' Gets a list of PageModules available for a specific PageORD with default PageRegion defined.
    ''' Page modules available are defined based on the actual Page Modules inserted in the database for this specific PageORD.
    ''' </summary>
    ''' <param name="PageType"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function GetPageModuleWithDefaultRegionForPageType(ByVal PageType As WC_Page.WC_PageType) As List(Of WC_PageModule)

        Dim RegionManager As New WC_PageRegionManager
        Dim pageModules As List(Of WC_PageModule)
        ' Starts from the module(s) that match the page type's default module type rather than
        ' from the whole catalogue.
        pageModules = GetPageModuleForPageType(PageType)
        For Each Item As WC_PageModule In pageModules
            Item.PageRegionName = RegionManager.GetDefaultPageRegionForModuleType(PageType, Item.PageModuleType)
        Next


        Return pageModules

    End Function

    ''' <summary>
    ''' Get the default page module type for a specific Page Type
    ''' </summary>
    ''' <param name="PageType"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function GetDefaultModuleTypeForPageType(PageType As WC_Page.WC_PageType) As WC_PageModule.WC_PageModuleType

        Dim PageModuleType As WC_PageModule.WC_PageModuleType
        ' Maps each page type to the one module type its content uses; Form pages, for instance,
        ' map to WebContent, which GetPageModuleID turns into 14.
        Select Case PageType

            Case WC_Page.WC_PageType.Home
                PageModuleType = WC_PageModule.WC_PageModuleType.SiteMap
            Case WC_Page.WC_PageType.DirectoryCategoryList
                PageModuleType = WC_PageModule.WC_PageModuleType.DirectoryCategoryList
            Case WC_Page.WC_PageType.DirectoryDirections
                PageModuleType = WC_PageModule.WC_PageModuleType.DirectoryListingDirections
            Case WC_Page.WC_PageType.DirectoryListingDetails
                PageModuleType = WC_PageModule.WC_PageModuleType.DirectoryListingDetail
            Case WC_Page.WC_PageType.DirectoryMap
                PageModuleType = WC_PageModule.WC_PageModuleType.DirectoryListingMap
            Case WC_Page.WC_PageType.DirectoryResults
                PageModuleType = WC_PageModule.WC_PageModuleType.DirectoryResultList
            Case WC_Page.WC_PageType.DirectoryEmailForm
                PageModuleType = WC_PageModule.WC_PageModuleType.DirectoryEmailForm
            Case WC_Page.WC_PageType.DirectorySearch
                PageModuleType = WC_PageModule.WC_PageModuleType.DirectorySearch
            Case WC_Page.WC_PageType.DirectorySearchAdvanced
                PageModuleType = WC_PageModule.WC_PageModuleType.DirectorySearchAdvanced
            Case WC_Page.WC_PageType.PageSearchEvent
                PageModuleType = WC_PageModule.WC_PageModuleType.EventList
            Case WC_Page.WC_PageType.EventResults
                PageModuleType = WC_PageModule.WC_PageModuleType.EventResults
            Case WC_Page.WC_PageType.EventCalendar
                PageModuleType = WC_PageModule.WC_PageModuleType.EventCalendar
            Case WC_Page.WC_PageType.EventDetail
                PageModuleType = WC_PageModule.WC_PageModuleType.EventDetail
            Case WC_Page.WC_PageType.EventRegistration
                PageModuleType = WC_PageModule.WC_PageModuleType.EventRegistration
            Case WC_Page.WC_PageType.EventRegistrationSummary
                PageModuleType = WC_PageModule.WC_PageModuleType.EventRegistrationSummary
            Case WC_Page.WC_PageType.SocialNetworksUpdate
                PageModuleType = WC_PageModule.WC_PageModuleType.SocialNetworksUpdate
            Case WC_Page.WC_PageType.Form
                PageModuleType = WC_PageModule.WC_PageModuleType.WebContent
            Case WC_Page.WC_PageType.Portal
                PageModuleType = WC_PageModule.WC_PageModuleType.Portal
            Case WC_Page.WC_PageType.PortalEventRegistrations
                PageModuleType = WC_PageModule.WC_PageModuleType.PortalEventRegistrations
            Case WC_Page.WC_PageType.PortalLogin
                PageModuleType = WC_PageModule.WC_PageModuleType.PortalLogin
            Case WC_Page.WC_PageType.PayPalExpressReturn
                PageModuleType = WC_PageModule.WC_PageModuleType.PayPalExpressReturn
            ' Home and every page type not listed here both resolve to SiteMap.
            Case Else
                PageModuleType = WC_PageModule.WC_PageModuleType.SiteMap
        End Select



        Return PageModuleType

    End Function

    Function GetPageModuleID(ByVal PageModuleType As WC_PageModule.WC_PageModuleType) As Integer
        'This ID is used in the database
        Dim ModuleID As Integer
        ' The numbers returned here are the values compared with PageModule.PageModuleID, both
        ' when GetPageModule searches the catalogue and when rows are read from the PageModule
        ' table.
        Select Case PageModuleType
            Case WC_PageModule.WC_PageModuleType.None
                ModuleID = 0
            Case WC_PageModule.WC_PageModuleType.Banner_Leaderboard
                ModuleID = 1
            Case WC_PageModule.WC_PageModuleType.Banner_Full
                ModuleID = 2
            Case WC_PageModule.WC_PageModuleType.Banner_Square1
                ModuleID = 3
            Case WC_PageModule.WC_PageModuleType.Banner_Square2
                ModuleID = 4
            Case WC_PageModule.WC_PageModuleType.Banner_Square3
                ModuleID = 5
            Case WC_PageModule.WC_PageModuleType.Banner_Generic
                ModuleID = 6
            Case WC_PageModule.WC_PageModuleType.DirectorySearch
                ModuleID = 7
            Case WC_PageModule.WC_PageModuleType.DirectoryCategoryList
                ModuleID = 8
            Case WC_PageModule.WC_PageModuleType.DirectoryResultList
                ModuleID = 9
            Case WC_PageModule.WC_PageModuleType.DirectoryListingDetail
                ModuleID = 10
            Case WC_PageModule.WC_PageModuleType.DirectoryListingMap
                ModuleID = 11
            Case WC_PageModule.WC_PageModuleType.DirectoryListingDirections
                ModuleID = 12
            Case WC_PageModule.WC_PageModuleType.DirectorySearchAdvanced
                ModuleID = 13
            Case WC_PageModule.WC_PageModuleType.WebContent
                ModuleID = 14
            Case WC_PageModule.WC_PageModuleType.SiteMap
                ModuleID = 15
            Case WC_PageModule.WC_PageModuleType.HorizontalNavigation
                ModuleID = 16
            Case WC_PageModule.WC_PageModuleType.VerticalNavigation
                ModuleID = 26
            Case WC_PageModule.WC_PageModuleType.EventList
                ModuleID = 17
            Case WC_PageModule.WC_PageModuleType.EventCalendar
                ModuleID = 18
            Case WC_PageModule.WC_PageModuleType.EventDetail
                ModuleID = 19
            Case WC_PageModule.WC_PageModuleType.EventRegistration
                ModuleID = 20
            Case WC_PageModule.WC_PageModuleType.EventRegistrationSummary
                ModuleID = 23
            Case WC_PageModule.WC_PageModuleType.AssociationInfoFooter
                ModuleID = 21
            Case WC_PageModule.WC_PageModuleType.SocialNetworksUpdate
                ModuleID = 22
            Case WC_PageModule.WC_PageModuleType.Portal
                ModuleID = 23
            Case WC_PageModule.WC_PageModuleType.PortalEventRegistrations
                ModuleID = 24
            Case WC_PageModule.WC_PageModuleType.PortalLogin
                ModuleID = 25
            Case WC_PageModule.WC_PageModuleType.PayPalExpressReturn
                ModuleID = 26
            Case WC_PageModule.WC_PageModuleType.DirectoryEmailForm
                ModuleID = 27
            Case WC_PageModule.WC_PageModuleType.EventResults
                ModuleID = 28
            ' None and any type not listed return 0, which GetPageModules treats as not available.
            Case Else
                ModuleID = 0
        End Select

        Return ModuleID

    End Function

    Function GetPageModuleRootRelativePath(ByVal ModuleType As WC_PageModule.WC_PageModuleType) As String
        'Returns the relative URL of the ascx page
        Dim ModulePath As String = ""
        ' Banner, navigation, event, content, portal and e-commerce controls are rooted at
        ' RootRelativePathToWCControlsFolder, while the directory controls use
        ' RootRelativePathToWCControlsV12Folder. For example EventCalendar yields that folder
        ' followed by /v12/event/Calendar.ascx.
        Select Case ModuleType
            Case WC_PageModule.WC_PageModuleType.Banner_Leaderboard
                ModulePath = mobj_URLManager.RootRelativePathToWCControlsFolder & "/v12/banner/Leaderboard.ascx"
            Case WC_PageModule.WC_PageModuleType.Banner_Full
                ModulePath = mobj_URLManager.RootRelativePathToWCControlsFolder & "/v12/banner/Full.ascx"
            Case WC_PageModule.WC_PageModuleType.Banner_Square1
                ModulePath = mobj_URLManager.RootRelativePathToWCControlsFolder & "/v12/banner/Square1.ascx"
            Case WC_PageModule.WC_PageModuleType.Banner_Square2
                ModulePath = mobj_URLManager.RootRelativePathToWCControlsFolder & "/v12/banner/Square2.ascx"
            Case WC_PageModule.WC_PageModuleType.Banner_Square3
                ModulePath = mobj_URLManager.RootRelativePathToWCControlsFolder & "/v12/banner/Square3.ascx"
            Case WC_PageModule.WC_PageModuleType.Banner_Generic
                ModulePath = mobj_URLManager.RootRelativePathToWCControlsFolder & "/v12/banner/Generic.ascx"
            Case WC_PageModule.WC_PageModuleType.DirectorySearch
                ModulePath = mobj_URLManager.RootRelativePathToWCControlsV12Folder & "/directory/search.ascx"
            Case WC_PageModule.WC_PageModuleType.DirectoryCategoryList
                ModulePath = mobj_URLManager.RootRelativePathToWCControlsV12Folder & "/directory/categories.ascx"
            Case WC_PageModule.WC_PageModuleType.DirectoryResultList
                ModulePath = mobj_URLManager.RootRelativePathToWCControlsV12Folder & "/directory/results.ascx"
            Case WC_PageModule.WC_PageModuleType.DirectoryEmailForm
                ModulePath = mobj_URLManager.RootRelativePathToWCControlsV12Folder & "/directory/emailform.ascx"
            Case WC_PageModule.WC_PageModuleType.DirectoryListingDetail
                ModulePath = mobj_URLManager.RootRelativePathToWCControlsV12Folder & "/directory/listing.ascx"
            Case WC_PageModule.WC_PageModuleType.DirectoryListingMap
                ModulePath = mobj_URLManager.RootRelativePathToWCControlsV12Folder & "/directory/map.ascx"
            Case WC_PageModule.WC_PageModuleType.DirectoryListingDirections
                ModulePath = mobj_URLManager.RootRelativePathToWCControlsV12Folder & "/directory/directions.ascx"
            Case WC_PageModule.WC_PageModuleType.DirectorySearchAdvanced
                ModulePath = mobj_URLManager.RootRelativePathToWCControlsV12Folder & "/directory/advancedsearch.ascx"
            Case WC_PageModule.WC_PageModuleType.WebContent
                ModulePath = mobj_URLManager.RootRelativePathToWCControlsFolder & "/wcwebcontent/webcontent.ascx"
            Case WC_PageModule.WC_PageModuleType.SiteMap
                ModulePath = mobj_URLManager.RootRelativePathToWCControlsFolder & "/wcwebcontent/SiteMapTreeview.ascx"
            Case WC_PageModule.WC_PageModuleType.HorizontalNavigation
                ModulePath = mobj_URLManager.RootRelativePathToWCControlsFolder & "/v12/navigation/Horizontal1.ascx"
            Case WC_PageModule.WC_PageModuleType.VerticalNavigation
                ModulePath = mobj_URLManager.RootRelativePathToWCControlsFolder & "/v12/navigation/Vertical1.ascx"
            Case WC_PageModule.WC_PageModuleType.EventList
                ModulePath = mobj_URLManager.RootRelativePathToWCControlsFolder & "/v12/event/list.ascx"
            Case WC_PageModule.WC_PageModuleType.EventResults
                ModulePath = mobj_URLManager.RootRelativePathToWCControlsFolder & "/v12/event/results.ascx"
            Case WC_PageModule.WC_PageModuleType.EventCalendar
                ModulePath = mobj_URLManager.RootRelativePathToWCControlsFolder & "/v12/event/Calendar.ascx"
            Case WC_PageModule.WC_PageModuleType.EventDetail
                ModulePath = mobj_URLManager.RootRelativePathToWCControlsFolder & "/v12/event/Detail.ascx"
            Case WC_PageModule.WC_PageModuleType.EventRegistration
                ModulePath = mobj_URLManager.RootRelativePathToWCControlsFolder & "/v12/event/Registration.ascx"
            Case WC_PageModule.WC_PageModuleType.EventRegistrationSummary
                ModulePath = mobj_URLManager.RootRelativePathToWCControlsFolder & "/v12/event/RegistrationSummary.ascx"
            Case WC_PageModule.WC_PageModuleType.AssociationInfoFooter
                ModulePath = mobj_URLManager.RootRelativePathToWCControlsFolder & "/v12/OrgInfo/AssociationInfoFooter.ascx"
            Case WC_PageModule.WC_PageModuleType.SocialNetworksUpdate
                ModulePath = mobj_URLManager.RootRelativePathToWCControlsFolder & "/v12/SocialMedia/UpdateSocialNetworks.ascx"
            Case WC_PageModule.WC_PageModuleType.Portal
                ModulePath = mobj_URLManager.RootRelativePathToWCControlsFolder & "/v12/Portal/PortalHome.ascx"
            Case WC_PageModule.WC_PageModuleType.PortalEventRegistrations
                ModulePath = mobj_URLManager.RootRelativePathToWCControlsFolder & "/v12/Portal/PortalEventRegistrations.ascx"
            Case WC_PageModule.WC_PageModuleType.PortalLogin
                ModulePath = mobj_URLManager.RootRelativePathToWCControlsFolder & "/v12/Admin/Login/ProfileLogin.ascx"
            Case WC_PageModule.WC_PageModuleType.PayPalExpressReturn
                ModulePath = mobj_URLManager.RootRelativePathToWCControlsFolder & "/WCEcommerce/PayPalExpress/Return.ascx"
        End Select
        ' Types without a case here, such as None, return an empty string.
        Return ModulePath

    End Function


    ''' <summary>
    ''' Get a specific page module with its default region that is compatible with a given page type
    ''' </summary>
    ''' <param name="PageType"></param>
    ''' <param name="pageModuleType"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function GetPageModuleWithDefaultRegion(PageType As WC_Page.WC_PageType, pageModuleType As WC_PageModule.WC_PageModuleType) As WC_PageModule

        ' If no entry has the requested type, this freshly created empty module is returned rather
        ' than Nothing.
        Dim pageModule As New WC_PageModule
        For Each item As WC_PageModule In GetPageModulesWithDefaultRegions(PageType)
            ' The loop does not stop at the first hit, so if several entries share the type the
            ' last one wins.
            If item.PageModuleType = pageModuleType Then pageModule = item
        Next

        Return pageModule
    End Function

    Public Function GetModuleTypeFromString(moduleType As String) As WC_PageModule.WC_PageModuleType
        ' Assigning Nothing to the enum result sets it to the enum's zero value, which is what
        ' comes back when no name matches.
        GetModuleTypeFromString = Nothing
        For Each val As Object In [Enum].GetValues(GetType(WC_PageModule.WC_PageModuleType))
            ' The match ignores case by lowering both sides, so "eventdetail" and "EventDetail"
            ' give the same module type.
            If val.ToString.ToLower = moduleType.ToLower Then GetModuleTypeFromString = val
        Next
        Return GetModuleTypeFromString
    End Function


    Function GetPageModule(ByVal PageModuleID As Integer) As WC_PageModule
        Dim pageModule As WC_PageModule
        ' Searches a freshly built catalogue, so only types with a positive ID from
        ' GetPageModuleID can be found.
        For Each Item As WC_PageModule In GetPageModules()
            If Item.PageModuleID = PageModuleID Then pageModule = Item
        Next

        ' When no catalogue entry has the requested ID, pageModule was never assigned and Nothing
        ' is returned.
        Return pageModule
    End Function
End Class
