' Fills in the default definition of each mobile web app setting: its data type, prompt, display
' name, sub-group, starting value and, where needed, a picklist or image and color flags. A single
' loop walks the list from GetInitalConfigSettingsList and uses a Select Case on the string form
' of each item's SettingNameEnumObject, matched against the names of the
' WC_ConfigSetting.MobileWebAppSettings members. Items are changed in place and the same list is
' returned. The cases cover ten numbered navigation items with the same eleven fields each, then
' groups for images, colors, social media, organization info and the splash page.
Imports WelviNo

Partial Public Class WC_ConfigSettingManager
    Inherits WC_DataManagerBase

#Region "Mobile Web App Setting Methods"

    ''' <summary>
    ''' Returns the list of the value for Mobile Web App Settings for autopopulating the blank values in the configuration setting table.
    ''' </summary>
    Private Function GetMobileWebAppSettings() As List(Of WC_ConfigSetting)
        ' The list comes from the shared initial-settings builder and is the object that is
        ' returned at the end. Nothing here creates or removes items. Each entry keeps its
        ' identity and is only decorated with metadata and a default value, so callers holding
        ' references to these same objects see the changes.
        Dim list = GetInitalConfigSettingsList()
        ' One pass is enough because each setting is handled on its own. No case reads or depends
        ' on another item, so the order of the list does not change the result. An empty list
        ' passes through unchanged and is returned empty.
        For Each config In list
            ' Internal is set before the Select Case so that every item ends up internal,
            ' including those whose name matches no case and the many case blocks below that never
            ' assign Internal themselves. The per-case assignments to True for nav items 01 and 02
            ' give the same value again. To make a single setting non-internal, its case must set
            ' Internal to False explicitly, because this line runs first and a later case
            ' assignment wins.
            config.Internal = True
            ' Matching is done on strings: the item's SettingNameEnumObject is turned into text
            ' and compared with the text of each MobileWebAppSettings member. An item whose name
            ' equals no case label falls out of the Select Case untouched, apart from the Internal
            ' flag. A renamed enum member therefore silently stops receiving its defaults until
            ' its case label is renamed to match.
            Select Case config.SettingNameEnumObject.ToString
                ' Nav Item 01 is one of the navigation items that ship populated and visible. Its
                ' eleven settings share the sub-group "Nav Item 01", which is how its URL, title,
                ' subtitle, target, CSS, alt text, icon, visibility flags and sort order are
                ' grouped together. Nav items 07 to 10 follow the same field layout.
                Case WC_ConfigSetting.MobileWebAppSettings.nav01URL.ToString
                    config.DataType = GetType(String)
                    config.Description = "What is the URL for this link (Root-relative links should begin with a # sign)?"
                    config.SettingDisplayName = "URL"
                    config.SettingSubGroup = "Nav Item 01"
                    ' The default URL starts with "#/", which matches the rule in the description
                    ' that root-relative links begin with a # sign. The populated items 07 to 10
                    ' use the same "#/mobile/..." form for their default pages.
                    config.SettingValue = "#/mobile/directorysearch.aspx"
                    config.Internal = True
                Case WC_ConfigSetting.MobileWebAppSettings.nav01Title.ToString
                    config.DataType = GetType(String)
                    config.Description = "What is the Title for this link?"
                    config.SettingDisplayName = "Title"
                    config.SettingSubGroup = "Nav Item 01"
                    config.SettingValue = "Directory Search"
                    config.Internal = True
                Case WC_ConfigSetting.MobileWebAppSettings.nav01SubTitle.ToString
                    config.DataType = GetType(String)
                    config.Description = "What is the Sub Title for this link?"
                    config.SettingDisplayName = "Sub Title"
                    config.SettingSubGroup = "Nav Item 01"
                    config.SettingValue = "Find and contact local businesses."
                    config.Internal = True
                ' Every LinkTarget setting in this method defaults to "_self" and takes its
                ' allowed values from GetPickList_LinkTarget. The value is therefore chosen from a
                ' fixed list rather than typed freely, and the default must be one of the entries
                ' that picklist offers.
                Case WC_ConfigSetting.MobileWebAppSettings.nav01LinkTarget.ToString
                    config.DataType = GetType(String)
                    config.Description = "Should the link open a new window?"
                    config.SettingDisplayName = "Link Target"
                    config.SettingSubGroup = "Nav Item 01"
                    config.SettingValue = "_self"
                    ' The picklist is attached per setting rather than per data type, so only the
                    ' LinkTarget and Icon fields of each nav item, plus the background image and
                    ' background CSS settings, get one. Other string settings remain free text.
                    config.ValuesPicklist = WC_ConfigSetting.GetPickList_LinkTarget
                    config.Internal = True
                ' The CSS ID and CSS Class of each nav item default to the same string. For Nav
                ' Item 01 both are "MainNav_BusinessDirectory", so a stylesheet can target the
                ' link either by id or by class with the same name.
                Case WC_ConfigSetting.MobileWebAppSettings.nav01CSSID.ToString
                    config.DataType = GetType(String)
                    config.Description = "CSS ID for the link?"
                    config.SettingDisplayName = "CSS ID"
                    config.SettingSubGroup = "Nav Item 01"
                    config.SettingValue = "MainNav_BusinessDirectory"
                    config.Internal = True
                Case WC_ConfigSetting.MobileWebAppSettings.nav01CSSClass.ToString
                    config.DataType = GetType(String)
                    config.Description = "CSS Class for the link?"
                    config.SettingDisplayName = "CSS Class"
                    config.SettingSubGroup = "Nav Item 01"
                    config.SettingValue = "MainNav_BusinessDirectory"
                    config.Internal = True
                Case WC_ConfigSetting.MobileWebAppSettings.nav01AltText.ToString
                    config.DataType = GetType(String)
                    config.Description = "ALT Text for the link?"
                    config.SettingDisplayName = "ALT Text"
                    config.SettingSubGroup = "Nav Item 01"
                    config.SettingValue = "Business Directory Search"
                    config.Internal = True
                ' Icon defaults are file names chosen from GetPickList_MobileWebAppIcons rather
                ' than paths. Nav Item 01 uses "Search.png", the unpopulated items 02 to 06 and
                ' item 10 use "Info.png", and items 07, 08 and 09 use "Calendar.png", "Feed.png"
                ' and "Discount.png".
                Case WC_ConfigSetting.MobileWebAppSettings.nav01Icon.ToString
                    config.DataType = GetType(String)
                    config.Description = "Icon image for the link?"
                    config.SettingDisplayName = "Icon"
                    config.SettingSubGroup = "Nav Item 01"
                    config.SettingValue = "Search.png"
                    config.ValuesPicklist = WC_ConfigSetting.GetPickList_MobileWebAppIcons
                    config.Internal = True
                ' The two Boolean flags are stored separately, so a link can be shown in the top
                ' navigation, the home page navigation, both or neither. Nav Item 01 defaults to
                ' both True. The literal assigned is the Boolean True, which agrees with the
                ' Boolean DataType set just above.
                Case WC_ConfigSetting.MobileWebAppSettings.nav01Visible.ToString
                    config.DataType = GetType(Boolean)
                    config.Description = "Show this link in the top Navigation?"
                    config.SettingDisplayName = "Visible"
                    config.SettingSubGroup = "Nav Item 01"
                    config.SettingValue = True
                    config.Internal = True
                ' This flag controls the home page navigation only. It shares the display name
                ' "Visible" and the sub-group with the top-navigation flag, and the two differ in
                ' their description text and enum name.
                Case WC_ConfigSetting.MobileWebAppSettings.nav01HomePageVisible.ToString
                    config.DataType = GetType(Boolean)
                    config.Description = "Show this link in the home page Navigation?"
                    config.SettingDisplayName = "Visible"
                    config.SettingSubGroup = "Nav Item 01"
                    config.SettingValue = True
                    config.Internal = True
                ' Sort orders are Integers that equal the nav item's number: Nav Item 01 gets 1,
                ' and the pattern continues up to Nav Item 10 with 10. With the defaults, ordering
                ' the items by this value reproduces their numbering.
                Case WC_ConfigSetting.MobileWebAppSettings.nav01SortOrder.ToString
                    config.DataType = GetType(Integer)
                    config.Description = "Sort order for the navigation item?"
                    config.SettingDisplayName = "Sort Order"
                    config.SettingSubGroup = "Nav Item 01"
                    config.SettingValue = 1
                    config.Internal = True
                ' Nav items 02 through 06 are placeholder links. Their URL, Title, Sub Title and
                ' ALT Text default to empty strings and both visibility flags default to False, so
                ' they stay hidden until someone fills them in. They still receive a LinkTarget,
                ' CSS names, an icon and a sort order.
                Case WC_ConfigSetting.MobileWebAppSettings.nav02URL.ToString
                    config.DataType = GetType(String)
                    config.Description = "What is the URL for this link (Root-relative links should begin with a # sign)?"
                    config.SettingDisplayName = "URL"
                    config.SettingSubGroup = "Nav Item 02"
                    ' An empty default URL is paired with Visible = False further down, so the
                    ' placeholder does not appear in either navigation until a URL is set and the
                    ' item is switched on.
                    config.SettingValue = ""
                    config.Internal = True
                Case WC_ConfigSetting.MobileWebAppSettings.nav02Title.ToString
                    config.DataType = GetType(String)
                    config.Description = "What is the Title for this link?"
                    config.SettingDisplayName = "Title"
                    config.SettingSubGroup = "Nav Item 02"
                    config.SettingValue = ""
                    config.Internal = True
                Case WC_ConfigSetting.MobileWebAppSettings.nav02SubTitle.ToString
                    config.DataType = GetType(String)
                    config.Description = "What is the Title for this link?"
                    config.SettingDisplayName = "Sub Title"
                    config.SettingSubGroup = "Nav Item 02"
                    config.SettingValue = ""
                    config.Internal = True
                ' The placeholder items still get "_self" as their link target and the LinkTarget
                ' picklist. Once an administrator fills in a URL and turns on visibility, the link
                ' already has a valid target without further setup.
                Case WC_ConfigSetting.MobileWebAppSettings.nav02LinkTarget.ToString
                    config.DataType = GetType(String)
                    config.Description = "Should the link open a new window?"
                    config.SettingDisplayName = "Link Target"
                    config.SettingSubGroup = "Nav Item 02"
                    config.SettingValue = "_self"
                    config.ValuesPicklist = WC_ConfigSetting.GetPickList_LinkTarget
                    config.Internal = True
                ' The CSS names of the placeholder items are numbered one lower than the nav item.
                ' Nav Item 02 gets "MainNav_CustomLink1", and the same offset gives Nav Item 06
                ' "MainNav_CustomLink5".
                Case WC_ConfigSetting.MobileWebAppSettings.nav02CSSID.ToString
                    config.DataType = GetType(String)
                    config.Description = "CSS ID for the link?"
                    config.SettingDisplayName = "CSS ID"
                    config.SettingSubGroup = "Nav Item 02"
                    config.SettingValue = "MainNav_CustomLink1"
                    config.Internal = True
                Case WC_ConfigSetting.MobileWebAppSettings.nav02CSSClass.ToString
                    config.DataType = GetType(String)
                    config.Description = "CSS Class for the link?"
                    config.SettingDisplayName = "CSS Class"
                    config.SettingSubGroup = "Nav Item 02"
                    config.SettingValue = "MainNav_CustomLink1"
                    config.Internal = True
                Case WC_ConfigSetting.MobileWebAppSettings.nav02AltText.ToString
                    config.DataType = GetType(String)
                    config.Description = "ALT Text for the link?"
                    config.SettingDisplayName = "ALT Text"
                    config.SettingSubGroup = "Nav Item 02"
                    config.SettingValue = ""
                    config.Internal = True
                ' Placeholder items default to the generic "Info.png" icon from the mobile web app
                ' icon picklist.
                Case WC_ConfigSetting.MobileWebAppSettings.nav02Icon.ToString
                    config.DataType = GetType(String)
                    config.Description = "Icon image for the link?"
                    config.SettingDisplayName = "Icon"
                    config.SettingSubGroup = "Nav Item 02"
                    config.SettingValue = "Info.png"
                    config.ValuesPicklist = WC_ConfigSetting.GetPickList_MobileWebAppIcons
                    config.Internal = True
                ' Both visibility flags of Nav Item 02 start as False, unlike items 01 and 07 to
                ' 09. This keeps an empty placeholder link out of the top and home page
                ' navigation.
                Case WC_ConfigSetting.MobileWebAppSettings.nav02Visible.ToString
                    config.DataType = GetType(Boolean)
                    config.Description = "Show this link in the top Navigation?"
                    config.SettingDisplayName = "Visible"
                    config.SettingSubGroup = "Nav Item 02"
                    config.SettingValue = False
                    config.Internal = True
                Case WC_ConfigSetting.MobileWebAppSettings.nav02HomePageVisible.ToString
                    config.DataType = GetType(Boolean)
                    config.Description = "Show this link in the home page Navigation?"
                    config.SettingDisplayName = "Visible"
                    config.SettingSubGroup = "Nav Item 02"
                    config.SettingValue = False
                    config.Internal = True
                ' The placeholder keeps its numbered slot in the ordering with sort order 2, even
                ' while hidden. Enabling it later places it between items 01 and 03 without
                ' changing any other sort order.
                Case WC_ConfigSetting.MobileWebAppSettings.nav02SortOrder.ToString
                    config.DataType = GetType(Integer)
                    config.Description = "Sort order for the navigation item?"
                    config.SettingDisplayName = "Sort Order"
                    config.SettingSubGroup = "Nav Item 02"
                    config.SettingValue = 2
                    config.Internal = True
                ' From Nav Item 03 onward, the case blocks stop assigning Internal themselves.
                ' Those settings are still internal because of the assignment before the Select
                ' Case, which runs for every item in the list.
                Case WC_ConfigSetting.MobileWebAppSettings.nav03URL.ToString
                    config.DataType = GetType(String)
                    config.Description = "What is the URL for this link (Root-relative links should begin with a # sign)?"
                    config.SettingDisplayName = "URL"
                    config.SettingSubGroup = "Nav Item 03"
                    config.SettingValue = ""
                    config.Internal = True
                Case WC_ConfigSetting.MobileWebAppSettings.nav03Title.ToString
                    config.DataType = GetType(String)
                    config.Description = "What is the Title for this link?"
                    config.SettingDisplayName = "Title"
                    config.SettingSubGroup = "Nav Item 03"
                    config.SettingValue = ""
                    config.Internal = True
                Case WC_ConfigSetting.MobileWebAppSettings.nav03SubTitle.ToString
                    config.DataType = GetType(String)
                    config.Description = "What is the Title for this link?"
                    config.SettingDisplayName = "Sub Title"
                    config.SettingSubGroup = "Nav Item 03"
                    config.SettingValue = ""
                    config.Internal = True
                Case WC_ConfigSetting.MobileWebAppSettings.nav03LinkTarget.ToString
                    config.DataType = GetType(String)
                    config.Description = "Should the link open a new window?"
                    config.SettingDisplayName = "Link Target"
                    config.SettingSubGroup = "Nav Item 03"
                    config.SettingValue = "_self"
                    config.ValuesPicklist = WC_ConfigSetting.GetPickList_LinkTarget
                    config.Internal = True
                ' Following the offset pattern, Nav Item 03 uses "MainNav_CustomLink2" for both
                ' its CSS ID and CSS Class.
                Case WC_ConfigSetting.MobileWebAppSettings.nav03CSSID.ToString
                    config.DataType = GetType(String)
                    config.Description = "CSS ID for the link?"
                    config.SettingDisplayName = "CSS ID"
                    config.SettingSubGroup = "Nav Item 03"
                    config.SettingValue = "MainNav_CustomLink2"
                ' The CSS Class value is kept equal to the CSS ID value here as in every nav item.
                ' Changing one default without the other makes the two names differ for that link.
                Case WC_ConfigSetting.MobileWebAppSettings.nav03CSSClass.ToString
                    config.DataType = GetType(String)
                    config.Description = "CSS Class for the link?"
                    config.SettingDisplayName = "CSS Class"
                    config.SettingSubGroup = "Nav Item 03"
                    config.SettingValue = "MainNav_CustomLink2"
                Case WC_ConfigSetting.MobileWebAppSettings.nav03AltText.ToString
                    config.DataType = GetType(String)
                    config.Description = "ALT Text for the link?"
                    config.SettingDisplayName = "ALT Text"
                    config.SettingSubGroup = "Nav Item 03"
                    config.SettingValue = ""
                Case WC_ConfigSetting.MobileWebAppSettings.nav03Icon.ToString
                    config.DataType = GetType(String)
                    config.Description = "Icon image for the link?"
                    config.SettingDisplayName = "Icon"
                    config.SettingSubGroup = "Nav Item 03"
                    config.SettingValue = "Info.png"
                    config.ValuesPicklist = WC_ConfigSetting.GetPickList_MobileWebAppIcons
                ' Nav Item 03 is hidden in both navigations by default, like the other placeholder
                ' items 02 to 06.
                Case WC_ConfigSetting.MobileWebAppSettings.nav03Visible.ToString
                    config.DataType = GetType(Boolean)
                    config.Description = "Show this link in the top Navigation?"
                    config.SettingDisplayName = "Visible"
                    config.SettingSubGroup = "Nav Item 03"
                    config.SettingValue = False
                Case WC_ConfigSetting.MobileWebAppSettings.nav03HomePageVisible.ToString
                    config.DataType = GetType(Boolean)
                    config.Description = "Show this link in the home page Navigation?"
                    config.SettingDisplayName = "Visible"
                    config.SettingSubGroup = "Nav Item 03"
                    config.SettingValue = False
                ' Nav Item 03 takes sort order 3, matching its number.
                Case WC_ConfigSetting.MobileWebAppSettings.nav03SortOrder.ToString
                    config.DataType = GetType(Integer)
                    config.Description = "Sort order for the navigation item?"
                    config.SettingDisplayName = "Sort Order"
                    config.SettingSubGroup = "Nav Item 03"
                    config.SettingValue = 3
                ' Nav Item 04 is another placeholder with an empty URL, title, subtitle and alt
                ' text, hidden by default, and sort order 4.
                Case WC_ConfigSetting.MobileWebAppSettings.nav04URL.ToString
                    config.DataType = GetType(String)
                    config.Description = "What is the URL for this link (Root-relative links should begin with a # sign)?"
                    config.SettingDisplayName = "URL"
                    config.SettingSubGroup = "Nav Item 04"
                    config.SettingValue = ""
                Case WC_ConfigSetting.MobileWebAppSettings.nav04Title.ToString
                    config.DataType = GetType(String)
                    config.Description = "What is the Title for this link?"
                    config.SettingDisplayName = "Title"
                    config.SettingSubGroup = "Nav Item 04"
                    config.SettingValue = ""
                Case WC_ConfigSetting.MobileWebAppSettings.nav04SubTitle.ToString
                    config.DataType = GetType(String)
                    config.Description = "What is the Title for this link?"
                    config.SettingDisplayName = "Sub Title"
                    config.SettingSubGroup = "Nav Item 04"
                    config.SettingValue = ""
                Case WC_ConfigSetting.MobileWebAppSettings.nav04LinkTarget.ToString
                    config.DataType = GetType(String)
                    config.Description = "Should the link open a new window?"
                    config.SettingDisplayName = "Link Target"
                    config.SettingSubGroup = "Nav Item 04"
                    config.SettingValue = "_self"
                    config.ValuesPicklist = WC_ConfigSetting.GetPickList_LinkTarget
                Case WC_ConfigSetting.MobileWebAppSettings.nav04CSSID.ToString
                    config.DataType = GetType(String)
                    config.Description = "CSS ID for the link?"
                    config.SettingDisplayName = "CSS ID"
                    config.SettingSubGroup = "Nav Item 04"
                    ' For Nav Item 04 the offset pattern gives "MainNav_CustomLink3" for both CSS
                    ' names.
                    config.SettingValue = "MainNav_CustomLink3"
                Case WC_ConfigSetting.MobileWebAppSettings.nav04CSSClass.ToString
                    config.DataType = GetType(String)
                    config.Description = "CSS Class for the link?"
                    config.SettingDisplayName = "CSS Class"
                    config.SettingSubGroup = "Nav Item 04"
                    config.SettingValue = "MainNav_CustomLink3"
                Case WC_ConfigSetting.MobileWebAppSettings.nav04AltText.ToString
                    config.DataType = GetType(String)
                    config.Description = "ALT Text for the link?"
                    config.SettingDisplayName = "ALT Text"
                    config.SettingSubGroup = "Nav Item 04"
                    config.SettingValue = ""
                Case WC_ConfigSetting.MobileWebAppSettings.nav04Icon.ToString
                    config.DataType = GetType(String)
                    config.Description = "Icon image for the link?"
                    config.SettingDisplayName = "Icon"
                    config.SettingSubGroup = "Nav Item 04"
                    config.SettingValue = "Info.png"
                    config.ValuesPicklist = WC_ConfigSetting.GetPickList_MobileWebAppIcons
                Case WC_ConfigSetting.MobileWebAppSettings.nav04Visible.ToString
                    config.DataType = GetType(Boolean)
                    config.Description = "Show this link in the top Navigation?"
                    config.SettingDisplayName = "Visible"
                    config.SettingSubGroup = "Nav Item 04"
                    config.SettingValue = False
                Case WC_ConfigSetting.MobileWebAppSettings.nav04HomePageVisible.ToString
                    config.DataType = GetType(Boolean)
                    config.Description = "Show this link in the home page Navigation?"
                    config.SettingDisplayName = "Visible"
                    config.SettingSubGroup = "Nav Item 04"
                    config.SettingValue = False
                Case WC_ConfigSetting.MobileWebAppSettings.nav04SortOrder.ToString
                    config.DataType = GetType(Integer)
                    config.Description = "Sort order for the navigation item?"
                    config.SettingDisplayName = "Sort Order"
                    config.SettingSubGroup = "Nav Item 04"
                    config.SettingValue = 4
                ' Nav Item 05 is a placeholder with empty text fields, "Info.png" as its icon,
                ' both visibility flags False and sort order 5.
                Case WC_ConfigSetting.MobileWebAppSettings.nav05URL.ToString
                    config.DataType = GetType(String)
                    config.Description = "What is the URL for this link (Root-relative links should begin with a # sign)?"
                    config.SettingDisplayName = "URL"
                    config.SettingSubGroup = "Nav Item 05"
                    config.SettingValue = ""
                Case WC_ConfigSetting.MobileWebAppSettings.nav05Title.ToString
                    config.DataType = GetType(String)
                    config.Description = "What is the Title for this link?"
                    config.SettingDisplayName = "Title"
                    config.SettingSubGroup = "Nav Item 05"
                    config.SettingValue = ""
                Case WC_ConfigSetting.MobileWebAppSettings.nav05SubTitle.ToString
                    config.DataType = GetType(String)
                    config.Description = "What is the Title for this link?"
                    config.SettingDisplayName = "Sub Title"
                    config.SettingSubGroup = "Nav Item 05"
                    config.SettingValue = ""
                Case WC_ConfigSetting.MobileWebAppSettings.nav05LinkTarget.ToString
                    config.DataType = GetType(String)
                    config.Description = "Should the link open a new window?"
                    config.SettingDisplayName = "Link Target"
                    config.SettingSubGroup = "Nav Item 05"
                    config.SettingValue = "_self"
                    config.ValuesPicklist = WC_ConfigSetting.GetPickList_LinkTarget
                Case WC_ConfigSetting.MobileWebAppSettings.nav05CSSID.ToString
                    config.DataType = GetType(String)
                    config.Description = "CSS ID for the link?"
                    config.SettingDisplayName = "CSS ID"
                    config.SettingSubGroup = "Nav Item 05"
                    ' Nav Item 05 uses "MainNav_CustomLink4", one lower than its own number.
                    config.SettingValue = "MainNav_CustomLink4"
                Case WC_ConfigSetting.MobileWebAppSettings.nav05CSSClass.ToString
                    config.DataType = GetType(String)
                    config.Description = "CSS Class for the link?"
                    config.SettingDisplayName = "CSS Class"
                    config.SettingSubGroup = "Nav Item 05"
                    config.SettingValue = "MainNav_CustomLink4"
                Case WC_ConfigSetting.MobileWebAppSettings.nav05AltText.ToString
                    config.DataType = GetType(String)
                    config.Description = "ALT Text for the link?"
                    config.SettingDisplayName = "ALT Text"
                    config.SettingSubGroup = "Nav Item 05"
                    config.SettingValue = ""
                Case WC_ConfigSetting.MobileWebAppSettings.nav05Icon.ToString
                    config.DataType = GetType(String)
                    config.Description = "Icon image for the link?"
                    config.SettingDisplayName = "Icon"
                    config.SettingSubGroup = "Nav Item 05"
                    config.SettingValue = "Info.png"
                    config.ValuesPicklist = WC_ConfigSetting.GetPickList_MobileWebAppIcons
                Case WC_ConfigSetting.MobileWebAppSettings.nav05Visible.ToString
                    config.DataType = GetType(Boolean)
                    config.Description = "Show this link in the top Navigation?"
                    config.SettingDisplayName = "Visible"
                    config.SettingSubGroup = "Nav Item 05"
                    config.SettingValue = False
                Case WC_ConfigSetting.MobileWebAppSettings.nav05HomePageVisible.ToString
                    config.DataType = GetType(Boolean)
                    config.Description = "Show this link in the home page Navigation?"
                    config.SettingDisplayName = "Visible"
                    config.SettingSubGroup = "Nav Item 05"
                    config.SettingValue = False
                Case WC_ConfigSetting.MobileWebAppSettings.nav05SortOrder.ToString
                    config.DataType = GetType(Integer)
                    config.Description = "Sort order for the navigation item?"
                    config.SettingDisplayName = "Sort Order"
                    config.SettingSubGroup = "Nav Item 05"
                    config.SettingValue = 5
                ' Nav Item 06 is the last placeholder. Its text fields are empty, it is hidden in
                ' both navigations, and its sort order is 6.
                Case WC_ConfigSetting.MobileWebAppSettings.nav06URL.ToString
                    config.DataType = GetType(String)
                    config.Description = "What is the URL for this link (Root-relative links should begin with a # sign)?"
                    config.SettingDisplayName = "URL"
                    config.SettingSubGroup = "Nav Item 06"
                    config.SettingValue = ""
                Case WC_ConfigSetting.MobileWebAppSettings.nav06Title.ToString
                    config.DataType = GetType(String)
                    config.Description = "What is the Title for this link?"
                    config.SettingDisplayName = "Title"
                    config.SettingSubGroup = "Nav Item 06"
                    config.SettingValue = ""
                Case WC_ConfigSetting.MobileWebAppSettings.nav06SubTitle.ToString
                    config.DataType = GetType(String)
                    config.Description = "What is the Title for this link?"
                    config.SettingDisplayName = "Sub Title"
                    config.SettingSubGroup = "Nav Item 06"
                    config.SettingValue = ""
                Case WC_ConfigSetting.MobileWebAppSettings.nav06LinkTarget.ToString
                    config.DataType = GetType(String)
                    config.Description = "Should the link open a new window?"
                    config.SettingDisplayName = "Link Target"
                    config.SettingSubGroup = "Nav Item 06"
                    config.SettingValue = "_self"
                    config.ValuesPicklist = WC_ConfigSetting.GetPickList_LinkTarget
                Case WC_ConfigSetting.MobileWebAppSettings.nav06CSSID.ToString
                    config.DataType = GetType(String)
                    config.Description = "CSS ID for the link?"
                    config.SettingDisplayName = "CSS ID"
                    config.SettingSubGroup = "Nav Item 06"
                    ' Nav Item 06 uses "MainNav_CustomLink5", completing the CustomLink1 to
                    ' CustomLink5 range for items 02 to 06.
                    config.SettingValue = "MainNav_CustomLink5"
                Case WC_ConfigSetting.MobileWebAppSettings.nav06CSSClass.ToString
                    config.DataType = GetType(String)
                    config.Description = "CSS Class for the link?"
                    config.SettingDisplayName = "CSS Class"
                    config.SettingSubGroup = "Nav Item 06"
                    config.SettingValue = "MainNav_CustomLink5"
                Case WC_ConfigSetting.MobileWebAppSettings.nav06AltText.ToString
                    config.DataType = GetType(String)
                    config.Description = "ALT Text for the link?"
                    config.SettingDisplayName = "ALT Text"
                    config.SettingSubGroup = "Nav Item 06"
                    config.SettingValue = ""
                Case WC_ConfigSetting.MobileWebAppSettings.nav06Icon.ToString
                    config.DataType = GetType(String)
                    config.Description = "Icon image for the link?"
                    config.SettingDisplayName = "Icon"
                    config.SettingSubGroup = "Nav Item 06"
                    config.SettingValue = "Info.png"
                    config.ValuesPicklist = WC_ConfigSetting.GetPickList_MobileWebAppIcons
                Case WC_ConfigSetting.MobileWebAppSettings.nav06Visible.ToString
                    config.DataType = GetType(Boolean)
                    config.Description = "Show this link in the top Navigation?"
                    config.SettingDisplayName = "Visible"
                    config.SettingSubGroup = "Nav Item 06"
                    config.SettingValue = False
                Case WC_ConfigSetting.MobileWebAppSettings.nav06HomePageVisible.ToString
                    config.DataType = GetType(Boolean)
                    config.Description = "Show this link in the home page Navigation?"
                    config.SettingDisplayName = "Visible"
                    config.SettingSubGroup = "Nav Item 06"
                    config.SettingValue = False
                Case WC_ConfigSetting.MobileWebAppSettings.nav06SortOrder.ToString
                    config.DataType = GetType(Integer)
                    config.Description = "Sort order for the navigation item?"
                    config.SettingDisplayName = "Sort Order"
                    config.SettingSubGroup = "Nav Item 06"
                    config.SettingValue = 6
                ' Nav Items 07, 08 and 09 are populated like Nav Item 01. Each has a
                ' "#/mobile/..." URL, a title, a subtitle and alt text, a named CSS id and class,
                ' a specific icon, and both visibility flags True.
                Case WC_ConfigSetting.MobileWebAppSettings.nav07URL.ToString
                    config.DataType = GetType(String)
                    config.Description = "What is the URL for this link (Root-relative links should begin with a # sign)?"
                    config.SettingDisplayName = "URL"
                    config.SettingSubGroup = "Nav Item 07"
                    ' The default points to the mobile events page using the "#/" root-relative
                    ' form.
                    config.SettingValue = "#/mobile/events.aspx"
                Case WC_ConfigSetting.MobileWebAppSettings.nav07Title.ToString
                    config.DataType = GetType(String)
                    config.Description = "What is the Title for this link?"
                    config.SettingDisplayName = "Title"
                    config.SettingSubGroup = "Nav Item 07"
                    config.SettingValue = "Events"
                Case WC_ConfigSetting.MobileWebAppSettings.nav07SubTitle.ToString
                    config.DataType = GetType(String)
                    config.Description = "What is the Title for this link?"
                    config.SettingDisplayName = "Sub Title"
                    config.SettingSubGroup = "Nav Item 07"
                    config.SettingValue = "View our upcoming events."
                Case WC_ConfigSetting.MobileWebAppSettings.nav07LinkTarget.ToString
                    config.DataType = GetType(String)
                    config.Description = "Should the link open a new window?"
                    config.SettingDisplayName = "Link Target"
                    config.SettingSubGroup = "Nav Item 07"
                    config.SettingValue = "_self"
                    config.ValuesPicklist = WC_ConfigSetting.GetPickList_LinkTarget
                Case WC_ConfigSetting.MobileWebAppSettings.nav07CSSID.ToString
                    config.DataType = GetType(String)
                    config.Description = "CSS ID for the link?"
                    config.SettingDisplayName = "CSS ID"
                    config.SettingSubGroup = "Nav Item 07"
                    config.SettingValue = "MainNav_Events"
                Case WC_ConfigSetting.MobileWebAppSettings.nav07CSSClass.ToString
                    config.DataType = GetType(String)
                    config.Description = "CSS Class for the link?"
                    config.SettingDisplayName = "CSS Class"
                    config.SettingSubGroup = "Nav Item 07"
                    config.SettingValue = "MainNav_Events"
                Case WC_ConfigSetting.MobileWebAppSettings.nav07AltText.ToString
                    config.DataType = GetType(String)
                    config.Description = "ALT Text for the link?"
                    config.SettingDisplayName = "ALT Text"
                    config.SettingSubGroup = "Nav Item 07"
                    config.SettingValue = "Events"
                Case WC_ConfigSetting.MobileWebAppSettings.nav07Icon.ToString
                    config.DataType = GetType(String)
                    config.Description = "Icon image for the link?"
                    config.SettingDisplayName = "Icon"
                    config.SettingSubGroup = "Nav Item 07"
                    config.SettingValue = "Calendar.png"
                    config.ValuesPicklist = WC_ConfigSetting.GetPickList_MobileWebAppIcons
                ' Nav Item 07 is shown in the top navigation by default.
                Case WC_ConfigSetting.MobileWebAppSettings.nav07Visible.ToString
                    config.DataType = GetType(Boolean)
                    config.Description = "Show this link in the top Navigation?"
                    config.SettingDisplayName = "Visible"
                    config.SettingSubGroup = "Nav Item 07"
                    config.SettingValue = True
                Case WC_ConfigSetting.MobileWebAppSettings.nav07HomePageVisible.ToString
                    config.DataType = GetType(Boolean)
                    config.Description = "Show this link in the home page Navigation?"
                    config.SettingDisplayName = "Visible"
                    config.SettingSubGroup = "Nav Item 07"
                    config.SettingValue = True
                ' With sort order 7, the events link comes after the placeholder slots 02 to 06.
                ' While those placeholders are hidden, it appears directly after Nav Item 01 among
                ' the visible links.
                Case WC_ConfigSetting.MobileWebAppSettings.nav07SortOrder.ToString
                    config.DataType = GetType(Integer)
                    config.Description = "Sort order for the navigation item?"
                    config.SettingDisplayName = "Sort Order"
                    config.SettingSubGroup = "Nav Item 07"
                    config.SettingValue = 7
                ' Nav Item 08 points to "#/mobile/news.aspx" with the title "News". Its CSS names
                ' are "MainNav_News", its icon is "Feed.png", it is visible in both navigations,
                ' and its sort order is 8.
                Case WC_ConfigSetting.MobileWebAppSettings.nav08URL.ToString
                    config.DataType = GetType(String)
                    config.Description = "What is the URL for this link (Root-relative links should begin with a # sign)?"
                    config.SettingDisplayName = "URL"
                    config.SettingSubGroup = "Nav Item 08"
                    config.SettingValue = "#/mobile/news.aspx"
                Case WC_ConfigSetting.MobileWebAppSettings.nav08Title.ToString
                    config.DataType = GetType(String)
                    config.Description = "What is the Title for this link?"
                    config.SettingDisplayName = "Title"
                    config.SettingSubGroup = "Nav Item 08"
                    config.SettingValue = "News"
                Case WC_ConfigSetting.MobileWebAppSettings.nav08SubTitle.ToString
                    config.DataType = GetType(String)
                    config.Description = "What is the Title for this link?"
                    config.SettingDisplayName = "Sub Title"
                    config.SettingSubGroup = "Nav Item 08"
                    config.SettingValue = "Check out our latest news."
                Case WC_ConfigSetting.MobileWebAppSettings.nav08LinkTarget.ToString
                    config.DataType = GetType(String)
                    config.Description = "Should the link open a new window?"
                    config.SettingDisplayName = "Link Target"
                    config.SettingSubGroup = "Nav Item 08"
                    config.SettingValue = "_self"
                    config.ValuesPicklist = WC_ConfigSetting.GetPickList_LinkTarget
                Case WC_ConfigSetting.MobileWebAppSettings.nav08CSSID.ToString
                    config.DataType = GetType(String)
                    config.Description = "CSS ID for the link?"
                    config.SettingDisplayName = "CSS ID"
                    config.SettingSubGroup = "Nav Item 08"
                    config.SettingValue = "MainNav_News"
                Case WC_ConfigSetting.MobileWebAppSettings.nav08CSSClass.ToString
                    config.DataType = GetType(String)
                    config.Description = "CSS Class for the link?"
                    config.SettingDisplayName = "CSS Class"
                    config.SettingSubGroup = "Nav Item 08"
                    config.SettingValue = "MainNav_News"
                Case WC_ConfigSetting.MobileWebAppSettings.nav08AltText.ToString
                    config.DataType = GetType(String)
                    config.Description = "ALT Text for the link?"
                    config.SettingDisplayName = "ALT Text"
                    config.SettingSubGroup = "Nav Item 08"
                    config.SettingValue = "News"
                Case WC_ConfigSetting.MobileWebAppSettings.nav08Icon.ToString
                    config.DataType = GetType(String)
                    config.Description = "Icon image for the link?"
                    config.SettingDisplayName = "Icon"
                    config.SettingSubGroup = "Nav Item 08"
                    config.SettingValue = "Feed.png"
                    config.ValuesPicklist = WC_ConfigSetting.GetPickList_MobileWebAppIcons
                Case WC_ConfigSetting.MobileWebAppSettings.nav08Visible.ToString
                    config.DataType = GetType(Boolean)
                    config.Description = "Show this link in the top Navigation?"
                    config.SettingDisplayName = "Visible"
                    config.SettingSubGroup = "Nav Item 08"
                    config.SettingValue = True
                Case WC_ConfigSetting.MobileWebAppSettings.nav08HomePageVisible.ToString
                    config.DataType = GetType(Boolean)
                    config.Description = "Show this link in the home page Navigation?"
                    config.SettingDisplayName = "Visible"
                    config.SettingSubGroup = "Nav Item 08"
                    config.SettingValue = True
                Case WC_ConfigSetting.MobileWebAppSettings.nav08SortOrder.ToString
                    config.DataType = GetType(Integer)
                    config.Description = "Sort order for the navigation item?"
                    config.SettingDisplayName = "Sort Order"
                    config.SettingSubGroup = "Nav Item 08"
                    config.SettingValue = 8
                ' Nav Item 09 points to "#/mobile/coupons.aspx" with the title "Coupons". Its CSS
                ' names are "MainNav_Coupons", its icon is "Discount.png", it is visible in both
                ' navigations, and its sort order is 9.
                Case WC_ConfigSetting.MobileWebAppSettings.nav09URL.ToString
                    config.DataType = GetType(String)
                    config.Description = "What is the URL for this link (Root-relative links should begin with a # sign)?"
                    config.SettingDisplayName = "URL"
                    config.SettingSubGroup = "Nav Item 09"
                    config.SettingValue = "#/mobile/coupons.aspx"
                Case WC_ConfigSetting.MobileWebAppSettings.nav09Title.ToString
                    config.DataType = GetType(String)
                    config.Description = "What is the Title for this link?"
                    config.SettingDisplayName = "Title"
                    config.SettingSubGroup = "Nav Item 09"
                    config.SettingValue = "Coupons"
                Case WC_ConfigSetting.MobileWebAppSettings.nav09SubTitle.ToString
                    config.DataType = GetType(String)
                    config.Description = "What is the Title for this link?"
                    config.SettingDisplayName = "Sub Title"
                    config.SettingSubGroup = "Nav Item 09"
                    config.SettingValue = "Find coupons from local businesses."
                Case WC_ConfigSetting.MobileWebAppSettings.nav09LinkTarget.ToString
                    config.DataType = GetType(String)
                    config.Description = "Should the link open a new window?"
                    config.SettingDisplayName = "Link Target"
                    config.SettingSubGroup = "Nav Item 09"
                    config.SettingValue = "_self"
                    config.ValuesPicklist = WC_ConfigSetting.GetPickList_LinkTarget
                Case WC_ConfigSetting.MobileWebAppSettings.nav09CSSID.ToString
                    config.DataType = GetType(String)
                    config.Description = "CSS ID for the link?"
                    config.SettingDisplayName = "CSS ID"
                    config.SettingSubGroup = "Nav Item 09"
                    config.SettingValue = "MainNav_Coupons"
                Case WC_ConfigSetting.MobileWebAppSettings.nav09CSSClass.ToString
                    config.DataType = GetType(String)
                    config.Description = "CSS Class for the link?"
                    config.SettingDisplayName = "CSS Class"
                    config.SettingSubGroup = "Nav Item 09"
                    config.SettingValue = "MainNav_Coupons"
                Case WC_ConfigSetting.MobileWebAppSettings.nav09AltText.ToString
                    config.DataType = GetType(String)
                    config.Description = "ALT Text for the link?"
                    config.SettingDisplayName = "ALT Text"
                    config.SettingSubGroup = "Nav Item 09"
                    config.SettingValue = "Coupons"
                Case WC_ConfigSetting.MobileWebAppSettings.nav09Icon.ToString
                    config.DataType = GetType(String)
                    config.Description = "Icon image for the link?"
                    config.SettingDisplayName = "Icon"
                    config.SettingSubGroup = "Nav Item 09"
                    config.SettingValue = "Discount.png"
                    config.ValuesPicklist = WC_ConfigSetting.GetPickList_MobileWebAppIcons
                Case WC_ConfigSetting.MobileWebAppSettings.nav09Visible.ToString
                    config.DataType = GetType(Boolean)
                    config.Description = "Show this link in the top Navigation?"
                    config.SettingDisplayName = "Visible"
                    config.SettingSubGroup = "Nav Item 09"
                    config.SettingValue = True
                Case WC_ConfigSetting.MobileWebAppSettings.nav09HomePageVisible.ToString
                    config.DataType = GetType(Boolean)
                    config.Description = "Show this link in the home page Navigation?"
                    config.SettingDisplayName = "Visible"
                    config.SettingSubGroup = "Nav Item 09"
                    config.SettingValue = True
                Case WC_ConfigSetting.MobileWebAppSettings.nav09SortOrder.ToString
                    config.DataType = GetType(Integer)
                    config.Description = "Sort order for the navigation item?"
                    config.SettingDisplayName = "Sort Order"
                    config.SettingSubGroup = "Nav Item 09"
                    config.SettingValue = 9
                ' Nav Item 10 points to "#/mobile/about.aspx" with the title "About Us" and the
                ' CSS names "MainNav_AboutUs". Its visibility defaults differ from every other
                ' item, as the flags below show.
                Case WC_ConfigSetting.MobileWebAppSettings.nav10URL.ToString
                    config.DataType = GetType(String)
                    config.Description = "What is the URL for this link (Root-relative links should begin with a # sign)?"
                    config.SettingDisplayName = "URL"
                    config.SettingSubGroup = "Nav Item 10"
                    config.SettingValue = "#/mobile/about.aspx"
                Case WC_ConfigSetting.MobileWebAppSettings.nav10Title.ToString
                    config.DataType = GetType(String)
                    config.Description = "What is the Title for this link?"
                    config.SettingDisplayName = "Title"
                    config.SettingSubGroup = "Nav Item 10"
                    config.SettingValue = "About Us"
                Case WC_ConfigSetting.MobileWebAppSettings.nav10SubTitle.ToString
                    config.DataType = GetType(String)
                    config.Description = "What is the Title for this link?"
                    config.SettingDisplayName = "Sub Title"
                    config.SettingSubGroup = "Nav Item 10"
                    config.SettingValue = "Contact information."
                Case WC_ConfigSetting.MobileWebAppSettings.nav10LinkTarget.ToString
                    config.DataType = GetType(String)
                    config.Description = "Should the link open a new window?"
                    config.SettingDisplayName = "Link Target"
                    config.SettingSubGroup = "Nav Item 10"
                    config.SettingValue = "_self"
                    config.ValuesPicklist = WC_ConfigSetting.GetPickList_LinkTarget
                Case WC_ConfigSetting.MobileWebAppSettings.nav10CSSID.ToString
                    config.DataType = GetType(String)
                    config.Description = "CSS ID for the link?"
                    config.SettingDisplayName = "CSS ID"
                    config.SettingSubGroup = "Nav Item 10"
                    config.SettingValue = "MainNav_AboutUs"
                Case WC_ConfigSetting.MobileWebAppSettings.nav10CSSClass.ToString
                    config.DataType = GetType(String)
                    config.Description = "CSS Class for the link?"
                    config.SettingDisplayName = "CSS Class"
                    config.SettingSubGroup = "Nav Item 10"
                    config.SettingValue = "MainNav_AboutUs"
                Case WC_ConfigSetting.MobileWebAppSettings.nav10AltText.ToString
                    config.DataType = GetType(String)
                    config.Description = "ALT Text for the link?"
                    config.SettingDisplayName = "ALT Text"
                    config.SettingSubGroup = "Nav Item 10"
                    config.SettingValue = "About Us"
                Case WC_ConfigSetting.MobileWebAppSettings.nav10Icon.ToString
                    config.DataType = GetType(String)
                    config.Description = "Icon image for the link?"
                    config.SettingDisplayName = "Icon"
                    config.SettingSubGroup = "Nav Item 10"
                    config.SettingValue = "Info.png"
                    config.ValuesPicklist = WC_ConfigSetting.GetPickList_MobileWebAppIcons
                ' Nav Item 10 is the only item whose two flags differ by default. Top-navigation
                ' visibility is False while home page visibility is True, so the About Us link
                ' appears only in the home page navigation.
                Case WC_ConfigSetting.MobileWebAppSettings.nav10Visible.ToString
                    config.DataType = GetType(Boolean)
                    config.Description = "Show this link in the top Navigation?"
                    config.SettingDisplayName = "Visible"
                    config.SettingSubGroup = "Nav Item 10"
                    config.SettingValue = False
                ' This True, combined with the False above, keeps About Us on the home page
                ' buttons but out of the top navigation.
                Case WC_ConfigSetting.MobileWebAppSettings.nav10HomePageVisible.ToString
                    config.DataType = GetType(Boolean)
                    config.Description = "Show this link in the home page Navigation?"
                    config.SettingDisplayName = "Visible"
                    config.SettingSubGroup = "Nav Item 10"
                    config.SettingValue = True
                ' The last nav item takes sort order 10, so the defaults run 1 through 10 in item
                ' order.
                Case WC_ConfigSetting.MobileWebAppSettings.nav10SortOrder.ToString
                    config.DataType = GetType(Integer)
                    config.Description = "Sort order for the navigation item?"
                    config.SettingDisplayName = "Sort Order"
                    config.SettingSubGroup = "Nav Item 10"
                    config.SettingValue = 10

                ' The app-level settings start here. They use sub-groups named by topic instead of
                ' "Nav Item NN". Several of them set ValueAllowsImageUpload, ValueIsImageURL or
                ' ValueIsColor in place of a picklist.
                Case WC_ConfigSetting.MobileWebAppSettings.icon.ToString
                    config.DataType = GetType(String)
                    config.Description = "Icon used to launch the app from a mobile device (64x64 pixels)?"
                    config.SettingDisplayName = "Icon"
                    config.SettingSubGroup = "Images"
                    ' The default is a site path under /external/wcpages/wcmobile/images. Because
                    ' ValueIsImageURL is True, the stored value is treated as an image URL rather
                    ' than plain text. ValueAllowsImageUpload lets the value be replaced by an
                    ' uploaded file.
                    config.SettingValue = "/external/wcpages/wcmobile/images/icon.png"
                    config.ValueAllowsImageUpload = True
                    config.ValueIsImageURL = True
                Case WC_ConfigSetting.MobileWebAppSettings.logo.ToString
                    config.DataType = GetType(String)
                    ' The logo follows the same pattern as the launch icon: a default image path,
                    ' with upload allowed and the value marked as an image URL.
                    config.Description = "Logo used on the app (300x80 pixel transparent .png)?"
                    config.SettingDisplayName = "Logo"
                    config.SettingSubGroup = "Images"
                    config.SettingValue = "/external/wcpages/wcmobile/images/logo.png"
                    config.ValueAllowsImageUpload = True
                    config.ValueIsImageURL = True
                ' The background image is handled differently from the icon and logo. It has no
                ' upload flags and is chosen from GetPickList_MobileWebAppBackgroundImages
                ' instead. Its default path must therefore be one of the values that picklist
                ' provides.
                Case WC_ConfigSetting.MobileWebAppSettings.background.ToString
                    config.DataType = GetType(String)
                    config.Description = "Background Image used on the app (repeating pattern transparent .png)?"
                    config.SettingDisplayName = "Background Image"
                    config.SettingSubGroup = "Images"
                    config.SettingValue = "/external/wcpages/wcmobile/images/background_darken_4.png"
                    config.ValuesPicklist = WC_ConfigSetting.GetPickList_MobileWebAppBackgroundImages()
                ' The background CSS is chosen from GetPickList_CSSForBackgroundImages and
                ' defaults to "repeat", matching the description of the background as a repeating
                ' pattern.
                Case WC_ConfigSetting.MobileWebAppSettings.backgroundCSS.ToString
                    config.DataType = GetType(String)
                    config.Description = "CSS used to style the background image?"
                    config.SettingDisplayName = "Background Image CSS"
                    config.SettingSubGroup = "Images"
                    config.SettingValue = "repeat"
                    config.ValuesPicklist = WC_ConfigSetting.GetPickList_CSSForBackgroundImages()
                ' The color defaults are six hex digits with no leading "#", for example "555555"
                ' for the page background. ValueIsColor marks the string as a color. Any new
                ' default should keep the same six-digit form.
                Case WC_ConfigSetting.MobileWebAppSettings.backgroundColor.ToString
                    config.DataType = GetType(String)
                    config.Description = "Color used to style the page background?"
                    config.SettingDisplayName = "Background Color"
                    config.SettingSubGroup = "Colors"
                    config.SettingValue = "555555"
                    config.ValueIsColor = True
                ' The button color uses the same hex form as the background color and defaults to
                ' "777777".
                Case WC_ConfigSetting.MobileWebAppSettings.buttonColor.ToString
                    config.DataType = GetType(String)
                    config.Description = "Color used to style the home page buttons?"
                    config.SettingDisplayName = "Button Color"
                    config.SettingSubGroup = "Colors"
                    config.SettingValue = "777777"
                    config.ValueIsColor = True
                ' The social media URLs all start empty and are free-text strings with no
                ' picklist. The sub-group "Social Media" gathers the Facebook, Twitter, YouTube,
                ' LinkedIn, WordPress and Blogger settings together.
                Case WC_ConfigSetting.MobileWebAppSettings.facebookURL.ToString
                    config.DataType = GetType(String)
                    config.Description = "What is the URL to your Facebook account?"
                    config.SettingDisplayName = "Facebook URL"
                    config.SettingSubGroup = "Social Media"
                    config.SettingValue = ""
                Case WC_ConfigSetting.MobileWebAppSettings.twitterURL.ToString
                    config.DataType = GetType(String)
                    config.Description = "What is the URL to your Twitter account?"
                    config.SettingDisplayName = "Twitter URL"
                    config.SettingSubGroup = "Social Media"
                    config.SettingValue = ""
                Case WC_ConfigSetting.MobileWebAppSettings.youtubeURL.ToString
                    config.DataType = GetType(String)
                    config.Description = "What is the URL to your YouTube account?"
                    config.SettingDisplayName = "YouTube URL"
                    config.SettingSubGroup = "Social Media"
                    config.SettingValue = ""
                Case WC_ConfigSetting.MobileWebAppSettings.linkedinURL.ToString
                    config.DataType = GetType(String)
                    config.Description = "What is the URL to your LinkedIn account?"
                    config.SettingDisplayName = "LinkedIn URL"
                    config.SettingSubGroup = "Social Media"
                    config.SettingValue = ""
                Case WC_ConfigSetting.MobileWebAppSettings.wordpressURL.ToString
                    config.DataType = GetType(String)
                    config.Description = "What is the URL to your WordPress site?"
                    config.SettingDisplayName = "WordPress URL"
                    config.SettingSubGroup = "Social Media"
                    config.SettingValue = ""
                Case WC_ConfigSetting.MobileWebAppSettings.bloggerURL.ToString
                    config.DataType = GetType(String)
                    config.Description = "What is the URL to your Blogger account?"
                    config.SettingDisplayName = "Blogger URL"
                    config.SettingSubGroup = "Social Media"
                    config.SettingValue = ""
                ' An empty organization name is the intended default. According to its
                ' description, leaving it blank means the system default name is used.
                Case WC_ConfigSetting.MobileWebAppSettings.orgName.ToString
                    config.DataType = GetType(String)
                    config.Description = "What is your Organization's Name?  Leave blank to use the system default."
                    config.SettingDisplayName = "Organization Name"
                    config.SettingSubGroup = "Organization Info"
                    config.SettingValue = ""
                ' The splash page is switched off by default: splashEnabled is the Boolean False.
                ' Its logo and three background images below are still populated, so they are
                ' ready once the page is enabled.
                Case WC_ConfigSetting.MobileWebAppSettings.splashEnabled.ToString
                    config.DataType = GetType(Boolean)
                    config.Description = "Enable the splash page."
                    config.SettingDisplayName = "Enable"
                    config.SettingSubGroup = "Splash Page"
                    config.SettingValue = False
                ' The splash images follow the same pattern as the app icon and logo. Each has a
                ' default path under the wcmobile images folder, and upload and image URL handling
                ' are switched on.
                Case WC_ConfigSetting.MobileWebAppSettings.splashLogo.ToString
                    config.DataType = GetType(String)
                    config.Description = "Logo of the splash page"
                    config.SettingDisplayName = "Logo"
                    config.SettingSubGroup = "Splash Page"
                    config.SettingValue = "/external/wcpages/wcmobile/images/splash_logo.png"
                    config.ValueAllowsImageUpload = True
                    config.ValueIsImageURL = True
                ' The body background of the splash page is an uploadable image URL with its own
                ' default file.
                Case WC_ConfigSetting.MobileWebAppSettings.splashBodyBackground.ToString
                    config.DataType = GetType(String)
                    config.Description = "The image which displays in the main part of the splash page."
                    config.SettingDisplayName = "Body Background"
                    config.SettingSubGroup = "Splash Page"
                    config.SettingValue = "/external/wcpages/wcmobile/images/splash_background.png"
                    config.ValueAllowsImageUpload = True
                    config.ValueIsImageURL = True
                ' The header background's description gives a height of 39 px. The code stores
                ' only the path and does not check the size of an uploaded image.
                Case WC_ConfigSetting.MobileWebAppSettings.splashHeaderBackground.ToString
                    config.DataType = GetType(String)
                    config.Description = "The image which displays in the top part of the splash page under the icons. 39px tall."
                    config.SettingDisplayName = "Header Background"
                    config.SettingSubGroup = "Splash Page"
                    config.SettingValue = "/external/wcpages/wcmobile/images/splash_headerer.png"
                    config.ValueAllowsImageUpload = True
                    config.ValueIsImageURL = True
                ' The footer background's description asks for at least 150 px of height. As with
                ' the header, nothing here enforces it.
                Case WC_ConfigSetting.MobileWebAppSettings.splashFooterBackground.ToString
                    config.DataType = GetType(String)
                    config.Description = "The image which displays in bottom part of the splash page under the icons. At least 150px tall."
                    config.SettingDisplayName = "Footer Background"
                    config.SettingSubGroup = "Splash Page"
                    config.SettingValue = "/external/wcpages/wcmobile/images/splash_footer.png"
                    config.ValueAllowsImageUpload = True
                    config.ValueIsImageURL = True
            End Select
        Next
        ' The returned list is the same instance that was filled in above. Every recognized
        ' setting now carries its metadata and default, and unrecognized ones carry only the
        ' Internal flag.
        Return list
    End Function

#End Region

End Class
