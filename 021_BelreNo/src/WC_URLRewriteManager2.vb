' Rewrites or redirects each incoming ASP.NET request to the physical page that serves it, and
' manages the file-based page caches behind those pages. A new instance matches the request host
' against the cached EntityDomains table to pick the pages folder and entity, and
' SetStandardURLValues then fills the page URL fields and decides which of them point to /atlas/
' routes. ReWriteURL runs per request: it handles query-string cache and debug commands, calls
' GetURLToExecute to find the target, and passes that target to HttpContext.RewritePath.
' GetURLToExecute tries a fixed sequence of lookups (memo table, SPA endpoints, custom virtual
' URLs, system URL cache, legacy redirects, fixed routes, database name matching through
' GetDynamicVirtualPath, physical file probes) and memoizes the answer. Lookup tables live in the
' ASP.NET Cache and Application state and are shared by all requests, while the cache-clear
' throttle timestamps are shared fields.
Imports System.Collections.Concurrent
Imports System.IO
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Web
Imports System.Web.Caching
Imports System.Web.Hosting
Imports Newtonsoft.Json.Linq

''' <summary>
''' The constructor reads the current request, and later calls keep results in instance fields such
''' as mbol_ReWriteFound, so each instance holds the state of one request's resolution.
''' </summary>
Public Class WC_URLRewriteManager2

#Region " Class Variables "

    ''' <summary>
    ''' EntityID of the last EntityDomains row whose Domain equals the request host; it stays 0 when
    ''' no row matches. GetCustomVirtualURLMatchURLID only considers custom URLs whose EntityID
    ''' equals it, and the SPA base-URLs response reports it.
    ''' </summary>
    Private mint_EntityID As Int32 = 0
    ''' <summary>
    ''' Set by the constructor when a secure request's raw URL starts with '/' plus the
    ''' InitialCatalog setting; GetURLToExecute then removes that prefix before matching and maps
    ''' the not-found file check by hand.
    ''' </summary>
    Private mbol_IsSSLVirtualRootRequest As Boolean = False
    ''' <summary>
    ''' Root-relative pages folder without a leading '~' or slash. The constructor may prefix it
    ''' with the catalog name or replace it with the matching domain row's folder, and
    ''' SetStandardURLValues builds most page URLs from it.
    ''' </summary>
    Private mstr_PathFromRootToPagesFolder As String = "external/wcpages"
    ''' <summary>
    ''' V12 pages folder used by the file probe in GetURLToExecute; only the catalog prefix changes
    ''' it, never a domain row.
    ''' </summary>
    Private mstr_PathFromRootToPagesV12Folder As String = "external/wcpages/v12"

    'Common rewrites
    Private mstr_IndexPageURL As String = ""
    ''' <summary>
    ''' The page URL fields start empty and are filled by SetStandardURLValues. When the constructor
    ''' exits early for a redirect-only domain, or the version gate is off, they stay empty for the
    ''' whole instance.
    ''' </summary>
    Private mstr_DirectorySearchPageURL As String = ""
    Private mstr_DirectoryAdvancedSearchPageURL As String = ""
    Private mstr_DirectoryCategoriesPageURL As String = ""
    Private mstr_DirectoryListingPageURL As String = ""
    Private mstr_DirectoryDetailPageURL As String = ""

    ''' <summary>
    ''' Assigned by SetStandardURLValues but not read by any routing code in this class.
    ''' </summary>
    Private mstr_AllCategoriesPageURL As String = ""
    ''' <summary>
    ''' Only the batch-wide /atlas/ switch assigns this field, to '/atlas/forms'; the form routes in
    ''' GetURLToExecute compare against that value and build targets from it.
    ''' </summary>
    Private mstr_FormsPageURL As String = ""
    Private mstr_MapDirectionsPageURL As String = ""
    Private mstr_EventsStartPageURL As String = ""
    Private mstr_EventsCalendarPageURL As String = ""
    Private mstr_EventDetailPageURL As String = ""
    Private mstr_EventRegistrationPageURL As String = ""
    Private mstr_SocialNetworksUpdatePageURL As String = ""
    Private mstr_EventsDetailPageURL As String = ""
    ''' <summary>
    ''' Holds either the classic portal start page or '/atlas/portal/profile'; the /portal/ and
    ''' /membersonly/ routes redirect when it holds the latter.
    ''' </summary>
    Private mstr_PortalStartPageURL As String = ""
    Private mstr_NewsStartPageURL As String = ""
    Private mstr_CouponStartPageURL As String = ""
    Private mstr_ECommerceStartPageURL As String = ""
    Private mstr_CommunityStartPage As String = ""
    Private mstr_WebEditorLoginPageURL As String = ""
    ''' <summary>
    ''' Target of the /app/ route, which redirects to it instead of rewriting.
    ''' </summary>
    Private mstr_MobileAppPageURL As String = ""
    Private mstr_GatewayPageURL As String = ""
    Private mstr_WebClientPageURL As String = ""
    Private mstr_MobileClientPageURL As String = ""
    ''' <summary>
    ''' Shared target for several event and social routes and for dynamic page fallbacks; it points
    ''' at a fixed v12 folder rather than the entity folder.
    ''' </summary>
    Private mstr_V12DynamicPageURL As String = ""
    Private mstr_V12ResultsURL As String = ""
    Private mstr_EventSubmissionPageURL As String = ""
    ''' <summary>
    ''' The three DynamicVirtualPath fields are outputs of GetDynamicVirtualPath that
    ''' GetURLToExecute reads straight after the call: the proposed target, that target with a query
    ''' string appended, and the query string that is appended.
    ''' </summary>
    Private mstr_DynamicVirtualPath_ProposedVirtualURL As String = ""
    Private mstr_DynamicVirtualPath_NewURL As String = ""
    Private mstr_DynamicVirtualPath_QueryString As String = ""
    ''' <summary>
    ''' Per-instance flag checked by most lookup stages in GetURLToExecute and by every stage in
    ''' GetDynamicVirtualPath before it tries anything; once true, those stages are skipped. Nothing
    ''' resets it, so a second resolution on the same instance starts with the flag already set.
    ''' </summary>
    Private mbol_ReWriteFound As Boolean = False
    ''' <summary>
    ''' Parent folder derived from the request path before the parent-folder page cases;
    ''' GetDynamicVirtualPath only handles event detail, register and summary URLs when it is
    ''' non-empty.
    ''' </summary>
    Private mstr_VirtualPathParentFolder As String = ""

    ''' <summary>
    ''' When true, ReWritePath and RedirectPath do nothing, so lookups still run and still fill
    ''' caches, but those two methods leave the request untouched.
    ''' </summary>
    Private mbol_DisableRedirectionAndRewriting As Boolean = False
#End Region

#Region " Public Properties "
    ''' <summary>
    ''' Switches off RewritePath and RedirectPath for this instance. Redirects issued directly
    ''' through Response.Redirect in GetURLToExecute and GoToNewEventSubmissionPage, and the JSON
    ''' responses written by RespondWithJson, are not gated by it.
    ''' </summary>
    Public Property DisableRedirectionAndRewriting() As Boolean
        Get
            Return mbol_DisableRedirectionAndRewriting
        End Get
        Set(ByVal Value As Boolean)
            mbol_DisableRedirectionAndRewriting = Value
        End Set
    End Property
#End Region

#Region " Clear Cache Variables "

    ''' <summary>
    ''' Mutable pair used by the per-ID throttles: IdValue is a listing, category or subcategory ID
    ''' and DateValue is the earliest time the next clear for that ID may run.
    ''' </summary>
    Private Class IdDateValue
        Public IdValue As Integer
        Public DateValue As DateTime
    End Class

    ''' <summary>
    ''' Asks the internal API whether a named beta feature is on for this tenant;
    ''' SetStandardURLValues calls it per feature only when Application state has no stored answer
    ''' yet.
    ''' </summary>
    Private Class BetaToggleClient

        ''' <summary>
        ''' Chooses a base address, authenticates with a public SPA token, calls GET
        ''' API/Config/HasBetaFeature?Name=... and returns the response body. The String body is
        ''' converted implicitly to the Boolean return type, so 'true' or 'false' converts directly
        ''' and text that is neither a Boolean literal nor a number throws. A non-success status
        ''' also throws.
        ''' </summary>
        Public Shared Function FeatureIsEnabled(featureName As String) As Boolean

            ' Default base address. It is replaced in turn by SSL_HTTPS_URL, then by the customer
            ' server's InternalApiUrl, and finally by the local address whenever a debugger is
            ' attached, so the last applicable source wins.
            Dim baseUrl = "https://localhost.example"
            ' SSL_HTTPS_URL gets its trailing slash here; the EndsWith check further down adds one
            ' for any other source.
            If WC_ApplicationManager.ApplicationInstance.SSL_HTTPS_URL IsNot Nothing Then
                baseUrl = String.Concat(WC_ApplicationManager.ApplicationInstance.SSL_HTTPS_URL, "/")
            End If

            ' Any failure while looking up the customer or its server setting is swallowed, so the
            ' call falls back to the address chosen so far.
            Try
                Dim appManCusManager = New WC_AppManager_CustomerManager
                Dim customer = appManCusManager.GetCustomer(WC_ApplicationManager.ApplicationInstance.CustomerID)
                ' The customer's WebServer1ID selects which server's InternalApiUrl row is read.
                Dim internalApiUrl = appManCusManager.GetCustomerServerConfigValue(customer.WebServer1ID, "InternalApiUrl")
                ' Only a non-blank InternalApiUrl overrides the public HTTPS address.
                If internalApiUrl IsNot Nothing AndAlso internalApiUrl.Trim IsNot String.Empty Then baseUrl = internalApiUrl
            Catch
                'ignored
            End Try

            'Ignore Self-Signed Certificate errors when running locally
            If Debugger.IsAttached Then
                ' While a debugger is attached the local address wins over every configured
                ' address.
                baseUrl = "https://localhost.example"
                ' The callback is installed on ServicePointManager, so it applies process-wide: a
                ' certificate is accepted when validation reported no errors, or when the sender
                ' is an HttpWebRequest whose host is localhost.example.
                System.Net.ServicePointManager.ServerCertificateValidationCallback = Function(sender As Object, cert As X509Certificate, chain As X509Chain, errors As SslPolicyErrors) errors = SslPolicyErrors.None OrElse (TypeOf sender Is System.Net.HttpWebRequest AndAlso DirectCast(sender, System.Net.HttpWebRequest).RequestUri.Host = "localhost.example")
            End If

            ' Example: a base ending in '/x' becomes '/x/API/'. Ending BaseAddress with a slash
            ' makes the relative request URI 'Config/HasBetaFeature...' resolve beneath API/
            ' rather than replacing its last segment.
            If Not baseUrl.EndsWith("/") Then baseUrl &= "/"
            baseUrl &= "API/"

            ' Create New Client
            Dim httpClient = New HttpClient() With {.BaseAddress = New Uri(baseUrl)}

            'Set headers
            httpClient.DefaultRequestHeaders.Accept.Clear()
            ' Requests JSON; the body is still read as text and converted to Boolean on return.
            httpClient.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue("application/json"))
            ' Every request carries the InitialCatalog setting in an x-tenant header.
            httpClient.DefaultRequestHeaders.Add("x-tenant", WC_ApplicationManager.ApplicationInstance.InitialCatalog)

            ' Authenticate The Request For The API Endpoint
            Dim token = ""
            Dim identityServerManager = New WC_IdentityServerManager
            ' A fresh public SPA access token is requested on each call and sent as a Bearer
            ' Authorization header.
            token = identityServerManager.GetPublicSpaAccessToken.access_token

            Dim authValue = token
            httpClient.DefaultRequestHeaders.Add("Authorization", String.Concat("Bearer ", authValue))

            ' Send The Request
            ' Response

            Dim webMethod = String.Concat("Config/HasBetaFeature?Name=", Uri.EscapeDataString(featureName))
            ' Blocks the request thread on the asynchronous call through .Result, so the
            ' constructor waits for the API round-trip; a transport failure arrives wrapped in an
            ' AggregateException.
            Dim response = httpClient.GetAsync(webMethod).Result

            Dim errorMessage As String = ""
            ' The body is read before the status check so it can become the error message when the
            ' response has no WC_API_Error header.
            Dim responseContent = response.Content.ReadAsStringAsync().Result

            If Not response.IsSuccessStatusCode Then

                ' Read Error Message (If Applicable)

                If response.Headers.Contains("WC_API_Error") Then
                    ' The API's own error header is preferred, and only its first value is used.
                    errorMessage = response.Headers.GetValues("WC_API_Error").FirstOrDefault.ToString()
                Else
                    ' Content as message
                    errorMessage = responseContent
                End If

                ' Amend Message With Request URI

                errorMessage &= $" [Request URL: {response.RequestMessage.RequestUri.AbsoluteUri}]"
                ' The message ends with the absolute request URI; the exception rises through
                ' SetStandardURLValues and leaves the constructor with its initialization-error
                ' prefix.
                Throw New Exception(errorMessage)

            End If

            ' Reads the content a second time instead of reusing responseContent; HttpClient
            ' buffers the content by default, so both reads return the same text.
            Return response.Content.ReadAsStringAsync().Result 'returns bool
        End Function
    End Class

    ''' <summary>
    ''' Shared throttle gates: each holds the earliest time the matching Clear...Cache method may
    ''' queue another background clear. They start far in the past, so the first request always
    ''' runs, and all instances in the application domain share them.
    ''' </summary>
    Shared _clearDirectoryCacheAllowRunDateTime As Date = New Date(1900, 1, 1)
    ''' <summary>
    ''' Per-ID gates for listing, category and subcategory clears. Each distinct ID adds one
    ''' IdDateValue that is reused later, so each bag grows with the number of distinct IDs ever
    ''' cleared.
    ''' </summary>
    Shared _clearListingCacheAllowRunDateTimes As ConcurrentBag(Of IdDateValue) = New ConcurrentBag(Of IdDateValue)()
    Shared _clearCategoryCacheAllowRunDateTimes As ConcurrentBag(Of IdDateValue) = New ConcurrentBag(Of IdDateValue)()
    Shared _clearSubCategoryCacheAllowRunDateTimes As ConcurrentBag(Of IdDateValue) = New ConcurrentBag(Of IdDateValue)()
    Shared _clearMapCacheAllowRunDateTime As Date = New Date(1900, 1, 1)
    Shared _clearDirectionsCacheAllowRunDateTime As Date = New Date(1900, 1, 1)
    Shared _clearNewMembersCacheAllowRunDateTime As Date = New Date(1900, 1, 1)
    Shared _clearLocationResultsCacheDateTime As Date = New Date(1900, 1, 1)
    Shared _clearSearchesCacheAllowRunDateTime As Date = New Date(1900, 1, 1)
    ''' <summary>
    ''' Throttle window in minutes applied after each queued clear; it is an instance field, but
    ''' every instance starts with 2.
    ''' </summary>
    Private _defaultCahceClearWaitMinutes As Integer = 2

    ''' <summary>
    ''' One lock object for the whole application domain, so file deletions from requests and
    ''' background work items never run at the same time.
    ''' </summary>
    Private Shared deleteCacheFileLockObject As New Object

#End Region

#Region " Constructor "
    ''' <summary>
    ''' Chooses the pages folder and entity for the request host, or sends a 301 to another domain
    ''' for redirect-only domains, and then fills the page URL fields. It reads HttpContext.Current
    ''' throughout, so it needs a live request.
    ''' </summary>
    Public Sub New()
        Try

            ' When this gate is false nothing is configured: the folders keep their defaults and
            ' every page URL field stays empty.
            If WC_PageManager.IsCALLANIXVersion2WebsiteImplementation Then

                If System.Web.HttpContext.Current.Request.IsSecureConnection Then
                    ' Example: with InitialCatalog 'abc', a secure raw URL '/abc/events' turns the
                    ' folders into 'abc/external/wcpages' and 'abc/external/wcpages/v12' and marks
                    ' the request as a virtual-root request.
                    If System.Web.HttpContext.Current.Request.RawUrl.ToLower.Trim.StartsWith("/" & System.Configuration.ConfigurationManager.AppSettings("InitialCatalog").ToLower.Trim) Then
                        mstr_PathFromRootToPagesFolder = System.Configuration.ConfigurationManager.AppSettings("InitialCatalog").ToLower.Trim & "/" & mstr_PathFromRootToPagesFolder
                        mstr_PathFromRootToPagesV12Folder = System.Configuration.ConfigurationManager.AppSettings("InitialCatalog").ToLower.Trim & "/" & mstr_PathFromRootToPagesV12Folder
                        mbol_IsSSLVirtualRootRequest = True
                    End If
                End If

                ' Loads the cached EntityDomains table, building the shared cache entries first if
                ' needed; Domain and host are compared after lowercasing and trimming.
                Dim dtEntityDomains As DataTable = GetEntityDomainsTable()
                Dim rowEntityDomain As DataRow
                Dim strEntityDomain As String
                Dim strEntityDomainPathFromRootToEntityPagesFolder As String
                Dim strRequestingHost As String

                ' The loop does not stop at a match, so when several rows share one domain the
                ' last matching row decides the folder and EntityID.
                For Each rowEntityDomain In dtEntityDomains.Rows()
                    strEntityDomain = rowEntityDomain("Domain").ToString.ToLower.Trim
                    strEntityDomainPathFromRootToEntityPagesFolder = rowEntityDomain("PathFromRootToEntityPagesFolder").ToString.ToLower.Trim
                    strRequestingHost = System.Web.HttpContext.Current.Request.Url.Host.ToLower.Trim

                    If strRequestingHost = strEntityDomain Then
                        'Check to see if this URL is a redirect only URL
                        If rowEntityDomain("DomainTypeID") = 2 Then
                            'Only redirect a new request.  We don't want to call redirect on an already redirected request thereby avoiding an endless redirect loop.
                            Dim strRedirectDomain As String = rowEntityDomain("RedirectToDomain").ToString.Trim.ToLower
                            ' A true WCIgnoreRedirect query parameter suppresses the domain
                            ' redirect; Exit Sub then skips SetStandardURLValues, so every page
                            ' URL field stays empty.
                            If WC_QueryStringHelper.GetQueryStringParameterValueIfExists("WCIgnoreRedirect", WC_QueryStringHelper.ExpectedType.BooleanType, "") = True Then
                                Exit Sub
                            Else
                                'Redirect
                                Dim strRedirectingURL As String = System.Web.HttpContext.Current.Request.Url.AbsoluteUri.ToLower.Trim
                                ' Both URL and host are lowercased, so the redirect target is
                                ' lowercase in full.
                                Dim strRedirectingHost As String = System.Web.HttpContext.Current.Request.Url.Host.ToLower.Trim
                                Dim strRedirectToURL As String
                                ' String.Replace swaps every occurrence of the host text in the
                                ' absolute URI, including any in the path or query.
                                strRedirectToURL = strRedirectingURL.Replace(strRedirectingHost.ToLower.Trim, strRedirectDomain.ToLower.Trim)
                                ' Trailing-slash rule traced: a request for the bare root gives a
                                ' target ending in '/'; the check string still holds the old host
                                ' with its dot, so the slash is trimmed and the 301 goes to the
                                ' new host without a trailing slash.
                                Dim strRedirectingCheck As String = strRedirectingURL.Replace(strRedirectDomain.ToLower.Trim, "")
                                If strRedirectingCheck.Contains(".") And strRedirectToURL.EndsWith("/") Then
                                    strRedirectToURL = strRedirectToURL.Substring(0, strRedirectToURL.Length - 1)
                                End If
                                ' A permanent redirect; the thread abort it raises is absorbed in
                                ' RedirectPath, and Exit Sub still leaves the page URL fields
                                ' unset.
                                Me.RedirectPath(strRedirectToURL, , True)
                                Exit Sub
                            End If
                        Else
                            ' Normal domains take their pages folder from the row, lowercased and
                            ' trimmed.
                            mstr_PathFromRootToPagesFolder = strEntityDomainPathFromRootToEntityPagesFolder.ToLower.Trim
                            ' Late-bound assignment from the row's EntityID column into the Int32
                            ' field.
                            mint_EntityID = rowEntityDomain("EntityID")
                            ' Removes one leading slash; a lone '/' fails the Length > 1 test and
                            ' stays as it is.
                            If mstr_PathFromRootToPagesFolder.StartsWith("/") And mstr_PathFromRootToPagesFolder.Length > 1 Then mstr_PathFromRootToPagesFolder = mstr_PathFromRootToPagesFolder.Substring(1)
                        End If
                    End If
                Next

                ' Runs after the domain loop because every folder-based page URL embeds the folder
                ' chosen there.
                SetStandardURLValues()

            End If

        Catch ex As Exception
            ' The inner exception is not attached; callers receive only its message after the
            ' fixed prefix.
            Throw New Exception("Error initializing WC_URLRewrite class.  " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds every page URL field from the current pages folder, then decides which fields point
    ''' to /atlas/ routes: all of them when the setting batch's RedirectLegacyToNew is true,
    ''' otherwise only those whose beta flags are on. GetURLToExecute compares these fields against
    ''' literal /atlas/ strings to choose between redirecting and rewriting, so a value changed here
    ''' changes routing there.
    ''' </summary>
    Private Sub SetStandardURLValues()
        Try

            ' Example: with folder 'external/wcpages' the index URL is
            ' '~/external/wcpages/index.aspx'; the '~' lets RewritePath resolve it from the
            ' application root.
            mstr_IndexPageURL = "~/" & mstr_PathFromRootToPagesFolder & "/index.aspx"
            ' Directory pages sit under wcdirectory/search and wcdirectory/results inside the
            ' entity's pages folder.
            mstr_DirectorySearchPageURL = "~/" & mstr_PathFromRootToPagesFolder & "/wcdirectory/search/search.aspx"
            mstr_DirectoryAdvancedSearchPageURL = "~/" & mstr_PathFromRootToPagesFolder & "/wcdirectory/search/searchadvanced.aspx"
            mstr_DirectoryCategoriesPageURL = "~/" & mstr_PathFromRootToPagesFolder & "/wcdirectory/results/categories.aspx"
            mstr_DirectoryListingPageURL = "~/" & mstr_PathFromRootToPagesFolder & "/wcdirectory/results/results.aspx"
            mstr_DirectoryDetailPageURL = "~/" & mstr_PathFromRootToPagesFolder & "/wcdirectory/results/listing.aspx"

            mstr_AllCategoriesPageURL = "~/" & mstr_PathFromRootToPagesFolder & "/wcdirectory/results/allcategories.aspx"
            mstr_MapDirectionsPageURL = "~/" & mstr_PathFromRootToPagesFolder & "/wcmaps/directions.aspx"

            ' The V12 dynamic page ignores the entity folder; the event calendar, event detail,
            ' registration and social-network URLs below start out pointing at it.
            mstr_V12DynamicPageURL = "~/external/wcpages/v12/page.aspx"

            mstr_EventsCalendarPageURL = mstr_V12DynamicPageURL
            mstr_EventDetailPageURL = mstr_V12DynamicPageURL
            mstr_EventRegistrationPageURL = mstr_V12DynamicPageURL
            mstr_SocialNetworksUpdatePageURL = mstr_V12DynamicPageURL

            ' Classic event pages come from the entity folder's wcevents subfolder.
            mstr_EventsStartPageURL = "~/" & mstr_PathFromRootToPagesFolder & "/wcevents/eventsstartpage.aspx"
            mstr_EventSubmissionPageURL = "~/" & mstr_PathFromRootToPagesFolder & "/wcevents/eventsubmission.aspx"
            mstr_EventsDetailPageURL = "~/" & mstr_PathFromRootToPagesFolder & "/wcevents/eventdetail.aspx"
            mstr_PortalStartPageURL = "~/" & mstr_PathFromRootToPagesFolder & "/wcportal/portalstartpage.aspx"

            ' This is for angular redirect options
            'For the request route, if we start with /atlas/ then we will ignore those URL's when getting them rewritten - keep them /atlas/
            'All other requests will be redirected to the apporpriate /atlas/ URL.

            mstr_NewsStartPageURL = "~/" & mstr_PathFromRootToPagesFolder & "/wcnews/newslistingstart.aspx"
            ' Coupon and ecommerce start pages start as classic pages and may be replaced by
            ' /atlas/ routes below.
            mstr_CouponStartPageURL = "~/" & mstr_PathFromRootToPagesFolder & "/wccoupons/couponlist.aspx"
            mstr_ECommerceStartPageURL = "~/" & mstr_PathFromRootToPagesFolder & "/wcecommerce/ecomlistpage.aspx"
            ' Community start page is root-based and independent of the pages folder.
            mstr_CommunityStartPage = "~/community/default.aspx"

            ' The /edit/ route rewrites to this sitemap page in the entity's wcadmin folder.
            mstr_WebEditorLoginPageURL = "~/" & mstr_PathFromRootToPagesFolder & "/wcadmin/editable_pages_sitemap.aspx"
            mstr_MobileAppPageURL = "~/" & mstr_PathFromRootToPagesFolder & "/wcmobile/index.aspx"
            ' Gateway and web client pages live in the v12 subfolder of the entity's pages folder.
            mstr_GatewayPageURL = "~/" & mstr_PathFromRootToPagesFolder & "/v12/gateway/gateway.aspx"
            mstr_WebClientPageURL = "~/" & mstr_PathFromRootToPagesFolder & "/v12/WebClient/index.aspx"
            mstr_MobileClientPageURL = "~/" & mstr_PathFromRootToPagesFolder & "/v12/WebClient/webclient.aspx"
            ' The v12 results page is also fixed under external/wcpages regardless of the entity
            ' folder.
            mstr_V12ResultsURL = "~/external/wcpages/v12/directory/results.aspx"

            'set all app urls to new atlas routes based on ff operators
            Dim redirectDict As ConcurrentDictionary(Of String, Boolean) = HttpContext.Current.Application("EnableAllSPARedirectsDict")
            Dim BatchEnableAllRedirect As Boolean = False
            Dim wcConfigSettingManager As New WC_ConfigSettingManager
            Dim settingBatch As String = ""
            If HttpContext.Current IsNot Nothing AndAlso HttpContext.Current.Request IsNot Nothing Then
                ' The setting batch for the request host comes from its EntityDomains row, or ''
                ' when the host has no row or no batch.
                settingBatch = GetBatchSettingsByDomain(HttpContext.Current.Request.Url.DnsSafeHost)
            End If

            ' Per-batch cache of RedirectLegacyToNew kept in Application state; it is Nothing
            ' until the first successful parse stores it.
            If redirectDict Is Nothing Then
                redirectDict = New ConcurrentDictionary(Of String, Boolean)
            End If

            Dim result As Boolean
            ' A cached answer for this batch skips the database entirely; a miss queries
            ' SerializedSettings.
            If redirectDict.TryGetValue(settingBatch, result) Then
                BatchEnableAllRedirect = result
            Else
                Dim wcData = New WC_Data("")
                ' Without a batch the query takes the first WebComponentSettings row of any batch;
                ' with one it is filtered by the @SettingBatch parameter.
                Dim redirectSql = "SELECT TOP 1 Dto FROM SerializedSettings WHERE Name = 'WebComponentSettings'"

                If settingBatch <> "" Then
                    redirectSql = redirectSql & " AND SettingBatch = @SettingBatch"
                    wcData.AddParameterToSQLCommand("@SettingBatch", SqlDbType.NVarChar)
                    wcData.SetSQLCommandParameterValue("@SettingBatch", settingBatch)
                End If

                ' The scalar is held as Object and checked for Nothing and '' before parsing.
                Dim settings As Object = wcData.ExecuteScalarCommand(redirectSql, WC_Data.ExpectedType.StringType, Nothing, Nothing)

                ' The Dto column holds JSON. Only a value that parses as Boolean is cached, so a
                ' missing or invalid RedirectLegacyToNew leaves the flag False and the database is
                ' queried again by the next instance.
                If settings IsNot Nothing AndAlso settings <> "" Then
                    ' JObject.Parse throws on malformed JSON, and the exception leaves through the
                    ' constructor.
                    Dim parsedSettings = JObject.Parse(settings)
                    If Boolean.TryParse(CStr(parsedSettings.GetValue("RedirectLegacyToNew")), BatchEnableAllRedirect) Then
                        ' The dictionary object is stored in Application state; later instances
                        ' get that same object back, so further batches are added directly into
                        ' the shared dictionary.
                        redirectDict(settingBatch) = BatchEnableAllRedirect
                        HttpContext.Current.Application.Add("EnableAllSPARedirectsDict", redirectDict)
                    End If
                End If
            End If

            ' Batch-wide switch: every listed field becomes an /atlas/ path. Event detail and
            ' registration become '/atlas/' with a trailing slash, which is the exact value
            ' GetURLToExecute tests before redirecting system-cached event URLs.
            If BatchEnableAllRedirect = True Then
                mstr_PortalStartPageURL = "/atlas/portal/profile"
                mstr_ECommerceStartPageURL = "/atlas/ecommerce"
                ' The directory search, categories, forms, articles, coupons and calendar values
                ' set here are compared literally in GetURLToExecute's fixed routes.
                mstr_DirectorySearchPageURL = "/atlas/directory/search"
                mstr_DirectoryCategoriesPageURL = "/atlas/directory/all-categories"
                mstr_FormsPageURL = "/atlas/forms"
                mstr_NewsStartPageURL = "/atlas/articles"
                mstr_CouponStartPageURL = "/atlas/coupons"
                mstr_EventsCalendarPageURL = "/atlas/calendar"
                mstr_EventSubmissionPageURL = "/atlas/events/eventsubmission"
                mstr_EventDetailPageURL = "/atlas/"
                mstr_EventRegistrationPageURL = "/atlas/"
            Else

                ' Do member portal

                Dim EnablePortalRedirect As Object = HttpContext.Current.Application("EnablePortalRedirect")

                ' Feature flags are fetched from the API once and stored in Application state;
                ' later instances reuse the stored value, so a changed flag only takes effect
                ' after that entry is removed. An API error propagates before anything is stored.
                If EnablePortalRedirect Is Nothing Then
                    EnablePortalRedirect = BetaToggleClient.FeatureIsEnabled("MemberPortal")
                    HttpContext.Current.Application.Add("EnablePortalRedirect", EnablePortalRedirect)
                End If

                ' The stored value is typed Object, so the comparison with True is late-bound.
                If EnablePortalRedirect = True Then
                    mstr_PortalStartPageURL = "/atlas/portal/profile"
                    ' Registration becomes '/atlas' without a trailing slash in both branches; the
                    ' SPA content stage in GetURLToExecute trims a trailing slash before
                    ' comparing, so both spellings trigger its redirect, while the system-cache
                    ' registration branch only reacts to '/atlas/'.
                    mstr_EventRegistrationPageURL = "/atlas"
                    mstr_EventSubmissionPageURL = "/atlas/events/eventsubmission"
                Else
                    mstr_EventRegistrationPageURL = "/atlas"
                End If

                ' Do ecommerce

                Dim EnableEcomRedirect As Object = HttpContext.Current.Application("EnableEcomRedirect")

                ' Same fetch-once pattern, under its own Application key.
                If EnableEcomRedirect Is Nothing Then
                    EnableEcomRedirect = BetaToggleClient.FeatureIsEnabled("Ecom")
                    HttpContext.Current.Application.Add("EnableEcomRedirect", EnableEcomRedirect)
                End If

                ' Only the ecommerce start page moves to /atlas/ under this flag.
                If EnableEcomRedirect = True Then
                    mstr_ECommerceStartPageURL = "/atlas/ecommerce"
                End If
            End If

        Catch ex As Exception
            ' Throw ex restarts the stack trace at this method.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Returns the SettingBatch of the first EntityDomains row whose Domain equals the given host,
    ''' or '' when there is no such row or its value is DBNull or blank.
    ''' </summary>
    Private Function GetBatchSettingsByDomain(Domain As String) As String
        Dim settingBatch = ""
        ' DataTable.Select parses the filter as an expression with quoted literals, so single
        ' quotes in the host are doubled; the comparison follows the table's CaseSensitive
        ' setting, which defaults to false.
        Dim domainRow = GetEntityDomainsTable().Select("Domain = '" & Domain.Replace("'", "''") & "'")

        ' The DBNull test comes before the whitespace test, which receives the column value only
        ' after it is known not to be DBNull.
        If domainRow.Length > 0 AndAlso Not IsDBNull(domainRow(0)("SettingBatch")) AndAlso Not String.IsNullOrWhiteSpace(domainRow(0)("SettingBatch")) Then
            settingBatch = domainRow(0)("SettingBatch")
        End If

        Return settingBatch
    End Function

