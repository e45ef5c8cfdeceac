' Fills in the theme and page-layout metadata on a list of configuration settings. A single
' private function takes the list from GetInitalConfigSettingsList and walks it. For each setting
' whose name text matches a WebsiteThemeSettings member, it assigns the data type, default value,
' help text, display label, sub-group and editor flags. The settings fall into a Head group, a
' Body group, a Page group, eleven page regions (Header1 to Header4, Content1, SubContent1 to
' SubContent3, Footer1 to Footer3) and a Page Modules group, and each region repeats the same
' seven kinds of setting with identical defaults. Settings that match no case go through
' unchanged, and the function returns the list it received rather than a new one.
Imports WelviNo

Partial Public Class WC_ConfigSettingManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' Private, so only code inside WC_ConfigSettingManager, across all its partial files, can call
    ''' it. It takes no arguments, so its result depends only on what GetInitalConfigSettingsList
    ''' supplies and on the fixed literals below. Nothing is added, removed or reordered here, so
    ''' callers get back the same items in the same order. Only items whose names match a theme case
    ''' receive new property values.
    ''' </summary>
    Private Function GetWebsiteThemeSettings() As List(Of WC_ConfigSetting)

        ' If GetInitalConfigSettingsList returns Nothing, the For Each below throws a
        ' NullReferenceException; an empty list comes straight back empty. The list is not
        ' filtered first, so settings from other groups are looped over as well and simply fall
        ' through the Select Case.
        Dim lstConfigSettings As List(Of WC_ConfigSetting) = GetInitalConfigSettingsList()

        ' The loop only assigns properties on existing items and never adds or removes entries,
        ' which keeps the List(Of T) enumerator valid. Inserting into or removing from
        ' lstConfigSettings inside this loop would make the next iteration throw. If two items
        ' carry the same name, each gets the same values.
        For Each configSetting As WC_ConfigSetting In lstConfigSettings
            ' Matching is by text. The setting's name object is converted to a string once, then
            ' compared with the member name of each WebsiteThemeSettings value in case order. For
            ' example, a name object whose ToString gives "PageBodyWidth" lands in the
            ' PageBodyWidth case. A Nothing name object makes this line throw. With no Case Else,
            ' unmatched names are skipped silently, and renaming an enum member breaks the match
            ' for any setting still named the old way.
            Select Case configSetting.SettingNameEnumObject.ToString

                ' The only Head setting, and the only case here flagged with ValueIsMultiLineText
                ' instead of ValueIsHTML. It starts with an empty value and has no picklist, so
                ' the editor flag is the only hint about how the value is edited.
                Case WC_ConfigSetting.WebsiteThemeSettings.PageBodyHeadContent.ToString

                    ' Every case in this Select sets DataType to String, including colours, CSS
                    ' lengths, display values and module ids. Any typed handling of these values
                    ' has to be done wherever they are read, not here.
                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    ' The help text is only assigned as data. Its advice about meta tags,
                    ' stylesheet links and script links is not checked or enforced anywhere in
                    ' this method.
                    configSetting.Description = "What content should be in the Head section of the website.  NOTE: Only Meta tags and links to CSS and Javascript files are supported for this setting.  Use the HTML editor tab of the WSYWYG editor.  For performance, create external CSS and Javascript files rather than writing CSS and Javascript in this setting."
                    configSetting.SettingDisplayName = "Head Content"
                    configSetting.SettingSubGroup = "Head"
                    ' Every case below also sets Internal to True, so all theme settings leave
                    ' this function carrying the same value for that flag.
                    configSetting.Internal = True
                    ' Properties a case does not assign keep whatever value the initial list gave
                    ' them. This case, for instance, sets ValueIsMultiLineText but never touches
                    ' ValuesPicklist, ValueIsColor or ValueIsHTML.
                    configSetting.ValueIsMultiLineText = True

                ' The Body sub-group holds five background settings: attachment, colour, image,
                ' position and repeat. Unlike the region groups further down, it has no Visibility
                ' or Html entry, and its enum members carry no suffix.
                Case WC_ConfigSetting.WebsiteThemeSettings.PageBackgroundImageAttachment.ToString

                    configSetting.DataType = GetType(String)
                    ' The Page attachment setting and every region attachment setting use the same
                    ' "scroll" default and the same picklist function, so editing the literal here
                    ' changes only the Body entry.
                    configSetting.SettingValue = "scroll"
                    configSetting.Description = "How should the background image move or stay in place?"
                    configSetting.SettingDisplayName = "Background Image Attachment"
                    configSetting.SettingSubGroup = "Body"
                    ' The picklist function is called inside the loop, once for each attachment
                    ' setting that matches. Each such setting therefore receives the result of its
                    ' own call rather than one shared up-front value.
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssBackgroundImageAttachment()
                    configSetting.Internal = True

                ' Colour settings are marked with ValueIsColor instead of a picklist. Their
                ' default is a six-digit hex string, and the Body, the Page and all eleven regions
                ' use the same literal.
                Case WC_ConfigSetting.WebsiteThemeSettings.PageBackgroundImageColor.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "#ffffff"
                    configSetting.Description = "What should the background color be?"
                    configSetting.SettingDisplayName = "Background Color"
                    configSetting.SettingSubGroup = "Body"
                    ' ValueIsColor is the only thing that marks this string as a colour. Nothing
                    ' in this method checks that a later value keeps the hex form of the default.
                    configSetting.ValueIsColor = True
                    configSetting.Internal = True

                ' Image settings start with an empty value and carry two flags,
                ' ValueAllowsImageUpload and ValueIsImageURL. Every background image case in the
                ' method sets both together, so a new image case should set the pair as well.
                Case WC_ConfigSetting.WebsiteThemeSettings.PageBackgroundImageFileName.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    configSetting.Description = "What should the background image be?"
                    configSetting.SettingDisplayName = "Background Image"
                    configSetting.SettingSubGroup = "Body"
                    configSetting.ValueAllowsImageUpload = True
                    ' Keeping the two image flags next to each other in each case makes it easy to
                    ' compare the repeated blocks; the Page and region image cases copy them
                    ' unchanged.
                    configSetting.ValueIsImageURL = True
                    configSetting.Internal = True

                ' Position settings draw their choices from GetPickList_CssBackgroundImagePosition
                ' and start at "left". The same function and default return in the Page group and
                ' in each region.
                Case WC_ConfigSetting.WebsiteThemeSettings.PageBackgroundImagePosition.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "left"
                    configSetting.Description = "How should the background image be positioned?"
                    configSetting.SettingDisplayName = "Background Image Position"
                    configSetting.SettingSubGroup = "Body"
                    ' The Body, the Page and all eleven region position settings are given their
                    ' choices by this one shared function. A change to the offered positions made
                    ' there reaches every position setting at once.
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssBackgroundImagePosition()
                    configSetting.Internal = True

                ' Repeat settings share the shape of the position ones: a String type, a picklist
                ' from a shared function, and a literal default set in the next line.
                Case WC_ConfigSetting.WebsiteThemeSettings.PageBackgroundImageRepeat.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "left"
                    configSetting.Description = "How should the background image repeat?"
                    configSetting.SettingDisplayName = "Background Image Repeat"
                    configSetting.SettingSubGroup = "Body"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssBackgroundImageRepeat()
                    configSetting.Internal = True

                ' The Page sub-group opens with the only width setting in the method. Its default
                ' "960px" includes the CSS unit, and its choices come from GetPickList_PageWidth,
                ' which is called only in this case.
                Case WC_ConfigSetting.WebsiteThemeSettings.PageBodyWidth.ToString

                    configSetting.DataType = GetType(String)
                    ' The width is kept as a full CSS length string rather than a number. Any code
                    ' that needs the number itself would have to strip the "px" unit from values
                    ' like this default.
                    configSetting.SettingValue = "960px"
                    configSetting.Description = "How wide should the website be?"
                    configSetting.SettingDisplayName = "Page Width"
                    configSetting.SettingSubGroup = "Page"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_PageWidth()
                    configSetting.Internal = True

                ' Page group enum members end in Page (PageBackgroundImageAttachmentPage and so
                ' on) to keep them apart from the Body members of the same shape. The display
                ' names match the Body ones, so among the values assigned here, only
                ' SettingSubGroup tells the two groups apart.
                Case WC_ConfigSetting.WebsiteThemeSettings.PageBackgroundImageAttachmentPage.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "scroll"
                    configSetting.Description = "Should the background image move or stay in place?"
                    configSetting.SettingDisplayName = "Background Image Attachment"
                    configSetting.SettingSubGroup = "Page"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssBackgroundImageAttachment()
                    configSetting.Internal = True


                ' Worked example: a setting named PageBackgroundImageColorPage reaches this case.
                ' It gets DataType String, value "#ffffff", display name "Background Color",
                ' sub-group "Page", and the ValueIsColor and Internal flags. Only the sub-group
                ' differs from the Body colour case.
                Case WC_ConfigSetting.WebsiteThemeSettings.PageBackgroundImageColorPage.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "#ffffff"
                    configSetting.Description = "What should the background color be?"
                    configSetting.SettingDisplayName = "Background Color"
                    configSetting.SettingSubGroup = "Page"
                    configSetting.ValueIsColor = True
                    configSetting.Internal = True

                ' The Page background image mirrors the Body one: it starts empty, allows upload
                ' and is flagged as an image URL. Its enum member's Page suffix keeps the two
                ' settings distinct.
                Case WC_ConfigSetting.WebsiteThemeSettings.PageBackgroundImageFileNamePage.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    configSetting.Description = "What should the background image be?"
                    configSetting.SettingDisplayName = "Background Image"
                    configSetting.SettingSubGroup = "Page"
                    configSetting.ValueAllowsImageUpload = True
                    configSetting.ValueIsImageURL = True
                    configSetting.Internal = True

                ' The Page position reuses the Body position picklist and default; only its
                ' sub-group and enum member differ.
                Case WC_ConfigSetting.WebsiteThemeSettings.PageBackgroundImagePositionPage.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "left"
                    configSetting.Description = "How should the background image be positioned?"
                    configSetting.SettingDisplayName = "Background Image Position"
                    configSetting.SettingSubGroup = "Page"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssBackgroundImagePosition()
                    configSetting.Internal = True

                ' The last Page background setting. After it, the per-region cases begin, each
                ' group keyed by a region name used both in the enum member and in
                ' SettingSubGroup.
                Case WC_ConfigSetting.WebsiteThemeSettings.PageBackgroundImageRepeatPage.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "left"
                    configSetting.Description = "How should the background image repeat?"
                    configSetting.SettingDisplayName = "Background Image Repeat"
                    configSetting.SettingSubGroup = "Page"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssBackgroundImageRepeat()
                    configSetting.Internal = True

                ' Each of the eleven page regions gets the same seven settings in the same order:
                ' Visibility, background attachment, colour, image, position, repeat and Html.
                ' Header1 is the first. The regions also have a matching DefaultModuleId case in
                ' the Page Modules group, so a new region following this pattern would need eight
                ' cases in all.
                Case WC_ConfigSetting.WebsiteThemeSettings.PageHeader1Visibility.ToString

                    configSetting.DataType = GetType(String)
                    ' Visibility holds a CSS display value rather than a Boolean. Its default
                    ' "block" is the CSS value under which an element is shown, and the same
                    ' default is used for every region.
                    configSetting.SettingValue = "block"
                    configSetting.Description = "Show this Region?"
                    configSetting.SettingDisplayName = "Display"
                    configSetting.SettingSubGroup = "Header1"
                    ' The display choices come from GetPickList_CssDisplay, which supplies the
                    ' Visibility entry of all eleven regions.
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssDisplay()
                    configSetting.Internal = True

                ' Worked example: a setting named PageHeader1BackgroundImageAttachment lands here.
                ' It gets value "scroll", display name "Background Image Attachment" and sub-group
                ' "Header1", the same label the Body and Page attachment settings carry.
                Case WC_ConfigSetting.WebsiteThemeSettings.PageHeader1BackgroundImageAttachment.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "scroll"
                    configSetting.Description = "How should the background image move or stay in place?"
                    configSetting.SettingDisplayName = "Background Image Attachment"
                    configSetting.SettingSubGroup = "Header1"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssBackgroundImageAttachment()
                    configSetting.Internal = True

                ' The region colour settings repeat the Body pattern exactly, including the hex
                ' default and ValueIsColor, with only the sub-group naming the region.
                Case WC_ConfigSetting.WebsiteThemeSettings.PageHeader1BackgroundImageColor.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "#ffffff"
                    configSetting.Description = "What should the background color be?"
                    configSetting.SettingDisplayName = "Background Color"
                    configSetting.SettingSubGroup = "Header1"
                    configSetting.ValueIsColor = True
                    configSetting.Internal = True

                ' A region background image starts empty, like the Body and Page images, and is
                ' flagged both for upload and as an image URL.
                Case WC_ConfigSetting.WebsiteThemeSettings.PageHeader1BackgroundImageFileName.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    configSetting.Description = "What should the background image be?"
                    configSetting.SettingDisplayName = "Background Image"
                    configSetting.SettingSubGroup = "Header1"
                    configSetting.ValueAllowsImageUpload = True
                    configSetting.ValueIsImageURL = True
                    configSetting.Internal = True

                ' The Header1 position uses the shared position picklist. Its "left" default
                ' matches the Body and Page position defaults.
                Case WC_ConfigSetting.WebsiteThemeSettings.PageHeader1BackgroundImagePosition.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "left"
                    configSetting.Description = "How should the background image be positioned?"
                    configSetting.SettingDisplayName = "Background Image Position"
                    configSetting.SettingSubGroup = "Header1"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssBackgroundImagePosition()
                    configSetting.Internal = True

                ' The Header1 repeat case mirrors the Body repeat case in type, picklist function
                ' and default, differing only in its sub-group.
                Case WC_ConfigSetting.WebsiteThemeSettings.PageHeader1BackgroundImageRepeat.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "left"
                    configSetting.Description = "How should the background image repeat?"
                    configSetting.SettingDisplayName = "Background Image Repeat"
                    configSetting.SettingSubGroup = "Header1"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssBackgroundImageRepeat()
                    configSetting.Internal = True

                ' Region HTML settings default to empty and set ValueIsHTML, unlike the Head
                ' content setting, which uses ValueIsMultiLineText. The description and display
                ' name embed the region's number, so each region's Html text is written out
                ' separately instead of being shared.
                Case WC_ConfigSetting.WebsiteThemeSettings.PageHeader1Html.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    configSetting.Description = "What content should be in the Header 1 section?"
                    configSetting.SettingDisplayName = "Header 1 HTML Content"
                    configSetting.SettingSubGroup = "Header1"
                    configSetting.Internal = True
                    ' ValueIsHTML is set only on the eleven region Html cases in this method; no
                    ' other setting here gets it.
                    configSetting.ValueIsHTML = True

                ' Header2 repeats the seven-case pattern of Header1. Only the sub-group string,
                ' the enum member names and the numbered wording of the Html case change.
                Case WC_ConfigSetting.WebsiteThemeSettings.PageHeader2Visibility.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "block"
                    configSetting.Description = "Show this Region?"
                    configSetting.SettingDisplayName = "Display"
                    configSetting.SettingSubGroup = "Header2"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssDisplay()
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageHeader2BackgroundImageAttachment.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "scroll"
                    configSetting.Description = "How should the background image move or stay in place?"
                    configSetting.SettingDisplayName = "Background Image Attachment"
                    configSetting.SettingSubGroup = "Header2"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssBackgroundImageAttachment()
                    configSetting.Internal = True

                ' Worked example: PageHeader2BackgroundImageColor gets DataType String, value
                ' "#ffffff", display name "Background Color" and sub-group "Header2". That is the
                ' same result as PageHeader1BackgroundImageColor except for the sub-group.
                Case WC_ConfigSetting.WebsiteThemeSettings.PageHeader2BackgroundImageColor.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "#ffffff"
                    configSetting.Description = "What should the background color be?"
                    configSetting.SettingDisplayName = "Background Color"
                    configSetting.SettingSubGroup = "Header2"
                    configSetting.ValueIsColor = True
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageHeader2BackgroundImageFileName.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    configSetting.Description = "What should the background image be?"
                    configSetting.SettingDisplayName = "Background Image"
                    configSetting.SettingSubGroup = "Header2"
                    configSetting.ValueAllowsImageUpload = True
                    configSetting.ValueIsImageURL = True
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageHeader2BackgroundImagePosition.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "left"
                    configSetting.Description = "How should the background image be positioned?"
                    configSetting.SettingDisplayName = "Background Image Position"
                    configSetting.SettingSubGroup = "Header2"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssBackgroundImagePosition()
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageHeader2BackgroundImageRepeat.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "left"
                    configSetting.Description = "How should the background image repeat?"
                    configSetting.SettingDisplayName = "Background Image Repeat"
                    configSetting.SettingSubGroup = "Header2"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssBackgroundImageRepeat()
                    configSetting.Internal = True

                ' The Header2 HTML content starts empty. Its text names "Header 2", which ties
                ' this setting to the matching region in the Page Modules group only by wording,
                ' since no link between the two is made here.
                Case WC_ConfigSetting.WebsiteThemeSettings.PageHeader2Html.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    configSetting.Description = "What content should be in the Header 2 section?"
                    configSetting.SettingDisplayName = "Header 2 HTML Content"
                    configSetting.SettingSubGroup = "Header2"
                    configSetting.Internal = True
                    configSetting.ValueIsHTML = True

                ' Header3 follows the same seven-case layout, with sub-group "Header3" written out
                ' in each case.
                Case WC_ConfigSetting.WebsiteThemeSettings.PageHeader3Visibility.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "block"
                    configSetting.Description = "Show this Region?"
                    configSetting.SettingDisplayName = "Display"
                    configSetting.SettingSubGroup = "Header3"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssDisplay()
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageHeader3BackgroundImageAttachment.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "scroll"
                    configSetting.Description = "How should the background image move or stay in place?"
                    configSetting.SettingDisplayName = "Background Image Attachment"
                    configSetting.SettingSubGroup = "Header3"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssBackgroundImageAttachment()
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageHeader3BackgroundImageColor.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "#ffffff"
                    configSetting.Description = "What should the background color be?"
                    configSetting.SettingDisplayName = "Background Color"
                    configSetting.SettingSubGroup = "Header3"
                    configSetting.ValueIsColor = True
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageHeader3BackgroundImageFileName.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    configSetting.Description = "What should the background image be?"
                    configSetting.SettingDisplayName = "Background Image"
                    configSetting.SettingSubGroup = "Header3"
                    configSetting.ValueAllowsImageUpload = True
                    configSetting.ValueIsImageURL = True
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageHeader3BackgroundImagePosition.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "left"
                    configSetting.Description = "How should the background image be positioned?"
                    configSetting.SettingDisplayName = "Background Image Position"
                    configSetting.SettingSubGroup = "Header3"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssBackgroundImagePosition()
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageHeader3BackgroundImageRepeat.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "left"
                    configSetting.Description = "How should the background image repeat?"
                    configSetting.SettingDisplayName = "Background Image Repeat"
                    configSetting.SettingSubGroup = "Header3"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssBackgroundImageRepeat()
                    configSetting.Internal = True

                ' The Header3 Html case closes the Header3 block. The next case starts Header4,
                ' the last of the header regions.
                Case WC_ConfigSetting.WebsiteThemeSettings.PageHeader3Html.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    configSetting.Description = "What content should be in the Header 3 section?"
                    configSetting.SettingDisplayName = "Header 3 HTML Content"
                    configSetting.SettingSubGroup = "Header3"
                    configSetting.Internal = True
                    configSetting.ValueIsHTML = True

                ' Header4 is the final header region. Its DefaultModuleId case further down is the
                ' last one that draws from the header module picklist.
                Case WC_ConfigSetting.WebsiteThemeSettings.PageHeader4Visibility.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "block"
                    configSetting.Description = "Show this Region?"
                    configSetting.SettingDisplayName = "Display"
                    configSetting.SettingSubGroup = "Header4"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssDisplay()
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageHeader4BackgroundImageAttachment.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "scroll"
                    configSetting.Description = "How should the background image move or stay in place?"
                    configSetting.SettingDisplayName = "Background Image Attachment"
                    configSetting.SettingSubGroup = "Header4"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssBackgroundImageAttachment()
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageHeader4BackgroundImageColor.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "#ffffff"
                    configSetting.Description = "What should the background color be?"
                    configSetting.SettingDisplayName = "Background Color"
                    configSetting.SettingSubGroup = "Header4"
                    configSetting.ValueIsColor = True
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageHeader4BackgroundImageFileName.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    configSetting.Description = "What should the background image be?"
                    configSetting.SettingDisplayName = "Background Image"
                    configSetting.SettingSubGroup = "Header4"
                    configSetting.ValueAllowsImageUpload = True
                    configSetting.ValueIsImageURL = True
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageHeader4BackgroundImagePosition.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "left"
                    configSetting.Description = "How should the background image be positioned?"
                    configSetting.SettingDisplayName = "Background Image Position"
                    configSetting.SettingSubGroup = "Header4"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssBackgroundImagePosition()
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageHeader4BackgroundImageRepeat.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "left"
                    configSetting.Description = "How should the background image repeat?"
                    configSetting.SettingDisplayName = "Background Image Repeat"
                    configSetting.SettingSubGroup = "Header4"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssBackgroundImageRepeat()
                    configSetting.Internal = True

                ' Header4's HTML content follows the same empty-default, ValueIsHTML shape as the
                ' other regions.
                Case WC_ConfigSetting.WebsiteThemeSettings.PageHeader4Html.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    configSetting.Description = "What content should be in the Header 4 section?"
                    configSetting.SettingDisplayName = "Header 4 HTML Content"
                    configSetting.SettingSubGroup = "Header4"
                    configSetting.Internal = True
                    configSetting.ValueIsHTML = True

                ' Content1 is the only content region. Apart from its sub-group it matches the
                ' header blocks, but its DefaultModuleId case below uses a separate content module
                ' picklist.
                Case WC_ConfigSetting.WebsiteThemeSettings.PageContent1Visibility.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "block"
                    configSetting.Description = "Show this Region?"
                    configSetting.SettingDisplayName = "Display"
                    configSetting.SettingSubGroup = "Content1"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssDisplay()
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageContent1BackgroundImageAttachment.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "scroll"
                    configSetting.Description = "How should the background image move or stay in place?"
                    configSetting.SettingDisplayName = "Background Image Attachment"
                    configSetting.SettingSubGroup = "Content1"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssBackgroundImageAttachment()
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageContent1BackgroundImageColor.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "#ffffff"
                    configSetting.Description = "What should the background color be?"
                    configSetting.SettingDisplayName = "Background Color"
                    configSetting.SettingSubGroup = "Content1"
                    configSetting.ValueIsColor = True
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageContent1BackgroundImageFileName.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    configSetting.Description = "What should the background image be?"
                    configSetting.SettingDisplayName = "Background Image"
                    configSetting.SettingSubGroup = "Content1"
                    configSetting.ValueAllowsImageUpload = True
                    configSetting.ValueIsImageURL = True
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageContent1BackgroundImagePosition.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "left"
                    configSetting.Description = "How should the background image be positioned?"
                    configSetting.SettingDisplayName = "Background Image Position"
                    configSetting.SettingSubGroup = "Content1"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssBackgroundImagePosition()
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageContent1BackgroundImageRepeat.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "left"
                    configSetting.Description = "How should the background image repeat?"
                    configSetting.SettingDisplayName = "Background Image Repeat"
                    configSetting.SettingSubGroup = "Content1"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssBackgroundImageRepeat()
                    configSetting.Internal = True

                ' The Content1 HTML setting is labelled "Content 1 HTML Content", keeping the
                ' numbered naming used by the header regions even though there is a single content
                ' region.
                Case WC_ConfigSetting.WebsiteThemeSettings.PageContent1Html.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    configSetting.Description = "What content should be in the Content 1 section?"
                    configSetting.SettingDisplayName = "Content 1 HTML Content"
                    configSetting.SettingSubGroup = "Content1"
                    configSetting.Internal = True
                    configSetting.ValueIsHTML = True

                ' The SubContent regions (SubContent1 to SubContent3) each carry the full seven
                ' settings, starting with a display value defaulting to "block".
                Case WC_ConfigSetting.WebsiteThemeSettings.PageSubContent1Visibility.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "block"
                    configSetting.Description = "Show this Region?"
                    configSetting.SettingDisplayName = "Display"
                    configSetting.SettingSubGroup = "SubContent1"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssDisplay()
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageSubContent1BackgroundImageAttachment.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "scroll"
                    configSetting.Description = "How should the background image move or stay in place?"
                    configSetting.SettingDisplayName = "Background Image Attachment"
                    configSetting.SettingSubGroup = "SubContent1"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssBackgroundImageAttachment()
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageSubContent1BackgroundImageColor.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "#ffffff"
                    configSetting.Description = "What should the background color be?"
                    configSetting.SettingDisplayName = "Background Color"
                    configSetting.SettingSubGroup = "SubContent1"
                    configSetting.ValueIsColor = True
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageSubContent1BackgroundImageFileName.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    configSetting.Description = "What should the background image be?"
                    configSetting.SettingDisplayName = "Background Image"
                    configSetting.SettingSubGroup = "SubContent1"
                    configSetting.ValueAllowsImageUpload = True
                    configSetting.ValueIsImageURL = True
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageSubContent1BackgroundImagePosition.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "left"
                    configSetting.Description = "How should the background image be positioned?"
                    configSetting.SettingDisplayName = "Background Image Position"
                    configSetting.SettingSubGroup = "SubContent1"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssBackgroundImagePosition()
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageSubContent1BackgroundImageRepeat.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "left"
                    configSetting.Description = "How should the background image repeat?"
                    configSetting.SettingDisplayName = "Background Image Repeat"
                    configSetting.SettingSubGroup = "SubContent1"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssBackgroundImageRepeat()
                    configSetting.Internal = True

                ' The SubContent1 Html case uses "SubContent 1" in its wording, with a space
                ' before the number, while the sub-group string has none.
                Case WC_ConfigSetting.WebsiteThemeSettings.PageSubContent1Html.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    configSetting.Description = "What content should be in the SubContent 1 section?"
                    configSetting.SettingDisplayName = "SubContent 1 HTML Content"
                    configSetting.SettingSubGroup = "SubContent1"
                    configSetting.Internal = True
                    configSetting.ValueIsHTML = True

                ' SubContent2 repeats the SubContent1 block with its own sub-group string.
                Case WC_ConfigSetting.WebsiteThemeSettings.PageSubContent2Visibility.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "block"
                    configSetting.Description = "Show this Region?"
                    configSetting.SettingDisplayName = "Display"
                    configSetting.SettingSubGroup = "SubContent2"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssDisplay()
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageSubContent2BackgroundImageAttachment.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "scroll"
                    configSetting.Description = "How should the background image move or stay in place?"
                    configSetting.SettingDisplayName = "Background Image Attachment"
                    configSetting.SettingSubGroup = "SubContent2"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssBackgroundImageAttachment()
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageSubContent2BackgroundImageColor.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "#ffffff"
                    configSetting.Description = "What should the background color be?"
                    configSetting.SettingDisplayName = "Background Color"
                    configSetting.SettingSubGroup = "SubContent2"
                    configSetting.ValueIsColor = True
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageSubContent2BackgroundImageFileName.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    configSetting.Description = "What should the background image be?"
                    configSetting.SettingDisplayName = "Background Image"
                    configSetting.SettingSubGroup = "SubContent2"
                    configSetting.ValueAllowsImageUpload = True
                    configSetting.ValueIsImageURL = True
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageSubContent2BackgroundImagePosition.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "left"
                    configSetting.Description = "How should the background image be positioned?"
                    configSetting.SettingDisplayName = "Background Image Position"
                    configSetting.SettingSubGroup = "SubContent2"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssBackgroundImagePosition()
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageSubContent2BackgroundImageRepeat.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "left"
                    configSetting.Description = "How should the background image repeat?"
                    configSetting.SettingDisplayName = "Background Image Repeat"
                    configSetting.SettingSubGroup = "SubContent2"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssBackgroundImageRepeat()
                    configSetting.Internal = True

                ' The SubContent2 HTML content starts empty and is flagged as HTML, like every
                ' region Html case.
                Case WC_ConfigSetting.WebsiteThemeSettings.PageSubContent2Html.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    configSetting.Description = "What content should be in the SubContent 2 section?"
                    configSetting.SettingDisplayName = "SubContent 2 HTML Content"
                    configSetting.SettingSubGroup = "SubContent2"
                    configSetting.Internal = True
                    configSetting.ValueIsHTML = True

                ' SubContent3 is the last sub-content region and follows the same layout.
                Case WC_ConfigSetting.WebsiteThemeSettings.PageSubContent3Visibility.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "block"
                    configSetting.Description = "Show this Region?"
                    configSetting.SettingDisplayName = "Display"
                    configSetting.SettingSubGroup = "SubContent3"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssDisplay()
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageSubContent3BackgroundImageAttachment.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "scroll"
                    configSetting.Description = "How should the background image move or stay in place?"
                    configSetting.SettingDisplayName = "Background Image Attachment"
                    configSetting.SettingSubGroup = "SubContent3"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssBackgroundImageAttachment()
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageSubContent3BackgroundImageColor.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "#ffffff"
                    configSetting.Description = "What should the background color be?"
                    configSetting.SettingDisplayName = "Background Color"
                    configSetting.SettingSubGroup = "SubContent3"
                    configSetting.ValueIsColor = True
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageSubContent3BackgroundImageFileName.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    configSetting.Description = "What should the background image be?"
                    configSetting.SettingDisplayName = "Background Image"
                    configSetting.SettingSubGroup = "SubContent3"
                    configSetting.ValueAllowsImageUpload = True
                    configSetting.ValueIsImageURL = True
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageSubContent3BackgroundImagePosition.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "left"
                    configSetting.Description = "How should the background image be positioned?"
                    configSetting.SettingDisplayName = "Background Image Position"
                    configSetting.SettingSubGroup = "SubContent3"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssBackgroundImagePosition()
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageSubContent3BackgroundImageRepeat.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "left"
                    configSetting.Description = "How should the background image repeat?"
                    configSetting.SettingDisplayName = "Background Image Repeat"
                    configSetting.SettingSubGroup = "SubContent3"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssBackgroundImageRepeat()
                    configSetting.Internal = True

                ' The SubContent3 Html case ends the sub-content regions. The footer regions that
                ' follow keep the same seven-case order.
                Case WC_ConfigSetting.WebsiteThemeSettings.PageSubContent3Html.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    configSetting.Description = "What content should be in the SubContent 3 section?"
                    configSetting.SettingDisplayName = "SubContent 3 HTML Content"
                    configSetting.SettingSubGroup = "SubContent3"
                    configSetting.Internal = True
                    configSetting.ValueIsHTML = True

                ' Footer1 starts the three footer regions. Their settings are identical in shape
                ' to the header ones, but their DefaultModuleId cases use the footer module
                ' picklist.
                Case WC_ConfigSetting.WebsiteThemeSettings.PageFooter1Visibility.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "block"
                    configSetting.Description = "Show this Region?"
                    configSetting.SettingDisplayName = "Display"
                    configSetting.SettingSubGroup = "Footer1"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssDisplay()
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageFooter1BackgroundImageAttachment.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "scroll"
                    configSetting.Description = "How should the background image move or stay in place?"
                    configSetting.SettingDisplayName = "Background Image Attachment"
                    configSetting.SettingSubGroup = "Footer1"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssBackgroundImageAttachment()
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageFooter1BackgroundImageColor.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "#ffffff"
                    configSetting.Description = "What should the background color be?"
                    configSetting.SettingDisplayName = "Background Color"
                    configSetting.SettingSubGroup = "Footer1"
                    configSetting.ValueIsColor = True
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageFooter1BackgroundImageFileName.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    configSetting.Description = "What should the background image be?"
                    configSetting.SettingDisplayName = "Background Image"
                    configSetting.SettingSubGroup = "Footer1"
                    configSetting.ValueAllowsImageUpload = True
                    configSetting.ValueIsImageURL = True
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageFooter1BackgroundImagePosition.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "left"
                    configSetting.Description = "How should the background image be positioned?"
                    configSetting.SettingDisplayName = "Background Image Position"
                    configSetting.SettingSubGroup = "Footer1"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssBackgroundImagePosition()
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageFooter1BackgroundImageRepeat.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "left"
                    configSetting.Description = "How should the background image repeat?"
                    configSetting.SettingDisplayName = "Background Image Repeat"
                    configSetting.SettingSubGroup = "Footer1"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssBackgroundImageRepeat()
                    configSetting.Internal = True

                ' Footer1's HTML content follows the shared empty-default, ValueIsHTML pattern.
                Case WC_ConfigSetting.WebsiteThemeSettings.PageFooter1Html.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    configSetting.Description = "What content should be in the Footer 1 section?"
                    configSetting.SettingDisplayName = "Footer 1 HTML Content"
                    configSetting.SettingSubGroup = "Footer1"
                    configSetting.Internal = True
                    configSetting.ValueIsHTML = True

                ' Footer2 repeats the footer layout under sub-group "Footer2".
                Case WC_ConfigSetting.WebsiteThemeSettings.PageFooter2Visibility.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "block"
                    configSetting.Description = "Show this Region?"
                    configSetting.SettingDisplayName = "Display"
                    configSetting.SettingSubGroup = "Footer2"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssDisplay()
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageFooter2BackgroundImageAttachment.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "scroll"
                    configSetting.Description = "How should the background image move or stay in place?"
                    configSetting.SettingDisplayName = "Background Image Attachment"
                    configSetting.SettingSubGroup = "Footer2"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssBackgroundImageAttachment()
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageFooter2BackgroundImageColor.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "#ffffff"
                    configSetting.Description = "What should the background color be?"
                    configSetting.SettingDisplayName = "Background Color"
                    configSetting.SettingSubGroup = "Footer2"
                    configSetting.ValueIsColor = True
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageFooter2BackgroundImageFileName.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    configSetting.Description = "What should the background image be?"
                    configSetting.SettingDisplayName = "Background Image"
                    configSetting.SettingSubGroup = "Footer2"
                    configSetting.ValueAllowsImageUpload = True
                    configSetting.ValueIsImageURL = True
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageFooter2BackgroundImagePosition.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "left"
                    configSetting.Description = "How should the background image be positioned?"
                    configSetting.SettingDisplayName = "Background Image Position"
                    configSetting.SettingSubGroup = "Footer2"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssBackgroundImagePosition()
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageFooter2BackgroundImageRepeat.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "left"
                    configSetting.Description = "How should the background image repeat?"
                    configSetting.SettingDisplayName = "Background Image Repeat"
                    configSetting.SettingSubGroup = "Footer2"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssBackgroundImageRepeat()
                    configSetting.Internal = True

                ' The Footer2 HTML content has numbered wording, like the other regions.
                Case WC_ConfigSetting.WebsiteThemeSettings.PageFooter2Html.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    configSetting.Description = "What content should be in the Footer 2 section?"
                    configSetting.SettingDisplayName = "Footer 2 HTML Content"
                    configSetting.SettingSubGroup = "Footer2"
                    configSetting.Internal = True
                    configSetting.ValueIsHTML = True

                ' Footer3 is the last page region. After its seven cases, only the Page Modules
                ' group remains.
                Case WC_ConfigSetting.WebsiteThemeSettings.PageFooter3Visibility.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "block"
                    configSetting.Description = "Show this Region?"
                    configSetting.SettingDisplayName = "Display"
                    configSetting.SettingSubGroup = "Footer3"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssDisplay()
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageFooter3BackgroundImageAttachment.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "scroll"
                    configSetting.Description = "How should the background image move or stay in place?"
                    configSetting.SettingDisplayName = "Background Image Attachment"
                    configSetting.SettingSubGroup = "Footer3"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssBackgroundImageAttachment()
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageFooter3BackgroundImageColor.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "#ffffff"
                    configSetting.Description = "What should the background color be?"
                    configSetting.SettingDisplayName = "Background Color"
                    configSetting.SettingSubGroup = "Footer3"
                    configSetting.ValueIsColor = True
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageFooter3BackgroundImageFileName.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    configSetting.Description = "What should the background image be?"
                    configSetting.SettingDisplayName = "Background Image"
                    configSetting.SettingSubGroup = "Footer3"
                    configSetting.ValueAllowsImageUpload = True
                    configSetting.ValueIsImageURL = True
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageFooter3BackgroundImagePosition.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "left"
                    configSetting.Description = "How should the background image be positioned?"
                    configSetting.SettingDisplayName = "Background Image Position"
                    configSetting.SettingSubGroup = "Footer3"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssBackgroundImagePosition()
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.PageFooter3BackgroundImageRepeat.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = "left"
                    configSetting.Description = "How should the background image repeat?"
                    configSetting.SettingDisplayName = "Background Image Repeat"
                    configSetting.SettingSubGroup = "Footer3"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_CssBackgroundImageRepeat()
                    configSetting.Internal = True

                ' The Footer3 Html case is the last region-level setting. All region sub-group
                ' strings used above match the region part of their enum member names, for example
                ' "Footer3" in PageFooter3Html.
                Case WC_ConfigSetting.WebsiteThemeSettings.PageFooter3Html.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    configSetting.Description = "What content should be in the Footer 3 section?"
                    configSetting.SettingDisplayName = "Footer 3 HTML Content"
                    configSetting.SettingSubGroup = "Footer3"
                    configSetting.Internal = True
                    configSetting.ValueIsHTML = True

                ' The Page Modules sub-group has one DefaultModuleId setting per region, all in
                ' one sub-group and all starting empty. The picklist depends on the region kind:
                ' header regions use GetPickList_WebsiteHeaderModules, Content1 the content list,
                ' SubContent regions the sub-content list and Footer regions the footer list.
                Case WC_ConfigSetting.WebsiteThemeSettings.Header1DefaultModuleId.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    configSetting.Description = "Please select the default module for the Header1 page region"
                    configSetting.SettingDisplayName = "Header1 Region Module"
                    configSetting.SettingSubGroup = "Page Modules"
                    ' All four header regions share this one picklist function, so the same
                    ' choices are offered for Header1 to Header4. Each setting still gets its own
                    ' call's result, because the function runs separately for every matching item.
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_WebsiteHeaderModules()
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.Header2DefaultModuleId.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    configSetting.Description = "Please select the default module for the Header2 page region"
                    configSetting.SettingDisplayName = "Header2 Region Module"
                    configSetting.SettingSubGroup = "Page Modules"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_WebsiteHeaderModules()
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.Header3DefaultModuleId.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    configSetting.Description = "Please select the default module for the Header3 page region"
                    configSetting.SettingDisplayName = "Header3 Region Module"
                    configSetting.SettingSubGroup = "Page Modules"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_WebsiteHeaderModules()
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.Header4DefaultModuleId.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    configSetting.Description = "Please select the default module for the Header4 page region"
                    configSetting.SettingDisplayName = "Header4 Region Module"
                    configSetting.SettingSubGroup = "Page Modules"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_WebsiteHeaderModules()
                    configSetting.Internal = True

                ' Content1 is the only region that uses GetPickList_WebsiteContentModules. Giving
                ' it a header or footer picklist instead would change which choices are offered
                ' for that region.
                Case WC_ConfigSetting.WebsiteThemeSettings.Content1DefaultModuleId.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    configSetting.Description = "Please select the default module for the Content1 page region"
                    configSetting.SettingDisplayName = "Content1 Region Module"
                    configSetting.SettingSubGroup = "Page Modules"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_WebsiteContentModules()
                    configSetting.Internal = True

                ' Worked example: a setting named SubContent1DefaultModuleId gets an empty value,
                ' display name "SubContent1 Region Module", sub-group "Page Modules" and its
                ' choices from GetPickList_WebsiteSubContentModules, the list that SubContent2 and
                ' SubContent3 also use.
                Case WC_ConfigSetting.WebsiteThemeSettings.SubContent1DefaultModuleId.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    configSetting.Description = "Please select the default module for the SubContent1 page region"
                    configSetting.SettingDisplayName = "SubContent1 Region Module"
                    configSetting.SettingSubGroup = "Page Modules"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_WebsiteSubContentModules()
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.SubContent2DefaultModuleId.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    configSetting.Description = "Please select the default module for the SubContent2 page region"
                    configSetting.SettingDisplayName = "SubContent2 Region Module"
                    configSetting.SettingSubGroup = "Page Modules"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_WebsiteSubContentModules()
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.SubContent3DefaultModuleId.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    configSetting.Description = "Please select the default module for the SubContent3 page region"
                    configSetting.SettingDisplayName = "SubContent3 Region Module"
                    configSetting.SettingSubGroup = "Page Modules"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_WebsiteSubContentModules()
                    configSetting.Internal = True

                ' The footer module settings switch to GetPickList_WebsiteFooterModules. Footer1
                ' to Footer3 share it in the same way the header regions share theirs.
                Case WC_ConfigSetting.WebsiteThemeSettings.Footer1DefaultModuleId.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    configSetting.Description = "Please select the default module for the Footer1 page region"
                    configSetting.SettingDisplayName = "Footer1 Region Module"
                    configSetting.SettingSubGroup = "Page Modules"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_WebsiteFooterModules()
                    configSetting.Internal = True

                Case WC_ConfigSetting.WebsiteThemeSettings.Footer2DefaultModuleId.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    configSetting.Description = "Please select the default module for the Footer2 page region"
                    configSetting.SettingDisplayName = "Footer2 Region Module"
                    configSetting.SettingSubGroup = "Page Modules"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_WebsiteFooterModules()
                    configSetting.Internal = True

                ' Footer3DefaultModuleId is the last case. Any WebsiteThemeSettings member not
                ' listed above falls out of the Select with its properties left as the initial
                ' list set them.
                Case WC_ConfigSetting.WebsiteThemeSettings.Footer3DefaultModuleId.ToString

                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    configSetting.Description = "Please select the default module for the Footer3 page region"
                    configSetting.SettingDisplayName = "Footer3 Region Module"
                    configSetting.SettingSubGroup = "Page Modules"
                    configSetting.ValuesPicklist = WC_ConfigSetting.GetPickList_WebsiteFooterModules()
                    configSetting.Internal = True


            End Select
        Next

        ' Returns the list object obtained at the start rather than a new list. Its items stay in
        ' their original order, and only the theme-named entries have received the assignments
        ' above.
        Return lstConfigSettings
    End Function
End Class
