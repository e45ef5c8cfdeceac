' Adds a database check for whether a setting group, batch and sub-batch combination is already
' stored, plus shared builders of name/value pick lists for dropdowns. Each pick list starts with
' a "-- Select One --" entry valued 0, then adds items fetched from other managers, sorted by
' name. The BigCommerce customer group list reads the stored store hash and API token first, and
' calls the remote API only when both are non-blank. A comparer orders settings by their position
' in a given list of names.
Imports WelviNo
Imports Newtonsoft.Json

Partial Public Class WC_ConfigSettingManager
    Inherits WC_DataManagerBase


    'This function checks if there is a setting in the DB with the Group and batch info for a given WC_ConfigSetting object
    '-->The string of "False" is returned if a setting does not exists in teh DB
    '-->The string of "True" is returned if a setting exists in the DB
    Private Function SettingBatchExists() As String
        ' Every reader opened below is closed before returning, so the connection is not left
        ' busy.
        Dim db As WC_Data = InitializeDataAccessLayer()
        Dim retList As New List(Of WC_ConfigSetting)
        Dim sqlString As String

        ' The group enum is turned into its stored name before quoting, so the query matches on
        ' text, not on the enum number.
        sqlString = "Select COUNT(1) AS ConfigCount from ConfigSettings" &
                    " Where SettingGroup = " & WC_Data.GetStringSQLValue(GetSettingGroupNameAsString(Me.SettingGroup))

        ' Batch and sub-batch are trimmed, so surrounding spaces on this instance's values do not
        ' affect the match; a Nothing value would throw at Trim.
        sqlString &= " and SettingBatch = " & WC_Data.GetStringSQLValue(Me.SettingBatch.Trim)
        sqlString &= " and SettingSubBatch = " & WC_Data.GetStringSQLValue(Me.SettingSubBatch.Trim)


        Dim itemCount As Integer = 0

        ' COUNT(1) returns exactly one row, so the loop runs once and keeps that count.
        db.OpenDataReader(sqlString, CommandType.Text, Nothing)
        Do While db.DataReader.Read()
            itemCount = WC_ConfigSettingManager.GetConfigSettingGroupFromString(CInt(WC_Data.GetDataReaderItemValue("ConfigCount", db.DataReader)))
        Loop
        db.DataReader.Close()
        db.CloseDataReader()


        ' The Boolean is converted to the function's String type, so a count of 3 gives "True" and
        ' a count of 0 gives "False".
        Return (itemCount > 0)
    End Function

    Public Shared Function GetPickList_RevenueItems() As List(Of WC_NameValue)
        Dim nvList As New List(Of WC_NameValue)
        nvList.Add(New WC_NameValue With {.Name = "-- Select One --", .Value = 0})

        Dim ciMgr As New WC_RevenueItemManager
        Dim allCoreItems = ciMgr.GetActiveRevenueItems(False)
        ' Only items with TaxType False are kept here, sorted by ItemName; the tax list below
        ' keeps the other half.
        Dim nonTaxItems = (From ri In allCoreItems Where ri.TaxType = False Order By ri.ItemName Ascending Select ri).ToList()

        ' ItemNum becomes the value, so the placeholder's 0 stays distinct as long as no item
        ' number is 0.
        nvList.AddRange(From at In nonTaxItems Select New WC_NameValue With {.Name = at.ItemName, .Value = at.ItemNum})
        Return nvList

    End Function

    Public Shared Function GetPickList_TaxRevenueItems() As List(Of WC_NameValue)
        Dim nvList As New List(Of WC_NameValue)
        nvList.Add(New WC_NameValue With {.Name = "-- Select One --", .Value = 0})

        Dim ciMgr As New WC_RevenueItemManager
        Dim allCoreItems = ciMgr.GetActiveRevenueItems(False)
        ' Only items with TaxType True are kept, so together with the non-tax list every item
        ' returned by GetActiveRevenueItems appears in exactly one.
        Dim taxItems = (From ri In allCoreItems Where ri.TaxType = True Order By ri.ItemName Ascending Select ri).ToList()

        nvList.AddRange(From at In taxItems Select New WC_NameValue With {.Name = at.ItemName, .Value = at.ItemNum})
        Return nvList

    End Function

    Public Shared Function GetPickList_PaymentTypes() As List(Of WC_NameValue)
        Dim nvList As New List(Of WC_NameValue)
        nvList.Add(New WC_NameValue With {.Name = "-- Select One --", .Value = 0})

        Dim ptMgr As New WC_PaymentTypesManager
        Dim allPaymentTypes = ptMgr.GetPaymentTypesList()
        ' All payment types are returned, ordered by name, with PaymentTypeID as the value.
        Dim activePaymentTypes = (From pt In allPaymentTypes Order By pt.PaymentType Ascending Select pt).ToList()

        nvList.AddRange(From pt In activePaymentTypes Select New WC_NameValue With {.Name = pt.PaymentType, .Value = pt.PaymentTypeID})
        Return nvList

    End Function

    Public Shared Function GetPickList_AdjustmentTypes() As List(Of WC_NameValue)
        Dim nvList As New List(Of WC_NameValue)
        nvList.Add(New WC_NameValue With {.Name = "-- Select One --", .Value = 0})

        Dim atMgr As New WC_AdjustmentTypeManager
        Dim allAdjustmentTypes = atMgr.GetAdjustmentTypes()
        ' All adjustment types are returned, ordered by name, with AdjustmentTypeID as the value.
        Dim activeAdjustmenttypes = (From at In allAdjustmentTypes Order By at.AdjustmentType Ascending Select at).ToList()

        nvList.AddRange(From at In activeAdjustmenttypes Select New WC_NameValue With {.Name = at.AdjustmentType, .Value = at.AdjustmentTypeID})
        Return nvList

    End Function
    Public Shared Function GetPickList_BigcommerceCustomerGroups() As List(Of WC_NameValue)
        Dim nvList As New List(Of WC_NameValue)

        ' LoadPickLists is set to False on this helper manager, so that work is skipped.
        Dim configSettingMngr As New WC_ConfigSettingManager() With {.LoadPickLists = False}
        Dim storeLoginSetting As String = WC_ConfigSetting.BigcommerceSettings.BigcommerceStoreHash.ToString()
        Dim authTokenSetting As String = WC_ConfigSetting.BigcommerceSettings.BigcommerceAPIToken.ToString()
        ' All BigCommerce settings are loaded once, and the two credentials are then found by
        ' matching the enum names as text.
        Dim allBCSettings As List(Of WC_ConfigSetting) = configSettingMngr.GetConfigSettings(WC_ConfigSetting.SettingGroupEnum.BigCommerceSettings, "", "", False, False, 0)
        Dim storeLoginConfigSetting As WC_ConfigSetting = allBCSettings.FirstOrDefault(Function(c) c.SettingName = storeLoginSetting)
        Dim authTokenConfigSetting As WC_ConfigSetting = allBCSettings.FirstOrDefault(Function(c) c.SettingName = authTokenSetting)

        nvList.Add(New WC_NameValue With {.Name = "-- Select One --", .Value = 0})

        ' If either credential is missing or blank, only the placeholder entry is returned and no
        ' API call is made.
        If (storeLoginConfigSetting Is Nothing OrElse String.IsNullOrWhiteSpace(storeLoginConfigSetting.SettingValue) OrElse
            authTokenConfigSetting Is Nothing OrElse String.IsNullOrWhiteSpace(authTokenConfigSetting.SettingValue)) Then
            Return nvList
        End If

        ' The client id comes from the application's appSettings, while the token and store hash
        ' come from the database settings.
        Dim bcApi As New Belbenix.Integration.Bigcommerce.BigcommerceApiClient(System.Configuration.ConfigurationManager.AppSettings("BigcommerceClientId"), authTokenConfigSetting.SettingValue, storeLoginConfigSetting.SettingValue)
        ' One call requests at most 250 groups, so groups beyond that limit do not appear in the
        ' list.
        Dim groupSearchDto As New Belbenix.Integration.Bigcommerce.Dto.CustomerGroupSearchDto With {.limit = 250}
        Dim searchResults As Belbenix.Integration.Bigcommerce.Dto.SearchResultsDto(Of IEnumerable(Of Belbenix.Integration.Bigcommerce.Dto.CustomerGroupDto)) = bcApi.SearchCustomerGroups(groupSearchDto)

        ' An empty or missing result leaves just the placeholder.
        If (searchResults Is Nothing OrElse searchResults.Result Is Nothing OrElse Not searchResults.Result.Any()) Then Return nvList

        nvList.AddRange(From bcg In searchResults.Result Select New WC_NameValue With {.Name = bcg.name, .Value = bcg.id})
        Return nvList
    End Function
End Class

Public Class WC_ConfigSettingSortComparer
    Implements IComparer(Of WC_ConfigSetting)

    Private _orderedSettingNames As List(Of String)

    Public Sub New(orderedSettingNames As List(Of String))
        _orderedSettingNames = orderedSettingNames
    End Sub

    Public Function Compare(x As WC_ConfigSetting, y As WC_ConfigSetting) As Integer Implements IComparer(Of WC_ConfigSetting).Compare
        ' Missing names or settings compare as equal, so their relative order is left to the sort.
        If (_orderedSettingNames Is Nothing OrElse x Is Nothing OrElse y Is Nothing) Then Return 0
        ' IndexOf returns -1 for a name not in the list, so unlisted settings sort first; with
        ' list {"A","B"}, an unlisted x gets -1 and y "A" gets 0, so x comes before y.
        Dim xIndex As Integer = _orderedSettingNames.IndexOf(x.SettingNameEnumObject.ToString())
        Dim yIndex As Integer = _orderedSettingNames.IndexOf(y.SettingNameEnumObject.ToString())

        If (xIndex < yIndex) Then
            Return -1
        ElseIf (xIndex > yIndex) Then
            Return 1
        Else
            Return 0
        End If
    End Function
End Class
