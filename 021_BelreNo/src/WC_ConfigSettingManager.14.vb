' Builds the lists of configuration settings for several integration and feature groups, and reads
' stored setting values back by group, batch and sub-batch. Each Get…Settings function takes the
' list from GetInitalConfigSettingsList, matches every entry by its enum name, and fills in its
' type, starting value, display text, sub-group and, for some entries, a picklist.
' GetConfigSettingValue goes through GetConfigSetting, which first writes the group, batch and
' sub-batch into the class fields SettingGroup, SettingBatch and SettingSubBatch.
' GetConfigSettingFromDatabase reads those same fields, so they must be set before it runs.
' GetSettingBatchesForSettingGroup is shared and lists every batch stored for a group.
Imports WelviNo

Partial Public Class WC_ConfigSettingManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' Returns the Bigcommerce settings with their metadata filled in. Picklists are loaded only
    ''' when LoadPickLists is set, so the list can be built without any lookups.
    ''' </summary>
    Public Function GetBigcommerceSettings() As List(Of WC_ConfigSetting)

        ' The shape of the list comes from GetInitalConfigSettingsList. The loop below only fills
        ' in entries whose names match a case, and leaves any other entry as it was received.
        Dim settingsList As List(Of WC_ConfigSetting) = GetInitalConfigSettingsList()

        ' The revenue item picklist is fetched once, before the loop, and the same list is given
        ' to the product, shipping/handling and gift wrapping revenue item settings. When
        ' LoadPickLists is off it stays an empty list.
        Dim configDefs = New List(Of WC_NameValue)
        If LoadPickLists Then
            configDefs = GetPickList_RevenueItems()
        End If


        ' Each entry is matched by the string form of its enum name, so a setting is only set up
        ' if its name equals one of the BigcommerceSettings member names.
        For Each settingObject In settingsList
            ' The customer group picklist is fetched again for every entry in the list. If the
            ' fetch throws, the exception is discarded and the two group settings get an empty
            ' picklist, and building the settings carries on.
            Dim customerGroups = New List(Of WC_NameValue)
            If LoadPickLists Then
                Try
                    customerGroups = GetPickList_BigcommerceCustomerGroups()
                Catch
                End Try
            End If

            ' The match uses ToString on both sides, so it compares enum member names rather than
            ' numeric enum values.
            Select Case settingObject.SettingNameEnumObject.ToString
                ' The four "Bigcommerce Auth Info" entries are marked Internal. Their starting
                ' values are empty or zero because the text says they arrive during app
                ' installation, not from a user.
                Case WC_ConfigSetting.BigcommerceSettings.BigcommerceAccessToken.ToString
                    settingObject.DataType = GetType(String)
                    settingObject.SettingValue = ""
                    settingObject.SettingDisplayName = "Bigcommerce Access Token"
                    settingObject.Description = "Received automatically from Bigcommerce during Bigcommerce app installation."
                    settingObject.DescriptionAdditionalInfo = ""
                    settingObject.SettingSubGroup = "Bigcommerce Auth Info"
                    settingObject.Internal = True

                Case WC_ConfigSetting.BigcommerceSettings.BigcommerceStoreHash.ToString
                    settingObject.DataType = GetType(String)
                    settingObject.SettingValue = ""
                    settingObject.SettingDisplayName = "Bigcommerce Store Hash"
                    settingObject.Description = "Received automatically from Bigcommerce during Bigcommerce app installation."
                    settingObject.DescriptionAdditionalInfo = ""
                    settingObject.SettingSubGroup = "Bigcommerce Auth Info"
                    settingObject.Internal = True

                ' The user ID is the only auth value typed as Integer, so its starting value is 0
                ' rather than an empty string.
                Case WC_ConfigSetting.BigcommerceSettings.BigcommerceUserID.ToString
                    settingObject.DataType = GetType(Integer)
                    settingObject.SettingValue = 0
                    settingObject.SettingDisplayName = "Bigcommerce User ID"
                    settingObject.Description = "Received automatically from Bigcommerce during Bigcommerce app installation."
                    settingObject.DescriptionAdditionalInfo = ""
                    settingObject.SettingSubGroup = "Bigcommerce Auth Info"
                    settingObject.Internal = True

                Case WC_ConfigSetting.BigcommerceSettings.BigcommerceUserEmail.ToString
                    settingObject.DataType = GetType(String)
                    settingObject.SettingValue = ""
                    settingObject.SettingDisplayName = "Bigcommerce User Email"
                    settingObject.Description = "Received automatically from Bigcommerce during Bigcommerce app installation."
                    settingObject.DescriptionAdditionalInfo = ""
                    settingObject.SettingSubGroup = "Bigcommerce Auth Info"
                    settingObject.Internal = True

                ' This Boolean starts as True, so invoices go to a related member organization
                ' unless the option is turned off.
                Case WC_ConfigSetting.BigcommerceSettings.BCCreateInvoiceOnOrganizationRelation.ToString
                    settingObject.DataType = GetType(Boolean)
                    settingObject.SettingValue = True
                    settingObject.SettingDisplayName = "Create Invoice on Related Member Organization"
                    settingObject.Description = "When a new order is processed into an invoice, and the order is for a Bigcommerce customer that is related to an individual profile, should the invoice be applied to a <strong>member</strong> organization related to the individual?"
                    settingObject.DescriptionAdditionalInfo = "<p>If this option is checked, the invoice will still <strong>be created on the individual</strong> if any of the following apply:</p>" +
                                                              "<ul>" +
                                                              "<li>The individual is a member.</li>" +
                                                              "<li>The individual is not related to a member organization.</li>" +
                                                              "</ul>" +
                                                              "If this option is checked and the above criteria do not apply, the invoice will be created on the first related member organization that meet one of these criteria:" +
                                                              "<ol>" +
                                                              "<li>Individual is the main contact of the member organization</li>" +
                                                              "<li>Individual is related by a primary relationship type.</li>" +
                                                              "</ol>"
                    settingObject.SettingSubGroup = "Invoice Creation Setup"
                    settingObject.Internal = False

                ' Revenue item settings are Integers whose value is chosen from the picklist. A
                ' starting value of 0 means no item has been chosen yet.
                Case WC_ConfigSetting.BigcommerceSettings.BC_RevenueItem.ToString
                    settingObject.DataType = GetType(Integer)
                    settingObject.SettingValue = 0
                    settingObject.SettingDisplayName = "Default Product Revenue Item"
                    ' Descriptions carry HTML markup, so "&nbsp;" gives a non-breaking space where
                    ' no help text exists.
                    settingObject.Description = "&nbsp;"
                    settingObject.DescriptionAdditionalInfo = ""
                    settingObject.SettingSubGroup = "Invoice Creation Setup"
                    ' This is the shared revenue item list built before the loop, not a separate
                    ' lookup.
                    If LoadPickLists Then settingObject.ValuesPicklist = configDefs
                    settingObject.Internal = False

                Case WC_ConfigSetting.BigcommerceSettings.BC_TaxRevenueItem.ToString
                    settingObject.DataType = GetType(Integer)
                    settingObject.SettingValue = 0
                    settingObject.SettingDisplayName = "Default Tax Revenue Item"
                    settingObject.Description = "This revenue item will be used if tax is applied to a Bigcommerce invoice, but no tax item is set up on the product's revenue item in BelbeNix."
                    settingObject.DescriptionAdditionalInfo = ""
                    settingObject.SettingSubGroup = "Invoice Creation Setup"
                    ' The tax revenue item uses its own picklist, fetched at this point, not the
                    ' shared revenue item list.
                    If LoadPickLists Then settingObject.ValuesPicklist = GetPickList_TaxRevenueItems()
                    settingObject.Internal = False

                Case WC_ConfigSetting.BigcommerceSettings.BC_ShippingHandlingRevenueItem.ToString
                    settingObject.DataType = GetType(Integer)
                    settingObject.SettingValue = 0
                    settingObject.SettingDisplayName = "Shipping/Handling Revenue Item"
                    settingObject.Description = "&nbsp;"
                    settingObject.DescriptionAdditionalInfo = ""
                    settingObject.SettingSubGroup = "Invoice Creation Setup"
                    settingObject.Internal = False
                    ' Shipping/handling shares the same revenue item picklist as the product
                    ' setting.
                    If LoadPickLists Then settingObject.ValuesPicklist = configDefs

                Case WC_ConfigSetting.BigcommerceSettings.BC_GiftWrappingRevenueItem.ToString
                    settingObject.DataType = GetType(Integer)
                    settingObject.SettingValue = 0
                    settingObject.SettingDisplayName = "Gift Wrapping Revenue Item"
                    settingObject.Description = "&nbsp;"
                    settingObject.DescriptionAdditionalInfo = ""
                    settingObject.SettingSubGroup = "Invoice Creation Setup"
                    settingObject.Internal = False
                    ' Gift wrapping shares the same revenue item picklist as well.
                    If LoadPickLists Then settingObject.ValuesPicklist = configDefs

                Case WC_ConfigSetting.BigcommerceSettings.BC_AdjustmentType.ToString
                    settingObject.DataType = GetType(Integer)
                    settingObject.SettingValue = 0
                    settingObject.SettingDisplayName = "Adjustment Type"
                    settingObject.Description = "Adjustment type to use if Bigcommerce orders change."
                    settingObject.DescriptionAdditionalInfo = "When updating an invoice that is initated by editing a Bigcommerce order, if the price of an item is changed, the invoice must be adjusted."
                    settingObject.SettingSubGroup = "Invoice Creation Setup"
                    ' The adjustment type picklist is fetched only when this entry is reached, so
                    ' it is loaded once per call at most.
                    If LoadPickLists Then settingObject.ValuesPicklist = GetPickList_AdjustmentTypes()
                    settingObject.Internal = False

                Case WC_ConfigSetting.BigcommerceSettings.BC_PaymentType.ToString
                    settingObject.DataType = GetType(Integer)
                    settingObject.SettingValue = 0
                    settingObject.SettingDisplayName = "Payment Type"
                    settingObject.Description = "This payment type will be used for payments applied to Bigcommerce order invoices."
                    settingObject.DescriptionAdditionalInfo = "When an invoice is created from a Bigcommerce order, the invoice needs payments created."
                    settingObject.SettingSubGroup = "Invoice Creation Setup"
                    settingObject.Internal = False
                    ' The payment type picklist is also fetched only when this entry is reached.
                    If LoadPickLists Then settingObject.ValuesPicklist = GetPickList_PaymentTypes()

                Case WC_ConfigSetting.BigcommerceSettings.BCNonMemberDefaultGroup.ToString
                    settingObject.DataType = GetType(Integer)
                    settingObject.SettingValue = 0
                    settingObject.SettingDisplayName = "Bigcommerce Group for Non-Members"
                    settingObject.Description = "If you allow non-member individuals to be uploaded to Bigcommerce, they will be put into the group you select here."
                    settingObject.DescriptionAdditionalInfo = ""
                    settingObject.SettingSubGroup = "Profile Upload to Bigcommerce"
                    settingObject.Internal = False
                    ' Both group settings use the customerGroups list fetched for the current
                    ' entry. It is empty if the fetch failed or if LoadPickLists is off.
                    If LoadPickLists Then settingObject.ValuesPicklist = customerGroups

                Case WC_ConfigSetting.BigcommerceSettings.BCMemberDefaultGroup.ToString
                    settingObject.DataType = GetType(Integer)
                    settingObject.SettingValue = 0
                    settingObject.SettingDisplayName = "Bigcommerce Group for Members"
                    settingObject.Description = "The ID of the group in Bigcommerce to which members should be added."
                    settingObject.DescriptionAdditionalInfo = ""
                    settingObject.SettingSubGroup = "Profile Upload to Bigcommerce"
                    settingObject.Internal = False
                    If LoadPickLists Then settingObject.ValuesPicklist = customerGroups

                ' The three Boolean upload options below all start as False, so no extra
                ' individuals are uploaded to Bigcommerce until an option is turned on.
                Case WC_ConfigSetting.BigcommerceSettings.BCNonMembersWithoutMemberOrg.ToString
                    settingObject.DataType = GetType(Boolean)
                    settingObject.SettingValue = False
                    settingObject.SettingDisplayName = "Individual Non-Members"
                    settingObject.Description = "Create customers in Bigcommerce for Individuals that are not members or related to members (if configured to allow individuals related to members.)"
                    settingObject.DescriptionAdditionalInfo = ""
                    settingObject.SettingSubGroup = "Profile Upload to Bigcommerce"
                    settingObject.Internal = False

                Case WC_ConfigSetting.BigcommerceSettings.BCIndividualMainContact.ToString
                    settingObject.DataType = GetType(Boolean)
                    settingObject.SettingValue = False
                    settingObject.SettingDisplayName = "Individual Main Contact as Member"
                    settingObject.Description = "Add individuals that are not members but are the main contacts of members to the Bigcommerce group assigned for members."
                    settingObject.DescriptionAdditionalInfo = "These individuals will be given the same privileges as members."
                    settingObject.SettingSubGroup = "Profile Upload to Bigcommerce"
                    settingObject.Internal = False

                Case WC_ConfigSetting.BigcommerceSettings.BCIndividualPrimaryRelation.ToString
                    settingObject.DataType = GetType(Boolean)
                    settingObject.SettingValue = False
                    settingObject.SettingDisplayName = "Individual Primary Relations as Members"
                    settingObject.Description = "Add individuals that are not members but are related to members by a primary relationship type members to the Bigcommerce group assigned for members."
                    settingObject.DescriptionAdditionalInfo = "These individuals will be given the same privileges as members."
                    settingObject.SettingSubGroup = "Profile Upload to Bigcommerce"
                    settingObject.Internal = False

                ' The email address starts empty while BCNotificationEnabled starts as True.
                ' Notifications are therefore switched on before any address is set.
                Case WC_ConfigSetting.BigcommerceSettings.BCNotificationEmailAddress.ToString
                    settingObject.DataType = GetType(String)
                    settingObject.SettingValue = ""
                    settingObject.SettingDisplayName = "Notification Email Address"
                    settingObject.Description = "Email address to which notifications should be sent."
                    settingObject.DescriptionAdditionalInfo = "Notifications include invoices created from Bigcommerce orders on the anonymous profile and Bigcommerce erros when pushing profiles to Bigcommerce."
                    settingObject.SettingSubGroup = "Notifications"
                    settingObject.Internal = False

                Case WC_ConfigSetting.BigcommerceSettings.BCNotificationEnabled.ToString
                    settingObject.DataType = GetType(Boolean)
                    settingObject.SettingValue = True
                    settingObject.SettingDisplayName = "Enable Notifications"
                    settingObject.Description = "Turn on notifications to the Notification Email Address"
                    settingObject.DescriptionAdditionalInfo = ""
                    settingObject.SettingSubGroup = "Notifications"
                    settingObject.Internal = False


            End Select
        Next

        ' The same list instance from GetInitalConfigSettingsList is returned, with its matched
        ' entries changed in place.
        Return settingsList
    End Function


    ''' <summary>
    ''' Fills in the automatic receipt settings. These cases set no Internal flag,
    ''' DescriptionAdditionalInfo or picklist, so those keep whatever GetInitalConfigSettingsList
    ''' gave them.
    ''' </summary>
    Public Function GetAutomaticReceiptSettings() As List(Of WC_ConfigSetting)
        Dim settingsList As List(Of WC_ConfigSetting) = GetInitalConfigSettingsList()

        Dim configDefs = New List(Of WC_NameValue)

        For Each settingObject In settingsList
            Select Case settingObject.SettingNameEnumObject.ToString
                Case WC_ConfigSetting.AutomaticReceiptsSettings.EnableAutomaticReceipts.ToString
                    settingObject.DataType = GetType(Boolean)
                    settingObject.SettingValue = False
                    settingObject.SettingDisplayName = "Enable Automatic Receipts"
                    settingObject.Description = "Enable automatic receipts for Online Billpay payments"
                    settingObject.SettingSubGroup = "General"
                Case WC_ConfigSetting.AutomaticReceiptsSettings.IncludedMessageText.ToString
                    settingObject.DataType = GetType(String)
                    settingObject.SettingValue = ""
                    settingObject.SettingDisplayName = "Included Message Text"
                    settingObject.Description = "Additional text to display on the receipt"
                    settingObject.SettingSubGroup = "General"
                Case WC_ConfigSetting.AutomaticReceiptsSettings.EmailSubject.ToString
                    settingObject.DataType = GetType(String)
                    ' Unlike most settings here, the subject starts with a ready-made sentence, so
                    ' receipts have a subject even if it is never edited.
                    settingObject.SettingValue = "Your payment has been received"
                    settingObject.SettingDisplayName = "Email Subject"
                    settingObject.Description = "The subject to be used for the receipt email"
                    settingObject.SettingSubGroup = "General"
                Case WC_ConfigSetting.AutomaticReceiptsSettings.SenderEmail.ToString
                    settingObject.DataType = GetType(String)
                    ' The sender address and sender name start from the association's stored email
                    ' and organization name. These lookups run each time the list is built.
                    settingObject.SettingValue = WC_AssociationInfoManager.GetAssociationInfoItem(WC_AssociationInfo.AssociationInfoItem.Email)
                    settingObject.SettingDisplayName = "Sender Email"
                    settingObject.Description = "Email address displayed as the receipt email's sender"
                    settingObject.SettingSubGroup = "General"
                Case WC_ConfigSetting.AutomaticReceiptsSettings.SenderName.ToString
                    settingObject.DataType = GetType(String)
                    settingObject.SettingValue = WC_AssociationInfoManager.GetAssociationInfoItem(WC_AssociationInfo.AssociationInfoItem.OrgName)
                    settingObject.SettingDisplayName = "Sender Name"
                    settingObject.Description = "Name to be applied to the receipt email's sender"
                    settingObject.SettingSubGroup = "General"
            End Select
        Next

        Return settingsList
    End Function

    ''' <summary>
    ''' Fills in the profile portal login settings. The login restriction picklist is attached on
    ''' every call, whatever LoadPickLists is set to.
    ''' </summary>
    Public Function GetProfilePortalSettings() As List(Of WC_ConfigSetting)
        Dim settingsList As List(Of WC_ConfigSetting) = GetInitalConfigSettingsList()

        For Each settingObject In settingsList
            Select Case settingObject.SettingNameEnumObject.ToString
                Case WC_ConfigSetting.ProfilePortalSettings.ProfilePortalLoginRestriction.ToString
                    settingObject.DataType = GetType(Integer)
                    ' The login restriction starts at the integer 4, which is read against the
                    ' values in GetPickList_ProfilePortalLoginRestrictionTypes.
                    settingObject.SettingValue = 4
                    settingObject.SettingDisplayName = "Portal Access"
                    settingObject.Description = "<p>This setting applies to active profiles only. Inactive profiles do not have access to the portal.</p>" +
                                                "<p>This setting does not give related profiles permission to update contact information or pay bills of related profiles.</p>" +
                                                "<ul>" +
                                                "<li>Members only: Only active member profiles may log in.</li>" +
                                                "<li>Members and main contact: Members and their main contacts may log in.</li>" +
                                                "<li>Members and primary relation: Members and any profile related via a primary relation may log in.</li>" +
                                                "<li>Members and any related profile: Members and any related active profile may login.</li>" +
                                                "<li>Any active profile: Any active profile may login.</li>" +
                                                "</ul>"
                    settingObject.DescriptionAdditionalInfo = ""
                    settingObject.SettingSubGroup = "Portal Login"
                    settingObject.ValuesPicklist = WC_ConfigSetting.GetPickList_ProfilePortalLoginRestrictionTypes
                    settingObject.Internal = False

                Case WC_ConfigSetting.ProfilePortalSettings.AllowLoginForNonMemberOrg.ToString
                    settingObject.DataType = GetType(Boolean)
                    ' This Boolean starts as True. Its additional info says it has no effect for
                    ' two of the restriction options above.
                    settingObject.SettingValue = True
                    settingObject.SettingDisplayName = "Non-Member Organizations"
                    settingObject.Description = "Allow non-member organization profiles related to member profiles to access Members Only portal based on above access setting?"
                    settingObject.DescriptionAdditionalInfo = "<p>This setting does not apply when <strong>&quot;Members Only&quot;</strong> or <strong>&quot;Any Active Profile&quot;</strong> is set above.</p>"
                    settingObject.SettingSubGroup = "Portal Login"
                    settingObject.Internal = False



            End Select
        Next

        Return settingsList


    End Function

    ''' <summary>
    ''' Fills in the two contact record options. Their HTML descriptions explain what happens when
    ''' each option is on and when it is off.
    ''' </summary>
    Public Function GetCopyMeSettings() As List(Of WC_ConfigSetting)
        Dim settingsList As List(Of WC_ConfigSetting) = GetInitalConfigSettingsList()

        For Each settingObject In settingsList
            Select Case settingObject.SettingNameEnumObject.ToString

                Case WC_ConfigSetting.CopyMeSettings.BasedOnRelations_Options1.ToString
                    settingObject.DataType = GetType(Boolean)
                    settingObject.SettingValue = False
                    settingObject.SettingDisplayName = "Create on Individuals"
                    settingObject.Description = "" +
                                                "<strong>Enabled</strong>" +
                                                "<p>Contact records will be created only on profiles that have the email address. No contact records will be created because of a profile relationship.</p>" +
                                                "<p><strong>Disabled</strong></p>" +
                                                "<p>When an email address matches an individual profile, then the contact record will be created on all primarily related organization profiles and a contact record will not be created on the individual.<br />" +
                                                "If there are no related organizations then the contact record is created on the individual profile.<br />" +
                                                "When an email address matches an organization profile, the contact record is created on that profile regardless of relationships.</p>"
                    settingObject.DescriptionAdditionalInfo = ""
                    settingObject.SettingSubGroup = "Contact Records"
                    settingObject.ValuesPicklist = WC_ConfigSetting.GetPickList_ProfilePortalLoginRestrictionTypes
                    settingObject.Internal = False

                Case WC_ConfigSetting.CopyMeSettings.BasedOnRelations_Options2.ToString
                    settingObject.DataType = GetType(Boolean)
                    ' The second option starts as True, so by default contact records are created
                    ' on every matching profile, not just the first one found.
                    settingObject.SettingValue = True
                    settingObject.SettingDisplayName = "Create for all profiles"
                    settingObject.Description = "" +
                                               "<strong>Enabled</strong>" +
                                               "<p><p>A contact record will be created for all profiles that have the email address and/or are related to profiles that have the email address (following the rules above.)</p>" +
                                               "<p><strong>Disabled</strong><p></p>" +
                                               "<p>When an email address matches multiple profiles, a contact record is created only on the first profile found (following the rules above.) All other profiles are ignored.</p>"
                    settingObject.DescriptionAdditionalInfo = ""
                    settingObject.SettingSubGroup = "Contact Records"
                    settingObject.Internal = False

            End Select
        Next

        Return settingsList

    End Function

    ''' <summary>
    ''' Fills in the single civic data API key setting, which starts as an empty string.
    ''' </summary>
    Public Function GetCivicDataSettings() As List(Of WC_ConfigSetting)
        Dim settingsList As List(Of WC_ConfigSetting) = GetInitalConfigSettingsList()

        For Each settingObject In settingsList
            Select Case settingObject.SettingNameEnumObject.ToString
                Case WC_ConfigSetting.CivicDataSettings.GoogleCivicDataApiKey.ToString
                    settingObject.DataType = GetType(String)
                    settingObject.SettingValue = ""
                    settingObject.SettingDisplayName = "Google Civic Data Api Key"
                    settingObject.Description = "Api key needed to comminicate with the Google Civic Data Api.  For information on obtaining an api key go here https://developers.google.com/civic-information/docs/using_api.  To view the specs of the civic districting methodaology pleaser refer to http://docs.opencivicdata.org/en/latest/proposals/0001.html"
                    settingObject.SettingSubGroup = "General"
            End Select
        Next

        Return settingsList
    End Function

    ''' <summary>
    ''' Fills in the BoardEffect API key and API root, both strings that start empty.
    ''' </summary>
    Public Function GetBoardEffectSettings() As List(Of WC_ConfigSetting)
        Dim settingsList As List(Of WC_ConfigSetting) = GetInitalConfigSettingsList()

        For Each settingObject In settingsList
            Select Case settingObject.SettingNameEnumObject.ToString
                Case WC_ConfigSetting.BoardEffectSettings.BoardEffectApiKey.ToString
                    settingObject.DataType = GetType(String)
                    settingObject.SettingValue = ""
                    settingObject.SettingDisplayName = "BoardEffect Api Key"
                    settingObject.Description = "BoardEffect Api Key."
                    settingObject.SettingSubGroup = "BoardEffect"

                Case WC_ConfigSetting.BoardEffectSettings.BoardEffectApiRoot.ToString
                    settingObject.DataType = GetType(String)
                    settingObject.SettingValue = ""
                    settingObject.SettingDisplayName = "BoardEffect Api Root"
                    settingObject.Description = "Api root for BoardEffect auto login.  Specific per client."
                    settingObject.SettingSubGroup = "BoardEffect"
            End Select
        Next

        Return settingsList
    End Function


    ''' <summary>
    ''' Finds one stored setting by group, batch, sub-batch and name. It returns a new, empty
    ''' WC_ConfigSetting instead of Nothing when no name matches, so callers can always read
    ''' SettingValue.
    ''' </summary>
    Public Function GetConfigSetting(Group As WC_ConfigSetting.SettingGroupEnum, Batch As String, SubBatch As String, SettingNameEnumObject As Object) As WC_ConfigSetting

        ' These assignments change shared instance state. Any later call that reads SettingGroup,
        ' SettingBatch or SettingSubBatch, such as GetConfigSettingFromDatabase, will see the
        ' values from this lookup.
        SettingGroup = Group
        SettingBatch = Batch
        SettingSubBatch = SubBatch
        Dim settingObject As New WC_ConfigSetting
        Dim results As New List(Of WC_ConfigSetting)
        ' The candidates come from GetConfigSettings for the current group, batch and sub-batch.
        ' The name is then filtered here in memory.
        results = GetConfigSettings(SettingGroup, SettingBatch, SettingSubBatch, True, False, 0)

        If Not results Is Nothing Then

            For Each item In results
                'compare to the enum value
                Try
                    ' Names are compared trimmed and in lower case, so " EmailSubject" and
                    ' "emailsubject" count as the same name. The first match wins and the loop
                    ' stops.
                    If item.SettingName.ToLower.Trim = GetSettingNameEnumAsString(SettingNameEnumObject).ToLower.Trim Then
                        settingObject = item
                        Exit For
                    End If
                Catch ex As Exception
                    'if enum value not found in structure then test for a string name match
                    If item.SettingName.ToLower.Trim = SettingNameEnumObject.ToString.ToLower.Trim Then
                        ' This branch runs only when turning the argument into an enum name threw.
                        ' It allows a plain string such as "SenderName" to be matched against the
                        ' stored name directly.
                        settingObject = item
                        Exit For
                    End If
                End Try
            Next
        End If

        Return settingObject
    End Function


    ''' <summary>
    ''' Returns only the value of the matched setting. When nothing matches, the value comes from a
    ''' freshly constructed WC_ConfigSetting.
    ''' </summary>
    Public Function GetConfigSettingValue(Group As WC_ConfigSetting.SettingGroupEnum, Batch As String, SubBatch As String, SettingNameEnumObject As Object) As Object
        Dim value As Object
        Dim settingObject As WC_ConfigSetting

        settingObject = GetConfigSetting(Group, Batch, SubBatch, SettingNameEnumObject)

        value = settingObject.SettingValue

        Return value
    End Function

    ''' <summary>
    ''' Does the same lookup for settings that have no batch, passing empty batch and sub-batch
    ''' strings.
    ''' </summary>
    Public Function GetConfigSettingValue(Group As WC_ConfigSetting.SettingGroupEnum, SettingNameEnumObject As Object) As Object
        Dim value As Object
        Dim settingObject As WC_ConfigSetting

        settingObject = GetConfigSetting(Group, "", "", SettingNameEnumObject)

        value = settingObject.SettingValue

        Return value
    End Function


    ''' <summary>
    ''' Loads exactly one setting row. It uses the SettingGroup, SettingBatch and SettingSubBatch
    ''' fields, so these must be set before the call, for example by GetConfigSetting.
    ''' </summary>
    Private Function GetConfigSettingFromDatabase(SettingName As String) As WC_ConfigSetting

        Dim _Data As WC_Data = InitializeDataAccessLayer()
        Dim settingObjectsList As New List(Of WC_ConfigSetting)
        Dim settingObject As New WC_ConfigSetting

        Try
            ' Values go through WC_Data.GetStringSQLValue before being joined into the SQL text.
            ' The group enum is turned into its stored name before the query is built.
            Dim _SQL As String = "Select * from ConfigSettings Where SettingGroup = " & WC_Data.GetStringSQLValue(GetSettingGroupNameAsString(SettingGroup)) & " and SettingName = " & WC_Data.GetStringSQLValue(SettingName)
            ' A blank batch or sub-batch adds no filter at all, so rows from any batch can match.
            ' That can lead to the "more than one" error below.
            If SettingBatch.Trim <> "" Then _SQL += " and SettingBatch = " & WC_Data.GetStringSQLValue(SettingBatch.Trim)
            If SettingSubBatch.Trim <> "" Then _SQL += " and SettingSubBatch = " & WC_Data.GetStringSQLValue(SettingSubBatch.Trim)

            ' Every row returned is mapped into its own object, so the count check below can see
            ' duplicates.
            _Data.OpenDataReader(_SQL, CommandType.Text, Nothing)
            While _Data.DataReader.Read
                Dim settingFromDB As New WC_ConfigSetting
                MapDataReaderToObject_SettingValuesFromDatabase(_Data.DataReader, settingFromDB)
                ' The freshly loaded values are recorded as the object's original values, which
                ' gives later changes a baseline to compare against.
                settingFromDB.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                settingObjectsList.Add(settingFromDB)
            End While

            _Data.DataReader.Close()
            _Data.CloseDataReader()

        Catch ex As Exception
            Throw ex
        Finally
            ' The data layer is disposed in Finally, so it is released on both success and error.
            _Data.Dispose()
        End Try


        ' Zero rows and more than one row each raise an exception that names the group, setting,
        ' batch and sub-batch. Only a single match gets past this point.
        If settingObjectsList.Count = 0 Then
            Throw New Exception("No Config Setting exists for the requested values.  (" & SettingGroup & " | " & SettingName & " | " & SettingBatch & " | " & SettingSubBatch & ")")
        Else

            If settingObjectsList.Count > 1 Then
                Throw New Exception("More than one Config Setting exists for the requested values.  (" & SettingGroup & " | " & SettingName & " | " & SettingBatch & " | " & SettingSubBatch & ")")
            End If

        End If

        ' After the checks above there is exactly one item, so this loop just takes that one
        ' object.
        For Each obj In settingObjectsList
            settingObject = obj
        Next

        Return settingObject

    End Function


    ''' <summary>
    ''' Shared, so it opens its own WC_Data and does not read or change any instance fields.
    ''' </summary>
    Public Shared Function GetSettingBatchesForSettingGroup(Group As WC_ConfigSetting.SettingGroupEnum) As List(Of String)

        Dim settingBatches As New List(Of String)

        Dim _Data As New WC_Data("")
        Dim includesBlankBatch As Boolean

        Try
            ' Selects the distinct batch names stored for the group, with the group passed through
            ' its string name.
            Dim _SQL As String = "Select Distinct SettingBatch from ConfigSettings Where SettingGroup = " & WC_Data.GetStringSQLValue(GetSettingGroupNameAsString(Group))

            _Data.OpenDataReader(_SQL, CommandType.Text, Nothing)
            While _Data.DataReader.Read
                settingBatches.Add(_Data.DataReader.GetString(0))
            End While

            _Data.DataReader.Close()
            _Data.CloseDataReader()

        Catch ex As Exception
            Throw ex
        Finally
            _Data.Dispose()
        End Try

        ' The flag is True while the blank batch still needs to be added. It is cleared once an
        ' empty name turns up in the results.
        includesBlankBatch = True

        For Each batchName In settingBatches
            ' Only an exactly empty name counts. A name made only of spaces is not treated as the
            ' blank batch.
            If batchName = "" Then includesBlankBatch = False
        Next

        ' The blank batch is always in the result. For example, stored batches {"A","B"} come back
        ' as {"A","B",""}, while {"","A"} come back unchanged.
        If includesBlankBatch Then settingBatches.Add("")

        Return settingBatches

    End Function

End Class
