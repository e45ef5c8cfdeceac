''' <summary>
''' Builds the URLs and physical paths the web application uses for its pages, controls, media,
''' events, jobs, web client and login flows. A constructor computes root-relative folder paths,
''' prefixes them with a plain and a secure web root, and caches the results in private fields. The
''' many Get methods then concatenate page names and query-string parameters onto those cached
''' strings at call time. Derivation happens once, so reassigning a root or folder property later
''' does not update the values built from it. Ids in query strings are often encrypted while
''' master-page names pass as given, and a group of shared methods tags URLs with an encrypted
''' database name and checks that tag on incoming requests.
''' </summary>
Public Class WC_SystemURLManager
    Inherits WC_DataManagerBase
#Region " Properties   "
    Private mint_EntityID As Integer = 0            ''Property accessed via 'EntityID
    ''' <summary>
    ''' Only the EntityID constructor uses the id to resolve roots; assigning this property later
    ''' just stores the number and re-derives nothing.
    ''' </summary>
    Public Property EntityID() As Integer
        Get
            Return mint_EntityID
        End Get
        Set(ByVal value As Integer)
            mint_EntityID = value
        End Set
    End Property

    Private mstr_WebRoot As String = ""        ''Property accessed via 'WebRoot
    ''' <summary>
    ''' Read at call time by MakeRootRelativeURLFullyQualified and the plain _FullyQualified and
    ''' _FullQualified helpers, so setting it changes their output. The cached FullPathTo fields
    ''' built from it in the constructor keep their old value.
    ''' </summary>
    Public Property WebRoot() As String
        Get
            Return mstr_WebRoot
        End Get
        Set(ByVal value As String)
            mstr_WebRoot = value
        End Set
    End Property

    Private mstr_WebRoot_Secure As String = ""        ''Property accessed via 'WebRoot_Secure
    ''' <summary>
    ''' Read at call time by MakeRootRelativeURLFullyQualifiedAndSecure and
    ''' GetAPIGatewayURL_FullQualified; the secure full paths and login page URLs cached by the
    ''' constructor are not rebuilt when it is set.
    ''' </summary>
    Public Property WebRoot_Secure() As String
        Get
            Return mstr_WebRoot_Secure
        End Get
        Set(ByVal value As String)
            mstr_WebRoot_Secure = value
        End Set
    End Property

    Private mstr_DatabaseName As String = ""        ''Property accessed via 'DatabaseName
    ''' <summary>
    ''' Used as the subdomain label in the two fully qualified social media settings URLs; only the
    ''' parameterless constructor fills it from the application instance.
    ''' </summary>
    Public Property DatabaseName() As String
        Get
            Return mstr_DatabaseName
        End Get
        Set(ByVal value As String)
            mstr_DatabaseName = value
        End Set
    End Property


    Private mstr_RootRelativePathToWCPagesFolder As String = ""        ''Property accessed via 'RootRelativePathToWCPagesFolder
    ''' <summary>
    ''' Returns the same field as RootRelativePathToWCPagesFolder: a root-relative path carries no
    ''' scheme, so the secure and plain variants are identical.
    ''' </summary>
    Public ReadOnly Property RootRelativePathToSecureWCPagesFolder() As String
        Get
            Return mstr_RootRelativePathToWCPagesFolder
        End Get
    End Property
    ''' <summary>
    ''' Same value as RootRelativePathToWCPagesv12Folder, which is the pages folder with "/v12"
    ''' appended.
    ''' </summary>
    Public ReadOnly Property RootRelativePathToSecureWCPagesV12Folder() As String
        Get
            Return mstr_RootRelativePathToWCPagesv12Folder
        End Get
    End Property
    Private mstr_RootRelativePathToWCControlsFolder As String = ""        ''Property accessed via 'RootRelativePathToWCControlsFolder
    ''' <summary>
    ''' Same value as RootRelativePathToWCControlsFolder.
    ''' </summary>
    Public ReadOnly Property RootRelativePathToSecureWCControlsFolder() As String
        Get
            Return mstr_RootRelativePathToWCControlsFolder
        End Get

    End Property
    ''' <summary>
    ''' Same value as RootRelativePathToWCControlsV12Folder; both are read-only, so only a
    ''' constructor can set the v12 controls path.
    ''' </summary>
    Public ReadOnly Property RootRelativePathToSecureWCControlsV12Folder() As String
        Get
            Return mstr_RootRelativePathToWCControlsv12Folder
        End Get

    End Property
    ''' <summary>
    ''' Setting this does not recompute the v12 pages path, the full pages paths or the login page
    ''' URLs, which the constructor derived from it. Methods that read the field directly, such as
    ''' the directory, news, image, media and legacy event helpers, do see the new value.
    ''' </summary>
    Public Property RootRelativePathToWCPagesFolder() As String
        Get
            Return mstr_RootRelativePathToWCPagesFolder
        End Get
        Set(ByVal value As String)
            mstr_RootRelativePathToWCPagesFolder = value
        End Set
    End Property
    ''' <summary>
    ''' Setting this leaves the v12 controls path and the full controls paths unchanged, but
    ''' GetTempFolder_RootRelative and GetFullQualifiedLocalPathToWCControlsFolder read it directly
    ''' and follow the new value.
    ''' </summary>
    Public Property RootRelativePathToWCControlsFolder() As String
        Get
            Return mstr_RootRelativePathToWCControlsFolder
        End Get
        Set(ByVal value As String)
            mstr_RootRelativePathToWCControlsFolder = value
        End Set
    End Property
    ''' <summary>
    ''' Returns the field declared just below; the EntityID and connection-string constructors never
    ''' assign it, so after them it keeps its initial value.
    ''' </summary>
    Public ReadOnly Property RootRelativePathToWCControlsV12Folder() As String
        Get
            Return mstr_RootRelativePathToWCControlsv12Folder
        End Get
    End Property
    Private mstr_RootRelativePathToWCControlsv12Folder As String = ""        ''Property accessed via 'RootRelativePathToWCControlsV12Folder

    ''' <summary>
    ''' Settable, unlike the controls v12 path; the web client, social media, gateway and referral
    ''' URL builders concatenate onto it at call time.
    ''' </summary>
    Public Property RootRelativePathToWCPagesv12Folder() As String
        Get
            Return mstr_RootRelativePathToWCPagesv12Folder
        End Get
        Set(ByVal value As String)
            mstr_RootRelativePathToWCPagesv12Folder = value
        End Set
    End Property
    Private mstr_RootRelativePathToWCPagesv12Folder As String = ""        ''Property accessed via 'RootRelativePathToWCPagesv12Folder

    Private mstr_FullPathToWCPagesFolder As String = ""        ''Property accessed via 'FullPathToWCPagesFolder
    ''' <summary>
    ''' Returned as is by GetWCPagesFolderPath and extended with "/v12" by GetWCPagesV12FolderPath,
    ''' so the non-secure job URLs and the settings URL follow any value assigned here.
    ''' </summary>
    Public Property FullPathToWCPagesFolder() As String
        Get
            Return mstr_FullPathToWCPagesFolder
        End Get
        Set(ByVal value As String)
            mstr_FullPathToWCPagesFolder = value
        End Set
    End Property

    Private mstr_FullPathToWCPagesFolder_Secure As String = ""        ''Property accessed via 'FullPathToWCPagesFolder_Secure
    ''' <summary>
    ''' Base for GetWCPagesV12FolderPath_Secure, the secure job URLs and the legacy event
    ''' registration and edit URLs; setting it does not rebuild the login page URLs already derived
    ''' from it.
    ''' </summary>
    Public Property FullPathToWCPagesFolder_Secure() As String
        Get
            Return mstr_FullPathToWCPagesFolder_Secure
        End Get
        Set(ByVal value As String)
            mstr_FullPathToWCPagesFolder_Secure = value
        End Set
    End Property

    Private mstr_FullPathToWCControlsFolder As String = ""        ''Property accessed via 'FullPathToWCControlsFolder
    ''' <summary>
    ''' Returned by GetWCControlsFolderPath and, with "/v12" appended, by
    ''' GetWCControlsV12FolderPath.
    ''' </summary>
    Public Property FullPathToWCControlsFolder() As String
        Get
            Return mstr_FullPathToWCControlsFolder
        End Get
        Set(ByVal value As String)
            mstr_FullPathToWCControlsFolder = value
        End Set
    End Property


    Private mstr_FullPathToWCControlsFolder_Secure As String = ""        ''Property accessed via 'FullPathToWCControlsFolder_Secure
    ''' <summary>
    ''' Returned by GetWCControlsFolderPath_Secure and, with "/v12" appended, by
    ''' GetWCControlsV12FolderPath_Secure.
    ''' </summary>
    Public Property FullPathToWCControlsFolder_Secure() As String
        Get
            Return mstr_FullPathToWCControlsFolder_Secure
        End Get
        Set(ByVal value As String)
            mstr_FullPathToWCControlsFolder_Secure = value
        End Set
    End Property

    Private mstr_FullPathToSecureLoginPage As String = ""        ''Property accessed via 'FullPathToSecureLoginPage
    ''' <summary>
    ''' Base URL shared by GetLoginPageURL and GetLogoutPageURL; the logout URL is this same login
    ''' page with a logout flag added.
    ''' </summary>
    Public Property FullPathToSecureLoginPage() As String
        Get
            Return mstr_FullPathToSecureLoginPage
        End Get
        Set(ByVal value As String)
            mstr_FullPathToSecureLoginPage = value
        End Set
    End Property

    Private mstr_FullPathToSecureLoginRegistrationPage As String = ""        ''Property accessed via 'FullPathToSecureLoginRegistrationPage
    ''' <summary>
    ''' Base for GetLoginRegistrationPageURL; only the parameterless constructor assigns it.
    ''' </summary>
    Public Property FullPathToSecureLoginRegistrationPage() As String
        Get
            Return mstr_FullPathToSecureLoginRegistrationPage
        End Get
        Set(ByVal value As String)
            mstr_FullPathToSecureLoginRegistrationPage = value
        End Set
    End Property

    Private mstr_FullPathToSecureLoginUpdatePasswordPage As String = ""        ''Property accessed via 'FullPathToSecureLoginUpdatePasswordPage
    ''' <summary>
    ''' Base for GetLoginUpdatePasswordPageURL; only the parameterless constructor assigns it.
    ''' </summary>
    Public Property FullPathToSecureLoginUpdatePasswordPage() As String
        Get
            Return mstr_FullPathToSecureLoginUpdatePasswordPage
        End Get
        Set(ByVal value As String)
            mstr_FullPathToSecureLoginUpdatePasswordPage = value
        End Set
    End Property

