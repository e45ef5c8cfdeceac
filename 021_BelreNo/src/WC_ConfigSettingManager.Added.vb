' Fills in the descriptive metadata for the directory listing settings. Each builder takes the
' list that GetInitalConfigSettingsList returns and walks it. Every entry whose SettingName
' matches a known enum member goes to SetDirectorySetting with its data type, label, question text
' and default. Entries that match no case pass through untouched, and the same list is returned,
' so the changes are made in place on its objects. SetDirectorySetting puts each matched entry in
' the "Restrictions" sub-group and overwrites SettingValue with the default, so a value applied
' earlier would be replaced.
Imports WelviNo

Partial Public Class WC_ConfigSettingManager

    ''' <summary>
    ''' The listing details (directory search) settings with their type, text, group and default,
    ''' built the same way as the other directory settings.
    ''' </summary>
    Private Function GetListingDetailsSettings() As List(Of WC_ConfigSetting)
        Dim lstSettings As List(Of WC_ConfigSetting) = GetInitalConfigSettingsList()
        For Each newSetting As WC_ConfigSetting In lstSettings
            ' Each case matches on the enum member's name. For example, an entry named
            ' "LimitSearchToMembers" gets Boolean type and default True, while any other name
            ' falls through the Select unchanged.
            Select Case newSetting.SettingName.ToString
                Case WC_ConfigSetting.ListingDetailsSettings.LimitSearchToMembers.ToString
                    SetDirectorySetting(newSetting, GetType(Boolean), "Members Only", "Would you like to restrict Directory results to only display listings for Member Profiles?", True)
                Case WC_ConfigSetting.ListingDetailsSettings.LimitSearchToNonMembers.ToString
                    SetDirectorySetting(newSetting, GetType(Boolean), "Non-Members Only", "Would you like to restrict Directory results to only display listings for Non-Member Profiles?", False)
                Case WC_ConfigSetting.ListingDetailsSettings.LimitSearchToPrimaryListings.ToString
                    SetDirectorySetting(newSetting, GetType(Boolean), "Primary Listings Only", "Would you like to restrict Directory results to Primary Listings Only?", False)
                Case WC_ConfigSetting.ListingDetailsSettings.LimitSearchToOrganizations.ToString
                    SetDirectorySetting(newSetting, GetType(Boolean), "Organizations Only", "Would you like to restrict Directory results to only display listings for Organization Profiles?", True)
                Case WC_ConfigSetting.ListingDetailsSettings.LimitSearchToIndividuals.ToString
                    SetDirectorySetting(newSetting, GetType(Boolean), "Individuals Only", "Would you like to restrict Directory results to only display listings for Individual Profiles?", False)
                Case WC_ConfigSetting.ListingDetailsSettings.EntityIDsToSearch.ToString
                    ' These three String settings default to an empty string and, per their
                    ' descriptions, hold comma-separated IDs or codes; nothing here splits or
                    ' checks that text.
                    SetDirectorySetting(newSetting, GetType(String), "Entity IDs", "What Entity IDs (separated by commas) would you like to restrict the Directory results to?", "")
                Case WC_ConfigSetting.ListingDetailsSettings.AffiliationFilterToUse.ToString
                    SetDirectorySetting(newSetting, GetType(String), "Affiliation Codes", "What Affiliation Codes (separated by commas) would you like to restrict the Directory results to?", "")
                Case WC_ConfigSetting.ListingDetailsSettings.ProfileTypeToSearch.ToString
                    SetDirectorySetting(newSetting, GetType(String), "Profile Types", "Filter the directory by profile type ids. Provide a list of profile type ids separated by commas.", "")
            End Select
        Next
        Return lstSettings
    End Function

    ''' <summary>
    ''' The listing results settings with their type, text, group and default.
    ''' </summary>
    Private Function GetListingResultsSettings() As List(Of WC_ConfigSetting)
        Dim lstSettings As List(Of WC_ConfigSetting) = GetInitalConfigSettingsList()
        For Each newSetting As WC_ConfigSetting In lstSettings
            ' Only IncludeNonMemberListingsInAllSearches is described here; every other entry of
            ' the initial list is returned as it came.
            If newSetting.SettingName.ToString = WC_ConfigSetting.ListingResultsSettings.IncludeNonMemberListingsInAllSearches.ToString Then
                SetDirectorySetting(newSetting, GetType(Boolean), "Include Non-Member Listings", "Would you like non-member listings to be included in all directory searches?", False)
            End If
        Next
        Return lstSettings
    End Function

    ''' <summary>
    ''' DefaultValue is typed Object so both Boolean and String defaults fit. It must agree with
    ''' DataType, for example True with GetType(Boolean), because nothing here converts it.
    ''' </summary>
    Private Shared Sub SetDirectorySetting(ByVal Setting As WC_ConfigSetting, ByVal DataType As Type, ByVal DisplayName As String, ByVal Description As String, ByVal DefaultValue As Object)
        Setting.DataType = DataType
        Setting.SettingDisplayName = DisplayName
        Setting.Description = Description
        Setting.SettingSubGroup = "Restrictions"
        Setting.SettingValue = DefaultValue
    End Sub

End Class
