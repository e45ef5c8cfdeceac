' Builds the editable definitions for four groups of configuration settings: portal, smart client,
' PayPal Express and CVENT. Each public function gets a list from GetInitalConfigSettingsList,
' walks it, and matches every entry's SettingNameEnumObject by name against one group's enum
' members. For each match it fills in the data type, default value, help text, display name,
' subgroup and any input flags, then returns that same list. Two integer settings also get
' picklists loaded through WC_PaymentTypesManager or WC_RevenueItemManager. The functions share no
' state here and can be called in any order.
Option Strict On
Option Explicit On

Imports WelviNo
Imports System.Data.SqlClient
Imports BelbenixData
Imports BelbenixSessionManagerVB

Partial Public Class WC_ConfigSettingManager : Inherits WC_DataManagerBase
#Region " build config setting groups "
    ''' <summary>
    ''' Returns the full list from GetInitalConfigSettingsList, not only portal entries. Just the
    ''' entries whose names match PortalSettings members get their metadata set; every other entry
    ''' comes back exactly as it was received.
    ''' </summary>
    Public Function GetPortalSettings() As List(Of WC_ConfigSetting)

        ' The loop sets properties on the entries of this list directly, and the function then
        ' returns the same list object rather than building a filtered copy.
        Dim oConfigsettings As List(Of WC_ConfigSetting) = GetInitalConfigSettingsList()
        For Each oCurrentSetting In oConfigsettings
            ' Matching compares enum member names as strings, not enum values. An entry from any
            ' other group whose member name is spelled the same would therefore also hit one of
            ' these cases. An entry that matches no case keeps whatever values it already had.
            Select Case oCurrentSetting.SettingNameEnumObject.ToString
                Case WC_ConfigSetting.PortalSettings.PortalHeaderText.ToString
                    ' Text settings in this group start with a blank default and are typed as
                    ' String, so the editor treats them as free text.
                    oCurrentSetting.DataType = GetType(String)
                    oCurrentSetting.SettingValue = ""
                    oCurrentSetting.Description = "Enter the text you would like displayed in your Portal Website Header."
                    oCurrentSetting.SettingDisplayName = "Portal Website Header Text"
                    ' SettingSubGroup places a setting under a heading. The portal settings fall
                    ' into four subgroups: Header, Footer, Content and Profile Change Request.
                    oCurrentSetting.SettingSubGroup = "Header"

                Case WC_ConfigSetting.PortalSettings.PortalHeaderFontColor.ToString
                    oCurrentSetting.DataType = GetType(String)
                    ' Colors are stored as hex strings, with #000000 (black) for the font.
                    ' DataType stays String, and the ValueIsColor flag set below is the only
                    ' marker that the value is a color.
                    oCurrentSetting.SettingValue = "#000000"
                    oCurrentSetting.Description = "Enter the font color you would like displayed in your Portal Website Header."
                    oCurrentSetting.SettingDisplayName = "Portal Website Header Font Color"
                    oCurrentSetting.SettingSubGroup = "Header"
                    oCurrentSetting.ValueIsColor = True
                Case WC_ConfigSetting.PortalSettings.PortalHeaderHighlightColor.ToString
                    oCurrentSetting.DataType = GetType(String)
                    ' The header background defaults to #FFFFFF (white), so the default header is
                    ' black text on white. The footer below uses the same pair.
                    oCurrentSetting.SettingValue = "#FFFFFF"
                    oCurrentSetting.Description = "Enter the background color you would like displayed in your Portal Website Header."
                    oCurrentSetting.SettingDisplayName = "Portal Website Header Background Color"
                    oCurrentSetting.SettingSubGroup = "Header"
                    oCurrentSetting.ValueIsColor = True


                ' The footer settings mirror the three header settings one for one, differing only
                ' in wording, display name and the Footer subgroup.
                Case WC_ConfigSetting.PortalSettings.PortalFooterText.ToString
                    oCurrentSetting.DataType = GetType(String)
                    oCurrentSetting.SettingValue = ""
                    oCurrentSetting.Description = "Enter the text you would like displayed in your Portal Website Footer."
                    oCurrentSetting.SettingDisplayName = "Portal Website Footer Text"
                    oCurrentSetting.SettingSubGroup = "Footer"
                Case WC_ConfigSetting.PortalSettings.PortalFooterFontColor.ToString
                    oCurrentSetting.DataType = GetType(String)
                    oCurrentSetting.SettingValue = "#000000"
                    oCurrentSetting.Description = "Enter the font color you would like displayed in your Portal Website Footer."
                    oCurrentSetting.SettingDisplayName = "Portal Website Footer Font Color"
                    oCurrentSetting.SettingSubGroup = "Footer"
                    oCurrentSetting.ValueIsColor = True
                Case WC_ConfigSetting.PortalSettings.PortalFooterHighlightColor.ToString
                    oCurrentSetting.DataType = GetType(String)
                    oCurrentSetting.SettingValue = "#FFFFFF"
                    oCurrentSetting.Description = "Enter the background color you would like displayed in your Portal Website Footer."
                    oCurrentSetting.SettingDisplayName = "Portal Website Footer Background Color"
                    oCurrentSetting.SettingSubGroup = "Footer"
                    oCurrentSetting.ValueIsColor = True

                Case WC_ConfigSetting.PortalSettings.PortalWelcomeMessage.ToString
                    oCurrentSetting.DataType = GetType(String)
                    oCurrentSetting.SettingValue = ""
                    oCurrentSetting.Description = "Enter the welcome message you would like displayed in your Portal Website."
                    oCurrentSetting.SettingDisplayName = "Portal Welcome Message"
                    oCurrentSetting.SettingSubGroup = "Content"

                ' This and the next case are the only portal settings that set
                ' DescriptionWarnings, which carries an extra note shown with the description.
                Case WC_ConfigSetting.PortalSettings.ProfileChangeRequestDefaultRelatedContactCD.ToString
                    oCurrentSetting.DataType = GetType(String)
                    oCurrentSetting.SettingValue = ""
                    ' The default value is blank, so no profile status is preselected until one is
                    ' entered.
                    oCurrentSetting.Description = "Enter the default Profile Status to be used for new Profile Relations."
                    oCurrentSetting.DescriptionWarnings = "Currently, this function is only available for the Profile Change Requests screen."
                    oCurrentSetting.SettingDisplayName = "Default Profile Status: New Related Profile"
                    oCurrentSetting.SettingSubGroup = "Profile Change Request"

                Case WC_ConfigSetting.PortalSettings.ProfileChangeRequestDefaultFormerContactCD.ToString
                    oCurrentSetting.DataType = GetType(String)
                    oCurrentSetting.SettingValue = ""
                    oCurrentSetting.Description = "Enter the default Profile Status to be used for former Profile Relations."
                    oCurrentSetting.DescriptionWarnings = "Currently, this function is only available for the Profile Change Requests screen."
                    oCurrentSetting.SettingDisplayName = "Default Profile Status: Former Related Profile"
                    oCurrentSetting.SettingSubGroup = "Profile Change Request"

            End Select
        Next

        Return oConfigsettings
    End Function
    ''' <summary>
    ''' Works the same way as GetPortalSettings, but only entries whose names match
    ''' SmartClientSettings members get their metadata set. All four of these settings go in the
    ''' "Profile Module" subgroup.
    ''' </summary>
    Public Function GetSmartClientSettings() As List(Of WC_ConfigSetting)

        Dim oConfigsettings As List(Of WC_ConfigSetting) = GetInitalConfigSettingsList()
        For Each oCurrentSetting In oConfigsettings
            Select Case oCurrentSetting.SettingNameEnumObject.ToString
                Case WC_ConfigSetting.SmartClientSettings.ProfileCustomTabURL.ToString
                    oCurrentSetting.DataType = GetType(String)
                    oCurrentSetting.SettingValue = ""
                    oCurrentSetting.Description = "Enter a URL to a web page you would like displayed on a Custom Tab in your Profile Browser."
                    oCurrentSetting.SettingDisplayName = "Profile Browser Custom Tab URL"
                    oCurrentSetting.SettingSubGroup = "Profile Module"
                    ' ValueIsURL marks the text as a web address, while DataType stays String.
                    oCurrentSetting.ValueIsURL = True

                ' The tab name is a separate plain-text setting with a blank default, filled in
                ' alongside the URL above.
                Case WC_ConfigSetting.SmartClientSettings.ProfileCustomTabName.ToString
                    oCurrentSetting.DataType = GetType(String)
                    oCurrentSetting.SettingValue = ""
                    oCurrentSetting.Description = "Enter a name for the Custom Tab you would like displayed in your Profile Browser."
                    oCurrentSetting.SettingDisplayName = "Profile Browser Custom Tab Name"
                    oCurrentSetting.SettingSubGroup = "Profile Module"

                Case WC_ConfigSetting.SmartClientSettings.AllowExternalIdentifier.ToString
                    ' For a Boolean setting, the default is assigned as the Boolean False itself
                    ' rather than as text, so SettingValue matches the declared DataType.
                    oCurrentSetting.DataType = GetType(Boolean)
                    oCurrentSetting.SettingValue = False
                    oCurrentSetting.Description = "Allow users to input external identifiers."
                    oCurrentSetting.SettingDisplayName = "Use External ID"
                    oCurrentSetting.SettingSubGroup = "Profile Module"

                Case WC_ConfigSetting.SmartClientSettings.ExternalIdentifierName.ToString
                    oCurrentSetting.DataType = GetType(String)
                    ' Unlike the other text settings in this group, the external identifier name
                    ' starts with a non-blank default, "External Id".
                    oCurrentSetting.SettingValue = "External Id"
                    oCurrentSetting.Description = "Enter the name of an external identifier you'd like to record."
                    oCurrentSetting.SettingDisplayName = "External ID Name"
                    oCurrentSetting.SettingSubGroup = "Profile Module"
            End Select
        Next

        Return oConfigsettings
    End Function
    ''' <summary>
    ''' Builds the PayPal Express group in the same way. Every setting here has an empty
    ''' SettingSubGroup, so they all share one heading-less section.
    ''' </summary>
    Public Function GetPayPalExpressSettings() As List(Of WC_ConfigSetting)

        Dim oConfigsettings As List(Of WC_ConfigSetting) = GetInitalConfigSettingsList()
        For Each oCurrentSetting In oConfigsettings
            Select Case oCurrentSetting.SettingNameEnumObject.ToString
                Case WC_ConfigSetting.PayPalExpressSettings.EnableEventPayPal.ToString
                    oCurrentSetting.DataType = GetType(Boolean)
                    ' Both enable flags default to False, so PayPal Express stays off for event
                    ' registration and bill pay until switched on.
                    oCurrentSetting.SettingValue = False
                    oCurrentSetting.Description = "Would you like to enable Pay Pal Express for version 2 Event Registrations?"
                    oCurrentSetting.SettingDisplayName = "Enable PayPal Express On Event Registration"
                    oCurrentSetting.SettingSubGroup = ""

                Case WC_ConfigSetting.PayPalExpressSettings.EnableBillPayPal.ToString
                    oCurrentSetting.DataType = GetType(Boolean)
                    oCurrentSetting.SettingValue = False
                    oCurrentSetting.Description = "Would you like to enable Pay Pal Express for the Online Bill Pay module?"
                    oCurrentSetting.SettingDisplayName = "Enable PayPal Express On Online Bill Pay"
                    oCurrentSetting.SettingSubGroup = ""

                Case WC_ConfigSetting.PayPalExpressSettings.PayPalExpressPaymentTypeID.ToString
                    ' This setting holds a payment type ID as an Int32 and starts at 0 until the
                    ' user picks from the list built below.
                    oCurrentSetting.DataType = GetType(Int32)
                    oCurrentSetting.SettingValue = 0
                    oCurrentSetting.Description = "Which Payment Type would you like to use for PayPal Express Payments?"
                    oCurrentSetting.SettingDisplayName = "PayPal Express Payment Type ID"
                    oCurrentSetting.SettingSubGroup = ""
                    ' A new payment types manager is created only when this case matches, so the
                    ' lookup runs once per matching entry rather than once per call.
                    Dim oPaymentTypesManager As New WC_PaymentTypesManager
                    ' The payment types are sorted by name, so the dropdown is alphabetical. Each
                    ' WC_NameValue pairs the displayed payment type name with its PaymentTypeID as
                    ' the stored value. Items are appended to whatever ValuesPicklist already
                    ' holds.
                    For Each oPaymentType In (From x In oPaymentTypesManager.GetPaymentTypesListForDropDown(True) Order By x.PaymentType)
                        oCurrentSetting.ValuesPicklist.Add(New WC_NameValue(oPaymentType.PaymentType, oPaymentType.PaymentTypeID))
                    Next
            End Select
        Next

        Return oConfigsettings
    End Function
    ''' <summary>
    ''' Builds the CVENT integration group using the same name-matching loop. All of its settings
    ''' use an empty subgroup, and three of them carry picklists or input flags.
    ''' </summary>
    Public Function GetCVENTSettings() As List(Of WC_ConfigSetting)

        Dim oConfigsettings As List(Of WC_ConfigSetting) = GetInitalConfigSettingsList()

        For Each oCurrentSetting In oConfigsettings
            Select Case oCurrentSetting.SettingNameEnumObject.ToString
                Case WC_ConfigSetting.CVENTSettings.EnableCVENT.ToString
                    oCurrentSetting.DataType = GetType(Boolean)
                    ' Integration is off by default, so the credential and mapping settings below
                    ' have no effect on their own.
                    oCurrentSetting.SettingValue = False
                    oCurrentSetting.Description = "Would you like to enable CVENT integration?"
                    oCurrentSetting.SettingDisplayName = "Enable CVENT integration"
                    oCurrentSetting.SettingSubGroup = ""
                Case WC_ConfigSetting.CVENTSettings.CVENTSandbox.ToString
                    oCurrentSetting.DataType = GetType(Boolean)
                    ' Sandbox mode is the only Boolean default in this file that is True, so a
                    ' newly enabled integration starts in sandbox mode.
                    oCurrentSetting.SettingValue = True
                    oCurrentSetting.Description = "Would you like to run CVENT integration in Sandbox mode?"
                    oCurrentSetting.SettingDisplayName = "Enable CVENT Sandbox mode"
                    oCurrentSetting.SettingSubGroup = ""
                Case WC_ConfigSetting.CVENTSettings.CVENTAcct.ToString
                    oCurrentSetting.DataType = GetType(String)
                    ' The account number is kept as String, not Int32, so any characters the user
                    ' enters are accepted as they are.
                    oCurrentSetting.SettingValue = ""
                    oCurrentSetting.Description = "Enter your CVENT Account Number"
                    oCurrentSetting.SettingDisplayName = "CVENT Account Number"
                    oCurrentSetting.SettingSubGroup = ""
                Case WC_ConfigSetting.CVENTSettings.CVENTUsername.ToString
                    oCurrentSetting.DataType = GetType(String)
                    oCurrentSetting.SettingValue = ""
                    oCurrentSetting.Description = "Enter your CVENT Username"
                    oCurrentSetting.SettingDisplayName = "CVENT Username"
                    oCurrentSetting.SettingSubGroup = ""
                Case WC_ConfigSetting.CVENTSettings.CVENTPassword.ToString
                    oCurrentSetting.DataType = GetType(String)
                    oCurrentSetting.SettingValue = ""
                    oCurrentSetting.Description = "Enter your CVENT Password"
                    oCurrentSetting.SettingDisplayName = "CVENT Password"
                    oCurrentSetting.SettingSubGroup = ""
                Case WC_ConfigSetting.CVENTSettings.CVENTRevenueItem.ToString
                    ' Holds an ItemNum as an Int32 with a default of 0, chosen from the revenue
                    ' item picklist built below.
                    oCurrentSetting.DataType = GetType(Int32)
                    oCurrentSetting.SettingValue = 0
                    oCurrentSetting.Description = "Which Revenue Item would you like to use for CVENT registrations?"
                    oCurrentSetting.SettingDisplayName = "CVENT Revenue Item Num"
                    oCurrentSetting.SettingSubGroup = ""
                    Dim oRevenuItemManager As New WC_RevenueItemManager
                    ' Only the items returned by GetActiveNonDuesTypeRevenueItems are offered,
                    ' sorted by ItemName. Each entry shows the item name and stores its ItemNum.
                    For Each oRevenueItem In (From x In oRevenuItemManager.GetActiveNonDuesTypeRevenueItems Order By x.ItemName)
                        oCurrentSetting.ValuesPicklist.Add(New WC_NameValue(oRevenueItem.ItemName, oRevenueItem.ItemNum))
                    Next
                Case WC_ConfigSetting.CVENTSettings.CVENTPaymentTypeID.ToString
                    oCurrentSetting.DataType = GetType(Int32)
                    oCurrentSetting.SettingValue = 0
                    oCurrentSetting.Description = "Which Payment Type would you like to use for CVENT registrations that have been paid?"
                    oCurrentSetting.SettingDisplayName = "CVENT Payment Type ID"
                    oCurrentSetting.SettingSubGroup = ""
                    ' This builds the same sorted payment type picklist as the PayPal Express
                    ' setting, through a separate manager instance.
                    Dim oPaymentTypesManager As New WC_PaymentTypesManager
                    For Each oPaymentType In (From x In oPaymentTypesManager.GetPaymentTypesListForDropDown(True) Order By x.PaymentType)
                        oCurrentSetting.ValuesPicklist.Add(New WC_NameValue(oPaymentType.PaymentType, oPaymentType.PaymentTypeID))
                    Next

                Case WC_ConfigSetting.CVENTSettings.CVENTEventItemName.ToString
                    oCurrentSetting.DataType = GetType(String)
                    ' Defaults to "CVENT" as the item name used for CVENT registrations.
                    oCurrentSetting.SettingValue = "CVENT"
                    oCurrentSetting.Description = "Enter The event Item Name For CVENT Registrations"
                    oCurrentSetting.SettingDisplayName = "CVENT Event Item Name"
                    oCurrentSetting.SettingSubGroup = ""

                Case WC_ConfigSetting.CVENTSettings.CVENTAdminEmail.ToString
                    oCurrentSetting.DataType = GetType(String)
                    oCurrentSetting.SettingValue = ""
                    ' ValueIsEmail marks the string as an email address, and it is the only entry
                    ' in this file that uses that flag.
                    oCurrentSetting.ValueIsEmail = True
                    oCurrentSetting.Description = "Enter The email address of the admin for CVENT"
                    oCurrentSetting.SettingDisplayName = "CVENT Admin Email"
                    oCurrentSetting.SettingSubGroup = ""

                Case WC_ConfigSetting.CVENTSettings.CVENTDefaultCountryCode.ToString
                    oCurrentSetting.DataType = GetType(String)
                    oCurrentSetting.SettingValue = ""
                    oCurrentSetting.Description = "Enter The default CVENT Country Code"
                    oCurrentSetting.SettingDisplayName = "CVENT Country Code"
                    oCurrentSetting.SettingSubGroup = ""
                Case WC_ConfigSetting.CVENTSettings.CVENTContactTypeCode.ToString
                    oCurrentSetting.DataType = GetType(String)
                    oCurrentSetting.SettingValue = ""
                    oCurrentSetting.Description = "Enter The default CVENT Contact Type Code"
                    oCurrentSetting.SettingDisplayName = "CVENT Contact Type Code"
                    oCurrentSetting.SettingSubGroup = ""
                Case WC_ConfigSetting.CVENTSettings.CVENTCompanySourceIdID.ToString
                    oCurrentSetting.DataType = GetType(String)
                    ' The default is the field identifier "CompanySourceId", so this setting has a
                    ' non-blank value even when left unedited.
                    oCurrentSetting.SettingValue = "CompanySourceId"
                    oCurrentSetting.Description = "Enter The Company Source Id Contact Custom Field Id"
                    oCurrentSetting.SettingDisplayName = "Company Source Id Contact Custom Field Id"
                    oCurrentSetting.SettingSubGroup = ""

            End Select
        Next

        ' The returned list still contains every entry from GetInitalConfigSettingsList, including
        ' those that matched no CVENT case.
        Return oConfigsettings
    End Function


#End Region
End Class
