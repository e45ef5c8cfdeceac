' Two private functions fill in the defaults and display text for configuration settings in the
' membership and benefit sections. Each one gets a list from GetInitalConfigSettingsList and walks
' it. It compares each setting's enum name, as text, against members of a section enum. On a match
' it sets the data type, the default value, the description and the display name, and some
' settings also get a picklist loaded from another manager. Entries that match no case keep
' whatever values they had, and the same list object is returned once the loop ends.
Imports WelviNo

Partial Public Class WC_ConfigSettingManager
    Inherits WC_DataManagerBase

#Region "Partial Modules for Section Settings"
    ''' <summary>
    ''' Builds the membership section by editing, in place, the entries returned by
    ''' GetInitalConfigSettingsList. The matching compares only the text of SettingNameEnumObject
    ''' with MembershipSettings member names. So only the member name decides which case runs, and
    ''' not the enum it belongs to.
    ''' </summary>
    Private Function GetMembershipSettings() As List(Of WelviNo.WC_ConfigSetting)
        Dim settings As List(Of WelviNo.WC_ConfigSetting) = GetInitalConfigSettingsList()

        For Each setting In settings
            ' Each Case calls ToString on a MembershipSettings member, so the comparison is plain
            ' string equality. A setting whose name matches no Case falls through untouched.
            Select Case setting.SettingNameEnumObject.ToString
                Case WC_ConfigSetting.MembershipSettings.DefaultNewMembershipRevenueItem.ToString
                    setting.DataType = GetType(Integer)
                    setting.SettingValue = 0
                    setting.Description = "Would you like the default new membership revenue item to be?"
                    setting.SettingDisplayName = "Default New Membership Revenue Item"
                    ' "None" with value 0 is added before the real items. This gives the default
                    ' SettingValue of 0 a matching entry, so a new install shows "None" rather
                    ' than an unmatched number.
                    setting.ValuesPicklist.Add(New WC_NameValue("None", 0))
                    Dim revenueItemMngr As New WC_RevenueItemManager
                    ' A new manager is created each time this case runs. Active dues-type revenue
                    ' items are sorted by ItemName, and each one stores ItemNum as its picklist
                    ' value.
                    For Each item In revenueItemMngr.GetActiveDuesTypeRevenueItems.OrderBy(Function(x) x.ItemName)
                        setting.ValuesPicklist.Add(New WC_NameValue(item.ItemName, item.ItemNum))
                    Next


                Case WC_ConfigSetting.MembershipSettings.DefaultNewMembershipPaymentType.ToString
                    setting.DataType = GetType(Integer)
                    setting.SettingValue = 0
                    setting.Description = "Would you like the default new membership payment type to be?"
                    setting.SettingDisplayName = "Default New Membership Payment Type"
                    setting.ValuesPicklist.Add(New WC_NameValue("None", 0))
                    Dim mngr As New WC_PaymentTypesManager
                    ' Payment types are sorted by PaymentType text, and PaymentTypeID is stored as
                    ' the value. The True argument is passed through to
                    ' GetPaymentTypesListForDropDown unchanged.
                    For Each data As WelviNo.WC_PaymentTypes In mngr.GetPaymentTypesListForDropDown(True).OrderBy(Function(x) x.PaymentType)
                        setting.ValuesPicklist.Add(New WC_NameValue(data.PaymentType, data.PaymentTypeID))
                    Next

                Case WC_ConfigSetting.MembershipSettings.DefaultNewMembershipMemberActivityType.ToString
                    setting.DataType = GetType(Integer)
                    setting.SettingValue = 0
                    setting.Description = "Would you like the default new membership member activity type to be?"
                    setting.SettingDisplayName = "Default New Membership Member Activity Type"
                    setting.ValuesPicklist.Add(New WC_NameValue("None", 0))
                    Dim aManager As New WC_MemberActivityTypeManager
                    ' Only activity types from the add-codes list are offered. They are not
                    ' re-sorted here, so they keep the order the manager returns.
                    For Each MA In aManager.GetMemberActivityTypesThatAreAddCodesList
                        setting.ValuesPicklist.Add(New WC_NameValue(MA.ActivityType, MA.ActivityTypeID))
                    Next

                Case WC_ConfigSetting.MembershipSettings.DefaultDroppedMemberActivityType.ToString
                    setting.DataType = GetType(Integer)
                    setting.SettingValue = 0
                    setting.Description = "Would you like the default dropped member activity type to be?"
                    setting.SettingDisplayName = "Default Dropped Member Activity Type"
                    setting.ValuesPicklist.Add(New WC_NameValue("None", 0))
                    ' Declaring aManager again is legal because each Case block is its own scope.
                    ' This picklist draws from the drop-codes list, not the add-codes list used
                    ' just above.
                    Dim aManager As New WC_MemberActivityTypeManager
                    For Each MA In aManager.GetMemberActivityTypesThatAreDropCodesList
                        setting.ValuesPicklist.Add(New WC_NameValue(MA.ActivityType, MA.ActivityTypeID))
                    Next

                Case WC_ConfigSetting.MembershipSettings.NewMembershipEmail.ToString
                    Dim assocManager As New WC_AssociationInfoManager
                    setting.DataType = GetType(String)
                    ' The default is the association's stored email, trimmed, so each new install
                    ' starts with the association address instead of an empty value.
                    setting.SettingValue = assocManager.GetAssociationInfo.Email.Trim
                    setting.Description = "Enter email addresses you would you like to receive notifications of new event registrations or member sales.  Seperate multiple email addresses with a comma."
                    setting.SettingDisplayName = "Default New Member Joined Notification Email"


                ' From here down, most MembershipSearch settings are marked Internal and have an
                ' empty description and display name. Their Boolean defaults are False, except the
                ' status and last-transaction-date flags.
                Case WC_ConfigSetting.MembershipSettings.MembershipSearchDisplayPassportID.ToString
                    setting.DataType = GetType(Boolean)
                    setting.SettingValue = "False"
                    setting.Description = ""
                    setting.SettingDisplayName = ""
                    setting.Internal = True

                Case WC_ConfigSetting.MembershipSettings.MembershipSearchDisplayAddress.ToString

                    setting.DataType = GetType(Boolean)
                    setting.SettingValue = False
                    setting.Description = ""
                    setting.SettingDisplayName = ""
                    setting.Internal = True

                Case WC_ConfigSetting.MembershipSettings.MembershipSearchDisplayPhoneNumber.ToString
                    setting.DataType = GetType(Boolean)
                    setting.SettingValue = False
                    setting.Description = ""
                    setting.SettingDisplayName = ""
                    setting.Internal = True

                Case WC_ConfigSetting.MembershipSettings.MembershipSearchDisplayEmail.ToString

                    setting.DataType = GetType(Boolean)
                    setting.SettingValue = False
                    setting.Description = ""
                    setting.SettingDisplayName = ""
                    setting.Internal = True

                Case WC_ConfigSetting.MembershipSettings.MembershipSearchDisplayMembershipType.ToString
                    setting.DataType = GetType(Boolean)
                    setting.SettingValue = False
                    setting.Description = ""
                    setting.SettingDisplayName = ""
                    setting.Internal = True
                Case WC_ConfigSetting.MembershipSettings.MembershipSearchDisplaySubGroup.ToString
                    setting.DataType = GetType(Boolean)
                    setting.SettingValue = False
                    setting.Description = ""
                    setting.SettingDisplayName = ""
                    setting.Internal = True

                ' This flag and the last-transaction-date flag default to True, unlike the other
                ' Boolean search flags in this method.
                Case WC_ConfigSetting.MembershipSettings.MembershipSearchDisplayMembershipStatus.ToString
                    setting.DataType = GetType(Boolean)
                    setting.SettingValue = True
                    setting.Description = ""
                    setting.SettingDisplayName = ""
                    setting.Internal = True

                Case WC_ConfigSetting.MembershipSettings.MembershipSearchDisplayLastTransactionDate.ToString
                    setting.DataType = GetType(Boolean)
                    setting.SettingValue = True
                    setting.Description = ""
                    setting.SettingDisplayName = ""
                    setting.Internal = True

                Case WC_ConfigSetting.MembershipSettings.MembershipSearchBillToColumnChosen.ToString
                    ' The three column-chosen settings use Int16 with a default of 0. This is a
                    ' narrower type than the Integer used by the picklist settings above.
                    setting.DataType = GetType(Int16)
                    setting.SettingValue = 0
                    setting.Description = ""
                    setting.SettingDisplayName = ""
                    setting.Internal = True
                Case WC_ConfigSetting.MembershipSettings.MembershipSearchMemberProfileColumnChosen.ToString
                    setting.DataType = GetType(Int16)
                    setting.SettingValue = 0
                    setting.Description = ""
                    setting.SettingDisplayName = ""
                    setting.Internal = True
                Case WC_ConfigSetting.MembershipSettings.MembershipSearchMemberRenewalHistoryColumnchosen.ToString
                    setting.DataType = GetType(Int16)
                    setting.SettingValue = 0
                    setting.Description = ""
                    setting.SettingDisplayName = ""
                    setting.Internal = True

                Case WC_ConfigSetting.MembershipSettings.MembershipSearchRevenueItemsChosen.ToString
                    ' The revenue-items-chosen and member-activities-chosen settings default to an
                    ' empty string.
                    setting.DataType = GetType(String)
                    setting.SettingValue = ""
                    setting.Description = ""
                    setting.SettingDisplayName = ""
                    setting.Internal = True

                Case WC_ConfigSetting.MembershipSettings.MembershipSearchMemberActivitiesChosen.ToString
                    setting.DataType = GetType(String)
                    setting.SettingValue = ""
                    setting.Description = ""
                    setting.SettingDisplayName = ""
                    setting.Internal = True
                Case WC_ConfigSetting.MembershipSettings.MembershipSearchExcludeInactiveMemberTypes.ToString
                    setting.DataType = GetType(Boolean)
                    setting.SettingValue = False
                    setting.Description = ""
                    setting.SettingDisplayName = ""
                    setting.Internal = True
                Case WC_ConfigSetting.MembershipSettings.MembershipSearchExcludeInactiveRevenueItems.ToString
                    setting.DataType = GetType(Boolean)
                    setting.SettingValue = False
                    setting.Description = ""
                    setting.SettingDisplayName = ""
                    setting.Internal = True
                Case WC_ConfigSetting.MembershipSettings.MembershipSearchRunTransactionReportOnMembersOnly.ToString
                    setting.DataType = GetType(Boolean)
                    setting.SettingValue = False
                    setting.Description = ""
                    setting.SettingDisplayName = ""
                    setting.Internal = True
                ' The entity link is Internal but still gets a picklist. It starts with "None"
                ' mapped to 0, and then everything GetEntities returns is appended through
                ' AddRange, in the order it returns them. So GetEntities must yield WC_NameValue
                ' items.
                Case WC_ConfigSetting.MembershipSettings.DefaultOnDemandBatchProcessLinkEntity.ToString
                    setting.DataType = GetType(Integer)
                    setting.SettingValue = 0
                    setting.Description = "Entity ID that this batch is tied to. Use only one Entity ID"
                    setting.SettingDisplayName = "Entity"
                    setting.Internal = True
                    setting.ValuesPicklist.Add(New WC_NameValue("None", 0))
                    Dim EntityMngr As New WC_EntityManager()
                    setting.ValuesPicklist.AddRange(EntityMngr.GetEntities())
                ' This Boolean setting has a display name but no description, and Internal is set
                ' to True like the search settings.
                Case WC_ConfigSetting.MembershipSettings.DeleteMemberCheckBoxRemovesEntity.ToString
                    setting.DataType = GetType(Boolean)
                    setting.SettingValue = 0
                    setting.Description = ""
                    setting.SettingDisplayName = "Remove member checkbox if profile does not belong to any other entities?"
                    setting.Internal = True
            End Select
        Next

        ' The list returned is the one from GetInitalConfigSettingsList, now edited in place.
        ' Unmatched entries come back exactly as they were received.
        Return settings

    End Function


    ''' <summary>
    ''' Builds the benefit section the same way, using BenefitSettings member names. Only
    ''' AutoRenewalNotificationEmail is given values here; every other entry keeps what
    ''' GetInitalConfigSettingsList provided.
    ''' </summary>
    Private Function GetBenefitSettings() As List(Of WelviNo.WC_ConfigSetting)
        Dim settings As List(Of WelviNo.WC_ConfigSetting) = GetInitalConfigSettingsList()

        For Each setting In settings
            Select Case setting.SettingNameEnumObject.ToString
                Case WC_ConfigSetting.BenefitSettings.AutoRenewalNotificationEmail.ToString
                    setting.DataType = GetType(String)
                    ' The default is an empty string, unlike the membership notification email,
                    ' which starts from the association's stored address.
                    setting.SettingValue = ""
                    setting.Description = "Enter email addresses you would you like to receive notifications when members automatically have their benefits renewed. Seperate multiple email addresses with a semicolon"
                    setting.SettingDisplayName = "Auto Renewal Notification Email"
                    ' SettingSubGroup puts this setting under "Renewal" within the benefit
                    ' section. ValueIsEmail marks the value as email input.
                    setting.SettingSubGroup = "Renewal"
                    setting.ValueIsEmail = True
            End Select
        Next

        Return settings
    End Function
#End Region
End Class
