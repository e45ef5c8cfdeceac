' Builds the theme settings for a master-page theme by loading the theme-group settings from
' WC_ConfigSettingManager and overlaying values from the theme's XML file. The XML step runs only
' inside a web request, because the file path is mapped through HttpContext. Outside a request,
' the stored settings are returned unchanged. A shared helper turns a theme name into its enum
' value.
Imports System.Web
Imports WelviNo

Public Class WC_ThemeManager

    Public Function GetThemeConfigSettings(ByVal Theme As WC_MasterPage.WC_MasterPageTheme) As List(Of WC_ConfigSetting)
        Dim ThemeConfigSettings_Optimized As New List(Of WC_ConfigSetting_Optimized)

        ' Without a current HTTP context the path cannot be mapped, so the optimized list stays
        ' empty and no overlay is applied.
        If HttpContext.Current IsNot Nothing Then
            If ThemeSettingsXMLFileExists(Theme) Then
                ThemeConfigSettings_Optimized = WC_ListHelper.ConvertXMLToList(Of WC_ConfigSetting_Optimized)(GetThemeSettingsXMLFilePath(Theme))
            Else
                Throw New Exception("Cannot find Theme file [" & GetThemeSettingsXMLFilePath(Theme) & "].")
            End If

            ' A file that exists but yields no entries is treated as an error, not as 'no
            ' overrides'.
            If ThemeConfigSettings_Optimized.Count = 0 Then
                Throw New Exception("Theme file [" & GetThemeSettingsXMLFilePath(Theme) & "] is empty.")
            End If
        End If

        Dim ThemeConfigSettings As New List(Of WC_ConfigSetting)
        Dim objWC_ConfigSettingManager As New WC_ConfigSettingManager

        ThemeConfigSettings = objWC_ConfigSettingManager.GetConfigSettings(WC_ConfigSetting.SettingGroupEnum.Theme, "", "", False, False, 0)

        ' Settings are matched by name; a database setting with no XML entry keeps its stored
        ' values, and XML entries with no matching setting are ignored. If a name repeats in the
        ' XML, the last entry wins.
        For Each objWC_ConfigSetting As WC_ConfigSetting In ThemeConfigSettings
            For Each objWC_ConfigSetting_Optimized As WC_ConfigSetting_Optimized In ThemeConfigSettings_Optimized
                If objWC_ConfigSetting.SettingName = objWC_ConfigSetting_Optimized.SettingName Then
                    objWC_ConfigSetting.SettingValue = objWC_ConfigSetting_Optimized.SettingValue
                    objWC_ConfigSetting.SettingValues = objWC_ConfigSetting_Optimized.SettingValues
                    objWC_ConfigSetting.SettingBatch = objWC_ConfigSetting_Optimized.SettingBatch
                    objWC_ConfigSetting.SettingSubBatch = objWC_ConfigSetting_Optimized.SettingSubBatch
                End If
            Next
        Next

        Return ThemeConfigSettings
    End Function

    Private Function ThemeSettingsXMLFileExists(ByVal Theme As WC_MasterPage.WC_MasterPageTheme) As Boolean
        Dim blnThemeSettingsXMLFileExists As Boolean = False

        If IO.File.Exists(GetThemeSettingsXMLFilePath(Theme)) Then
            blnThemeSettingsXMLFileExists = True
        End If

        Return blnThemeSettingsXMLFileExists
    End Function

    Private Function GetThemeSettingsXMLFilePath(ByVal Theme As WC_MasterPage.WC_MasterPageTheme) As String
        ' The file name is the enum member's name plus .xml in a fixed folder; this needs
        ' HttpContext.Current to be set.
        Return HttpContext.Current.Server.MapPath("~/external/wcpages/v12/master/theme/settingsxml/" & Theme.ToString & ".xml")
    End Function

    ''' <summary>
    ''' Compares enum names case-insensitively; when no name matches, the enum's default value is
    ''' returned.
    ''' </summary>
    Public Shared Function GetMasterPageThemeEnumObjectFromString(ByVal Name) As WC_MasterPage.WC_MasterPageTheme
        Dim EnumValue As WC_MasterPage.WC_MasterPageTheme

        For Each EnumObjectLoopValue As Object In System.Enum.GetValues(GetType(WC_MasterPage.WC_MasterPageTheme))
            If EnumObjectLoopValue.ToString.ToLower = Name.ToLower Then
                EnumValue = EnumObjectLoopValue
            End If
        Next

        Return EnumValue
    End Function

End Class
