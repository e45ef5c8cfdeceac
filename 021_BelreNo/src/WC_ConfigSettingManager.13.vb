' Builds the full list of profile update form settings. It takes the setting objects from
' GetInitalConfigSettingsList, may reorder them, and then fills each one with its data type,
' default value, display name, HTML help text and subgroup. When the SortProfileUpdateFormSettings
' member is true, the enum order from GetProfileUpdateFormSettingsFieldOrder becomes a list of
' names that is handed to WC_ConfigSettingSortComparer before any values are assigned. Each
' setting is then matched by the string form of its SettingNameEnumObject against the imported
' ProfileUpdateFormSettings members, and a setting whose name matches no case passes through
' untouched. The same list object is sorted, changed in place and returned.
Option Explicit On
Option Strict On

Imports WelviNo.WC_ConfigSetting.ProfileUpdateFormSettings

Partial Public Class WC_ConfigSettingManager
    Inherits WC_DataManagerBase

#Region "Get Rendering Settings"

    'get all possible settings
    Public Function GetProfileUpdateFormSettings() As List(Of WC_ConfigSetting)
        ' Every object returned comes from this call. The method never adds or removes entries; it
        ' only reorders them and overwrites their properties. If the call yields an empty list,
        ' the sort and the loop do nothing and an empty list is returned.
        Dim _settingList As List(Of WC_ConfigSetting) = GetInitalConfigSettingsList()

        ' With the flag off, the returned order is the order GetInitalConfigSettingsList produced.
        ' The sort runs before the property loop, so the ordering cannot depend on any value
        ' assigned in the Select Case below, such as SettingSubGroup or SettingDisplayName.
        If SortProfileUpdateFormSettings Then
            ' The field order arrives as ProfileUpdateFormSettings enum values from a shared
            ' method of WC_ConfigSetting. The comparer is built from names, so these values are
            ' turned into strings first.
            Dim _orderList As List(Of WelviNo.WC_ConfigSetting.ProfileUpdateFormSettings) = WelviNo.WC_ConfigSetting.GetProfileUpdateFormSettingsFieldOrder()
            ' An enum's ToString yields the member name, so a value of enableNew becomes the
            ' string "enableNew". This is the same string form the Select Case below matches on.
            ' The query keeps the order list's sequence, so an item's index in _sortedStringList
            ' is its place in the field order.
            Dim _sortedStringList As List(Of String) = (From setting In _orderList
                                                Select SettingName = setting.ToString).ToList()

            ' The comparer receives the ordered names when it is constructed. How it ranks a
            ' setting whose name is missing from that list is decided inside
            ' WC_ConfigSettingSortComparer, not here.
            Dim _sortComparer As New WC_ConfigSettingSortComparer(_sortedStringList)
            ' List(Of T).Sort is not a stable sort. Settings that the comparer reports as equal
            ' may end up in either relative order, so a fixed sequence needs every setting to have
            ' a distinct position in the order list.
            _settingList.Sort(_sortComparer)
        End If

        ' The loop only assigns properties on each element and never adds, removes or replaces
        ' list entries. Changing the settings during For Each therefore does not invalidate the
        ' enumerator.
        For Each setting In _settingList
            ' Matching is done on strings: each Case evaluates an imported enum member's ToString,
            ' and the first equal case wins. There is no Case Else, so a setting with no case here
            ' keeps whatever DataType, value and text it already had. SettingValue receives
            ' Boolean, String and Integer values under Option Strict On, so it must be declared as
            ' Object. Every case sets DataType next to it, and the two should be changed together.
            Select Case setting.SettingNameEnumObject.ToString

				' This is the master switch for the new form and is on by default. The statement
				' in its description that the other Profile Update settings do not apply when it
				' is off is only help text; nothing in this method acts on it.
				Case enableNew.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Enable New Profile Update Form"
					' The doubled quotes inside this string literal are VB escapes that produce
					' single quote characters. The <ul> and <li> tags make the description an HTML
					' bulleted list.
					setting.Description = "If enabled, the form will be changed to the new Profile Update Form. If disabled, the Profile Update settings below will not apply. <ul><li>Submissions made through the old form will not be available on the new ""Profile Change Requests from Web""</li><li>Submissions through the new form will not be available on the legacy ""Profile Change Requests from Web""</li></ul>"
					setting.DescriptionAdditionalInfo = "The URL to the Profile Update in the portal remains the same."
					setting.SettingSubGroup = "Enable New Profile Update Form"

				' Custom text is the only setting in the Form Settings subgroup. ValueIsHTML is
				' set to True here and for savedMessage; every other case leaves ValueIsHTML as it
				' came from GetInitalConfigSettingsList.
				Case customText.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "" 'emptty string will be ignored when added to form
					setting.ValueIsHTML = True
					setting.SettingDisplayName = "Custom Text"
					setting.Description = "Text to show on the Profile Update Form."
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Form Settings"

				' From here most fields come as a pair. One half is a Boolean edit toggle ending
				' in OnOff that mostly defaults to True. The other half is a String label whose
				' SettingValue is the default caption. Both halves of a pair get the same
				' SettingSubGroup, so moving a field to another group means changing both cases.
				Case editOrgOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Enable editing of Organization Name"
					' "&nbsp;" is an HTML non-breaking space. It is the placeholder used
					' throughout for settings with no help text, while DescriptionAdditionalInfo
					' uses "" for the same case. Descriptions are written as HTML, as the markup
					' in the longer ones shows.
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization Only"

				Case orgNameLabel.ToString
					setting.DataType = GetType(String)
					' For label settings, SettingValue is the default caption text and
					' SettingDisplayName names the setting itself. For example, orgNameLabel has
					' the value "Organization Name" and the display name "Organization Name
					' Label".
					setting.SettingValue = "Organization Name"
					setting.SettingDisplayName = "Organization Name Label"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization Only"

				' The Individual Only subgroup starts here and runs through
				' personalTitleDescription. The prefix, name, suffix and personal title pairs are
				' all assigned to it.
				Case editPrefixOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Enable editing of Prefix"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Individual Only"

				Case prefixLabel.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Prefix"
					setting.SettingDisplayName = "Prefix Label"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Individual Only"

				Case editFNameOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Enable editing of First Name"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Individual Only"

				Case fNameLabel.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "First Name"
					setting.SettingDisplayName = "First Name Label"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Individual Only"

				Case editMiOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Enable editing of Middle Initial"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Individual Only"

				Case miLabel.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "MI"
					setting.SettingDisplayName = "Middle Initial Label"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Individual Only"

				Case editLNameOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Enable editing of Last Name"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Individual Only"

				Case lNameLabel.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Last Name"
					setting.SettingDisplayName = "Last Name Label"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Individual Only"

				Case editSuffixOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Enable editing of Suffix"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Individual Only"

				Case suffixLabel.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Suffix"
					setting.SettingDisplayName = "Suffix Label"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Individual Only"

				Case editPersonalTitleOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Enable editing of Personal Title"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Individual Only"

				Case personalTitleLabel.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Personal Title"
					setting.SettingDisplayName = "Personal Title Label"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Individual Only"

				' Unlike the other String settings in this subgroup, the personal title
				' description has no default text, so its value starts as an empty string.
				Case personalTitleDescription.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = ""
					setting.SettingDisplayName = "Personal Title Description"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Individual Only"

				' Settings from here on apply to both organizations and individuals and get the
				' combined subgroup, apart from the employee counts further down.
				Case editReportNameOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Enable editing of Report Name"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				Case reportNameLabel.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Report Name"
					setting.SettingDisplayName = "Report Name Label"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				' This is one of the few edit toggles that defaults to False. Custom field editing
				' starts disabled, while the surrounding address and contact toggles default to
				' True.
				Case editCustomFieldsOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = False
					setting.SettingDisplayName = "Enable Editing of Custom Fields"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				Case editCustomFieldsLabel.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Custom Fields"
					setting.SettingDisplayName = "Custon Fields Label"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				Case editAddressOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Enable editing of Address Line 1"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				Case address1Label.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Address 1"
					setting.SettingDisplayName = "Address Line 1 Label"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				Case editAddress2OnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Enable editing of Address Line 2"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				Case address2Label.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Address 2"
					setting.SettingDisplayName = "Address Line 2 Label"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				Case editCityOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Enable editing of City"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				Case cityLabel.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "City"
					setting.SettingDisplayName = "City Label"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				Case editStateOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Enable editing of State"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				Case stateLabel.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "State/Province"
					setting.SettingDisplayName = "State Label"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				Case editZipOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Enable editing of Zip Code"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				Case zipLabel.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Zip"
					setting.SettingDisplayName = "Zip Code Label"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				' A case label must equal the enum member's name exactly, whatever suffix it uses.
				' editZipExt has no OnOff suffix but is still a Boolean toggle, as its DataType
				' shows.
				Case editZipExt.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Enable editing of Zip Extention"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				Case zipExtLabel.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Zip Ext"
					setting.SettingDisplayName = "Zip Extention Label"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				Case editCountyOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Enable editing of County"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				Case countyLabel.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "County"
					setting.SettingDisplayName = "County Label"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				' editCountry also lacks the OnOff suffix. A toggle is recognised by its DataType
				' of Boolean, not by a naming pattern.
				Case editCountry.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Enable editing of Country"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				Case countryLabel.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Country"
					setting.SettingDisplayName = "Country Label"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				Case editWorkPhoneOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Enable editing of Work Phone"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				Case workPhoneLabel.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Work Phone"
					setting.SettingDisplayName = "Work Phone Label"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				Case editWorkExt.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Enable editing of Work Phone Extention"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				Case workExtLabel.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Ext"
					setting.SettingDisplayName = "Enable editing of Work Phone Extention Label"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				Case editHomePhoneOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Enable editing of Home Phone"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				Case homePhoneLabel.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Home/Other Phone"
					setting.SettingDisplayName = "Home Phone Label"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				' This is another toggle without the OnOff suffix. Its paired phoneDefaultLabel
				' uses "Phone Default" as both its display name and its default value.
				Case editPhoneDefault.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Enable editing of Phone Default"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				Case phoneDefaultLabel.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Phone Default"
					setting.SettingDisplayName = "Phone Default"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				Case editFaxPhoneOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Enable editing of Fax"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				Case faxPhoneLabel.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Fax"
					setting.SettingDisplayName = "Fax Label"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				Case editEmailOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Enable editing of Email"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				Case emailLabel.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "E-mail"
					setting.SettingDisplayName = "Email Label"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				' This String is message text, not a toggle. Only the wording is configured here;
				' the email check that would show it is outside this method.
				Case invaildEmailMessage.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Please enter a valid e-mail"
					setting.SettingDisplayName = "Invalid Email Message"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				Case editWebsiteOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Enable editing of Website"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				Case websiteLabel.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Website"
					setting.SettingDisplayName = "Website Label"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				Case editPreferredContactMethodOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Enable editing of Preferred Method Of Contact"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				Case preferredContactMethodLabel.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Preferred Method of Contact"
					setting.SettingDisplayName = "Preferred Method of Contact Label"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				Case editPreferredBillingMethodOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Enable editing of Preferred Billing Method"
					' Quote marks inside this HTML are written as the &quot; entity, while other
					' descriptions use VB doubled quotes; both render as a quote character once
					' the HTML is shown. The rule about "Special" is stated only in the help text,
					' and this method sets no value for it.
					setting.Description = "If this is enabled, Preferred Billing Method will be editable on the profile update form when the value is: <ul><li>E-Mail</li><li>Print</li><li>Both</li></ul><p>If a profile's Preferred Billing Method is set to &quot;Special&quot;, it will not be editable from the profile update form.</p>"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				Case preferredBillingMethodLabel.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Preferred Billing Method"
					setting.SettingDisplayName = "Preferred Billing Method Label"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				' The order of the cases has no effect on the returned order, which comes from
				' GetInitalConfigSettingsList and the optional sort. These employee settings go
				' back to the Organization Only subgroup because the subgroup is set for each
				' setting separately.
				Case editFullTimeEmployeesOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Enable editing of Full-Time Employees"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization Only"

				Case fullTimeEmployeesLabel.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Employees Full-Time"
					setting.SettingDisplayName = "Full-Time Employees Label"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization Only"

				' The message promises a number of zero or more. No check in this method enforces
				' that rule, so the wording has to stay in step with the check that does.
				Case fullTimeEmployeesInvalidMessage.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Employees Full-Time Must Be A Valid Number Greater Than Or Equal To 0"
					setting.SettingDisplayName = "Full-Time Employees Invalid Message"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization Only"

				Case editPartTimeEmployeesOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Enable editing of Part-Time Employees"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization Only"

				Case partTimeEmployeesLabel.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Employees Part-Time"
					setting.SettingDisplayName = "Part-Time Employees Label"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization Only"

				Case partTimeEmployeesInvalidMessage.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Employees Part-Time Must Be A Valid Number Greater Than Or Equal To 0"
					setting.SettingDisplayName = "Part-Time Employees Invalid Message"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization Only"

				' The description mixes plain text with a <p> paragraph, so it is HTML like the
				' others. Its DescriptionAdditionalInfo uses doubled quotes to give the alias
				' Preferences.
				Case enableEditingOfAffiliationsOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Enable editing of Affiliations"
					setting.Description = "This will show a list of affiliation checkboxes for the profile to check or uncheck indicating they should be added to or removed from their profile.<p>Affiliations can be added or removed from this list by editing affiliations in BelbeNix Connect and checking or unchecking the ""Show In Members Only"" option.</p>"
					setting.DescriptionAdditionalInfo = "More commonly known as ""Preferences"""
					setting.SettingSubGroup = "Information for Organization and Individual"

				' The affiliations label acts as a title, which is why its default "Update Your
				' Preferences" differs from the setting's name and matches the alias given on the
				' toggle above.
				Case affilliationsLabel.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Update Your Preferences"
					setting.SettingDisplayName = "Affiliations Title"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Information for Organization and Individual"

				' Listing settings share the Listings subgroup. Several later toggles say in
				' DescriptionAdditionalInfo that this one must be enabled, but that dependency
				' exists only in their text.
				Case enableEditingListingsOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Enable adding, editing, and removing of Listings"
					setting.Description = "Listings added from the profile update form are automatically flagged as Web and Active."
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Listings (Organization and Individual)"

				' This is the only Integer setting here, and its 0 is stored as a boxed Integer in
				' SettingValue. MinNumberValue is set only here and gives a lower bound of 0, so
				' negative limits are outside the allowed range. The description tells
				' administrators that 0 means no limit. For example, with a limit of 3, a profile
				' that already has 5 listings may edit those 5 but add none; with 0 it may add any
				' number.
				Case listingsCount.ToString
					setting.DataType = GetType(Integer)
					setting.SettingValue = 0
					setting.MinNumberValue = 0
					setting.SettingDisplayName = "Restrict number of Listings a profile can add"
					setting.Description = "<ul><li>Zero means ""no limit.""</li><li>If a profile has more listings than this limit, then the profile will be able to edit those listings, but not add additional listings.</li></ul>"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Listings (Organization and Individual)"

				' The one-primary-listing rule is stated only in the help text. This setting
				' records only whether the flag can be edited, and it depends on listing editing
				' only through its additional info text.
				Case editingPrimaryListingFlagOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Enable Editing of Primary Listing Flag"
					setting.Description = "There can only be one primary listing."
					setting.DescriptionAdditionalInfo = "Editing listings must be enabled"
					setting.SettingSubGroup = "Listings (Organization and Individual)"

				Case directoryListingLabel.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Directory Listing"
					setting.SettingDisplayName = "Listing Label"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Listings (Organization and Individual)"

				Case listingCategoryLabel.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Category"
					setting.SettingDisplayName = "Listing Category Label"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Listings (Organization and Individual)"

				Case listingSubCategoryLabel.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Sub Category"
					setting.SettingDisplayName = "Listing Sub Category Label"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Listings (Organization and Individual)"

				Case enableEditingBusinessDescriptionOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Enable Editing of Business Description"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = "Editing listings must be enabled"
					setting.SettingSubGroup = "Listings (Organization and Individual)"

				Case listingDescriptionLabel.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Description"
					setting.SettingDisplayName = "Listing Description Label"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Listings (Organization and Individual)"

				Case enableEditingShortDescriptionOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Enable Editing of Short Description"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = "Editing listings must be enabled"
					setting.SettingSubGroup = "Listings (Organization and Individual)"

				' The default caption states a 250 character maximum. The limit itself is not set
				' here, so this text has to match wherever the length is enforced.
				Case listingShortDescriptionLabel.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Short Description (Max 250 Characters)"
					setting.SettingDisplayName = "Listing Short Description Label"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Listings (Organization and Individual)"

				Case enableEditingKeywordsOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Enable Editing of Keywords"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = "Editing listings must be enabled"
					setting.SettingSubGroup = "Listings (Organization and Individual)"

				Case listingKeywordsLabel.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Keywords"
					setting.SettingDisplayName = "Listings Keywords Label"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Listings (Organization and Individual)"

				Case editingListingsMemberOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Restrict to Members"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Listings (Organization and Individual)"

				' The related-profiles subgroup starts here. The additional info says that turning
				' this off overrides finer per-profile permissions; that override happens wherever
				' these settings are read, not in this method.
				Case editRelatedOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Enable editing of Related Profiles"
					setting.Description = "Enables/Disables ability to add/edit/delete profiles related via a primary relation type"
					setting.DescriptionAdditionalInfo = "More granular permissions may be granted to profiles by the BelbeNix Connect user. If this option is off, then even those permissions are overridden."
					setting.SettingSubGroup = "Related Profiles (Organization and Individual)"

				' This defaults to True. The long description is a single HTML string with nested
				' <ul> lists and <br /> breaks. Nothing here escapes or checks it, so tags must
				' stay balanced when it is edited.
				Case allowMainContactToProxyCanEditMyOrganization.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Allow Main Contact to Proxy as the Profile for which it is the Main Contact"
					setting.Description = "<p>Organizations can automatically edit any individual related via a primary relation type.<br />This option will give all main contacts permission to edit the organization's profile as well as the profiles of individuals related to the organization via a primary relation type.<br />If this option is enabled, permission cannot be revoked on a per-main-contact basis.</p><p>The main contact must be related via a primary relation type.</p><p>In BelbeNix Connect:</p><ul><li>Organizations can be given permission to edit organizations related via a primary relation type.</li><li>Individuals can be given permission to edit organizations related via a primary relation type.<ul><li>Individuals will then automatically be able to edit everything the organization can edit.</li></ul></li><li>Individuals can be given permission to edit individuals related via a primary relation type.</li></ul>"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Related Profiles (Organization and Individual)"

				' This defaults to False, so viewing and paying on another profile's Online Bill
				' Pay page starts disabled even for profiles that have edit permission.
				Case allowMakePaymentsFromOtherProfiles.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = False
					setting.SettingDisplayName = "Allow Profiles with Edit Permission to view other profiles' Online Bill Pay page and Pay"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Related Profiles (Organization and Individual)"

				Case onlyAllowMainContactsTobeAbleToEditRelatedProfile.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = False
					setting.SettingDisplayName = "Enable editing of Main Contact Only"
					' "(above)" assumes editRelatedOnOff is displayed before this setting in the
					' same subgroup. The text begins with "&nbsp;" followed by the real message,
					' and the doubled quotes are VB escapes for literal quote marks.
					setting.Description = "&nbsp;""Enable editing of Related Profiles"" (above) must also be on."
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Related Profiles (Organization and Individual)"

				Case mainContactLabel.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Main Contact"
					setting.SettingDisplayName = "Main Contact Label"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Related Profiles (Organization and Individual)"

				' The receives-communication and billing-contact flags follow the same
				' toggle-and-label pairing as the contact fields, inside the related-profiles
				' subgroup.
				Case editReceivesCommunicationFlagOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Enable editing of Receives Communication Flag"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Related Profiles (Organization and Individual)"

				Case receivesCommunicationFlagLabel.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Receives Communication"
					setting.SettingDisplayName = "Recieves Communication Flag Label"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Related Profiles (Organization and Individual)"

				Case editBillingContactFlagOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Enable editing of the Billing Contact Flag"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Related Profiles (Organization and Individual)"

				Case billingContactFlagLabel.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Billing Contact"
					setting.SettingDisplayName = "Billing Contact Flag Label"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Related Profiles (Organization and Individual)"

				Case relationTypeLabel.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Relation Type"
					setting.SettingDisplayName = "Relation Type Label"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Related Profiles (Organization and Individual)"

				Case relationshipTitleLabel.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Title"
					setting.SettingDisplayName = "Relation Title Label"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Related Profiles (Organization and Individual)"

				' The relation type toggle comes after its label here. Case order does not matter,
				' because Select Case matches by name and the list order is fixed before the loop.
				Case editingRelationTypeOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Enable Editing of Relation Type"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Related Profiles (Organization and Individual)"

				' The relation type defaults are plain strings holding relation type names, for
				' example "Employee" for a new individual and "Subsidiary" for a new organization.
				' A name that matches no configured relation type is not caught here.
				Case relationTypeForNewIndividual.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Employee"
					setting.SettingDisplayName = "Relation Type for New Individual Related Profile"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Related Profiles (Organization and Individual)"

				Case relationTypeForNewOrganization.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Subsidiary"
					setting.SettingDisplayName = "Relation Type for New Organization Related Profile"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Related Profiles (Organization and Individual)"

				Case relationTypeForRemovedIndividual.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Former Employee"
					setting.SettingDisplayName = "Relation Type for Removed Individual Related Profile"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Related Profiles (Organization and Individual)"

				' Unlike the other three relation type settings, the removed-organization one has
				' no default and starts as an empty string.
				Case relationTypeForRemovedOrganization.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = ""
					setting.SettingDisplayName = "Relation Type for Removed Organization Related Profile"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Related Profiles (Organization and Individual)"

				' ValueIsHTML is assigned after DescriptionAdditionalInfo here, unlike in
				' customText; the order of these property assignments does not change the result.
				' The "See below" in the description relies on sendConfirmationEmailOnOff being
				' shown after this setting, which depends on list order, not on case order.
				Case savedMessage.ToString
					setting.DataType = GetType(String)
					setting.SettingValue = "Thank your for submitting changes to your profile.  The time you took will help us maintain accurate data.  The changes are not immediate.  Please allow our staff a few days to review the changes."
					setting.SettingDisplayName = "Saved Confirmation Message"
					setting.Description = "This is used in the confirmation email (if enabled. See below.)"
					setting.DescriptionAdditionalInfo = ""
					setting.ValueIsHTML = True
					setting.SettingSubGroup = "Saving"

				' This controls only the email to the profile that made the changes. The
				' description explains that administrator notifications are separate and fall back
				' to another address when the configured one is empty.
				Case sendConfirmationEmailOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = True
					setting.SettingDisplayName = "Send Confirmation Email To Profile"
					setting.Description = "Sends confirmation to the email address of the profile logged in to make changes.<p>This setting does not control notification email sent to BelbeNix administrators. Notification emails are sent to the Members Only Admin Email address. If that is empty, then notification emails are sent to the email address found in Association Information.</p>"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "Saving"

				' Every case from here to the end also sets AssociationVerticalTypeId, tying the
				' setting to one association vertical type; all earlier cases leave that property
				' as it came in. These vertical-specific toggles are Booleans that default to
				' False.
				Case editSupplierProfileTypeFieldsOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = False 'false since does not show anything anyway right now
					setting.SettingDisplayName = "Allow Supplier Profile Type Fields to be Edited"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = "There are currently no fields specific to Suppliers. This is for future possibilities."
					setting.SettingSubGroup = "National Apartment Association"
					setting.AssociationVerticalTypeId = WelviNo.WC_AssociationInfo.VerticalType.NationalApartmentAssociation

				Case editOwnerProfileTypeFieldsOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = False 'false since does shoe the new "is leading" field right now
					setting.SettingDisplayName = "Allow Owner Profile Type Fields to be Edited"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "National Apartment Association"
					setting.AssociationVerticalTypeId = WelviNo.WC_AssociationInfo.VerticalType.NationalApartmentAssociation

				Case editManagementCompanyProfileFieldsOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = False 'false since does not show anything anyway right now
					setting.SettingDisplayName = "Allow Management Company Profile Type Fields to be Edited"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "National Apartment Association"
					setting.AssociationVerticalTypeId = WelviNo.WC_AssociationInfo.VerticalType.NationalApartmentAssociation

				Case editPropertyProfileTypeFieldsOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = False 'false since shows all the property details fields, which may not be useful
					setting.SettingDisplayName = "Allow Property Profile Type Fields to be Edited"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "National Apartment Association"
					setting.AssociationVerticalTypeId = WelviNo.WC_AssociationInfo.VerticalType.NationalApartmentAssociation

				Case allowOwnerOrPmcToProxyAsActivePropertiesForWhichItIsAnActiveMainContact.ToString
					setting.DataType = GetType(Boolean)
					' This defaults to off, like the other settings that only apply to the VELVETIX
					' vertical type. Per its help text, turning it on grants access across all
					' Properties related via a primary relation type.
					setting.SettingValue = False
					setting.SettingDisplayName = "Allow Property Management Companies or Owners to Edit All Related Properties"
					setting.Description = "This option gives all Property Management Companies or Owners permission to edit all their Property organizations related via a primary relation type.<br />This option also gives related individuals that can edit the Property Management Companies or Owners access to Properties related to them via a primary relation type.<br />If this option is enabled, permission cannot be revoked on a per-organization basis.<p>Alternatively:</p><ul><li>Organizations can automatically edit any individual related via a primary relation type.</li><li>Organizations can be given permission to edit organizations one at a time provided they are related via a primary relation type.</li></ul>"
					' The additional info is HTML as well, using a <br /> break and doubled quotes
					' around Former, like the Description above it.
					setting.DescriptionAdditionalInfo = "Relationships and profile types must be set correctly.<br />""Former"" relationships do not apply."
					setting.SettingSubGroup = "National Apartment Association"
					setting.AssociationVerticalTypeId = WelviNo.WC_AssociationInfo.VerticalType.NationalApartmentAssociation

				Case editAffilateProfileTypeFieldsOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = False 'false since does not show anything anyway right now
					setting.SettingDisplayName = "Allow Affiliate Profile Type Fields to be Edited"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = "There are currently no fields specific to Affiliates. This is for future possibilities."
					setting.SettingSubGroup = "National Apartment Association"
					setting.AssociationVerticalTypeId = WelviNo.WC_AssociationInfo.VerticalType.NationalApartmentAssociation

				Case editGeneralOrganizationProfileTypeFieldsOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = False 'false since does not show anything anyway right now
					setting.SettingDisplayName = "Allow General Organization Profile Type Fields to be Edited"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = "There are currently no fields specific to General Organizations. This is for future possibilities."
					setting.SettingSubGroup = "National Apartment Association"
					setting.AssociationVerticalTypeId = WelviNo.WC_AssociationInfo.VerticalType.NationalApartmentAssociation

				' This is the last case. Like the other vertical-specific toggles it is a Boolean
				' defaulting to False, it sits in the same subgroup and it has the same
				' AssociationVerticalTypeId.
				Case editIndividualProfileTypeFieldsOnOff.ToString
					setting.DataType = GetType(Boolean)
					setting.SettingValue = False 'false since does show the M.O. bio, which may not be useful
					setting.SettingDisplayName = "Allow Individual Profile Type Fields to be Edited"
					setting.Description = "&nbsp;"
					setting.DescriptionAdditionalInfo = ""
					setting.SettingSubGroup = "National Apartment Association"
					setting.AssociationVerticalTypeId = WelviNo.WC_AssociationInfo.VerticalType.NationalApartmentAssociation

			End Select
		Next

		' The returned list is the same instance obtained from GetInitalConfigSettingsList, sorted
		' in place and with its settings changed. This method makes no copies.
		Return _settingList

	End Function

#End Region

End Class