#End Region

#Region " Shared Methods "

    ''' <summary>
    ''' Single source for the space replacement character: the slug builders and the SQL path
    ''' matchers all call it, so changing it changes every generated and every matched URL.
    ''' </summary>
    Public Shared Function GetCharacterToReplaceSpacesWithInURLPath() As String
        'This was originally a full page in the original Webcomponents but was removed for digital to free a better URL rewriting method across all Postivie apps.
        Return "-"
    End Function

    ''' <summary>
    ''' Returns a new list on each call: the full list holds 16 characters, the short list only '+',
    ''' ';' and '*'. The full list starts with '%', which ClearRestrictedURLCharacters relies on
    ''' when encoding.
    ''' </summary>
    Public Shared Function GetRestrictedURLCharacters(Optional ByVal GetShortList As Boolean = False) As ArrayList
        Dim arrRestrictedCharacters As New ArrayList
        ' Omitting GetShortList gives the full list, which every caller in this class uses for
        ' slugs and SQL.
        If GetShortList = False Then
            arrRestrictedCharacters.Add("%")
            arrRestrictedCharacters.Add("&")
            arrRestrictedCharacters.Add("/")
            arrRestrictedCharacters.Add(".")
            arrRestrictedCharacters.Add("|")
            arrRestrictedCharacters.Add("?")
            arrRestrictedCharacters.Add("-")
            arrRestrictedCharacters.Add("""")
            arrRestrictedCharacters.Add(":")
            arrRestrictedCharacters.Add("@")
            arrRestrictedCharacters.Add("=")
            arrRestrictedCharacters.Add("^")
            arrRestrictedCharacters.Add("#")
        End If
        ' These three are in both lists; ClearRestrictedURLCharacters always removes them, even
        ' when it encodes the others.
        arrRestrictedCharacters.Add("+")
        arrRestrictedCharacters.Add(";")
        arrRestrictedCharacters.Add("*")

        'Keep the Application collection in sync when we recreate the table so that we can have
        'as close to real time updates as possible. And fall back in the shared created version that
        'can just be dynamically created if there's an error for whatever reason.
        Try
            'Reset singleton Application version in case restricted character lists are updated.
            If HttpContext.Current IsNot Nothing AndAlso HttpContext.Current.Application("WC_RestrictedURLCharacters") IsNot Nothing Then
                ' The Application copy is refreshed only when an entry already exists under
                ' WC_RestrictedURLCharacters; this method never creates it, and it stores
                ' whichever variant this call built.
                HttpContext.Current.Application.Add("WC_RestrictedURLCharacters", arrRestrictedCharacters)
            End If
        Catch ex As Exception
            Throw ex
        End Try


        ' Callers receive their own list, so changes to it do not affect other callers.
        Return arrRestrictedCharacters
    End Function

    ''' <summary>
    ''' URL-decodes the text, then removes each restricted character or, with
    ''' EncodeRestrictedCharacters, replaces it by its URL encoding. Example with the full list:
    ''' 'Ace &amp; Sons Co.' loses '&amp;' and '.', giving 'Ace  Sons Co', and the double space then
    ''' collapses to 'Ace Sons Co'.
    ''' </summary>
    Public Shared Function ClearRestrictedURLCharacters(ByVal text As String, Optional ByVal EncodeRestrictedCharacters As Boolean = False, Optional ByVal GetShortList As Boolean = False) As String
        ' Decoding first means an encoded ampersand such as '%26' becomes '&' and is removed like
        ' a literal one.
        Dim uBuilder As New StringBuilder(HttpUtility.UrlDecode(text))
        For Each str As String In WC_URLRewriteManager2.GetRestrictedURLCharacters(GetShortList)
            ' '%' is first in the full list, so when encoding, existing percent signs are encoded
            ' before later replacements introduce new ones such as '%2f' for '/'.
            If EncodeRestrictedCharacters = True And str <> ";" And str <> "+" And str <> "*" Then
                uBuilder.Replace(str, HttpUtility.UrlEncode(str))
            Else
                ' In the default mode every restricted character is simply deleted, which can
                ' leave double spaces where a separator stood.
                uBuilder.Replace(str, "")
            End If
        Next
        ' A single pass: a run of four spaces shrinks to two, not one.
        uBuilder.Replace("  ", " ")

        Return uBuilder.ToString
    End Function

    ''' <summary>
    ''' Full-list cleaning followed by UrlEncode, which turns remaining spaces into '+'; for example
    ''' 'Ace &amp; Sons' becomes 'Ace+Sons'.
    ''' </summary>
    Public Shared Function GetURLSafeString(ByVal text As String) As String
        Return HttpUtility.UrlEncode(WC_URLRewriteManager2.ClearRestrictedURLCharacters(text, False, False))  ' Use Full List of Restricted Characters
    End Function

    ''' <summary>
    ''' Slug form used for cache file names, legacy targets and redirect URLs. Example: 'Ace -
    ''' Hardware Co.' loses '-' and '.', giving 'Ace  Hardware Co'; the double space collapses,
    ''' spaces become '-', and UrlEncode leaves 'Ace-Hardware-Co'. Original hyphens are removed
    ''' before spaces are converted, and letter case is kept.
    ''' </summary>
    Public Shared Function GetURLSafeStringWithSpaceCharacterReplacement(ByVal text As String) As String
        Return HttpUtility.UrlEncode(WC_URLRewriteManager2.ClearRestrictedURLCharacters(text, False, False).Replace("  ", " ").Replace(" ", WC_URLRewriteManager2.GetCharacterToReplaceSpacesWithInURLPath))  ' Use Full List of Restricted Characters
    End Function

    ''' <summary>
    ''' Builds a T-SQL expression that strips every full-list character from a column by nesting one
    ''' REPLACE per character, so the database compares names in the same cleaned form that
    ''' ClearRestrictedURLCharacters produces. None of the listed characters is a single quote, so
    ''' each literal stays well formed. The expression does not decode or collapse spaces; callers
    ''' remove spaces separately.
    ''' </summary>
    Public Shared Function GetURLSafeSQLFieldValue(ByVal SQLFieldName As String) As String
        Dim strSQLSegment As String = ""
        Try
            For Each str As String In WC_URLRewriteManager2.GetRestrictedURLCharacters()
                ' The first pass wraps the column itself, e.g. REPLACE(Category, '%', ''); each
                ' later pass wraps the expression so far, giving REPLACE(REPLACE(Category, '%',
                ' ''), '&', '') after two characters.
                If strSQLSegment.Trim = "" Then
                    strSQLSegment &= "REPLACE(" & SQLFieldName & ", '" & str & "', '')"
                Else
                    strSQLSegment = "REPLACE(" & strSQLSegment & ", '" & str & "', '')"
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return strSQLSegment
    End Function


    ''' <summary>
    ''' Ensures five shared entries exist in the ASP.NET Cache, creating only missing ones: an empty
    ''' VirtualURLMatchTable memo, the standard category table, EntityDomains, VirtualURLs, and the
    ''' legacy-redirect setting. The four tables get a 20-minute absolute expiry, so database edits
    ''' appear within that window. Outside the version gate or without an HttpContext it does
    ''' nothing.
    ''' </summary>
    Public Shared Sub CreateApplicationURLTablesIfNecessary()
        Try

            ' Every Get...Table accessor calls this first, so the gate also decides whether those
            ' accessors find anything.
            If WC_PageManager.IsCALLANIXVersion2WebsiteImplementation = True Then
                If Not System.Web.HttpContext.Current Is Nothing Then

                    Dim WC_Data As New WC_Data("")
                    WC_Data.SetCommandTimeout(360) 'allow this to run for 6 minutes before it might timeout

                    ' Created empty; AddRowToCommonURLTable appends one row per resolved path and
                    ' host.
                    If System.Web.HttpContext.Current.Cache("WC_VirtualURLMatchTable") Is Nothing Then
                        Dim dtEvents As New DataTable("WC_VirtualURLMatchTable")
                        Dim dcVirtualURL As New DataColumn("VirtualURL", GetType(String))
                        Dim dcActualURL As New DataColumn("ActualURL", GetType(String))
                        Dim dcDomain As New DataColumn("Domain", GetType(String))
                        Dim dcIssue301Redirect As New DataColumn("Issue301Redirect", GetType(Boolean))
                        dtEvents.Columns.Add(dcVirtualURL)
                        dtEvents.Columns.Add(dcActualURL)
                        dtEvents.Columns.Add(dcDomain)
                        dtEvents.Columns.Add(dcIssue301Redirect)

                        ' Absolute expiry computed in UTC with no sliding renewal, so reads do not
                        ' extend its life.
                        System.Web.HttpContext.Current.Cache.Insert("WC_VirtualURLMatchTable", dtEvents, Nothing, DateTime.UtcNow.AddMinutes(20), Cache.NoSlidingExpiration)
                    End If

                    If System.Web.HttpContext.Current.Cache("WC_URLStandardCategoryRouteTable") Is Nothing Then
                        Dim dtStandardCategories As New DataTable
                        Dim WC_CategoryManager As New WC_CategoryManager
                        ' Standard categories come from WC_CategoryManager rather than a query
                        ' here.
                        dtStandardCategories = WC_CategoryManager.GetStandardCategories

                        System.Web.HttpContext.Current.Cache.Insert("WC_URLStandardCategoryRouteTable", dtStandardCategories, Nothing, DateTime.UtcNow.AddMinutes(20), Cache.NoSlidingExpiration, CacheItemPriority.Normal, Nothing)
                    End If

                    'WC_EntityDomainsTable
                    If System.Web.HttpContext.Current.Cache("WC_EntityDomainsTable") Is Nothing Then
                        Dim dtEntityDomains As New DataTable
                        ' The whole EntityDomains table is cached; the constructor and
                        ' GetBatchSettingsByDomain filter it in memory.
                        Dim strSQL As String = "Select * From EntityDomains "

                        'Add the table to the cache.
                        WC_Data.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(dtEntityDomains)
                        System.Web.HttpContext.Current.Cache.Insert("WC_EntityDomainsTable", dtEntityDomains, Nothing, DateTime.UtcNow.AddMinutes(20), Cache.NoSlidingExpiration, CacheItemPriority.Normal, Nothing)
                    End If

                    'WC_CustomVirtualURLsTable
                    If System.Web.HttpContext.Current.Cache("WC_CustomVirtualURLsTable") Is Nothing Then
                        Dim dtCustomVirtualURLs As New DataTable
                        ' Custom URLs for every entity are cached together;
                        ' GetCustomVirtualURLMatchURLID filters by EntityID when matching.
                        Dim strSQL As String = "Select URLID, VirtualPath, ActualPath, EntityID, Issue301Redirect From VirtualURLs "

                        'Add the table to the cache.
                        WC_Data.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(dtCustomVirtualURLs)
                        System.Web.HttpContext.Current.Cache.Insert("WC_CustomVirtualURLsTable", dtCustomVirtualURLs, Nothing, DateTime.UtcNow.AddMinutes(20), Cache.NoSlidingExpiration, CacheItemPriority.Normal, Nothing)
                    End If

                    'WC_SEO_EnableLegacyURLRedirects
                    If System.Web.HttpContext.Current.Cache("WC_SEO_EnableLegacyURLRedirects") Is Nothing Then
                        Dim bolEnableLegacyURLRedirect As Boolean = False
                        ' Reads the first Settings row's SEO_DisableLegacyURLRedirects column as
                        ' Boolean and stores that value unchanged under this key, which is then
                        ' inserted without an expiry; EnableSEOLegacyRedirects returns it and
                        ' GetURLToExecute runs legacy matching when it is True.
                        bolEnableLegacyURLRedirect = WC_Data.ExecuteScalarCommand("Select top 1 SEO_DisableLegacyURLRedirects From Settings", WC_Data.ExpectedType.BooleanType, Nothing, Nothing)

                        'Add to cache if setting has been changed from true (enable) to false (disable)
                        System.Web.HttpContext.Current.Cache.Insert("WC_SEO_EnableLegacyURLRedirects", bolEnableLegacyURLRedirect)
                    End If

                    WC_Data.Dispose()

                End If
            End If
        Catch ex As Exception
            Throw New Exception("Error trying to create CreateApplicationRouteTableIfNecessary.  " & ex.Message)
        End Try
    End Sub

#End Region

#Region " Dynamic Path Conversion Methods "
    ''' <summary>
    ''' Returns the shared memo table from the cache; the object is the cached instance, so changes
    ''' to it are seen by every request.
    ''' </summary>
    Public Function GetCommonURLTable() As DataTable
        Dim WC_CommonVirtualURLs As New DataTable
        Try

            CreateApplicationURLTablesIfNecessary()
            ' A plain cache read; the result is Nothing if the entry disappears between creation
            ' and this read.
            WC_CommonVirtualURLs = System.Web.HttpContext.Current.Cache("WC_VirtualURLMatchTable")

        Catch ex As Exception
            Throw New Exception("Error attempting to call GetCommonURLTable.  " & ex.Message)
        End Try
        Return WC_CommonVirtualURLs
    End Function

    ''' <summary>
    ''' Records a resolved request so a later identical path, query and host is answered from the
    ''' memo without the full lookup sequence. Rows are appended without a duplicate check.
    ''' </summary>
    Public Sub AddRowToCommonURLTable(VirtualURL As String, ActualURL As String, Domain As String, Issue301Redirect As Boolean)
        Try

            CreateApplicationURLTablesIfNecessary()
            ' The table is fetched after making sure it exists, and the new row is built from its
            ' schema.
            Dim WC_VirtualURLMatchTable As DataTable = System.Web.HttpContext.Current.Cache("WC_VirtualURLMatchTable")
            Dim rowVirtualMatchURL As DataRow = WC_VirtualURLMatchTable.NewRow()

            rowVirtualMatchURL("VirtualURL") = VirtualURL
            rowVirtualMatchURL("ActualURL") = ActualURL
            rowVirtualMatchURL("Domain") = Domain
            rowVirtualMatchURL("Issue301Redirect") = Issue301Redirect

            ' Appends are synchronized on the collection's SyncRoot because concurrent requests
            ' add to the same shared table.
            SyncLock WC_VirtualURLMatchTable.Rows.SyncRoot
                WC_VirtualURLMatchTable.Rows.Add(rowVirtualMatchURL)
            End SyncLock

            ' Assigning through the Cache indexer re-inserts the entry with no expiration, which
            ' replaces the 20-minute absolute expiry set when the table was created.
            System.Web.HttpContext.Current.Cache("WC_VirtualURLMatchTable") = WC_VirtualURLMatchTable
        Catch ex As Exception
            Throw New Exception("Error attempting to call AddRowToCommonURLTable.  " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the cached EntityDomains table, or a new empty table when the entry is missing, so
    ''' callers looping over its rows simply find no domains.
    ''' </summary>
    Public Function GetEntityDomainsTable() As DataTable
        Dim dtEntityDomains As New DataTable
        Try
            CreateApplicationURLTablesIfNecessary()

            ' The Is Nothing guard is what allows an empty table to be returned instead of
            ' Nothing.
            If Not System.Web.HttpContext.Current.Cache("WC_EntityDomainsTable") Is Nothing Then
                dtEntityDomains = System.Web.HttpContext.Current.Cache("WC_EntityDomainsTable")
            End If

        Catch ex As Exception
            Throw New Exception("Error attempting to call GetCategoryRouteTable.  " & ex.Message)
        End Try
        Return dtEntityDomains
    End Function

    ''' <summary>
    ''' Returns the cached standard category table used for category route matching and names.
    ''' </summary>
    Public Function GetStandardCategoryRouteTable() As DataTable
        Dim WC_URLStandardCategoryRoute As New DataTable
        Try

            CreateApplicationURLTablesIfNecessary()
            WC_URLStandardCategoryRoute = System.Web.HttpContext.Current.Cache("WC_URLStandardCategoryRouteTable")

        Catch ex As Exception
            Throw New Exception("Error attempting to call GetStandardCategoryRouteTable.  " & ex.Message)
        End Try
        Return WC_URLStandardCategoryRoute
    End Function

    ''' <summary>
    ''' Returns the cached VirtualURLs table holding URLID, VirtualPath, ActualPath, EntityID and
    ''' Issue301Redirect for every entity.
    ''' </summary>
    Public Function GetCustomVirtualURLsTable() As DataTable
        Dim WC_CustomVirtualURL As New DataTable
        Try

            CreateApplicationURLTablesIfNecessary()
            WC_CustomVirtualURL = System.Web.HttpContext.Current.Cache("WC_CustomVirtualURLsTable")

        Catch ex As Exception
            Throw New Exception("Error attempting to call WC_CustomVirtualURLsTable.  " & ex.Message)
        End Try
        Return WC_CustomVirtualURL
    End Function

    ''' <summary>
    ''' Builds, on every call, a table of old directory URLs (OLDURL) and their replacements
    ''' (NEWURL): one query maps category and subcategory IDs to their names, then six fixed rows
    ''' cover the start page, the category list and new members, each with and without the /callanix
    ''' prefix. GetLegacyURLMatchURL scans it for an exact match.
    ''' </summary>
    Public Function GetLegacyURLTable() As DataTable
        'Should never change due to recent legacy conversions to series in Live 2015 so only add to the collection and never reload it.
        Dim WC_LegacyURLTable As New DataTable

        Try
            ' old style rewrites start with /external/wcpages. 
            ' new style rewrites start with /WC/external/wcpages

            Dim source As XElement = _
 <xml>