#End Region
#Region " Public Methods "
    ''' <summary>
    ''' Derives every path from the running application's settings. Order matters because each later
    ''' field is concatenated from earlier ones: roots and root-relative folders first, then full
    ''' paths, then login URLs. With pages folder "/p", the v12 folder is "/p/v12", the secure full
    ''' pages path is the secure root followed by "/p", and the login page adds "/v12/login.aspx" to
    ''' that.
    ''' </summary>
    Public Sub New()
        mstr_WebRoot = WC_ApplicationManager.ApplicationInstance.WebRoot
        mstr_WebRoot_Secure = WC_ApplicationManager.ApplicationInstance.SSL_HTTPS_URL
        ' With a debugger attached, the secure root is replaced by a fixed local host name before
        ' any secure path is derived, so every secure URL built below points there.
        If Debugger.IsAttached Then mstr_WebRoot_Secure = "https://localhost.hostedportal.example"
        mstr_DatabaseName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
        mstr_RootRelativePathToWCPagesFolder = WC_ApplicationManager.ApplicationInstance.WebsiteRootRelativePathToWCPagesDirectory
        mstr_RootRelativePathToWCPagesv12Folder = mstr_RootRelativePathToWCPagesFolder & "/v12"
        ' Controls live under the application's external directory rather than under the pages
        ' folder, so the two trees can be rooted differently.
        mstr_RootRelativePathToWCControlsFolder = WC_ApplicationManager.ApplicationInstance.WebsiteRootRelativePathToExternalDirectory & "/wccontrols"
        mstr_RootRelativePathToWCControlsv12Folder = mstr_RootRelativePathToWCControlsFolder & "/v12"
        mstr_FullPathToWCPagesFolder = mstr_WebRoot & mstr_RootRelativePathToWCPagesFolder
        mstr_FullPathToWCPagesFolder_Secure = mstr_WebRoot_Secure & mstr_RootRelativePathToWCPagesFolder
        mstr_FullPathToWCControlsFolder = mstr_WebRoot & mstr_RootRelativePathToWCControlsFolder
        mstr_FullPathToWCControlsFolder_Secure = mstr_WebRoot_Secure & mstr_RootRelativePathToWCControlsFolder
        ' The three login-related URLs are always built on the secure pages path and its v12
        ' subfolder, whatever the plain web root is.
        mstr_FullPathToSecureLoginPage = mstr_FullPathToWCPagesFolder_Secure & "/v12/login.aspx"
        mstr_FullPathToSecureLoginRegistrationPage = mstr_FullPathToWCPagesFolder_Secure & "/v12/admin/login/register.aspx"
        mstr_FullPathToSecureLoginUpdatePasswordPage = mstr_FullPathToWCPagesFolder_Secure & "/v12/admin/login/updatepassword.aspx"
    End Sub

    ''' <summary>
    ''' Resolves the plain root and pages folder for one entity through WC_EntityManager. The secure
    ''' root, database name, v12 controls path and the registration and update-password URLs are not
    ''' assigned here and keep their field initializers. The secure full paths and login URL are
    ''' therefore built from the initial secure root value plus the entity's root-relative folder.
    ''' </summary>
    Public Sub New(ByVal EntityID As Integer)
        mint_EntityID = EntityID
        mstr_WebRoot = WC_EntityManager.GetEntityWebRoot(EntityID)
        mstr_RootRelativePathToWCPagesFolder = WC_EntityManager.GetEntityPathToWCPagesFolder_RootRelative(EntityID)
        mstr_RootRelativePathToWCPagesv12Folder = mstr_RootRelativePathToWCPagesFolder & "/v12"
        ' The controls folder still comes from the application instance, not from the entity.
        mstr_RootRelativePathToWCControlsFolder = WC_ApplicationManager.ApplicationInstance.WebsiteRootRelativePathToExternalDirectory & "/wccontrols"
        mstr_FullPathToWCPagesFolder = mstr_WebRoot & mstr_RootRelativePathToWCPagesFolder
        mstr_FullPathToWCPagesFolder_Secure = mstr_WebRoot_Secure & mstr_RootRelativePathToWCPagesFolder
        mstr_FullPathToWCControlsFolder = mstr_WebRoot & mstr_RootRelativePathToWCControlsFolder
        mstr_FullPathToWCControlsFolder_Secure = mstr_WebRoot_Secure & mstr_RootRelativePathToWCControlsFolder
        mstr_FullPathToSecureLoginPage = mstr_FullPathToWCPagesFolder_Secure & "/v12/login.aspx"
    End Sub

    ''' <summary>
    ''' Only hands the connection string to the base class; no root, folder or URL field is
    ''' assigned, so every path-building method works from the fields' initial values.
    ''' </summary>
    Public Sub New(ByVal ConnectionString As String)
        MyBase.New(ConnectionString)
    End Sub

    Public Function GetWCPagesFolderPath() As String
        Return mstr_FullPathToWCPagesFolder
    End Function

    Public Function GetWCPagesFolderPath_Secure() As String
        Return mstr_FullPathToWCPagesFolder_Secure
    End Function

    Public Function GetWCControlsFolderPath() As String
        Return mstr_FullPathToWCControlsFolder
    End Function

    Public Function GetWCControlsFolderPath_Secure() As String
        Return mstr_FullPathToWCControlsFolder_Secure
    End Function

    ''' <summary>
    ''' Computed per call by appending "/v12" to the cached full pages path rather than by reading
    ''' the cached v12 root-relative field.
    ''' </summary>
    Public Function GetWCPagesV12FolderPath() As String
        Return mstr_FullPathToWCPagesFolder & "/v12"
    End Function

    Public Function GetWCPagesV12FolderPath_Secure() As String
        Return mstr_FullPathToWCPagesFolder_Secure & "/v12"
    End Function

    Public Function GetWCControlsV12FolderPath() As String
        Return mstr_FullPathToWCControlsFolder & "/v12"
    End Function

    Public Function GetWCControlsV12FolderPath_Secure() As String
        Return mstr_FullPathToWCControlsFolder_Secure & "/v12"
    End Function

    ''' <summary>
    ''' Maps the root-relative pages folder to a physical path through the current request's
    ''' Server.MapPath; outside a request, with no HttpContext, it returns an empty string instead
    ''' of throwing.
    ''' </summary>
    Public Function GetFullQualifiedLocalPathToWCPagesFolder() As String
        Dim objFullyQualifiedLocalPath As String = ""

        If System.Web.HttpContext.Current IsNot Nothing Then
            objFullyQualifiedLocalPath = System.Web.HttpContext.Current.Server.MapPath(mstr_RootRelativePathToWCPagesFolder)
        End If
        Return objFullyQualifiedLocalPath

    End Function

    ''' <summary>
    ''' Same as the pages version but for the controls folder; empty when there is no current
    ''' HttpContext.
    ''' </summary>
    Public Function GetFullQualifiedLocalPathToWCControlsFolder() As String
        Dim objFullyQualifiedLocalPath As String = ""

        If System.Web.HttpContext.Current IsNot Nothing Then
            objFullyQualifiedLocalPath = System.Web.HttpContext.Current.Server.MapPath(mstr_RootRelativePathToWCControlsFolder)
        End If
        Return objFullyQualifiedLocalPath

    End Function

    ''' <summary>
    ''' Finds the site's physical root by trying, in order, the current request's MapPath("/"), the
    ''' application setting WebRootLocalPath, the configuration appSetting of the same name, and
    ''' finally the system temp folder. Each configured source is accepted only if the directory
    ''' exists, and boolLocalPathFound stops later sources from overriding an earlier hit. A single
    ''' trailing backslash is removed before returning so callers can append a path starting with a
    ''' slash.
    ''' </summary>
    Public Function GetFullQualifiedLocalPath() As String

        Dim objFullyQualifiedLocalPath As String = ""
        Dim boolLocalPathFound As Boolean = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            objFullyQualifiedLocalPath = System.Web.HttpContext.Current.Server.MapPath("/")
            ' A mapped path is used only if it exists on disk; otherwise the next source is tried.
            If System.IO.Directory.Exists(objFullyQualifiedLocalPath) Then
                boolLocalPathFound = True
            End If
        End If

        If WC_ApplicationManager.ApplicationInstance IsNot Nothing Then
            ' Consulted only when no request path was found, as happens outside a web request. And
            ' evaluates both operands, so the setting is read even when a path is already known,
            ' but the assignment is still skipped.
            If ((WC_ApplicationManager.ApplicationInstance.GetApplicationSettingValue("WebRootLocalPath") IsNot Nothing) And (Not boolLocalPathFound)) Then
                objFullyQualifiedLocalPath = WC_ApplicationManager.ApplicationInstance.GetApplicationSettingValue("WebRootLocalPath").ToString
                If System.IO.Directory.Exists(objFullyQualifiedLocalPath) Then
                    boolLocalPathFound = True
                End If
            End If
        End If

        ' Last configured source: the WebRootLocalPath entry in the configuration file's
        ' appSettings, again kept only if that directory exists.
        If ((System.Configuration.ConfigurationManager.AppSettings.Item("WebRootLocalPath") IsNot Nothing) And (Not boolLocalPathFound)) Then
            objFullyQualifiedLocalPath = System.Configuration.ConfigurationManager.AppSettings.Item("WebRootLocalPath").ToString
            If System.IO.Directory.Exists(objFullyQualifiedLocalPath) Then
                boolLocalPathFound = True
            End If
        End If

        ''Let's default to the system temp folder location.
        If Not boolLocalPathFound Then
            ' The temp folder is used without an existence check. A trailing backslash is cut off
            ' here: "C:\Temp\" has length 8, so keeping the first 7 characters gives "C:\Temp".
            objFullyQualifiedLocalPath = System.IO.Path.GetTempPath()
            If objFullyQualifiedLocalPath.EndsWith("\") Then
                Dim intLength As Integer = Len(System.IO.Path.GetTempPath())
                ' A one-character path such as a lone backslash is left as it is by this branch.
                If intLength > 1 Then
                    objFullyQualifiedLocalPath = Left(objFullyQualifiedLocalPath, intLength - 1)
                Else
                    objFullyQualifiedLocalPath = System.IO.Path.GetTempPath()
                End If
            End If

        End If
        ' Also strips the trailing backslash that MapPath("/") or a configured value may carry;
        ' "D:\site\" becomes "D:\site". Only one character is removed.
        If objFullyQualifiedLocalPath.EndsWith("\") Then
            objFullyQualifiedLocalPath = Left(objFullyQualifiedLocalPath, objFullyQualifiedLocalPath.Length - 1)
        End If

        Return objFullyQualifiedLocalPath
    End Function

    ''' <summary>
    ''' Plain concatenation with the WebRoot field as it is at call time; the URL is expected to
    ''' start with "/" and the root not to end with one, otherwise the slash is doubled or missing.
    ''' </summary>
    Public Function MakeRootRelativeURLFullyQualified(ByVal URL As String) As String
        Return mstr_WebRoot & URL
    End Function

    ''' <summary>
    ''' Same concatenation with the secure root; the _FullQualified_Secure helpers pass their
    ''' root-relative paths through here.
    ''' </summary>
    Public Function MakeRootRelativeURLFullyQualifiedAndSecure(ByVal URL As String) As String
        Return mstr_WebRoot_Secure & URL
    End Function

    ''' <summary>
    ''' Builds a sign-in URL on a fixed external gateway rather than on this site's roots. Unlike
    ''' the login page builders, returnPage goes to the query-string helper without UrlEncode, and
    ''' the logout flag is always appended after it.
    ''' </summary>
    Public Function GetSingleSignInLoginURL(ByVal returnPage As String) As String
        Dim strUrl As String

        strUrl = "https://www.sso-gateway.example/"
        strUrl = WC_QueryStringHelper.AppendQueryStringParameterToURL(strUrl, "page", returnPage)
        strUrl = WC_QueryStringHelper.AppendQueryStringParameterToURL(strUrl, "logout", "true")
        Return strUrl
    End Function

    ''' <summary>
    ''' Starts from the secure login page and appends, in this order, page (the return URL,
    ''' UrlEncoded first), eid (the entity id encrypted with WC_EncryptionManager.EnCryptString) and
    ''' mp (the master page name as given). A blank return URL, an EntityID of zero or below, or an
    ''' empty MasterPage skips its parameter. strUrl must not be Nothing because Trim is called on
    ''' it; a Nothing MasterPage is skipped, since VB compares Nothing equal to an empty string.
    ''' </summary>
    Public Function GetLoginPageURL(ByVal strUrl As String, ByVal EntityID As Integer, ByVal MasterPage As String) As String
        Dim objTemp As String = ""
        If strUrl.Trim <> "" Then
            objTemp = WC_QueryStringHelper.AppendQueryStringParameterToURL(mstr_FullPathToSecureLoginPage, "page", System.Web.HttpUtility.UrlEncode(strUrl))
        Else
            objTemp = mstr_FullPathToSecureLoginPage
        End If
        If EntityID > 0 Then
            objTemp = WC_QueryStringHelper.AppendQueryStringParameterToURL(objTemp, "eid", WC_EncryptionManager.EnCryptString(EntityID.ToString))
        End If
        If MasterPage <> "" Then
            objTemp = WC_QueryStringHelper.AppendQueryStringParameterToURL(objTemp, "mp", MasterPage)
        End If
        Return objTemp

    End Function

    ''' <summary>
    ''' Same as GetLoginPageURL, on the same login page, except that logout=true is always appended
    ''' last. With EntityID 5, no return URL and no master page, the result is the login page with
    ''' eid holding the encrypted "5" followed by logout=true.
    ''' </summary>
    Public Function GetLogoutPageURL(ByVal strUrl As String, ByVal EntityID As Integer, ByVal MasterPage As String) As String
        Dim objTemp As String = ""
        If strUrl.Trim <> "" Then
            objTemp = WC_QueryStringHelper.AppendQueryStringParameterToURL(mstr_FullPathToSecureLoginPage, "page", System.Web.HttpUtility.UrlEncode(strUrl))
        Else
            objTemp = mstr_FullPathToSecureLoginPage
        End If
        If EntityID > 0 Then
            objTemp = WC_QueryStringHelper.AppendQueryStringParameterToURL(objTemp, "eid", WC_EncryptionManager.EnCryptString(EntityID.ToString))
        End If
        If MasterPage <> "" Then
            objTemp = WC_QueryStringHelper.AppendQueryStringParameterToURL(objTemp, "mp", MasterPage)
        End If
        objTemp = WC_QueryStringHelper.AppendQueryStringParameterToURL(objTemp, "logout", "true")
        Return objTemp

    End Function

    ''' <summary>
    ''' Same parameter rules as GetLoginPageURL, built on the registration page URL, which only the
    ''' parameterless constructor assigns.
    ''' </summary>
    Public Function GetLoginRegistrationPageURL(ByVal strUrl As String, ByVal EntityID As Integer, ByVal MasterPage As String) As String
        Dim objTemp As String = ""
        If strUrl.Trim <> "" Then
            objTemp = WC_QueryStringHelper.AppendQueryStringParameterToURL(mstr_FullPathToSecureLoginRegistrationPage, "page", System.Web.HttpUtility.UrlEncode(strUrl))
        Else
            objTemp = mstr_FullPathToSecureLoginRegistrationPage
        End If
        If EntityID > 0 Then
            objTemp = WC_QueryStringHelper.AppendQueryStringParameterToURL(objTemp, "eid", WC_EncryptionManager.EnCryptString(EntityID.ToString))
        End If
        If MasterPage <> "" Then
            objTemp = WC_QueryStringHelper.AppendQueryStringParameterToURL(objTemp, "mp", MasterPage)
        End If
        Return objTemp
    End Function

    ''' <summary>
    ''' Same parameter rules as GetLoginPageURL, built on the update-password page URL.
    ''' </summary>
    Public Function GetLoginUpdatePasswordPageURL(ByVal strUrl As String, ByVal EntityID As Integer, ByVal MasterPage As String) As String
        Dim objTemp As String = ""
        If strUrl.Trim <> "" Then
            objTemp = WC_QueryStringHelper.AppendQueryStringParameterToURL(mstr_FullPathToSecureLoginUpdatePasswordPage, "page", System.Web.HttpUtility.UrlEncode(strUrl))
        Else
            objTemp = mstr_FullPathToSecureLoginUpdatePasswordPage
        End If
        If EntityID > 0 Then
            objTemp = WC_QueryStringHelper.AppendQueryStringParameterToURL(objTemp, "eid", WC_EncryptionManager.EnCryptString(EntityID.ToString))
        End If
        If MasterPage <> "" Then
            objTemp = WC_QueryStringHelper.AppendQueryStringParameterToURL(objTemp, "mp", MasterPage)
        End If
        Return objTemp
    End Function

    ''' <summary>
    ''' The application-wide SEODirectory flag chooses the page: results/results.aspx when it is
    ''' True, otherwise directory.aspx, the same page the details helper returns in that mode.
    ''' </summary>
    Public Function GetDirectoryListingResultsPageURL_RootRelative() As String
        Dim objPageURL As String = ""

        If WC_ApplicationManager.ApplicationInstance.SEODirectory = True Then
            objPageURL = mstr_RootRelativePathToWCPagesFolder & "/wcdirectory/results/results.aspx"
        Else
            objPageURL = mstr_RootRelativePathToWCPagesFolder & "/wcdirectory/directory.aspx"
        End If

        Return objPageURL

    End Function
    ''' <summary>
    ''' Prefixes the current plain web root; the root-relative part is re-evaluated on every call,
    ''' so it follows the SEODirectory flag.
    ''' </summary>
    Public Function GetDirectoryListingResultsPageURL_FullyQualified() As String
        Return mstr_WebRoot & GetDirectoryListingResultsPageURL_RootRelative()
    End Function
    ''' <summary>
    ''' Same switch as the results page: results/listing.aspx when SEODirectory is True, otherwise
    ''' directory.aspx.
    ''' </summary>
    Public Function GetDirectoryListingDetailsPageURL_RootRelative() As String
        Dim objPageURL As String = ""

        If WC_ApplicationManager.ApplicationInstance.SEODirectory = True Then
            objPageURL = mstr_RootRelativePathToWCPagesFolder & "/wcdirectory/results/listing.aspx"
        Else
            objPageURL = mstr_RootRelativePathToWCPagesFolder & "/wcdirectory/directory.aspx"
        End If

        Return objPageURL

    End Function
    Public Function GetDirectoryListingDetailsPageURL_FullyQualified() As String
        Return mstr_WebRoot & GetDirectoryListingDetailsPageURL_RootRelative()
    End Function
    ''' <summary>
    ''' Looks up at most one listing for the profile and turns it into a details URL. The query
    ''' matches only active web listings with a positive profile id, and ordering by
    ''' Listing_PrimaryListing descending puts a primary listing first. ProfileID is an Integer, so
    ''' its text in the SQL is digits with an optional minus sign, and a value of zero or below
    ''' never matches because of the Listing_ProfileID &gt; 0 test.
    ''' </summary>
    Public Function GetDirectoryListingDetailsPageURLByProfileID_RootRelative(ProfileID As Integer) As String
        Dim objPageURL As String = ""
        Dim objData As New WC_Data("")  'No connection string necessary since we are using the first WC database
        Dim intListingID As Integer = 0
        Dim strProperDisplayName As String = ""
        Dim strDirectoryCategory As String = ""
        Dim strSQL As String
        strSQL = "Select top 1 Listing_ListingID, ProperDisplayName, ListingCategory_Category From Listing_View "
        strSQL &= "Where Listing_WebListing = 1 And Listing_Active = 1 And Listing_ProfileID > 0 And Listing_ProfileID = " & ProfileID.ToString
        strSQL &= " Order By Listing_PrimaryListing Desc"

        objData.OpenDataReader(strSQL, CommandType.Text, Nothing)
        ' TOP 1 means the loop body runs at most once; the three locals keep their initial values
        ' when no row matches.
        While objData.DataReader.Read
            intListingID = objData.DataReader.GetInt32(0)
            strProperDisplayName = objData.DataReader.GetString(1)
            strDirectoryCategory = objData.DataReader.GetString(2)
        End While
        objData.CloseDataReader()
        objData.Dispose()

        ' With a listing found, SEO mode (the application flag, or else the SEODirectory
        ' appSetting converted with CBool) delegates to WC_ListingManager with the category and
        ' display name. Otherwise the details page gets listingid appended as plain, unencrypted
        ' digits.
        If intListingID > 0 Then
            If WC_ApplicationManager.ApplicationInstance.SEODirectory = True OrElse CBool(System.Configuration.ConfigurationManager.AppSettings("SEODirectory")) = True Then
                Dim objListingManager As New WC_ListingManager
                objPageURL = objListingManager.GetListingDetailsPageRootRelativeURL(strDirectoryCategory, strProperDisplayName)
            Else
                objPageURL = GetDirectoryListingDetailsPageURL_RootRelative()
                objPageURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(objPageURL, "listingid", intListingID.ToString)
            End If
        Else
            ' Reached only when no listing matched; strProperDisplayName is assigned only inside
            ' the read loop, so here it still holds its initial value and the URL is built from
            ' that.
            objPageURL = "/" & WC_URLRewriteManager2.GetURLSafeStringWithSpaceCharacterReplacement(strProperDisplayName)
        End If
        Return objPageURL
    End Function
    ''' <summary>
    ''' Prefixes the plain web root to whichever root-relative form the profile lookup produced,
    ''' including the one returned by WC_ListingManager.
    ''' </summary>
    Public Function GetDirectoryListingDetailsPageURLByProfileID_FullyQualified(ProfileID As Integer) As String
        Return mstr_WebRoot & GetDirectoryListingDetailsPageURLByProfileID_RootRelative(ProfileID)
    End Function
    ''' <summary>
    ''' Skips the database: takes the details page for the current SEODirectory mode and appends
    ''' listingid unencrypted, even when SEO mode selects listing.aspx.
    ''' </summary>
    Public Function GetDirectoryListingDetailsPageURLByListingID_RootRelative(ListingID As Integer) As String
        Dim objPageURL As String = ""
        objPageURL = GetDirectoryListingDetailsPageURL_RootRelative()
        objPageURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(objPageURL, "listingid", ListingID.ToString)

        Return objPageURL
    End Function
    Public Function GetDirectoryListingDetailsPageURLByListingID_FullyQualified(ListingID As Integer) As String
        Return mstr_WebRoot & GetDirectoryListingDetailsPageURLByListingID_RootRelative(ListingID)
    End Function
    ''' <summary>
    ''' Targets wcnews/newsarticledisplay.aspx under the pages folder and appends articleid as
    ''' given, not encrypted.
    ''' </summary>
    Public Function GetNewsResultsPageURL_RootRelative(ArticleID As Integer) As String
        Dim objPageURL As String = ""

        If WC_ApplicationManager.ApplicationInstance.SEODirectory = True Then
            objPageURL = mstr_RootRelativePathToWCPagesFolder & "/wcnews/newsarticledisplay.aspx"
        Else
            objPageURL = mstr_RootRelativePathToWCPagesFolder & "/wcnews/newsarticledisplay.aspx"
        End If
        objPageURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(objPageURL, "articleid", ArticleID)
        Return objPageURL

    End Function

    ''' <summary>
    ''' Prefixes the plain web root to the root-relative news URL.
    ''' </summary>
    Public Function GetNewsResultsPageURL_FullQualified(ArticleID As Integer) As String
        Return mstr_WebRoot & GetNewsResultsPageURL_RootRelative(ArticleID)
    End Function

    ''' <summary>
    ''' Returns a friendly URL for version 2 and later events and a query-string URL for older ones.
    ''' EventVersion 999 marks "look the version up" through WC_EventManager.GetEventVersion, so
    ''' passing a known version saves that lookup; an empty EventName likewise triggers
    ''' WC_EventManager.GetEventName. Unless ForceRootRelativePath is True, the friendly form is
    ''' made absolute with the WebRoot appSetting from configuration, not with this instance's
    ''' WebRoot field.
    ''' </summary>
    Public Function GetEventsDetailPageURL_RootRelative(ByVal EventID As Integer, Optional EventVersion As Integer = 999, Optional EventName As String = "", Optional ForceRootRelativePath As Boolean = False, Optional SettingBatch As String = "") As String
        Dim objPageURL As New String("")
        Dim intEventVersion As Integer = EventVersion
        If intEventVersion = 999 Then intEventVersion = WC_EventManager.GetEventVersion(EventID)
        If intEventVersion >= 2 Then
            Dim strEventName As String = EventName
            Dim strEventsBasePath As String = "/events/"
            If Not SettingBatch = "" Then
                ' SettingBatch becomes a leading path segment, and Replace collapses doubled
                ' slashes from caller-supplied ones: "/members/" gives "//members//events/" and
                ' then "/members/events/".
                strEventsBasePath = ("/" & SettingBatch & "/events/").Replace("//", "/")
            End If
            If strEventName = "" Then strEventName = WC_EventManager.GetEventName(EventID)
            If String.IsNullOrWhiteSpace(strEventName) Then strEventName = ""
            ' Keeps only word characters, hyphens and spaces, then trims; "Gala & Dinner!" becomes
            ' "Gala  Dinner", with both spaces kept, before the URL-safe conversion. A name that
            ' strips to nothing falls back to "event", so the name part always has text to
            ' convert.
            strEventName = System.Text.RegularExpressions.Regex.Replace(strEventName, "[^\w- ]", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase).Trim
            If String.IsNullOrWhiteSpace(strEventName) Then strEventName = "event"
            If Not ForceRootRelativePath Then
                ' Result shape: base path, URL-safe name, a hyphen, the event id and "/details",
                ' such as "/events/<safe name>-42/details", here prefixed with the configured
                ' WebRoot. If that appSetting is missing, ToString on Nothing throws.
                objPageURL = System.Configuration.ConfigurationManager.AppSettings.Item("WebRoot").ToString & strEventsBasePath & WC_URLRewriteManager2.GetURLSafeStringWithSpaceCharacterReplacement(strEventName) & "-" & EventID.ToString & "/details"
            Else
                objPageURL = strEventsBasePath & WC_URLRewriteManager2.GetURLSafeStringWithSpaceCharacterReplacement(strEventName) & "-" & EventID.ToString & "/details"
            End If
        Else
            ' Versions below 2 use the legacy eventdetail.aspx page with eventid appended
            ' unencrypted.
            objPageURL = mstr_RootRelativePathToWCPagesFolder & "/wcevents/eventdetail.aspx"
            objPageURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(objPageURL, "eventid", EventID)
        End If
        Return objPageURL
    End Function

    ''' <summary>
    ''' Forces the root-relative form so that this instance's plain web root is the only prefix;
    ''' version and name are looked up from the id.
    ''' </summary>
    Public Function GetEventsDetailPageURL_FullQualified(ByVal EventID As Integer) As String
        Return mstr_WebRoot & GetEventsDetailPageURL_RootRelative(EventID, 999, "", True)
    End Function

    ''' <summary>
    ''' Passes only EventID, so ForceRootRelativePath stays False for the inner call; the secure
    ''' root is then prefixed to whatever that call returns.
    ''' </summary>
    Public Function GetEventDetailPageURL_FullQualified_Secure(ByVal EventID As Integer) As String
        Return MakeRootRelativeURLFullyQualifiedAndSecure(GetEventsDetailPageURL_RootRelative(EventID))
    End Function

    ''' <summary>
    ''' Builds the registration URL like the detail URL but ending in "/register"; it always looks
    ''' the event name up and never prefixes a web root. The legacy form writes the encrypted id
    ''' straight after "?eventID=" instead of using the query-string helper, so the returned string
    ''' already contains a query string.
    ''' </summary>
    Public Function GetEventRegistrationPageURL_RootRelative(ByVal EventID As Integer, Optional EventVersion As Integer = 999, Optional SettingBatch As String = "") As String
        Dim objPageURL As New String("")
        Dim intEventVersion As Integer = EventVersion
        If EventVersion = 999 Then intEventVersion = WC_EventManager.GetEventVersion(EventID)
        If intEventVersion >= 2 Then
            Dim strEventName As String = WC_EventManager.GetEventName(EventID)
            If String.IsNullOrWhiteSpace(strEventName) Then strEventName = ""
            strEventName = System.Text.RegularExpressions.Regex.Replace(strEventName, "[^\w- ]", "", System.Text.RegularExpressions.RegexOptions.IgnoreCase).Trim
            If String.IsNullOrWhiteSpace(strEventName) Then strEventName = "event"
            ' Without a batch the path starts at "/events/". With one, SettingBatch is
            ' concatenated as given with no slash clean-up, so it needs its own leading and
            ' trailing slash: "/members/" gives "/members/events/<name>-7/register".
            If SettingBatch = "" Then
                objPageURL = "/events/" & WC_URLRewriteManager2.GetURLSafeStringWithSpaceCharacterReplacement(strEventName) & "-" & EventID.ToString & "/register"
            Else
                objPageURL = SettingBatch & "events/" & WC_URLRewriteManager2.GetURLSafeStringWithSpaceCharacterReplacement(strEventName) & "-" & EventID.ToString & "/register"
            End If
        Else
            ' Legacy registration sits under an "external" subfolder of the pages folder, unlike
            ' the secure full-path variant below.
            objPageURL = mstr_RootRelativePathToWCPagesFolder & "/external/wcevents/eventregistration.aspx?eventID=" & WC_EncryptionManager.EnCryptString(EventID.ToString)
        End If

        Return objPageURL
    End Function
    ''' <summary>
    ''' Always returns the secure variant; no plain-root registration URL is built.
    ''' </summary>
    Public Function GetEventRegistrationPageURL_FullQualified(ByVal EventID As Integer) As String
        Return GetEventRegistrationPageURL_FullQualified_Secure(EventID)
    End Function

    ''' <summary>
    ''' Looks the version up and takes the friendly path only when it equals 2 exactly; every other
    ''' version, including values above 2, gets the secure pages folder plus
    ''' wcevents/eventregistration.aspx with the encrypted id. The friendly branch calls the
    ''' root-relative builder with default arguments, which repeats the version lookup.
    ''' </summary>
    Public Function GetEventRegistrationPageURL_FullQualified_Secure(ByVal EventID As Integer) As String
        Dim objPageURL As New String("")
        If WC_EventManager.GetEventVersion(EventID) = 2 Then
            objPageURL = MakeRootRelativeURLFullyQualifiedAndSecure(GetEventRegistrationPageURL_RootRelative(EventID))
        Else
            objPageURL = mstr_FullPathToWCPagesFolder_Secure & "/wcevents/eventregistration.aspx?eventID=" & WC_EncryptionManager.EnCryptString(EventID.ToString)
        End If

        Return objPageURL
    End Function

    ''' <summary>
    ''' Points at the v12 web client edit page under the secure pages path; eventID is written
    ''' straight after "?" as plain digits.
    ''' </summary>
    Public Function GetEventsEditPageURL_FullQualified(ByVal EventID As Integer) As String
        Dim objPageURL As String = ""

        objPageURL = mstr_FullPathToWCPagesFolder_Secure & "/v12/webclient/event/edit.aspx?eventID=" & EventID.ToString

        Return objPageURL

    End Function

    ''' <summary>
    ''' Relative to this instance's v12 pages folder, unlike the fully qualified variant below.
    ''' </summary>
    Public Function GetSocialMediaSettingsPage_RootRelative() As String
        Return mstr_RootRelativePathToWCPagesv12Folder & "/socialmedia/socialmediasettings.aspx"
    End Function

    ''' <summary>
    ''' Ignores both web roots and the pages folder: the host is the database name as a subdomain of
    ''' a fixed domain, and the path is a fixed literal.
    ''' </summary>
    Public Function GetSocialMediaSettingsPage_FullyQualified() As String
        Return "https://" & mstr_DatabaseName & ".hostedportal.example/external/wcpages/v12/socialmedia/socialmediasettings.aspx"
    End Function

    ''' <summary>
    ''' Builds the settings URL for an internal caller. It starts from the database-name subdomain
    ''' over https; when the current request's host contains "localhost", it switches to plain http
    ''' on a fixed local host name, keeping the request's port unless that is 80 or 443. Port 8080,
    ''' for instance, puts ":8080" after the host before the v12 path.
    ''' </summary>
    Public Function GetSocialMediaSettingsPage_FullyQualifiedInternallyAuthorizedURL() As String
        Dim strData As String = "https://" & mstr_DatabaseName & ".hostedportal.example" & mstr_RootRelativePathToWCPagesv12Folder & "/socialmedia/socialmediasettings.aspx"

        If Not System.Web.HttpContext.Current Is Nothing Then
            If System.Web.HttpContext.Current.Request.Url.Host.ToLower.Trim.Contains("localhost") Then
                If ((System.Web.HttpContext.Current.Request.Url.Port <> 80) And (System.Web.HttpContext.Current.Request.Url.Port <> 443)) Then
                    strData = "http://localhost.hostedportal.example:" & System.Web.HttpContext.Current.Request.Url.Port.ToString & mstr_RootRelativePathToWCPagesv12Folder & "/socialmedia/socialmediasettings.aspx"
                Else
                    strData = "http://localhost.hostedportal.example" & mstr_RootRelativePathToWCPagesv12Folder & "/socialmedia/socialmediasettings.aspx"
                End If
            End If
        End If
        ' Adds WCIgnoreRedirect=true before WC_QueryStringHelper applies its instance-specific
        ' authorization to the URL.
        strData = GetWCURLThatIgnoresDomainRedirects(strData)
        strData = WC_QueryStringHelper.GetWCInstanceSpecificInternallyAuthorizedURL(strData)
        Return strData
    End Function

    ''' <summary>
    ''' Each Facebook posting image is a fixed file name in the shared image directory under the
    ''' pages folder.
    ''' </summary>
    Public Function GetFacebookCommunityEventPostingImage_RootRelative() As String
        Return GetImageDirectory_RootRelative() & "/calendar-image.jpg"
    End Function

    Public Function GetFacebookCommunityEventPostingImage_FullyQualified() As String
        Return mstr_WebRoot & GetFacebookCommunityEventPostingImage_RootRelative()
    End Function

    Public Function GetFacebookNewMemberPostingImage_RootRelative() As String
        Return GetImageDirectory_RootRelative() & "/facebook-new-members.jpg"
    End Function

    Public Function GetFacebookNewMemberPostingImage_FullyQualified() As String
        Return mstr_WebRoot & GetFacebookNewMemberPostingImage_RootRelative()
    End Function

    Public Function GetFacebookNewsPostingImage_RootRelative() As String
        Return GetImageDirectory_RootRelative() & "/facebook-news.jpg"
    End Function

    Public Function GetFacebookNewsPostingImage_FullyQualified() As String
        Return mstr_WebRoot & GetFacebookNewsPostingImage_RootRelative()
    End Function

    Public Function GetFacebookUpcomingEventPostingImage_RootRelative() As String
        Return GetImageDirectory_RootRelative() & "/upcoming-event-image.jpg"
    End Function

    Public Function GetFacebookUpcomingEventPostingImage_FullyQualified() As String
        Return mstr_WebRoot & GetFacebookUpcomingEventPostingImage_RootRelative()
    End Function

    ''' <summary>
    ''' Root for the Facebook image helpers; it follows RootRelativePathToWCPagesFolder at call
    ''' time.
    ''' </summary>
    Public Function GetImageDirectory_RootRelative() As String
        Return mstr_RootRelativePathToWCPagesFolder & "/images"
    End Function

    Public Function GetImageDirectory_FullyQualified() As String
        Return mstr_WebRoot & GetImageDirectory_RootRelative()
    End Function

    ''' <summary>
    ''' Media files sit in per-type subfolders of wcmedia under the pages folder; each root-relative
    ''' helper here has a local-path twin.
    ''' </summary>
    Public Function GetImageMediaDirectory_RootRelative() As String
        Return mstr_RootRelativePathToWCPagesFolder & "/wcmedia/images"
    End Function
    ''' <summary>
    ''' Joins the physical site root, which has no trailing backslash, to the forward-slash
    ''' root-relative path: "C:\site" and "/p/wcmedia/images" give "C:\site/p/wcmedia/images". When
    ''' the root falls back to the temp folder, the media path is placed under it.
    ''' </summary>
    Public Function GetImageMeidaDirectory_FullyQualifiedLocalPath() As String
        Return GetFullQualifiedLocalPath() & GetImageMediaDirectory_RootRelative()
    End Function

    Public Function GetDocumentMediaDirectory_RootRelative() As String
        Return mstr_RootRelativePathToWCPagesFolder & "/wcmedia/documents"
    End Function
    ''' <summary>
    ''' Same join as the image media local path, for the documents subfolder.
    ''' </summary>
    Public Function GetDocumentMeidaDirectory_FllyQualifiedLocalPath() As String
        Return GetFullQualifiedLocalPath() & GetDocumentMediaDirectory_RootRelative()
    End Function
    Public Function GetVideoMediaDirectory_RootRelative() As String
        Return mstr_RootRelativePathToWCPagesFolder & "/wcmedia/video"
    End Function
    ''' <summary>
    ''' Same join for the video subfolder.
    ''' </summary>
    Public Function GetVideoMeidaDirectory_FllyQualifiedLocalPath() As String
        Return GetFullQualifiedLocalPath() & GetVideoMediaDirectory_RootRelative()
    End Function
    Public Function GetAudioMediaDirectory_RootRelative() As String
        Return mstr_RootRelativePathToWCPagesFolder & "/wcmedia/audio"
    End Function
    ''' <summary>
    ''' Same join for the audio subfolder.
    ''' </summary>
    Public Function GetAudioMeidaDirectory_FllyQualifiedLocalPath() As String
        Return GetFullQualifiedLocalPath() & GetAudioMediaDirectory_RootRelative()
    End Function
#Region "JobManagement"
    ''' <summary>
    ''' Despite the _RootRelative suffix, the URL starts with the full non-secure v12 pages path.
    ''' eid (encrypted) and mp (as given) are appended only when EntityID is positive and MasterPage
    ''' is non-empty.
    ''' </summary>
    Public Function GetJobListingsPageURL_RootRelative(ByVal EntityID As Integer, ByVal MasterPage As String) As String
        Dim strURL As String = ""
        ''Get non-ssl first
        strURL = GetWCPagesV12FolderPath() & "/job/index.aspx"
        If EntityID > 0 Then
            strURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strURL, "eid", WC_EncryptionManager.EnCryptString(EntityID.ToString))
        End If
        If MasterPage <> "" Then
            strURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strURL, "mp", MasterPage)
        End If
        Return strURL
    End Function
    ''' <summary>
    ''' Secure counterpart of the job listings URL, with the same eid and mp rules.
    ''' </summary>
    Public Function GetJobSecureListingsPageURL_RootRelative(ByVal EntityID As Integer, ByVal MasterPage As String) As String
        Dim strURL As String = ""
        strURL = GetWCPagesV12FolderPath_Secure() & "/job/index.aspx"
        If EntityID > 0 Then
            strURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strURL, "eid", WC_EncryptionManager.EnCryptString(EntityID.ToString))
        End If
        If MasterPage <> "" Then
            strURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strURL, "mp", MasterPage)
        End If
        Return strURL
    End Function
    ''' <summary>
    ''' Adds the encrypted job listing id as jbjlid before eid and mp, each skipped when its id is
    ''' zero or below; all ids 0 and no master page give the bare Listing.aspx URL.
    ''' </summary>
    Public Function GetJobListingPageURL_RootRelative(ByVal JobListingID As Integer, ByVal EntityID As Integer, ByVal MasterPage As String) As String
        Dim strURL As String = ""
        ''Get non-ssl first
        strURL = GetWCPagesV12FolderPath() & "/job/Listing.aspx"
        If JobListingID > 0 Then
            strURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strURL, "jbjlid", WC_EncryptionManager.EnCryptString(JobListingID.ToString))
        End If
        If EntityID > 0 Then
            strURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strURL, "eid", WC_EncryptionManager.EnCryptString(EntityID.ToString))
        End If
        If MasterPage <> "" Then
            strURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strURL, "mp", MasterPage)
        End If
        Return strURL
    End Function
    ''' <summary>
    ''' Same as the non-secure listing URL but on the secure v12 pages path.
    ''' </summary>
    Public Function GetJobSecureListingPageURL_RootRelative(ByVal JobListingID As Integer, ByVal EntityID As Integer, ByVal MasterPage As String) As String
        Dim strURL As String = ""
        strURL = GetWCPagesV12FolderPath_Secure() & "/job/Listing.aspx"
        If JobListingID > 0 Then
            strURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strURL, "jbjlid", WC_EncryptionManager.EnCryptString(JobListingID.ToString))
        End If
        If EntityID > 0 Then
            strURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strURL, "eid", WC_EncryptionManager.EnCryptString(EntityID.ToString))
        End If
        If MasterPage <> "" Then
            strURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strURL, "mp", MasterPage)
        End If
        Return strURL
    End Function
    ''' <summary>
    ''' Edit page on the secure path, with the same jbjlid, eid, mp order and skip rules.
    ''' </summary>
    Public Function GetJobSecureEditListingPageURL_RootRelative(ByVal JobListingID As Integer, ByVal EntityID As Integer, ByVal MasterPage As String) As String
        Dim strURL As String = ""
        strURL = GetWCPagesV12FolderPath_Secure() & "/job/EditListing.aspx"
        If JobListingID > 0 Then
            strURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strURL, "jbjlid", WC_EncryptionManager.EnCryptString(JobListingID.ToString))
        End If
        If EntityID > 0 Then
            strURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strURL, "eid", WC_EncryptionManager.EnCryptString(EntityID.ToString))
        End If
        If MasterPage <> "" Then
            strURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strURL, "mp", MasterPage)
        End If
        Return strURL
    End Function
    ''' <summary>
    ''' Carries two ids, jbjaid for the application and jbjlid for its listing, each encrypted and
    ''' each optional, followed by eid and mp.
    ''' </summary>
    Public Function GetJobSecureApplicationPageURL_RootRelative(ByVal JobApplicationID As Integer, ByVal JobListingID As Integer, ByVal EntityID As Integer, ByVal MasterPage As String) As String
        Dim strURL As String = ""
        strURL = GetWCPagesV12FolderPath_Secure() & "/job/Application.aspx"
        If JobApplicationID > 0 Then
            strURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strURL, "jbjaid", WC_EncryptionManager.EnCryptString(JobApplicationID.ToString))
        End If
        If JobListingID > 0 Then
            strURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strURL, "jbjlid", WC_EncryptionManager.EnCryptString(JobListingID.ToString))
        End If
        If EntityID > 0 Then
            strURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strURL, "eid", WC_EncryptionManager.EnCryptString(EntityID.ToString))
        End If
        If MasterPage <> "" Then
            strURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strURL, "mp", MasterPage)
        End If
        Return strURL
    End Function
    ''' <summary>
    ''' Applicants list for one listing: jbjlid, then eid and mp.
    ''' </summary>
    Public Function GetJobSecureApplicantsPageURL_RootRelative(ByVal JobListingID As Integer, ByVal EntityID As Integer, ByVal MasterPage As String) As String
        Dim strURL As String = ""
        strURL = GetWCPagesV12FolderPath_Secure() & "/job/Applicants.aspx"
        If JobListingID > 0 Then
            strURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strURL, "jbjlid", WC_EncryptionManager.EnCryptString(JobListingID.ToString))
        End If
        If EntityID > 0 Then
            strURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strURL, "eid", WC_EncryptionManager.EnCryptString(EntityID.ToString))
        End If
        If MasterPage <> "" Then
            strURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strURL, "mp", MasterPage)
        End If
        Return strURL
    End Function
    ''' <summary>
    ''' Single applicant page keyed by the encrypted application id jbjaid, then eid and mp.
    ''' </summary>
    Public Function GetJobSecureApplicantPageURL_RootRelative(ByVal JobApplicationID As Integer, ByVal EntityID As Integer, ByVal MasterPage As String) As String
        Dim strURL As String = ""
        strURL = GetWCPagesV12FolderPath_Secure() & "/job/Applicant.aspx"
        If JobApplicationID > 0 Then
            strURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strURL, "jbjaid", WC_EncryptionManager.EnCryptString(JobApplicationID.ToString))
        End If
        If EntityID > 0 Then
            strURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strURL, "eid", WC_EncryptionManager.EnCryptString(EntityID.ToString))
        End If
        If MasterPage <> "" Then
            strURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strURL, "mp", MasterPage)
        End If
        Return strURL
    End Function
