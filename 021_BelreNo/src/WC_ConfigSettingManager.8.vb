' Fills in defaults and editor metadata for four groups of configuration settings: event list,
' event registration, a REST API credential pair, and website defaults. Each private function
' takes a fresh list from GetInitalConfigSettingsList, walks it, and matches each item by the
' string name of its SettingNameEnumObject against enum member names. For a match it sets the
' item's type, default value, help text, display name and subgroup in place. It then returns that
' same list. Items whose name matches no case are returned exactly as the initial list produced
' them, so each function only decorates and never adds or removes entries.
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports WelviNo
Imports System.Web
Imports System.Xml

Partial Public Class WC_ConfigSettingManager
    Inherits WC_DataManagerBase

#Region "Common Config Settings By Group"

    ''' <summary>
    ''' Builds the event list group. It relies on GetInitalConfigSettingsList having created one
    ''' item for each setting name. Matching is by name text only, so renaming an enum member
    ''' without keeping its ToString value means that item silently keeps its initial state.
    ''' </summary>
    Private Function GetEventListSettings() As List(Of WC_ConfigSetting)
        ' The list is mutated in place by the loop below and is the one returned, so callers see
        ' the decorated instances directly.
        Dim settingsList As List(Of WC_ConfigSetting) = GetInitalConfigSettingsList()

        For Each item As WC_ConfigSetting In settingsList
            ' Comparing ToString output instead of enum values lets one Select work over a list
            ' whose items may carry enum objects of differing types. The cost is that any two
            ' enums sharing a member name would receive the same defaults here.
            Select Case item.SettingNameEnumObject.ToString()

                Case WC_ConfigSetting.EventListSettings.EventsShowOrgEntity.ToString
                    ' DataType and SettingValue are set as a pair; the default assigned must be of
                    ' the declared type, here a Boolean False, or editors relying on DataType may
                    ' misread it.
                    item.DataType = GetType(Boolean)
                    item.SettingValue = False
                    item.Description = "Show Events flagged as Organizational Events."
                    item.SettingDisplayName = "Show Organization Events"
                    ' All eight filtering settings in this group share the "Restrictions"
                    ' subgroup, so they appear together; the colour settings below use "Calendar"
                    ' instead.
                    item.SettingSubGroup = "Restrictions"

                Case WC_ConfigSetting.EventListSettings.EventsShowIntEntity.ToString
                    item.DataType = GetType(Boolean)
                    item.SettingValue = False
                    item.Description = "Show Events flagged as Internal Events."
                    item.SettingDisplayName = "Show Internal Events"
                    item.SettingSubGroup = "Restrictions"

                Case WC_ConfigSetting.EventListSettings.EventsShowCommEntity.ToString
                    item.DataType = GetType(Boolean)
                    item.SettingValue = False
                    item.Description = "Show Events flagged as Community Events."
                    item.SettingDisplayName = "Show Community Events"
                    item.SettingSubGroup = "Restrictions"

                Case WC_ConfigSetting.EventListSettings.EventsShowMembEntity.ToString
                    item.DataType = GetType(Boolean)
                    item.SettingValue = False
                    item.Description = "Show Events flagged as Member Events."
                    item.SettingDisplayName = "Show Member Events"
                    item.SettingSubGroup = "Restrictions"

                Case WC_ConfigSetting.EventListSettings.EventsTypeId.ToString
                    ' This is a String with an empty default rather than an Integer, so "no type
                    ' chosen" is represented by the empty string.
                    item.DataType = GetType(String)
                    item.SettingValue = ""
                    item.Description = "If you set an Event Type, the Event List will be restricted to show only this Event Type."
                    item.SettingDisplayName = "Event Type"
                    item.SettingSubGroup = "Restrictions"

                Case WC_ConfigSetting.EventListSettings.EventsEntityId.ToString
                    ' Unlike the type filter above, the entity filter is an Integer whose default
                    ' is 0.
                    item.DataType = GetType(Integer)
                    item.SettingValue = 0
                    item.Description = "If you set an Entity ID, the Event List will be restricted to show only Events assigned to that EntityID."
                    item.SettingDisplayName = "Entity ID"
                    item.SettingSubGroup = "Restrictions"

                Case WC_ConfigSetting.EventListSettings.EventsDaysToShow.ToString
                    item.DataType = GetType(Integer)
                    ' An Integer day count; the default reaches 400 days ahead of the current
                    ' date.
                    item.SettingValue = 400
                    item.Description = "Show only Events X days out."
                    item.SettingDisplayName = "Days to Show"
                    item.SettingSubGroup = "Restrictions"

                Case WC_ConfigSetting.EventListSettings.EventsShowPastEvents.ToString
                    item.DataType = GetType(Boolean)
                    ' This is the only Boolean in this group that defaults to True, so past events
                    ' are shown unless an administrator turns this off.
                    item.SettingValue = True
                    item.Description = "Show Past Events on the Event Calendar and List.  Visitors will still not be able to register for past Events."
                    item.SettingDisplayName = "Show Past Events"
                    item.SettingSubGroup = "Restrictions"

                Case WC_ConfigSetting.EventListSettings.ColorPrimary.ToString
                    ' Stored as a String hex colour code; ValueIsColor below is what marks the
                    ' text as a colour rather than free text.
                    item.DataType = GetType(String)
                    item.SettingValue = "#00457C"
                    item.Description = "This setting changes the foreground color on your Event Calendar."
                    ' DescriptionWarnings carries a second, caution-style message alongside
                    ' Description; only the two colour settings in this group set it.
                    item.DescriptionWarnings = "This setting may not change the color on your Event Calendar.  If not, you may need to call BelbeNix Support to change the color."
                    item.SettingDisplayName = "Event Calendar Primary Color"
                    item.SettingSubGroup = "Calendar"
                    item.ValueIsColor = True

                Case WC_ConfigSetting.EventListSettings.ColorSecondary.ToString
                    item.DataType = GetType(String)
                    ' Same shape as the primary colour: a String default plus the colour flag,
                    ' differing only in value, wording and display name.
                    item.SettingValue = "#F3F1F1"
                    item.Description = "This setting changes the background color on your Event Calendar."
                    item.DescriptionWarnings = "This setting may not change the color on your Event Calendar.  If not, you may need to call BelbeNix Support to change the color."
                    item.SettingDisplayName = "Event Calendar Secondary Color"
                    item.SettingSubGroup = "Calendar"
                    item.ValueIsColor = True

                Case WC_ConfigSetting.EventListSettings.EventListTemplateModuleName.ToString
                    item.DataType = GetType(String)
                    item.SettingValue = ""
                    item.Description = "Select a Template.  This template will override any System Layouts or Themes."
                    item.SettingDisplayName = "Event List Template"
                    item.SettingSubGroup = "Page Template"
                    ' Replaces whatever picklist the initial item had with one built from every
                    ' master page name and the custom master folder path. The same call is
                    ' repeated for the registration and site template settings, so all three offer
                    ' the same choices. The list is rebuilt on each call.
                    item.ValuesPicklist = GetMasterPageNameValueList(WC_ConfigSetting.GetPickList_AllMasterPageNames(), "~/external/wcpages/v12/master/custom")


                ' Names not listed above are left untouched rather than rejected, so extra
                ' settings in the initial list pass through.
                Case Else
            End Select
        Next

        Return settingsList

    End Function


    ''' <summary>
    ''' Builds the event registration group the same way as the list group, but several items here
    ''' also receive picklists, HTML flags or a length limit.
    ''' </summary>
    Private Function GetEventRegistrationSettings() As List(Of WC_ConfigSetting)
        Dim settingsList As List(Of WC_ConfigSetting) = GetInitalConfigSettingsList()

        ' Each item is visited once; when an item matches a case, that case's assignments are the
        ' only changes made to it.
        For Each item As WC_ConfigSetting In settingsList
            Select Case item.SettingNameEnumObject.ToString()

                Case WC_ConfigSetting.EventRegistrationSettings.ShowAdditionalLink.ToString
                    item.DataType = GetType(Boolean)
                    item.SettingValue = True
                    item.Description = "Would you like to show the Additional Information link for all Events?"
                    item.SettingDisplayName = "Show Additional Information Link"
                    item.SettingSubGroup = "Features"

                Case WC_ConfigSetting.EventRegistrationSettings.ShowDrivingDirections.ToString
                    item.DataType = GetType(Boolean)
                    item.SettingValue = True
                    item.Description = "Would you like to show Driving Directions for all Events?"
                    item.SettingDisplayName = "Show Driving Directions"
                    item.SettingSubGroup = "Features"

                Case WC_ConfigSetting.EventRegistrationSettings.ShowAdditionalQuestions.ToString
                    item.DataType = GetType(Boolean)
                    item.SettingValue = True
                    item.Description = "Would you like to show Additional Questions Text for all Events?"
                    item.SettingDisplayName = "Show Additional Questions"
                    item.SettingSubGroup = "Features"

                Case WC_ConfigSetting.EventRegistrationSettings.AdditionalQuestionsText.ToString
                    item.DataType = GetType(String)
                    item.SettingValue = "If you have questions about this event...."
                    item.Description = "Please enter text for the Additional Questions Text for all Events?"
                    item.SettingDisplayName = "Additional Questions Text"
                    item.SettingSubGroup = "Features"

                Case WC_ConfigSetting.EventRegistrationSettings.ShowSponsorImage.ToString
                    item.DataType = GetType(Boolean)
                    item.SettingValue = True
                    item.Description = "Would you like to show the Sponsor Image for all Events that have a Sponsor?"
                    item.SettingDisplayName = "Show Sponsor Image"
                    item.SettingSubGroup = "Features"

                Case WC_ConfigSetting.EventRegistrationSettings.ShowSponsorMessage.ToString
                    item.DataType = GetType(Boolean)
                    item.SettingValue = True
                    item.Description = "Would you like to show the Sponsor Message for all Events that have a Sponsor?"
                    item.SettingDisplayName = "Show Sponsor Message"
                    item.SettingSubGroup = "Features"

                Case WC_ConfigSetting.EventRegistrationSettings.ShowWeather.ToString
                    item.DataType = GetType(Boolean)
                    item.SettingValue = True
                    item.Description = "Would you like to show the Weather for all Events?"
                    item.SettingDisplayName = "Show Weather"
                    item.SettingSubGroup = "Features"

                Case WC_ConfigSetting.EventRegistrationSettings.RegistrationVersion.ToString
                    item.DataType = GetType(Integer)
                    ' Default 2 must equal the value of one of the two picklist entries added
                    ' next, so the editor can show a selected option.
                    item.SettingValue = 2
                    item.Description = "Which registration version do you want to use for new events?"
                    item.SettingDisplayName = "Registration Version"
                    item.SettingSubGroup = "Features"
                    ' These lines use Add instead of assigning a new list, so they depend on the
                    ' initial item already having a non-null ValuesPicklist. Any entries it
                    ' already held are kept in front of these two.
                    item.ValuesPicklist.Add(New WC_NameValue("Version 1", 1))
                    item.ValuesPicklist.Add(New WC_NameValue("Version 2", 2))
                    ' Internal is set on this and a few other settings such as the theme URLs. The
                    ' flag is only stored here; this code never reads it.
                    item.Internal = True

                Case WC_ConfigSetting.EventRegistrationSettings.RegistrationShowButtonImageURL.ToString
                    item.DataType = GetType(String)
                    item.SettingValue = ""
                    item.Description = "Browse to an image to use as your event registration button."
                    item.SettingDisplayName = "Registration Button Image URL"
                    ' Two flags are set together: one allows uploading an image and the other
                    ' marks the stored string as an image URL. The default is an empty string,
                    ' meaning no custom button image.
                    item.ValueAllowsImageUpload = True
                    item.ValueIsImageURL = True

                    item.SettingSubGroup = "Features"

                Case WC_ConfigSetting.EventRegistrationSettings.RegistrationEmailSubject.ToString
                    item.DataType = GetType(String)
                    ' The description holds HTML markup joined with +. The [[EVENTNAME]] token it
                    ' mentions is only help text here; nothing in this method substitutes it.
                    item.Description = "The subject of the email a registrant will receive when they register for an event." +
                        "<div>" +
                        "Use [[EVENTNAME]] to insert the name of the event the registrant registered for" +
                        "</div>"
                    item.DescriptionAdditionalInfo = ""
                    item.SettingDisplayName = "Registration Confirmation Email Subject"
                    item.SettingSubGroup = "Features"
                    ' The default subject embeds the same [[EVENTNAME]] token the description
                    ' documents. ValueIsHTML is False below, so the subject is treated as plain
                    ' text while the message body is not.
                    item.SettingValue = "Registration confirmation for [[EVENTNAME]]"
                    item.ValueIsHTML = False

                Case WC_ConfigSetting.EventRegistrationSettings.RegistrationEmailMessage.ToString
                    item.DataType = GetType(String)
                    ' One long HTML help string is built by concatenation, with one div for each
                    ' supported placeholder token. Adding a new token to the confirmation template
                    ' means adding a matching div here for the help text to stay complete.
                    item.Description = "A template for the confirmation that is displayed on the site and emailed when somone registers for an event. HTML formatting is supported." +
                        "<div style=""margin-top:12px; font-weight:bold"">These are the supported dynamic fields:</div>" +
                        "<div>[[ASSOCNAME]]" +
                            "<span style=""margin-left:12px"">The name of this organization as stored in BelbeNix Connect Association Information.</span>" +
                        "</div>" +
                        "<div>[[EVENTNAME]]" +
                            "<span style=""margin-left:12px"">The name of the event being registered for. Linked to the event page.</span>" +
                        "</div>" +
                        "<div>[[EVENTIMAGE]]" +
                            "<span style=""margin-left:12px"">The event image linked to the event page.</span>" +
                        "</div>" +
                        "<div>[[EVENTDATE]]" +
                            "<span style=""margin-left:12px"">The start date, start time, end date, and end time (as applicable.)</span>" +
                        "</div>" +
                        "<div>[[EVENTLOCATION]]" +
                            "<span style=""margin-left:12px"">The address of the event with direction information.</span>" +
                        "</div>" +
                        "<div>[[SIGNUPDATE]]" +
                            "<span style=""margin-left:12px"">The date of registration.</span>" +
                        "</div>" +
                        "<div>[[SIGNUPINFORMATION]]" +
                            "<span style=""margin-left:12px"">Information including name, address, and phone number of the signee.</span>" +
                        "</div>" +
                        "<div>[[EVENTITEMS]]" +
                            "<span style=""margin-left:12px"">A space-separated list of the event items that were registered for.</span>" +
                        "</div>" +
                         "<div>[[SIGNUPRECEIPT]]" +
                         "<span style=""margin-left:12px"">The comprehensive list of event items, prices, taxes, sub total costs, and total costs.</span>" +
                         "</div>" +
                         "<div>[[CONFIRMATIONMESSAGE]]" +
                         "<span style=""margin-left:12px"">The additional message entered on the event in the event management system.</span>" +
                         "</div>" +
                        "<div>[[ADDTOCALENDARLINKS]]" +
                            "<span style=""margin-left:12px"">Links for the registrant to add the event to an Outlook or Google Calendar.</span>" +
                        "</div>" +
                        "<div>[[OPENINVOICES]]" +
                            "<span style=""margin-left:12px"">Link to profile open invoices.</span>" +
                        "</div>"
                    item.DescriptionAdditionalInfo = ""
                    item.SettingDisplayName = "Registration Confirmation Message"
                    item.SettingSubGroup = "Features"
                    item.SettingValue = ""
                    ' The message body gets a much larger MaxLength than any other setting in this
                    ' group, since it holds an HTML template. Only this case sets MaxLength.
                    item.MaxLength = 5000000
                    ' Marks the value as HTML, which separates it from the plain-text subject
                    ' setting above.
                    item.ValueIsHTML = True

                Case WC_ConfigSetting.EventRegistrationSettings.SignInButtonText.ToString
                    item.DataType = GetType(String)
                    item.SettingValue = ""
                    item.Description = "Override the default Sign-In Button text with this text"
                    item.SettingDisplayName = "Sign In Button Text"
                    item.SettingSubGroup = "Features"

                Case WC_ConfigSetting.EventRegistrationSettings.DefaultPaymentTypeID.ToString
                    item.DataType = GetType(Integer)
                    ' The Integer default 0 matches the "None" entry added first to the picklist
                    ' below, so a fresh setting shows "None" selected.
                    item.SettingValue = 0
                    item.Description = "What would you like to the default registration payment type to be?"
                    item.SettingDisplayName = "Default Registration Payment Type"
                    item.SettingSubGroup = "Revenue"
                    item.ValuesPicklist.Add(New WC_NameValue("None", 0))
                    ' A new payment types manager is created on every call, so the options reflect
                    ' the payment types returned at the time these settings are built.
                    Dim paymentTypesCollec As WC_PaymentTypesManager = New WC_PaymentTypesManager
                    ' Entries are sorted by PaymentType name with OrderBy before being added. Each
                    ' becomes a name/value pair of display name and PaymentTypeID, placed after
                    ' "None".
                    For Each paymentType As WC_PaymentTypes In paymentTypesCollec.GetPaymentTypesListForDropDown(True).OrderBy(Function(x) x.PaymentType)
                        item.ValuesPicklist.Add(New WC_NameValue(paymentType.PaymentType, paymentType.PaymentTypeID))
                    Next

                Case WC_ConfigSetting.EventRegistrationSettings.RegistrationAssociationProfileAssignment.ToString
                    item.DataType = GetType(Boolean)
                    item.SettingValue = True
                    ' Defaults to True, so individuals who sign in are registered under their
                    ' parent organization unless this is switched off.
                    item.Description = "Would you like registrants logged in as individuals to be registered as their parent company for the Registration profile?"
                    item.SettingDisplayName = "Organization Profile Assignment"
                    item.SettingSubGroup = "Revenue"

                Case WC_ConfigSetting.EventRegistrationSettings.EventRegistrationTemplateModuleName.ToString
                    item.DataType = GetType(String)
                    item.SettingValue = ""
                    item.Description = "Select a Template.  This template will override any System Layouts or Themes."
                    item.SettingDisplayName = "Event Registration Template"
                    item.SettingSubGroup = "Page Template"
                    ' Shares its picklist source with the event list template and the site
                    ' template settings; see the matching calls in this file.
                    item.ValuesPicklist = GetMasterPageNameValueList(WC_ConfigSetting.GetPickList_AllMasterPageNames(), "~/external/wcpages/v12/master/custom")

                Case WC_ConfigSetting.EventRegistrationSettings.CustomThemeUrl.ToString
                    item.DataType = GetType(String)
                    item.SettingValue = ""
                    ' The help text describes applying the theme over the page template chosen
                    ' above. The Website defaults group below has a setting with the same enum
                    ' member name, and matching by name text alone gives both the same label.
                    item.Description = "Point to a Belbenix Theme.  This Belbenix Theme will be pulled in and saved over the top of the Page Template file, above."
                    item.SettingDisplayName = "Custom Theme URL"
                    item.SettingSubGroup = "Page Template"
                    item.Internal = True

                Case WC_ConfigSetting.EventRegistrationSettings.EventDetailPageLayoutId.ToString
                    item.DataType = GetType(String)
                    ' Kept as the String "02" rather than a number, so any leading zero is
                    ' preserved when it is compared with the keys of the layout picklist assigned
                    ' below.
                    item.SettingValue = "02"
                    item.Description = "Select a layout for the Events Detail Page"
                    item.SettingDisplayName = "Event Detail Page Layout"
                    item.SettingSubGroup = "Layout"
                    ' Unlike the template settings, this picklist comes from a dedicated layout
                    ' list rather than from master page names.
                    item.ValuesPicklist = WC_ConfigSetting.GetPickList_EventDetailLayouts()

                Case WC_ConfigSetting.EventRegistrationSettings.EventRegistrationIsAttendeeDefaultChecked.ToString
                    item.DataType = GetType(Boolean)
                    item.SettingValue = False
                    item.Description = "Would you like to automatically check the 'I am also an attendee' checkbox?"
                    item.SettingDisplayName = "Automatically Check the 'I am also an attendee' Checkbox"
                    item.SettingSubGroup = "Features"

                Case WC_ConfigSetting.EventRegistrationSettings.HideSignInButton.ToString
                    item.DataType = GetType(Boolean)
                    item.SettingValue = False
                    item.Description = "Would you like hide the Sign In button on the registration page?"
                    item.SettingDisplayName = "Hide Sign In Button"
                    item.SettingSubGroup = "Features"

                ' Called here with parentheses, ToString() behaves the same as the bare ToString
                ' used in other cases.
                Case WC_ConfigSetting.EventRegistrationSettings.AcceptBenniesPastExpired.ToString()
                    item.DataType = GetType(Integer)
                    ' An Integer count of days, defaulting to 0.
                    item.SettingValue = 0
                    item.Description = "How many days past due would you like benefits to be accepted?"
                    item.SettingDisplayName = "Accept Benefits X Days Past Expired"
                    item.SettingSubGroup = "Features"

                Case WC_ConfigSetting.EventRegistrationSettings.CheckDoNotModifyByDefault.ToString()
                    item.DataType = GetType(Boolean)
                    item.SettingValue = False
                    item.Description = "Would you like to default the Do Not Modify Invoices/Payments to be checked when editing registrations?"
                    item.SettingDisplayName = "Check Do Not Modify Invoices/Payments by default"
                    ' Placed in "Revenue" with the payment settings rather than "Features", so it
                    ' is grouped with the invoice-related options.
                    item.SettingSubGroup = "Revenue"

                ' Unmatched names fall through without changes, as in the event list group.
                Case Else
            End Select
        Next

        Return settingsList

    End Function

    ''' <summary>
    ''' Decorates only two credential settings: a username and a password for a REST API
    ''' integration. No SettingSubGroup is assigned, so both keep whatever subgroup the initial list
    ''' gave them.
    ''' </summary>
    Private Function GetCapWizIntegrationSettings() As List(Of WC_ConfigSetting)
        Dim settingsList As List(Of WC_ConfigSetting) = GetInitalConfigSettingsList()

        For Each item As WC_ConfigSetting In settingsList
            Select Case item.SettingNameEnumObject.ToString()

                Case WC_ConfigSetting.CapWizIntegrationSettings.CapWizUsername.ToString

                    ' Both credentials are plain String settings with empty defaults, so they stay
                    ' empty until an administrator enters values.
                    item.DataType = GetType(String)
                    item.SettingValue = ""
                    item.Description = "Please enter your CapWiz REST API Username."
                    item.SettingDisplayName = "Capwiz REST API Username"

                Case WC_ConfigSetting.CapWizIntegrationSettings.CapWizPassword.ToString
                    ' The password is set up the same way as the username, as an empty String, and
                    ' no display flag is set on it.
                    item.DataType = GetType(String)
                    item.SettingValue = ""
                    item.Description = "Please enter your CapWiz REST API Password."
                    item.SettingDisplayName = "Capwiz REST API Password"

                ' Other names in the list pass through unchanged.
                Case Else

            End Select

        Next

        Return settingsList

    End Function

    ''' <summary>
    ''' Builds the website defaults group: the site template and theme, a page caching switch, a
    ''' site search engine ID, and two site builder IDs. Unlike the other functions there is no Case
    ''' Else, but the effect is the same: unmatched items are returned unchanged.
    ''' </summary>
    Private Function GetWebsiteDefaultSettings() As List(Of WC_ConfigSetting)
        Dim settingsList As List(Of WC_ConfigSetting) = GetInitalConfigSettingsList()

        For Each item As WC_ConfigSetting In settingsList
            Select Case item.SettingNameEnumObject.ToString()

                Case WC_ConfigSetting.WebsiteConfigurationSettings.CustomTemplateModuleName.ToString
                    item.DataType = GetType(String)
                    item.SettingValue = ""
                    item.Description = "Select a Custom Template (if available).  This template will override any System Layouts or Themes."
                    item.SettingDisplayName = "Custom Site Template"
                    item.SettingSubGroup = "Site Template"
                    ' Shares the master page picklist with the two page template settings above.
                    ' Most items here are also marked Internal, except the two IDs in the last
                    ' subgroup.
                    item.ValuesPicklist = GetMasterPageNameValueList(WC_ConfigSetting.GetPickList_AllMasterPageNames(), "~/external/wcpages/v12/master/custom")
                    item.Internal = True

                Case WC_ConfigSetting.WebsiteConfigurationSettings.CustomThemeUrl.ToString
                    item.DataType = GetType(String)
                    item.SettingValue = ""
                    ' Shares its enum member name with the registration group's CustomThemeUrl, so
                    ' the name string alone decides which case runs for an item. That means which
                    ' function handles the list decides which wording is applied.
                    item.Description = "Point to a Belbenix Theme.  This Belbenix Theme will be pulled in and saved over the top of the Site Template file, above."
                    item.SettingDisplayName = "Custom Theme URL"
                    item.SettingSubGroup = "Site Template"
                    item.Internal = True

                Case WC_ConfigSetting.WebsiteConfigurationSettings.CustomThemeHourUpdate.ToString
                    item.DataType = GetType(Boolean)
                    ' Defaults to False, so the hourly theme refresh described here stays off
                    ' unless enabled.
                    item.SettingValue = False
                    item.Description = "The Belbenix Theme will be pulled in and saved over the top of the Site Template file, above, every hour."
                    item.SettingDisplayName = "Update Template Hourly"
                    item.SettingSubGroup = "Site Template"
                    item.Internal = True

                Case WC_ConfigSetting.WebsiteConfigurationSettings.DisablePageCaching.ToString
                    item.DataType = GetType(Boolean)
                    ' Defaults to False, meaning caching stays enabled; turning the setting on
                    ' disables it.
                    item.SettingValue = False
                    item.Description = "Disable WC_CachedPage caching."
                    item.SettingDisplayName = "Disable Page Caching"
                    item.SettingSubGroup = "Site Template"
                    item.Internal = True

                Case WC_ConfigSetting.WebsiteConfigurationSettings.GoogleCustomSearchEngineId.ToString
                    item.DataType = GetType(String)
                    item.SettingValue = ""
                    ' This description contains an HTML anchor that opens in a new window, so
                    ' unlike the plain descriptions it depends on being rendered as markup.
                    item.Description = "Enter an ID for a Google Custom Search engine. <a href=""https://www.google.com/cse/"" target=""_blank"">Setup Google Custom Search</a> (requires sign-in)"
                    item.SettingDisplayName = "Google Custom Search Engine ID"
                    item.SettingSubGroup = "Site Search"
                    item.Internal = True

                Case WC_ConfigSetting.WebsiteConfigurationSettings.WeeblySiteId.ToString
                    item.DataType = GetType(String)
                    item.SettingValue = ""
                    ' An empty Description is set, so the editor shows only the display name for
                    ' this ID. The same applies to the user ID below.
                    item.Description = ""
                    item.SettingDisplayName = "Weebly Site ID"
                    item.SettingSubGroup = "Weebly"

                Case WC_ConfigSetting.WebsiteConfigurationSettings.WeeblyUserId.ToString
                    item.DataType = GetType(String)
                    item.SettingValue = ""
                    item.Description = ""
                    item.SettingDisplayName = "Weebly User ID"
                    item.SettingSubGroup = "Weebly"

            End Select

        Next

        ' Returns the same list instance that GetInitalConfigSettingsList produced, now holding
        ' the website defaults.
        Return settingsList

    End Function

#End Region

End Class
