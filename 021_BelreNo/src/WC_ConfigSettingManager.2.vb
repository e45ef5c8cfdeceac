' Builds the list of configuration settings for a setting group and fills in their values.
' GetConfigSettings picks the group, stores the group, batch and sub-batch on the instance, asks a
' per-group builder for a list of setting templates, then loads the values from the cache or the
' database. It can instead forward the same request through the remote gateway and read the reply
' back from XML. The builders here start from GetInitalConfigSettingsList, which reads
' Me.SettingGroup, so that field must be set before any builder runs. The batch can be looked up
' from the request host, and the result can be narrowed to one association vertical type.
Imports System.Web
Imports WelviNo

Partial Public Class WC_ConfigSettingManager
    Inherits WC_DataManagerBase


    ''' <summary>
    ''' Returns one group's settings, or every group's settings when Group is All. If
    ''' AssociationVerticalTypeId is above zero, the result is filtered by vertical type at the end,
    ''' whichever branch produced it.
    ''' </summary>
    Public Function GetConfigSettings(Group As WC_ConfigSetting.SettingGroupEnum, Batch As String, SubBatch As String, Optional ByVal UseCachedSettingsWhenAvailable As Boolean = True, Optional ByVal UseGatewayToPullConfigSettings As Boolean = False, Optional ByVal AssociationVerticalTypeId As Integer = 0) As List(Of WC_ConfigSetting)

        Dim ConfigSettingsList As New List(Of WC_ConfigSetting)
        ' Reading the request context may fail, and any exception here turns caching off rather
        ' than stopping the call. Outside a web request, or with no usable URL, settings always
        ' come from the database.
        Try
            If HttpContext.Current Is Nothing Then
                UseCachedSettingsWhenAvailable = False
            ElseIf HttpContext.Current.Request.Url Is Nothing OrElse String.IsNullOrWhiteSpace(HttpContext.Current.Request.Url.ToString) Then
                UseCachedSettingsWhenAvailable = False
            ElseIf String.IsNullOrWhiteSpace(Batch) AndAlso Not HttpContext.Current.Request.Url.AbsolutePath.ToLower.Contains("/belbenix/settings/") Then
                Batch = GetBatchSettingsByDomain(HttpContext.Current.Request.Url.DnsSafeHost)
            End If
        Catch ex As Exception
            UseCachedSettingsWhenAvailable = False
        End Try

        If Not UseGatewayToPullConfigSettings Then


            ' The enum is converted to Boolean here, so a group whose underlying value is zero
            ' loads nothing and leaves the list empty.
            If Group Then

                ' A single "/" means the root batch or sub-batch, which is stored as an empty
                ' string.
                If Batch = "/" Then
                    Batch = ""
                End If
                If SubBatch = "/" Then
                    SubBatch = ""
                End If

                ' These instance fields must be set before the Select Case below, because the
                ' builders call GetInitalConfigSettingsList, which reads Me.SettingGroup.
                Me.SettingGroup = Group
                Me.SettingBatch = Batch
                Me.SettingSubBatch = SubBatch

                Select Case Me.SettingGroup
                    ' Each concrete group is loaded by a recursive call, skipping All and Unknown.
                    ' Each call overwrites Me.SettingGroup, so after the loop the field holds the
                    ' last group visited.
                    Case WC_ConfigSetting.SettingGroupEnum.All
                        Dim enums As Array = [Enum].GetValues(GetType(WC_ConfigSetting.SettingGroupEnum))
                        For Each enumMember In enums
                            If enumMember <> WC_ConfigSetting.SettingGroupEnum.All And enumMember <> WC_ConfigSetting.SettingGroupEnum.Unknown Then
                                ' The recursive calls use the default options, so gateway use and
                                ' vertical filtering are not passed down. Each call fills its own
                                ' values, and the combined list is then passed through the value
                                ' loading below again.
                                ConfigSettingsList.AddRange(GetConfigSettings(CType(enumMember, WC_ConfigSetting.SettingGroupEnum), Me.SettingBatch, Me.SettingSubBatch))
                            End If
                        Next
                    Case WC_ConfigSetting.SettingGroupEnum.Conversion
                        ConfigSettingsList = GetConversionSettings()
                    Case WC_ConfigSetting.SettingGroupEnum.JobBank
                        ConfigSettingsList = GetJobBankSettings()
                    Case WC_ConfigSetting.SettingGroupEnum.ListingSearch
                        ConfigSettingsList = GetListingSearchSettings()
                    Case WC_ConfigSetting.SettingGroupEnum.ListingCategories
                        ConfigSettingsList = GetListingCategoriesSettings()
                    Case WC_ConfigSetting.SettingGroupEnum.ListingDetails
                        ConfigSettingsList = GetListingDetailsSettings()
                    Case WC_ConfigSetting.SettingGroupEnum.ListingResults
                        ConfigSettingsList = GetListingResultsSettings()
                    Case WC_ConfigSetting.SettingGroupEnum.Login
                        ConfigSettingsList = GetLoginSettings()
                    Case WC_ConfigSetting.SettingGroupEnum.MobileWebApp
                        ConfigSettingsList = GetMobileWebAppSettings()
                    Case WC_ConfigSetting.SettingGroupEnum.ReferralReporting
                        ConfigSettingsList = GetReferralReportingSettings()
                    Case WC_ConfigSetting.SettingGroupEnum.EventRegistration
                        ConfigSettingsList = GetEventRegistrationSettings()
                    Case WC_ConfigSetting.SettingGroupEnum.CapWiz
                        ConfigSettingsList = GetCapWizIntegrationSettings()
                    Case WC_ConfigSetting.SettingGroupEnum.WebsiteDefault
                        ConfigSettingsList = GetWebsiteDefaultSettings()
                    Case WC_ConfigSetting.SettingGroupEnum.WebsiteTheme
                        ConfigSettingsList = GetWebsiteThemeSettings()
                    Case WC_ConfigSetting.SettingGroupEnum.Membership
                        ConfigSettingsList = GetMembershipSettings()
                    Case WC_ConfigSetting.SettingGroupEnum.Benefit
                        ConfigSettingsList = GetBenefitSettings()
                    Case WC_ConfigSetting.SettingGroupEnum.iPad
                        ConfigSettingsList = GetiPadSettings()
                    Case WC_ConfigSetting.SettingGroupEnum.WebClient
                        ConfigSettingsList = GetWebClientSettings()
                    Case WC_ConfigSetting.SettingGroupEnum.Email
                        ConfigSettingsList = GetEmailSettings()
                    Case WC_ConfigSetting.SettingGroupEnum.MobileWebsite
                        ConfigSettingsList = GetMobileWebsiteSettings()
                    Case WC_ConfigSetting.SettingGroupEnum.Portal
                        ConfigSettingsList = GetPortalSettings()
                    Case WC_ConfigSetting.SettingGroupEnum.SmartClient
                        ConfigSettingsList = GetSmartClientSettings()
                    Case WC_ConfigSetting.SettingGroupEnum.PayPalExpress
                        ConfigSettingsList = GetPayPalExpressSettings()
                    Case WC_ConfigSetting.SettingGroupEnum.CVENT
                        ConfigSettingsList = GetCVENTSettings()
                    Case WC_ConfigSetting.SettingGroupEnum.EventsList
                        ConfigSettingsList = GetEventListSettings()
                    Case WC_ConfigSetting.SettingGroupEnum.ProfileUpdateForm
                        ConfigSettingsList = GetProfileUpdateFormSettings()
                    Case WC_ConfigSetting.SettingGroupEnum.Bigcommerce
                        ConfigSettingsList = GetBigcommerceSettings()
                    Case WC_ConfigSetting.SettingGroupEnum.AutomaticReceipt
                        ConfigSettingsList = GetAutomaticReceiptSettings()
                    Case WC_ConfigSetting.SettingGroupEnum.ProfilePortal
                        ConfigSettingsList = GetProfilePortalSettings()
                    Case WC_ConfigSetting.SettingGroupEnum.CivicData
                        ConfigSettingsList = GetCivicDataSettings()
                    Case WC_ConfigSetting.SettingGroupEnum.CopyMe
                        ConfigSettingsList = GetCopyMeSettings()
                    Case WC_ConfigSetting.SettingGroupEnum.BoardEffect
                        ConfigSettingsList = GetBoardEffectSettings()
                End Select

                ' Any group not matched above leaves an empty list, so the value loaders get
                ' nothing to fill.
                If UseCachedSettingsWhenAvailable Then
                    SetConfigSettingValuesFromCacheOrDatabase(ConfigSettingsList) 'Try to load up the cached version first
                Else
                    SetConfigSettingValuesFromDatabase(ConfigSettingsList)
                End If

            End If
        Else
            ' The remote call names this same type and method. The far side therefore runs
            ' GetConfigSettings with the Group, Batch, SubBatch and caching flag sent below, and
            ' its result comes back as XML.
            Dim gm As New WC_GatewayManager()

            gm.TypeName = "WC_ConfigSettingManager"
            gm.MethodName = "GetConfigSettings"

            gm.IsInternalGatewayCall = True
            gm.UpdateCacheAsync = True

            Dim params As List(Of WC_NameValue) = New List(Of WC_NameValue)

            Dim ConfigSettingGroup As New WC_NameValue()
            ConfigSettingGroup.Name = "Group"
            ConfigSettingGroup.Value = Group.ToString()
            params.Add(ConfigSettingGroup)

            Dim ConfigSettingBatch As New WC_NameValue()
            ConfigSettingBatch.Name = "Batch"
            ' Batch and SubBatch must not be Nothing on this path, because ToString is called on
            ' them. Batch is sent after any host-based resolution above.
            ConfigSettingBatch.Value = Batch.ToString()
            params.Add(ConfigSettingBatch)

            Dim ConfigSettingSubBatch As New WC_NameValue()
            ConfigSettingSubBatch.Name = "SubBatch"
            ConfigSettingSubBatch.Value = SubBatch.ToString()
            params.Add(ConfigSettingSubBatch)

            Dim ConfigSettingCacheSetting As New WC_NameValue()
            ConfigSettingCacheSetting.Name = "UseCachedSettingsWhenAvailable"
            ' The gateway flag and AssociationVerticalTypeId are not sent, so the vertical filter
            ' runs locally on the returned list.
            ConfigSettingCacheSetting.Value = UseCachedSettingsWhenAvailable.ToString()
            params.Add(ConfigSettingCacheSetting)

            gm.Params = params

            gm.OutputType = "XML"
            ConfigSettingsList = WC_DataStructureBase.FromXml(gm.InvokeRemoteGatewayFunction(False), GetType(List(Of WC_ConfigSetting)))
        End If

        ' The filter keeps settings whose vertical id is Nothing, 0 or equal to the requested id.
        ' For example, with 3, settings tagged 3, 0 or Nothing stay and a setting tagged 5 is
        ' dropped.
        If AssociationVerticalTypeId > 0 Then
            ConfigSettingsList = ConfigSettingsList.Where(Function(setting) (setting.SettingAssociationVerticalTypeId IsNot Nothing AndAlso (CType(setting.SettingAssociationVerticalTypeId, Integer) = AssociationVerticalTypeId OrElse CType(setting.SettingAssociationVerticalTypeId, Integer) = CType(0, Integer))) OrElse setting.SettingAssociationVerticalTypeId Is Nothing).ToList()
        End If

        Return ConfigSettingsList

    End Function


    ''' <summary>
    ''' The group name is parsed without regard to case, so "jobbank" matches JobBank. Enum.TryParse
    ''' also accepts numeric strings. Caching uses its default, and a name that does not parse
    ''' throws with the name in the message.
    ''' </summary>
    Public Function GetConfigSettingsByGroupName(GroupName As String, Batch As String, SubBatch As String) As List(Of WC_ConfigSetting)
        Dim CSG As WC_ConfigSetting.SettingGroupEnum
        If [Enum].TryParse(GroupName, True, CSG) Then
            Return GetConfigSettings(CSG, Batch, SubBatch)
        Else
            Throw New Exception("Error trying to parse the Config Setting Group Name " + GroupName)
        End If
    End Function

    ''' <summary>
    ''' Finds the setting batch for a host name from the entity domains table. It returns an empty
    ''' string when no row matches or when the first row's SettingBatch is DBNull or blank.
    ''' </summary>
    Public Function GetBatchSettingsByDomain(Domain As String) As String

        Dim UrlRewriteMan As New WC_URLRewriteManager()
        Dim dataTable As DataTable = UrlRewriteMan.GetEntityDomainsTable()

        ' Single quotes are doubled so that a quote in the host name cannot end the DataTable
        ' filter string early. Only the first returned row is used when several rows match.
        Dim rows() As DataRow = dataTable.Select("Domain = '" & Replace(Domain, "'", "''") & "'")

        Dim Batch As String = ""
        If rows.Length > 0 Then
            If Not IsDBNull(rows(0)("SettingBatch")) AndAlso Not String.IsNullOrWhiteSpace(rows(0)("SettingBatch")) Then
                Batch = CStr(rows(0)("SettingBatch"))
            End If
        End If

        Return Batch

    End Function


    ''' <summary>
    ''' Creates one empty string setting for each member of the setting-name enum mapped from
    ''' Me.SettingGroup. Each has an empty value, a root batch and sub-batch, and Required set to
    ''' False. Builders then adjust individual entries, and the caller fills in the stored values.
    ''' </summary>
    Private Function GetInitalConfigSettingsList() As List(Of WC_ConfigSetting)


        Dim ConfigSettingsList As New List(Of WC_ConfigSetting)

        Dim enumType As Type = GetSettingNameEnumTypeFromSettingGroupEnum(Me.SettingGroup)


        For Each settingName In [Enum].GetValues(enumType)
            Dim configSetting As New WC_ConfigSetting()
            configSetting.SettingGroup = Me.SettingGroup
            configSetting.SettingBatch = ""
            configSetting.SettingSubBatch = ""
            configSetting.SettingName = [Enum].GetName(enumType, settingName)
            configSetting.DataType = GetType(String)
            configSetting.SettingValue = ""
            configSetting.Required = False

            ConfigSettingsList.Add(configSetting)
        Next

        Return ConfigSettingsList
    End Function

    ''' <summary>
    ''' Reports whether any ConfigSettings row matches the group, batch and sub-batch exactly. The
    ''' values are passed as NVarChar parameters, not concatenated into the SQL text.
    ''' </summary>
    Public Function ConfigSettingExists(settingGroup As String, settingBatch As String, settingSubBatch As String) As Boolean

        Dim belbenixData As WC_Data = Me.InitializeDataAccessLayer()


        Dim sql As String

        sql = "Select Count(1) from ConfigSettings Where SettingGroup = @settingGroup "
        sql = sql & " and SettingBatch = @settingBatch "
        sql = sql & " and SettingSubBatch = @settingSubBatch "

        belbenixData.AddParameterToSQLCommand("@settingGroup", SqlDbType.NVarChar)
        belbenixData.AddParameterToSQLCommand("@settingBatch", SqlDbType.NVarChar)
        belbenixData.AddParameterToSQLCommand("@settingSubBatch", SqlDbType.NVarChar)

        belbenixData.SetSQLCommandParameterValue("@settingGroup", settingGroup)
        belbenixData.SetSQLCommandParameterValue("@settingBatch", settingBatch)
        belbenixData.SetSQLCommandParameterValue("@settingSubBatch", settingSubBatch)

        belbenixData.OpenDataReader(sql, CommandType.Text, Nothing)

        Dim rowCount As Integer
        ' The count query returns a single row. rowCount stays 0 if nothing is read, which gives
        ' False.
        While belbenixData.DataReader.Read
            rowCount = belbenixData.DataReader.GetInt32(0)
        End While

        belbenixData.DataReader.Close()
        belbenixData.CloseDataReader()

        Return rowCount > 0
    End Function


    ''' <summary>
    ''' Builds the Conversion group from the templates and marks only InjectBelbenixUrl as Internal.
    ''' Entries are matched by comparing the enum member's name with each setting's name object as
    ''' text.
    ''' </summary>
    Private Function GetConversionSettings() As List(Of WC_ConfigSetting)
        Dim ConfigSettingsList As List(Of WC_ConfigSetting) = GetInitalConfigSettingsList

        For Each configSetting In ConfigSettingsList
            Dim configSettingMemberName As String = configSetting.SettingNameEnumObject.ToString()
            Select Case configSettingMemberName
                Case WC_ConfigSetting.ConversionSettings.InjectBelbenixUrl.ToString()
                    configSetting.Internal = True
            End Select

        Next

        Return ConfigSettingsList
    End Function

    ''' <summary>
    ''' Builds the JobBank group and adjusts three entries. The defaults set here, such as the
    ''' organization email, are placed before the caller runs the value loaders.
    ''' </summary>
    Private Function GetJobBankSettings() As List(Of WC_ConfigSetting)
        Dim ConfigSettingsList As List(Of WC_ConfigSetting) = GetInitalConfigSettingsList()

        For Each configSetting In ConfigSettingsList
            Dim configSettingMemberName As String = configSetting.SettingNameEnumObject.ToString()
            Select Case configSettingMemberName
                Case WC_ConfigSetting.JobBankSettings.EmailAddressForJobBankStudents.ToString()

                    ' Association info is fetched only when the email setting is met, and its
                    ' Email becomes the default value.
                    Dim AMngr As New WC_AssociationInfoManager()
                    Dim AssociationInfo = New WC_AssociationInfo()
                    AssociationInfo = AMngr.GetAssociationInfo()

                    configSetting.SettingSubGroup = "Organization Info"
                    configSetting.MaxLength = 4000
                    configSetting.SettingValue = AssociationInfo.Email
                    configSetting.Description = "Email address which receives Job Bank Communications?"
                Case WC_ConfigSetting.JobBankSettings.PageTemplateBaseMasterPage.ToString
                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    configSetting.Description = "Please select the default Page Template."
                    configSetting.SettingDisplayName = "Page Template and Layout"
                    configSetting.SettingSubGroup = "Page Template"
                    ' The picklist offers every master page name known to WC_ConfigSetting, passed
                    ' with the custom master page folder path.
                    configSetting.ValuesPicklist = GetMasterPageNameValueList(WC_ConfigSetting.GetPickList_AllMasterPageNames(), "~/external/wcpages/v12/master/custom")
                Case WC_ConfigSetting.JobBankSettings.PageTemplateCustomThemeUrl.ToString
                    configSetting.DataType = GetType(String)
                    configSetting.SettingValue = ""
                    configSetting.Description = "Point to a Belbenix Theme.  This Belbenix Theme will be pulled in and saved over the top of the Page Template file, above."
                    configSetting.SettingDisplayName = "Custom Theme URL"
                    configSetting.SettingSubGroup = "Page Template"
                    configSetting.Internal = True
            End Select

        Next

        Return ConfigSettingsList
    End Function

End Class