#End Region 'JobManagement
    ''' <summary>
    ''' Builds the v12 settings page URL on the non-secure full pages path.
    ''' </summary>
    Public Function GetSettingsPageURL_RootRelative(ByVal SettingGroup As WelviNo.WC_ConfigSetting.SettingGroupEnum) As String
        Dim strURL As String = ""
        strURL = GetWCPagesV12FolderPath() & "/settings/settings.aspx"
        Select Case SettingGroup
        End Select
        Return strURL
    End Function

    ''' <summary>
    ''' Temp files live in a tmp subfolder of the controls tree, not the pages tree.
    ''' </summary>
    Public Function GetTempFolder_RootRelative() As String
        Return mstr_RootRelativePathToWCControlsFolder & "/tmp"
    End Function
    Public Function GetTempFolder_FullyQualified() As String
        Return mstr_WebRoot & GetTempFolder_RootRelative()
    End Function
    ''' <summary>
    ''' Finds a physical temp folder by trying the current request's mapped tmp folder, then a fixed
    ''' subpath under the WebRootLocalPath appSetting, then the system temp folder. The first two
    ''' are kept only if the directory exists. Unlike GetFullQualifiedLocalPath, the application
    ''' setting is not consulted, and a found folder is returned exactly as MapPath or configuration
    ''' gives it.
    ''' </summary>
    Public Function GetTempFolder_FullyQualifiedLocalPath() As String
        Dim objTempFolder As String = ""
        Dim objFullyQualifiedLocalPath As String = ""
        Dim boolLocalPathFound As Boolean = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            objTempFolder = GetTempFolder_RootRelative()
            objFullyQualifiedLocalPath = System.Web.HttpContext.Current.Server.MapPath(objTempFolder)
            If System.IO.Directory.Exists(objFullyQualifiedLocalPath) Then
                boolLocalPathFound = True
            End If

        End If

        If ((System.Configuration.ConfigurationManager.AppSettings.Item("WebRootLocalPath") IsNot Nothing) And (Not boolLocalPathFound)) Then
            ' The configured root is joined with a fixed backslash-separated subpath ending in
            ' wccontrols\tmp, independent of the controls folder field.
            objFullyQualifiedLocalPath = System.Configuration.ConfigurationManager.AppSettings.Item("WebRootLocalPath") & "\callanix\external\wccontrols\tmp"
            If System.IO.Directory.Exists(objFullyQualifiedLocalPath) Then
                boolLocalPathFound = True
            End If

        End If
        ''Let's default to the system temp folder location.
        If Not boolLocalPathFound Then
            ' System temp fallback, trimmed of its trailing backslash as in
            ' GetFullQualifiedLocalPath.
            objFullyQualifiedLocalPath = System.IO.Path.GetTempPath()
            If objFullyQualifiedLocalPath.EndsWith("\") Then
                Dim intLength As Integer = Len(System.IO.Path.GetTempPath())
                If intLength > 1 Then
                    objFullyQualifiedLocalPath = Left(objFullyQualifiedLocalPath, intLength - 1)
                Else
                    objFullyQualifiedLocalPath = System.IO.Path.GetTempPath()
                End If
            End If

        End If
        Return objFullyQualifiedLocalPath
    End Function

    ''' <summary>
    ''' Maps a path that puts the database name (InitialCatalog) in front of the tmp folder, then
    ''' collapses the duplicated segments that mapping can produce. With catalog abc, a part reading
    ''' \abc\&lt;fixed segment&gt;\abc\ becomes \abc\&lt;fixed segment&gt;\, and otherwise \abc\abc\
    ''' becomes \abc\. When a replacement happens the whole path is lowercased, since Replace runs
    ''' on the ToLower copy. Without an HttpContext the result is empty, and no existence check is
    ''' made.
    ''' </summary>
    Public Function GetTempFolder_FullyQualifiedLocalPath_Secure() As String
        Dim objFullyQualifiedLocalPath As String = ""

        If System.Web.HttpContext.Current IsNot Nothing Then
            objFullyQualifiedLocalPath = System.Web.HttpContext.Current.Server.MapPath("/" & WC_ApplicationManager.ApplicationInstance.InitialCatalog & GetTempFolder_RootRelative)
            If objFullyQualifiedLocalPath.ToLower.Contains("\" & WC_ApplicationManager.ApplicationInstance.InitialCatalog.ToLower & "\callanix\" & WC_ApplicationManager.ApplicationInstance.InitialCatalog.ToLower & "\") Then
                objFullyQualifiedLocalPath = objFullyQualifiedLocalPath.ToLower.Replace("\" & WC_ApplicationManager.ApplicationInstance.InitialCatalog.ToLower & "\callanix\" & WC_ApplicationManager.ApplicationInstance.InitialCatalog.ToLower & "\", "\" & WC_ApplicationManager.ApplicationInstance.InitialCatalog.ToLower & "\callanix\")
            ElseIf objFullyQualifiedLocalPath.ToLower.Contains("\" & WC_ApplicationManager.ApplicationInstance.InitialCatalog.ToLower & "\" & WC_ApplicationManager.ApplicationInstance.InitialCatalog.ToLower & "\") Then
                objFullyQualifiedLocalPath = objFullyQualifiedLocalPath.ToLower.Replace("\" & WC_ApplicationManager.ApplicationInstance.InitialCatalog.ToLower & "\" & WC_ApplicationManager.ApplicationInstance.InitialCatalog.ToLower & "\", "\" & WC_ApplicationManager.ApplicationInstance.InitialCatalog.ToLower & "\")
            End If
        End If

        Return objFullyQualifiedLocalPath
    End Function

    ''' <summary>
    ''' Root-relative gateway page in the v12 pages folder.
    ''' </summary>
    Public Function GetAPIGatewayURL_RootRelative() As String
        Dim objPageURL As String = mstr_RootRelativePathToWCPagesv12Folder & "/gateway/gateway.aspx"
        Return objPageURL

    End Function
    ''' <summary>
    ''' Always uses the secure root, so the gateway URL is secure although its name has no _Secure
    ''' suffix.
    ''' </summary>
    Public Function GetAPIGatewayURL_FullQualified() As String
        Dim objPageURL As String = mstr_WebRoot_Secure & GetAPIGatewayURL_RootRelative()
        Return objPageURL

    End Function

    ''' <summary>
    ''' The login and home page helpers return the same webclient.aspx path.
    ''' </summary>
    Public Function GetWebClientLoginURL_RootRelative() As String
        Return mstr_RootRelativePathToWCPagesv12Folder & "/webclient/webclient.aspx"
    End Function
    Public Function GetWebClientLoginURL_FullQualified() As String
        Dim objPageURL As String = mstr_WebRoot & GetWebClientLoginURL_RootRelative()
        Return objPageURL
    End Function
    Public Function GetWebClientHomePage_RootRelative() As String
        Return mstr_RootRelativePathToWCPagesv12Folder & "/webclient/webclient.aspx"
    End Function
    Public Function GetWebClientHomePage_FullQualified() As String
        Dim objPageURL As String = mstr_WebRoot & GetWebClientHomePage_RootRelative()
        Return objPageURL
    End Function
    ''' <summary>
    ''' The profile id is encrypted and written straight after "?profileid=", so the returned string
    ''' already carries a query string.
    ''' </summary>
    Public Function GetWebClientProfileDetailURL_RootRelative(ProfileID As Integer) As String
        Return mstr_RootRelativePathToWCPagesv12Folder & "/webclient/profile/detail.aspx?profileid=" & WC_EncryptionManager.EnCryptString(ProfileID.ToString)
    End Function
    Public Function GetWebClientProfileDetailURL_FullQualified(ProfileID As Integer) As String
        Dim objPageURL As String = mstr_WebRoot & GetWebClientProfileDetailURL_RootRelative(ProfileID)
        Return objPageURL
    End Function
    ''' <summary>
    ''' Contact edit page opened for a profile, with the encrypted id as profileid.
    ''' </summary>
    Public Function GetWebClientContactCreateNewURL_RootRelative(ProfileID As Integer) As String
        Return mstr_RootRelativePathToWCPagesv12Folder & "/webclient/contact/edit.aspx?profileid=" & WC_EncryptionManager.EnCryptString(ProfileID.ToString)
    End Function
    Public Function GetWebClientContactCreateNewURL_FullQualified(ProfileID As Integer) As String
        Dim objPageURL As String = mstr_WebRoot & GetWebClientContactCreateNewURL_RootRelative(ProfileID)
        Return objPageURL
    End Function

    ''' <summary>
    ''' Event detail uses an encrypted eventid, whereas the edit, dashboard and management pages
    ''' below append the id unencrypted.
    ''' </summary>
    Public Function GetWebClientEventDetailURL_RootRelative(ByVal EventID As Integer) As String
        Return mstr_RootRelativePathToWCPagesv12Folder & "/webclient/event/detail.aspx?eventid=" & WC_EncryptionManager.EnCryptString(EventID.ToString)
    End Function
    Public Function GetWebClientEventDetailURL_FullQualified(ByVal EventID As Integer) As String
        Dim objPageURL As String = mstr_WebRoot & GetWebClientEventDetailURL_RootRelative(EventID)
        Return objPageURL
    End Function
    ''' <summary>
    ''' Edit page: eventid is appended as plain digits.
    ''' </summary>
    Public Function GetWebClientEventEditEventPage_RootRelative(ByVal EventID As Integer) As String
        Return mstr_RootRelativePathToWCPagesv12Folder & "/webclient/event/edit.aspx?eventid=" & EventID.ToString
    End Function
    Public Function GetWebClientEventEditEventPage_FullQualified(ByVal EventID As Integer) As String
        Return MakeRootRelativeURLFullyQualified(GetWebClientEventEditEventPage_RootRelative(EventID))
    End Function
    Public Function GetWebClientEventEditEventPage_FullQualified_Secure(ByVal EventID As Integer) As String
        Return MakeRootRelativeURLFullyQualifiedAndSecure(GetWebClientEventEditEventPage_RootRelative(EventID))
    End Function

    Public Function GetWebClientEventHomePage_RootRelative() As String
        Return mstr_RootRelativePathToWCPagesv12Folder & "/webclient/event/list.aspx"
    End Function
    Public Function GetWebClientEventHomePage_FullQualified() As String
        Return MakeRootRelativeURLFullyQualified(GetWebClientEventHomePage_RootRelative())
    End Function

    Public Function GetWebClientEventHomePage_FullQualified_Secure() As String
        Return MakeRootRelativeURLFullyQualifiedAndSecure(GetWebClientEventHomePage_RootRelative())
    End Function

    ''' <summary>
    ''' Takes an Object and calls ToString on it, so a Nothing argument throws
    ''' NullReferenceException; 12 and "12" both give eventid=12.
    ''' </summary>
    Public Function GetWebClientEventDetailPage_RootRelative(ByVal eventid As Object) As String
        Return mstr_RootRelativePathToWCPagesv12Folder & "/webclient/event/dashboard.aspx?eventid=" & eventid.ToString
    End Function

    Public Function GetWebClientEventDetailPage_FullQualified(ByVal eventid As Object) As String
        Return MakeRootRelativeURLFullyQualified(GetWebClientEventDetailPage_RootRelative(eventid))
    End Function

    Public Function GetWebClientEventDetailPage_FullQualified_Secure(ByVal eventid As Object) As String
        Return MakeRootRelativeURLFullyQualifiedAndSecure(GetWebClientEventDetailPage_RootRelative(eventid))
    End Function

    ''' <summary>
    ''' Same Object handling as the dashboard page.
    ''' </summary>
    Public Function GetWebClientEventManagementPage_RootRelative(ByVal eventid As Object) As String
        Return mstr_RootRelativePathToWCPagesv12Folder & "/webclient/event/management.aspx?eventid=" & eventid.ToString
    End Function

    Public Function GetWebClientEventManagementPage_FullQualified(ByVal eventid As Object) As String
        Return MakeRootRelativeURLFullyQualified(GetWebClientEventManagementPage_RootRelative(eventid))
    End Function

    Public Function GetWebClientEventManagementPage_FullQualified_Secure(ByVal eventid As Object) As String
        Return MakeRootRelativeURLFullyQualifiedAndSecure(GetWebClientEventManagementPage_RootRelative(eventid))
    End Function

    ''' <summary>
    ''' Admin restore page under the v12 web client tree, offered with both roots.
    ''' </summary>
    Public Function GetWebClientRestoreProfilePage_RootRelative() As String
        Return mstr_RootRelativePathToWCPagesv12Folder & "/webclient/admin/restore/restoreprofile.aspx"
    End Function
    Public Function GetWebClientRestoreProfilePage_FullQualified() As String
        Return MakeRootRelativeURLFullyQualified(GetWebClientRestoreProfilePage_RootRelative())
    End Function
    Public Function GetWebClientRestoreProfilePage_FullQualified_Secure() As String
        Return MakeRootRelativeURLFullyQualifiedAndSecure(GetWebClientRestoreProfilePage_RootRelative())
    End Function
    Public Function GetWebClientMergeProfilesPage_RootRelative() As String
        Return mstr_RootRelativePathToWCPagesv12Folder & "/webclient/admin/merge/profilemerge.aspx"
    End Function
    Public Function GetWebClientMergeProfilesPage_FullQualified() As String
        Return MakeRootRelativeURLFullyQualified(GetWebClientMergeProfilesPage_RootRelative())
    End Function
    Public Function GetWebClientMergeProfilesPage_FullQualified_Secure() As String
        Return MakeRootRelativeURLFullyQualifiedAndSecure(GetWebClientMergeProfilesPage_RootRelative())
    End Function
    ''' <summary>
    ''' Invoice import page; only a secure full-URL helper is built for it.
    ''' </summary>
    Public Function GetWebClientImportInvoicesPage_RootRelative() As String
        Return mstr_RootRelativePathToWCPagesv12Folder & "/webclient/revenue/invoice/import/index.aspx"
    End Function
    Public Function GetWebClientImportInvoicesPage_FullQualified_Secure() As String
        Return MakeRootRelativeURLFullyQualifiedAndSecure(GetWebClientImportInvoicesPage_RootRelative())
    End Function
    ''' <summary>
    ''' Encrypts the profile id with a WC_Encryption instance's Encrypt method rather than with
    ''' WC_EncryptionManager.EnCryptString, which the other builders use.
    ''' </summary>
    Public Function GetReferralReportURL_RootRelative(ProfileID As Integer) As String
        Dim objEncryption As New WC_Encryption
        Return mstr_RootRelativePathToWCPagesv12Folder & "/referral/referralreport.aspx?profileid=" & objEncryption.Encrypt(ProfileID.ToString)
    End Function
    Public Function GetReferralReportURL_FullyQualified(ProfileID As Integer) As String
        Return mstr_WebRoot & GetReferralReportURL_RootRelative(ProfileID)
    End Function
