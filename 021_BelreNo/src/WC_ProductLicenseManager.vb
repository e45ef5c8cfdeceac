' Answers licensing questions for the application: whether a product or feature is enabled, and
' how many users, directories, entities or accounting packages are allowed. Every check goes
' through GetProductLicensesFromCache. It returns the in-memory list if one is set; otherwise it
' reads an XML file in the temp folder if that file is fresh enough; otherwise it calls
' GetProductLicenses and writes the file. Product checks rely on HasProductLicense, which uses the
' first list entry with a matching name. Many feature gates are defined by the absence of a plan
' such as SyvaTixUnified, SyvaTixAccelerate or SyvaTixCore, and à la carte products only count
' alongside Accelerate. Revenue-item lookups use a separate map fetched from the customer manager
' on each call, and GetLicenseMethods uses reflection to evaluate every parameterless public Has
' method at once.
Imports WelviNo

Partial Public Class WC_ProductLicenseManager
    ''' <summary>
    ''' Pairs product names with item numbers as a plain list rather than a keyed map, so one name
    ''' can appear several times (iPadApp is added three times in the constructor).
    ''' </summary>
    Private mlst_ProductNamesAndItemNums As New List(Of WC_NameValue)
    Private mint_SyvaTixCoreLicenseQuantityBillingItemNum As Integer = 259

    ''' <summary>
    ''' Nothing means no licenses are loaded yet, and the next GetProductLicensesFromCache call will
    ''' fill this from the file or the source. The constructor, GetProductLicensesFromCache and the
    ''' CachedProductLicenses property all read and replace this same list.
    ''' </summary>
    Private mlst_CachedProductLicenses As List(Of WC_ProductLicense) = Nothing
    ''' <summary>
    ''' While True, a loaded list is reused for the life of this instance; while False, each lookup
    ''' refetches.
    ''' </summary>
    Private mbol_UseCachedProductLicenses As Boolean = True

    Private mlst_GatewayAPIRelatedProducts As New List(Of WC_ProductLicense.WC_ProductName)
    Private mlst_GatewayAPIRelatedProductsRevenueItems As New List(Of Integer)

    <Obsolete("No longer used, now it's gotten from app manager's database")>
    Private ReadOnly Property ProductNamesAndItemNums As List(Of WC_NameValue)
        Get
            Return mlst_ProductNamesAndItemNums
        End Get
    End Property

    ''' <summary>
    ''' Set to False to make every license check refetch from GetProductLicenses and bypass both the
    ''' in-memory list and the XML file.
    ''' </summary>
    Public Property UseCachedProductLicenses As Boolean
        Get
            Return mbol_UseCachedProductLicenses
        End Get
        Set(value As Boolean)
            mbol_UseCachedProductLicenses = value
        End Set
    End Property

    ''' <summary>
    ''' Assigning a list here injects it as the answer for every later check while caching is on.
    ''' Assigning Nothing forces the next check to reload.
    ''' </summary>
    Public Property CachedProductLicenses As List(Of WC_ProductLicense)
        Get
            Return mlst_CachedProductLicenses
        End Get
        Set(value As List(Of WC_ProductLicense))
            mlst_CachedProductLicenses = value
        End Set
    End Property
    <Obsolete("No longer used, now it's gotten from app manager's database")>
    Public Property GatewayAPIRelatedProducts As List(Of WC_ProductLicense.WC_ProductName)
        Get
            Return mlst_GatewayAPIRelatedProducts
        End Get
        Set(value As List(Of WC_ProductLicense.WC_ProductName))
            mlst_GatewayAPIRelatedProducts = value
        End Set
    End Property
    <Obsolete("No longer used, now it's gotten from app manager's database")>
    Public Property GatewayAPIRelatedProductsRevenueItems As List(Of Integer)
        Get
            Return mlst_GatewayAPIRelatedProductsRevenueItems
        End Get
        Set(value As List(Of Integer))
            mlst_GatewayAPIRelatedProductsRevenueItems = value
        End Set
    End Property
    Public Sub New()
        ' Each entry pairs a product name with an item number. Several names are added more than
        ' once (iPadApp, GatewayAPI, JobScheduler, CQRollCall), so a lookup by name can yield
        ' multiple numbers.
        ProductNamesAndItemNums.Add(New WC_NameValue(WC_ProductLicense.WC_ProductName.BelbenixLocal, 256))
        ProductNamesAndItemNums.Add(New WC_NameValue(WC_ProductLicense.WC_ProductName.WebserviceAPI, 250))

        ProductNamesAndItemNums.Add(New WC_NameValue(WC_ProductLicense.WC_ProductName.BelbenixMobileApp, 235))

        ProductNamesAndItemNums.Add(New WC_NameValue(WC_ProductLicense.WC_ProductName.SyvaTixCore, 258))

        ProductNamesAndItemNums.Add(New WC_NameValue(WC_ProductLicense.WC_ProductName.BelbenixLocalRadiusSearch, 260))
        ProductNamesAndItemNums.Add(New WC_NameValue(WC_ProductLicense.WC_ProductName.AllPlusAccount, 284))

        ProductNamesAndItemNums.Add(New WC_NameValue(WC_ProductLicense.WC_ProductName.iPadApp, 253))
        ProductNamesAndItemNums.Add(New WC_NameValue(WC_ProductLicense.WC_ProductName.iPadApp, 254))
        ProductNamesAndItemNums.Add(New WC_NameValue(WC_ProductLicense.WC_ProductName.iPadApp, 252))
        ProductNamesAndItemNums.Add(New WC_NameValue(WC_ProductLicense.WC_ProductName.ApiAccessPremium, 190))

        ProductNamesAndItemNums.Add(New WC_NameValue(WC_ProductLicense.WC_ProductName.GatewayAPI, 261))
        ProductNamesAndItemNums.Add(New WC_NameValue(WC_ProductLicense.WC_ProductName.GatewayAPI, 262))

        ProductNamesAndItemNums.Add(New WC_NameValue(WC_ProductLicense.WC_ProductName.CQRollCall, 273))
        ProductNamesAndItemNums.Add(New WC_NameValue(WC_ProductLicense.WC_ProductName.JobScheduler, 286))

        ProductNamesAndItemNums.Add(New WC_NameValue(WC_ProductLicense.WC_ProductName.JobScheduler, 287))
        ' Replaces the field's initial empty list with a list holding only iPadApp.
        GatewayAPIRelatedProducts = New List(Of WC_ProductLicense.WC_ProductName)(New WC_ProductLicense.WC_ProductName() {WC_ProductLicense.WC_ProductName.iPadApp})

        ProductNamesAndItemNums.Add(New WC_NameValue(WC_ProductLicense.WC_ProductName.BigCommerce, 314))
        ProductNamesAndItemNums.Add(New WC_NameValue(WC_ProductLicense.WC_ProductName.InvoiceImportTool, 323))
        ProductNamesAndItemNums.Add(New WC_NameValue(WC_ProductLicense.WC_ProductName.CQRollCall, 363))

        For Each intRevenueItemNum In GatewayAPIRelatedProductsRevenueItems
            ProductNamesAndItemNums.Add(New WC_NameValue(WC_ProductLicense.WC_ProductName.GatewayAPI, intRevenueItemNum))
        Next
        ' Seeds the cache only with a non-empty application list. An empty or missing list leaves
        ' the field Nothing, so the first check falls back to the XML file or a fresh fetch.
        If WC_ApplicationManager.ApplicationInstance.ProductLicenses IsNot Nothing AndAlso WC_ApplicationManager.ApplicationInstance.ProductLicenses.Count > 0 Then
            mlst_CachedProductLicenses = WC_ApplicationManager.ApplicationInstance.ProductLicenses
        End If
    End Sub
    ''' <summary>
    ''' Returns False when the product has no entry. When the product appears more than once, only
    ''' the first entry's validity counts, even if a later duplicate is valid.
    ''' </summary>
    Public Function HasProductLicense(ProductName As WC_ProductLicense.WC_ProductName) As Boolean
        Dim bolValue As Boolean = False

        Dim lst_ProductLicenses As List(Of WC_ProductLicense) = GetProductLicensesFromCache()
        ' AllPlusAccount is granted by a valid BelbenixLocalPlus license even without its own
        ' entry. The recursive call ends because BelbenixLocalPlus never takes this branch.
        If ProductName = WC_ProductLicense.WC_ProductName.AllPlusAccount AndAlso HasProductLicense(WC_ProductLicense.WC_ProductName.BelbenixLocalPlus) Then
            Return True
        Else


            ' Exit For stops at the first name match, so a leading invalid entry hides any valid
            ' duplicate after it.
            For Each objProductLicense As WC_ProductLicense In lst_ProductLicenses
                If objProductLicense.ProductName = ProductName Then
                    bolValue = objProductLicense.HasValidLicense
                    Exit For
                End If
            Next

            Return bolValue
        End If
    End Function
    Public Function HasVoterVoice() As Boolean
        Dim lst_ProductLicenses As List(Of WC_ProductLicense) = GetProductLicensesFromCache()
        ' Unlike HasProductLicense, Any accepts any valid VoterVoice entry. With entries
        ' [VoterVoice invalid, VoterVoice valid], this returns True while
        ' HasProductLicense(VoterVoice) would return False.
        Return lst_ProductLicenses.Any(Function(x As WC_ProductLicense) x.ProductName = WC_ProductLicense.WC_ProductName.VoterVoice AndAlso x.HasValidLicense)
    End Function
    Public Function HasAllReports() As Boolean
        Return HasProductLicense(WC_ProductLicense.WC_ProductName.AdvancedLocal)
    End Function
    Public Function HasSyvaTixCore() As Boolean
        Return HasProductLicense(WC_ProductLicense.WC_ProductName.SyvaTixCore)
    End Function
    Public Function HasBelbenixLocalRadiusSearch() As Boolean
        Return HasProductLicense(WC_ProductLicense.WC_ProductName.BelbenixLocalRadiusSearch)
    End Function
    Public Function HasiPadApp() As Boolean
        Return HasProductLicense(WC_ProductLicense.WC_ProductName.iPadApp)
    End Function
    Public Function HasBelbenixLocal() As Boolean
        ' BelbenixLocal is also granted through the à la carte product, which itself needs
        ' Accelerate.
        Return HasProductLicense(WC_ProductLicense.WC_ProductName.BelbenixLocal) OrElse HasALaCarteBelbenixLocal()
    End Function
    Public Function HasMobileWebApp() As Boolean
        Return HasProductLicense(WC_ProductLicense.WC_ProductName.BelbenixMobileApp)
    End Function
    Public Function HasJobScheduler() As Boolean
        Return HasProductLicense(WC_ProductLicense.WC_ProductName.JobScheduler)
    End Function
    Public Function HasGateway() As Boolean
        Return HasProductLicense(WC_ProductLicense.WC_ProductName.GatewayAPI)
    End Function
    Public Function HasMembershipLevelManagement() As Boolean
        ' Unconditional: no license is consulted.
        Return True
    End Function
    Public Function HasBenefitManagement() As Boolean
        Return HasProductLicense(WC_ProductLicense.WC_ProductName.BenefitManagment)
    End Function
    Public Function HasEntityManagement() As Boolean
        Return HasProductLicense(WC_ProductLicense.WC_ProductName.EntityManagement)
    End Function
    Public Function HasBigCommerce() As Boolean
        ' Either the standalone BigCommerce license or the à la carte version, which also needs
        ' Accelerate, enables this.
        Return HasProductLicense(WC_ProductLicense.WC_ProductName.BigCommerce) OrElse HasALaCarteBigCoommerce()
    End Function
    Public Function HasCQRollCall() As Boolean
        Return HasProductLicense(WC_ProductLicense.WC_ProductName.CQRollCall)
    End Function
    Public Function HasInvoiceImportTool() As Boolean
        Return HasProductLicense(WC_ProductLicense.WC_ProductName.InvoiceImportTool)
    End Function
    Public Function HasSQLWriterTool() As Boolean
        Return HasProductLicense(WC_ProductLicense.WC_ProductName.SQLWriterTool)
    End Function
    Public Function HasSyvaTixPremium() As Boolean
        ' Because of the special case in HasProductLicense, this is also True for a valid
        ' BelbenixLocalPlus license.
        Return HasProductLicense(WC_ProductLicense.WC_ProductName.AllPlusAccount)
    End Function
    Public Function HasSyvaTixUnified() As Boolean
        Return HasProductLicense(WC_ProductLicense.WC_ProductName.SyvaTixUnified)
    End Function
    ''' <summary>
    ''' Declared without a return type, so the Boolean from HasProductLicense is returned as Object.
    ''' </summary>
    Public Function HasSyvaTixEnterprise()
        Return HasProductLicense(WC_ProductLicense.WC_ProductName.BelbenixLocalPlus)
    End Function
    Public Function HasSyvaTixAccelerate() As Boolean
        Return HasProductLicense(WC_ProductLicense.WC_ProductName.SyvaTixAccelerate)
    End Function
    'These will false as long as they have SyvaTix Accelerate but don't have the A La Carte products they purchased
    Public Function HasALaCarteApiAccess() As Boolean
        ' Accelerate is checked first; when it is absent, AndAlso skips the lookup of the à la
        ' carte entry. The same pattern holds for every HasALaCarte function below.
        Return HasSyvaTixAccelerate() AndAlso HasProductLicense(WC_ProductLicense.WC_ProductName.ALaCarteApiAccess)
    End Function
    Public Function HasALaCarteBigCoommerce() As Boolean
        Return HasSyvaTixAccelerate() AndAlso HasProductLicense(WC_ProductLicense.WC_ProductName.ALaCarteBigCommerce)
    End Function
    Public Function HasALaCartMemberBenefitAutomation() As Boolean
        Return HasSyvaTixAccelerate() AndAlso HasProductLicense(WC_ProductLicense.WC_ProductName.ALaCarteMemberBenefitAutomation)
    End Function
    Public Function HasALaCarteProjectModule() As Boolean
        Return HasSyvaTixAccelerate() AndAlso HasProductLicense(WC_ProductLicense.WC_ProductName.ALaCarteProjectModule)
    End Function
    Public Function HasALaCarteSalesOpportunities() As Boolean
        Return HasSyvaTixAccelerate() AndAlso HasProductLicense(WC_ProductLicense.WC_ProductName.ALaCarteSalesOpportunities)
    End Function
    Public Function HasALaCarteBelbenixLocal() As Boolean
        Return HasSyvaTixAccelerate() AndAlso HasProductLicense(WC_ProductLicense.WC_ProductName.ALaCarteBelbenixLocal)
    End Function
    Public Function HasAuditTrailSettings() As Boolean
        ' Gates of the form Not HasSyvaTixUnified() mean the feature is available on every plan
        ' except Unified, including when no licenses are recorded at all.
        Return Not HasSyvaTixUnified()
    End Function
    Public Function HasCertifications() As Boolean
        Return HasProductLicense(WC_ProductLicense.WC_ProductName.CertificationManagment)
    End Function

    Public Function HasAdvancedAdminCodesOrProject() As Boolean
        ' Or evaluates both sides, so both license checks always run.
        Return HasAdvancedAdminCodes() Or HasProjects()
    End Function

    Public Function HasTasks() As Boolean
        ' Tasks are withheld from both Core and Unified plans.
        Return Not HasSyvaTixCore() AndAlso Not HasSyvaTixUnified()
    End Function

    Public Function HasSummaryStatistics() As Boolean
        Return Not HasSyvaTixUnified() AndAlso Not HasSyvaTixAccelerate()
    End Function

    Public Function HasSqlWriter() As Boolean
        Return HasSQLWriterTool()
    End Function

    Public Function HasDataDictionary() As Boolean
        Return HasSQLWriterTool()
    End Function

    Public Function HasECommerce() As Boolean
        Return HasProductLicense(WC_ProductLicense.WC_ProductName.ECommerce)
    End Function
    Public Function HasQueryTool() As Boolean
        Return Not HasSyvaTixUnified()
    End Function
    Public Function HasCustomReports() As Boolean
        Return Not HasSyvaTixUnified()
    End Function
    Public Function HasBusinessConnectRequests() As Boolean
        Return Not HasSyvaTixUnified()
    End Function
    Public Function HasSurveys() As Boolean
        Return Not HasSyvaTixUnified()
    End Function
    Public Function HasAdvancedAdminCodes() As Boolean
        Return Not HasSyvaTixUnified()
    End Function
    Public Function HasSuperAdminCodes() As Boolean
        Return Not HasSyvaTixUnified() AndAlso Not HasSyvaTixAccelerate()
    End Function
    Public Function HasSocialMediaIntegration() As Boolean
        Return Not HasSyvaTixUnified()
    End Function
    Public Function HasProjects() As Boolean
        ' AndAlso binds tighter than OrElse, so this reads (no Core, no Unified and no Accelerate)
        ' OrElse à la carte projects. An Accelerate customer who bought the project module
        ' therefore gets True.
        Return Not HasSyvaTixCore() AndAlso Not HasSyvaTixUnified() AndAlso Not HasSyvaTixAccelerate() OrElse HasALaCarteProjectModule()
    End Function
    Public Function HasTaskBudget() As Boolean
        Return Not HasSyvaTixAccelerate()
    End Function
    Public Function HasBelbeNixLocalSettings() As Boolean
        Return Not HasSyvaTixUnified()
    End Function
    Public Function HasProfileUpdateSettings() As Boolean
        Return Not HasSyvaTixUnified()
    End Function
    Public Function HasEventSettings() As Boolean
        Return Not HasSyvaTixUnified()
    End Function
    Public Function HasPublicEvents() As Boolean
        Return Not HasSyvaTixUnified()
    End Function
    Public Function HasMembersOnlyEvents() As Boolean
        Return Not HasSyvaTixUnified()
    End Function
    Public Function HasInternalEvents() As Boolean
        Return Not HasSyvaTixUnified() AndAlso Not HasSyvaTixAccelerate()
    End Function
    Public Function HasMsDynamicsGp() As Boolean
        Return Not HasSyvaTixUnified() AndAlso Not HasSyvaTixCore()
    End Function
    Public Function HasPromoCodes() As Boolean
        Return Not HasSyvaTixUnified()
    End Function
    Public Function HasEventCeus() As Boolean
        Return Not HasSyvaTixUnified()
    End Function
    Public Function HasIntAcct() As Boolean
        Return Not HasSyvaTixUnified()
    End Function
    Public Function HasArb() As Boolean
        Return Not HasSyvaTixUnified()
    End Function
    Public Function HasEventSharing() As Boolean
        Return Not HasSyvaTixUnified()
    End Function
    Public Function HasEventPaymentMethodRestrictions() As Boolean
        Return Not HasSyvaTixUnified()
    End Function
    Public Function HasEventRestrictToAffcdoe() As Boolean
        Return Not HasSyvaTixUnified()
    End Function
    Public Function HasVoi() As Boolean
        Return Not HasSyvaTixUnified()
    End Function
    Public Function HasHtmlTemplates() As Boolean
        Return Not HasSyvaTixUnified()
    End Function
    Public Function HasUserRoles() As Boolean
        Return Not HasSyvaTixUnified()
    End Function
    Public Function HasCommittees() As Boolean
        Return Not HasSyvaTixUnified()
    End Function
    Public Function HasCommunicatorDelayedSend() As Boolean
        Return Not HasSyvaTixUnified()
    End Function
    Public Function HasCommunicatorSmtp() As Boolean
        Return Not HasSyvaTixUnified() AndAlso Not HasSyvaTixAccelerate()
    End Function
    Public Function HasPreferredBillingMethod() As Boolean
        Return Not HasSyvaTixUnified()
    End Function
    Public Function HasProfileCustomInfo() As Boolean
        Return Not HasSyvaTixUnified()
    End Function

    Public Function HasWebContentDocuments() As Boolean
        Return Not HasSyvaTixUnified()
    End Function

    Friend Function HasBelbenixLocalLocationBasedFilter() As Boolean
        Return Not HasSyvaTixAccelerate()
    End Function
    Public Function HasBannerAds() As Boolean
        Return Not HasSyvaTixUnified()
    End Function
    Public Function HasAdvancedWebContentRecords() As Boolean
        Return Not HasSyvaTixUnified() AndAlso Not HasSyvaTixAccelerate()
    End Function
    Public Function HasWebContentCanRestrictAffiliations() As Boolean
        Return Not HasSyvaTixUnified()
    End Function
    Public Function HasCardOnFile() As Boolean
        Return Not HasSyvaTixUnified()
    End Function
    Public Function HasDeferredRevenueItems() As Boolean
        Return Not HasSyvaTixUnified()
    End Function
    Public Function HasPledges() As Boolean
        Return Not HasSyvaTixUnified()
    End Function
    Public Function HasSalesOpportunities() As Boolean
        ' Parsed as (no Unified and no Accelerate) OrElse à la carte sales opportunities, so the à
        ' la carte purchase restores the feature on Accelerate.
        Return Not HasSyvaTixUnified() AndAlso Not HasSyvaTixAccelerate() OrElse HasALaCarteSalesOpportunities()
    End Function
    Public Function HasMassInvoice() As Boolean
        Return Not HasSyvaTixUnified()
    End Function
    Public Function HasRevenueRecognition() As Boolean
        Return Not HasSyvaTixUnified()
    End Function
    Public Function HasInvoiceImport() As Boolean
        Return HasInvoiceImportTool()
    End Function
    Public Function HasArc() As Boolean
        ' Unconditional: no license is consulted.
        Return True
    End Function
    Public Function HasDirectorySorting() As Boolean
        Return Not HasSyvaTixUnified()
    End Function

    Public Function GetNumberOfEntitiesAllowed() As Double
        ' Defaults to 0 entities when the list is missing, when there is no EntityManagement
        ' entry, or when the first such entry is not valid.
        Dim dblEntitiesAllowed As Double = 0

        Dim lst_ProductLicenses As List(Of WC_ProductLicense) = GetProductLicensesFromCache()
        If lst_ProductLicenses Is Nothing Then
            Return dblEntitiesAllowed
        End If
        Dim objProductLicense As WC_ProductLicense = lst_ProductLicenses.FirstOrDefault(Function(x As WC_ProductLicense) x.ProductName = WC_ProductLicense.WC_ProductName.EntityManagement)

        If objProductLicense IsNot Nothing AndAlso objProductLicense.HasValidLicense Then
            ' Takes the quantity of the first EntityManagement entry only; any later entries are
            ' ignored.
            dblEntitiesAllowed = objProductLicense.Quantity
        End If

        Return dblEntitiesAllowed
    End Function
    Public Function GetNumberOfAccountingPackagesAllowed() As Double
        ' Base allowance: 1 package, or 2 with Accelerate. For example, Accelerate plus a valid
        ' DynamicGPIntegration entry with quantity 3 gives 2 + 3 = 5.
        Dim dblNumAccountingPackages As Double = 1
        If HasSyvaTixAccelerate() Then
            dblNumAccountingPackages = 2
        End If

        If HasSyvaTixEnterprise() Then
            ' Enterprise overrides the Accelerate base and any add-on quantity. Integer.MaxValue
            ' is returned as a Double and serves as the unlimited value.
            Return Integer.MaxValue
        End If

        Dim lst_ProductLicenses As List(Of WC_ProductLicense) = GetProductLicensesFromCache()
        If lst_ProductLicenses Is Nothing Then
            Return dblNumAccountingPackages
        End If
        Dim objProductLicense As WC_ProductLicense = lst_ProductLicenses.FirstOrDefault(Function(x As WC_ProductLicense) x.ProductName = WC_ProductLicense.WC_ProductName.DynamicGPIntegration)

        If objProductLicense IsNot Nothing AndAlso objProductLicense.HasValidLicense Then
            ' Adds to the base rather than replacing it, and only the first DynamicGPIntegration
            ' entry is used.
            dblNumAccountingPackages += objProductLicense.Quantity
        End If

        Return dblNumAccountingPackages
    End Function
    Public Function GetNumberOfWebsiteThemesAllowed() As Double
        ' Starts at 1. The quantity of the first matching valid entry replaces this value rather
        ' than adding to it.
        Dim dblNumThemesAllowed As Double = 1

        Dim lst_ProductLicenses As List(Of WC_ProductLicense) = GetProductLicensesFromCache()
        If lst_ProductLicenses Is Nothing Then
            Return dblNumThemesAllowed
        End If
        Dim objProductLicense As WC_ProductLicense = lst_ProductLicenses.FirstOrDefault(Function(x As WC_ProductLicense) x.ProductName = WC_ProductLicense.WC_ProductName.EntityManagement)

        If objProductLicense IsNot Nothing AndAlso objProductLicense.HasValidLicense Then
            dblNumThemesAllowed = objProductLicense.Quantity
        End If

        Return dblNumThemesAllowed
    End Function

    'Checks for ValidLicense AND that product name is BelbenixLocal or EntityManagement (the two user facing names for directory locations)
    Public Function GetNumberOfDirectoriesAllowed() As Double
        ' Stays 1 only when no valid matching entry exists. Otherwise the sum replaces it, so two
        ' valid entries with quantities 2 and 3 give 5, not 6.
        Dim dblNumDirectoriesAllowed As Double = 1
        Dim lst_ProductLicenses As List(Of WC_ProductLicense) = GetProductLicensesFromCache()
        If lst_ProductLicenses Is Nothing Then
            Return dblNumDirectoriesAllowed
        End If
        ' Every valid BelbenixLocal and EntityManagement entry is counted, including duplicates.
        Dim lst_objProductLicense As List(Of WC_ProductLicense) = lst_ProductLicenses.Where(Function(x As WC_ProductLicense) x.HasValidLicense AndAlso (x.ProductName = WC_ProductLicense.WC_ProductName.BelbenixLocal OrElse x.ProductName = WC_ProductLicense.WC_ProductName.EntityManagement)).ToList

        If lst_objProductLicense IsNot Nothing AndAlso lst_objProductLicense.Any() Then
            ' Where always returns a list, so this branch depends only on Any() finding at least
            ' one valid match.
            dblNumDirectoriesAllowed = lst_objProductLicense.Sum(Function(x As WC_ProductLicense) x.Quantity)
        End If

        Return dblNumDirectoriesAllowed
    End Function
    Public Function HasAPIAccess() As Boolean
        ' Three sources are tried in order, each only if the previous one gave no access: the
        ' first GatewayAPI entry, then the first ApiAccessPremium entry, then the à la carte API
        ' access, which also needs Accelerate.
        Dim bolAllowed As Boolean = False
        Dim lst_ProductLicenses = GetProductLicensesFromCache()
        For Each objProductLicense In lst_ProductLicenses
            If objProductLicense.ProductName = WC_ProductLicense.WC_ProductName.GatewayAPI Then
                bolAllowed = objProductLicense.HasValidLicense
                Exit For
            End If
        Next
        ' Runs only when the first GatewayAPI entry was missing or invalid.
        If Not bolAllowed Then
            For Each objProductLicense In lst_ProductLicenses
                If objProductLicense.ProductName = WC_ProductLicense.WC_ProductName.ApiAccessPremium Then
                    bolAllowed = objProductLicense.HasValidLicense
                    Exit For
                End If
            Next
        End If
        ' Reached only when neither the gateway entry nor the premium entry granted access.
        If Not bolAllowed Then
            bolAllowed = HasALaCarteApiAccess()
        End If
        Return bolAllowed
    End Function

    Public Function GetProductLicensesFromCache() As List(Of WC_ProductLicense)
        Try
            Dim wc_SystemURLManager As WC_SystemURLManager = New WC_SystemURLManager()
            ' DeleteProductLicenseCache builds this same path, so the two must stay identical for
            ' deletion to clear the cache.
            Dim strFileName As String = wc_SystemURLManager.GetTempFolder_FullyQualifiedLocalPath() + "\WC_ProductLicenses.xml"

            Dim iCustomerId As Integer = 1
            If WC_ApplicationManager.ApplicationInstance.CustomerID = 0 Then
                iCustomerId = 999
            End If
            ' Maximum file age in minutes. With a nonzero CustomerID it is 60 * 24 * 1 = 1440,
            ' which is one day. With CustomerID 0 it is 60 * 24 * 999 = 1,438,560 minutes.
            Dim iForceRegenerationIfCacheOlderThanThisManyMinutes As Integer = 60 * 24 * iCustomerId

            ' Lookup order: the in-memory list first, then the XML file if it is fresher than the
            ' limit, and only then a fresh fetch that also rewrites the file.
            If Me.UseCachedProductLicenses Then
                ' Once any list is held, even an empty one, it is returned without checking the
                ' file's age again. Only assigning Nothing or turning caching off reloads it.
                If mlst_CachedProductLicenses IsNot Nothing Then
                    Return mlst_CachedProductLicenses
                End If

                If WC_ListHelper.HasCachedXMLVersion(strFileName, iForceRegenerationIfCacheOlderThanThisManyMinutes) Then
                    mlst_CachedProductLicenses = New List(Of WC_ProductLicense)
                    mlst_CachedProductLicenses = WC_ListHelper.ConvertXMLToList(Of WC_ProductLicense)(strFileName)
                    Return mlst_CachedProductLicenses
                Else
                    mlst_CachedProductLicenses = New List(Of WC_ProductLicense)
                    ' The freshly fetched list is kept in memory and written to the file, so later
                    ' calls on this instance and new instances can reuse it.
                    mlst_CachedProductLicenses = GetProductLicenses()

                    WC_ListHelper.WriteListToXML(Of WC_ProductLicense)(mlst_CachedProductLicenses, strFileName, iForceRegenerationIfCacheOlderThanThisManyMinutes, False)
                    Return mlst_CachedProductLicenses
                End If
            Else
                ' With caching off, the file is neither read nor written, but the field still
                ' receives the new list. It is then reused if caching is turned back on.
                mlst_CachedProductLicenses = New List(Of WC_ProductLicense)
                mlst_CachedProductLicenses = GetProductLicenses()
                Return mlst_CachedProductLicenses
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function GetProductLicense(ProductName As WC_ProductLicense.WC_ProductName) As WC_ProductLicense
        ' Starts as an empty license, so an unknown product returns a default WC_ProductLicense
        ' object rather than Nothing.
        Dim objProductLicense As New WC_ProductLicense
        Dim lst_ProductLicenses As List(Of WC_ProductLicense)
        ' Either way the list comes from GetProductLicensesFromCache, which itself decides whether
        ' to refetch based on UseCachedProductLicenses. The first entry with a matching name is
        ' returned.
        If UseCachedProductLicenses Then
            lst_ProductLicenses = GetProductLicensesFromCache()

            For Each objProductLicenseTemp As WC_ProductLicense In lst_ProductLicenses
                If objProductLicenseTemp.ProductName = ProductName Then
                    objProductLicense = objProductLicenseTemp
                    Exit For
                End If
            Next
        Else
            lst_ProductLicenses = GetProductLicensesFromCache()

            For Each objProductLicenseTemp As WC_ProductLicense In lst_ProductLicenses
                If objProductLicenseTemp.ProductName = ProductName Then
                    objProductLicense = objProductLicenseTemp
                    Exit For
                End If
            Next
        End If
        Return objProductLicense
    End Function
    Public Function GetNumberOfCreditCardGatewaysAllowed() As Integer
        ' Unified allows one gateway. Every other plan gets Integer.MaxValue, which serves as
        ' unlimited.
        If HasSyvaTixUnified() Then
            Return 1
        End If

        Return Integer.MaxValue
    End Function

    Public Function GetCorpRevenueItemsFromProductName(ProductName As WC_ProductLicense.WC_ProductName) As List(Of Integer)
        Dim lst_Integers As New List(Of Integer)
        ' The map is fetched anew from the customer manager on every call and is not cached like
        ' the licenses.
        Dim lst_CorpRevenueItems As List(Of WC_AppManager_ProductLicenseCorpRevenueItem) = GetLicensesToCorpRevenueItemsMap()

        For Each objTempCorpRevenueItem As WC_AppManager_ProductLicenseCorpRevenueItem In lst_CorpRevenueItems
            ' Compares the map's license number to the enum value and collects every match, so one
            ' product can yield several item numbers.
            If objTempCorpRevenueItem.ProductLicenseNumber = ProductName Then
                lst_Integers.Add(objTempCorpRevenueItem.CorpRevenueItemNum)
            End If
        Next

        Return lst_Integers
    End Function

    Public Function GetCorpRevenueItemsFromProductNames(ProductNames As List(Of WC_ProductLicense.WC_ProductName)) As List(Of Integer)
        Dim lst_Integers As New List(Of Integer)

        ' Calls the single-name lookup once per name, fetching the map each time. Duplicate names
        ' or shared items produce repeated numbers in the result.
        For Each ProductName In ProductNames
            lst_Integers.AddRange(GetCorpRevenueItemsFromProductName(ProductName))
        Next

        Return lst_Integers
    End Function
    Public Function GetProductNameFromCorpRevenueItem(RevenueItemNum As Integer) As WC_ProductLicense.WC_ProductName
        ' The enum value 0 is returned when no map entry has this item number. When several
        ' entries match, the first one wins.
        Dim objProductName As WC_ProductLicense.WC_ProductName = 0
        Dim lst_CorpRevenueItems As List(Of WC_AppManager_ProductLicenseCorpRevenueItem) = GetLicensesToCorpRevenueItemsMap()
        For Each objTempCorpRevenueItem As WC_AppManager_ProductLicenseCorpRevenueItem In lst_CorpRevenueItems
            If objTempCorpRevenueItem.CorpRevenueItemNum = RevenueItemNum Then
                objProductName = objTempCorpRevenueItem.ProductLicenseNumber
                Exit For
            End If
        Next
        Return objProductName
    End Function

    Public Function GetProductNameFromString(ProductName As String) As WC_ProductLicense.WC_ProductName
        Dim objProductName As WC_ProductLicense.WC_ProductName = 0

        ' Enum.Parse is case-sensitive by default and throws ArgumentException for a name not in
        ' the enum. It also accepts a numeric string and returns that value.
        objProductName = CInt(System.Enum.Parse(GetType(WC_ProductLicense.WC_ProductName), ProductName))

        Return objProductName
    End Function

    Public Sub DeleteProductLicenseCache()
        Dim objSystemURLMgr As WC_SystemURLManager = New WC_SystemURLManager()
        ' File name for Product Licenses Cached XML file
        Dim strFileName As String = objSystemURLMgr.GetTempFolder_FullyQualifiedLocalPath() + "\WC_ProductLicenses.xml"

        If System.IO.File.Exists(strFileName) Then
            ' Only the file is removed. An instance that already holds a list keeps returning it
            ' while caching is on, until CachedProductLicenses is set to Nothing.
            My.Computer.FileSystem.DeleteFile(strFileName)
        End If
    End Sub

    ''' <summary>
    ''' True means another user may be added. The limit applies only while the first
    ''' SyvaTixCore entry is valid.
    ''' </summary>
    Public Function CanAddAdditionalUser() As Boolean
        ' Starts as True, and only a SyvaTixCore entry whose quantity is at or below the active
        ' user count turns it False.
        Dim bLifecycleWarning As Boolean = True

        If HasSyvaTixCore() Then
            Dim lst_ProductLicenses As New List(Of WC_ProductLicense)
            lst_ProductLicenses = GetProductLicensesFromCache()
            ' Every SyvaTixCore entry is checked, not just the first. With 10 active users, an
            ' entry with quantity 10 blocks additions, while quantity 11 allows them.
            For Each objProductLicense As WC_ProductLicense In lst_ProductLicenses
                If objProductLicense.ProductName = WC_ProductLicense.WC_ProductName.SyvaTixCore Then
                    ' The active user count is requested again for each matching entry.
                    If WC_UserManager.GetActiveUserCount() >= objProductLicense.Quantity Then
                        bLifecycleWarning = False
                    End If
                End If
            Next
        End If

        Return bLifecycleWarning
    End Function
    Public Function CanAddAdditionaliPadUser() As Boolean
        ' Follows the same rule as CanAddAdditionalUser, using iPadApp entries and the count of
        ' active iPad users. For example, 5 active iPad users against a quantity of 5 gives False.
        Dim bLifecycleWarning As Boolean = True

        If HasiPadApp() Then
            Dim lst_ProductLicenses As New List(Of WC_ProductLicense)
            lst_ProductLicenses = GetProductLicensesFromCache()
            For Each objProductLicense As WC_ProductLicense In lst_ProductLicenses
                If objProductLicense.ProductName = WC_ProductLicense.WC_ProductName.iPadApp Then
                    If WC_UserManager.GetActiveiPadUserCount() >= objProductLicense.Quantity Then
                        bLifecycleWarning = False
                    End If
                End If
            Next
        End If

        Return bLifecycleWarning
    End Function

    Private Function GetLicensesToCorpRevenueItemsMap() As List(Of WC_AppManager_ProductLicenseCorpRevenueItem)
        ' A new customer manager is created on each call, and the map comes from there rather than
        ' from the product license list.
        Dim wc_AppManager_CustomerManager As WC_AppManager_CustomerManager = New WC_AppManager_CustomerManager()

        Return wc_AppManager_CustomerManager.GetLicensesToCorpRevenueItemsMap()
    End Function

    Public Function GetLicenseMethods() As Dictionary(Of String, Boolean)
        ' Fetches licenses before the reflection loop. Its result is not stored; the Has methods
        ' themselves read through GetProductLicensesFromCache.
        GetProductLicenses()
        Dim c = Me.GetType
        Dim dict As New Dictionary(Of String, Boolean)
        ' GetMethods returns only public methods, inherited ones included, so the Friend
        ' HasBelbenixLocalLocationBasedFilter is left out.
        Dim methods As System.Reflection.MethodInfo() = c.GetMethods
        For Each m In methods
            If m.Name.StartsWith("Has") AndAlso m.GetParameters.Count = 0 Then
                ' Each method is invoked with no arguments, and the returned Object is converted
                ' to Boolean, which covers HasSyvaTixEnterprise's Object return. Parameterless
                ' method names are unique here, so dict.Add does not hit a duplicate key.
                Dim result As Boolean = m.Invoke(Me, Nothing)
                dict.Add(m.Name, result)
            End If
        Next
        Return dict
    End Function


End Class