Select Distinct '/callanix/external/wcpages/wcdirectory/directory.aspx?categoryid=' + cast(ListingCategory_CategoryID as nvarchar(50)) as OLDURL, '/' + lower(ListingCategory_Category) as NewURL From Category_View Where not(LTRIM(RTRIM(ListingCategory_Category)) = '') 
UNION ALL
Select Distinct '/external/wcpages/wcdirectory/directory.aspx?categoryid=' + cast(ListingCategory_CategoryID as nvarchar(50))as OLDURL, '/' + lower(ListingCategory_Category) as NewURL From Category_View Where not(LTRIM(RTRIM(ListingCategory_Category)) = '')
UNION ALL
Select Distinct '/callanix/external/wcpages/wcdirectory/directory.aspx?subcategoryid=' + cast(ListingSubCategory_SubCategoryID as nvarchar(50)) as OLDURL, '/' + lower(ListingSubCategory_SubCategory) as NewURL From Category_View Where not(LTRIM(RTRIM(ListingSubCategory_SubCategory)) = '')
UNION ALL
Select Distinct '/external/wcpages/wcdirectory/directory.aspx?subcategoryid=' + cast(ListingSubCategory_SubCategoryID as nvarchar(50))as OLDURL, '/' + lower(ListingSubCategory_SubCategory) as NewURL From Category_View Where not(LTRIM(RTRIM(ListingSubCategory_SubCategory)) = '')
            </xml>

            ' XElement.Value returns the literal's inner text, which is the SQL statement.
            Dim strSQL As String = source.Value

            Dim WC_Data As New WC_Data("")
            ' The query's rows land in the table under its OLDURL and NEWURL aliases.
            WC_Data.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(WC_LegacyURLTable)
            WC_Data.Dispose()
            'Encodes the newurl to use the same characters as our virtual urls will
            'for the caller.
            For Each r In WC_LegacyURLTable.Rows
                ' Slugging removes '/' because it is a restricted character: '/plumbing supplies'
                ' becomes 'plumbing-supplies'. GetURLToExecute puts the leading slash back before
                ' redirecting.
                r("NEWURL") = WC_URLRewriteManager2.GetURLSafeStringWithSpaceCharacterReplacement(r("NEWURL").ToString)
            Next
            ' Fixed rows are added after the slug loop, so their NewUrl values keep slashes and
            ' query strings. 'OldUrl' and 'NewUrl' reach the OLDURL and NEWURL columns because
            ' DataTable column lookup falls back to a case-insensitive match.
            Dim rowDirectoryStartPage As DataRow = WC_LegacyURLTable.NewRow
            rowDirectoryStartPage("OldUrl") = "/callanix/external/wcpages/wcdirectory/directorystartpage.aspx"
            rowDirectoryStartPage("NewUrl") = "/search"
            WC_LegacyURLTable.Rows.Add(rowDirectoryStartPage)
            rowDirectoryStartPage = WC_LegacyURLTable.NewRow
            rowDirectoryStartPage("OldUrl") = "/external/wcpages/wcdirectory/directorystartpage.aspx"
            rowDirectoryStartPage("NewUrl") = "/search"
            WC_LegacyURLTable.Rows.Add(rowDirectoryStartPage)

            Dim rowAllCategories As DataRow = WC_LegacyURLTable.NewRow
            ' The capital D does not prevent a match, since GetLegacyURLMatchURL lowercases OLDURL
            ' before comparing.
            rowAllCategories("OldUrl") = "/callanix/external/wcpages/wcdirectory/Directory.aspx?action=catlist"
            rowAllCategories("NewUrl") = "/allcategories"
            WC_LegacyURLTable.Rows.Add(rowAllCategories)
            rowAllCategories = WC_LegacyURLTable.NewRow
            rowAllCategories("OldUrl") = "/external/wcpages/wcdirectory/Directory.aspx?action=catlist"
            rowAllCategories("NewUrl") = "/allcategories"
            WC_LegacyURLTable.Rows.Add(rowAllCategories)

            Dim rowNewMembers As DataRow = WC_LegacyURLTable.NewRow
            rowNewMembers("OldUrl") = "/callanix/external/wcpages/wcdirectory/directory.aspx?action=newmembers"
            rowNewMembers("NewUrl") = "/directory/results.aspx?newmembersearch=true"
            WC_LegacyURLTable.Rows.Add(rowNewMembers)
            rowNewMembers = WC_LegacyURLTable.NewRow
            rowNewMembers("OldUrl") = "/external/wcpages/wcdirectory/directory.aspx?action=newmembers"
            rowNewMembers("NewUrl") = "/directory/results.aspx?newmembersearch=true"
            WC_LegacyURLTable.Rows.Add(rowNewMembers)


        Catch ex As Exception
            Throw New Exception("Error attempting to call WC_LegacyURLTable.  " & ex.Message)
        End Try

        Return WC_LegacyURLTable

    End Function

    ''' <summary>
    ''' Returns the cached legacy-redirect setting after making sure the entries exist; a missing
    ''' entry converts to False.
    ''' </summary>
    Public Function EnableSEOLegacyRedirects() As Boolean
        Dim EnableSEOLegacyRedirect As Boolean = False
        Try
            CreateApplicationURLTablesIfNecessary()
            EnableSEOLegacyRedirect = System.Web.HttpContext.Current.Cache("WC_SEO_EnableLegacyURLRedirects")
        Catch ex As Exception
            Throw ex
        End Try
        Return EnableSEOLegacyRedirect
    End Function

    ''' <summary>
    ''' Per-request entry point: refuses form-field names posted in the query string, leaves
    ''' handler, service and report requests alone, computes the target (or keeps the raw URL for an
    ''' existing file), swaps in mobile pages, runs query-string cache commands for non-crawlers,
    ''' rewrites the path, then writes optional debug output. Only InvalidOperationException leaves
    ''' this method; other exceptions are caught, and a thread abort from an ended response is still
    ''' re-raised by the runtime after its catch block.
    ''' </summary>
    Public Sub ReWriteURL()


        Try
            If Not System.Web.HttpContext.Current Is Nothing Then

                ' The context is captured once; later code mixes this variable with direct
                ' HttpContext.Current reads, which refer to the same request.
                Dim _context As System.Web.HttpContext = System.Web.HttpContext.Current

                ' Query strings carrying the __VIEWSTATEGENERATOR field are refused with
                ' InvalidOperationException, which the outer handler rethrows to the caller.
                If WC_QueryStringHelper.GetQueryStringParameterValueIfExists("__VIEWSTATEGENERATOR", WC_QueryStringHelper.ExpectedType.StringType, "") <> "" Then
                    Throw New InvalidOperationException("Invalid query string value submitted")
                End If

                ' A query containing a ctl00$content control name is refused the same way.
                If System.Web.HttpContext.Current.Request.Url.Query.ToLower.Contains("ctl00$content") Then
                    Throw New InvalidOperationException("Invalid query string value submitted")
                End If

                If WC_PageManager.IsCALLANIXVersion2WebsiteImplementation Then

                    ' Lowercased, trimmed copies of the path and raw URL; the debug output and
                    ' EditPage handling use these.
                    Dim strOrigPath As String = _context.Request.Path.ToLower.Trim
                    Dim strOrigRawURL As String = _context.Request.RawUrl.ToLower.Trim
                    ' The extension decides the early exits below and is '' for extension-less
                    ' paths.
                    Dim strExt As String = System.IO.Path.GetExtension(strOrigPath).Trim.ToLower
                    Dim strRequestingHost As String = _context.Request.Url.Host.Trim.ToLower
                    Dim bolMatchingFileExists As Boolean
                    bolMatchingFileExists = False

                    ' Raw URLs starting with /webclient skip the physical-file check and therefore
                    ' always go through GetURLToExecute.
                    If Not _context.Request Is Nothing AndAlso Not _context.Request.RawUrl.ToLower.Trim.StartsWith("/webclient") Then bolMatchingFileExists = IO.File.Exists(_context.Server.MapPath(strOrigPath))

                    If strOrigPath.Contains("crystalimagehandler.aspx") = True Then
                        'the request is a crystal reports image and should be immediately handled
                        Exit Sub
                    End If

                    If strOrigPath.ToLower.Trim.Contains(".asmx") = True Then
                        'The request if for and ASMX web service and should be immediately handled
                        Exit Sub
                    End If

                    If strExt = ".axd" Then
                        'The request is an AXD request and should be immediately handled
                        Exit Sub
                    End If

                    If strExt = ".rpt" Then
                        'The request is a Crystal Report request and shoulde be immediately handled
                        Exit Sub
                    End If

                    Dim strReWritingPath As String = ""

                    Dim bolAllowLegacyUrlFix As Boolean = False
                    ' URLs containing 'eventsubmission' go through GetURLToExecute even when the
                    ' file exists, so its /atlas/ event submission redirect can apply.
                    If _context.Request.RawUrl.ToLower.Contains("eventsubmission") Then
                        bolAllowLegacyUrlFix = True
                    End If

                    ' An existing physical file is served under its own raw URL, query string
                    ' included.
                    If bolMatchingFileExists = True AndAlso Not bolAllowLegacyUrlFix = True Then
                        strReWritingPath = _context.Request.RawUrl.Trim
                    Else
                        ' Everything else is resolved by the lookup sequence; the result is ''
                        ' when that method already redirected or wrote the response.
                        strReWritingPath = GetURLToExecute(_context.Request.Url)
                    End If


                    If WC_MobileDeviceHelper.IsMobileDevice = True Then
                        'Add pages we want to redirect to their mobile counterparts
                        Dim arrMobileRewritePages As New Generic.List(Of String)
                        ' Contains is used below, so any target containing one of these names
                        ' qualifies, including longer names such as 'allcategories.aspx'.
                        arrMobileRewritePages.Add("index.aspx")
                        arrMobileRewritePages.Add("search.aspx")
                        arrMobileRewritePages.Add("results.aspx")
                        arrMobileRewritePages.Add("categories.aspx")
                        arrMobileRewritePages.Add("listing.aspx")

                        Dim bolMobileRewritePage As Boolean = False

                        'Check to see if ReWriting path contains or needs to contain an option mobile path
                        'versus a standard path
                        If Not strReWritingPath.ToLower.Contains("_mobile.aspx") Then
                            ' Targets that already contain '_mobile.aspx' are left alone, which
                            ' prevents a second substitution.
                            For Each strPage As String In arrMobileRewritePages
                                If strReWritingPath.ToLower.Contains(strPage) Then
                                    bolMobileRewritePage = True
                                End If
                            Next
                        End If

                        If bolMobileRewritePage = True Then
                            Try
                                ' A failing mobile lookup keeps the desktop target.
                                strReWritingPath = WC_MobileDeviceHelper.GetMobileVersionOfURL(strReWritingPath)
                            Catch ex As Exception
                                ' ignored
                            End Try
                        End If
                    End If


                    ' Command parameters are examined only when the request has a query string,
                    ' and never for crawlers.
                    If Not _context.Request.Url.Query = "" Then
                        'Request contains query string parameters that dictate additional actions

                        'Check for a clear cache command.
                        If IsCrawlerRequest(_context) Then
                            'do not do anything when the request is from a search engine
                        Else
                            ' ClearCache, UpdateCache and ClearAllCachedLayouts call the same
                            ' method, so a request with several of them clears the folder several
                            ' times.
                            If WC_QueryStringHelper.GetQueryStringParameterValueIfExists("ClearCache", WC_QueryStringHelper.ExpectedType.BooleanType, "") Then
                                'This task will be executed for each of the 3 different storage methods for locally cached pages
                                ClearCache()
                            End If

                            If WC_QueryStringHelper.GetQueryStringParameterValueIfExists("UpdateCache", WC_QueryStringHelper.ExpectedType.BooleanType, "") Then
                                ClearCache()
                            End If


                            'Check for clear all locally cached layouts.  When implemented, regardless of the location, using Local Output Caching, WC_Layouts will be updated automaitically
                            'based on the actual modified date.  This command is helpful for when we need to expire any locally cached data based and need to recache from the Db.
                            If WC_QueryStringHelper.GetQueryStringParameterValueIfExists("ClearAllCachedLayouts", WC_QueryStringHelper.ExpectedType.BooleanType, "") Then
                                'This task will only occur for the locally cached pages.
                                ClearCache()
                            End If

                            'Check to see it's a clear template cache request
                            If WC_QueryStringHelper.GetQueryStringParameterValueIfExists("ClearTemplateCache", WC_QueryStringHelper.ExpectedType.BooleanType, "") Then
                                ' Rebuilds master page themes; it runs alongside any other
                                ' commands in the same query string.
                                WC_MasterPageManager.UpdateMasterPageThemes()
                            End If

                            If WC_QueryStringHelper.GetQueryStringParameterValueIfExists("ClearSystemURLCache", WC_QueryStringHelper.ExpectedType.BooleanType, "") Then
                            End If

                            'Check for specific systemURLCache clear cache commands.
                            If WC_QueryStringHelper.GetQueryStringParameterValueIfExists("ClearListingSystemURLCache", WC_QueryStringHelper.ExpectedType.BooleanType, "") Then
                                ' Each system URL cache clear is independent and handled by
                                ' WC_SystemURLCacheManager.
                                WC_SystemURLCacheManager.ClearListingSystemURLCache()
                            End If

                            If WC_QueryStringHelper.GetQueryStringParameterValueIfExists("ClearResultsSystemURLCache", WC_QueryStringHelper.ExpectedType.BooleanType, "") Then
                                WC_SystemURLCacheManager.ClearResultsSystemURLCache()
                            End If

                            If WC_QueryStringHelper.GetQueryStringParameterValueIfExists("ClearEventsSystemURLCache", WC_QueryStringHelper.ExpectedType.BooleanType, "") Then
                                WC_SystemURLCacheManager.ClearEventsSystemURLCache()
                            End If

                            If WC_QueryStringHelper.GetQueryStringParameterValueIfExists("BuildRedirectSystemURLCache", WC_QueryStringHelper.ExpectedType.BooleanType, "") Then
                                Dim WC_SystemURLCacheManager As New WC_SystemURLCacheManager
                                ' A fresh manager builds the legacy redirect rows; the local
                                ' variable shares its name with the type used on the lines above.
                                WC_SystemURLCacheManager.CreateWLLLegacyRedirects()
                            End If

                            ' Set when any directory page cache command ran; such requests receive
                            ' an empty response instead of a page.
                            Dim bol As Boolean = False


                            If WC_QueryStringHelper.GetQueryStringParameterValueIfExists("ClearDirectoryPageCache", WC_QueryStringHelper.ExpectedType.BooleanType, "") Then
                                ' The temp folder is resolved here, on the request thread, and
                                ' passed in, because the clears run later as background work items
                                ' without an HttpContext. Each clear also applies its own
                                ' throttle.
                                ClearDirectoryCache(GetTmpDirectoryPath)
                                bol = True
                            End If

                            ' ID parameters are read as numbers; only values above 0 trigger a
                            ' clear, and the value is read a second time to pass it on.
                            If CInt(WC_QueryStringHelper.GetQueryStringParameterValueIfExists("ClearListingPageCache", WC_QueryStringHelper.ExpectedType.NumberType, "")) > 0 Then
                                ClearListingCache(CInt(WC_QueryStringHelper.GetQueryStringParameterValueIfExists("ClearListingPageCache", WC_QueryStringHelper.ExpectedType.NumberType, "")), GetTmpDirectoryPath)
                                bol = True
                            End If

                            If CInt(WC_QueryStringHelper.GetQueryStringParameterValueIfExists("ClearCategoryPageCache", WC_QueryStringHelper.ExpectedType.NumberType, "")) > 0 Then
                                ClearCategoryCache(CInt(WC_QueryStringHelper.GetQueryStringParameterValueIfExists("ClearCategoryPageCache", WC_QueryStringHelper.ExpectedType.NumberType, "")), GetTmpDirectoryPath)
                                bol = True
                            End If

                            If CInt(WC_QueryStringHelper.GetQueryStringParameterValueIfExists("ClearSubCategoryPageCache", WC_QueryStringHelper.ExpectedType.NumberType, "")) > 0 Then
                                ClearSubCategoryCache(CInt(WC_QueryStringHelper.GetQueryStringParameterValueIfExists("ClearSubCategoryPageCache", WC_QueryStringHelper.ExpectedType.NumberType, "")), GetTmpDirectoryPath)
                                bol = True
                            End If

                            If WC_QueryStringHelper.GetQueryStringParameterValueIfExists("ClearDirectoryMapPageCache", WC_QueryStringHelper.ExpectedType.BooleanType, "") Then
                                ClearDirectoryMapCache(GetTmpDirectoryPath)
                                bol = True
                            End If

                            If WC_QueryStringHelper.GetQueryStringParameterValueIfExists("ClearDirectoryDirectionsPageCache", WC_QueryStringHelper.ExpectedType.BooleanType, "") Then
                                ClearDirectoryDirectionsCache(GetTmpDirectoryPath)
                                bol = True
                            End If

                            If WC_QueryStringHelper.GetQueryStringParameterValueIfExists("ClearDirectoryNewMembersPageCache", WC_QueryStringHelper.ExpectedType.BooleanType, "") Then
                                ClearDirectoryNewMembersCache(GetTmpDirectoryPath)
                                bol = True
                            End If

                            If WC_QueryStringHelper.GetQueryStringParameterValueIfExists("ClearLocationResultsCache", WC_QueryStringHelper.ExpectedType.BooleanType, "") Then
                                ClearLocationResultsCache(GetTmpDirectoryPath)
                                bol = True
                            End If

                            If bol = True Then
                                ' Ends the response with an empty body; Response.End raises a
                                ' thread abort that the outer catch absorbs, so Exit Sub only runs
                                ' if ending returns normally.
                                _context.Response.Write("")
                                _context.Response.Flush()
                                _context.Response.End()
                                Exit Sub
                            End If

                            'Check for the EditPage request to edit a page using the Belbenix Layout Editor
                            If WC_QueryStringHelper.GetQueryStringParameterValueIfExists("EditPage", WC_QueryStringHelper.ExpectedType.BooleanType, strOrigRawURL) Then
                                ' The layout editor receives the resolved page path, made
                                ' '~'-relative, and the original URL, both without query strings;
                                ' the redirect ends the request before rewriting.
                                Dim strOriginalPagePath As String = WC_QueryStringHelper.GetURLWithoutQueryString(strReWritingPath)
                                Dim strOriginalPageURL As String = WC_QueryStringHelper.GetURLWithoutQueryString(strOrigRawURL)
                                If strOriginalPagePath.StartsWith("~") = False Then strOriginalPagePath = "~" & strOriginalPagePath
                                Dim strLayoutEditorPath As String = "~/external/wcpages/wcadmin/layouteditor.aspx"

                                strLayoutEditorPath = WC_QueryStringHelper.AppendQueryStringParameterToURL(strLayoutEditorPath, "PageVirtualPath", strOriginalPagePath)
                                strLayoutEditorPath = WC_QueryStringHelper.AppendQueryStringParameterToURL(strLayoutEditorPath, "PageURL", strOriginalPageURL)
                                _context.Response.Redirect(strLayoutEditorPath)
                            End If
                        End If

                    End If

                    ' Rewriting comes after the command handling, so requests ended or redirected
                    ' above are never rewritten.
                    ReWritePath(strReWritingPath, _context)

                    'Check for show cache size command
                    If WC_QueryStringHelper.GetQueryStringParameterValueIfExists("ShowCacheSize", WC_QueryStringHelper.ExpectedType.BooleanType, strOrigRawURL) Then

                        Dim strDebug As String
                        ' Reports the cache item count and the limits the Cache object computed;
                        ' dividing by 1048576 turns bytes into megabytes.
                        _context.Response.Write("<br /><br /><b>Webiste Cache Item Count:  " & _context.Cache.Count.ToString & "<br /><b>")
                        strDebug = "Remove items form cache at x % of physical memory:  " & _context.Cache.EffectivePercentagePhysicalMemoryLimit.ToString & "%"
                        Dim strDebug2 As String = "Memory avail for the cache:  " & (_context.Cache.EffectivePrivateBytesLimit / 1048576).ToString & " MB"
                        _context.Response.Write("<br />" & strDebug & "<br />" & strDebug2)
                    End If

                    ' The debug block requires the ShowActualURL parameter to be present;
                    ' ShowCommonVirtualURLS and ShowCustomVirtualURLS are only honoured inside it,
                    ' even when ShowActualURL itself is false.
                    If WC_QueryStringHelper.QueyrstringParameterExists("ShowActualURL", strOrigRawURL) = True Then
                        If WC_QueryStringHelper.GetQueryStringParameterValueIfExists("ShowActualURL", WC_QueryStringHelper.ExpectedType.BooleanType, strOrigRawURL) Then
                            ' Every echoed value passes through HtmlEncode before being written
                            ' into the response.
                            _context.Response.Write("<b>Executing URL:<br />" & HttpUtility.HtmlEncode(strReWritingPath) & "</b>")
                            _context.Response.Write("<br /><br /><b>Host:<br />" & HttpUtility.HtmlEncode(System.Web.HttpContext.Current.Request.Url.Host.ToLower.Trim) & "</b>")
                            _context.Response.Write("<br /><br /><b>Path From Root To Pages Folder:<br />" & HttpUtility.HtmlEncode(mstr_PathFromRootToPagesFolder) & "</b>")
                            _context.Response.Write("<br /><br /><b>Entity Domain ID:<br />" & mint_EntityID.ToString & "</b>")
                            ' Shows an http URL built from host and path with spaces removed,
                            ' whatever the actual scheme.
                            _context.Response.Write("<br /><br /><b>Fully qualified current request:<br />" & HttpUtility.HtmlEncode("http://" & strRequestingHost & strOrigPath.Replace(" ", "")) & "</b>")
                            _context.Response.Write("<br /><br /><b>Url.AbsolutePath:<br />" & HttpUtility.HtmlEncode(System.Web.HttpContext.Current.Request.Url.AbsolutePath) & "</b>")
                            _context.Response.Write("<br /><br /><b>Url.AbsoluteUri:<br />" & HttpUtility.HtmlEncode(System.Web.HttpContext.Current.Request.Url.AbsoluteUri) & "</b>")
                            _context.Response.Write("<br /><br /><b>Url.Authority:<br />" & HttpUtility.HtmlEncode(System.Web.HttpContext.Current.Request.Url.Authority) & "</b>")
                            _context.Response.Write("<br /><br /><b>Url.OriginalString:<br />" & HttpUtility.HtmlEncode(System.Web.HttpContext.Current.Request.Url.OriginalString) & "</b>")
                            _context.Response.Write("<br /><br /><b>Url.UserInfo:<br />" & HttpUtility.HtmlEncode(System.Web.HttpContext.Current.Request.Url.UserInfo) & "</b>")
                            _context.Response.Write("<br /><br /><b>AbsolutePath:<br />" & HttpUtility.HtmlEncode(System.Web.HttpContext.Current.Request.ApplicationPath) & "</b>")
                            _context.Response.Write("<br /><br /><b>Browser:<br />" & HttpUtility.HtmlEncode(System.Web.HttpContext.Current.Request.Browser.ToString) & "</b>")
                            _context.Response.Write("<br /><br /><b>CurrentExecutionFilePath:<br />" & HttpUtility.HtmlEncode(System.Web.HttpContext.Current.Request.CurrentExecutionFilePath) & "</b>")
                            _context.Response.Write("<br /><br /><b>CurrentExecutionFilePathExtension:<br />" & HttpUtility.HtmlEncode(System.Web.HttpContext.Current.Request.CurrentExecutionFilePathExtension) & "</b>")
                            _context.Response.Write("<br /><br /><b>FilePath:<br />" & HttpUtility.HtmlEncode(System.Web.HttpContext.Current.Request.FilePath) & "</b>")
                            _context.Response.Write("<br /><br /><b>HttpMethod:<br />" & HttpUtility.HtmlEncode(System.Web.HttpContext.Current.Request.HttpMethod) & "</b>")
                            _context.Response.Write("<br /><br /><b>IsSecureConnection:<br />" & System.Web.HttpContext.Current.Request.IsSecureConnection & "</b>")
                            _context.Response.Write("<br /><br /><b>Path:<br />" & HttpUtility.HtmlEncode(System.Web.HttpContext.Current.Request.Path) & "</b>")
                            _context.Response.Write("<br /><br /><b>PhysicalApplicationPath:<br />" & HttpUtility.HtmlEncode(System.Web.HttpContext.Current.Request.PhysicalApplicationPath) & "</b>")
                            _context.Response.Write("<br /><br /><b>RequestType:<br />" & HttpUtility.HtmlEncode(System.Web.HttpContext.Current.Request.RequestType) & "</b>")
                            _context.Response.Write("<br /><br /><b>RawUrl:<br />" & HttpUtility.HtmlEncode(System.Web.HttpContext.Current.Request.RawUrl) & "</b>")
                            _context.Response.Write("<br /><br /><b>Url:<br />" & HttpUtility.HtmlEncode(System.Web.HttpContext.Current.Request.Url.ToString) & "</b>")
                            _context.Response.Write("<br /><br /><b>UserAgent:<br />" & HttpUtility.HtmlEncode(System.Web.HttpContext.Current.Request.UserAgent) & "</b>")
                            _context.Response.Write("<br /><br /><b>UserHostAddress:<br />" & HttpUtility.HtmlEncode(System.Web.HttpContext.Current.Request.UserHostAddress) & "</b>")
                            _context.Response.Write("<br /><br /><b>UserHostName:<br />" & HttpUtility.HtmlEncode(System.Web.HttpContext.Current.Request.UserHostName) & "</b>")
                            _context.Response.Write("<br /><br /><b>Path from Root to Pages Folder:<br />" & HttpUtility.HtmlEncode(mstr_PathFromRootToPagesFolder) & "</b>")
                        End If
                        If WC_QueryStringHelper.GetQueryStringParameterValueIfExists("ShowCommonVirtualURLS", WC_QueryStringHelper.ExpectedType.BooleanType, strOrigRawURL) Then
                            _context.Response.Write("<br /><br /><b>Virtual URLs:<br /><b>")
                            Dim dtCommonURLTable As DataTable = GetCommonURLTable()
                            Dim rowVirtualURL As DataRow
                            ' Lists every memo row for all hosts, not only the current one.
                            For Each rowVirtualURL In dtCommonURLTable.Rows
                                _context.Response.Write("<br />" & HttpUtility.HtmlEncode(rowVirtualURL("VirtualURL").ToString.ToLower.Trim.Replace(" ", "")) & "  -  " & HttpUtility.HtmlEncode(rowVirtualURL("ActualURL").ToString) & "   -  Domain:  " & HttpUtility.HtmlEncode(rowVirtualURL("Domain").ToString.ToLower) & "   -  301 Redirect:  " & HttpUtility.HtmlEncode(rowVirtualURL("Issue301Redirect").ToString.ToLower))
                            Next
                        End If

                        If WC_QueryStringHelper.GetQueryStringParameterValueIfExists("ShowCustomVirtualURLS", WC_QueryStringHelper.ExpectedType.BooleanType, strOrigRawURL) Then
                            _context.Response.Write("<br /><br /><b>Custom Virtual URLs:<br /><b>")
                            Dim dtCustomVirtualURLTable As DataTable = GetCustomVirtualURLsTable()
                            Dim rowVirtualURL As DataRow
                            ' Lists custom URLs for all entities together with their EntityID.
                            For Each rowVirtualURL In dtCustomVirtualURLTable.Rows
                                _context.Response.Write("<br />" & HttpUtility.HtmlEncode(rowVirtualURL("VirtualPath").ToString.ToLower.Trim.Replace(" ", "")) & "  -  " & HttpUtility.HtmlEncode(rowVirtualURL("ActualPath").ToString) & "   -  EntityID:  " & HttpUtility.HtmlEncode(rowVirtualURL("EntityID").ToString.ToLower))
                            Next
                        End If

                    End If

                End If

            End If
        Catch ex As InvalidOperationException
            ' Only the query-string refusals propagate to the caller.
            Throw ex
        Catch ex As System.Threading.ThreadAbortException
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Deletes generated files in /external/wccontrols/tmp/ at once on the request thread
    ''' (controls, data, archives and temporary images), then clears pages cached by WC_CachedPage.
    ''' Unlike the directory clears it has no throttle and ignores DirectoryCacheDisabled.
    ''' </summary>
    Public Sub ClearCache()

        'This is the main folder where webpages cached to a local folder are.  
        Dim tmpDir As New System.IO.DirectoryInfo(System.Web.HttpContext.Current.Server.MapPath("/external/wccontrols/tmp/"))

        Dim File As System.IO.FileInfo
        ' Each file type gets its own GetFiles pass, and every deletion goes through the shared
        ' lock.
        For Each File In tmpDir.GetFiles("*.ascx")
            DeleteCacheFile(File)
        Next

        ' On Windows, a pattern with a three-character extension such as '*.xml' also matches
        ' longer extensions that begin with it.
        For Each File In tmpDir.GetFiles("*.xml")
            DeleteCacheFile(File)
        Next

        For Each File In tmpDir.GetFiles("*.json")
            DeleteCacheFile(File)
        Next

        For Each File In tmpDir.GetFiles("*.zip")
            DeleteCacheFile(File)
        Next

        For Each File In tmpDir.GetFiles("*.jpg")
            ' The test runs on FullName, the whole path, not only the file name.
            If File.FullName.ToString.ToLower.Contains("tmp_") = True Then
                'only clear icon files
                DeleteCacheFile(File)
            End If
        Next

        For Each File In tmpDir.GetFiles("*.jpeg")
            ' Either spelling in the path selects the file.
            If File.FullName.ToString.ToLower.Contains("tmpimageverifer") = True Or File.FullName.ToString.ToLower.Contains("tmpimageverifier") = True Then
                'only clear register image files
                DeleteCacheFile(File)
            End If
        Next

        For Each File In tmpDir.GetFiles("*.gif")
            If File.FullName.ToString.ToLower.Contains("tmp_") = True Then
                'only clear icon files
                DeleteCacheFile(File)
            End If
        Next

        ' Pages cached through WC_CachedPage are cleared last, after the folder files.
        Dim cache As New WC_CachedPage
        cache.ClearCachedPages(True)
    End Sub

    ''' <summary>
    ''' Physical path of the temp folder that holds cached pages; Server.MapPath needs a live
    ''' HttpContext, so callers evaluate it before queuing work.
    ''' </summary>
    Private Function GetTmpDirectoryPath() As String
        Return System.Web.HttpContext.Current.Server.MapPath("/external/wccontrols/tmp/")
    End Function

    ''' <summary>
    ''' Queues deletion of every .htm, .xml and .redirect file in the given folder, at most once per
    ''' throttle window. Calls inside the window are dropped rather than deferred.
    ''' </summary>
    Public Sub ClearDirectoryCache(cacheDirectoryPath As String)

        ' When directory caching is disabled the method returns without touching the gate.
        If DirectoryCacheDisabled() Then
            Exit Sub
        End If

        ' Example: a call at time T sets the gate to T plus 2 minutes; a call one minute later
        ' returns without queuing, and one at T plus 2 minutes queues again.
        If Date.Compare(Date.Now, _clearDirectoryCacheAllowRunDateTime) >= 0 Then
            'Only run if the clear allowed run data time is in the past
            _clearDirectoryCacheAllowRunDateTime = Date.Now.AddMinutes(_defaultCahceClearWaitMinutes)
            ' QueueBackgroundWorkItem runs the deletion after this method returns and lets ASP.NET
            ' delay shutdown for it; ct is the shutdown token.
            HostingEnvironment.QueueBackgroundWorkItem(Sub(ct)
                                                           ' The folder path was captured from the caller
                                                           ' because the work item has no request context of
                                                           ' its own.
                                                           Dim tmpDir As New System.IO.DirectoryInfo(cacheDirectoryPath)
                                                           Dim File As System.IO.FileInfo

                                                           ' Clear Directory Home Cached Layout
                                                           For Each File In tmpDir.GetFiles("*.htm")
                                                               DeleteCacheFile(File)
                                                           Next

                                                           ' Clear Directory Home Cached Layout
                                                           For Each File In tmpDir.GetFiles("*.xml")
                                                               DeleteCacheFile(File)
                                                           Next

                                                           ' Clear Directory Home Cached Layout
                                                           For Each File In tmpDir.GetFiles("*.redirect")
                                                               DeleteCacheFile(File)
                                                           Next
                                                       End Sub)
        End If
    End Sub

    ''' <summary>
    ''' Throttles per listing ID, then queues deletion of cached files whose names carry the ID
    ''' after a hyphen or after 'listing_l0_', and finally requests a keyword-search clear.
    ''' </summary>
    Public Sub ClearListingCache(ListingID As Integer, cacheDirectoryPath As String)

        If DirectoryCacheDisabled() Then
            Exit Sub
        End If

        ' Gate lookup for this ID: an existing entry that is due is pushed forward and the clear
        ' proceeds, an entry not yet due ends the call, and an unknown ID gets a new entry and
        ' proceeds.
        Dim existingDateValue = _clearListingCacheAllowRunDateTimes.FirstOrDefault(Function(x) x.IdValue = ListingID)

        If existingDateValue IsNot Nothing Then
            ' Due means the stored time is now or in the past.
            If existingDateValue.DateValue <= Date.Now Then
                existingDateValue.DateValue = Date.Now.AddMinutes(_defaultCahceClearWaitMinutes)
            Else
                'nothing to do at this time
                Exit Sub
            End If
        Else
            ' A first clear for an ID runs at once and blocks further clears of that ID for the
            ' window.
            Dim idDateValue = New IdDateValue With {
                .IdValue = ListingID,
                .DateValue = Date.Now.AddMinutes(_defaultCahceClearWaitMinutes)
            }
            _clearListingCacheAllowRunDateTimes.Add(idDateValue)
        End If

        ' ListingID is captured by the lambda, so the work item uses the ID of this call.
        HostingEnvironment.QueueBackgroundWorkItem(Sub(ct)
                                                       Dim tmpDir As New System.IO.DirectoryInfo(cacheDirectoryPath)
                                                       Dim File As System.IO.FileInfo

                                                       ' For listing 42 the patterns are '*-42*.htm' and
                                                       ' '*listing_l0_42*.htm'; wildcards on both sides
                                                       ' mean any name containing those fragments is
                                                       ' deleted.
                                                       For Each File In tmpDir.GetFiles("*-" & ListingID.ToString & "*.htm")
                                                           DeleteCacheFile(File)
                                                       Next

                                                       For Each File In tmpDir.GetFiles("*listing_l0_" & ListingID.ToString & "*.htm")
                                                           DeleteCacheFile(File)
                                                       Next

                                                       For Each File In tmpDir.GetFiles("*-" & ListingID.ToString & "*.xml")
                                                           DeleteCacheFile(File)
                                                       Next

                                                       For Each File In tmpDir.GetFiles("*listing_l0_" & ListingID.ToString & "*.xml")
                                                           DeleteCacheFile(File)
                                                       Next

                                                       For Each File In tmpDir.GetFiles("*-" & ListingID.ToString & "*.redirect")
                                                           DeleteCacheFile(File)
                                                       Next

                                                       For Each File In tmpDir.GetFiles("*listing_l0_" & ListingID.ToString & "*.redirect")
                                                           DeleteCacheFile(File)
                                                       Next
                                                   End Sub)

        ' The keyword-search clear has its own shared gate, so it may be skipped even when this
        ' listing clear ran.
        Me.ClearDirectoryKeywordSearchCache(cacheDirectoryPath)

    End Sub

    ''' <summary>
    ''' Same per-ID throttle as ClearListingCache, keyed by category ID. The work item looks up the
    ''' category name and deletes files whose names contain an underscore followed, somewhere later,
    ''' by that name's slug.
    ''' </summary>
    Public Sub ClearCategoryCache(CategoryID As Integer, cacheDirectoryPath As String)

        If DirectoryCacheDisabled() Then
            Exit Sub
        End If

        Dim existingDateValue = _clearCategoryCacheAllowRunDateTimes.FirstOrDefault(Function(x) x.IdValue = CategoryID)

        If existingDateValue IsNot Nothing Then
            If existingDateValue.DateValue <= Date.Now Then
                existingDateValue.DateValue = Date.Now.AddMinutes(_defaultCahceClearWaitMinutes)
            Else
                'nothing to do at this time
                Exit Sub
            End If
        Else
            Dim idDateValue = New IdDateValue With {
                .IdValue = CategoryID,
                .DateValue = Date.Now.AddMinutes(_defaultCahceClearWaitMinutes)
            }
            _clearCategoryCacheAllowRunDateTimes.Add(idDateValue)
        End If

        HostingEnvironment.QueueBackgroundWorkItem(Sub(ct)
                                                       Dim tmpDir As New System.IO.DirectoryInfo(cacheDirectoryPath)
                                                       Dim File As System.IO.FileInfo

                                                       ' The name is read from the database inside the work
                                                       ' item. Example: category 'Auto Repair' gives slug
                                                       ' 'Auto-Repair' and pattern '*_*Auto-Repair*.htm';
                                                       ' Windows file matching ignores case.
                                                       Dim name = GetURLSafeStringWithSpaceCharacterReplacement(GetCategoryName(CategoryID))

                                                       For Each File In tmpDir.GetFiles("*_*" & name & "*.htm")
                                                           DeleteCacheFile(File)
                                                       Next

                                                       For Each File In tmpDir.GetFiles("*_*" & name & "*.xml")
                                                           DeleteCacheFile(File)
                                                       Next

                                                       For Each File In tmpDir.GetFiles("*_*" & name & "*.redirect")
                                                           DeleteCacheFile(File)
                                                       Next
                                                   End Sub)

        Me.ClearDirectoryKeywordSearchCache(cacheDirectoryPath)

    End Sub

    ''' <summary>
    ''' Same per-ID throttle keyed by subcategory ID; here the slug must follow an underscore
    ''' directly ('*_' plus slug), unlike the category pattern.
    ''' </summary>
    Public Sub ClearSubCategoryCache(SubCategoryID As Integer, cacheDirectoryPath As String)

        If DirectoryCacheDisabled() Then
            Exit Sub
        End If

        Dim existingDateValue = _clearSubCategoryCacheAllowRunDateTimes.FirstOrDefault(Function(x) x.IdValue = SubCategoryID)

        If existingDateValue IsNot Nothing Then
            If existingDateValue.DateValue <= Date.Now Then
                existingDateValue.DateValue = Date.Now.AddMinutes(_defaultCahceClearWaitMinutes)
            Else
                'nothing to do at this time
                Exit Sub
            End If
        Else
            Dim idDateValue = New IdDateValue With {
                .IdValue = SubCategoryID,
                .DateValue = Date.Now.AddMinutes(_defaultCahceClearWaitMinutes)
            }
            _clearSubCategoryCacheAllowRunDateTimes.Add(idDateValue)
        End If

        HostingEnvironment.QueueBackgroundWorkItem(Sub(ct)
                                                       Dim tmpDir As New System.IO.DirectoryInfo(cacheDirectoryPath)
                                                       Dim File As System.IO.FileInfo

                                                       Dim name = GetURLSafeStringWithSpaceCharacterReplacement(GetSubCategoryName(SubCategoryID))

                                                       ' Example: subcategory 'Brake Service' gives pattern
                                                       ' '*_Brake-Service*.htm'.
                                                       For Each File In tmpDir.GetFiles("*_" & name & "*.htm")
                                                           DeleteCacheFile(File)
                                                       Next

                                                       For Each File In tmpDir.GetFiles("*_" & name & "*.xml")
                                                           DeleteCacheFile(File)
                                                       Next

                                                       For Each File In tmpDir.GetFiles("*_" & name & "*.redirect")
                                                           DeleteCacheFile(File)
                                                       Next
                                                   End Sub)

        Me.ClearDirectoryKeywordSearchCache(cacheDirectoryPath)

    End Sub

    ''' <summary>
    ''' Shared-gate clear of cached files whose lowercased name contains '_map'.
    ''' </summary>
    Public Sub ClearDirectoryMapCache(cacheDirectoryPath As String)

        If DirectoryCacheDisabled() Then
            Exit Sub
        End If

        ' Same throttle rule as ClearDirectoryCache, with its own gate.
        If Date.Compare(Date.Now, _clearMapCacheAllowRunDateTime) >= 0 Then
            'Only run if the clear allowed run data time is in the past
            _clearMapCacheAllowRunDateTime = Date.Now.AddMinutes(_defaultCahceClearWaitMinutes)
            HostingEnvironment.QueueBackgroundWorkItem(Sub(ct)


                                                           Dim tmpDir As New System.IO.DirectoryInfo(cacheDirectoryPath)
                                                           Dim File As System.IO.FileInfo
                                                           For Each File In tmpDir.GetFiles("*.htm")
                                                               ' The name test is lowercased, and the GetFiles
                                                               ' pattern has already limited the extension.
                                                               If File.Name.ToLower.Trim.Contains("_map") = True Then
                                                                   DeleteCacheFile(File)
                                                               End If
                                                           Next

                                                           For Each File In tmpDir.GetFiles("*.xml")
                                                               If File.Name.ToLower.Trim.Contains("_map") = True Then
                                                                   DeleteCacheFile(File)
                                                               End If
                                                           Next

                                                           For Each File In tmpDir.GetFiles("*.redirect")
                                                               If File.Name.ToLower.Trim.Contains("_map") = True Then
                                                                   DeleteCacheFile(File)
                                                               End If
                                                           Next
                                                       End Sub)
        End If
    End Sub

    ''' <summary>
    ''' Shared-gate clear of cached files whose lowercased name contains '_directions'.
    ''' </summary>
    Public Sub ClearDirectoryDirectionsCache(cacheDirectoryPath As String)

        If DirectoryCacheDisabled() Then
            Exit Sub
        End If

        If Date.Compare(Date.Now, _clearDirectionsCacheAllowRunDateTime) >= 0 Then
            'Only run if the clear allowed run data time is in the past
            _clearDirectionsCacheAllowRunDateTime = Date.Now.AddMinutes(_defaultCahceClearWaitMinutes)
            HostingEnvironment.QueueBackgroundWorkItem(Sub(ct)
                                                           Dim tmpDir As New System.IO.DirectoryInfo(cacheDirectoryPath)
                                                           Dim File As System.IO.FileInfo
                                                           For Each File In tmpDir.GetFiles("*.htm")
                                                               If File.Name.ToLower.Trim.Contains("_directions") = True Then
                                                                   DeleteCacheFile(File)
                                                               End If
                                                           Next

                                                           For Each File In tmpDir.GetFiles("*.xml")
                                                               If File.Name.ToLower.Trim.Contains("_directions") = True Then
                                                                   DeleteCacheFile(File)
                                                               End If
                                                           Next

                                                           For Each File In tmpDir.GetFiles("*.redirect")
                                                               If File.Name.ToLower.Trim.Contains("_directions") = True Then
                                                                   DeleteCacheFile(File)
                                                               End If
                                                           Next
                                                       End Sub)
        End If
    End Sub

    ''' <summary>
    ''' Shared-gate clear of cached files whose lowercased name contains '_directory_results_n'.
    ''' </summary>
    Public Sub ClearDirectoryNewMembersCache(cacheDirectoryPath As String)

        If DirectoryCacheDisabled() Then
            Exit Sub
        End If

        If Date.Compare(Date.Now, _clearNewMembersCacheAllowRunDateTime) >= 0 Then
            'Only run if the clear allowed run data time is in the past
            _clearNewMembersCacheAllowRunDateTime = Date.Now.AddMinutes(_defaultCahceClearWaitMinutes)
            'Fire off background process
            HostingEnvironment.QueueBackgroundWorkItem(Sub(ct)
                                                           Dim tmpDir As New System.IO.DirectoryInfo(cacheDirectoryPath)
                                                           Dim File As System.IO.FileInfo
                                                           For Each File In tmpDir.GetFiles("*.htm")
                                                               If File.Name.ToLower.Trim.Contains("_directory_results_n") = True Then
                                                                   DeleteCacheFile(File)
                                                               End If
                                                           Next

                                                           For Each File In tmpDir.GetFiles("*.xml")
                                                               If File.Name.ToLower.Trim.Contains("_directory_results_n") = True Then
                                                                   DeleteCacheFile(File)
                                                               End If
                                                           Next

                                                           For Each File In tmpDir.GetFiles("*.redirect")
                                                               If File.Name.ToLower.Trim.Contains("_directory_results_n") = True Then
                                                                   DeleteCacheFile(File)
                                                               End If
                                                           Next
                                                       End Sub)
        End If
    End Sub

    ''' <summary>
    ''' Shared-gate clear of cached result files selected by name shape rather than a fixed
    ''' fragment.
    ''' </summary>
    Public Sub ClearLocationResultsCache(cacheDirectoryPath As String)

        If DirectoryCacheDisabled() Then
            Exit Sub
        End If

        If Date.Compare(Date.Now, _clearLocationResultsCacheDateTime) >= 0 Then
            'Only run if the clear allowed run data time is in the past
            _clearLocationResultsCacheDateTime = Date.Now.AddMinutes(_defaultCahceClearWaitMinutes)
            HostingEnvironment.QueueBackgroundWorkItem(Sub(ct)
                                                           Dim tmpDir As New System.IO.DirectoryInfo(cacheDirectoryPath)
                                                           Dim File As System.IO.FileInfo
                                                           ' The pattern preselects names containing
                                                           ' 'directory_results' whose extension part holds an
                                                           ' 'm', such as .htm and .xml files.
                                                           For Each File In tmpDir.GetFiles("*directory_results*.*m*")
                                                               ' After 'directory_results' the name must contain
                                                               ' two 'l?_' numeric tokens, a 'z?_' token followed
                                                               ' by digits, or an 'a?_' token followed by text.
                                                               ' Example: 'x_directory_results_z1_500.htm' matches
                                                               ' through the z form.
                                                               Dim cacheFileRegex As New Regex("directory_results.+(l._-?\d+_\d+.+l._-?\d+_?\d*|z._\d+|a._.+)", RegexOptions.IgnoreCase)
                                                               If cacheFileRegex.IsMatch(File.Name.ToLower.Trim()) Then
                                                                   DeleteCacheFile(File)
                                                               End If
                                                           Next
                                                       End Sub)
        End If
    End Sub

    ''' <summary>
    ''' Shared-gate clear of cached files whose lowercased name contains '_directory_results_k'; the
    ''' listing, category and subcategory clears also call it.
    ''' </summary>
    Public Sub ClearDirectoryKeywordSearchCache(cacheDirectoryPath As String)

        If DirectoryCacheDisabled() Then
            Exit Sub
        End If

        If Date.Compare(Date.Now, _clearSearchesCacheAllowRunDateTime) >= 0 Then
            'Only run if the clear allowed run data time is in the past
            _clearSearchesCacheAllowRunDateTime = Date.Now.AddMinutes(_defaultCahceClearWaitMinutes)
            HostingEnvironment.QueueBackgroundWorkItem(Sub(ct)
                                                           Dim tmpDir As New System.IO.DirectoryInfo(cacheDirectoryPath)
                                                           Dim File As System.IO.FileInfo
                                                           For Each File In tmpDir.GetFiles("*.htm")
                                                               If File.Name.ToLower.Trim.Contains("_directory_results_k") = True Then
                                                                   DeleteCacheFile(File)
                                                               End If
                                                           Next

                                                           For Each File In tmpDir.GetFiles("*.xml")
                                                               If File.Name.ToLower.Trim.Contains("_directory_results_k") = True Then
                                                                   DeleteCacheFile(File)
                                                               End If
                                                           Next

                                                           For Each File In tmpDir.GetFiles("*.redirect")
                                                               If File.Name.ToLower.Trim.Contains("_directory_results_k") = True Then
                                                                   DeleteCacheFile(File)
                                                               End If
                                                           Next
                                                       End Sub)
        End If
    End Sub

    ''' <summary>
    ''' Deletes one file under the shared lock. ReadOnly is cleared first because FileInfo.Delete
    ''' fails on read-only files; missing files are skipped and errors ignored, so a file that
    ''' cannot be deleted simply stays for a later clear.
    ''' </summary>
    Private Sub DeleteCacheFile(fileInfo As IO.FileInfo)
        SyncLock deleteCacheFileLockObject
            Try
                If fileInfo.Exists Then
                    ' Clears only the ReadOnly bit and keeps the other attributes.
                    fileInfo.Attributes = fileInfo.Attributes And Not IO.FileAttributes.ReadOnly
                    fileInfo.Delete()
                End If
            Catch ex As Exception
                'do nothing for now
            End Try
        End SyncLock

    End Sub

    ''' <summary>
    ''' Returns the path the request should execute, or '' when it already redirected or wrote the
    ''' response. Stages run in a fixed order and most are skipped once mbol_ReWriteFound is true:
    ''' memo table, SPA token and base-URL endpoints, SPA content, custom URLs, .php, system URL
    ''' cache, legacy redirects, fixed extension-less routes, event and form patterns, parent-folder
    ''' pages, GetDynamicVirtualPath, old .aspx names, file probes and the not-found decision. Most
    ''' outcomes are then memoized.
    ''' </summary>
    Public Function GetURLToExecute(url As Uri) As String
        Dim ReWritingPath As String = ""

        Try
            ' Path without query, lowercased; most route tests use this value.
            Dim currentRequestPath As String = WC_QueryStringHelper.GetURLWithoutQueryString(url.PathAndQuery).ToLower.Trim
            ' Path and query in their original case; OverrideCache is removed from it so the memo
            ' key is the same with or without that flag.
            Dim currentFullRequestPath As String = url.PathAndQuery
            'This allows us to override the cache even if the cache would have ordinarily been used to respond to the request.
            Dim OverridePageCache As Boolean = WC_QueryStringHelper.GetQueryStringParameterValueIfExists("OverrideCache", WC_QueryStringHelper.ExpectedType.BooleanType, "")
            If OverridePageCache = True Then
                currentFullRequestPath = WC_QueryStringHelper.RemoveQueryStringParameterFromURL(currentFullRequestPath, "OverrideCache")
            End If

            ' Lowercased path plus query, without OverrideCache; it is the memo key and the input
            ' for custom virtual URL matching.
            Dim currentFullRequestNoQueryPath As String = currentFullRequestPath.ToLower.Trim
            ' The query keeps its leading '?'; AppendQueryStringToPath and the system-cache stage
            ' remove or convert it.
            Dim currentQuery As String = url.Query
            Dim currentQueryLower As String = currentQuery.ToLower.Trim
            Dim currentRequestHost As String = url.Host.ToLower.Trim
            ' '' for extension-less paths, which routes the request to the fixed route table
            ' below.
            Dim strExt As String = System.IO.Path.GetExtension(currentRequestPath).Trim.ToLower

            If mbol_IsSSLVirtualRootRequest = True Then
                ' For virtual-root requests '/<catalog>' is removed wherever it occurs, so
                ' '/abc/events' is matched as '/events'.
                currentRequestPath = currentRequestPath.Replace("/" & System.Configuration.ConfigurationManager.AppSettings("InitialCatalog").ToLower.Trim, "")
            End If

            'make sure we perform an exact match on only _wcPagesAppRoot or _wcPagesAppRootV12 on a request
            Dim _wcPagesAppRoot As String = "/" & mstr_PathFromRootToPagesFolder & "/wc".ToLower.Trim
            ' Example: with folder 'external/wcpages', _wcPagesAppRoot is '/external/wcpages/wc'
            ' and _appRoot is '/external/wcpages'; the file probes below prepend these to the
            ' request path.
            Dim _appRoot As String = "/" & mstr_PathFromRootToPagesFolder.ToLower.Trim
            Dim _wcPagesAppRootV12 As String = "/" & mstr_PathFromRootToPagesV12Folder.Trim

            Dim wcPagesRootBuilder As New StringBuilder("")
            Dim strActualPath As String = ""

            ' With the /atlas/ event submission route active, old eventsubmission.aspx requests
            ' are redirected before any lookup; the redirect ends the response, so Exit Function
            ' runs only if it returns.
            If currentRequestPath.EndsWith("/eventsubmission.aspx") And mstr_EventSubmissionPageURL = "/atlas/events/eventsubmission" Then
                Me.GoToNewEventSubmissionPage()
                Exit Function
            End If

            Try
                'Check to see if it's a common virtual URL

                Dim WC_VirtualURLs As DataTable = GetCommonURLTable()

                ' Memo lookup: an exact match on the lowercased path-with-query and the host. A
                ' 301 row redirects permanently; any other row returns its stored target at once.
                If OverridePageCache = False Then
                    For Each rowInfo As DataRow In WC_VirtualURLs.Rows
                        If rowInfo("VirtualURL").ToString.ToLower = currentFullRequestNoQueryPath And rowInfo("Domain").ToString.ToLower = currentRequestHost Then

                            ReWritingPath = rowInfo("ActualURL").ToString.Trim

                            ' The column is compared as a Boolean through late binding.
                            If rowInfo("Issue301Redirect") Then
                                'Do a 301 redirect instead of a Rewrite
                                RedirectPath(ReWritingPath, , True)
                                ' '' tells ReWriteURL there is nothing further to rewrite.
                                Return ""
                            Else
                                Return ReWritingPath
                            End If

                        End If
                    Next
                Else
                    ' With OverrideCache, matching memo rows are removed so the request is
                    ' resolved afresh and memoized again at the end. Select() returns a separate
                    ' array, so removing rows does not disturb the loop.
                    For Each rowInfo In WC_VirtualURLs.Select()
                        If rowInfo("VirtualURL").ToString.ToLower = currentFullRequestNoQueryPath And rowInfo("Domain").ToString.ToLower = currentRequestHost Then
                            WC_VirtualURLs.Rows.Remove(rowInfo)
                        End If
                    Next
                End If

            Catch ex As System.Threading.ThreadAbortException
            Catch ex As Exception
                Throw New Exception("Error looking For commonVirtualURLs.  " & ex.Message)
            End Try

            ' The SPA token endpoint is answered here: the token object is serialized to JSON and
            ' written as the whole response.
            If IsPublicSpaAccessTokenRequest(currentRequestPath) Then
                Dim whttpClient = New WC_IdentityServerManager
                Dim response = WC_JSONUtilities.GetJSON(whttpClient.GetPublicSpaAccessToken())
                RespondWithJson(response)
                Return ""
            End If

            ' Returns WebRoot, SSL_HTTPS_URL, InitialCatalog and the entity ID as JSON; when
            ' either URL setting is missing, NotSupportedException is thrown and the outer handler
            ' wraps it.
            If IsPublicSpaBaseUrlsRequest(currentRequestPath) Then
                Dim webRoot = System.Configuration.ConfigurationManager.AppSettings("WebRoot")
                Dim secureDomain = System.Configuration.ConfigurationManager.AppSettings("SSL_HTTPS_URL")
                Dim siteIdentifier = System.Configuration.ConfigurationManager.AppSettings("InitialCatalog")

                Dim baseUrls = New WelviNo.WC_BaseUrls

                baseUrls.WebRoot = webRoot
                baseUrls.SecureDomain = secureDomain
                baseUrls.SiteId = siteIdentifier
                baseUrls.EntityId = mint_EntityID

                If webRoot IsNot Nothing AndAlso secureDomain IsNot Nothing Then
                    Dim response = WC_JSONUtilities.GetJSON(baseUrls)
                    RespondWithJson(response)
                Else
                    Throw New NotSupportedException("WebRoot And/Or SSL_HTTPS_URL config entry(s) Not found.")
                End If
            End If

            ' SPA content URLs (event registration, form viewer, anything under /forms/ or /spa/,
            ' password reset) redirect to the /atlas route when registration points there;
            ' otherwise they are rewritten to /wl-app/index.html with the query appended.
            If IsPublicSpaContentRequest(currentRequestPath) Then

                If mstr_EventRegistrationPageURL.TrimEnd("/") = "/atlas" Then
                    ' TrimEnd makes '/atlas' and '/atlas/' both match. Example:
                    ' '/events/fair-5/register' redirects to https on the current host plus
                    ' '/atlas/events/fair-5/register'.
                    Dim NewRegistrationURL As String = "https://" & System.Web.HttpContext.Current.Request.Url.DnsSafeHost & mstr_EventRegistrationPageURL.TrimEnd("/") & currentRequestPath
                    System.Web.HttpContext.Current.Response.Redirect(NewRegistrationURL)
                End If

                strActualPath = "/wl-app/index.html"
                ReWritingPath = strActualPath
                ReWritingPath = AppendQueryStringToPath(ReWritingPath, currentQueryLower)
                ' Setting the flag here skips the system cache, legacy and route stages, but not
                ' the custom URL stage just below.
                mbol_ReWriteFound = True
            End If


            'Next, check to see if it's a custom virtual URL 
            Dim rowID As Integer = GetCustomVirtualURLMatchURLID(currentFullRequestNoQueryPath)

            If rowID > 0 Then
                Dim actualPath As String = GetCustomVirtualURLActualPathFromURLID(rowID)
                ' Absolute targets are memoized as plain rows and then redirected with 302;
                ' relative targets become the rewrite path. GetCustomVirtualURLActualPathFromURLID
                ' may already have issued a 301 before this point.
                If actualPath.ToLower.Trim.StartsWith("http") = True Then

                    'write to CommonVirtualURLMatchTable 
                    AddRowToCommonURLTable(currentFullRequestNoQueryPath, actualPath, currentRequestHost, False)
                    RedirectPath(actualPath, , False)
                Else
                    strActualPath = currentRequestPath
                    ' strActualPath keeps the request path, so HttpContext.Items receives the
                    ' visible URL rather than the custom target.
                    ReWritingPath = actualPath
                    mbol_ReWriteFound = True
                End If
            End If

            ' .php requests go straight to the not-found page with the requested path and query in
            ' RequestedPage; this early return skips memoization.
            If currentRequestPath.Contains(".php") Then
                ReWritingPath = WC_QueryStringHelper.AppendQueryStringParameterToURL(GetPageNotFoundForWcPagesPath(url), "RequestedPage", currentFullRequestNoQueryPath)
                Return ReWritingPath
            End If

            ' System URL cache stage; skipped when a target is already set or OverrideCache is on.
            If mbol_ReWriteFound = False AndAlso OverridePageCache = False Then
                'Next, check to see if it is in the SystemURLCache table
                Dim WC_SystemURLCacheManager As New WC_SystemURLCacheManager
                Dim WC_SystemURLCacheItem As New WelviNo.WC_SystemURLCacheItem

                WC_SystemURLCacheItem = WC_SystemURLCacheManager.GetSystemURLCacheItem(currentRequestPath)

                ' Segment count picks the page family. Example: '/acme' splits into '' and 'acme'
                ' (length 2) and uses the pages-folder listing page; '/hardware/acme' (length 3)
                ' uses the v12 listing page.
                Dim urlArray() As String = currentRequestPath.Replace("//", "/").Split("/")


                ' The item's type, recorded earlier by GetDynamicVirtualPath or the event and form
                ' routes, decides the target page.
                Select Case WC_SystemURLCacheItem.SystemURLType
                    Case WelviNo.WC_SystemURLCacheItem.SystemURLTypeEnum.ListingName
                        If urlArray.Length > 2 Then
                            ReWritingPath = WC_QueryStringHelper.AppendQueryStringParameterToURL("~/external/wcpages/v12/directory/listing.aspx", "listingid", WC_SystemURLCacheItem.ObjectID.ToString)
                            mbol_ReWriteFound = True
                        Else
                            ReWritingPath = WC_QueryStringHelper.AppendQueryStringParameterToURL("~/" & mstr_PathFromRootToPagesFolder & "/wcdirectory/results/listing.aspx", "listingid", WC_SystemURLCacheItem.ObjectID.ToString)
                            mbol_ReWriteFound = True
                        End If
                    ' For category-plus-name entries the v12 page needs length above 3, which
                    ' means at least one segment before the category.
                    Case WelviNo.WC_SystemURLCacheItem.SystemURLTypeEnum.ListingCategoryName
                        If urlArray.Length > 3 Then
                            ReWritingPath = WC_QueryStringHelper.AppendQueryStringParameterToURL("~/external/wcpages/v12/directory/listing.aspx", "listingid", WC_SystemURLCacheItem.ObjectID.ToString)
                            mbol_ReWriteFound = True
                        Else
                            ReWritingPath = WC_QueryStringHelper.AppendQueryStringParameterToURL("~/" & mstr_PathFromRootToPagesFolder & "/wcdirectory/results/listing.aspx", "listingid", WC_SystemURLCacheItem.ObjectID.ToString)
                            mbol_ReWriteFound = True
                        End If
                    ' Category, subcategory and name entries need at least one segment before the
                    ' category, i.e. four segments, for the v12 page.
                    Case WelviNo.WC_SystemURLCacheItem.SystemURLTypeEnum.ListingCategorySubcategoryName
                        If urlArray.Length > 4 Then
                            ReWritingPath = WC_QueryStringHelper.AppendQueryStringParameterToURL("~/external/wcpages/v12/directory/listing.aspx", "listingid", WC_SystemURLCacheItem.ObjectID.ToString)
                            mbol_ReWriteFound = True
                        Else
                            ReWritingPath = WC_QueryStringHelper.AppendQueryStringParameterToURL("~/" & mstr_PathFromRootToPagesFolder & "/wcdirectory/results/listing.aspx", "listingid", WC_SystemURLCacheItem.ObjectID.ToString)
                            mbol_ReWriteFound = True
                        End If
                    Case WelviNo.WC_SystemURLCacheItem.SystemURLTypeEnum.ResultsCategory
                        If urlArray.Length > 2 Then
                            ReWritingPath = WC_QueryStringHelper.AppendQueryStringParameterToURL("~/external/wcpages/v12/directory/results.aspx", "categoryid", WC_SystemURLCacheItem.ObjectID.ToString)
                            mbol_ReWriteFound = True
                        Else
                            ReWritingPath = WC_QueryStringHelper.AppendQueryStringParameterToURL("~/" & mstr_PathFromRootToPagesFolder & "/wcdirectory/results/results.aspx", "categoryid", WC_SystemURLCacheItem.ObjectID.ToString)
                            mbol_ReWriteFound = True
                        End If

                        ' adkeyword is appended after the page choice, so both page variants carry
                        ' the category name.
                        Dim strAdKeyword As String = GetCategoryName(WC_SystemURLCacheItem.ObjectID)
                        ReWritingPath = WC_QueryStringHelper.AppendQueryStringParameterToURL(ReWritingPath, "adkeyword", strAdKeyword)
                    Case WelviNo.WC_SystemURLCacheItem.SystemURLTypeEnum.ResultsCategorySubcategory
                        If urlArray.Length > 3 Then
                            ReWritingPath = WC_QueryStringHelper.AppendQueryStringParameterToURL("~/external/wcpages/v12/directory/results.aspx", "subcategoryid", WC_SystemURLCacheItem.ObjectID.ToString)
                            mbol_ReWriteFound = True
                        Else
                            ReWritingPath = WC_QueryStringHelper.AppendQueryStringParameterToURL("~/" & mstr_PathFromRootToPagesFolder & "/wcdirectory/results/results.aspx", "subcategoryid", WC_SystemURLCacheItem.ObjectID.ToString)
                            mbol_ReWriteFound = True
                        End If
                        Dim strAdKeyword As String = GetSubCategoryName(WC_SystemURLCacheItem.ObjectID)
                        ReWritingPath = WC_QueryStringHelper.AppendQueryStringParameterToURL(ReWritingPath, "adkeyword", strAdKeyword)
                    Case WelviNo.WC_SystemURLCacheItem.SystemURLTypeEnum.EventsDetail
                        ' Event detail URLs run on the V12 dynamic page with eventid, unless
                        ' detail URLs point to '/atlas/'.
                        ReWritingPath = WC_QueryStringHelper.AppendQueryStringParameterToURL(mstr_V12DynamicPageURL, "eventid", WC_SystemURLCacheItem.ObjectID.ToString)

                        If mstr_EventDetailPageURL = "/atlas/" Then
                            Dim EventID As Integer = GetWCIDFromURL(currentRequestPath)
                            ' Example: '/events/fair-12/details' redirects to https on the current
                            ' host plus '/atlas/events/fair-12/details'; TrimStart avoids a double
                            ' slash after '/atlas/'.
                            Dim eventDetailURL As String = "https://" & System.Web.HttpContext.Current.Request.Url.DnsSafeHost & mstr_EventDetailPageURL & currentRequestPath.TrimStart("/")
                            System.Web.HttpContext.Current.Response.Redirect(eventDetailURL)
                        End If

                        mbol_ReWriteFound = True
                    Case WelviNo.WC_SystemURLCacheItem.SystemURLTypeEnum.EventsRegistration
                        ' Only the exact value '/atlas/', set by the batch-wide switch, redirects
                        ' here; the '/atlas' value from the feature-flag branch does not.
                        If mstr_EventRegistrationPageURL = "/atlas/" Then
                            Dim NewRegistrationURL As String = "https://" & System.Web.HttpContext.Current.Request.Url.DnsSafeHost & mstr_EventRegistrationPageURL & currentRequestPath
                            System.Web.HttpContext.Current.Response.Redirect(NewRegistrationURL)
                        End If

                        ReWritingPath = WC_QueryStringHelper.AppendQueryStringParameterToURL(mstr_V12DynamicPageURL, "eventid", WC_SystemURLCacheItem.ObjectID.ToString)
                        mbol_ReWriteFound = True

                    Case WelviNo.WC_SystemURLCacheItem.SystemURLTypeEnum.Redirect
                        If System.Web.HttpContext.Current IsNot Nothing Then
                            Dim _context As HttpContext = System.Web.HttpContext.Current
                            ' Redirect entries store a root-relative RedirectURL, and the
                            ' permanent redirect goes to http on the current host.
                            Dim legacyRedirectPath = "http://" & _context.Request.Url.Host.Replace("/", "") & WC_SystemURLCacheItem.RedirectURL
                            RedirectPath(legacyRedirectPath, , True)
                            Exit Function
                        End If
                End Select

                ' A matched system URL returns at once, so this stage's answers are not memoized.
                ' The query's '?' is turned into '&' because every target here already has a
                ' parameter: '?page=2' on 'listing.aspx?listingid=7' gives
                ' 'listing.aspx?listingid=7&page=2'.
                If mbol_ReWriteFound = True Then
                    ReWritingPath &= currentQueryLower.Replace("?", "&")
                    Return ReWritingPath
                End If
            End If


            'Check if the legacy URL has disabled the ability to auto match URL strings that dont exactly match the legacy URL
            'When we don't match an incoming request, we will check the legacy URL table for possible matches by converting spaces to 
            'dashes and spaces and converting upper case characters to lower case.
            If mbol_ReWriteFound = False AndAlso EnableSEOLegacyRedirects() = True Then


                ' Legacy URL stage, active when the cached SEO setting is True; an exact match
                ' yields a permanent redirect to the lowercased new URL.
                Dim strNewURL As String = GetLegacyURLMatchURL(currentRequestPath)

                If strNewURL.Trim <> "" Then

                    ' Slug rows from the database have no leading slash (see GetLegacyURLTable),
                    ' so one is added here.
                    If strNewURL.StartsWith("/") = False Then
                        strNewURL = "/" & strNewURL
                    End If
                    RedirectPath(strNewURL.Trim.ToLower, , True)
                    Exit Function

                End If

            End If


            'Check to see if the RewritingFoundFlag is true
            If mbol_ReWriteFound = False Then

                ' Extension-less paths go through the fixed route table; paths with an extension
                ' continue to the .aspx fallbacks and file probes.
                If strExt.Trim = "" Then

                    ' Normalizes to lowercase with exactly one trailing slash: '/events' becomes
                    ' '/events/', '/' stays '/', and the second Replace folds the '//' left over
                    ' from '///'.
                    Dim currentFullRequestNoQueryStringNoDomainNoLastForwardSlash As String = (currentRequestPath.Split("?")(0).ToLower & "/").Replace("//", "/").Replace("//", "/")

                    ' Numeric form paths such as '/forms/15' become '/forms/15/' here.
                    If Regex.IsMatch(currentFullRequestNoQueryStringNoDomainNoLastForwardSlash, "^/forms/\d+/") Then
                        ' The last segment after trimming the slash is the form code, e.g. '15'.
                        Dim formCode As String = currentFullRequestNoQueryStringNoDomainNoLastForwardSlash.TrimEnd("/").Split("/").Last
                        If mstr_FormsPageURL = "/atlas/forms" Then
                            ' With the /atlas/ forms route active the visitor is redirected to it
                            ' with the code appended.
                            Dim NewFormURL As String = "https://" & System.Web.HttpContext.Current.Request.Url.DnsSafeHost & mstr_FormsPageURL & "/" & formCode
                            System.Web.HttpContext.Current.Response.Redirect(NewFormURL)
                        End If
                        strActualPath = mstr_FormsPageURL & "/" & formCode
                        ReWritingPath = strActualPath
                        ReWritingPath = AppendQueryStringToPath(ReWritingPath, currentQueryLower)
                        mbol_ReWriteFound = True

                    End If

                    ' Fixed routes: when a target field holds its /atlas/ value the case redirects
                    ' to https on the current host; otherwise it rewrites to the classic page with
                    ' the lowercased query appended.
                    Select Case currentFullRequestNoQueryStringNoDomainNoLastForwardSlash

                        ' The site root always rewrites to the entity's index page.
                        Case "", "/"
                            'Root Website Request
                            strActualPath = mstr_IndexPageURL
                            ReWritingPath = strActualPath
                            ReWritingPath = AppendQueryStringToPath(ReWritingPath, currentQueryLower)
                            mbol_ReWriteFound = True

                        ' Both /directory/ and /search/ lead to the same search target.
                        Case "/directory/", "/search/"
                            '/directory/ and /search/ redirect to /search
                            If mstr_DirectorySearchPageURL = "/atlas/directory/search" Then
                                Dim NewDirURL As String = "https://" & System.Web.HttpContext.Current.Request.Url.DnsSafeHost & mstr_DirectorySearchPageURL
                                System.Web.HttpContext.Current.Response.Redirect(NewDirURL)
                            End If
                            strActualPath = mstr_DirectorySearchPageURL
                            ReWritingPath = strActualPath
                            ReWritingPath = AppendQueryStringToPath(ReWritingPath, currentQueryLower)
                            mbol_ReWriteFound = True
                        Case "/forms/"
                            '/forms/ redirects to /forms
                            If mstr_FormsPageURL = "/atlas/forms" Then
                                Dim NewFormURL As String = "https://" & System.Web.HttpContext.Current.Request.Url.DnsSafeHost & mstr_FormsPageURL
                                System.Web.HttpContext.Current.Response.Redirect(NewFormURL)
                            End If
                            strActualPath = mstr_FormsPageURL
                            ReWritingPath = strActualPath
                            ReWritingPath = AppendQueryStringToPath(ReWritingPath, currentQueryLower)
                        ' When atlas search is on, advanced search also redirects to the plain
                        ' atlas search page.
                        Case "/advancedsearch/", "/searchadvanced/"
                            'Advanced Search Results Request

                            If mstr_DirectorySearchPageURL = "/atlas/directory/search" Then
                                Dim NewDirURL As String = "https://" & System.Web.HttpContext.Current.Request.Url.DnsSafeHost & mstr_DirectorySearchPageURL
                                System.Web.HttpContext.Current.Response.Redirect(NewDirURL)
                            End If

                            strActualPath = mstr_DirectoryAdvancedSearchPageURL
                            ReWritingPath = strActualPath
                            ReWritingPath = AppendQueryStringToPath(ReWritingPath, currentQueryLower)
                            mbol_ReWriteFound = True

                        ' /categories/ and /allcategories/ share the categories target.
                        Case "/categories/", "/allcategories/"
                            'All Categories Request
                            If mstr_DirectoryCategoriesPageURL = "/atlas/directory/all-categories" Then
                                Dim NewDirURL As String = "https://" & System.Web.HttpContext.Current.Request.Url.DnsSafeHost & mstr_DirectoryCategoriesPageURL
                                System.Web.HttpContext.Current.Response.Redirect(NewDirURL)
                            End If

                            strActualPath = mstr_DirectoryCategoriesPageURL
                            ReWritingPath = strActualPath
                            ReWritingPath = AppendQueryStringToPath(ReWritingPath, currentQueryLower)
                            mbol_ReWriteFound = True

                        ' /events/ and /eventlist/ redirect to the atlas calendar when it is
                        ' active; otherwise they rewrite to the classic events start page.
                        Case "/events/", "/eventlist/"

                            If mstr_EventsCalendarPageURL = "/atlas/calendar" Then
                                Dim NewDirURL As String = "https://" & System.Web.HttpContext.Current.Request.Url.DnsSafeHost & mstr_EventsCalendarPageURL
                                System.Web.HttpContext.Current.Response.Redirect(NewDirURL)
                            End If

                            ' Events Start Page Request
                            strActualPath = mstr_EventsStartPageURL
                            ReWritingPath = strActualPath
                            ReWritingPath = AppendQueryStringToPath(ReWritingPath, currentQueryLower)
                            mbol_ReWriteFound = True

                        ' The calendar route rewrites to the calendar field, which is the V12
                        ' dynamic page unless atlas is on.
                        Case "/eventcalendar/"

                            If mstr_EventsCalendarPageURL = "/atlas/calendar" Then
                                Dim NewDirURL As String = "https://" & System.Web.HttpContext.Current.Request.Url.DnsSafeHost & mstr_EventsCalendarPageURL
                                System.Web.HttpContext.Current.Response.Redirect(NewDirURL)
                            End If

                            strActualPath = mstr_EventsCalendarPageURL
                            ReWritingPath = strActualPath
                            ReWritingPath = AppendQueryStringToPath(ReWritingPath, currentQueryLower)
                            mbol_ReWriteFound = True

                        Case "/updatesocialnetworks/"
                            'Events Update Social Networks Request
                            strActualPath = mstr_SocialNetworksUpdatePageURL
                            ReWritingPath = strActualPath
                            ReWritingPath = AppendQueryStringToPath(ReWritingPath, currentQueryLower)
                            mbol_ReWriteFound = True

                        ' /portal/ and /membersonly/ redirect to the atlas profile when the portal
                        ' flag or batch switch set it.
                        Case "/portal/", "/membersonly/"
                            'Members Only Portal Start Request

                            If mstr_PortalStartPageURL = "/atlas/portal/profile" Then
                                Dim NewDirURL As String = "https://" & System.Web.HttpContext.Current.Request.Url.DnsSafeHost & mstr_PortalStartPageURL
                                System.Web.HttpContext.Current.Response.Redirect(NewDirURL)
                            End If

                            strActualPath = mstr_PortalStartPageURL
                            ReWritingPath = strActualPath
                            ReWritingPath = AppendQueryStringToPath(ReWritingPath, currentQueryLower)
                            mbol_ReWriteFound = True

                        ' GoToNewEventSubmissionPage redirects and ends the response, so the
                        ' rewrite below only takes effect for the classic page.
                        Case "/eventsubmission/"

                            If mstr_EventSubmissionPageURL = "/atlas/events/eventsubmission" Then
                                Me.GoToNewEventSubmissionPage()
                            End If

                            strActualPath = mstr_EventSubmissionPageURL
                            ReWritingPath = strActualPath
                            ReWritingPath = AppendQueryStringToPath(ReWritingPath, currentQueryLower)
                            mbol_ReWriteFound = True

                        ' /ecommerce/ and /store/ share the ecommerce target.
                        Case "/ecommerce/", "/store/"

                            If mstr_ECommerceStartPageURL = "/atlas/ecommerce" Then
                                Dim newEcomURL As String = "https://" & System.Web.HttpContext.Current.Request.Url.DnsSafeHost & mstr_ECommerceStartPageURL
                                System.Web.HttpContext.Current.Response.Redirect(newEcomURL)
                            End If

                            strActualPath = mstr_ECommerceStartPageURL
                            ReWritingPath = strActualPath
                            ReWritingPath = AppendQueryStringToPath(ReWritingPath, currentQueryLower)
                            mbol_ReWriteFound = True
                        ' /coupons/ redirects when the coupon field holds its atlas value.
                        Case "/coupons/"

                            If mstr_CouponStartPageURL = "/atlas/coupons" Then
                                Dim newCouponsURL As String = "https://" & System.Web.HttpContext.Current.Request.Url.DnsSafeHost & mstr_CouponStartPageURL
                                System.Web.HttpContext.Current.Response.Redirect(newCouponsURL)
                            End If

                            strActualPath = mstr_CouponStartPageURL
                            ReWritingPath = strActualPath
                            ReWritingPath = AppendQueryStringToPath(ReWritingPath, currentQueryLower)
                            mbol_ReWriteFound = True
                        ' /news/ redirects to atlas articles when the batch switch is on.
                        Case "/news/"

                            If mstr_NewsStartPageURL = "/atlas/articles" Then
                                Dim newArticlesURL As String = "https://" & System.Web.HttpContext.Current.Request.Url.DnsSafeHost & mstr_NewsStartPageURL
                                System.Web.HttpContext.Current.Response.Redirect(newArticlesURL)
                            End If

                            strActualPath = mstr_NewsStartPageURL
                            ReWritingPath = strActualPath
                            ReWritingPath = AppendQueryStringToPath(ReWritingPath, currentQueryLower)
                            mbol_ReWriteFound = True

                        Case "/sitemaplinks/"
                            '***Under Construction*****
                            If System.Web.HttpContext.Current Is Nothing Then
                            Else
                                Dim SiteMap As New WC_SiteMap
                                Dim strSiteMapPath As String = System.Web.HttpContext.Current.Server.MapPath("/external/wccontrols/tmp") & "/sitemap.htm"
                                Dim strSiteMapContent As String = SiteMap.GetSiteMapHTML
                                ' The sitemap page is regenerated and overwritten in the temp
                                ' folder on every request for this route.
                                My.Computer.FileSystem.WriteAllText(strSiteMapPath, strSiteMapContent, False)

                                strActualPath = "/external/wccontrols/tmp/sitemap.htm"
                                ReWritingPath = strActualPath
                                ReWritingPath = AppendQueryStringToPath(ReWritingPath, currentQueryLower)
                                mbol_ReWriteFound = True
                            End If

                        ' /edit/ rewrites to the editable pages sitemap in the entity's wcadmin
                        ' folder.
                        Case "/edit/"
                            ' Layout editor application code
                            strActualPath = mstr_WebEditorLoginPageURL
                            ReWritingPath = strActualPath
                            ReWritingPath = AppendQueryStringToPath(ReWritingPath, currentQueryLower)
                            mbol_ReWriteFound = True
                        ' /app/ uses a 302 redirect to the mobile app page rather than a rewrite.
                        Case "/app/"
                            'Mobile Application Request start page (sort of a stub for later development)
                            RedirectPath(mstr_MobileAppPageURL)
                        ' The gateway, web client, mobile client and v12 results routes append the
                        ' query in its original case, unlike the other routes.
                        Case "/gateway/"
                            'v12 stuff
                            strActualPath = mstr_GatewayPageURL
                            ReWritingPath = strActualPath
                            ReWritingPath = AppendQueryStringToPath(ReWritingPath, currentQuery)
                            mbol_ReWriteFound = True
                        Case "/webclient/"
                            strActualPath = mstr_WebClientPageURL
                            ReWritingPath = strActualPath
                            ReWritingPath = AppendQueryStringToPath(ReWritingPath, currentQuery)
                            mbol_ReWriteFound = True
                        Case "/mobileclient/"
                            strActualPath = mstr_MobileClientPageURL
                            ReWritingPath = strActualPath
                            ReWritingPath = AppendQueryStringToPath(ReWritingPath, currentQuery)
                            mbol_ReWriteFound = True
                        Case "/v12/directory/results/"
                            strActualPath = mstr_V12ResultsURL
                            ReWritingPath = strActualPath
                            ReWritingPath = AppendQueryStringToPath(ReWritingPath, currentQuery)
                            mbol_ReWriteFound = True
                        ' Paths outside the fixed list: webportal pages, event URLs with a numeric
                        ' ID, numeric form URLs, parent-folder directory pages, and finally
                        ' database name matching.
                        Case Else
                            ' Any path under /webportal/ runs on the V12 dynamic page.
                            If currentFullRequestNoQueryStringNoDomainNoLastForwardSlash.StartsWith("/webportal/") Then
                                strActualPath = mstr_V12DynamicPageURL
                                ReWritingPath = strActualPath
                                ReWritingPath = AppendQueryStringToPath(ReWritingPath, currentQuery)
                                mbol_ReWriteFound = True
                            End If

                            ' Event URLs need the /events prefix, the /details suffix and an ID
                            ' after the last hyphen: '/events/spring-fair-57/details' gives
                            ' eventid 57. The match is stored in the system URL cache so later
                            ' requests are answered by that stage.
                            If currentRequestPath.StartsWith("/events") And currentRequestPath.EndsWith("/details") Then
                                If HasWCIDInURL(currentRequestPath) Then
                                    Dim EventID As Integer = GetWCIDFromURL(currentRequestPath)
                                    ' The target is built before the /atlas/ check, so the
                                    ' redirect and the rewrite use the same ID.
                                    strActualPath = WC_QueryStringHelper.AppendQueryStringParameterToURL(mstr_V12DynamicPageURL, "eventid", EventID)

                                    If mstr_EventDetailPageURL = "/atlas/" Then
                                        Dim eventDetailURL As String = "https://" & System.Web.HttpContext.Current.Request.Url.DnsSafeHost & mstr_EventDetailPageURL & currentRequestPath.TrimStart("/")
                                        System.Web.HttpContext.Current.Response.Redirect(eventDetailURL)
                                    End If

                                    ReWritingPath = strActualPath
                                    ReWritingPath = AppendQueryStringToPath(ReWritingPath, currentQueryLower)
                                    mbol_ReWriteFound = True

                                    ' Cache
                                    Dim WC_SystemURLCacheItem As New WelviNo.WC_SystemURLCacheItem
                                    Dim WC_SystemURLCacheManager As New WC_SystemURLCacheManager
                                    WC_SystemURLCacheItem.URL = currentRequestPath
                                    WC_SystemURLCacheItem.ObjectID = EventID
                                    WC_SystemURLCacheItem.SystemURLType = WelviNo.WC_SystemURLCacheItem.SystemURLTypeEnum.EventsDetail
                                    WC_SystemURLCacheItem.ProfileID = WC_EventManager.GetProfileIDForEventID(EventID)
                                    WC_SystemURLCacheManager.Insert(WC_SystemURLCacheItem)
                                End If
                            End If

                            ' Registration URLs follow the same pattern; the '/atlas/' value from
                            ' the batch switch redirects instead, carrying the whole request path.
                            If currentRequestPath.StartsWith("/events") And currentRequestPath.EndsWith("/register") Then
                                If HasWCIDInURL(currentRequestPath) Then
                                    Dim EventID As Integer = GetWCIDFromURL(currentRequestPath)
                                    strActualPath = WC_QueryStringHelper.AppendQueryStringParameterToURL(mstr_V12DynamicPageURL, "eventid", EventID)

                                    If mstr_EventRegistrationPageURL = "/atlas/" Then
                                        Dim NewRegistrationURL As String = "https://" & System.Web.HttpContext.Current.Request.Url.DnsSafeHost & mstr_EventRegistrationPageURL & currentRequestPath
                                        System.Web.HttpContext.Current.Response.Redirect(NewRegistrationURL)
                                    End If

                                    ReWritingPath = strActualPath
                                    ReWritingPath = AppendQueryStringToPath(ReWritingPath, currentQueryLower)
                                    mbol_ReWriteFound = True

                                    'Add To Cache
                                    Dim WC_SystemURLCacheItem As New WelviNo.WC_SystemURLCacheItem
                                    Dim WC_SystemURLCacheManager As New WC_SystemURLCacheManager
                                    WC_SystemURLCacheItem.URL = currentRequestPath
                                    WC_SystemURLCacheItem.ObjectID = EventID
                                    WC_SystemURLCacheItem.SystemURLType = WelviNo.WC_SystemURLCacheItem.SystemURLTypeEnum.EventsRegistration
                                    WC_SystemURLCacheItem.ProfileID = WC_EventManager.GetProfileIDForEventID(EventID)
                                    WC_SystemURLCacheManager.Insert(WC_SystemURLCacheItem)

                                End If
                            End If

                            ' Registration summaries have no /atlas/ redirect and always rewrite
                            ' to the dynamic page.
                            If currentRequestPath.StartsWith("/events") And currentRequestPath.EndsWith("/registrationsummary") Then
                                If HasWCIDInURL(currentRequestPath) Then
                                    Dim EventID As Integer = GetWCIDFromURL(currentRequestPath)
                                    strActualPath = WC_QueryStringHelper.AppendQueryStringParameterToURL(mstr_V12DynamicPageURL, "eventid", EventID)

                                    ReWritingPath = strActualPath
                                    ReWritingPath = AppendQueryStringToPath(ReWritingPath, currentQueryLower)
                                    mbol_ReWriteFound = True

                                    'Add To Cache
                                    Dim WC_SystemURLCacheItem As New WelviNo.WC_SystemURLCacheItem
                                    Dim WC_SystemURLCacheManager As New WC_SystemURLCacheManager
                                    WC_SystemURLCacheItem.URL = currentRequestPath
                                    WC_SystemURLCacheItem.ObjectID = EventID
                                    WC_SystemURLCacheItem.SystemURLType = WelviNo.WC_SystemURLCacheItem.SystemURLTypeEnum.EventsRegistrationSummary
                                    WC_SystemURLCacheItem.ProfileID = WC_EventManager.GetProfileIDForEventID(EventID)
                                    WC_SystemURLCacheManager.Insert(WC_SystemURLCacheItem)

                                End If
                            End If

                            ' For paths exactly '/forms/<digits>' the found flag was already set
                            ' by the forms check above; this block records a FormViewer cache
                            ' entry for the form ID.
                            If Regex.IsMatch(currentRequestPath, "^/forms/\d+$") Then
                                Dim FormsID As Integer = 0

                                If Integer.TryParse(currentRequestPath.Split("/").Last(), FormsID) Then
                                    mbol_ReWriteFound = True

                                    'Add To Cache
                                    Dim WC_SystemURLCacheItem As New WelviNo.WC_SystemURLCacheItem
                                    Dim WC_SystemURLCacheManager As New WC_SystemURLCacheManager
                                    WC_SystemURLCacheItem.URL = currentRequestPath
                                    WC_SystemURLCacheItem.ObjectID = FormsID
                                    WC_SystemURLCacheItem.SystemURLType = WelviNo.WC_SystemURLCacheItem.SystemURLTypeEnum.FormViewer
                                    WC_SystemURLCacheManager.Insert(WC_SystemURLCacheItem)
                                End If
                            End If

                            ' Parent-folder pages: when the derived parent folder is P, paths
                            ' equal to P followed by search, categories, advancedsearch, results,
                            ' listing, map, directions or events map to fixed v12 pages.
                            If mbol_ReWriteFound = False Then
                                'Look for virtual path in cache miss.
                                mstr_VirtualPathParentFolder = WC_WebUtilities.GetDynamicParentFolderPathFromPath(currentRequestPath)
                                Dim strCustomDirectoryPagePath As String = "~/external/wcpages/v12/directory/"
                                Dim strParentFolderPagePath As String = "~/external/wcpages/v12/"

                                Dim strParentFolder As String = mstr_VirtualPathParentFolder
                                ' An empty parent folder is treated as '/', so '/results' maps to
                                ' the v12 results page.
                                If strParentFolder = "" Then strParentFolder = "/"

                                ' Matches the whole lowercased path, so a trailing slash or extra
                                ' segment prevents these cases.
                                Select Case currentRequestPath
                                    Case strParentFolder & "search"
                                        strActualPath = strCustomDirectoryPagePath & "index.aspx"
                                        ReWritingPath = AppendQueryStringToPath(strActualPath, currentQueryLower)
                                        mbol_ReWriteFound = True

                                    Case strParentFolder & "allcategories", strParentFolder & "categories"
                                        strActualPath = strCustomDirectoryPagePath & "categories.aspx"
                                        ReWritingPath = AppendQueryStringToPath(strActualPath, currentQueryLower)
                                        mbol_ReWriteFound = True

                                    Case strParentFolder & "advancedsearch"
                                        strActualPath = strCustomDirectoryPagePath & "advancedsearch.aspx"
                                        ReWritingPath = AppendQueryStringToPath(strActualPath, currentQueryLower)
                                        mbol_ReWriteFound = True

                                    Case strParentFolder & "results"
                                        strActualPath = strCustomDirectoryPagePath & "results.aspx"
                                        ReWritingPath = AppendQueryStringToPath(strActualPath, currentQueryLower)
                                        mbol_ReWriteFound = True

                                    Case strParentFolder & "listing"
                                        strActualPath = strCustomDirectoryPagePath & "listing.aspx"
                                        ReWritingPath = AppendQueryStringToPath(strActualPath, currentQueryLower)
                                        mbol_ReWriteFound = True

                                    Case strParentFolder & "map"
                                        strActualPath = strCustomDirectoryPagePath & "map.aspx"
                                        ReWritingPath = AppendQueryStringToPath(strActualPath, currentQueryLower)
                                        mbol_ReWriteFound = True

                                    Case strParentFolder & "directions"
                                        strActualPath = strCustomDirectoryPagePath & "directions.aspx"
                                        ReWritingPath = AppendQueryStringToPath(strActualPath, currentQueryLower)
                                        mbol_ReWriteFound = True

                                    Case strParentFolder & "events", mstr_VirtualPathParentFolder & "eventlist"
                                        strActualPath = strParentFolderPagePath & "page.aspx"
                                        ReWritingPath = AppendQueryStringToPath(strActualPath, currentQueryLower)
                                        mbol_ReWriteFound = True

                                    Case Else
                                    'Do Nothing

                                End Select

                                'test for a dynmaic page path or existing path.
                                If mbol_ReWriteFound = False Then
                                End If
                            End If

                            ' Begin - Dynamic Virtual Path Rewrites - non-cached
                            If mbol_ReWriteFound = False Then
                                Dim _context As System.Web.HttpContext = System.Web.HttpContext.Current

                                ' Database name matching runs for ordinary visitors and for
                                ' crawlers with the one user agent token named in this condition;
                                ' other crawlers skip it and fall through to the file probes and
                                ' the not-found page.
                                If Not _context Is Nothing _
                                    AndAlso Not _context.Request Is Nothing _
                                    AndAlso (Not Me.IsCrawlerRequest(_context) OrElse _context.Request.UserAgent.Trim.ToLower.Contains("facebot")) Then

                                    ' Results come back through the DynamicVirtualPath fields and
                                    ' mbol_ReWriteFound; the call may also issue a 301 and end the
                                    ' response.
                                    Me.GetDynamicVirtualPath(currentRequestPath, _context)

                                    ReWritingPath = mstr_DynamicVirtualPath_NewURL
                                    strActualPath = mstr_DynamicVirtualPath_ProposedVirtualURL
                                    currentQueryLower = mstr_DynamicVirtualPath_QueryString
                                    mbol_ReWriteFound = mbol_ReWriteFound
                                End If
                            End If

                    End Select
                End If 'end original path test for standard files

                If mbol_ReWriteFound = False Then

                    If currentRequestPath.StartsWith("/directory/search.aspx") Then
                        '/directory/search.aspx redirects to /search
                        strActualPath = mstr_DirectorySearchPageURL
                        ReWritingPath = strActualPath
                        ReWritingPath = AppendQueryStringToPath(ReWritingPath, currentQueryLower)
                        mbol_ReWriteFound = True

                    ElseIf currentRequestPath.StartsWith("/directory/categories.aspx") Then
                        'All Categories Request  /directory/allcategories.aspx redirects to /categories
                        strActualPath = mstr_DirectoryCategoriesPageURL
                        ReWritingPath = strActualPath
                        ReWritingPath = AppendQueryStringToPath(ReWritingPath, currentQueryLower)
                        mbol_ReWriteFound = True

                    ElseIf currentRequestPath.StartsWith("/directory/results.aspx") Then
                        'Results Request  /directory/results.aspx redirects to /listings
                        strActualPath = mstr_DirectoryListingPageURL
                        ReWritingPath = strActualPath
                        ReWritingPath = AppendQueryStringToPath(ReWritingPath, currentQueryLower)
                        mbol_ReWriteFound = True

                    ElseIf currentRequestPath.StartsWith("/directory/listing.aspx") Then
                        'Detail Request  Detail.aspx does not have the verbage directory in the aspx name so we do not need to resolve the name here.  /directory/listing.aspx redirects to /listing
                        strActualPath = mstr_DirectoryDetailPageURL
                        ReWritingPath = strActualPath
                        ReWritingPath = AppendQueryStringToPath(ReWritingPath, currentQueryLower)
                        mbol_ReWriteFound = True

                    ElseIf currentRequestPath.StartsWith("/maps/directions.aspx") Then
                        strActualPath = mstr_MapDirectionsPageURL
                        ReWritingPath = strActualPath
                        ReWritingPath = AppendQueryStringToPath(ReWritingPath, currentQueryLower)
                        mbol_ReWriteFound = True

                    ElseIf currentRequestPath = "/sitemap.xml" Then
                        'write the XML Sitemap file and rewrite to it
                        Dim SiteMap As New WC_SiteMap
                        ' For /sitemap.xml the XML sitemap file is rewritten before each rewrite
                        ' to it.
                        SiteMap.WriteSiteMapXMLtoFile(False)
                        strActualPath = SiteMap.GetSiteMapXMLRootRelativeFilePath()
                        ReWritingPath = strActualPath
                        ReWritingPath = AppendQueryStringToPath(ReWritingPath, currentQueryLower)
                        mbol_ReWriteFound = True

                    ElseIf currentRequestPath.StartsWith("/webclient/default.aspx") Or currentRequestPath.StartsWith("/webclient/index.aspx") Then
                        strActualPath = mstr_WebClientPageURL
                        ReWritingPath = strActualPath
                        ReWritingPath = AppendQueryStringToPath(ReWritingPath, currentQueryLower)
                        mbol_ReWriteFound = True
                    End If

                    'Check to see if the request contains the _wcPagesAppRootV12 if not replace the request with it and see if a file exists and rewrite to it (if found). 
                    'We don't want to do the conditional check here because of some edge cases such as translation templates that use "non-v12" folder posted  files.

                    If currentRequestPath.Contains(_wcPagesAppRootV12) = False And mbol_ReWriteFound = False Then
                        If currentRequestPath.StartsWith("/") Then
                            strActualPath = _wcPagesAppRootV12 & Mid(currentRequestPath, 2)
                        Else
                            strActualPath = _wcPagesAppRootV12 & currentRequestPath
                        End If

                        Dim bolExists As Boolean = False
                        ' File existence is checked through Server.MapPath, so a context is
                        ' required.
                        If System.Web.HttpContext.Current IsNot Nothing Then
                            'determine if the actual file or folder exists on the server
                            'if a file exists rewrite to it.  Otherwise, try the same path but add /index.aspx to the end to see if that exists then rewrite to it.
                            bolExists = New FileInfo(System.Web.HttpContext.Current.Server.MapPath(strActualPath)).Exists
                        End If

                        If bolExists = True Then
                            'determine if the file exists in the root of the folder
                            wcPagesRootBuilder.Append(strActualPath)
                            ReWritingPath = wcPagesRootBuilder.ToString
                            ReWritingPath = AppendQueryStringToPath(ReWritingPath, currentQueryLower)
                            mbol_ReWriteFound = True
                        Else
                            ' The Replace collapses the '//index' produced when the probed path
                            ' already ended in '/'.
                            strActualPath = strActualPath & "/index.aspx"
                            strActualPath = strActualPath.Replace("//index", "/index")
                            bolExists = False

                            If System.Web.HttpContext.Current IsNot Nothing Then
                                bolExists = New FileInfo(System.Web.HttpContext.Current.Server.MapPath(strActualPath)).Exists
                            End If

                            If bolExists = True Then
                                'determine if the file exists in the folder/index.aspx path
                                wcPagesRootBuilder.Append(strActualPath)
                                ReWritingPath = wcPagesRootBuilder.ToString
                                ReWritingPath = AppendQueryStringToPath(ReWritingPath, currentQueryLower)
                                mbol_ReWriteFound = True
                            End If
                        End If

                    End If

                    'Finally, see if the URL contains _wcPagesAppRoot and if so, rewrite no matter what.
                    'this check is extra since we have a wcPagesAppRootV12 check above. Leave this second wcPagesAppRoot check in place.
                    If (currentRequestPath.Contains(_wcPagesAppRoot) = False Or currentRequestPath.Contains(_appRoot) = False) And mbol_ReWriteFound = False Then

                        ' Second probe set: under '/<folder>/wc' when the path lacks it, then
                        ' under '/<folder>' itself, each as a file and as a folder with
                        ' index.aspx.
                        If currentRequestPath.Contains(_wcPagesAppRoot) = False Then
                            'Rewrite to _wcPagesAppRoot
                            If currentRequestPath.StartsWith("/") Then
                                ' Example: '/directory/map.aspx' is probed as
                                ' '/external/wcpages/wcdirectory/map.aspx', which is how root
                                ' paths reach the wc-prefixed folders.
                                strActualPath = _wcPagesAppRoot & Mid(currentRequestPath, 2)
                            Else
                                strActualPath = _wcPagesAppRoot & currentRequestPath
                            End If

                            Dim bolExists As Boolean = False
                            If System.Web.HttpContext.Current IsNot Nothing Then
                                'determine if the file exists in the _wcPagesAppRoot folder
                                bolExists = New FileInfo(System.Web.HttpContext.Current.Server.MapPath(strActualPath)).Exists
                            End If

                            If bolExists = True Then
                                'determine if the file exists in the _wcPagesAppRoot folder root
                                wcPagesRootBuilder.Append(strActualPath)
                                ReWritingPath = wcPagesRootBuilder.ToString
                                ReWritingPath = AppendQueryStringToPath(ReWritingPath, currentQueryLower)
                                mbol_ReWriteFound = True
                            Else
                                strActualPath = strActualPath & "/index.aspx"
                                strActualPath = strActualPath.Replace("//index", "/index")
                                bolExists = False

                                If System.Web.HttpContext.Current IsNot Nothing Then
                                    bolExists = New FileInfo(System.Web.HttpContext.Current.Server.MapPath(strActualPath)).Exists
                                End If

                                If bolExists Then
                                    'determine if the file exists in the _wcPagesAppRoot folder root/index.aspx
                                    wcPagesRootBuilder.Append(strActualPath)
                                    ReWritingPath = wcPagesRootBuilder.ToString
                                    ReWritingPath = AppendQueryStringToPath(ReWritingPath, currentQueryLower)
                                    mbol_ReWriteFound = True
                                End If
                            End If
                        End If

                        'Check same for app content root
                        If currentRequestPath.Contains(_appRoot) = False And mbol_ReWriteFound = False Then

                            ' The app-root probe keeps the request's leading slash: '/news.aspx'
                            ' becomes '/external/wcpages/news.aspx'.
                            strActualPath = _appRoot & currentRequestPath

                            Dim bolExists As Boolean = False
                            If System.Web.HttpContext.Current IsNot Nothing Then
                                'determine if the file exists in the app root folder
                                bolExists = New FileInfo(System.Web.HttpContext.Current.Server.MapPath(strActualPath)).Exists
                            End If

                            If bolExists = True Then
                                'determine if the file exists in the _wcPagesAppRoot folder root
                                wcPagesRootBuilder.Append(strActualPath)
                                ReWritingPath = wcPagesRootBuilder.ToString
                                ReWritingPath = AppendQueryStringToPath(ReWritingPath, currentQueryLower)
                                mbol_ReWriteFound = True
                            Else
                                strActualPath = strActualPath & "/index.aspx"
                                strActualPath = strActualPath.Replace("//index", "/index")
                                bolExists = False

                                If System.Web.HttpContext.Current IsNot Nothing Then
                                    bolExists = New FileInfo(System.Web.HttpContext.Current.Server.MapPath(strActualPath)).Exists
                                End If

                                If bolExists Then
                                    'determine if the file exists in the app root folder root/index.aspx
                                    wcPagesRootBuilder.Append(strActualPath)
                                    ReWritingPath = wcPagesRootBuilder.ToString
                                    ReWritingPath = AppendQueryStringToPath(ReWritingPath, currentQueryLower)
                                    mbol_ReWriteFound = True
                                End If
                            End If

                            ' Last probe: the request path itself treated as a folder with
                            ' index.aspx.
                            If mbol_ReWriteFound = False Then
                                strActualPath = currentRequestPath & "/index.aspx"
                                strActualPath = strActualPath.Replace("//index", "/index")

                                bolExists = False

                                If System.Web.HttpContext.Current IsNot Nothing Then
                                    'Final check to see if we have the dynamic contents file, maybe old URLs.  if it's there then rewrite the URL, if not, let the Website 404 handle the request
                                    bolExists = New FileInfo(System.Web.HttpContext.Current.Server.MapPath(strActualPath)).Exists
                                End If

                                If bolExists Then
                                    wcPagesRootBuilder.Append(strActualPath)
                                    ReWritingPath = wcPagesRootBuilder.ToString
                                    ReWritingPath = AppendQueryStringToPath(ReWritingPath, currentQueryLower)
                                    mbol_ReWriteFound = True
                                End If
                            End If

                        End If
                    End If

                End If

            End If

            ' Publishes the matched virtual target with its query in HttpContext.Items under
            ' 'VirtualURL' for the rest of the request, or '' when there is none.
            If strActualPath.Trim <> String.Empty Then
                SetVirtualURL(AppendQueryStringToPath(strActualPath, currentQueryLower))
            Else
                SetVirtualURL("")
            End If

            ' Set for crawler requests that end on the not-found page, which keeps those outcomes
            ' out of the memo table.
            Dim bol301Detected As Boolean = False

            'Final catch if the matching file contains a Page wildcard then do a final check to see if it actually exists.  
            'This catch will prevent a visitor from getting a framework page not found and instead it will redirect to the 'file not found URL
            'to either send the user to a production 300 page or a development 404 page based on the web.config's "PageNotFound" path in the w3wp element.
            If mbol_ReWriteFound = False Then
                ' Unresolved requests default to their own path and query; only page-like
                ' extensions (none, .aspx, .html, .htm, .asp, .txt) get the existence check below.
                ReWritingPath = currentFullRequestPath
                ' Other extensions, such as images or scripts, keep their own path so IIS serves
                ' or rejects them directly.
                If strExt = "" OrElse strExt = ".aspx" OrElse strExt = ".html" OrElse strExt = ".htm" OrElse strExt = ".asp" OrElse strExt = ".txt" Then

                    Dim strPathWithoutQueryString As String = ReWritingPath
                    Dim intQueryStringIndex As Integer = ReWritingPath.IndexOf("?")
                    ' IndexOf > 0 means a '?' at position 0 is not treated as a query separator.
                    If intQueryStringIndex > 0 Then strPathWithoutQueryString = Left(ReWritingPath, intQueryStringIndex)

                    If System.Web.HttpContext.Current IsNot Nothing Then
                        Dim fileInfo As FileInfo
                        ' Virtual-root requests are mapped by hand: the catalog prefix is removed,
                        ' slashes become backslashes, and the result is appended to the physical
                        ' application path; the rewrite target loses the prefix too.
                        If mbol_IsSSLVirtualRootRequest = True Then
                            strPathWithoutQueryString = System.Web.HttpContext.Current.Request.PhysicalApplicationPath.ToLower.Trim & ReWritingPath.ToLower.Trim.Replace("/" & System.Configuration.ConfigurationManager.AppSettings("InitialCatalog").ToLower.Trim, "").Replace("/", "\").Replace("~", "").Replace("\\", "\")
                            fileInfo = New FileInfo(strPathWithoutQueryString)
                            ReWritingPath = ReWritingPath.ToLower.Trim.Replace("/" & System.Configuration.ConfigurationManager.AppSettings("InitialCatalog").ToLower.Trim, "")
                        Else
                            ' Everything else is mapped with Server.MapPath on the path without
                            ' its query.
                            fileInfo = New FileInfo(System.Web.HttpContext.Current.Server.MapPath(strPathWithoutQueryString))
                        End If

                        'if it is a dynamic page request back it up and give it the missing page
                        If WC_PageManager.IsDynamicPageRequest(currentRequestPath) AndAlso Not WC_PageManager.IsDynamicEventPageRequest(currentRequestPath) Then
                            ' Dynamic page URLs that are not event pages run on the V12 dynamic
                            ' page, keeping their query parameters and adding the original path as
                            ' 'vp'.
                            strActualPath = WC_QueryStringHelper.AddAllQuerystringParametersFromOneURLToAnotherURL(ReWritingPath, mstr_V12DynamicPageURL)
                            strActualPath = WC_QueryStringHelper.AppendQueryStringParameterToURL(strActualPath, "vp", currentRequestPath)
                            ReWritingPath = AppendQueryStringToPath(strActualPath, currentQueryLower)
                        ElseIf fileInfo.Exists = False And fileInfo.Name.ToLower.Trim <> "pagenotfound.aspx" And fileInfo.Name.ToLower.Trim <> "telerik.web.ui.dialoghandler.aspx" Then
                            ReWritingPath = WC_QueryStringHelper.AppendQueryStringParameterToURL(GetPageNotFoundForWcPagesPath(url), "RequestedPage", currentFullRequestNoQueryPath)
                            If IsCrawlerRequest(System.Web.HttpContext.Current) = True Then bol301Detected = True
                        End If
                    End If
                End If

            End If

            ' Memoizes the outcome, including not-found targets for ordinary visitors; the next
            ' request with the same path, query and host is answered by the memo stage.
            If bol301Detected = False Then AddRowToCommonURLTable(currentFullRequestNoQueryPath, ReWritingPath, currentRequestHost, False)
        Catch ex As System.Threading.ThreadAbortException
        Catch ex As Exception
            Throw New Exception("Error calling GetExecutingURL.  " & ex.Message)
        End Try

        Return ReWritingPath
    End Function

    ''' <summary>
    ''' Calls HttpContext.RewritePath with rebaseClientPath False, so relative links in the served
    ''' page are not rebased to the target folder; nothing happens when rewriting is disabled or
    ''' there is no context.
    ''' </summary>
    Private Sub ReWritePath(URL As String, HttpContext As System.Web.HttpContext)
        Try
            If mbol_DisableRedirectionAndRewriting = False AndAlso HttpContext IsNot Nothing Then
                HttpContext.RewritePath(URL, False)
            End If

        Catch ex As Exception
            Throw New Exception("Error ReWriting path " & URL & ".  " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Chooses a not-found page: the pagenotfound.aspx of the pages folder named in the request
    ''' path if it exists, otherwise the one in the entity's pages folder if it exists, otherwise
    ''' the fixed default.
    ''' </summary>
    Private Function GetPageNotFoundForWcPagesPath(requestUrl As Uri) As String

        Dim defaultPageNotFoundpath As String = "~/external/wcpages/pagenotfound.aspx"

        'Ensure that we have all the necesssary objects to continue
        If String.IsNullOrWhiteSpace(mstr_PathFromRootToPagesFolder) OrElse HttpContext.Current Is Nothing OrElse HttpContext.Current.Server Is Nothing Then
            ' Without a folder or a context the fixed default is returned before any file check.
            Return defaultPageNotFoundpath
        End If

        'Prefer the page not found page of the pages folder the request was made to
        If requestUrl IsNot Nothing Then
            ' Double slashes are collapsed before the prefix test so '//external/...' still
            ' qualifies.
            Dim requestPath As String = requestUrl.AbsolutePath.Replace("//", "/")
            If requestPath.StartsWith("/external/wcpages", StringComparison.InvariantCultureIgnoreCase) OrElse requestPath.StartsWith("/callanix/external/wcpages", StringComparison.InvariantCultureIgnoreCase) Then
                ' Example: '/callanix/external/wcpages/wcdirectory/x.aspx' captures
                ' 'external/wcpages', and the page tried is
                ' '~/external/wcpages/pagenotfound.aspx'; the capture stops at the next slash.
                Dim pagesFolderMatch As Match = Regex.Match(requestPath, "^(?:/callanix)?/(external/wcpages[^/]*)", RegexOptions.IgnoreCase)
                If pagesFolderMatch IsNot Nothing AndAlso pagesFolderMatch.Groups IsNot Nothing AndAlso pagesFolderMatch.Groups.Count > 1 AndAlso Not String.IsNullOrWhiteSpace(pagesFolderMatch.Groups(1).Value) Then
                    Dim requestPagesFolder As String = pagesFolderMatch.Groups(1).Value
                    Dim requestPageNotFound = String.Format("~/{0}/pagenotfound.aspx", requestPagesFolder).Replace("//", "/")
                    Dim requestPageNotFoundMappedPath = HttpContext.Current.Server.MapPath(requestPageNotFound)
                    If Not String.IsNullOrWhiteSpace(requestPageNotFoundMappedPath) AndAlso New FileInfo(requestPageNotFoundMappedPath).Exists Then
                        Return requestPageNotFound
                    End If
                End If
            End If
        End If

        'Local Scope function to deal with main case
        Dim pagesPageNotFound = String.Format("~/{0}/pagenotfound.aspx", mstr_PathFromRootToPagesFolder).Replace("//", "/")
        ' Falls back to the entity's own pages folder when the request named none or its folder
        ' has no not-found page.
        Dim pagesPageNotFoundMappedPath = HttpContext.Current.Server.MapPath(pagesPageNotFound)

        ' The default is kept when the entity folder has no pagenotfound.aspx either.
        If String.IsNullOrWhiteSpace(pagesPageNotFoundMappedPath) OrElse Not New FileInfo(pagesPageNotFoundMappedPath).Exists Then
            Return defaultPageNotFoundpath
        End If
        defaultPageNotFoundpath = pagesPageNotFound
        Return defaultPageNotFoundpath
    End Function

    ''' <summary>
    ''' Returns True when the path's lowercased extension equals one of the literals in the Case
    ''' list; an empty path gives False.
    ''' </summary>
    Private Function IsImageRequest(Path As String) As Boolean
        Dim bolIsImageRequest As Boolean = False
        Try
            If Path.Trim <> "" Then
                Dim ext As String = Io.Path.GetExtension(Path).ToLower.Trim
                Select Case ext
                    Case ".jpg", "jpeg", ".gif", ",tiff", ".png"
                        bolIsImageRequest = True
                    Case Else
                        bolIsImageRequest = False
                End Select

            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return bolIsImageRequest
    End Function

    ''' <summary>
    ''' Three modes: Server.Transfer with form data preserved, a 301 built by hand (status,
    ''' Location, End), or a 302 through Response.Redirect that ends the response. All are skipped
    ''' when redirection is disabled or there is no context; the thread abort they raise is caught
    ''' here and re-raised by the runtime at the end of the catch.
    ''' </summary>
    Private Sub RedirectPath(URL As String, Optional UseServerTransfer As Boolean = False, Optional Use301Redirect As Boolean = False)
        Try

            If mbol_DisableRedirectionAndRewriting = False Then

                If System.Web.HttpContext.Current IsNot Nothing Then

                    If UseServerTransfer = False Then

                        If Use301Redirect = True Then
                            ' Status and RedirectLocation are set before End, so the client
                            ' receives a permanent redirect to URL.
                            System.Web.HttpContext.Current.Response.Status = "301 Moved Permanently"
                            System.Web.HttpContext.Current.Response.RedirectLocation = URL
                            System.Web.HttpContext.Current.Response.End()
                        Else
                            System.Web.HttpContext.Current.Response.Redirect(URL, True)
                        End If
                    Else
                        ' The transfer executes the target page in the current request, so the
                        ' browser keeps the original URL.
                        System.Web.HttpContext.Current.Server.Transfer(URL, True)
                    End If
                End If
            End If
        Catch ex As System.Threading.ThreadAbortException
        Catch ex As Exception
            Throw New Exception("Error Redirecting path " & URL & ".  " & ex.Message)
        End Try
    End Sub

    Private Function AppendQueryStringToPath(Path As String, QueryString As String) As String
        'Takes a URL ending in either querystring parameters (with or without the ? symbol in the string one bye one as "param=value" separated by the & character
        'and appends it to the URL with or without a ? symbol as the first character.
        Dim strReturnValue As String = Path
        Try
            ' Examples: ('/a.aspx', '?x=1') gives '/a.aspx?x=1'; ('/a.aspx?id=7', '?x=1') gives
            ' '/a.aspx?id=7&x=1'; ('/a.aspx?id=7', '&x=1') gives the same. An empty or blank query
            ' leaves the path unchanged.
            If QueryString.Trim <> String.Empty Then
                If strReturnValue.Contains("?") Then
                    If strReturnValue.EndsWith("&") = False AndAlso QueryString.StartsWith("&") = False Then
                        strReturnValue &= "&"
                    End If
                    ' Every '?' in the query is removed, not only a leading one.
                    strReturnValue &= QueryString.Replace("?", "")
                Else
                    strReturnValue &= "?" & QueryString.Replace("?", "")
                End If
            End If
        Catch ex As Exception
            Throw New Exception("Error appending querystring to path " & Path & ".  " & ex.Message)
        End Try
        Return strReturnValue
    End Function

    Private Sub SetVirtualURL(url As String)
        Try
            If Not System.Web.HttpContext.Current Is Nothing Then
                ' Items lasts only for the current request.
                System.Web.HttpContext.Current.Items.Item("VirtualURL") = url
            End If
        Catch ex As Exception
            Throw New Exception("Error trying to set virtualURL.  " & ex.Message)
        End Try
    End Sub
#End Region

#Region " Get Path Match Methods "
    ''' <summary>
    ''' Finds a category whose cleaned name equals one path segment: the path loses spaces and
    ''' hyphens and is URL-decoded, while SQL strips restricted characters and spaces from Category
    ''' and prefixes '/'. Example: '/auto-repair' becomes '/autorepair' and matches 'Auto Repair'
    ''' under a case-insensitive collation. Callers treat a result above 0 as a match.
    ''' </summary>
    Public Function GetPathCategoryMatchCategoryID(ByVal strPath As String) As Integer
        Dim intCategoryMatchID As Integer = 0
        Try
            Dim WC_Data As New WC_Data("")
            Dim strOldPathChar As String = GetCharacterToReplaceSpacesWithInURLPath()
            ' Spaces and the replacement character are removed before decoding, so an encoded
            ' space decodes to a space that is then kept.
            Dim strActualPath As String = WC_URLUtilities.URLDecode(strPath.Replace(" ", "").Replace(strOldPathChar, ""))
            ' The path travels as a parameter; only the column expression from
            ' GetURLSafeSQLFieldValue is concatenated into the SQL.
            Dim strSQL As String = "Select top 1 CategoryID From ListingCategory Where @Path = '/' + REPLACE(" & GetURLSafeSQLFieldValue("Category") & ", ' ', '') "

            WC_Data.AddParameterToSQLCommand("@Path", SqlDbType.NVarChar)
            WC_Data.SetSQLCommandParameterValue("@Path", strActualPath)
            intCategoryMatchID = WC_Data.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)
            WC_Data.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
        Return intCategoryMatchID
    End Function

    ''' <summary>
    ''' Matches a path against the cached standard category links in two forms: slashes and spaces
    ''' removed, or slashes removed and spaces turned into '-'. Example: link 'Home Services' gives
    ''' '/homeservices' and '/home-services', so either request path matches. The first matching row
    ''' wins.
    ''' </summary>
    Public Function GetPathStandardCategoryMatchStandardCategoryID(ByVal strPath As String) As Integer
        Dim intStandardCategoryMatchID As Integer = 0
        Try
            Dim dt As DataTable = GetStandardCategoryRouteTable()
            Dim dr As DataRow

            'See if both the old and new method of matching a retired category are the same (old way)
            For Each dr In dt.Rows
                Dim strActualPath As String = "/" & dr("StandardCategoryLink").ToString.ToLower.Trim.Replace("/", "").Replace(" ", "") 'old way
                Dim strActualURLPath As String = "/" & dr("StandardCategoryLink").ToString.ToLower.Trim.Replace("/", "").Replace(" ", GetCharacterToReplaceSpacesWithInURLPath()) 'new way
                ' Both sides are normalized the same way, so a path containing spaces still
                ' matches its old or new form.
                If strActualPath = strPath.Replace(" ", "") Or strActualURLPath = strPath.Replace(" ", GetCharacterToReplaceSpacesWithInURLPath) Then
                    intStandardCategoryMatchID = dr("StandardCategoryID")
                    Exit For
                End If
            Next

        Catch ex As Exception
            Throw ex
        End Try
        Return intStandardCategoryMatchID
    End Function

    ''' <summary>
    ''' Example: '/auto-repair/brakes' becomes '/autorepair/brakes' and is compared with '/' +
    ''' cleaned category + '/' + cleaned subcategory after spaces are removed. The '/' separators
    ''' survive because GetURLSafeSQLFieldValue wraps only the two columns.
    ''' </summary>
    Public Function GetPathCategoryAndSubCategoryMatchSubCategoryID(ByVal strPath As String) As Integer
        Dim intSubCategoryMatch As Integer = 0
        Try
            Dim WC_Data As New WC_Data("")
            Dim strOldPathChar As String = GetCharacterToReplaceSpacesWithInURLPath()
            Dim strActualPath As String = WC_URLUtilities.URLDecode(strPath.Replace(" ", "").Replace(strOldPathChar, ""))
            Dim strSQL As String = "Select top 1 SubCategoryID From ListingCategory Inner Join ListingSubCategory On ListingCategory.CategoryID = ListingSubCategory.CategoryID Where @Path = REPLACE('/' + " & GetURLSafeSQLFieldValue("Category") & " + '/' + " & GetURLSafeSQLFieldValue("SubCategory") & ", ' ', '') "
            WC_Data.AddParameterToSQLCommand("@Path", SqlDbType.NVarChar)
            WC_Data.SetSQLCommandParameterValue("@Path", strActualPath)

            intSubCategoryMatch = WC_Data.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)
            WC_Data.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
        Return intSubCategoryMatch
    End Function

    ''' <summary>
    ''' Matches a single-segment path to a web listing. The sign shows which form matched: a
    ''' negative ID means the path equals ProperNamePath, and GetDynamicVirtualPath redirects to the
    ''' URL with the ID; a positive ID means it equals ProperNameWithListingIDPath and is rewritten.
    ''' The other branch compares against ProperDisplayName and only returns positive IDs.
    ''' </summary>
    Public Function GetPathNameMatchListingID(ByVal strPath As String) As Integer
        Dim intReturnListingID As Integer = 0
        Try
            Dim WC_Data As New WC_Data("")
            Dim strSQL As String = ""
            Dim _WC_ProductLicenseManager As New WC_ProductLicenseManager
            If _WC_ProductLicenseManager.HasBelbenixLocal = True Then
                Dim strNewPathChar As String = GetCharacterToReplaceSpacesWithInURLPath()
                ' Spaces and hyphens are removed before decoding, as in the category lookups.
                Dim strActualPath As String = WC_URLUtilities.URLDecode(strPath.Replace(" ", "").Replace(strNewPathChar, "")) 'new way to replaces spaces with a new character

                'Support both old and new path matching to a listing
                strSQL = "Select top 1 DerivedListingID = CASE WHEN @Path = ProperNamePath THEN (-1 * Listing_ListingID) WHEN @Path = ProperNameWithListingIDPath THEN Listing_ListingID ELSE 0 END " &
                    "From ListingURL_View Where Listing_WebListing = 1 AND Listing_ListingID > 0 And (@Path =  ProperNamePath or @Path =  ProperNameWithListingIDPath)"

                WC_Data.AddParameterToSQLCommand("@Path", SqlDbType.NVarChar)
                WC_Data.SetSQLCommandParameterValue("@Path", strActualPath)
                intReturnListingID = WC_Data.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)
            Else
                ' This branch sends the raw path and lets SQL remove spaces and the '-'
                ' replacement character from it.
                strSQL = "Declare @SpaceReplacementChar as nvarchar(1) Set @SpaceReplacementChar = '" & GetCharacterToReplaceSpacesWithInURLPath() & "' " &
                         "Select top 1 Listing_ListingID From Listing_View Where Listing_WebListing = 1 AND Listing_ListingID > 0 " &
                         "And REPLACE(REPLACE(@Path, ' ', ''),@SpaceReplacementChar, '') = " &
                         "'/' + REPLACE(" & GetURLSafeSQLFieldValue("ProperDisplayName") & ", ' ', '')"

                WC_Data.AddParameterToSQLCommand("@Path", SqlDbType.NVarChar)
                WC_Data.SetSQLCommandParameterValue("@Path", strPath)
                intReturnListingID = WC_Data.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)
            End If

            WC_Data.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

        Return intReturnListingID

    End Function

    ''' <summary>
    ''' Two-segment form. Four view columns are tried: plain and ID-bearing versions of a category
    ''' path and of a DBA-name path, with plain matches returning negative IDs. The path here is not
    ''' URL-decoded, and the hyphen is written as a literal.
    ''' </summary>
    Public Function GetPathCategoryAndNameMatchListingID(ByVal strPath As String) As Integer
        Dim intReturnListingID As Integer = 0
        Try
            Dim WC_Data As New WC_Data("")
            Dim strSQL As String = ""
            Dim _WC_ProductLicenseManager As New WC_ProductLicenseManager
            If _WC_ProductLicenseManager.HasBelbenixLocal = True Then
                Dim strNewPathChar As String = "-"
                Dim strActualPath As String = strPath.Replace(" ", "").Replace(strNewPathChar, "") 'new way to replaces spaces with a new character

                'Support both old and new path matching to a listing
                strSQL = "Select top 1 DerivedListingID = CASE WHEN @Path = ProperCategoryNamePath THEN (-1 * Listing_ListingID) WHEN @Path = ProperCategoryNameWithListingIDPath THEN Listing_ListingID WHEN @Path = ProperDBANamePath THEN (-1 * Listing_ListingID) WHEN @Path = ProperDBANameWithListingIDPath THEN Listing_ListingID ELSE 0 END " &
                    "From ListingURL_View Where Listing_WebListing = 1 AND Listing_ListingID > 0 And (@Path =  ProperCategoryNamePath or @Path =  ProperCategoryNameWithListingIDPath or @Path =  ProperDBANamePath or @Path =  ProperDBANameWithListingIDPath)"

                WC_Data.AddParameterToSQLCommand("@Path", SqlDbType.NVarChar)
                WC_Data.SetSQLCommandParameterValue("@Path", strActualPath)
                intReturnListingID = WC_Data.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)

            Else
                ' The other branch compares '/category/name' built from the cleaned category and
                ' display name, with spaces removed.
                strSQL = "Declare @SpaceReplacementChar as nvarchar(1) Set @SpaceReplacementChar = '" & GetCharacterToReplaceSpacesWithInURLPath() & "' " &
                         "Select top 1 Listing_ListingID From Listing_View " &
                         "Where Listing_WebListing = 1 AND " &
                         "REPLACE(REPLACE(@Path, ' ', ''),@SpaceReplacementChar, '') = " &
                         "'/' + REPLACE(" & GetURLSafeSQLFieldValue("ListingCategory_Category") & ", ' ', '')" & " + " &
                         "'/' + REPLACE(" & GetURLSafeSQLFieldValue("ProperDisplayName") & ", ' ', '')"

                WC_Data.AddParameterToSQLCommand("@Path", SqlDbType.NVarChar)
                WC_Data.SetSQLCommandParameterValue("@Path", strPath)
                intReturnListingID = WC_Data.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)
            End If

            WC_Data.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

        Return intReturnListingID

    End Function

    ''' <summary>
    ''' Three-segment form (category, subcategory, name) with the same sign convention: negative for
    ''' ProperCategorySubCategoryNamePath, positive for the ID-bearing path.
    ''' </summary>
    Public Function GetPathCategoryAndSubCategoryAndNameMatchListingID(ByVal strPath As String) As Integer
        Dim intReturnListingID As Integer = 0
        Try
            Dim WC_Data As New WC_Data("")
            Dim strSQL As String = ""
            Dim _WC_ProductLicenseManager As New WC_ProductLicenseManager
            If _WC_ProductLicenseManager.HasBelbenixLocal = True Then
                Dim strNewPathChar As String = GetCharacterToReplaceSpacesWithInURLPath()
                Dim strActualPath As String = strPath.Replace(" ", "").Replace(strNewPathChar, "") 'new way to replaces spaces with a new character

                'Support both old and new path matching to a listing
                strSQL = "Select top 1 DerivedListingID = CASE WHEN @Path = ProperCategorySubCategoryNamePath THEN (-1 * Listing_ListingID) WHEN @Path = ProperCategorySubCategoryNameWithListingIDPath THEN Listing_ListingID ELSE 0 END " &
                    "From ListingURL_View Where Listing_WebListing = 1 AND Listing_ListingID > 0 And (@Path =  ProperCategorySubCategoryNamePath or @Path =  ProperCategorySubCategoryNameWithListingIDPath)"

                WC_Data.AddParameterToSQLCommand("@Path", SqlDbType.NVarChar)
                WC_Data.SetSQLCommandParameterValue("@Path", strActualPath)
                intReturnListingID = WC_Data.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)

            Else
                ' The other branch builds '/category/subcategory/name' from three cleaned columns.
                strSQL = "Declare @SpaceReplacementChar as nvarchar(1) Set @SpaceReplacementChar = '" & GetCharacterToReplaceSpacesWithInURLPath() & "' " &
                         "Select top 1 Listing_ListingID From Listing_View " &
                         "Where Listing_WebListing = 1 AND Listing_ListingID > 0 And " &
                         "REPLACE(REPLACE(@Path, ' ', ''),@SpaceReplacementChar, '') = " &
                         "'/' + REPLACE(" & GetURLSafeSQLFieldValue("ListingCategory_Category") & ", ' ', '')" & " + " &
                         "'/' + REPLACE(" & GetURLSafeSQLFieldValue("ListingSubCategory_SubCategory") & ", ' ', '')" & " + " &
                         "'/' + REPLACE(" & GetURLSafeSQLFieldValue("ProperDisplayName") & ", ' ', '')"

                WC_Data.AddParameterToSQLCommand("@Path", SqlDbType.NVarChar)
                WC_Data.SetSQLCommandParameterValue("@Path", strPath)
                intReturnListingID = WC_Data.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)
            End If

            WC_Data.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

        Return intReturnListingID

    End Function

    ''' <summary>
    ''' Linear scan of the cached standard category table; '' when the ID is absent.
    ''' </summary>
    Public Function GetStandardCategoryName(ByVal StandardCategoryID As Integer) As String
        Dim strStandardCategoryName As String = ""
        Try

            Dim dt As DataTable = GetStandardCategoryRouteTable()
            Dim dr As DataRow
            For Each dr In dt.Rows
                If StandardCategoryID = dr("StandardCategoryID") Then
                    strStandardCategoryName = dr("StandardCategory").ToString.Trim
                    Exit For
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return strStandardCategoryName
    End Function

    ''' <summary>
    ''' The integer ID is formatted into the SQL, so no quoting is involved; the result is trimmed.
    ''' </summary>
    Public Function GetCategoryName(ByVal CategoryID As Integer) As String
        Dim strCategoryName As String = ""
        Try
            Dim WC_Data As New WC_Data("")
            Dim strSQL As String = "Select top 1 Category From ListingCategory Where CategoryID = " & CategoryID.ToString
            strCategoryName = WC_Data.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.StringType, Nothing, Nothing).ToString.Trim
            WC_Data.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
        Return strCategoryName
    End Function

    ''' <summary>
    ''' Category name of a listing via Listing_View; also used for cache file names and keywords.
    ''' </summary>
    Public Function GetCategoryNameFromListingID(ByVal ListingID As Integer) As String
        Dim strCategoryName As String = ""
        Try
            Dim WC_Data As New WC_Data("")
            Dim strSQL As String = "Select top 1 ListingCategory_Category From Listing_View Where Listing_ListingID = " & ListingID.ToString
            strCategoryName = WC_Data.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.StringType, Nothing, Nothing).ToString.Trim
            WC_Data.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
        Return strCategoryName
    End Function

    ''' <summary>
    ''' Subcategory name by ID; the subcategory cache clear slugs this value into its file pattern.
    ''' </summary>
    Public Function GetSubCategoryName(ByVal SubCategoryID As Integer) As String
        Dim strSubCategoryName As String = ""
        Try
            Dim WC_Data As New WC_Data("")
            Dim strSQL As String = "Select top 1 SubCategory From ListingSubCategory Where SubCategoryID = " & SubCategoryID.ToString
            strSubCategoryName = WC_Data.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.StringType, Nothing, Nothing).ToString.Trim

            WC_Data.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
        Return strSubCategoryName
    End Function

    ''' <summary>
    ''' Subcategory name of a listing via Listing_View.
    ''' </summary>
    Public Function GetSubCategoryNameFromListingID(ByVal ListingID As Integer) As String
        Dim strSubCategoryName As String = ""
        Try
            Dim WC_Data As New WC_Data("")
            Dim strSQL As String = "Select top 1 ListingSubCategory_SubCategory From Listing_View Where Listing_ListingID = " & ListingID.ToString
            strSubCategoryName = WC_Data.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.StringType, Nothing, Nothing).ToString.Trim
            WC_Data.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
        Return strSubCategoryName
    End Function

    ''' <summary>
    ''' Display name of a listing, trimmed.
    ''' </summary>
    Public Function GetListingName(ByVal ListingID As Integer) As String
        Dim strListingName As String = ""
        Try
            Dim WC_Data As New WC_Data("")
            Dim strSQL As String = "Select top 1 ProperDisplayName From Listing_View Where Listing_ListingID = " & ListingID.ToString
            strListingName = WC_Data.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.StringType, Nothing, Nothing).ToString.Trim
            WC_Data.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
        Return strListingName
    End Function

    ''' <summary>
    ''' Matches '/' plus name against the path in two ways, with restricted characters stripped from
    ''' EventName: spaces removed on both sides, or spaces turned into '-' on both sides. Example:
    ''' '/spring fair' matches 'Spring Fair' through the first form and '/spring-fair' through the
    ''' second, under a case-insensitive collation.
    ''' </summary>
    Public Function GetPathEventNameMatchEventID(ByVal strPath As String) As Integer
        Dim intReturnEventID As Integer = 0
        Try
            Dim WC_Data As New WC_Data("")
            Dim strSQL As String = "Select top 1 EventID From EventList " &
                                   "Where (REPLACE(@Path, ' ', '') =  '/' + REPLACE(" & GetURLSafeSQLFieldValue("EventName") & ", ' ', '')) OR " &
                                    "(REPLACE(@Path, ' ', '" & GetCharacterToReplaceSpacesWithInURLPath() & "') =  '/' + REPLACE(" & GetURLSafeSQLFieldValue("EventName") & ", ' ', '" & GetCharacterToReplaceSpacesWithInURLPath() & "')) "

            WC_Data.AddParameterToSQLCommand("@Path", SqlDbType.NVarChar)
            WC_Data.SetSQLCommandParameterValue("@Path", strPath)
            intReturnEventID = WC_Data.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)
            WC_Data.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

        Return intReturnEventID

    End Function

    ''' <summary>
    ''' Event name by ID, trimmed.
    ''' </summary>
    Public Function GetEventNameFromEventID(ByVal EventID As Integer) As String
        Dim strEventName As String = ""
        Try
            Dim WC_Data As New WC_Data("")
            Dim strSQL As String = "Select top 1 EventName From EventList Where EventID = " & EventID.ToString
            strEventName = WC_Data.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.StringType, Nothing, Nothing).ToString.Trim
            WC_Data.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
        Return strEventName
    End Function

    Public Function GetCustomVirtualURLMatchURLID(ByVal strPath As String) As Integer
        Dim intCustomVirtualURLID As Integer = 0
        Try
            If Not System.Web.HttpContext.Current Is Nothing Then

                Dim strCustomDBPath As String
                Dim _context As System.Web.HttpContext = System.Web.HttpContext.Current
                Dim dtVirtualURLTable As DataTable = Me.GetCustomVirtualURLsTable()
                Dim rowVirtualPath As DataRow
                For Each rowVirtualPath In dtVirtualURLTable.Rows
                    strCustomDBPath = rowVirtualPath("VirtualPath").ToString.ToLower.Trim.Replace(" ", "")
                    ' Rows of other entities are skipped, so two entities can reuse the same path.
                    If CInt(rowVirtualPath("EntityID")) = mint_EntityID Then
                        Dim CurrentRequestHost As String = _context.Request.Url.Host.ToLower.Trim
                        Dim CurrentRequestRawURL As String = _context.Request.RawUrl
                        If Not strCustomDBPath.StartsWith("http") Then
                            'This is a path-based virtual url only because there is no domain name in the custom url
                            Dim strStandardizedCustomDBPath As String = strCustomDBPath
                            ' Stored paths without a leading slash still match because one is
                            ' added before comparing.
                            If Not strCustomDBPath.StartsWith("/") Then
                                strStandardizedCustomDBPath = "/" & strCustomDBPath
                            End If
                            If strStandardizedCustomDBPath = strPath.Replace(" ", "") Then
                                intCustomVirtualURLID = rowVirtualPath("URLID")
                                Exit For
                            End If

                        Else
                            'This is an external URL match
                            Dim strVirtualHTTPURL As String = ("http://" & CurrentRequestHost & strPath.Replace(" ", "")).Replace("/", "").ToLower.Trim
                            If strCustomDBPath.Replace("/", "") = strVirtualHTTPURL Then
                                intCustomVirtualURLID = rowVirtualPath("URLID")
                                Exit For
                            Else
                                ' The https form is tried only after the http form fails.
                                strVirtualHTTPURL = ("https://" & CurrentRequestHost & strPath.Replace(" ", "")).Replace("/", "").ToLower.Trim
                                If strCustomDBPath.Replace("/", "") = ("https://" & CurrentRequestHost & strPath.Replace(" ", "")).Replace("/", "") Then
                                    intCustomVirtualURLID = rowVirtualPath("URLID")
                                    Exit For
                                End If
                            End If
                        End If

                    End If
                Next rowVirtualPath
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return intCustomVirtualURLID

    End Function

    ''' <summary>
    ''' Returns the ActualPath of the row with this URLID. For a 301 row it first memoizes the
    ''' current raw URL and host as a 301 row, so later requests redirect from the memo stage, and
    ''' then redirects to the lowercased target.
    ''' </summary>
    Public Function GetCustomVirtualURLActualPathFromURLID(ByVal URLID As Integer) As String
        Dim strReturnPath As String = ""
        Try
            If Not System.Web.HttpContext.Current Is Nothing Then

                Dim dtVirtualURLTable As DataTable = Me.GetCustomVirtualURLsTable()
                Dim rowVirtualPath As DataRow
                For Each rowVirtualPath In dtVirtualURLTable.Rows
                    If CInt(rowVirtualPath("URLID")) = URLID Then
                        strReturnPath = rowVirtualPath("ActualPath").ToString.Trim
                        If CBool(rowVirtualPath("Issue301Redirect")) = True Then
                            'Do a 301 redirect
                            Dim strCurrentPath = System.Web.HttpContext.Current.Request.RawUrl.ToLower.Trim
                            Dim strCurrentHost = System.Web.HttpContext.Current.Request.Url.Host.ToLower.Trim

                            'Add row to the common route table
                            AddRowToCommonURLTable(strCurrentPath, strReturnPath, strCurrentHost, True)

                            'Perform the redirect
                            RedirectPath(strReturnPath.Trim.ToLower, , True)
                            Return strReturnPath
                        End If
                        ' Only the first row with the ID is considered.
                        Exit For
                    End If
                Next rowVirtualPath

            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return strReturnPath
    End Function

    ''' <summary>
    ''' When a request exists its lowercased raw URL replaces strPath, so the argument only matters
    ''' without a context. title and adkeyword parameters are removed before the exact comparison
    ''' with each lowercased OLDURL; the first match's NEWURL is returned, otherwise ''.
    ''' </summary>
    Public Function GetLegacyURLMatchURL(ByVal strPath As String) As String
        'Compares a passed URL with the legacy URL table which is autogenerated for legacy Belbenix websites
        Dim strReturnUrl As String = ""
        Try
            'Remove the domain name from the incoming passed in as well as the query string parameters that can be ignored if any (assuming only title should be sent since it doesn't effect 
            'the results)
            Dim strIncomingUrl As String = strPath
            If Not System.Web.HttpContext.Current Is Nothing Then
                strIncomingUrl = System.Web.HttpContext.Current.Request.RawUrl.ToLower.Trim
            End If
            strIncomingUrl = WC_QueryStringHelper.RemoveQueryStringParameterFromURL(strIncomingUrl, "title")
            strIncomingUrl = WC_QueryStringHelper.RemoveQueryStringParameterFromURL(strIncomingUrl, "adkeyword")
            ' The legacy table is rebuilt from the database for each call.
            Dim LegacyURlTable As DataTable = GetLegacyURLTable()
            Dim rowLegacyURLInfo As DataRow
            For Each rowLegacyURLInfo In LegacyURlTable.Rows
                Dim strOldUrl As String = rowLegacyURLInfo("OLDURL").ToString.ToLower.Trim
                If strOldUrl.Contains("action=catlist") Then
                End If
                If strIncomingUrl.ToLower.Trim = strOldUrl Then
                    strReturnUrl = rowLegacyURLInfo("NEWURL").ToString.ToLower.Trim
                    Exit For
                End If
            Next

        Catch ex As Exception
            Throw ex
        End Try
        Return strReturnUrl
    End Function

    ''' <summary>
    ''' Builds the list of reserved virtual paths: 13 fixed section paths, every custom VirtualPath
    ''' flagged True, and each standard category link as '/' plus link with spaces removed. Custom
    ''' rows come from all entities.
    ''' </summary>
    Public Function GetCommonAndCustomVirtualURLS(IncludeProfileNames As Boolean) As DataTable
        Dim dtURLs As New DataTable("VirtualURLs")
        Try

            Dim dcVirtualURL As New DataColumn("VirtualURL", GetType(String))
            Dim dcCustomURL As New DataColumn("CustomURL", GetType(Boolean))

            dtURLs.Columns.Add(dcVirtualURL)
            dtURLs.Columns.Add(dcCustomURL)


            'First, add standard common Virtual URLs (should always already exclude profile names.
            'A profile name check is always done after the common and custom urls are checked.

            Dim arrCommonURLs As New ArrayList
            arrCommonURLs.Add("/directory")
            arrCommonURLs.Add("/search")
            arrCommonURLs.Add("/categories")
            arrCommonURLs.Add("/allcategories")
            arrCommonURLs.Add("/events")
            arrCommonURLs.Add("/portal")
            arrCommonURLs.Add("/membersonly")
            arrCommonURLs.Add("/ecommerce")
            arrCommonURLs.Add("/store")
            arrCommonURLs.Add("/coupons")
            arrCommonURLs.Add("/news")
            arrCommonURLs.Add("/community")
            arrCommonURLs.Add("/blog")

            Dim strRow As String
            For Each strRow In arrCommonURLs
                Dim rowVirtualPath As DataRow = dtURLs.NewRow()
                rowVirtualPath(0) = strRow
                rowVirtualPath(1) = False
                dtURLs.Rows.Add(rowVirtualPath)
            Next

            'Second, add custom virtual URLs
            Dim rowCustomVirtualPath As DataRow
            ' Custom paths are lowercased and trimmed but keep their own form, with or without a
            ' leading slash.
            For Each rowCustomVirtualPath In GetCustomVirtualURLsTable.Rows

                Dim rowNewVirtualPath As DataRow = dtURLs.NewRow()
                rowNewVirtualPath(0) = rowCustomVirtualPath("VirtualPath").ToString.ToLower.Trim
                rowNewVirtualPath(1) = True
                dtURLs.Rows.Add(rowNewVirtualPath)

            Next

            'Third, add category routes
            Dim category As New WelviNo.WC_Category
            Dim rowStandardCategoryVirtualPath As DataRow
            For Each rowStandardCategoryVirtualPath In GetStandardCategoryRouteTable.Rows
                Dim strCleanedStandardName As String = rowStandardCategoryVirtualPath("StandardCategoryLink").ToString.ToLower.Trim.Replace(" ", "")
                Dim rowStandardCategory As DataRow = dtURLs.NewRow()
                rowStandardCategory(0) = "/" & strCleanedStandardName
                rowStandardCategory(1) = False
                dtURLs.Rows.Add(rowStandardCategory)
            Next

        Catch ex As Exception
            Throw ex
        End Try

        Return dtURLs

    End Function

