Imports Belbenix.Integration.Bigcommerce
Imports Belbenix.Integration.Bigcommerce.Dto
Imports WelviNo

''' <summary>
''' Pushes the association's profiles to its Bigcommerce store as customers, members into the
''' member customer group and the others into the non-member group, using the Bigcommerce
''' settings. The link of each profile to its store customer is kept as an external system map.
''' </summary>
Public Class WC_BigcommerceManager
    Inherits WC_DataManagerBase

    Private ReadOnly mobj_LogError As Action(Of String)
    Private ReadOnly mlst_Settings As List(Of WC_ConfigSetting)

    ''' <summary>
    ''' LogError receives each profile's failure; the push goes on with the next profile.
    ''' </summary>
    Public Sub New(ByVal LogError As Action(Of String))
        mobj_LogError = If(LogError, Sub(s)
                                     End Sub)
        Dim objSettingManager As New WC_ConfigSettingManager() With {.LoadPickLists = False}
        mlst_Settings = objSettingManager.GetConfigSettings(WC_ConfigSetting.SettingGroupEnum.BigCommerceSettings, "", "", False, False, 0)
    End Sub

    Private Function GetSettingValue(ByVal Setting As WC_ConfigSetting.BigcommerceSettings) As String
        Dim objSetting As WC_ConfigSetting = mlst_Settings.FirstOrDefault(Function(c) c.SettingName = Setting.ToString)
        If objSetting Is Nothing OrElse objSetting.SettingValue Is Nothing Then Return ""
        Return objSetting.SettingValue.ToString.Trim
    End Function

    Private Function GetSettingInteger(ByVal Setting As WC_ConfigSetting.BigcommerceSettings) As Integer
        Dim intValue As Integer
        Integer.TryParse(GetSettingValue(Setting), intValue)
        Return intValue
    End Function

    ''' <summary>
    ''' Whether errors of a push are e-mailed (BCNotificationEnabled).
    ''' </summary>
    Public ReadOnly Property SendNotifications As Boolean
        Get
            Dim strValue As String = GetSettingValue(WC_ConfigSetting.BigcommerceSettings.BCNotificationEnabled).ToLower
            Return strValue = "true" OrElse strValue = "1"
        End Get
    End Property

    Public ReadOnly Property NotificationEmailAddress As String
        Get
            Return GetSettingValue(WC_ConfigSetting.BigcommerceSettings.BCNotificationEmailAddress)
        End Get
    End Property

    ''' <summary>
    ''' The customer holds a Bigcommerce licence (checked against its licences, as everywhere).
    ''' </summary>
    Public ReadOnly Property HasBigcommerceLicense As Boolean
        Get
            Return New WC_ProductLicenseManager().HasBigCommerce()
        End Get
    End Property

    ''' <summary>
    ''' Creates or updates one store customer for every active profile with an e-mail address. A
    ''' profile already linked updates its customer; otherwise a customer with the same e-mail is
    ''' linked, or a new one created. Nothing is sent without the store hash and API token.
    ''' </summary>
    Public Sub PushProfilesToBigcommerce()
        Dim strStoreHash As String = GetSettingValue(WC_ConfigSetting.BigcommerceSettings.BigcommerceStoreHash)
        Dim strToken As String = GetSettingValue(WC_ConfigSetting.BigcommerceSettings.BigcommerceAPIToken)
        If strStoreHash = "" OrElse strToken = "" Then
            mobj_LogError("The Bigcommerce store hash and API token settings must be set before profiles can be pushed.")
            Exit Sub
        End If
        Dim objApi As New BigcommerceApiClient(System.Configuration.ConfigurationManager.AppSettings("BigcommerceClientId"), strToken, strStoreHash)
        Dim intMemberGroup As Integer = GetSettingInteger(WC_ConfigSetting.BigcommerceSettings.BCMemberDefaultGroup)
        Dim intNonMemberGroup As Integer = GetSettingInteger(WC_ConfigSetting.BigcommerceSettings.BCNonMemberDefaultGroup)
        Dim objMapManager As New WC_ExternalSystemMapManager With {.ConnectionString = Me.ConnectionString}

        Dim dtProfiles As DataTable = WC_ManagerDataAccess.GetDataTable(Me, "SELECT ProfileID, ISNULL(FirstName, '') AS FirstName, ISNULL(LastName, '') AS LastName, ISNULL(OrgName, '') AS OrgName, Email, ISNULL(WorkPhone, '') AS WorkPhone, ISNULL(Member, 0) AS Member FROM Profile WHERE ISNULL(Inactive, 0) = 0 AND ISNULL(Email, '') <> '' ORDER BY ProfileID", Nothing)
        For Each row As DataRow In dtProfiles.Rows
            Dim intProfileID As Integer = CInt(row("ProfileID"))
            Dim strEmail As String = row("Email").ToString.Trim
            Try
                If Not WC_EmailUtilities.IsValidEmail(strEmail) Then Continue For
                Dim objCustomer As New CustomerDto With {
                    .first_name = row("FirstName").ToString,
                    .last_name = row("LastName").ToString,
                    .company = row("OrgName").ToString,
                    .email = strEmail,
                    .phone = row("WorkPhone").ToString,
                    .customer_group_id = If(CBool(row("Member")), intMemberGroup, intNonMemberGroup)}

                Dim objMap As WC_ExternalSystemMap = objMapManager.GetWCSystemMapFromWCID(intProfileID, WC_ExternalSystemMap.WCIDTypeEnum.Profile, WC_ExternalSystemMap.ExternalIDTypeEnum.BigcommerceCustomer)
                Dim intCustomerID As Integer = 0
                If objMap IsNot Nothing Then Integer.TryParse(objMap.ExternalID, intCustomerID)
                If intCustomerID = 0 Then
                    Dim objFound As SearchResultsDto(Of IEnumerable(Of CustomerDto)) = objApi.SearchCustomers(New CustomerSearchDto With {.email = strEmail, .limit = 1})
                    If objFound IsNot Nothing AndAlso objFound.Result IsNot Nothing AndAlso objFound.Result.Any Then intCustomerID = objFound.Result.First.id
                End If

                If intCustomerID > 0 Then
                    objCustomer.id = intCustomerID
                    objApi.UpdateCustomer(objCustomer)
                Else
                    intCustomerID = objApi.CreateCustomer(objCustomer)
                End If

                If objMap Is Nothing Then
                    objMapManager.Insert(New WC_ExternalSystemMap With {.WCID = intProfileID, .ExternalID = intCustomerID.ToString, .WCIDType = WC_ExternalSystemMap.WCIDTypeEnum.Profile, .ExternalIDType = WC_ExternalSystemMap.ExternalIDTypeEnum.BigcommerceCustomer, .ChangedBy = "Bigcommerce Profile Push"})
                ElseIf objMap.ExternalID <> intCustomerID.ToString Then
                    objMap.ExternalID = intCustomerID.ToString
                    objMapManager.Update(objMap)
                End If
            Catch ex As Exception
                mobj_LogError("Profile " & intProfileID.ToString & " (" & strEmail & ") could not be pushed to Bigcommerce: " & ex.Message)
            End Try
        Next
    End Sub

End Class
