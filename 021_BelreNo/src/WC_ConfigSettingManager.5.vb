' Prepares the login-related configuration settings. It takes the initial settings list and, for
' each setting whose name matches a LoginSettings member, fills in its value, data type, labels,
' subgroup and other details.
Imports WelviNo

Partial Public Class WC_ConfigSettingManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' Updates the items of the list from GetInitalConfigSettingsList in place. A setting whose
    ''' name matches no case below is returned unchanged.
    ''' </summary>
    Private Function GetLoginSettings() As List(Of WC_ConfigSetting)
        Dim retList As List(Of WC_ConfigSetting) = GetInitalConfigSettingsList()
        For Each it As WC_ConfigSetting In retList
            ' Matching compares string forms, so renaming an enum member changes which case a
            ' setting falls into.
            Select Case it.SettingNameEnumObject.ToString
                Case WC_ConfigSetting.LoginSettings.Email.ToString
                    Dim wac As New WC_AssociationInfoManager
                    Dim assoc As New WC_AssociationInfo
                    ' The Email value is read from the association info on every call, so it
                    ' reflects whatever is stored then.
                    assoc = wac.GetAssociationInfo
                    it.SettingSubGroup = "Organization Info"
                    it.MaxLength = 4000
                    it.SettingValue = assoc.Email
                    it.Description = "Email address which receives Profile Communications?"

                Case WC_ConfigSetting.LoginSettings.IntegratedCMS.ToString
                    it.DataType = GetType(String)
                    it.SettingValue = ""
                    it.Description = "Please select the default Page Template."
                    it.DescriptionWarnings = "Changing this setting will change your site's appearance in the Directory."
                    it.SettingDisplayName = "Page Template and Layout"
                    it.SettingSubGroup = "Page Template"
                    ' The picklist options come from all master page names together with the
                    ' custom master folder path.
                    it.ValuesPicklist = Me.GetMasterPageNameValueList(WC_ConfigSetting.GetPickList_AllMasterPageNames(), "~/external/wcpages/v12/master/custom")

                Case WC_ConfigSetting.LoginSettings.MasterConfig.ToString
                    it.DataType = GetType(String)
                    it.SettingValue = ""
                    it.Description = "Point to a Belbenix Theme.  This Belbenix Theme will be pulled in and saved over the top of the Page Template file, above."
                    it.SettingDisplayName = "Custom Theme URL"
                    it.SettingSubGroup = "Page Template"
                    it.Internal = True

                ' The default is a Boolean True, which matches the DataType set just above.
                Case WC_ConfigSetting.LoginSettings.rememberMe.ToString
                    it.DataType = GetType(Boolean)
                    it.SettingValue = True
                    it.Description = "Store a cookie on a Client's PC that maintains the sign on even if the browser is closed and opened again."
                    it.SettingDisplayName = "Keep Login Open"
                    it.SettingSubGroup = "Sign On Session"

            End Select
        Next
        ' The same list instance is returned, holding the updated items.
        Return retList
    End Function

End Class
