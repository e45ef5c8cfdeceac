' Builds lists of configuration settings for four areas: iPad, Web Client, email and Mobile
' Website. Each public function takes a fresh list from GetInitalConfigSettingsList and walks it.
' It matches each entry by the text of its SettingNameEnumObject and fills in the data type,
' default value, prompt text, display name and sub-group for the names it recognises. For integer
' choice settings it also builds a picklist: a leading "None" with value 0, then rows loaded
' through other managers such as revenue items, payment types, member activity types and
' association info. Entries whose names are not recognised are returned with whatever
' GetInitalConfigSettingsList gave them.
Option Strict On
Imports WelviNo

Partial Public Class WC_ConfigSettingManager
	Inherits WC_DataManagerBase

  ''' <summary>
  ''' Fills in defaults and picklists for the iPad settings, grouped under "New Membership", "Event
  ''' Registration" and "Revenue". Every picklist setting defaults to 0, and each email setting
  ''' defaults to the association's own address.
  ''' </summary>
  Public Function GetiPadSettings() As List(Of WelviNo.WC_ConfigSetting)
    ' The list comes back as the same objects that are then changed in place, so callers get the
    ' decorated entries, not copies made here.
    Dim lConfigSettingsList As List(Of WC_ConfigSetting) = GetInitalConfigSettingsList()
    Dim lSetEnum As String
    For Each lConfigSetting As WC_ConfigSetting In lConfigSettingsList
      ' Matching uses only the enum member's name as text, so an entry from any enum whose member
      ' has one of these names would take this branch too.
      lSetEnum = lConfigSetting.SettingNameEnumObject.ToString
      If lSetEnum = WC_ConfigSetting.iPadSettings.DefaultNewMembershipRevenueItemNum.ToString Then
        lConfigSetting.DataType = GetType(Integer)
        lConfigSetting.SettingValue = 0
        lConfigSetting.Description = "Would you like the default new membership revenue item to be?"
        lConfigSetting.SettingDisplayName = "Default New Membership Revenue Item"
        ' "None" is added before any loaded rows, so index 0 of the picklist always pairs with the
        ' default SettingValue of 0 set just above.
        lConfigSetting.ValuesPicklist.Add(New WC_NameValue("None", 0))
        Dim lRevenueItemManager As New WC_RevenueItemManager
        ' Rows are sorted by ItemName before being added, and each row carries ItemNum as its
        ' value. For example, active dues items Gold (5) and Annual (3) give the picklist None/0,
        ' Annual/3, Gold/5.
        For Each lRevenueItem As WC_RevenueItem In lRevenueItemManager.GetActiveDuesTypeRevenueItems.OrderBy(Function(x) x.ItemName)
          lConfigSetting.ValuesPicklist.Add(New WC_NameValue(lRevenueItem.ItemName, lRevenueItem.ItemNum))
        Next
        lConfigSetting.SettingSubGroup = "New Membership"
      ElseIf lSetEnum = WC_ConfigSetting.iPadSettings.DefaultNewMembershipCashPaymentTypeID.ToString Then
        lConfigSetting.DataType = GetType(Integer)
        lConfigSetting.SettingValue = 0
        lConfigSetting.Description = "Would you like the default new membership cash payment type to be?"
        lConfigSetting.SettingDisplayName = "Default New Membership Cash Payment Type"
        lConfigSetting.ValuesPicklist.Add(New WC_NameValue("None", 0))
        Dim lPaymentTypesManager As New WC_PaymentTypesManager
        ' Cash and check settings both draw from the non-credit-card payment type list, ordered by
        ' PaymentType. Only the credit card settings use the credit card list.
        For Each lPaymentType As WC_PaymentTypes In lPaymentTypesManager.GetNonCreditCardPaymentTypesListForDropDown(True).OrderBy(Function(x) x.PaymentType)
          lConfigSetting.ValuesPicklist.Add(New WC_NameValue(lPaymentType.PaymentType, lPaymentType.PaymentTypeID))
        Next
        lConfigSetting.SettingSubGroup = "New Membership"
      ElseIf lSetEnum = WC_ConfigSetting.iPadSettings.DefaultNewMembershipCheckPaymentTypeID.ToString Then
        lConfigSetting.DataType = GetType(Integer)
        lConfigSetting.SettingValue = 0
        lConfigSetting.Description = "Would you like the default new membership check payment type to be?"
        lConfigSetting.SettingDisplayName = "Default New Membership Check Payment Type"
        lConfigSetting.ValuesPicklist.Add(New WC_NameValue("None", 0))
        Dim lPaymentTypesManager As New WC_PaymentTypesManager
        For Each lPaymentType As WC_PaymentTypes In lPaymentTypesManager.GetNonCreditCardPaymentTypesListForDropDown(True).OrderBy(Function(x) x.PaymentType)
          lConfigSetting.ValuesPicklist.Add(New WC_NameValue(lPaymentType.PaymentType, lPaymentType.PaymentTypeID))
        Next
        lConfigSetting.SettingSubGroup = "New Membership"
      ElseIf lSetEnum = WC_ConfigSetting.iPadSettings.DefaultNewMembershipCreditCardPaymentTypeID.ToString Then
        lConfigSetting.DataType = GetType(Integer)
        lConfigSetting.SettingValue = 0
        lConfigSetting.Description = "Would you like the default new membership credit card payment type to be?"
        lConfigSetting.SettingDisplayName = "Default New Membership Credit Card Payment Type"
        lConfigSetting.ValuesPicklist.Add(New WC_NameValue("None", 0))
        Dim lPaymentTypesManager As New WC_PaymentTypesManager
        ' The credit card choices come from GetCreditCardPaymentTypesListForDropDown, unlike the
        ' cash and check branches, but they are sorted and keyed by PaymentTypeID in the same way.
        For Each lPaymentType As WC_PaymentTypes In lPaymentTypesManager.GetCreditCardPaymentTypesListForDropDown(True).OrderBy(Function(x) x.PaymentType)
          lConfigSetting.ValuesPicklist.Add(New WC_NameValue(lPaymentType.PaymentType, lPaymentType.PaymentTypeID))
        Next
        lConfigSetting.SettingSubGroup = "New Membership"
      ElseIf lSetEnum = WC_ConfigSetting.iPadSettings.DefaultNewMembershipActivityType.ToString Then
        lConfigSetting.DataType = GetType(Integer)
        lConfigSetting.SettingValue = 0
        lConfigSetting.Description = "Would you like the default new membership member activity type to be?"
        lConfigSetting.SettingDisplayName = "Default New Membership Member Activity Type"
        lConfigSetting.ValuesPicklist.Add(New WC_NameValue("None", 0))
        Dim lMemberActivityTypeManager As New WC_MemberActivityTypeManager
        ' These activity types are not reordered here, so they appear in whatever order
        ' GetMemberActivityTypesThatAreAddCodesList returns them, after "None".
        For Each lMemberActivityType As WC_MemberActivityType In lMemberActivityTypeManager.GetMemberActivityTypesThatAreAddCodesList
          lConfigSetting.ValuesPicklist.Add(New WC_NameValue(lMemberActivityType.ActivityType, lMemberActivityType.ActivityTypeID))
        Next
        lConfigSetting.SettingSubGroup = "New Membership"
      ElseIf lSetEnum = WC_ConfigSetting.iPadSettings.DefaultNewMemberJoinedNotificationEmail.ToString Then
        Dim lAssnInfoManager As New WC_AssociationInfoManager
        lConfigSetting.DataType = GetType(String)
        ' The default is the association's stored email with surrounding spaces removed. Trim is
        ' called directly on Email, so a Nothing value there raises a NullReferenceException and
        ' stops the whole list from being built.
        lConfigSetting.SettingValue = lAssnInfoManager.GetAssociationInfo.Email.Trim
        lConfigSetting.Description = "Enter email addresses you would you like to receive notifications of new event registrations or member sales.  Seperate multiple email addresses with a semicolon."
        lConfigSetting.SettingDisplayName = "Default New Member Joined Notification Email"
        lConfigSetting.SettingSubGroup = "New Membership"
        ' ValueIsEmail marks this string setting as email input. The prompt asks for several
        ' addresses separated by semicolons.
        lConfigSetting.ValueIsEmail = True
      ElseIf lSetEnum = WC_ConfigSetting.iPadSettings.DefaultEventRegistrationCashPaymentTypeID.ToString Then
        lConfigSetting.DataType = GetType(Integer)
        lConfigSetting.SettingValue = 0
        lConfigSetting.Description = "What would you like to the default event registration cash payment type to be?"
        lConfigSetting.SettingDisplayName = "Default Event Registration Cash Payment Type"
        lConfigSetting.SettingSubGroup = "Event Registration"
        ' In the event registration branches, SettingSubGroup is assigned before the picklist is
        ' built. The order does not matter because each assignment touches a different property.
        lConfigSetting.ValuesPicklist.Add(New WC_NameValue("None", 0))
        Dim lPaymentTypesManager As New WC_PaymentTypesManager
        For Each lPaymentType As WC_PaymentTypes In lPaymentTypesManager.GetNonCreditCardPaymentTypesListForDropDown(True).OrderBy(Function(x) x.PaymentType)
          lConfigSetting.ValuesPicklist.Add(New WC_NameValue(lPaymentType.PaymentType, lPaymentType.PaymentTypeID))
        Next
      ElseIf lSetEnum = WC_ConfigSetting.iPadSettings.DefaultEventRegistrationCheckPaymentTypeID.ToString Then
        lConfigSetting.DataType = GetType(Integer)
        lConfigSetting.SettingValue = 0
        lConfigSetting.Description = "What would you like to the default event registration check payment type to be?"
        lConfigSetting.SettingDisplayName = "Default Event Registration Check Payment Type"
        lConfigSetting.SettingSubGroup = "Event Registration"
        lConfigSetting.ValuesPicklist.Add(New WC_NameValue("None", 0))
        Dim lPaymentTypesManager As New WC_PaymentTypesManager
        For Each lPaymentType As WC_PaymentTypes In lPaymentTypesManager.GetNonCreditCardPaymentTypesListForDropDown(True).OrderBy(Function(x) x.PaymentType)
          lConfigSetting.ValuesPicklist.Add(New WC_NameValue(lPaymentType.PaymentType, lPaymentType.PaymentTypeID))
        Next
      ElseIf lSetEnum = WC_ConfigSetting.iPadSettings.DefaultEventRegistrationCreditCardPaymentTypeID.ToString Then
        lConfigSetting.DataType = GetType(Integer)
        lConfigSetting.SettingValue = 0
        lConfigSetting.Description = "What would you like to the default event registration credit card payment type to be?"
        lConfigSetting.SettingDisplayName = "Default Event Registration Credit Card Payment Type"
        lConfigSetting.SettingSubGroup = "Event Registration"
        lConfigSetting.ValuesPicklist.Add(New WC_NameValue("None", 0))
        Dim lPaymentTypesManager As New WC_PaymentTypesManager
        ' The event registration credit card picklist is built the same way as the new membership
        ' one: "None"/0 first, then credit card payment types sorted by name.
        For Each lPaymentType As WC_PaymentTypes In lPaymentTypesManager.GetCreditCardPaymentTypesListForDropDown(True).OrderBy(Function(x) x.PaymentType)
          lConfigSetting.ValuesPicklist.Add(New WC_NameValue(lPaymentType.PaymentType, lPaymentType.PaymentTypeID))
        Next
      ElseIf lSetEnum = WC_ConfigSetting.iPadSettings.DefaultPayExistingInvoiceCashPaymentTypeID.ToString Then
        lConfigSetting.DataType = GetType(Integer)
        lConfigSetting.SettingValue = 0  'for now it is zero
        lConfigSetting.Description = "What would you like to the default cash payment type to be when an existing invoice is paid?"
        lConfigSetting.SettingDisplayName = "Default Pay Exisiting Invoice Cash Payment Type"
        lConfigSetting.SettingSubGroup = "Revenue"
        lConfigSetting.ValuesPicklist.Add(New WC_NameValue("None", 0))
        Dim lPaymentTypesManager As New WC_PaymentTypesManager
        ' A new WC_PaymentTypesManager is created and queried for each matching setting. Building
        ' the full iPad list therefore runs the payment type lookups once per payment-type
        ' setting, not once overall.
        For Each lPaymentType As WC_PaymentTypes In lPaymentTypesManager.GetNonCreditCardPaymentTypesListForDropDown(True).OrderBy(Function(x) x.PaymentType)
          lConfigSetting.ValuesPicklist.Add(New WC_NameValue(lPaymentType.PaymentType, lPaymentType.PaymentTypeID))
        Next
      ElseIf lSetEnum = WC_ConfigSetting.iPadSettings.DefaultPayExistingInvoiceCheckPaymentTypeID.ToString Then
        lConfigSetting.DataType = GetType(Integer)
        lConfigSetting.SettingValue = 0 'for now it is zero
        lConfigSetting.Description = "What would you like to the default check payment type to be when an existing invoice is paid?"
        lConfigSetting.SettingDisplayName = "Default Pay Exisiting Invoice Check Payment Type"
        lConfigSetting.SettingSubGroup = "Revenue"
        lConfigSetting.ValuesPicklist.Add(New WC_NameValue("None", 0))
        Dim lPaymentTypesManager As New WC_PaymentTypesManager
        For Each lPaymentType As WC_PaymentTypes In lPaymentTypesManager.GetNonCreditCardPaymentTypesListForDropDown(True).OrderBy(Function(x) x.PaymentType)
          lConfigSetting.ValuesPicklist.Add(New WC_NameValue(lPaymentType.PaymentType, lPaymentType.PaymentTypeID))
        Next
      ElseIf lSetEnum = WC_ConfigSetting.iPadSettings.DefaultPayExistingInvoiceCreditCardPaymentTypeID.ToString Then
        lConfigSetting.DataType = GetType(Integer)
        lConfigSetting.SettingValue = 0 'for now it is zero
        lConfigSetting.Description = "What would you like to the default credit card payment type to be when an existing invoice is paid?"
        lConfigSetting.SettingDisplayName = "Default Pay Exisiting Invoice Credit Card Payment Type"
        lConfigSetting.SettingSubGroup = "Revenue"
        lConfigSetting.ValuesPicklist.Add(New WC_NameValue("None", 0))
        Dim lPaymentTypesManager As New WC_PaymentTypesManager
        For Each lPaymentType As WC_PaymentTypes In lPaymentTypesManager.GetCreditCardPaymentTypesListForDropDown(True).OrderBy(Function(x) x.PaymentType)
          lConfigSetting.ValuesPicklist.Add(New WC_NameValue(lPaymentType.PaymentType, lPaymentType.PaymentTypeID))
        Next
      ElseIf lSetEnum = WC_ConfigSetting.iPadSettings.DefaultPayExistingInvoiceNotificationEmail.ToString Then
        Dim lAssnInfoManager As New WC_AssociationInfoManager
        lConfigSetting.DataType = GetType(String)
        ' Works like the new membership notification email: the trimmed association address is the
        ' default, and the value is flagged as email input under the "Revenue" sub-group.
        lConfigSetting.SettingValue = lAssnInfoManager.GetAssociationInfo.Email.Trim
        lConfigSetting.Description = "Enter email addresses you would you like to receive notifications when existing invoice is paid.  Seperate multiple email addresses with a semicolon."
        lConfigSetting.SettingDisplayName = "Default Pay Exisitng Invoice Notification Email"
        lConfigSetting.SettingSubGroup = "Revenue"
        lConfigSetting.ValueIsEmail = True
      End If
    Next
    ' Settings with names not handled above keep the values GetInitalConfigSettingsList gave them.
    Return lConfigSettingsList
  End Function

  ''' <summary>
  ''' Sets the defaults for the Web Client settings. Both recognised settings are Booleans: the Open
  ''' In Browser link defaults to shown (True) and profile status cascading defaults to off (False).
  ''' </summary>
  Public Function GetWebClientSettings() As List(Of WelviNo.WC_ConfigSetting)
    Dim lConfigSettingsList As List(Of WC_ConfigSetting) = GetInitalConfigSettingsList()
    For Each lConfigSetting As WC_ConfigSetting In lConfigSettingsList
      ' Select Case compares the enum name text against each Case value in turn. An entry matching
      ' neither case passes through unchanged.
      Select Case lConfigSetting.SettingNameEnumObject.ToString
        Case WC_ConfigSetting.WebClientSettings.DisplayOpenInBrowserLink.ToString
          lConfigSetting.DataType = GetType(Boolean)
          lConfigSetting.SettingSubGroup = "UI"
          lConfigSetting.SettingValue = True
          lConfigSetting.Description = "Would you like to show the Open In Browser link on Web Client pages displayed in the Smart Client?"
          lConfigSetting.SettingDisplayName = "Show Open In Browser Link On Web Client Pages Displayed In The Smart Client"
        Case WC_ConfigSetting.WebClientSettings.IsProfileCascadeProfileStatus.ToString
          lConfigSetting.DataType = GetType(Boolean)
          lConfigSetting.SettingSubGroup = "Profiles"
          lConfigSetting.SettingValue = False
          lConfigSetting.Description = "Would you like Related Profiles to receive the same Profile Status as their Organization Profile when changing the Organization Profile's Profile Status?"
          ' DescriptionWarnings adds a caveat shown with the setting: the cascade applies only
          ' along relation types marked as primary.
          lConfigSetting.DescriptionWarnings = "Profile Status will only cascade to Related Profiles for Relation Types where the Relation Type is a Primary Relation Type."
          lConfigSetting.SettingDisplayName = "Cascade Profile Status changes"
      End Select
    Next
    Return lConfigSettingsList
  End Function

  ''' <summary>
  ''' Sets up the email settings. Only the blacklist is recognised, as an empty multi-line string
  ''' under the "Black List" sub-group.
  ''' </summary>
  Public Function GetEmailSettings() As List(Of WC_ConfigSetting)
    Dim lConfigSettingsList As List(Of WC_ConfigSetting) = GetInitalConfigSettingsList()
    For Each lConfigSetting As WC_ConfigSetting In lConfigSettingsList
      Select Case lConfigSetting.SettingNameEnumObject.ToString
        Case WC_ConfigSetting.EmailSettings.BlacklistEmailAddresses.ToString
          lConfigSetting.DataType = GetType(String)
          lConfigSetting.SettingValue = ""
          ' Unlike the iPad notification emails, which are separated by semicolons, this prompt
          ' asks for comma-separated addresses. Code that splits the stored value must use the
          ' separator matching the setting.
          lConfigSetting.Description = "Block these email addresses from sending emails on web forms.  Use commas to separate email addresses."
          lConfigSetting.SettingDisplayName = "Blacklisted Email Addresses"
          lConfigSetting.SettingSubGroup = "Black List"
          ' ValueIsMultiLineText marks the value as text that may span several lines.
          lConfigSetting.ValueIsMultiLineText = True
      End Select
    Next
    Return lConfigSettingsList
  End Function

  ''' <summary>
  ''' Sets the Mobile Website header and footer settings. All of them are strings: text defaults to
  ''' empty and colors default to hex values flagged with ValueIsColor.
  ''' </summary>
  Public Function GetMobileWebsiteSettings() As List(Of WC_ConfigSetting)
    Dim lConfigSettingsList As List(Of WC_ConfigSetting) = GetInitalConfigSettingsList()
    For Each lConfigSetting As WC_ConfigSetting In lConfigSettingsList
      Select Case lConfigSetting.SettingNameEnumObject.ToString
        Case WC_ConfigSetting.MobileWebsiteSettings.HeaderText.ToString
          lConfigSetting.DataType = GetType(String)
          lConfigSetting.SettingValue = ""
          lConfigSetting.Description = "Enter the text you would like displayed in your Mobile Website Header."
          lConfigSetting.SettingDisplayName = "Mobile Website Header Text"
          lConfigSetting.SettingSubGroup = "Header"
        Case WC_ConfigSetting.MobileWebsiteSettings.HeaderFontColor.ToString
          lConfigSetting.DataType = GetType(String)
          ' The header defaults to black text (#000000) on a white background (#FFFFFF), written
          ' as six-digit hex color strings.
          lConfigSetting.SettingValue = "#000000"
          lConfigSetting.Description = "Enter the font color you would like displayed in your Mobile Website Header."
          lConfigSetting.SettingDisplayName = "Mobile Website Header Font Color"
          lConfigSetting.SettingSubGroup = "Header"
          lConfigSetting.ValueIsColor = True
        Case WC_ConfigSetting.MobileWebsiteSettings.HeaderBackgroundColor.ToString
          lConfigSetting.DataType = GetType(String)
          lConfigSetting.SettingValue = "#FFFFFF"
          lConfigSetting.Description = "Enter the background color you would like displayed in your Mobile Website Header."
          lConfigSetting.SettingDisplayName = "Mobile Website Header Background Color"
          lConfigSetting.SettingSubGroup = "Header"
          lConfigSetting.ValueIsColor = True

        ' The footer cases repeat the header pattern with the "Footer" sub-group and the same
        ' black-on-white default colors.
        Case WC_ConfigSetting.MobileWebsiteSettings.FooterText.ToString
          lConfigSetting.DataType = GetType(String)
          lConfigSetting.SettingValue = ""
          lConfigSetting.Description = "Enter the text you would like displayed in your Mobile Website Footer."
          lConfigSetting.SettingDisplayName = "Mobile Website Footer Text"
          lConfigSetting.SettingSubGroup = "Footer"
        Case WC_ConfigSetting.MobileWebsiteSettings.FooterFontColor.ToString
          lConfigSetting.DataType = GetType(String)
          lConfigSetting.SettingValue = "#000000"
          lConfigSetting.Description = "Enter the font color you would like displayed in your Mobile Website Footer."
          lConfigSetting.SettingDisplayName = "Mobile Website Footer Font Color"
          lConfigSetting.SettingSubGroup = "Footer"
          lConfigSetting.ValueIsColor = True
        Case WC_ConfigSetting.MobileWebsiteSettings.FooterBackgroundColor.ToString
          lConfigSetting.DataType = GetType(String)
          lConfigSetting.SettingValue = "#FFFFFF"
          lConfigSetting.Description = "Enter the background color you would like displayed in your Mobile Website Footer."
          lConfigSetting.SettingDisplayName = "Mobile Website Footer Background Color"
          lConfigSetting.SettingSubGroup = "Footer"
          lConfigSetting.ValueIsColor = True
      End Select
    Next
    ' All six mobile settings are changed in place on the entries from
    ' GetInitalConfigSettingsList, and any other entries are returned untouched.
    Return lConfigSettingsList
  End Function

End Class