#End Region

#Region " Dynamic Route Methods "

    ''' <summary>
    ''' Resolves a path against the database from the most specific shape to the least: three
    ''' trailing segments (event URL, or category, subcategory and listing), two, one, then standard
    ''' category, category and category with subcategory. Each hit sets the DynamicVirtualPath
    ''' fields and mbol_ReWriteFound, and most record a system URL cache entry so the cache stage
    ''' answers next time; a listing matched by its plain name instead gets a Redirect entry and a
    ''' 301.
    ''' </summary>
    Public Sub GetDynamicVirtualPath(Path As String, context As HttpContext, Optional CheckForCustomDirectoryFiles As Boolean = False)

        ' Passing True always throws.
        If CheckForCustomDirectoryFiles Then
            Throw New Exception("CheckForCustomDirectoryFiles has been deprecated.")
        End If


        If mbol_ReWriteFound = False Then

            ' Example: '/auto/brakes/acme/' becomes '//auto/brakes/acme/', then
            ' '/auto/brakes/acme/', and without its trailing slash splits into '', 'auto',
            ' 'brakes', 'acme' (length 4).
            Dim newUrl As String = "/" & Path
            newUrl = newUrl.Replace("//", "/")
            'Remove and trailing forward slash if it exists
            If newUrl.Trim.EndsWith("/") Then
                newUrl = WC_TextUtilities.GetStringBeforeLastCharacter(newUrl).Replace("//", "/")
            End If

            If newUrl.Contains("/") Then
                ' The leading slash makes element 0 empty, so the length is the segment count plus
                ' one.
                Dim arrPathLevel As Array = newUrl.Split("/"c)
                Dim intLevelZero As Integer = 0
                Dim intLevelOne As Integer = 0
                Dim intLevelTwo As Integer = 0
                Dim CurrentMapCheck As String = 0
                If arrPathLevel.Length = 0 Then
                    Throw New Exception("Badly formed URL" & Path & ".")
                End If

                'Only check landing page has it's own aspx file

                'Check for category name sub category name and listing name (first level checking)
                If arrPathLevel.Length > 3 And mbol_ReWriteFound = False Then
                    ' Uses the last three segments whatever precedes them: '/x/auto/brakes/acme'
                    ' checks '/auto/brakes/acme'.
                    Dim strCategorySubCategoryAndListingPath As String = "/" & arrPathLevel(arrPathLevel.Length - 3) & "/" & arrPathLevel(arrPathLevel.Length - 2) & "/" & arrPathLevel(arrPathLevel.Length - 1)
                    ' Event URLs of the shape /events/<name-id>/details, register or
                    ' registrationsummary are handled only when a parent folder was found;
                    ' otherwise this block does nothing and the two-segment checks run next.
                    If strCategorySubCategoryAndListingPath.ToLower.StartsWith("/events/") _
                        AndAlso (strCategorySubCategoryAndListingPath.ToLower.EndsWith("/details") OrElse strCategorySubCategoryAndListingPath.ToLower.EndsWith("/register") _
                        OrElse strCategorySubCategoryAndListingPath.ToLower.EndsWith("/registrationsummary")) _
                        AndAlso Not Path.ToLower.Contains("/events?") AndAlso Not Path.ToLower = "/events" AndAlso Not Path.ToLower = "/events/" Then
                        'The request has /events/ in it at the start so we want to go directly to the page.aspx with an event url.  Logically
                        'this should only be the event_detail page and event_register pages mapped directly in the DB and not the directory landing page
                        'mapped to the directory landing page.

                        'attempt to identify the eventID to do the dynamic rewrite of page.aspx
                        If mbol_ReWriteFound = False AndAlso mstr_VirtualPathParentFolder <> "" Then
                            ' The ID is the number after the last hyphen: '/events/fair-9/details'
                            ' gives 9.
                            Dim EventID As Integer = GetWCIDFromURL(strCategorySubCategoryAndListingPath)
                            mstr_DynamicVirtualPath_ProposedVirtualURL = WC_QueryStringHelper.AppendQueryStringParameterToURL("~/external/wcpages/v12/page.aspx", "eventid", EventID.ToString)
                            mstr_DynamicVirtualPath_NewURL = AppendQueryStringToPath(mstr_DynamicVirtualPath_ProposedVirtualURL, mstr_DynamicVirtualPath_QueryString)
                            mbol_ReWriteFound = True

                            'Add To Cache
                            Dim WC_SystemURLCacheItem As New WelviNo.WC_SystemURLCacheItem
                            WC_SystemURLCacheItem.URL = Path
                            If strCategorySubCategoryAndListingPath.ToLower.EndsWith("/details") Then
                                WC_SystemURLCacheItem.SystemURLType = WelviNo.WC_SystemURLCacheItem.SystemURLTypeEnum.EventsDetail
                            ElseIf strCategorySubCategoryAndListingPath.ToLower.EndsWith("/register") Then
                                WC_SystemURLCacheItem.SystemURLType = WelviNo.WC_SystemURLCacheItem.SystemURLTypeEnum.EventsRegistration
                            Else
                                WC_SystemURLCacheItem.SystemURLType = WelviNo.WC_SystemURLCacheItem.SystemURLTypeEnum.EventsRegistrationSummary
                            End If
                            WC_SystemURLCacheItem.ObjectID = EventID
                            WC_SystemURLCacheItem.ProfileID = 0 'this is being hardcoded as 0 so it will get loaded in the cache query on the server for all the profiles so
                            'these can be rendered for all profiles initially at application load.  Since EventIDs and ListingIDs are the same record
                            'type, it should work. But this results in a conflict with a virtualURL cached to a listing that may also be the same
                            'value of an EventID.  We should not use ListingIDs for events so as not to creat a conflict this way.
                            Dim WC_SystemURLCacheManager As New WC_SystemURLCacheManager
                            WC_SystemURLCacheManager.Insert(WC_SystemURLCacheItem)
                        End If
                    Else

                        ' Three-segment listing lookup: positive IDs rewrite, negative IDs
                        ' redirect.
                        CurrentMapCheck = GetPathCategoryAndSubCategoryAndNameMatchListingID(strCategorySubCategoryAndListingPath)

                        ' Exactly three segments use the pages-folder listing page; four or more
                        ' use the v12 listing page.
                        If CurrentMapCheck > 0 Then
                            'Found, exact match so rewrite to a listing message - should happen most of the time
                            'rewrite to listing.aspx
                            If arrPathLevel.Length < 5 Then
                                'This is an old style listing URL
                                mstr_DynamicVirtualPath_ProposedVirtualURL = WC_QueryStringHelper.AppendQueryStringParameterToURL("~/" & mstr_PathFromRootToPagesFolder & "/wcdirectory/results/listing.aspx", "listingid", CurrentMapCheck.ToString)
                            Else
                                'This is a new style listing URL with a wildcard category and subcategory
                                mstr_DynamicVirtualPath_ProposedVirtualURL = WC_QueryStringHelper.AppendQueryStringParameterToURL("~/external/wcpages/v12/directory/listing.aspx", "listingid", CurrentMapCheck.ToString)
                            End If

                            mstr_DynamicVirtualPath_NewURL = AppendQueryStringToPath(mstr_DynamicVirtualPath_ProposedVirtualURL, mstr_DynamicVirtualPath_QueryString)
                            mbol_ReWriteFound = True

                            'Add To Cache
                            Dim WC_SystemURLCacheItem As New WelviNo.WC_SystemURLCacheItem
                            WC_SystemURLCacheItem.URL = Path
                            WC_SystemURLCacheItem.SystemURLType = WelviNo.WC_SystemURLCacheItem.SystemURLTypeEnum.ListingCategorySubcategoryName
                            WC_SystemURLCacheItem.ObjectID = CurrentMapCheck
                            ' The listing's profile is stored with the cache entry.
                            WC_SystemURLCacheItem.ProfileID = WC_ListingManager.GetProfileIDFromListingID(CurrentMapCheck)
                            Dim WC_SystemURLCacheManager As New WC_SystemURLCacheManager
                            WC_SystemURLCacheManager.Insert(WC_SystemURLCacheItem)

                        ElseIf CurrentMapCheck < 0 Then
                            'Found a match, but the page name needs to be changed to going directly to the landing page with the correct URL 
                            Dim strOldLandingPageURL As String = ""
                            Dim WC_SystemURLCacheItem As New WelviNo.WC_SystemURLCacheItem
                            ' Redirect entries are keyed by the request's AbsolutePath in its
                            ' original case.
                            WC_SystemURLCacheItem.URL = context.Request.Url.AbsolutePath

                            ' Rebuilds the URL from the original path segments: hyphens back to
                            ' spaces, slugged again, and '-' plus the ID appended. Example:
                            ' '/auto/brakes/acme-hardware' with result -42 becomes
                            ' '/auto/brakes/acme-hardware-42'. The loop starts at 1 to skip the
                            ' empty first element.
                            Dim strArrLP() As String = context.Request.Url.AbsolutePath.Split("/")
                            For i As Integer = 1 To strArrLP.Length - 1
                                strOldLandingPageURL &= ("/" & GetURLSafeStringWithSpaceCharacterReplacement(strArrLP(i).Replace("-", " ")))
                            Next i
                            strOldLandingPageURL &= ("-" & (CurrentMapCheck * -1))
                            WC_SystemURLCacheItem.RedirectURL = strOldLandingPageURL
                            WC_SystemURLCacheItem.SystemURLType = WelviNo.WC_SystemURLCacheItem.SystemURLTypeEnum.Redirect
                            WC_SystemURLCacheItem.ObjectID = (-1 * CurrentMapCheck)
                            WC_SystemURLCacheItem.ProfileID = WC_ListingManager.GetProfileIDFromListingID(-1 * CurrentMapCheck)
                            Dim WC_SystemURLCacheManager As New WC_SystemURLCacheManager
                            WC_SystemURLCacheManager.Insert(WC_SystemURLCacheItem)
                            ' The 301 ends the request; the stored Redirect entry lets later
                            ' requests for the old URL redirect from the system cache stage
                            ' without this database match.
                            RedirectPath(strOldLandingPageURL, , True)
                            Exit Sub
                        End If
                    End If
                End If

                'Second level listing checking (category name and listing name)
                If arrPathLevel.Length > 2 And mbol_ReWriteFound = False Then
                    ' Two trailing segments; exactly two segments use the pages-folder listing
                    ' page, three or more the v12 one.
                    Dim strCategoryAndListingPath As String = "/" & arrPathLevel(arrPathLevel.Length - 2) & "/" & arrPathLevel(arrPathLevel.Length - 1)
                    CurrentMapCheck = GetPathCategoryAndNameMatchListingID(strCategoryAndListingPath)
                    If CurrentMapCheck > 0 Then
                        'Found, exact match so rewrite to a listing message - should happen most of the time
                        'rewrite to listing.aspx
                        If arrPathLevel.Length < 4 Then
                            'This is an old style listing URL
                            mstr_DynamicVirtualPath_ProposedVirtualURL = WC_QueryStringHelper.AppendQueryStringParameterToURL("~/" & mstr_PathFromRootToPagesFolder & "/wcdirectory/results/listing.aspx", "listingid", CurrentMapCheck.ToString)
                        Else
                            'This is a new style listing URL with a wildcard category and subcategory
                            mstr_DynamicVirtualPath_ProposedVirtualURL = WC_QueryStringHelper.AppendQueryStringParameterToURL("~/external/wcpages/v12/directory/listing.aspx", "listingid", CurrentMapCheck.ToString)
                        End If

                        mstr_DynamicVirtualPath_NewURL = AppendQueryStringToPath(mstr_DynamicVirtualPath_ProposedVirtualURL, mstr_DynamicVirtualPath_QueryString)
                        mbol_ReWriteFound = True

                        'Add To Cache
                        Dim WC_SystemURLCacheItem As New WelviNo.WC_SystemURLCacheItem
                        WC_SystemURLCacheItem.URL = Path
                        WC_SystemURLCacheItem.SystemURLType = WelviNo.WC_SystemURLCacheItem.SystemURLTypeEnum.ListingCategoryName
                        WC_SystemURLCacheItem.ObjectID = CurrentMapCheck
                        WC_SystemURLCacheItem.ProfileID = WC_ListingManager.GetProfileIDFromListingID(CurrentMapCheck)
                        Dim WC_SystemURLCacheManager As New WC_SystemURLCacheManager
                        WC_SystemURLCacheManager.Insert(WC_SystemURLCacheItem)
                    ElseIf CurrentMapCheck < 0 Then
                        'Found a match, but the page name needs to be changed to going directly to the landing page with the correct URL 
                        Dim strOldLandingPageURL As String = ""
                        Dim WC_SystemURLCacheItem As New WelviNo.WC_SystemURLCacheItem
                        WC_SystemURLCacheItem.URL = context.Request.Url.AbsolutePath

                        Dim strArrLP() As String = context.Request.Url.AbsolutePath.Split("/")
                        For i As Integer = 1 To strArrLP.Length - 1
                            strOldLandingPageURL &= ("/" & GetURLSafeStringWithSpaceCharacterReplacement(strArrLP(i).Replace("-", " ")))
                        Next i
                        strOldLandingPageURL &= ("-" & (CurrentMapCheck * -1))
                        WC_SystemURLCacheItem.RedirectURL = strOldLandingPageURL
                        WC_SystemURLCacheItem.SystemURLType = WelviNo.WC_SystemURLCacheItem.SystemURLTypeEnum.Redirect
                        WC_SystemURLCacheItem.ObjectID = (-1 * CurrentMapCheck)
                        WC_SystemURLCacheItem.ProfileID = WC_ListingManager.GetProfileIDFromListingID(-1 * CurrentMapCheck)
                        Dim WC_SystemURLCacheManager As New WC_SystemURLCacheManager
                        WC_SystemURLCacheManager.Insert(WC_SystemURLCacheItem)
                        RedirectPath(strOldLandingPageURL, , True)
                        Exit Sub
                    End If
                End If

                'Last level listing checking (name)
                If arrPathLevel.Length > 1 And mbol_ReWriteFound = False Then
                    ' Last segment only; a single-segment path uses the pages-folder listing page,
                    ' deeper paths the v12 one.
                    Dim strNameOnlyPath As String = "/" & arrPathLevel(arrPathLevel.Length - 1)
                    CurrentMapCheck = GetPathNameMatchListingID(strNameOnlyPath)
                    If CurrentMapCheck > 0 Then
                        'Found exact match so rewrite to a listing message - some of the time
                        'rewrite to listing.aspx
                        If arrPathLevel.Length < 3 Then
                            'This is an old style listing URL
                            mstr_DynamicVirtualPath_ProposedVirtualURL = WC_QueryStringHelper.AppendQueryStringParameterToURL("~/" & mstr_PathFromRootToPagesFolder & "/wcdirectory/results/listing.aspx", "listingid", CurrentMapCheck.ToString)
                        Else
                            'This is a new style listing URL with a wildcard category and subcategory
                            mstr_DynamicVirtualPath_ProposedVirtualURL = WC_QueryStringHelper.AppendQueryStringParameterToURL("~/external/wcpages/v12/directory/listing.aspx", "listingid", CurrentMapCheck.ToString)
                        End If

                        mstr_DynamicVirtualPath_NewURL = AppendQueryStringToPath(mstr_DynamicVirtualPath_ProposedVirtualURL, mstr_DynamicVirtualPath_QueryString)
                        mbol_ReWriteFound = True

                        'Add To Cache
                        Dim WC_SystemURLCacheItem As New WelviNo.WC_SystemURLCacheItem
                        WC_SystemURLCacheItem.URL = Path
                        WC_SystemURLCacheItem.SystemURLType = WelviNo.WC_SystemURLCacheItem.SystemURLTypeEnum.ListingName
                        WC_SystemURLCacheItem.ObjectID = CurrentMapCheck
                        WC_SystemURLCacheItem.ProfileID = WC_ListingManager.GetProfileIDFromListingID(CurrentMapCheck)
                        Dim WC_SystemURLCacheManager As New WC_SystemURLCacheManager
                        WC_SystemURLCacheManager.Insert(WC_SystemURLCacheItem)

                    ElseIf CurrentMapCheck < 0 Then
                        'Found a match, but the page name needs to be changed to going directly to the landing page with the correct URL 
                        Dim strOldLandingPageURL As String = ""
                        Dim WC_SystemURLCacheItem As New WelviNo.WC_SystemURLCacheItem
                        WC_SystemURLCacheItem.URL = context.Request.Url.AbsolutePath

                        Dim strArrLP() As String = context.Request.Url.AbsolutePath.Split("/")
                        For i As Integer = 1 To strArrLP.Length - 1
                            strOldLandingPageURL &= ("/" & GetURLSafeStringWithSpaceCharacterReplacement(strArrLP(i).Replace("-", " ")))
                        Next i
                        strOldLandingPageURL &= ("-" & (CurrentMapCheck * -1))
                        WC_SystemURLCacheItem.RedirectURL = strOldLandingPageURL
                        WC_SystemURLCacheItem.SystemURLType = WelviNo.WC_SystemURLCacheItem.SystemURLTypeEnum.Redirect
                        WC_SystemURLCacheItem.ObjectID = (-1 * CurrentMapCheck)
                        WC_SystemURLCacheItem.ProfileID = WC_ListingManager.GetProfileIDFromListingID(-1 * CurrentMapCheck)
                        Dim WC_SystemURLCacheManager As New WC_SystemURLCacheManager
                        WC_SystemURLCacheManager.Insert(WC_SystemURLCacheItem)
                        RedirectPath(strOldLandingPageURL, , True)
                        Exit Sub
                    End If
                End If

                'Very last level checking (category and/or subcategory)

                'We are going to rewrite all categories with a .aspx file with /wcpages/v12/
                'Lastly check for category only matches (should be an exact match at this point)
                If arrPathLevel.Length > 0 And mbol_ReWriteFound = False Then
                    Dim strCategoryPath As String = "/" & arrPathLevel(arrPathLevel.Length - 1)
                    intLevelZero = GetPathStandardCategoryMatchStandardCategoryID(strCategoryPath)

                    If intLevelZero > 0 Then
                        'Found, exact  match so rewrite to a category request message
                        'rewrite request to the proper category request message
                        Dim standardCategoryName As String = GetStandardCategoryName(intLevelZero)
                        If arrPathLevel.Length < 3 Then
                            'This is a root category request
                            mstr_DynamicVirtualPath_ProposedVirtualURL = WC_QueryStringHelper.AppendQueryStringParameterToURL("~/" & mstr_PathFromRootToPagesFolder & "/wcdirectory/results/categories.aspx", "standardcategoryid", intLevelZero.ToString)
                        Else
                            'This is another page under the category (any page or listing under the category
                            mstr_DynamicVirtualPath_ProposedVirtualURL = WC_QueryStringHelper.AppendQueryStringParameterToURL("~/external/wcpages/v12/directory/categories.aspx", "standardcategoryid", intLevelZero.ToString)
                        End If

                        mstr_DynamicVirtualPath_ProposedVirtualURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(mstr_DynamicVirtualPath_ProposedVirtualURL, "adkeyword", standardCategoryName)
                        mstr_DynamicVirtualPath_NewURL = AppendQueryStringToPath(mstr_DynamicVirtualPath_ProposedVirtualURL, mstr_DynamicVirtualPath_QueryString)
                        mbol_ReWriteFound = True

                    End If
                End If


                'Check Category only match
                If arrPathLevel.Length > 0 And mbol_ReWriteFound = False Then
                    ' Category match on the last segment through GetPathCategoryMatchCategoryID;
                    ' it is recorded as ResultsCategory without a ProfileID.
                    Dim strCategoryPath As String = "/" & arrPathLevel(arrPathLevel.Length - 1)
                    intLevelOne = GetPathCategoryMatchCategoryID(strCategoryPath)
                    If intLevelOne > 0 Then
                        'Found, exact  match so rewrite to a category request message
                        'rewrite request to the proper category request message
                        Dim strAdKeyword As String = GetCategoryName(intLevelOne)
                        ' A single-segment path uses the pages-folder results page; deeper paths
                        ' use the v12 results page.
                        If arrPathLevel.Length < 3 Then
                            'This is a root category request
                            mstr_DynamicVirtualPath_ProposedVirtualURL = WC_QueryStringHelper.AppendQueryStringParameterToURL("~/" & mstr_PathFromRootToPagesFolder & "/wcdirectory/results/results.aspx", "categoryid", intLevelOne.ToString)
                        Else
                            'This is another page under the category (any page or listing under the category
                            mstr_DynamicVirtualPath_ProposedVirtualURL = WC_QueryStringHelper.AppendQueryStringParameterToURL("~/external/wcpages/v12/directory/results.aspx", "categoryid", intLevelOne.ToString)
                        End If

                        mstr_DynamicVirtualPath_ProposedVirtualURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(mstr_DynamicVirtualPath_ProposedVirtualURL, "adkeyword", strAdKeyword)
                        mstr_DynamicVirtualPath_NewURL = AppendQueryStringToPath(mstr_DynamicVirtualPath_ProposedVirtualURL, mstr_DynamicVirtualPath_QueryString)
                        mbol_ReWriteFound = True

                        'Add To Cache
                        Dim WC_SystemURLCacheItem As New WelviNo.WC_SystemURLCacheItem
                        WC_SystemURLCacheItem.URL = Path
                        WC_SystemURLCacheItem.SystemURLType = WelviNo.WC_SystemURLCacheItem.SystemURLTypeEnum.ResultsCategory
                        WC_SystemURLCacheItem.ObjectID = intLevelOne
                        Dim WC_SystemURLCacheManager As New WC_SystemURLCacheManager
                        WC_SystemURLCacheManager.Insert(WC_SystemURLCacheItem)

                    End If
                End If

                'Last level checking for subcategory match
                If arrPathLevel.Length > 1 And mbol_ReWriteFound = False Then
                    ' Subcategory from the last two segments; a two-segment path (length 3) uses
                    ' the pages-folder results page.
                    Dim strSubCategoryPath As String = "/" & arrPathLevel(arrPathLevel.Length - 2) & "/" & arrPathLevel(arrPathLevel.Length - 1)
                    intLevelTwo = GetPathCategoryAndSubCategoryMatchSubCategoryID(strSubCategoryPath)
                    If intLevelTwo > 0 Then
                        'Found, match, rewrite to subcategory request message
                        Dim strAdKeyword As String = GetSubCategoryName(intLevelTwo)
                        If arrPathLevel.Length < 4 Then
                            'This is a root sub category request
                            mstr_DynamicVirtualPath_ProposedVirtualURL = WC_QueryStringHelper.AppendQueryStringParameterToURL("~/" & mstr_PathFromRootToPagesFolder & "/wcdirectory/results/results.aspx", "subcategoryid", intLevelTwo.ToString)
                        Else
                            'This is another page under the subcategory (any page or listing under the category
                            mstr_DynamicVirtualPath_ProposedVirtualURL = WC_QueryStringHelper.AppendQueryStringParameterToURL("~/external/wcpages/v12/directory/results.aspx", "subcategoryid", intLevelTwo.ToString)
                        End If
                        mstr_DynamicVirtualPath_ProposedVirtualURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(mstr_DynamicVirtualPath_ProposedVirtualURL, "adkeyword", strAdKeyword)
                        mstr_DynamicVirtualPath_NewURL = AppendQueryStringToPath(mstr_DynamicVirtualPath_ProposedVirtualURL, mstr_DynamicVirtualPath_QueryString)
                        mbol_ReWriteFound = True

                        'Add To Cache
                        Dim WC_SystemURLCacheItem As New WelviNo.WC_SystemURLCacheItem
                        WC_SystemURLCacheItem.URL = Path
                        WC_SystemURLCacheItem.SystemURLType = WelviNo.WC_SystemURLCacheItem.SystemURLTypeEnum.ResultsCategorySubcategory
                        WC_SystemURLCacheItem.ObjectID = intLevelTwo
                        Dim WC_SystemURLCacheManager As New WC_SystemURLCacheManager
                        WC_SystemURLCacheManager.Insert(WC_SystemURLCacheItem)

                    End If
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Reads the integer after the last hyphen, or after the last hyphen up to the next slash.
    ''' Examples: '/acme-12' gives 12; '/events/fair-57/details' gives 57; '/acme' gives 0, and so
    ''' does '-12' because a hyphen at index 0 is ignored.
    ''' </summary>
    Public Function GetWCIDFromURL(url As String) As Integer
        'Returns a nonzero number if the page is found as an exact match when pulling the WCID from the url
        Dim intReturnWCID As Integer = 0
        Dim intDashIndex As Integer = url.LastIndexOf("-")
        If intDashIndex > 0 Then
            Dim strRemainder As String = url.Substring(intDashIndex + 1)
            Dim tmpWCID As Integer = 0
            If Integer.TryParse(strRemainder, tmpWCID) Then
                ' Assigns the string to an Integer; the implicit conversion succeeds because
                ' TryParse has just accepted it.
                intReturnWCID = strRemainder
            ElseIf strRemainder.Contains("/") Then
                ' Only the chunk before the first slash is tried, so '57/details' yields 57.
                Dim strChunks As String() = strRemainder.Split("/")
                If Integer.TryParse(strChunks(0), tmpWCID) Then
                    intReturnWCID = strChunks(0)
                End If
            End If
        End If
        Return intReturnWCID
    End Function

    Public Function HasWCIDInURL(url As String) As Boolean
        Dim bolHasWCID As Boolean = False
        ' Any positive ID counts; 0 means none was found.
        If GetWCIDFromURL(url) > 0 Then
            bolHasWCID = True
        End If
        Return bolHasWCID
    End Function

    ''' <summary>
    ''' True for system-cached EventsRegistration or FormViewer URLs, and otherwise for
    ''' /events/.../register, the password-reset path, anything under /forms/ and anything under
    ''' /spa/. Each call queries the system URL cache, and the string tests are case-sensitive, so
    ''' callers pass lowercased paths.
    ''' </summary>
    Public Function IsPublicSpaContentRequest(url As String) As Boolean
        Dim bolIsPublicSpaContentRequest As Boolean = False
        Dim WC_SystemURLCacheManager As New WC_SystemURLCacheManager

        'check for indexed urls
        Dim urlType = WC_SystemURLCacheManager.GetSystemURLCacheItem(url).SystemURLType
        If (urlType = WelviNo.WC_SystemURLCacheItem.SystemURLTypeEnum.EventsRegistration _
            OrElse urlType = WelviNo.WC_SystemURLCacheItem.SystemURLTypeEnum.FormViewer) Then
            bolIsPublicSpaContentRequest = True
        End If

        'check for additional urls that have no db row
        If Not bolIsPublicSpaContentRequest Then
            If url.StartsWith("/events") And url.EndsWith("/register") Then bolIsPublicSpaContentRequest = True
            If url = "/profile/portal/password/reset" Then bolIsPublicSpaContentRequest = True
            If url.StartsWith("/forms/") Then bolIsPublicSpaContentRequest = True
            If url.StartsWith("/spa/") Then bolIsPublicSpaContentRequest = True
        End If

        Return bolIsPublicSpaContentRequest
    End Function

    ''' <summary>
    ''' Exact match, after lowercasing and trimming, on the token endpoint path.
    ''' </summary>
    Public Function IsPublicSpaAccessTokenRequest(url As String) As Boolean
        Dim requestIsSpaAccessToken As Boolean = False
        If url.ToLower.Trim = "/spa/security/api/accesstoken" Then
            requestIsSpaAccessToken = True
        End If
        Return requestIsSpaAccessToken
    End Function

    ''' <summary>
    ''' Exact match, after lowercasing and trimming, on the base-URLs endpoint path.
    ''' </summary>
    Public Function IsPublicSpaBaseUrlsRequest(url As String) As Boolean
        Dim requestIsSpaBaseUrls As Boolean = False
        If url.ToLower.Trim = "/spa/baseurls" Then
            requestIsSpaBaseUrls = True
        End If
        Return requestIsSpaBaseUrls
    End Function

    ''' <summary>
    ''' Replaces the whole response with the JSON text and ends it; Response.End raises a thread
    ''' abort, so the code after this call in GetURLToExecute normally does not run.
    ''' </summary>
    Public Function RespondWithJson(json As String) As String
        HttpContext.Current.Response.ClearHeaders()
        HttpContext.Current.Response.ClearContent()
        HttpContext.Current.Response.Clear()
        ' Headers were cleared above, so only this content type is sent with the JSON.
        HttpContext.Current.Response.AppendHeader("Content-type", "application/json")
        HttpContext.Current.Response.Write(json)
        HttpContext.Current.Response.Flush()
        HttpContext.Current.Response.End()
    End Function

    ''' <summary>
    ''' Treats a request as a crawler unless every test passes: browser capabilities say it is not a
    ''' crawler, a user agent is present and non-blank, and it contains none of 'bot', 'crawler' or
    ''' 'spider' after lowercasing. A missing or blank user agent therefore counts as a crawler.
    ''' </summary>
    Private Function IsCrawlerRequest(context As HttpContext) As Boolean

        ' Starts as True so any missing object along the chain yields the crawler answer.
        Dim bolIsCrawler As Boolean = True

        If Not context.Request Is Nothing _
                    AndAlso Not context.Request.Browser Is Nothing _
                    AndAlso Not context.Request.Browser.Crawler _
                    AndAlso Not context.Request.UserAgent Is Nothing _
                    AndAlso Not context.Request.UserAgent.Trim = "" _
                    AndAlso Not context.Request.UserAgent.Trim.ToLower.Contains("bot") _
                    AndAlso Not context.Request.UserAgent.Trim.ToLower.Contains("crawler") _
                    AndAlso Not context.Request.UserAgent.Trim.ToLower.Contains("spider") Then

            bolIsCrawler = False
        End If

        Return bolIsCrawler

    End Function

    ''' <summary>
    ''' Reads DisableDirectoryPageCache for the request host's setting batch; every directory clear
    ''' consults it first and returns when it is True.
    ''' </summary>
    Private Function DirectoryCacheDisabled() As Boolean
        Dim bolDirectoryCacheDisabled As Boolean
        Dim WC_ConfigSettingManager As New WC_ConfigSettingManager
        Dim settingBatch As String = ""
        If HttpContext.Current IsNot Nothing AndAlso HttpContext.Current.Request IsNot Nothing Then
            ' Uses WC_ConfigSettingManager's own batch lookup rather than this class's private
            ' one.
            settingBatch = WC_ConfigSettingManager.GetBatchSettingsByDomain(HttpContext.Current.Request.Url.DnsSafeHost)
        End If
        If Convert.ToBoolean(WC_ConfigSettingManager.GetConfigSetting(WelviNo.WC_ConfigSetting.SettingGroupEnum.WebsiteConfiguration, settingBatch, "", WelviNo.WC_ConfigSetting.WebsiteConfigurationSettings.DisableDirectoryPageCache).SettingValue) Then
            bolDirectoryCacheDisabled = True
        Else
            bolDirectoryCacheDisabled = False
        End If
        Return bolDirectoryCacheDisabled
    End Function

    ''' <summary>
    ''' Sends a 302 to https on the current host plus the event submission URL; Response.Redirect
    ''' ends the response, so the caller's next lines normally do not run. It does not check
    ''' DisableRedirectionAndRewriting.
    ''' </summary>
    Private Function GoToNewEventSubmissionPage() As Object
        Dim NewEventSubmissionURL As String = "https://" & System.Web.HttpContext.Current.Request.Url.DnsSafeHost & mstr_EventSubmissionPageURL
        System.Web.HttpContext.Current.Response.Redirect(NewEventSubmissionURL)
    End Function

#End Region

End Class