#End Region 'Public Methods
    ''' <summary>
    ''' Appends wciv holding the lowercased database name of a WC_Data created with an empty
    ''' connection string, encrypted with WC_Encryption. IsWCInstanceSpecificInternallyAuthorizedURL
    ''' reverses this by decrypting and comparing the name, so both sides depend on the same
    ''' encryption and database.
    ''' </summary>
    Public Shared Function GetWCInstanceSpecificInternallyAuthorizedURL(ByVal URL As String) As String
        Dim objURL As String = ""
        objURL = URL
        Dim objEncryption As New WC_Encryption
        Dim objData As New WC_Data("")
        Dim strDatabaseName As String = objEncryption.Encrypt(objData.DatabaseName.ToLower)
        objURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(URL, "wciv", strDatabaseName)
        Return objURL
    End Function
    ''' <summary>
    ''' Returns True for any absolute URL whose host contains "localhost", without reading the tag.
    ''' Otherwise, including relative URLs that Uri.TryCreate rejects as absolute, the wciv value is
    ''' decrypted and compared, trimmed and case-insensitively, with the current database name; a
    ''' missing or blank tag gives False.
    ''' </summary>
    Public Shared Function IsWCInstanceSpecificInternallyAuthorizedURL(ByVal URL As String) As Boolean
        Dim blnData As Boolean = False
        Dim objUri As Uri = Nothing
        If Uri.TryCreate(URL, UriKind.Absolute, objUri) AndAlso objUri.Host.ToLower.Contains("localhost") Then
            blnData = True
        Else
            If WC_QueryStringHelper.QueyrstringParameterExists("wciv", URL) Then
                Dim objValue As Object = WC_QueryStringHelper.GetQueryStringParameterValueIfExists("wciv", WC_QueryStringHelper.ExpectedType.StringType, URL)
                If objValue.trim <> "" Then
                    Dim objEncryption As New WC_Encryption
                    Dim strDatabaseName As String = objEncryption.Decrypt(objValue)
                    Dim objData As New WC_Data("")
                    If strDatabaseName.ToLower.Trim = objData.DatabaseName.ToLower.Trim Then
                        blnData = True
                    End If
                End If
            End If
        End If

        Return blnData
    End Function
    ''' <summary>
    ''' Ends the request with a plain "Not Authorized." body and status 401 when the check fails;
    ''' nothing is redirected despite the local flag's name. With AllowAllLocahostUrls False every
    ''' request is checked; with True only requests whose host contains "localhost" are checked and
    ''' all others pass. Outside a request it does nothing.
    ''' </summary>
    Public Shared Sub ValidateWCInstanceSpecificInternallyAuthorizedURL(AllowAllLocahostUrls As Boolean)
        If System.Web.HttpContext.Current IsNot Nothing Then
            Dim blnRedirect As Boolean = False
            If AllowAllLocahostUrls Then
                ''All unauthorized localhost pages will redirect, but this will allow all authorized localhost pages to access the system. So the URL has to have the property set as well.
                If System.Web.HttpContext.Current.Request.Url.Host.ToLower.Contains("localhost") Then
                    ' The check goes through WC_QueryStringHelper's own
                    ' IsWCInstanceSpecificInternallyAuthorizedURL, not the shared method of this
                    ' class, and CBool converts its result.
                    If Not CBool(WC_QueryStringHelper.IsWCInstanceSpecificInternallyAuthorizedURL(System.Web.HttpContext.Current.Request.Url.ToString)) Then
                        blnRedirect = True
                    End If
                End If
            Else
                If Not CBool(WC_QueryStringHelper.IsWCInstanceSpecificInternallyAuthorizedURL(System.Web.HttpContext.Current.Request.Url.ToString)) Then
                    blnRedirect = True
                End If
            End If
            If blnRedirect Then
                System.Web.HttpContext.Current.Response.Write("Not Authorized.")
                System.Web.HttpContext.Current.Response.StatusCode = 401
                ' Response.End stops page processing, so code after the call to this Sub does not
                ' run for a rejected request.
                System.Web.HttpContext.Current.Response.End()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends WCIgnoreRedirect=true to the given URL and returns it; the social media settings
    ''' builder calls it before adding the instance tag.
    ''' </summary>
    Public Shared Function GetWCURLThatIgnoresDomainRedirects(ByVal URL As String) As String
        Dim objURL As String = URL

        Dim objEncryption As New WC_Encryption
        Dim objData As New WC_Data("")
        Dim strDatabaseName As String = objEncryption.Encrypt(objData.DatabaseName.ToLower)
        objURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(URL, "WCIgnoreRedirect", "true")

        Return objURL
    End Function
    Public Shared Function FormatURLForSave(ByVal URL As String) As String
        ''we should add "http://" to the front of the URL if not already present otherwise we are getting a relative path on some references and all pages can't open the selected website.
        If URL.Contains("http://") = False And URL.Contains("https://") = False And URL.Contains("ftp://") = False Then
            URL = URL.Insert(0, "http://")
        End If
        Return URL
    End Function
    Public Shared Function FormatURLForDisplay(ByVal URL As String) As String
        ''Need to remove the "http://"
        URL = URL.Replace("http://", "")
        Return URL
    End Function
    ''' <summary>
    ''' Doubles every backslash so a path can sit inside a JavaScript string literal: \\srv\share
    ''' becomes \\\\srv\\share.
    ''' </summary>
    Public Shared Function GetJavascriptSafeUNC(ByVal UNC As String) As String
        Return UNC.Replace("\", "\\")
    End Function

End Class 'WC_SystemURLManager
