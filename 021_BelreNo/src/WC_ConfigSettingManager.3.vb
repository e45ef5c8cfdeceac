' Fills in the metadata for the listing search settings so that each setting can be shown and
' edited with a type, prompt, group and default value. GetListingSearchSettings takes the starting
' list from GetInitalConfigSettingsList and walks it once. It matches each entry by the text name
' of its SettingNameEnumObject against ListingSearchSettings members. Matched entries get their
' data type, descriptions, display name, subgroup, default value and, where needed, a picklist or
' numeric limits. Entries that match no case pass through unchanged. One WC_ProductLicenseManager
' is made per call, and only the location filter cases read it, to set Internal.
Imports WelviNo

Partial Public Class WC_ConfigSettingManager
    Inherits WC_DataManagerBase


#Region "Listing/Search Settings"
    ''' <summary>
    ''' Returns the starting config list with listing search metadata written onto its entries in
    ''' place. No new list is built, so callers get back the same list object that
    ''' GetInitalConfigSettingsList returned.
    ''' </summary>
    Private Function GetListingSearchSettings() As List(Of WC_ConfigSetting)
        ' Every entry that comes back comes from this call, so an entry can only get metadata if
        ' it is already in this list. The Select below never adds entries, removes them or
        ' reorders them.
        Dim returnList As List(Of WC_ConfigSetting) = GetInitalConfigSettingsList()
        ' Made once per call rather than once per entry, so all five location filter cases ask the
        ' same instance. It is built even when no location filter entry is in the list.
        Dim userMgr As New WC_ProductLicenseManager
        ' The loop only sets properties on each element and never changes the list itself, so
        ' modifying entries inside the For Each does not break the enumeration.
        For Each configSetting As WC_ConfigSetting In returnList
            ' Matching compares the enum member names as strings rather than as enum values. Any
            ' entry whose enum object prints the same name as a ListingSearchSettings member takes
            ' that member's metadata, and entries with other names fall through with no Case Else.
            Select Case configSetting.SettingNameEnumObject.ToString
                ' Text setting with an empty default and a warning shown alongside the
                ' description. It belongs to the Extras subgroup with most display options below.
                Case WC_ConfigSetting.ListingSearchSettings.showfeaturedresources.ToString
                    configSetting.DataType = GetType(String)
                    configSetting.Description = "What text would you like to display on the Featured Resources section?"
                    configSetting.DescriptionWarnings = "This setting is for an upcoming feature."
                    configSetting.SettingDisplayName = "Featured Resources (Upcoming)"
                    configSetting.SettingSubGroup = "Extras"
                    configSetting.SettingValue = ""
                ' Boolean with default False, so by default the page does not ask for a member
                ' login. It is grouped under Restrictions with the result filters below.
                Case WC_ConfigSetting.ListingSearchSettings.requireMemberLogin.ToString
                    configSetting.DataType = GetType(Boolean)
                    configSetting.Description = "Would you like to require a Member login to access this page?"
                    configSetting.SettingDisplayName = "Require Authentication"
                    configSetting.SettingSubGroup = "Restrictions"
                    configSetting.SettingValue = False
                ' The Categories dropdown is the one search filter here that defaults to True.
                ' Every other filter toggle in this method starts at False.
                Case WC_ConfigSetting.ListingSearchSettings.ShowCategoryFilter.ToString
                    configSetting.DataType = GetType(Boolean)
                    configSetting.Description = "Would you like to show the Categories dropdown in the Search?"
                    configSetting.SettingDisplayName = "Categories Dropdown"
                    configSetting.SettingSubGroup = "Extras"
                    configSetting.SettingValue = True
                ' Turns on the Affiliation Code Filter tool, default off. The next case supplies
                ' the type IDs the tool uses, and the two after that control how its type filters
                ' are sorted and expanded.
                Case WC_ConfigSetting.ListingSearchSettings.ShowAffiliationCodeFilter.ToString
                    configSetting.DataType = GetType(Boolean)
                    configSetting.Description = "Would you like to show the Affiliation Code Filter tool in the Search?"
                    configSetting.SettingDisplayName = "Affiliation Code Filter"
                    configSetting.SettingSubGroup = "Extras"
                    configSetting.SettingValue = False
                ' Comma-separated list of Affiliation Code Type IDs, kept as a plain string with
                ' an empty default. The string is not split or checked here. The warning tells the
                ' user that codes inside each type must be marked to show on the website.
                Case WC_ConfigSetting.ListingSearchSettings.PickListAffiliationCodeTypeIDs.ToString
                    configSetting.DataType = GetType(String)
                    configSetting.Description = "What Affiliation Code Type IDs(csl) will you use for the Affiliation Code Filter tool?"
                    configSetting.DescriptionWarnings = "AffCodes within each AffCodeType must be set to [Show on Website]"
                    configSetting.SettingDisplayName = "Affiliation Code Filter AffCodeTypeIDs"
                    configSetting.SettingSubGroup = "Extras"
                    configSetting.SettingValue = ""
                ' Boolean with default False. The description and display name describe
                ' alphabetical sorting of the affiliation type filters, and that text is what the
                ' user sees for this entry.
                Case WC_ConfigSetting.ListingSearchSettings.ShouldFilterByAffiliationTypeDefiniteOrder.ToString
                    configSetting.DataType = GetType(Boolean)
                    configSetting.Description = "Would you like to sort affiliation type filter alphabetically?"
                    configSetting.SettingDisplayName = "Sort Affiliation Type Filters alphabetically"
                    configSetting.SettingSubGroup = "Extras"
                    configSetting.SettingValue = False
                ' Boolean with default False, so the affiliation type filters start collapsed
                ' unless this is turned on.
                Case WC_ConfigSetting.ListingSearchSettings.ExpandAllAffiliationTypeFilters.ToString
                    configSetting.DataType = GetType(Boolean)
                    configSetting.Description = "Would you like to expand all affiliation type filters by default?"
                    configSetting.SettingDisplayName = "Expand all Affiliation Type Filters by default"
                    configSetting.SettingSubGroup = "Extras"
                    configSetting.SettingValue = False
                ' Help text for the Affiliation Code Filter tool, an empty string by default.
                Case WC_ConfigSetting.ListingSearchSettings.AffiliationAreaLeader.ToString
                    configSetting.DataType = GetType(String)
                    configSetting.Description = "What help text would you like to show on the Affiliation Code Filter tool?"
                    configSetting.SettingDisplayName = "Affiliation Code Filter Text"
                    configSetting.SettingSubGroup = "Extras"
                    configSetting.SettingValue = ""
                ' Integer with default 3, chosen from the GetPickList_ColumnsToShow picklist. The
                ' warning text is shown with it, and no Min or Max values are set for this entry.
                Case WC_ConfigSetting.ListingSearchSettings.AffiliationAreaColumns.ToString
                    configSetting.DataType = GetType(Integer)
                    configSetting.Description = "How many columns should the Affiliation Code Filter tool have?"
                    configSetting.DescriptionWarnings = "This feature is not currently available."
                    configSetting.SettingDisplayName = "Affiliation Code Filter Columns"
                    configSetting.SettingSubGroup = "Extras"
                    configSetting.SettingValue = 3
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_ColumnsToShow
                ' The zip, city, county, state and country filter cases all share one pattern:
                ' Boolean, default False, subgroup Extras. Each also sets Internal to the inverse
                ' of the license manager's HasBelbenixLocalLocationBasedFilter.
                Case WC_ConfigSetting.ListingSearchSettings.ShowZipCodeFilter.ToString
                    configSetting.DataType = GetType(Boolean)
                    configSetting.Description = "Would you like to show the Zip Code Filter tool in the Search?"
                    configSetting.SettingDisplayName = "Zip Code Filter"
                    configSetting.SettingSubGroup = "Extras"
                    configSetting.SettingValue = False
                    ' Internal is True exactly when HasBelbenixLocalLocationBasedFilter is False.
                    ' The same property is read again in each of the five location cases.
                    configSetting.Internal = Not userMgr.HasBelbenixLocalLocationBasedFilter
                ' City filter, set up the same way as the zip code filter above, including the
                ' license-based Internal flag.
                Case WC_ConfigSetting.ListingSearchSettings.showfiltercity.ToString
                    configSetting.DataType = GetType(Boolean)
                    configSetting.Description = "Would you like to show the City Filter tool in the Search?"
                    configSetting.SettingDisplayName = "City Filter"
                    configSetting.SettingSubGroup = "Extras"
                    configSetting.SettingValue = False
                    ' Same license check as the zip code case. If
                    ' HasBelbenixLocalLocationBasedFilter returns True, Internal becomes False.
                    configSetting.Internal = Not userMgr.HasBelbenixLocalLocationBasedFilter
                ' County filter, following the same Boolean, False default and Internal pattern as
                ' the other location filters.
                Case WC_ConfigSetting.ListingSearchSettings.showfiltercounty.ToString
                    configSetting.DataType = GetType(Boolean)
                    configSetting.Description = "Would you like to show the County Filter tool in the Search?"
                    configSetting.SettingDisplayName = "County Filter"
                    configSetting.SettingSubGroup = "Extras"
                    configSetting.SettingValue = False
                    configSetting.Internal = Not userMgr.HasBelbenixLocalLocationBasedFilter
                ' State filter, set up exactly like the other location filters.
                Case WC_ConfigSetting.ListingSearchSettings.showfilterstate.ToString
                    configSetting.DataType = GetType(Boolean)
                    configSetting.Description = "Would you like to show the State Filter tool in the Search?"
                    configSetting.SettingDisplayName = "State Filter"
                    configSetting.SettingSubGroup = "Extras"
                    configSetting.SettingValue = False
                    configSetting.Internal = Not userMgr.HasBelbenixLocalLocationBasedFilter
                ' Country filter, the last of the five entries whose Internal flag depends on
                ' userMgr.
                Case WC_ConfigSetting.ListingSearchSettings.showfiltercountry.ToString
                    configSetting.DataType = GetType(Boolean)
                    configSetting.Description = "Would you like to show the Country Filter tool in the Search?"
                    configSetting.SettingDisplayName = "Country Filter"
                    configSetting.SettingSubGroup = "Extras"
                    configSetting.SettingValue = False
                    configSetting.Internal = Not userMgr.HasBelbenixLocalLocationBasedFilter
                ' Text setting that limits directory results to one Entity ID. The empty default
                ' leaves the value unset, and the text is stored as entered with no format check
                ' here.
                Case WC_ConfigSetting.ListingSearchSettings.maintenance_filterentityid.ToString
                    configSetting.DataType = GetType(String)
                    configSetting.Description = "What Entity ID would you like to restrict the Directory results to?"
                    configSetting.SettingDisplayName = "Entity ID"
                    configSetting.SettingSubGroup = "Restrictions"
                    configSetting.SettingValue = ""
                ' Text setting that limits directory results to one Affiliation Code. Like the
                ' Entity ID restriction, it defaults to an empty string.
                Case WC_ConfigSetting.ListingSearchSettings.maintenance_filteraffiliationcode.ToString
                    configSetting.DataType = GetType(String)
                    configSetting.Description = "What Affiliation Code would you like to restrict the Directory results to?"
                    configSetting.SettingDisplayName = "Affiliation Code"
                    configSetting.SettingSubGroup = "Restrictions"
                    configSetting.SettingValue = ""
                ' Members Only defaults to True and the next case, Non-Members Only, defaults to
                ' False. They are two separate Boolean entries, each with its own default.
                Case WC_ConfigSetting.ListingSearchSettings.showmembersonly.ToString
                    configSetting.DataType = GetType(Boolean)
                    configSetting.Description = "Would you like to restrict Directory results to only display listings for Member Profiles?"
                    configSetting.SettingDisplayName = "Members Only"
                    configSetting.SettingSubGroup = "Restrictions"
                    configSetting.SettingValue = True
                ' Boolean with default False, paired with Members Only above under the
                ' Restrictions subgroup.
                Case WC_ConfigSetting.ListingSearchSettings.showNonmembersOnly.ToString
                    configSetting.DataType = GetType(Boolean)
                    configSetting.Description = "Would you like to restrict Directory results to only display listings for Non-Member Profiles?"
                    configSetting.SettingDisplayName = "Non-Members Only"
                    configSetting.SettingSubGroup = "Restrictions"
                    configSetting.SettingValue = False
                ' Boolean with default False. The warning explains that when this is off, only the
                ' Primary listing of a profile is shown.
                Case WC_ConfigSetting.ListingSearchSettings.showmultiplelistings.ToString
                    configSetting.DataType = GetType(Boolean)
                    configSetting.Description = "Would you like to allow profiles to have more than one listing?"
                    configSetting.DescriptionWarnings = "If no, the Primary listing will be the only listing displayed."
                    configSetting.SettingDisplayName = "Multiple Listings"
                    configSetting.SettingSubGroup = "Restrictions"
                    configSetting.SettingValue = False
                ' Organizations Only defaults to True and Individuals Only, the next case,
                ' defaults to False. This mirrors the members and non-members pair above.
                Case WC_ConfigSetting.ListingSearchSettings.ShowOrganizationsOnly.ToString
                    configSetting.DataType = GetType(Boolean)
                    configSetting.Description = "Would you like to restrict Directory results to only display listings for Organization Profiles?"
                    configSetting.SettingDisplayName = "Organizations Only"
                    configSetting.SettingSubGroup = "Restrictions"
                    configSetting.SettingValue = True
                ' Boolean with default False in the Restrictions subgroup. It is the counterpart
                ' of Organizations Only.
                Case WC_ConfigSetting.ListingSearchSettings.ShowIndividualsOnly.ToString
                    configSetting.DataType = GetType(Boolean)
                    configSetting.Description = "Would you like to restrict Directory results to only display listings for Individual Profiles?"
                    configSetting.SettingDisplayName = "Individuals Only"
                    configSetting.SettingSubGroup = "Restrictions"
                    configSetting.SettingValue = False
                ' The description is plain text followed by the output of GetProfileTypeHtml, so
                ' it is rebuilt each time this method runs. This is also the only case here that
                ' sets AssociationVerticalTypeId, tying the entry to the Association vertical
                ' type.
                Case WC_ConfigSetting.ListingSearchSettings.ProfileTypeIds.ToString
                    configSetting.DataType = GetType(String)
                    ' GetProfileTypeHtml is appended directly with no separator, so its output
                    ' follows the final period of the prompt immediately.
                    configSetting.Description = "Filter the directory by profile type ids. Provide a list of profile type ids separated by commas." & GetProfileTypeHtml()
                    configSetting.DescriptionWarnings = ""
                    configSetting.SettingDisplayName = "Profile Type Filter"
                    configSetting.SettingSubGroup = "Restrictions"
                    configSetting.SettingValue = ""
                    configSetting.AssociationVerticalTypeId = WC_AssociationInfo.VerticalType.Association
                ' Page title text with an empty default in the Extras subgroup.
                Case WC_ConfigSetting.ListingSearchSettings.pagetitle.ToString
                    configSetting.DataType = GetType(String)
                    configSetting.Description = "What text would you like the page title to be?"
                    configSetting.SettingDisplayName = "Page Title"
                    configSetting.SettingSubGroup = "Extras"
                    configSetting.SettingValue = ""
                ' The first of three HTML text settings. Each has MaxLength 5000 and ValueIsHTML
                ' True, and only this one also sets DescriptionAdditionalInfo to say where the
                ' text appears.
                Case WC_ConfigSetting.ListingSearchSettings.pageinstructionstext.ToString
                    configSetting.DataType = GetType(String)
                    configSetting.Description = "What instruction text would you like to be displayed on the search page?"
                    configSetting.DescriptionAdditionalInfo = "This text appears between the navigation links and the search box."
                    configSetting.SettingDisplayName = "Page Instructions Text"
                    configSetting.SettingSubGroup = "Extras"
                    configSetting.SettingValue = ""
                    configSetting.MaxLength = 5000
                    configSetting.ValueIsHTML = True
                ' Right column text with the same 5000 length limit and HTML flag as the page
                ' instructions.
                Case WC_ConfigSetting.ListingSearchSettings.RightColumnsText.ToString
                    configSetting.DataType = GetType(String)
                    configSetting.Description = "What text would you like to appear in the right column of the Directory page?"
                    configSetting.SettingDisplayName = "Right Column Text"
                    configSetting.SettingSubGroup = "Extras"
                    configSetting.SettingValue = ""
                    configSetting.MaxLength = 5000
                    configSetting.ValueIsHTML = True
                ' Footer text, the third HTML setting with a 5000 length limit and an empty
                ' default.
                Case WC_ConfigSetting.ListingSearchSettings.FooterText.ToString
                    configSetting.DataType = GetType(String)
                    configSetting.Description = "What text would you like to appear in the footer of the Directory page?"
                    configSetting.SettingDisplayName = "Footer Text"
                    configSetting.SettingSubGroup = "Extras"
                    configSetting.SettingValue = ""
                    configSetting.MaxLength = 5000
                    configSetting.ValueIsHTML = True
                ' String default "StandardCategories_and_Categories", with choices supplied by
                ' GetPickList_CategoryListTypes. This case and the two Quicklinks cases after it
                ' assign SettingValue before the description.
                Case WC_ConfigSetting.ListingSearchSettings.PickListQuicklinksCategoryListTypes.ToString
                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "StandardCategories_and_Categories"
                    configSetting.Description = "What type of Category List would you like to show in the Quicklinks section?"
                    configSetting.SettingDisplayName = "Category List Type"
                    configSetting.SettingSubGroup = "Extras"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CategoryListTypes
                ' Integer with default 2 and bounds 1 to 3, so the default sits in the middle of
                ' the range. Unlike the next case, no picklist is attached.
                Case WC_ConfigSetting.ListingSearchSettings.QuicklinksNumberOfColumns.ToString
                    configSetting.DataType = GetType(Integer)
                    configSetting.SettingValue = 2
                    configSetting.Description = "How many columns should the Category List show?"
                    configSetting.SettingDisplayName = "Number of Columns"
                    configSetting.SettingSubGroup = "Extras"
                    configSetting.MinNumberValue = 1
                    configSetting.MaxNumberValue = 3
                ' Integer with default 3, which is the upper bound of its range of 0 to 3. It has
                ' both a picklist and Min and Max values, and 0 is the lowest value these bounds
                ' allow.
                Case WC_ConfigSetting.ListingSearchSettings.QuicklinksNumberOfCategories.ToString
                    configSetting.DataType = GetType(Integer)
                    configSetting.SettingValue = 3
                    configSetting.Description = "How many categories should be listed under each Standard Category in the Quicklinks section?"
                    configSetting.SettingDisplayName = "Categories per Standard Category"
                    configSetting.SettingSubGroup = "Extras"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_MaxCategoriesToShow
                    configSetting.MinNumberValue = 0
                    configSetting.MaxNumberValue = 3
                ' Sets the default page template. The picklist comes from
                ' GetMasterPageNameValueList, which is given every master page name plus the
                ' custom master folder path below. The empty default leaves no template chosen.
                Case WC_ConfigSetting.ListingSearchSettings.TemplateName.ToString
                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    configSetting.Description = "Please select the default Page Template."
                    configSetting.DescriptionWarnings = "Changing this setting will change your site's appearance in the Directory."
                    configSetting.SettingDisplayName = "Page Template and Layout"
                    configSetting.SettingSubGroup = "Page Template"
                    ' The second argument is an app-relative path starting with "~", passed as-is
                    ' to GetMasterPageNameValueList along with the full master page name list.
                    configSetting.ValuesPicklist = GetMasterPageNameValueList(WC_ConfigSetting.GetPickList_AllMasterPageNames,
                                                                                "~/external/wcpages/v12/master/custom")
                ' Internal is set to True here with no condition, unlike the location filters,
                ' whose Internal flag depends on the license check.
                Case WC_ConfigSetting.ListingSearchSettings.TemplateCustomThemeURL.ToString
                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    configSetting.Description = "Point to a Belbenix Theme.  This Belbenix Theme will be pulled in and saved over the top of the Page Template file, above."
                    configSetting.SettingDisplayName = "Custom Theme URL"
                    configSetting.SettingSubGroup = "Page Template"
                    configSetting.Internal = True
                ' Boolean with default True. The warning notes that hiding the right column turns
                ' off some banner ads, which links this setting to the banner positions below.
                Case WC_ConfigSetting.ListingSearchSettings.ShowContentMainRight.ToString
                    configSetting.DataType = GetType(Boolean)
                    configSetting.Description = "Would you like to show the right column of the Directory?"
                    configSetting.DescriptionWarnings = "Hiding the right column will disable some banner ads."
                    configSetting.SettingDisplayName = "Show Right Column"
                    configSetting.SettingSubGroup = "Page Template"
                    configSetting.SettingValue = True
                ' The five navigation link toggles, from here through All Categories, are all
                ' Boolean, default True and in the Navigation subgroup.
                Case WC_ConfigSetting.ListingSearchSettings.ShowLinkSearch.ToString
                    configSetting.DataType = GetType(Boolean)
                    configSetting.Description = "Would you like to show a link to the Directory landing page?"
                    configSetting.SettingDisplayName = "Search Link"
                    configSetting.SettingSubGroup = "Navigation"
                    configSetting.SettingValue = True
                ' Advanced Search link, shown by default like the other navigation links.
                Case WC_ConfigSetting.ListingSearchSettings.ShowLinkAdvancedSearch.ToString
                    configSetting.DataType = GetType(Boolean)
                    configSetting.Description = "Would you like to show a link to the Advanced Search page?"
                    configSetting.SettingDisplayName = "Advanced Search Link"
                    configSetting.SettingSubGroup = "Navigation"
                    configSetting.SettingValue = True
                ' New Members link, default True.
                Case WC_ConfigSetting.ListingSearchSettings.ShowLinkNewMembers.ToString
                    configSetting.DataType = GetType(Boolean)
                    configSetting.Description = "Would you like to show a link to a list of New Members?"
                    configSetting.SettingDisplayName = "New Members Link"
                    configSetting.SettingSubGroup = "Navigation"
                    configSetting.SettingValue = True
                ' Coupons list link, default True.
                Case WC_ConfigSetting.ListingSearchSettings.ShowLinkCoupons.ToString
                    configSetting.DataType = GetType(Boolean)
                    configSetting.Description = "Would you like to show a link to the Coupons list page?"
                    configSetting.SettingDisplayName = "Coupons Link"
                    configSetting.SettingSubGroup = "Navigation"
                    configSetting.SettingValue = True
                ' All Categories link, the last navigation toggle, default True.
                Case WC_ConfigSetting.ListingSearchSettings.ShowLinkAllCategories.ToString
                    configSetting.DataType = GetType(Boolean)
                    configSetting.Description = "Would you like to show a link to the All Categories page?"
                    configSetting.SettingDisplayName = "All Categories Link"
                    configSetting.SettingSubGroup = "Navigation"
                    configSetting.SettingValue = True
                ' Each banner position's default value is its own setting name, for example
                ' "Square1". Each position calls WC_BannersManager.GetDirectoryBannerNameList on
                ' its own, so the list is fetched three times per run.
                Case WC_ConfigSetting.ListingSearchSettings.Square1.ToString
                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "Square1"
                    configSetting.Description = "Please select banner name for position 1."
                    configSetting.SettingDisplayName = "Banner Position 1"
                    configSetting.SettingSubGroup = "Banners"
                    configSetting.ValuesPicklist = WC_BannersManager.GetDirectoryBannerNameList()
                ' Banner position 2 defaults to "Square2" and uses the same banner name picklist
                ' as position 1.
                Case WC_ConfigSetting.ListingSearchSettings.Square2.ToString
                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "Square2"
                    configSetting.Description = "Please select banner name for position 2."
                    configSetting.SettingDisplayName = "Banner Position 2"
                    configSetting.SettingSubGroup = "Banners"
                    configSetting.ValuesPicklist = WC_BannersManager.GetDirectoryBannerNameList()
                ' Banner position 3 defaults to "Square3", with the same picklist call again.
                Case WC_ConfigSetting.ListingSearchSettings.Square3.ToString
                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "Square3"
                    configSetting.Description = "Please select banner name for position 3."
                    configSetting.SettingDisplayName = "Banner Position 3"
                    configSetting.SettingSubGroup = "Banners"
                    configSetting.ValuesPicklist = WC_BannersManager.GetDirectoryBannerNameList()
                ' Integer banner height with a default of 250 pixels. The three height cases
                ' differ only in their position number.
                Case WC_ConfigSetting.ListingSearchSettings.Square1Height.ToString
                    configSetting.DataType = GetType(Integer)
                    configSetting.SettingValue = "Square1Height"
                    configSetting.Description = "Please select a banner height (in pixels) for position 1."
                    configSetting.SettingDisplayName = "Banner Position 1 Height"
                    configSetting.SettingSubGroup = "Banners"
                    configSetting.SettingValue = 250
                ' Height for position 2, which also defaults to 250 pixels.
                Case WC_ConfigSetting.ListingSearchSettings.Square2Height.ToString
                    configSetting.DataType = GetType(Integer)
                    configSetting.SettingValue = "Square2Height"
                    configSetting.Description = "Please select a banner height (in pixels) for position 2."
                    configSetting.SettingDisplayName = "Banner Position 2 Height"
                    configSetting.SettingSubGroup = "Banners"
                    configSetting.SettingValue = 250
                ' Height for position 3, which also defaults to 250 pixels.
                Case WC_ConfigSetting.ListingSearchSettings.Square3Height.ToString
                    configSetting.DataType = GetType(Integer)
                    configSetting.SettingValue = "Square3Height"
                    configSetting.Description = "Please select a banner height (in pixels) for position 3."
                    configSetting.SettingDisplayName = "Banner Position 3 Height"
                    configSetting.SettingSubGroup = "Banners"
                    configSetting.SettingValue = 250
                ' Integer banner width with a default of 300 pixels. With the height above,
                ' position 1 defaults to 300 by 250.
                Case WC_ConfigSetting.ListingSearchSettings.Square1Width.ToString
                    configSetting.DataType = GetType(Integer)
                    configSetting.SettingValue = "Square1Width"
                    configSetting.Description = "Please select a banner width (in pixels) for position 1."
                    configSetting.SettingDisplayName = "Banner Position 1 Width"
                    configSetting.SettingSubGroup = "Banners"
                    configSetting.SettingValue = 300
                ' Width for position 2, default 300 pixels, matching position 1.
                Case WC_ConfigSetting.ListingSearchSettings.Square2Width.ToString
                    configSetting.DataType = GetType(Integer)
                    configSetting.SettingValue = "Square2Width"
                    configSetting.Description = "Please select a banner width (in pixels) for position 2."
                    configSetting.SettingDisplayName = "Banner Position 2 Width"
                    configSetting.SettingSubGroup = "Banners"
                    configSetting.SettingValue = 300
                ' Width for position 3, default 300 pixels, the last of the six banner size
                ' entries.
                Case WC_ConfigSetting.ListingSearchSettings.Square3Width.ToString
                    configSetting.DataType = GetType(Integer)
                    configSetting.SettingValue = "Square3Width"
                    configSetting.Description = "Please select a banner width (in pixels) for position 3."
                    configSetting.SettingDisplayName = "Banner Position 3 Width"
                    configSetting.SettingSubGroup = "Banners"
                    configSetting.SettingValue = 300
                ' The first of four entries in the Map subgroup, which control whether a map
                ' appears on the listing search page and how it looks.
                Case WC_ConfigSetting.ListingSearchSettings.ShowGoogleMap.ToString
                    configSetting.DataType = GetType(Boolean)
                    configSetting.Description = "Shows google maps on the listing search page."
                    configSetting.SettingDisplayName = "Show Google Map"
                    configSetting.SettingSubGroup = "Map"
                    configSetting.SettingValue = ""
                ' API key string with an empty default. The description tells the user the map
                ' will not be visible without this key.
                Case WC_ConfigSetting.ListingSearchSettings.GoogleMapsAPIKey.ToString
                    configSetting.DataType = GetType(String)
                    configSetting.Description = "Please provide a Google Maps API Key?  NOTE:  Map will not be visible without this key."
                    configSetting.SettingDisplayName = "Google Maps API Key"
                    configSetting.SettingSubGroup = "Map"
                    configSetting.SettingValue = ""
                ' Locator icon chosen from GetPickList_GoogleMapsLocatorIcon, empty by default.
                ' The warning says that the custom image choice needs support to be arranged.
                Case WC_ConfigSetting.ListingSearchSettings.GoogleMapsLocatorIconID.ToString
                    configSetting.DataType = GetType(String)
                    configSetting.Description = "Please specify a Google Maps locator icon"
                    configSetting.DescriptionWarnings = """Custom Image"" is a special feature.  Please contact BelbeNix Support if you would like to use this feature."
                    configSetting.SettingDisplayName = "Google Maps Locator Icon"
                    configSetting.SettingSubGroup = "Map"
                    configSetting.SettingValue = ""
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_GoogleMapsLocatorIcon
                ' Boolean with default False, so map marker info windows leave out listing details
                ' unless this is turned on.
                Case WC_ConfigSetting.ListingSearchSettings.EnableMapInfoWindowListingDetails.ToString
                    configSetting.DataType = GetType(Boolean)
                    configSetting.Description = "Details shown include display name, listing logo, listing address, short description, and a link to the listing's details page."
                    configSetting.DescriptionWarnings = ""
                    configSetting.SettingDisplayName = "Show Listing Details in Map Marker Info Window"
                    configSetting.SettingSubGroup = "Map"
                    configSetting.SettingValue = False
            End Select
        Next
        ' Returns the same list received at the start. Matched entries now carry their metadata,
        ' and any entry whose name matched no case is returned exactly as
        ' GetInitalConfigSettingsList produced it.
        Return returnList

    End Function


#End Region

End Class
