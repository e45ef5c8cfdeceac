' Builds the referral reporting settings by taking an initial settings list and filling in each
' recognized entry's data type, default value, display text, sub-group and visibility. One
' availability check, the product license or the application instance flag, sets whether the
' value-on-investment and referral-type entries are marked internal. The same check decides what
' goes at the end of the list: a base-type picklist and a numeric value for each user-defined
' referral type from WC_ReferralTypeManager, or a single read-only notice. Entries are matched by
' comparing enum names as strings in one long ElseIf chain, and entries that match no branch pass
' through unchanged.
Imports System.IO
Imports WelviNo
Imports WelviNo.WC_ConfigSetting

Partial Public Class WC_ConfigSettingManager
    Inherits WC_DataManagerBase

#Region "Implementation"
#Region "Referral Reporting"
    ''' <summary>
    ''' Returns the referral reporting settings with their defaults and display metadata in place.
    ''' Every SettingValue assigned here is a fixed default. The caller gets the list object
    ''' produced by GetInitalConfigSettingsList, edited in place and possibly extended.
    ''' </summary>
    Private Function GetReferralReportingSettings() As List(Of WC_ConfigSetting)

        ' The loop below only edits entries that are already in this list, and
        ' GetInitalConfigSettingsList decides which names those are. A ReferralReportingSettings
        ' member that is not in the list gets no metadata, even though a branch exists for it. If
        ' the list is empty, the loop does nothing and only the entries appended by the final If
        ' block are returned.
        Dim settingsList As List(Of WC_ConfigSetting) = GetInitalConfigSettingsList()

        'referral reporting 
        Dim refTypeManager As New WC_ReferralTypeManager()

        ' Used only for the HasVoi license check on the next statement.
        Dim mgr As New WC_ProductLicenseManager()
        ' The value-on-investment (VOI) settings are available when the product license includes
        ' VOI, or when the application instance reports IsEvratorAdmin. OrElse stops early, so
        ' IsEvratorAdmin is not read when HasVoi returns True.
        Dim IsVoiAvaliable = (mgr.HasVoi() OrElse WC_ApplicationManager.ApplicationInstance.IsEvratorAdmin)

        ' Inverted form of the availability flag: True means VOI is not available. It feeds the
        ' Internal property of each branch from ShowVOI through the user-defined header. It also
        ' picks the final If branch, so this one flag both hides those settings and swaps the
        ' generated user-defined settings for a single notice.
        Dim isVOIInternal = Not IsVoiAvaliable

        ' Each setting is examined once and at most one branch applies to it. A setting whose name
        ' matches no branch keeps whatever the initial list gave it.
        For Each setting In settingsList
            ' Matching is by name text: both the setting's enum object and each
            ' ReferralReportingSettings member are turned into strings. Renaming an enum member
            ' changes its string and therefore which branch fires. This also works when
            ' SettingNameEnumObject is typed loosely, as long as its ToString yields the member
            ' name.
            Dim SettingNameEnumString = setting.SettingNameEnumObject.ToString()

            If SettingNameEnumString = ReferralReportingSettings.FilterByEngineIndex.ToString() Then
                'Internet search engine indexing referrals - default to not showing
                setting.DataType = GetType(Boolean)
                ' This branch and the version-one member filter below share the Filters sub-group.
                ' Neither of them sets Internal, so VOI availability has no effect on them.
                setting.SettingSubGroup = "Filters"
                setting.SettingValue = False
                setting.Description = "Would you like to include search engine indexing referrals?"
                setting.SettingDisplayName = "Search Index Referrals"
            ElseIf SettingNameEnumString = ReferralReportingSettings.ReportVersion.ToString() Then
                'referral report version
                setting.DataType = GetType(Integer)
                setting.SettingSubGroup = "Version"
                ' Integer default of 2. The choices offered come from
                ' GetPickList_ReferralReportVersions.
                setting.SettingValue = 2
                setting.Description = "Select the referral report version you'd like to use."
                setting.SettingDisplayName = "Version"
                setting.ValuesPicklist = WC_ConfigSetting.GetPickList_ReferralReportVersions()
                ' Always marked internal, unlike the VOI settings, whose Internal value follows
                ' the license check.
                setting.Internal = True
            ElseIf SettingNameEnumString = ReferralReportingSettings.ReportVersionOneCustomFilterByEngineIndexed.ToString() Then
                ' Boolean defaulting to False. Its description text says it adds a checkbox for
                ' members on the report, and it is kept separate from the FilterByEngineIndex
                ' default above.
                setting.SettingSubGroup = "Filters"
                setting.DataType = GetType(Boolean)
                setting.SettingValue = False
                setting.Description = "Would you like to allow members be able to include or exclude search engine indexing referrals?  This will create a checkbox on the report for your members to choose including these types of referrals or not."
                setting.SettingDisplayName = "Allow Members to Filter Search Engine Indexing Referrals"
            ElseIf SettingNameEnumString = ReferralReportingSettings.ShowVOI.ToString() Then
                'voi
                setting.SettingSubGroup = "Value on Investment (VOI) Settings"
                setting.DataType = GetType(Boolean)
                setting.SettingValue = False
                ' The description's worked example: six months of a $500 yearly due is $250, and
                ' $500 of referral value over $250 gives a ratio of 2, or 200 percent. This method
                ' only stores that explanatory text; it performs no calculation.
                setting.Description = "This will be calculated using the value of the referrals in the selected date range divided by the amount of membership dues the members has paid for the selected date range.  If a member has more than one billing item that is flagged as a Dues Type, the total for will be used. For example, if the member has $500 in referral over a 6 month time frame and they pay $500/year in dues, their VOI will be calculated using $500 / $250 (6 months' of dues).   Note: Checking this box will show the member what their annual dues investment is on the report."
                setting.SettingDisplayName = "Show VOI On Report"
                ' From here down to the user-defined header, each entry becomes internal whenever
                ' the check at the top found no VOI access.
                setting.Internal = isVOIInternal
            ElseIf SettingNameEnumString = ReferralReportingSettings.VOIText.ToString() Then
                setting.SettingSubGroup = "Value on Investment (VOI) Settings"
                setting.DataType = GetType(String)
                ' Multi-line string. The paragraph assigned here is the default report text and
                ' can be replaced.
                setting.ValueIsMultiLineText = True
                setting.SettingValue = "This Value on Investment represents an estimate of the value received from referrals from our organization for the date range of the report.  In addition to referrals, you benefit from networking opportunities, educational programs, leadership and our business advocacy efforts.  Thank you for being a member."
                setting.Description = "Descriptive text to display on the report."
                setting.SettingDisplayName = "VOI Text"
                ' MaxLength caps the VOI text at 8000 characters. It is the only string setting in
                ' this method with a length limit.
                setting.MaxLength = 8000
                setting.Internal = isVOIInternal
            ElseIf SettingNameEnumString = ReferralReportingSettings.VOIThreshold.ToString() Then
                setting.SettingSubGroup = "Value on Investment (VOI) Settings"
                setting.DataType = GetType(Integer)
                ' Integer percentage with a default of 50. Under the rule stated in the additional
                ' info: referral value of 100 against dues of 250 is 40 percent, below 50, so the
                ' section would be hidden; 150 against 250 is 60 percent, so it would show.
                setting.SettingValue = 50
                setting.Description = "The VOI section will not display on the report if this threshold is not met for the date range of the report."
                setting.DescriptionAdditionalInfo = "Note: Enter a number for the percentage. For example, if you enter 75, the VOI section will not display if the value of referrals for the report date range divided by the dues investment for the date range of the report is less than 75%."
                setting.SettingDisplayName = "VOI Threshold"
                setting.Internal = isVOIInternal
            ElseIf SettingNameEnumString = ReferralReportingSettings.ReferralReportHeaderImpression.ToString() Then
                setting.SettingSubGroup = "Referral Type Settings – Standard Referrals, Impression-Based"
                setting.Description = "An impression-based referral is where a potential customer of your member <i>saw</i> information about your member such as a banner ad, their listing in directory search results or their sponsor image for an event."
                ' Header entry for the impression-based group. It is a read-only text block with
                ' no DataType, SettingValue or display name assigned here, so it carries only its
                ' description within that sub-group.
                setting.ValueIsTextBlock = True
                setting.ValueIsEditable = False
                setting.DescriptionAdditionalInfo = "The number of times your banner ad was displayed"
                setting.Internal = isVOIInternal
            ElseIf SettingNameEnumString = ReferralReportingSettings.ReferralTypeBannerDisplayed.ToString() Then
                'referral types impressions
                setting.SettingSubGroup = "Referral Type Settings – Standard Referrals, Impression-Based"
                ' Each standard referral type follows the same pattern: a Double defaulting to 0,
                ' the same prompt, its own display name and count text, and Internal tied to VOI
                ' availability. The sub-group text, including its en dash, is repeated literally
                ' in every branch, so renaming the group means changing each branch in it.
                setting.DataType = GetType(Double)
                setting.SettingValue = 0
                setting.Description = "Enter your assigned value for the referral."
                setting.SettingDisplayName = "Banner Ad Display"
                setting.DescriptionAdditionalInfo = "The number of times your banner ad was displayed"
                setting.Internal = isVOIInternal
            ElseIf SettingNameEnumString = ReferralReportingSettings.ReferralTypeBusinessConnectDetailDisplay.ToString() Then
                setting.SettingSubGroup = "Referral Type Settings – Standard Referrals, Impression-Based"
                setting.DataType = GetType(Double)
                setting.SettingValue = 0
                setting.Description = "Enter your assigned value for the referral."
                setting.SettingDisplayName = "Business Connect Detail Display"
                setting.DescriptionAdditionalInfo = "The number of times your Business Connect details were displayed"
                setting.Internal = isVOIInternal
            ElseIf SettingNameEnumString = ReferralReportingSettings.ReferralTypeBusinessConnectRequestListingDisplay.ToString() Then
                setting.SettingSubGroup = "Referral Type Settings – Standard Referrals, Impression-Based"
                setting.DataType = GetType(Double)
                setting.SettingValue = 0
                setting.Description = "Enter your assigned value for the referral."
                setting.SettingDisplayName = "Business Connect Request Listing Display"
                setting.DescriptionAdditionalInfo = "The number of times your Business Connect listing was displayed"
                setting.Internal = isVOIInternal
            ElseIf SettingNameEnumString = ReferralReportingSettings.ReferralTypeCouponListingDisplay.ToString() Then
                setting.SettingSubGroup = "Referral Type Settings – Standard Referrals, Impression-Based"
                setting.DataType = GetType(Double)
                setting.SettingValue = 0
                setting.Description = "Enter your assigned value for the referral."
                setting.SettingDisplayName = "Coupon Listing Display"
                setting.Internal = isVOIInternal
                setting.DescriptionAdditionalInfo = "The number of times your Coupon listing was displayed"
            ElseIf SettingNameEnumString = ReferralReportingSettings.ReferralTypeDirectoryListingDisplay.ToString() Then
                setting.SettingSubGroup = "Referral Type Settings – Standard Referrals, Impression-Based"
                setting.DataType = GetType(Double)
                setting.SettingValue = 0
                setting.Description = "Enter your assigned value for the referral."
                setting.SettingDisplayName = "Directory Listing Display"
                setting.Internal = isVOIInternal
                setting.DescriptionAdditionalInfo = "The number of times your Directory listing was displayed"
            ElseIf SettingNameEnumString = ReferralReportingSettings.ReferralTypeDailyVacancy.ToString() Then
                setting.SettingSubGroup = "Referral Type Settings – Standard Referrals, Impression-Based"
                setting.DataType = GetType(Double)
                setting.SettingValue = 0
                setting.Description = "Enter your assigned value for the referral."
                setting.SettingDisplayName = "Daily Vacancy Referral"
                setting.DescriptionAdditionalInfo = "The number of times your Daily Vacany information was displayed"
                setting.Internal = isVOIInternal
            ElseIf SettingNameEnumString = ReferralReportingSettings.ReferralTypeEventsSponsorImpression.ToString() Then
                setting.SettingSubGroup = "Referral Type Settings – Standard Referrals, Impression-Based"
                setting.DataType = GetType(Double)
                setting.SettingValue = 0
                setting.Description = "Enter your assigned value for the referral."
                setting.SettingDisplayName = "Sponsor Image Display"
                setting.DescriptionAdditionalInfo = "The number of times your sponsor image was displayed on an event listing"
                setting.Internal = isVOIInternal
            ElseIf SettingNameEnumString = ReferralReportingSettings.ReferralTypeEventsSponsorMessageImpression.ToString() Then
                setting.SettingSubGroup = "Referral Type Settings – Standard Referrals, Impression-Based"
                setting.DataType = GetType(Double)
                setting.SettingValue = 0
                setting.Description = "Enter your assigned value for the referral."
                setting.SettingDisplayName = "Sponsor Message Display"
                setting.DescriptionAdditionalInfo = "The number of times your sponsor message was displayed on an event listing"
                setting.Internal = isVOIInternal
            ElseIf SettingNameEnumString = ReferralReportingSettings.ReferralTypeWebContentDisplay.ToString() Then
                setting.SettingSubGroup = "Referral Type Settings – Standard Referrals, Impression-Based"
                setting.DataType = GetType(Double)
                setting.SettingValue = 0
                setting.Description = "Enter your assigned value for the referral."
                setting.SettingDisplayName = "Web Content Display"
                setting.DescriptionAdditionalInfo = "The number of times your web content was displayed"
                setting.Internal = isVOIInternal
            ElseIf SettingNameEnumString = ReferralReportingSettings.ReferralReportHeaderLead.ToString() Then
                'lead based
                setting.SettingSubGroup = "Referral Type Settings – Standard Referrals, Lead-Based"
                setting.Description = "A lead-based referral is where a potential customer of your member took some action, such as clicked on a link to your member’s website, or clicked on their search results to view your members detailed listing in your directory."
                ' The lead header has the same read-only text-block shape as the impression
                ' header, but it sets no DescriptionAdditionalInfo.
                setting.ValueIsTextBlock = True
                setting.ValueIsEditable = False
                setting.Internal = isVOIInternal
            ElseIf SettingNameEnumString = ReferralReportingSettings.ReferralTypeBannerClick.ToString() Then
                ' Lead-based referral types repeat the impression pattern under the lead
                ' sub-group. Only the display name and the additional info change from branch to
                ' branch.
                setting.SettingSubGroup = "Referral Type Settings – Standard Referrals, Lead-Based"
                setting.DataType = GetType(Double)
                setting.SettingValue = 0
                setting.Description = "Enter your assigned value for the referral."
                setting.SettingDisplayName = "Banner Ad Click"
                setting.DescriptionAdditionalInfo = "The number of times your banner ad was clicked on"
                setting.Internal = isVOIInternal
            ElseIf SettingNameEnumString = ReferralReportingSettings.ReferralTypeCouponDetailDisplay.ToString() Then
                setting.SettingSubGroup = "Referral Type Settings – Standard Referrals, Lead-Based"
                setting.DataType = GetType(Double)
                setting.SettingValue = 0
                setting.Description = "Enter your assigned value for the referral."
                setting.SettingDisplayName = "Coupon Detail Display"
                setting.DescriptionAdditionalInfo = "The number of times your Coupon details were displayed"
                setting.Internal = isVOIInternal
            ElseIf SettingNameEnumString = ReferralReportingSettings.ReferralTypeEmailFormAcess.ToString() Then
                setting.SettingSubGroup = "Referral Type Settings – Standard Referrals, Lead-Based"
                setting.DataType = GetType(Double)
                setting.SettingValue = 0
                setting.Description = "Enter your assigned value for the referral."
                setting.SettingDisplayName = "Email Form Access"
                setting.DescriptionAdditionalInfo = "The number of times a site visitor accessed a form to send you email"
                setting.Internal = isVOIInternal
            ElseIf SettingNameEnumString = ReferralReportingSettings.ReferralTypeFrontDesk.ToString() Then
                setting.SettingSubGroup = "Referral Type Settings – Standard Referrals, Lead-Based"
                setting.DataType = GetType(Double)
                setting.SettingValue = 0
                setting.Description = "Enter your assigned value for the referral."
                setting.SettingDisplayName = "Front Desk Referral"
                setting.DescriptionAdditionalInfo = "The number of times you were referred by our staff"
                setting.Internal = isVOIInternal
            ElseIf SettingNameEnumString = ReferralReportingSettings.ReferralTypeListingDetailDisplay.ToString() Then
                setting.SettingSubGroup = "Referral Type Settings – Standard Referrals, Lead-Based"
                setting.DataType = GetType(Double)
                setting.SettingValue = 0
                setting.Description = "Enter your assigned value for the referral."
                setting.SettingDisplayName = "Listing Detail Page Display"
                setting.DescriptionAdditionalInfo = "The number of times your Directory Details Page was displayed"
                setting.Internal = isVOIInternal
            ElseIf SettingNameEnumString = ReferralReportingSettings.ReferralTypeMapDisplay.ToString() Then
                setting.SettingSubGroup = "Referral Type Settings – Standard Referrals, Lead-Based"
                setting.DataType = GetType(Double)
                setting.SettingValue = 0
                setting.Description = "Enter your assigned value for the referral."
                setting.SettingDisplayName = "Map Referral"
                setting.DescriptionAdditionalInfo = "The number of times a map of your location was displayed"
                setting.Internal = isVOIInternal
            ElseIf SettingNameEnumString = ReferralReportingSettings.ReferralTypeSponsorImageClick.ToString() Then
                setting.SettingSubGroup = "Referral Type Settings – Standard Referrals, Lead-Based"
                setting.DataType = GetType(Double)
                setting.SettingValue = 0
                setting.Description = "Enter your assigned value for the referral."
                setting.SettingDisplayName = "Sponsor Image Click"
                setting.DescriptionAdditionalInfo = "The number of times your sponsor image was clicked on an event listing"
                setting.Internal = isVOIInternal
            ElseIf SettingNameEnumString = ReferralReportingSettings.ReferralTypeWebsiteLinkClick.ToString() Then
                setting.SettingSubGroup = "Referral Type Settings – Standard Referrals, Lead-Based"
                setting.DataType = GetType(Double)
                setting.SettingValue = 0
                setting.Description = "Enter your assigned value for the referral."
                setting.SettingDisplayName = "Website Link Click"
                setting.DescriptionAdditionalInfo = "The number of times your website link was clicked"
                ' Counted separately from the listing-detail website click below, so each of the
                ' two can be given its own value.
                setting.Internal = isVOIInternal
            ElseIf SettingNameEnumString = ReferralReportingSettings.ReferralTypeListingDetailWebsiteLinkClick.ToString() Then
                setting.SettingSubGroup = "Referral Type Settings – Standard Referrals, Lead-Based"
                setting.DataType = GetType(Double)
                setting.SettingValue = 0
                setting.Description = "Enter your assigned value for the referral."
                setting.SettingDisplayName = "Listing Detail Website Link Click"
                setting.DescriptionAdditionalInfo = "The number of times your website was accessed from your Directory Details Page"
                setting.Internal = isVOIInternal
            ElseIf SettingNameEnumString = ReferralReportingSettings.ReferralTypeCouponListingDisplay.ToString() Then
                setting.SettingSubGroup = "Referral Type Settings – Standard Referrals, Lead-Based"
                setting.DataType = GetType(Double)
                setting.SettingValue = 0
                setting.Description = "Enter your assigned value for the referral."
                setting.SettingDisplayName = "Directory Details Email Form Access"
                setting.DescriptionAdditionalInfo = "The number of times the emai form was accessed from your Directory Details Page"
                setting.Internal = isVOIInternal
            ElseIf SettingNameEnumString = ReferralReportingSettings.ReferralTypeFaceBook.ToString() Then
                setting.SettingSubGroup = "Referral Type Settings – Standard Referrals, Lead-Based"
                setting.DataType = GetType(Double)
                setting.SettingValue = 0
                setting.Description = "Enter your assigned value for the referral."
                setting.SettingDisplayName = "Facebook Icon Click"
                setting.DescriptionAdditionalInfo = "The number of times your Facebook icon was clicked"
                setting.Internal = isVOIInternal
            ElseIf SettingNameEnumString = ReferralReportingSettings.ReferralTypeTwitter.ToString() Then
                setting.SettingSubGroup = "Referral Type Settings – Standard Referrals, Lead-Based"
                setting.DataType = GetType(Double)
                setting.SettingValue = 0
                setting.Description = "Enter your assigned value for the referral."
                setting.SettingDisplayName = "Twitter Icon Click"
                setting.DescriptionAdditionalInfo = "The number of times your Twitter icon was clicked"
                setting.Internal = isVOIInternal
            ElseIf SettingNameEnumString = ReferralReportingSettings.ReferralTypeLinkedIn.ToString() Then
                setting.SettingSubGroup = "Referral Type Settings – Standard Referrals, Lead-Based"
                setting.DataType = GetType(Double)
                setting.SettingValue = 0
                setting.Description = "Enter your assigned value for the referral."
                setting.SettingDisplayName = "LinkedIn Icon Click"
                setting.DescriptionAdditionalInfo = "The number of times your LinkedIn icon was clicked"
                setting.Internal = isVOIInternal
            ElseIf SettingNameEnumString = ReferralReportingSettings.ReferralTypePinterest.ToString() Then
                setting.SettingSubGroup = "Referral Type Settings – Standard Referrals, Lead-Based"
                setting.DataType = GetType(Double)
                setting.SettingValue = 0
                setting.Description = "Enter your assigned value for the referral."
                setting.SettingDisplayName = "Pinterest Icon Click"
                setting.DescriptionAdditionalInfo = "The number of times your Pinterest icon was clicked"
                setting.Internal = isVOIInternal
            ElseIf SettingNameEnumString = ReferralReportingSettings.ReferralTypeYouTube.ToString() Then
                setting.SettingSubGroup = "Referral Type Settings – Standard Referrals, Lead-Based"
                setting.DataType = GetType(Double)
                setting.SettingValue = 0
                setting.Description = "Enter your assigned value for the referral."
                setting.SettingDisplayName = "YouTube Icon Click"
                setting.DescriptionAdditionalInfo = "The number of times your YouTube icon was clicked"
                setting.Internal = isVOIInternal
            ElseIf SettingNameEnumString = ReferralReportingSettings.ReferralTypeFlickr.ToString() Then
                setting.SettingSubGroup = "Referral Type Settings – Standard Referrals, Lead-Based"
                setting.DataType = GetType(Double)
                setting.SettingValue = 0
                setting.Description = "Enter your assigned value for the referral."
                setting.SettingDisplayName = "Flickr Icon Click"
                setting.DescriptionAdditionalInfo = "The number of times your Flickr icon was clicked"
                setting.Internal = isVOIInternal
            ElseIf SettingNameEnumString = ReferralReportingSettings.ReferralTypePicasa.ToString() Then
                setting.SettingSubGroup = "Referral Type Settings – Standard Referrals, Lead-Based"
                setting.DataType = GetType(Double)
                setting.SettingValue = 0
                setting.Description = "Enter your assigned value for the referral."
                setting.SettingDisplayName = "Picasa Icon Click"
                setting.DescriptionAdditionalInfo = "The number of times your Picasa icon was clicked"
                setting.Internal = isVOIInternal
            ElseIf SettingNameEnumString = ReferralReportingSettings.ReferralTypeYelp.ToString() Then
                setting.SettingSubGroup = "Referral Type Settings – Standard Referrals, Lead-Based"
                setting.DataType = GetType(Double)
                setting.SettingValue = 0
                setting.Description = "Enter your assigned value for the referral."
                setting.SettingDisplayName = "Yelp Icon Click"
                setting.DescriptionAdditionalInfo = "The number of times your Yelp icon was clicked"
                setting.Internal = isVOIInternal
            ElseIf SettingNameEnumString = ReferralReportingSettings.ReferralTypeOpenTableClick.ToString() Then
                setting.SettingSubGroup = "Referral Type Settings – Standard Referrals, Lead-Based"
                setting.DataType = GetType(Double)
                setting.SettingValue = 0
                setting.Description = "Enter your assigned value for the referral."
                setting.SettingDisplayName = "Open Table Icon Click"
                setting.DescriptionAdditionalInfo = "The number of times your Open Table icon was clicked"
                setting.Internal = isVOIInternal
            ElseIf SettingNameEnumString = ReferralReportingSettings.ReferralTypeGooglePlusClick.ToString() Then
                setting.SettingSubGroup = "Referral Type Settings – Standard Referrals, Lead-Based"
                setting.DataType = GetType(Double)
                setting.SettingValue = 0
                setting.Description = "Enter your assigned value for the referral."
                setting.SettingDisplayName = "Google+ Icon Click"
                setting.DescriptionAdditionalInfo = "The number of times your Google+ icon was clicked"
                setting.Internal = isVOIInternal
            ElseIf SettingNameEnumString = ReferralReportingSettings.ReferralTypeInstagramClick.ToString() Then
                setting.SettingSubGroup = "Referral Type Settings – Standard Referrals, Lead-Based"
                setting.DataType = GetType(Double)
                setting.SettingValue = 0
                setting.Description = "Enter your assigned value for the referral."
                setting.SettingDisplayName = "Instagram Icon Click"
                setting.DescriptionAdditionalInfo = "The number of times your Instagram icon was clicked"
                setting.Internal = isVOIInternal
            ElseIf SettingNameEnumString = ReferralReportingSettings.ReferralTypeFourSquareClick.ToString() Then
                setting.SettingSubGroup = "Referral Type Settings – Standard Referrals, Lead-Based"
                setting.DataType = GetType(Double)
                setting.SettingValue = 0
                setting.Description = "Enter your assigned value for the referral."
                setting.SettingDisplayName = "FourSquare Icon Click"
                setting.DescriptionAdditionalInfo = "The number of times your FourSquare icon was clicked"
                setting.Internal = isVOIInternal
            ElseIf SettingNameEnumString = ReferralReportingSettings.ReferralTypeTripAdvisorIconClick.ToString() Then
                setting.SettingSubGroup = "Referral Type Settings – Standard Referrals, Lead-Based"
                setting.DataType = GetType(Double)
                setting.SettingValue = 0
                setting.Description = "Enter your assigned value for the referral."
                setting.SettingDisplayName = "TripAdvisor Icon Click"
                setting.DescriptionAdditionalInfo = "The number of times your TripAdvisor icon was clicked"
                setting.Internal = isVOIInternal
            ElseIf SettingNameEnumString = ReferralReportingSettings.ReferralTypeAngiesListClick.ToString() Then
                setting.SettingSubGroup = "Referral Type Settings – Standard Referrals, Lead-Based"
                setting.DataType = GetType(Double)
                setting.SettingValue = 0
                setting.Description = "Enter your assigned value for the referral."
                setting.SettingDisplayName = "Angie's List Icon Click"
                setting.DescriptionAdditionalInfo = "The number of times your Angie's List icon was clicked"
                setting.Internal = isVOIInternal
            ElseIf SettingNameEnumString = ReferralReportingSettings.ReferralTypeHoutzClick.ToString() Then
                setting.SettingSubGroup = "Referral Type Settings – Standard Referrals, Lead-Based"
                setting.DataType = GetType(Double)
                setting.SettingValue = 0
                setting.Description = "Enter your assigned value for the referral."
                setting.SettingDisplayName = "Houzz Icon Click"
                setting.DescriptionAdditionalInfo = "The number of times your Houzz icon was clicked"
                ' Last standard lead-based type; the next branch opens the user-defined section.
                setting.Internal = isVOIInternal
            ElseIf SettingNameEnumString = ReferralReportingSettings.ReferralReportHeaderUserDefined.ToString() Then
                setting.SettingSubGroup = "Referral Type Settings – User Defined Referrals"
                ' Read-only text block that introduces the generated per-type settings. It is
                ' filled in whatever the license, but it is marked internal when VOI is
                ' unavailable, which is exactly when no generated settings follow it.
                setting.Description = "To create new or change your User Defined Referral Types, go to Admin > Manage Codes > Member Codes > Referral Type in the BelbeNix Desktop Application."
                setting.ValueIsTextBlock = True
                setting.ValueIsEditable = False
                setting.Internal = isVOIInternal
            End If
        Next

        'Get all "base types" for user defined referrals
        If Not isVOIInternal Then
            ' Runs only when VOI is available. Each referral type from the manager yields two
            ' settings, appended after all existing entries in ReferralType order, so N types add
            ' 2N settings and no types add nothing. No de-duplication is done, so equal
            ' ReferralType strings produce settings with equal names.
            For Each referral In refTypeManager.GetReferralTypeList().OrderBy(Function(x) x.ReferralType)

                'Is Impression or Lead Based ? 
                Dim ReferralBaseType As New WC_ConfigSetting()
                ' Group, batch and sub-batch are copied from this manager, so the generated
                ' settings carry the same identifiers as the rest of the list.
                ReferralBaseType.SettingGroup = Me.SettingGroup
                ReferralBaseType.SettingBatch = Me.SettingBatch
                ReferralBaseType.SettingSubBatch = Me.SettingSubBatch
                ReferralBaseType.SettingSubGroup = "Referral Type Settings – User Defined Referrals"
                ReferralBaseType.DataType = GetType(String)
                ' Defaults to None, the first of the three picklist entries added below.
                ReferralBaseType.SettingValue = "None"
                ReferralBaseType.Description = "Is the referral type impression based or lead based?"
                ' The name is built from the type's text. For a type named Walk-in this gives
                ' "Walk-in Base Type", with a space, while the value setting below gets
                ' "Walk-inCustomValue", with no space. Anything that looks these settings up by
                ' name has to build the same strings.
                ReferralBaseType.SettingName = referral.ReferralType & " Base Type"
                ReferralBaseType.SettingDisplayName = referral.ReferralType & " Referral Base Type"
                ' Calling Add here relies on a new WC_ConfigSetting already holding a picklist
                ' object. Each entry uses the same text for both name and value.
                ReferralBaseType.ValuesPicklist.Add(New WC_NameValue("None", "None"))
                ReferralBaseType.ValuesPicklist.Add(New WC_NameValue("Impression", "Impression"))
                ReferralBaseType.ValuesPicklist.Add(New WC_NameValue("Lead", "Lead"))

                'Add value 
                Dim ReferralValue As New WC_ConfigSetting()
                ReferralValue.SettingGroup = Me.SettingGroup
                ReferralValue.SettingBatch = Me.SettingBatch
                ReferralValue.SettingSubBatch = Me.SettingSubBatch
                ReferralValue.SettingSubGroup = "Referral Type Settings – User Defined Referrals"
                ReferralValue.SettingSubGroup = ReferralBaseType.SettingSubGroup
                ' Double with a default of 0, the same as the standard referral types, so
                ' user-defined types are valued the same way.
                ReferralValue.DataType = GetType(Double)
                ReferralValue.SettingValue = 0
                ReferralValue.SettingName = referral.ReferralType & "CustomValue"
                ReferralValue.Description = "Enter your assigned value for the referral."
                ReferralValue.SettingDisplayName = referral.ReferralType & " Referral Value"

                ' The base type is added before its value, so each pair sits together in the list.
                settingsList.Add(ReferralBaseType)
                settingsList.Add(ReferralValue)
            Next
        Else
            ' VOI unavailable: instead of the per-type settings, one read-only notice is appended
            ' in the VOI sub-group. It has no SettingName, DataType or batch values set here.
            ' Internal is left unset, unlike ShowVOI, VOIText and VOIThreshold, which become
            ' internal in this case.
            Dim text As New WC_ConfigSetting()
            text.SettingGroup = Me.SettingGroup
            text.SettingSubGroup = "Value on Investment (VOI) Settings"
            text.Description = "This feature is not available for your version of BelbeNix Connect. To upgrade your BelbeNix Connect version, contact your Relationship Manager at 1-800-555-0100."
            ' A non-editable text block, the same shape used by the three header entries in the
            ' loop.
            text.ValueIsTextBlock = True
            text.ValueIsEditable = False
            settingsList.Add(text)
        End If

        ' Returns the list object obtained at the start, edited in place, with any generated
        ' settings at the end.
        Return settingsList
    End Function


#End Region

#End Region

End Class
