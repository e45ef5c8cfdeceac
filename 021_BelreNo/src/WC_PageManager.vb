' Sorts request paths into page types and builds each page's settings, master page path and
' per-region module list. SetPropertiesFromConfigSettings drives the work. It sets the setting
' batch from the current request, then loads page-type settings, then site defaults if no master
' page was found, then theme settings when the master page is under the theme folder. Last, it
' calls GetModulesForthisPage, which reads the settings gathered so far. The shared helpers use
' GetPageTypeFromPath to decide whether a request is dynamic or event related. Each instance
' creates its own manager objects, and the shared helpers create a new instance on every call.
Imports System.Web
Imports WelviNo
Imports WelviNo.WC_Page


Public Class WC_PageManager
    ''' <summary>
    ''' Each WC_PageManager instance makes its own managers. IsDynamicPageRequest and
    ''' IsDynamicEventPageRequest build a new instance per call, so these three objects are created
    ''' on each of those calls.
    ''' </summary>
    Private mobj_ConfigSettingsManager As New WC_ConfigSettingManager
    Private mobj_PageModuleManager As New WC_PageModuleManager
    Private mobj_MasterPageManager As New WC_MasterPageManager

    ''' <summary>
    ''' URLManagement takes priority. When it is present, WebsiteRootIsCALLANIXFolder is never read.
    ''' For example, URLManagement="False" with WebsiteRootIsCALLANIXFolder="True" returns False.
    ''' Only when URLManagement is absent does the second setting decide. Either value must be a
    ''' string CBool can convert, or the conversion raises an exception.
    ''' </summary>
    Public Shared Function IsCALLANIXVersion2WebsiteImplementation() As Boolean
        Dim c As Boolean = False
        'this configsetting is only used on localhost. if not found on server it does not have to be added.
        'the value in the server web.config is what will be used.
        If System.Configuration.ConfigurationManager.AppSettings("URLManagement") IsNot Nothing Then
            If CBool(System.Configuration.ConfigurationManager.AppSettings("URLManagement")) = True Then
                c = True
            End If

        ElseIf System.Configuration.ConfigurationManager.AppSettings("WebsiteRootIsCALLANIXFolder") IsNot Nothing Then
            'this should only be used for localhost, for site root hosted sites the config setting should not exist.
            If CBool(System.Configuration.ConfigurationManager.AppSettings("WebsiteRootIsCALLANIXFolder")) = True Then
                c = True
            End If

        End If
        Return c
    End Function
    ''' <summary>
    ''' Always returns True, so the IsDynamicWebsite test in IsDynamicPageRequest never blocks a
    ''' request.
    ''' </summary>
    Public Shared Function IsDynamicWebsite() As Boolean
        Return True
    End Function
    ''' <summary>
    ''' A path counts as dynamic only when it has no file extension and GetPageTypeFromPath gives
    ''' anything other than None.
    ''' </summary>
    Public Shared Function IsDynamicPageRequest(ByVal RequestPath As String) As Boolean
        'returns true if there is a page type returned for a request
        'also excludes any requests for a page and returns it as a static page url (file extension)
        Dim Result As Boolean = False
        ' Path.GetExtension looks at the text after the last dot in the last segment, and that
        ' includes any query string. For example, "/events/" has no extension and goes on to
        ' classification, while "/page.aspx" and "/events/?x=a.b" return False straight away.
        If System.IO.Path.GetExtension(RequestPath).Trim = "" Then
            ' With no current HttpContext, as outside a web request, the result is False and no
            ' page type lookup is made.
            If WC_PageManager.IsDynamicWebsite = True AndAlso
            System.Web.HttpContext.Current IsNot Nothing AndAlso
            New WC_PageManager().GetPageTypeFromPath(RequestPath, System.Web.HttpContext.Current) _
                <> WC_Page.WC_PageType.None Then
                Result = True
            End If
        End If
        Return Result

    End Function
    ''' <summary>
    ''' Runs the page type lookup twice for a dynamic path: once inside IsDynamicPageRequest and
    ''' again here to get the type itself.
    ''' </summary>
    Public Shared Function IsDynamicEventPageRequest(ByVal RequestPath As String) As Boolean
        Dim Result As Boolean = False
        Dim RequestPathLcase As String = RequestPath.ToLower.Trim
        If IsDynamicPageRequest(RequestPath) = True Then
            Dim PageManager As New WC_PageManager
            Dim RequestPageType As New WC_Page.WC_PageType
            RequestPageType = PageManager.GetPageTypeFromPath(RequestPath, HttpContext.Current)
            ' True only for the event page types listed here. Any other dynamic type, such as
            ' DirectoryResults or WebContent, gives False.
            If RequestPageType = WC_Page.WC_PageType.EventDetail Or
                RequestPageType = WC_Page.WC_PageType.EventRegistration Or
                RequestPageType = WC_Page.WC_PageType.EventRegistrationSummary Or
                RequestPageType = WC_Page.WC_PageType.EventCalendar Or
                RequestPageType = WC_Page.WC_PageType.EventCalendar Or
                RequestPageType = WC_Page.WC_PageType.EventStart Then
                Result = True
            End If
        End If
        Return Result

    End Function
    ''' <summary>
    ''' Tries exact path matches first, then suffix and substring tests on the normalised path, then
    ''' query string tests and URL rewrite lookups on the raw path. The first match decides the
    ''' type, and None means no rule matched.
    ''' </summary>
    Public Function GetPageTypeFromPath(ByVal Path As String, ByVal context As HttpContext) As WelviNo.WC_Page.WC_PageType
        ' Created on every call, but only used by the listing and category lookups further down.
        Dim mobj_UrlRewriteManager As New WC_URLRewrite
        ' The path is lowercased and trimmed, the query string is dropped, and a "/" is added so
        ' that paths with and without a trailing slash compare the same. For example,
        ' "/Events?x=1" becomes "/events/", and "/webportal/" becomes "/webportal//", which the
        ' Replace turns back into "/webportal/".
        Dim PathLower As String = (Path.ToLower.Trim.Split("?")(0) & "/").Replace("//", "/")
        ' The exact matches must come before the substring tests. Otherwise "/directory/results/"
        ' would reach the "/results/" checks below and trigger a database lookup instead of
        ' mapping straight to PageSearchResultAdvanced.
        Select Case PathLower
            Case "/directory/map/"
                Return WC_Page.WC_PageType.DirectoryMap
            Case "/directory/directions/"
                Return WC_Page.WC_PageType.DirectoryDirections
            Case "/updatesocialnetworks/"
                Return WC_Page.WC_PageType.SocialNetworksUpdate
            Case "/webportal/"
                Return WC_Page.WC_PageType.Portal
            Case "/webportal/eventregistrations/"
                Return WC_Page.WC_PageType.PortalEventRegistrations
            Case "/webportal/login/"
                Return WC_Page.WC_PageType.PortalLogin
            Case "/paypalexpress/return/"
                Return WC_Page.WC_PageType.PaypalExpressReturn
            Case "/events/"
                Return WC_Page.WC_PageType.EventStart
            Case "/search/", "/directory/"
                Return WC_Page.WC_PageType.DirectoryResults
            Case "/categories/", "/allcategories/"
                Return WC_Page.WC_PageType.DirectoryCategoryList
            Case "/searchadvanced/", "/advancedsearch/"
                Return WC_Page.WC_PageType.DirectorySearchAdvanced
            Case "/directory/results/"
                Return WC_Page.WC_PageType.PageSearchResultAdvanced
            Case Else
                'DO NOTHING, check has to be for contains

        End Select
        ' This handles any path ending in "/events/", not only the site root one. For example,
        ' "/music/events/" gives EventStart, and "/events/spring/details/" gives EventDetail
        ' because it contains "/events/" and ends with "/details/".
        If PathLower.EndsWith("/events/") = True Then
            Return WC_Page.WC_PageType.EventStart

        ElseIf PathLower.Contains("/events/") = True AndAlso PathLower.EndsWith("/details/") = True Then
            Return WC_Page.WC_PageType.EventDetail

        ElseIf PathLower.Contains("/events/") = True AndAlso PathLower.EndsWith("/register/") = True Then
            Return WC_Page.WC_PageType.EventRegistration

        ElseIf PathLower.Contains("/events/") = True AndAlso PathLower.EndsWith("/registrationsummary/") = True Then
            Return WC_Page.WC_PageType.EventRegistrationSummary

        ElseIf WC_QueryStringHelper.QueyrstringParameterExists("contentid", Path) = True Then
            Return WC_Page.WC_PageType.WebContent

        ElseIf WC_QueryStringHelper.QueyrstringParameterExists("listingid", Path) = True AndAlso
                    mobj_UrlRewriteManager.GetPathNameMatchListingID(Path) > 0 Then
            Return WC_Page.WC_PageType.DirectoryListingDetails

        ElseIf PathLower.Contains("/results/") = True AndAlso
                    mobj_UrlRewriteManager.GetPathCategoryMatchCategoryID(Path) > 0 Then
            Return WC_Page.WC_PageType.PageSearchResultAdvanced

        ElseIf WC_QueryStringHelper.QueyrstringParameterExists("listingid", Path) = True AndAlso
                    mobj_UrlRewriteManager.GetPathCategoryAndNameMatchListingID(Path) > 0 Then
            Return WC_Page.WC_PageType.DirectoryListingDetails

        ElseIf PathLower.Contains("/results/") = True AndAlso
                    mobj_UrlRewriteManager.GetPathCategoryAndSubCategoryMatchSubCategoryID(Path) > 0 Then
            Return WC_Page.WC_PageType.PageSearchResultAdvanced

        ElseIf WC_QueryStringHelper.QueyrstringParameterExists("listingid", Path) = True AndAlso
                    mobj_UrlRewriteManager.GetPathCategoryAndSubCategoryAndNameMatchListingID(Path) > 0 Then
            Return WC_Page.WC_PageType.DirectoryListingDetails

        Else
            ' None makes IsDynamicPageRequest return False. It also makes
            ' SetPropertiesFromConfigSettings skip the page-type and site-default settings.
            Return WC_Page.WC_PageType.None

        End If
    End Function
    ''' <summary>
    ''' Puts at most one module in each page region, and the result follows the declaration order of
    ''' WC_PageRegionName. Page.ConfigSettings must already be filled, because the theme region
    ''' modules come from those settings.
    ''' </summary>
    Public Function GetModulesForthisPage(ByVal Page As WC_Page) As Generic.List(Of WC_PageModule)
        'none of the modules loaded here should load items that are defaulted to be hidden, they can be manually set to show
        'do not add any any modules that are not default based on theme, pagetype, theme default versions
        'if the site doesn't use the theme modules can be used on any page......
        '1. get modules for page type that are defaulted to show based on pagetype
        Dim modules As New Generic.List(Of WC_PageModule)
        ' Both default lists are keyed on the page type. In step 4, a match in this list overrides
        ' a match in pagemoduleswithdefaultregions2 for the same region.
        Dim pagemoduleswithdefaultregions As Generic.List(Of WC_PageModule) = mobj_PageModuleManager.GetPageModuleWithDefaultRegionForPageType(Page.PageType)
        Dim pagemoduleswithdefaultregions2 As Generic.List(Of WC_PageModule) = mobj_PageModuleManager.GetPageModulesWithDefaultRegions(Page.PageType)
        '2. if site uses theme get modules within theme
        '2a. add page modules already get based on theme settings and add modules based on theme settings
        Dim PageModulesFromTheme As New Generic.List(Of WC_PageModule)
        ' Values that are blank or "none" after trimming are skipped, with case ignored, so the
        ' setting can turn a theme region off.
        For Each cfg As WC_ConfigSetting In Page.ConfigSettings
            If cfg.SettingValue.ToString.ToLower.Trim <> "" And cfg.SettingValue.ToString.ToLower.Trim <> "none" Then
                ' SettingName has to equal the enum member name exactly, case included. Each
                ' branch fetches the module named by the value, with its default region for this
                ' page type, and then forces it into the region that the setting names. For
                ' example, a ThemeRegionFooterModuleName setting places its module in Footer,
                ' whatever its default region was.
                Select Case cfg.SettingName
                    Case WC_ConfigSetting.WebsiteThemeSettings.ThemeRegionHeaderLargeModuleName.ToString
                        Dim PageModule As WC_PageModule
                        PageModule = mobj_PageModuleManager.GetPageModuleWithDefaultRegion(Page.PageType,
                                                                                           mobj_PageModuleManager.GetModuleTypeFromString(cfg.SettingValue.ToString))
                        PageModule.PageRegionName = WC_PageRegion.WC_PageRegionName.HeaderLarge
                        PageModulesFromTheme.Add(PageModule)
                    Case WC_ConfigSetting.WebsiteThemeSettings.ThemeRegionHeaderSmallModuleName.ToString
                        Dim PageModule As WC_PageModule
                        PageModule = mobj_PageModuleManager.GetPageModuleWithDefaultRegion(Page.PageType,
                                                                                           mobj_PageModuleManager.GetModuleTypeFromString(cfg.SettingValue.ToString))
                        PageModule.PageRegionName = WC_PageRegion.WC_PageRegionName.HeaderSmall
                        PageModulesFromTheme.Add(PageModule)
                    Case WC_ConfigSetting.WebsiteThemeSettings.ThemeRegionPreMainContentModuleName.ToString
                        Dim PageModule As WC_PageModule
                        PageModule = mobj_PageModuleManager.GetPageModuleWithDefaultRegion(Page.PageType,
                                                                                           mobj_PageModuleManager.GetModuleTypeFromString(cfg.SettingValue.ToString))
                        PageModule.PageRegionName = WC_PageRegion.WC_PageRegionName.PreMainContent
                        PageModulesFromTheme.Add(PageModule)
                    Case WC_ConfigSetting.WebsiteThemeSettings.ThemeRegionPreContentModuleName.ToString
                        Dim PageModule As WC_PageModule
                        PageModule = mobj_PageModuleManager.GetPageModuleWithDefaultRegion(Page.PageType,
                                                                                           mobj_PageModuleManager.GetModuleTypeFromString(cfg.SettingValue.ToString))
                        PageModule.PageRegionName = WC_PageRegion.WC_PageRegionName.PreContent
                        PageModulesFromTheme.Add(PageModule)
                    Case WC_ConfigSetting.WebsiteThemeSettings.ThemeRegionPageContentModuleName.ToString
                        Dim PageModule As WC_PageModule
                        PageModule = mobj_PageModuleManager.GetPageModuleWithDefaultRegion(Page.PageType,
                                                                                           mobj_PageModuleManager.GetModuleTypeFromString(cfg.SettingValue.ToString))
                        PageModule.PageRegionName = WC_PageRegion.WC_PageRegionName.Content
                        PageModulesFromTheme.Add(PageModule)
                    Case WC_ConfigSetting.WebsiteThemeSettings.ThemeRegionPostContentModuleName.ToString
                        Dim PageModule As WC_PageModule
                        PageModule = mobj_PageModuleManager.GetPageModuleWithDefaultRegion(Page.PageType,
                                                                                           mobj_PageModuleManager.GetModuleTypeFromString(cfg.SettingValue.ToString))
                        PageModule.PageRegionName = WC_PageRegion.WC_PageRegionName.PostContent
                        PageModulesFromTheme.Add(PageModule)
                    Case WC_ConfigSetting.WebsiteThemeSettings.ThemeRegionPostMainContentModuleName.ToString
                        Dim PageModule As WC_PageModule
                        PageModule = mobj_PageModuleManager.GetPageModuleWithDefaultRegion(Page.PageType,
                                                                                           mobj_PageModuleManager.GetModuleTypeFromString(cfg.SettingValue.ToString))
                        PageModule.PageRegionName = WC_PageRegion.WC_PageRegionName.PostMainContent
                        PageModulesFromTheme.Add(PageModule)
                    Case WC_ConfigSetting.WebsiteThemeSettings.ThemeRegionPreLeftSideBarModuleName.ToString
                        Dim PageModule As WC_PageModule
                        PageModule = mobj_PageModuleManager.GetPageModuleWithDefaultRegion(Page.PageType,
                                                                                           mobj_PageModuleManager.GetModuleTypeFromString(cfg.SettingValue.ToString))
                        PageModule.PageRegionName = WC_PageRegion.WC_PageRegionName.PreLeftSideBar
                        PageModulesFromTheme.Add(PageModule)
                    Case WC_ConfigSetting.WebsiteThemeSettings.ThemeRegionLeftSideBarModuleName.ToString
                        Dim PageModule As WC_PageModule
                        PageModule = mobj_PageModuleManager.GetPageModuleWithDefaultRegion(Page.PageType,
                                                                                           mobj_PageModuleManager.GetModuleTypeFromString(cfg.SettingValue.ToString))
                        PageModule.PageRegionName = WC_PageRegion.WC_PageRegionName.LeftSideBar
                        PageModulesFromTheme.Add(PageModule)
                    Case WC_ConfigSetting.WebsiteThemeSettings.ThemeRegionPostLeftSideBarModuleName.ToString
                        Dim PageModule As WC_PageModule
                        PageModule = mobj_PageModuleManager.GetPageModuleWithDefaultRegion(Page.PageType,
                                                                                           mobj_PageModuleManager.GetModuleTypeFromString(cfg.SettingValue.ToString))
                        PageModule.PageRegionName = WC_PageRegion.WC_PageRegionName.PostLeftSideBar
                        PageModulesFromTheme.Add(PageModule)
                    Case WC_ConfigSetting.WebsiteThemeSettings.ThemeRegionPreRightSideBarModuleName.ToString
                        Dim PageModule As WC_PageModule
                        PageModule = mobj_PageModuleManager.GetPageModuleWithDefaultRegion(Page.PageType,
                                                                                           mobj_PageModuleManager.GetModuleTypeFromString(cfg.SettingValue.ToString))
                        PageModule.PageRegionName = WC_PageRegion.WC_PageRegionName.PreRightSideBar
                        PageModulesFromTheme.Add(PageModule)
                    Case WC_ConfigSetting.WebsiteThemeSettings.ThemeRegionRightSideBarModuleName.ToString
                        Dim PageModule As WC_PageModule
                        PageModule = mobj_PageModuleManager.GetPageModuleWithDefaultRegion(Page.PageType,
                                                                                           mobj_PageModuleManager.GetModuleTypeFromString(cfg.SettingValue.ToString))
                        PageModule.PageRegionName = WC_PageRegion.WC_PageRegionName.RightSideBar
                        PageModulesFromTheme.Add(PageModule)
                    Case WC_ConfigSetting.WebsiteThemeSettings.ThemeRegionPostRightSideBarModuleName.ToString
                        Dim PageModule As WC_PageModule
                        PageModule = mobj_PageModuleManager.GetPageModuleWithDefaultRegion(Page.PageType,
                                                                                           mobj_PageModuleManager.GetModuleTypeFromString(cfg.SettingValue.ToString))
                        PageModule.PageRegionName = WC_PageRegion.WC_PageRegionName.PostRightSideBar
                        PageModulesFromTheme.Add(PageModule)
                    Case WC_ConfigSetting.WebsiteThemeSettings.ThemeRegionFooterModuleName.ToString
                        Dim PageModule As WC_PageModule
                        PageModule = mobj_PageModuleManager.GetPageModuleWithDefaultRegion(Page.PageType,
                                                                                           mobj_PageModuleManager.GetModuleTypeFromString(cfg.SettingValue.ToString))
                        PageModule.PageRegionName = WC_PageRegion.WC_PageRegionName.Footer
                        PageModulesFromTheme.Add(PageModule)
                End Select
            End If
        Next
        '2b. check if site has previous page modules entered via manager, when page uses previous version of theme or in the process of being changed.
        'these modules will be shown in the designated region even if they are not defaulted to show based on prior settings.
        Dim PageModulesFromPageModuleManager As Generic.List(Of WC_PageModule) = mobj_PageModuleManager.GetPageModulesFromDatabase(Page.WebMenuID)
        '3. check if site has previous page modules entered via manager, when page doesn't use theme modules will be loaded without available theme regions here
        'get pages modules that are shown in predefined visible theme
        'FOR NOW THIS IS THE SAME AS ABOVE
        '4. set order for modules as they are listed in module manager
        For Each pageregionenum As WC_PageRegion.WC_PageRegionName In [Enum].GetValues(GetType(WC_PageRegion.WC_PageRegionName))
            ' This placeholder is only added when thispagemoduleisset is True. A region with no
            ' match in any list is left out, not filled with an empty module.
            Dim thispagemodule As New WC_PageModule
            Dim thispagemoduleisset As Boolean = False
            For Each pagemodule As WC_PageModule In pagemoduleswithdefaultregions2
                If pagemodule.PageRegionName = pageregionenum Then
                    thispagemodule = pagemodule
                    thispagemoduleisset = True
                End If
            Next
            For Each pagemodule As WC_PageModule In pagemoduleswithdefaultregions
                If pagemodule.PageRegionName = pageregionenum Then
                    thispagemodule = pagemodule
                    thispagemoduleisset = True
                End If
            Next
            For Each pagemodule As WC_PageModule In PageModulesFromTheme
                If pagemodule.PageRegionName = pageregionenum Then
                    thispagemodule = pagemodule
                    thispagemoduleisset = True
                End If
            Next
            For Each pagemodule As WC_PageModule In PageModulesFromPageModuleManager
                If pagemodule.PageRegionName = pageregionenum Then
                    thispagemodule = pagemodule
                    thispagemoduleisset = True
                End If
            Next
            If thispagemoduleisset = True Then
                modules.Add(thispagemodule)
            End If
        Next
        Return modules
    End Function
    ''' <summary>
    ''' Needs HttpContext.Current. The order of steps matters. The batch has to be set first,
    ''' because the page-type and theme lookups read SettingBatch and SettingSubBatch. Modules have
    ''' to be built last, because they read ConfigSettings. SettingSubBatch is not set here, so it
    ''' keeps whatever value the page already held.
    ''' </summary>
    Public Sub SetPropertiesFromConfigSettings(ByVal Page As WC_Page)
        'get config settings type from  page type, config settings are setup based on page type and used to show modules on that page
        Page.SettingBatch = WC_ConfigSettingManager.GetConfigSettingBatchFromURL(
                                HttpContext.Current.Request.Url.ToString,
                                HttpContext.Current.Request.RawUrl,
                                HttpContext.Current.Request.Url.Host)
        ' For a None page, neither page-type nor site-default settings are loaded. Theme settings
        ' still load if MasterPagePath already points into the theme folder.
        If Page.PageType <> WC_Page.WC_PageType.None Then
            GetConfigSettingsForPageType(Page)
            ' Site defaults are loaded only when the page-type settings left no master page. That
            ' lets a CustomMasterPageName setting take priority over the site-wide MasterPageName.
            If Page.MasterPagePath.Trim = "" Then
                GetSiteDefaultConfigSettings(Page)
            End If
        End If
        ' A case-insensitive substring test on the master page path. It decides whether the
        ' ThemeRegion settings used in GetModulesForthisPage get loaded at all.
        If Page.MasterPagePath.ToLower.Contains("/external/wcpages/v12/master/theme/") = True Then
            GetThemeConfigSettings(Page)
        End If
        Page.PageModules = GetModulesForthisPage(Page)
    End Sub
    ''' <summary>
    ''' Adds settings to Page.ConfigSettings rather than replacing them, so running it twice on the
    ''' same page adds the same settings twice. The setting group comes from
    ''' GetModuleConfigSettingTypeForPageType.
    ''' </summary>
    Private Sub GetConfigSettingsForPageType(ByVal Page As WC_Page)
        Dim configsettings As Generic.List(Of WC_ConfigSetting) = mobj_ConfigSettingsManager.GetConfigSettings(GetModuleConfigSettingTypeForPageType(Page), Page.SettingBatch, Page.SettingSubBatch, True, False, 0)
        For Each configsetting As WC_ConfigSetting In configsettings
            ' The name is matched with case ignored. A blank value leaves MasterPagePath as it
            ' was, and a later non-blank CustomMasterPageName overwrites an earlier one.
            If configsetting.SettingName.ToString.ToLower = "CustomMasterPageName".ToLower Then
                If configsetting.SettingValue.trim <> "" Then
                    Page.MasterPagePath = WC_MasterPageManager.GetMasterPageFullPathFromName(configsetting.SettingValue)
                End If
            End If
            Page.ConfigSettings.Add(configsetting)
        Next
    End Sub
    ''' <summary>
    ''' Site-wide settings use an empty batch and sub-batch. Every setting returned is appended
    ''' after the page-type settings, whether or not it sets the master page.
    ''' </summary>
    Private Sub GetSiteDefaultConfigSettings(ByVal Page As WC_Page)
        Dim configsettings As Generic.List(Of WC_ConfigSetting) = mobj_ConfigSettingsManager.GetConfigSettings(WC_ConfigSetting.SettingGroupEnum.WebsiteSettings, "", "", True, False, 0)
        For Each configsetting As WC_ConfigSetting In configsettings
            ' Once a non-blank MasterPageName has set the path, later MasterPageName settings are
            ' ignored, so the first one wins.
            If Page.MasterPagePath.trim = "" Then
                If configsetting.SettingName.ToString.ToLower = "MasterPageName".ToLower Then
                    If configsetting.SettingValue.trim <> "" Then
                        Page.MasterPagePath = WC_MasterPageManager.GetMasterPageFullPathFromName(configsetting.SettingValue)
                    End If
                End If
            End If
            Page.ConfigSettings.Add(configsetting)
        Next
    End Sub
    ''' <summary>
    ''' Theme settings use the page's batch and sub-batch, and they come last in ConfigSettings. In
    ''' GetModulesForthisPage, their ThemeRegion entries turn into theme modules.
    ''' </summary>
    Private Sub GetThemeConfigSettings(ByVal Page As WC_Page)
        'get theme settings
        Dim configsettings As Generic.List(Of WC_ConfigSetting) = mobj_ConfigSettingsManager.GetConfigSettings(WC_ConfigSetting.SettingGroupEnum.Theme, Page.SettingBatch, Page.SettingSubBatch, True, False, 0)
        For Each configsetting As WC_ConfigSetting In configsettings
            Page.ConfigSettings.Add(configsetting)
        Next
    End Sub
    ''' <summary>
    ''' Maps a page type to the settings group for its page. For example, DirectoryMap gives
    ''' PageDirectoryDefault and EventStart gives PageEventsAll. Types not listed here, such as
    ''' Portal, WebContent or None, keep the _None default.
    ''' </summary>
    Private Function GetModuleConfigSettingTypeForPageType(ByVal Page As WC_Page) As WC_ConfigSetting.SettingGroupEnum
        Dim Result As WC_ConfigSetting.SettingGroupEnum = WC_ConfigSetting.SettingGroupEnum._None
        Select Case Page.PageType
            Case WC_Page.WC_PageType.EventDetail,
                 WC_Page.WC_PageType.EventRegistration,
                 WC_Page.WC_PageType.EventRegistrationSummary,
                 WC_Page.WC_PageType.EventCalendar,
                 WC_Page.WC_PageType.EventCalendar
                Result = WC_ConfigSetting.SettingGroupEnum.PageEvent
            Case WC_Page.WC_PageType.EventStart
                Result = WC_ConfigSetting.SettingGroupEnum.PageEventsAll
            Case WC_Page.WC_PageType.DirectorySearchAdvanced, WC_Page.WC_PageType.DirectoryResults
                Result = WC_ConfigSetting.SettingGroupEnum.PageSearch
            Case WC_Page.WC_PageType.DirectoryCategoryList
                Result = WC_ConfigSetting.SettingGroupEnum.PageCategoriesAll
            Case WC_Page.WC_PageType.PageSearchResultAdvanced
                Result = WC_ConfigSetting.SettingGroupEnum.PageSearchResult
            Case WC_Page.WC_PageType.DirectoryListingDetails,
                 WC_Page.WC_PageType.DirectoryMap,
                 WC_Page.WC_PageType.DirectoryDirections,
                 WC_Page.WC_PageType.Reviews
                Result = WC_ConfigSetting.SettingGroupEnum.PageDirectoryDefault
            Case WC_Page.WC_PageType.SocialNetworksUpdate
                Result = WC_ConfigSetting.SettingGroupEnum.ListingPortalSocialNetworks
        End Select

        Return Result
    End Function

End Class
