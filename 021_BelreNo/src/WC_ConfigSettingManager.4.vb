' Builds the configuration settings for the Directory category page by filling in each setting's
' metadata and default value. GetListingCategoriesSettings gets a list from
' GetInitalConfigSettingsList and walks it once. It matches each item's enum name against the
' ListingCategoriesSettings members and writes type, wording, sub-group, default and any limits,
' picklist or HTML flag onto that same object. The settings fall into five sub-groups:
' Restrictions, Extras, Page Template, Navigation and Banners. The eCommerce region declares
' nothing.
Imports WelviNo

Partial Public Class WC_ConfigSettingManager
    Inherits WC_DataManagerBase

#Region "Directory"
    ''' <summary>
    ''' Returns the same list instance that GetInitalConfigSettingsList produced, with its items
    ''' changed in place rather than copied. An item whose name matches none of the branches passes
    ''' through untouched, keeping whatever that method gave it. An empty list comes back empty.
    ''' Each call builds fresh picklists from the master page and banner helpers, so results reflect
    ''' the data at call time.
    ''' </summary>
    Private Function GetListingCategoriesSettings() As List(Of WC_ConfigSetting)
        Dim lstSettings As List(Of WC_ConfigSetting) = GetInitalConfigSettingsList()

        ' Only properties of each element are assigned inside the loop; the list itself is never
        ' added to or removed from, so enumerating it with For Each while changing the items does
        ' not invalidate the enumerator.
        For Each newSetting As WC_ConfigSetting In lstSettings
            ' Matching is done on the enum member's name as text, not on the enum value, so each
            ' branch compares this string with the ToString of one ListingCategoriesSettings
            ' member.
            Dim settingName As String = newSetting.SettingNameEnumObject.ToString()
            ' The ElseIf chain stops at the first match, and every branch tests a different member
            ' name, so at most one branch runs for any setting. To add a setting, add its enum
            ' member and a new ElseIf with the same set of assignments.
            If settingName = WC_ConfigSetting.ListingCategoriesSettings.vw_category_require_member_login.ToString() Then
                newSetting.DataType = GetType(Boolean)
                newSetting.Description = "Would you like to require a Member login to access this page?"
                newSetting.SettingDisplayName = "Require Authentication"
                newSetting.SettingSubGroup = "Restrictions"
                ' Defaults to False, so the category page is reachable without a Member login
                ' unless an administrator turns this on.
                newSetting.SettingValue = False
            ElseIf settingName = WC_ConfigSetting.ListingCategoriesSettings.vw_category_restrict_entity_id.ToString() Then
                newSetting.DataType = GetType(String)
                newSetting.Description = "What Entity ID would you like to restrict the Directory results to?"
                newSetting.SettingDisplayName = "Entity ID"
                newSetting.SettingSubGroup = "Restrictions"
                newSetting.SettingValue = ""
            ElseIf settingName = WC_ConfigSetting.ListingCategoriesSettings.vw_category_restrict_affiliation_code.ToString() Then
                newSetting.DataType = GetType(String)
                newSetting.Description = "What Affiliation Code would you like to restrict the Directory results to?"
                newSetting.SettingDisplayName = "Affiliation Code"
                newSetting.SettingSubGroup = "Restrictions"
                newSetting.SettingValue = ""
            ElseIf settingName = WC_ConfigSetting.ListingCategoriesSettings.vw_category_show_member_only.ToString() Then
                newSetting.DataType = GetType(Boolean)
                newSetting.Description = "Would you like to restrict Directory results to only display listings for Member Profiles?"
                newSetting.SettingDisplayName = "Members Only"
                newSetting.SettingSubGroup = "Restrictions"
                newSetting.SettingValue = True
            ElseIf settingName = WC_ConfigSetting.ListingCategoriesSettings.vw_category_show_non_member_only.ToString() Then
                newSetting.DataType = GetType(Boolean)
                newSetting.Description = "Would you like to restrict Directory results to only display listings for Non-Member Profiles?"
                newSetting.SettingDisplayName = "Non-Members Only"
                newSetting.SettingSubGroup = "Restrictions"
                newSetting.SettingValue = False
            ElseIf settingName = WC_ConfigSetting.ListingCategoriesSettings.vw_category_show_primary_listing_only.ToString() Then
                newSetting.DataType = GetType(Boolean)
                newSetting.Description = "Would you like to restrict Directory results to Primary Listings Only?"
                newSetting.SettingDisplayName = "Primary Listings Only"
                newSetting.SettingSubGroup = "Restrictions"
                newSetting.SettingValue = False
            ElseIf settingName = WC_ConfigSetting.ListingCategoriesSettings.vw_category_show_organization_only.ToString() Then
                newSetting.DataType = GetType(Boolean)
                newSetting.Description = "Would you like to restrict Directory results to only display listings for Organization Profiles?"
                newSetting.SettingDisplayName = "Organizations Only"
                newSetting.SettingSubGroup = "Restrictions"
                newSetting.SettingValue = True
            ElseIf settingName = WC_ConfigSetting.ListingCategoriesSettings.vw_category_show_individual_only.ToString() Then
                newSetting.DataType = GetType(Boolean)
                newSetting.Description = "Would you like to restrict Directory results to only display listings for Individual Profiles?"
                newSetting.SettingDisplayName = "Individuals Only"
                newSetting.SettingSubGroup = "Restrictions"
                newSetting.SettingValue = False
            ElseIf settingName = WC_ConfigSetting.ListingCategoriesSettings.vw_category_profile_type_id.ToString() Then
                newSetting.DataType = GetType(String)
                ' The text returned by GetProfileTypeHtml is appended straight after the sentence.
                ' The description therefore carries that extra content along with the plain
                ' instructions.
                newSetting.Description = "Filter the directory by profile type ids. Provide a list of profile type ids separated by commas." & GetProfileTypeHtml()
                newSetting.DescriptionWarnings = ""
                newSetting.SettingDisplayName = "Profile Type Filter"
                newSetting.SettingSubGroup = "Restrictions"
                newSetting.SettingValue = ""
                ' AssociationVerticalTypeId is set only in this branch of the method, which ties
                ' the Profile Type Filter to the Association vertical type.
                newSetting.AssociationVerticalTypeId = WC_AssociationInfo.VerticalType.Association
            ElseIf settingName = WC_ConfigSetting.ListingCategoriesSettings.vw_category_page_text.ToString() Then
                newSetting.DataType = GetType(String)
                newSetting.Description = "What instruction text would you like to be displayed on the category page?"
                ' DescriptionAdditionalInfo is set only in this branch. It places the text between
                ' the navigation links and the category results.
                newSetting.DescriptionAdditionalInfo = "This text appears between the navigation links and the category results."
                newSetting.SettingDisplayName = "Page Instructions Text"
                newSetting.SettingSubGroup = "Extras"
                newSetting.SettingValue = ""
                newSetting.ValueIsHTML = True
            ElseIf settingName = WC_ConfigSetting.ListingCategoriesSettings.vw_category_right_text.ToString() Then
                newSetting.DataType = GetType(String)
                newSetting.Description = "What text would you like to appear in the right column of the Directory page?"
                newSetting.SettingDisplayName = "Right Column Text"
                newSetting.SettingSubGroup = "Extras"
                newSetting.SettingValue = ""
                ' Caps the right column text at 5000, the same limit the footer text gets below.
                newSetting.MaxLength = 5000
                newSetting.ValueIsHTML = True
            ElseIf settingName = WC_ConfigSetting.ListingCategoriesSettings.vw_category_footer_text.ToString() Then
                newSetting.DataType = GetType(String)
                newSetting.Description = "What text would you like to appear in the footer of the Directory page?"
                newSetting.SettingDisplayName = "Footer Text"
                newSetting.SettingSubGroup = "Extras"
                newSetting.SettingValue = ""
                newSetting.MaxLength = 5000
                newSetting.ValueIsHTML = True
            ElseIf settingName = WC_ConfigSetting.ListingCategoriesSettings.vw_category_columns.ToString() Then
                newSetting.DataType = GetType(Integer)
                newSetting.SettingValue = 2
                newSetting.Description = "How many columns should the Category List show?"
                newSetting.SettingDisplayName = "Number of Columns"
                newSetting.SettingSubGroup = "Extras"
                newSetting.MinNumberValue = 1
                newSetting.MaxNumberValue = 3
            ElseIf settingName = WC_ConfigSetting.ListingCategoriesSettings.vw_category_page_template_name.ToString() Then
                newSetting.DataType = GetType(String)
                newSetting.SettingValue = ""
                newSetting.Description = "Please select the default Page Template."
                newSetting.DescriptionWarnings = "Changing this setting will remove your site's appearance from the Directory."
                newSetting.SettingDisplayName = "Page Template and Layout"
                newSetting.SettingSubGroup = "Page Template"
                ' The picklist comes from GetMasterPageNameValueList, which receives every master
                ' page name from GetPickList_AllMasterPageNames together with the custom master
                ' folder path given as the second argument.
                newSetting.ValuesPicklist = GetMasterPageNameValueList(WC_ConfigSetting.GetPickList_AllMasterPageNames(), "~/external/wcpages/v12/master/custom")
            ElseIf settingName = WC_ConfigSetting.ListingCategoriesSettings.vw_category_show_right.ToString() Then
                newSetting.DataType = GetType(Boolean)
                newSetting.Description = "Would you like to show the right column of the Directory?"
                newSetting.DescriptionWarnings = "Hiding the right column will disable some banner ads."
                newSetting.SettingDisplayName = "Show Right Column"
                newSetting.SettingSubGroup = "Page Template"
                newSetting.SettingValue = True
            ElseIf settingName = WC_ConfigSetting.ListingCategoriesSettings.vw_category_show_search_link.ToString() Then
                newSetting.DataType = GetType(Boolean)
                newSetting.Description = "Would you like to show a link to the Directory landing page?"
                newSetting.SettingDisplayName = "Search Link"
                newSetting.SettingSubGroup = "Navigation"
                newSetting.SettingValue = True
            ElseIf settingName = WC_ConfigSetting.ListingCategoriesSettings.vw_category_show_search_advanced_link.ToString() Then
                newSetting.DataType = GetType(Boolean)
                newSetting.Description = "Would you like to show a link to the Advanced Search page?"
                newSetting.SettingDisplayName = "Advanced Search Link"
                newSetting.SettingSubGroup = "Navigation"
                newSetting.SettingValue = True
            ElseIf settingName = WC_ConfigSetting.ListingCategoriesSettings.vw_category_show_new_membership_link.ToString() Then
                newSetting.DataType = GetType(Boolean)
                newSetting.Description = "Would you like to show a link to a list of New Members?"
                newSetting.SettingDisplayName = "New Members Link"
                newSetting.SettingSubGroup = "Navigation"
                newSetting.SettingValue = True
            ElseIf settingName = WC_ConfigSetting.ListingCategoriesSettings.vw_category_show_coupon_link.ToString() Then
                newSetting.DataType = GetType(Boolean)
                newSetting.Description = "Would you like to show a link to the Coupons list page?"
                newSetting.SettingDisplayName = "Coupons Link"
                newSetting.SettingSubGroup = "Navigation"
                newSetting.SettingValue = True
            ElseIf settingName = WC_ConfigSetting.ListingCategoriesSettings.vw_category_show_all_category_link.ToString() Then
                newSetting.DataType = GetType(Boolean)
                newSetting.Description = "Would you like to show a link to the All Categories page?"
                newSetting.SettingDisplayName = "All Categories Link"
                newSetting.SettingSubGroup = "Navigation"
                newSetting.SettingValue = True
            ElseIf settingName = WC_ConfigSetting.ListingCategoriesSettings.vw_category_env_rightsquare1.ToString() Then
                newSetting.DataType = GetType(String)
                newSetting.SettingValue = "Square1"
                newSetting.Description = "Please select banner for position 1."
                newSetting.SettingDisplayName = "Banner Position 1"
                newSetting.SettingSubGroup = "Banners"
                newSetting.ValuesPicklist = WC_BannersManager.GetDirectoryBannerNameList()
            ElseIf settingName = WC_ConfigSetting.ListingCategoriesSettings.vw_category_env_rightsquare2.ToString() Then
                newSetting.DataType = GetType(String)
                newSetting.SettingValue = "Square2"
                newSetting.Description = "Please select banner for position 2."
                newSetting.SettingDisplayName = "Banner Position 2"
                newSetting.SettingSubGroup = "Banners"
                newSetting.ValuesPicklist = WC_BannersManager.GetDirectoryBannerNameList()
            ElseIf settingName = WC_ConfigSetting.ListingCategoriesSettings.vw_category_env_rightsquare3.ToString() Then
                newSetting.DataType = GetType(String)
                newSetting.SettingValue = "Square3"
                newSetting.Description = "Please select banner for position 3."
                newSetting.SettingDisplayName = "Banner Position 3"
                newSetting.SettingSubGroup = "Banners"
                newSetting.ValuesPicklist = WC_BannersManager.GetDirectoryBannerNameList()
            ElseIf settingName = WC_ConfigSetting.ListingCategoriesSettings.vw_category_env_rightsquare1height.ToString() Then
                newSetting.DataType = GetType(Integer)
                newSetting.SettingValue = "Square1Height"
                newSetting.Description = "Please select banner height for position 1."
                newSetting.SettingDisplayName = "Banner Position 1 Height"
                newSetting.SettingSubGroup = "Banners"
                newSetting.SettingValue = 250
            ElseIf settingName = WC_ConfigSetting.ListingCategoriesSettings.vw_category_env_rightsquare2height.ToString() Then
                newSetting.DataType = GetType(Integer)
                newSetting.SettingValue = "Square2Height"
                newSetting.Description = "Please select banner height for position 2."
                newSetting.SettingDisplayName = "Banner Position 2 Height"
                newSetting.SettingSubGroup = "Banners"
                newSetting.SettingValue = 250
            ElseIf settingName = WC_ConfigSetting.ListingCategoriesSettings.vw_category_env_rightsquare3height.ToString() Then
                newSetting.DataType = GetType(Integer)
                newSetting.SettingValue = "Square3Height"
                newSetting.Description = "Please select banner height for position 3."
                newSetting.SettingDisplayName = "Banner Position 3 Height"
                newSetting.SettingSubGroup = "Banners"
                newSetting.SettingValue = 250
            ElseIf settingName = WC_ConfigSetting.ListingCategoriesSettings.vw_category_env_rightsquare1width.ToString() Then
                newSetting.DataType = GetType(Integer)
                newSetting.SettingValue = "Square1Width"
                newSetting.Description = "Please select banner width for position 1."
                newSetting.SettingDisplayName = "Banner Position 1 Width"
                newSetting.SettingSubGroup = "Banners"
                newSetting.SettingValue = 300
            ElseIf settingName = WC_ConfigSetting.ListingCategoriesSettings.vw_category_env_rightsquare2width.ToString() Then
                newSetting.DataType = GetType(Integer)
                newSetting.SettingValue = "Square2Width"
                newSetting.Description = "Please select banner width for position 2."
                newSetting.SettingDisplayName = "Banner Position 2 Width"
                newSetting.SettingSubGroup = "Banners"
                newSetting.SettingValue = 300
            ElseIf settingName = WC_ConfigSetting.ListingCategoriesSettings.vw_category_env_rightsquare3width.ToString() Then
                newSetting.DataType = GetType(Integer)
                newSetting.SettingValue = "Square3Width"
                newSetting.Description = "Please select banner width for position 3."
                newSetting.SettingDisplayName = "Banner Position 3 Width"
                newSetting.SettingSubGroup = "Banners"
                newSetting.SettingValue = 300
            End If

        Next

        ' Hands back the list received at the start, so any reference to it held elsewhere sees
        ' the same updated objects.
        Return lstSettings
    End Function

#End Region

#Region "eCommerce"


#End Region

End Class
