' Shared command layer that the WPF shell calls to run user actions. It declares the routed
' commands used for keyboard shortcuts and checks the current user's access level before most
' screen commands. It then opens Windows Forms or WPF screens in the workspace, or launches URLs
' in the default browser or an in-app browser tab, usually with a logon token appended.
' Recurring-billing (ARB) requests go either to WC_ARBSubscriptionManager or to a web API client,
' depending on the gateway type. The back-office SPA command caches encoded credentials in
' WC_WPFCommonDataManager after the first successful identity-server call, so later calls skip
' that round trip.
Imports System.Windows.Forms
Imports System.Windows.Input
Imports System.Windows.Media

Imports Microsoft.VisualBasic
Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports BelreNo
Partial Public Class WC_WPFCommands

    ''' <summary>
    ''' Each shortcut is one shared RoutedCommand object that key bindings and command bindings
    ''' elsewhere match by reference, so replacing a field after startup would detach the bindings
    ''' created before it.
    ''' </summary>
    Public Shared ShortCut_CustomReports As New RoutedCommand()
    Public Shared ShortCut_BelbeNixMessenger As New RoutedCommand()
    Public Shared ShortCut_ToolStripMenuItem6 As New RoutedCommand()
    Public Shared ShortCut_AssociationInfo As New RoutedCommand()
    Public Shared ShortCut_GetQuickReportName As New RoutedCommand()
    Public Shared ShortCut_OpenQuickReport As New RoutedCommand()
    Public Shared ShortCut_ViewMyDashboard As New RoutedCommand()
    Public Shared ShortCut_SyvaTixHelp As New RoutedCommand()
    Public Shared ShortCut_TaosEasterEgg As New RoutedCommand()
    Public Shared ShortCut_SelectProfiles As New RoutedCommand()
    Public Shared ShortCut_CreateaNewProfile As New RoutedCommand()
    Public Shared ShortCut_SelectContacts As New RoutedCommand()
    Public Shared ShortCut_CreateNewContact As New RoutedCommand()
    Public Shared ShortCut_SelectTasks As New RoutedCommand()
    Public Shared ShortCut_CreateANewTask As New RoutedCommand()
    Public Shared ShortCut_SelectEvents As New RoutedCommand()
    Public Shared ShortCut_CreateNewEvents As New RoutedCommand()
    Public Shared ShortCut_SelectInvoices As New RoutedCommand()
    Public Shared ShortCut_CreateANewInvoice As New RoutedCommand()

    ''' <summary>
    ''' Looks up the access level for the element under the current user's role. FullAccess gives
    ''' True. ReadOnlyAccess gives True only when AllowReadOnlyAccess is set. NoAccess, or read-only
    ''' without that flag, shows a warning naming the element and gives False. Any other level
    ''' matches no Case and gives False without a message. The function has no As clause, so it
    ''' returns Object holding a Boolean, which is why callers compare with = True. Callers need not
    ''' warn the user themselves.
    ''' </summary>
    Public Shared Function CanExecuteCommand(SecurityElement As BelreNo.WC_SecurityElement.WC_SecurityElementName, Optional AllowReadOnlyAccess As Boolean = False)
        Dim blnResult As Boolean = False
        Select Case WC_ApplicationManager.ApplicationInstance.SecurityManager.GetUserAccessType(SecurityElement, WC_ApplicationManager.ApplicationInstance.WC_UserRoleID)
            Case BelreNo.WC_UserSecurityElement.WC_SecurityElementAccessLevel.FullAccess
                blnResult = True
            Case BelreNo.WC_UserSecurityElement.WC_SecurityElementAccessLevel.NoAccess
                SelvaTix.WC_WPFDisplayMessage.DisplayWarningMessage("Your current security rights do not allow you to access this functionality (" &
                               SecurityElement.ToString & ").")
            Case BelreNo.WC_UserSecurityElement.WC_SecurityElementAccessLevel.ReadOnlyAccess

                If AllowReadOnlyAccess Then
                    blnResult = True

                Else
                    SelvaTix.WC_WPFDisplayMessage.DisplayWarningMessage("Your current security rights do not allow you to access this functionality (" &
                                   SecurityElement.ToString & ").")

                End If
        End Select
        Return blnResult
    End Function
    ''' <summary>
    ''' Copies font family, font size and background colour from a Windows Forms Form onto a WPF
    ''' control, and changes nothing for any other sender type.
    ''' </summary>
    Private Shared Sub ApplyParentStyling(sender As Object, targetDialog As BeltaNo.WC_UserControl)

        If TypeOf sender Is System.Windows.Forms.Form Then
            Dim baseForm As System.Windows.Forms.Form = sender
            targetDialog.FontFamily = New FontFamily(baseForm.Font.FontFamily.Name)
            ' Converts points to WPF device-independent units (96 per inch against 72 points per
            ' inch, about 1.33), so a 9 pt form font becomes 11.97.
            targetDialog.FontSize = baseForm.Font.SizeInPoints * 1.33
            targetDialog.Background = New SolidColorBrush(System.Windows.Media.Color.FromArgb(baseForm.BackColor.A, baseForm.BackColor.R, baseForm.BackColor.G, baseForm.BackColor.B))

        End If
    End Sub
    ''' <summary>
    ''' Reads the gateway type and billing ID tied to the ARB record, then picks the cancel route.
    ''' When the gateway type is 6, it cancels through the web API by billing ID and copies the API
    ''' result into a new WC_ArbCommandResult. Any other type cancels through
    ''' WC_ARBSubscriptionManager by ARB ID and returns that manager's result object directly.
    ''' </summary>
    Public Shared Function CancelARBSubscription(intARBID As Integer) As WelviNo.WC_ArbCommandResult
        Dim objResult = New WelviNo.WC_ArbCommandResult()
        Dim objARBManager As New WC_ARBSubscriptionManager

        Dim objData As New WC_Data("")
        ' Joins arb to PaymentTypes to CCGateways to reach the gateway type. The integer ID is
        ' appended as text, and top 1 keeps a single row if several match.
        Dim gatewayTypeId = objData.ExecuteScalarCommand("select top 1 GatewayTypeId From arb inner Join PaymentTypes On Arb.PaymentTypeID = PaymentTypes.PaymentTypeID Inner Join CCGateways On PaymentTypes.CCGatewayID = CCGAteways.CCGAtewayID Where ArbID = " & intARBID.ToString, WC_Data.ExpectedType.NumberType)
        Dim billingId = objData.ExecuteScalarCommand("select top 1 BillingId From Billing WITH (NOLOCK) Where ArbID = " & intARBID.ToString, WC_Data.ExpectedType.NumberType)
        If gatewayTypeId = 6 Then

            Dim apiClient As New SyvaLio.WebAPIClient
            Dim apiResult = apiClient.Arb.CancelArb(billingId)
            objResult.Success = apiResult.Success
            objResult.GatewayTypeId = apiResult.GatewayTypeId
            objResult.SubscriptionKey = apiResult.SubscriptionKey
            objResult.Message = ""
            ' Message is left as an empty string rather than Nothing when the API gives none, so
            ' callers can use it without a null check.
            If Not apiResult.Message Is Nothing Then
                objResult.Message = apiResult.Message
            End If


        Else
            objResult = objARBManager.CancelARBSubscription(intARBID)
        End If
        Return objResult
    End Function
    ''' <summary>
    ''' Passes a billing object straight to the manager and returns its result string unchanged.
    ''' </summary>
    Public Shared Function CreateARBSubscription(objBilling As WelviNo.WC_Billing, strFirstName As String, strLastName As String, strAddress As String, strCity As String, strState As String, strZip As String, strCountry As String, strPhone As String,
                                                intPaymentTypeID As Integer, strCompany As String, strDescription As String, intBillingCycleOccurrences As Integer, Optional aryCC As Object() = Nothing, Optional aryACH As Object() = Nothing) As String
        Dim retVal As String = String.Empty
        Dim objARBManager As New WC_ARBSubscriptionManager

        retVal = objARBManager.CreateARBSubscription(objBilling, strFirstName, strLastName, strAddress, strCity, strState, strZip, strCountry, strPhone,
                                                         intPaymentTypeID, strCompany, strDescription, intBillingCycleOccurrences, aryCC, aryACH)
        Return retVal
    End Function
    ''' <summary>
    ''' Billing-ID overload. Unlike the object overload, it also passes DateTime.MinValue as a final
    ''' argument to the manager.
    ''' </summary>
    Public Shared Function CreateARBSubscription(intBillingID As Integer, strFirstName As String, strLastName As String, strAddress As String, strCity As String, strState As String, strZip As String, strCountry As String, strPhone As String,
                            intPaymentTypeID As Integer, strCompany As String, strDescription As String, intBillingCycleOccurrences As Integer, Optional aryCC As Object() = Nothing, Optional aryACH As Object() = Nothing) As String
        Dim retVal As String = String.Empty
        Dim objARBManager As New WC_ARBSubscriptionManager

        retVal = objARBManager.CreateARBSubscription(intBillingID, strFirstName, strLastName, strAddress, strCity, strState, strZip, strCountry, strPhone,
                                                         intPaymentTypeID, strCompany, strDescription, intBillingCycleOccurrences, aryCC, aryACH, DateTime.MinValue)
        Return retVal
    End Function
#Region "ARB"
    ''' <summary>
    ''' Shows the ARB request control as a modal dialog with only an OK button. CBool turns the
    ''' dialog result into the Boolean returned, so a Nothing result becomes False.
    ''' </summary>
    Public Shared Function ARB_ARBRequest() As Boolean
        Dim ucARBRequest = New ucARBRequest With {
            .ButtonType = Global.SelvaTix.ucARBRequest.ucDialog_ScrollableMessageButtonType.OK
        }
        Return CBool(WC_WPFApplicationHelper.ShowDialog(ucARBRequest, 350, 550, "ARB Activation Notification", 0, 0, System.Windows.ResizeMode.CanResizeWithGrip, Nothing, System.Windows.SizeToContent.Manual))
    End Function
#End Region
#Region "Billing"
    ''' <summary>
    ''' The progress bar is started before the access check and stopped after it, whether or not the
    ''' form opened. The billing form opens maximized as an MDI child of the form registered as
    ''' frmMain, loading the single billing row selected by the SQL.
    ''' </summary>
    Public Shared Sub Billing_ViewBilling(BillindID As Integer)
        ' Start Loading Status Bar

        WC_WPFApplicationHelper.ShowStatusProgressBar()

        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.ProfileBilling_Tab) = True Then
            Dim NewBillingForm As New Belbenix.frmBillingMain
            Dim sSQL As String
            sSQL = "Select * From Billing Where BillingID = " & BillindID.ToString
            Dim objForm = New Belbenix.frmBillingMain() With {
                .MdiParent = Belbenix.WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain"),
                .SQLText = sSQL,
                .WindowState = FormWindowState.Maximized
            }
            CType(objForm, Belbenix.WC_WindowsForm).ShowInSelvaTix()
        End If
        ' End Status Bar
        WC_WPFApplicationHelper.StopStatusProgressBar()
    End Sub
    ''' <summary>
    ''' Same as Billing_ViewBilling but for several rows: the IDs are comma-joined into an IN list,
    ''' so {3, 7} gives "IN (3,7)", and an empty list gives the text "IN ()".
    ''' </summary>
    Public Shared Sub Billing_ViewBillings(ByRef BillingIDs As List(Of Integer))
        ' Start Loading Status Bar

        WC_WPFApplicationHelper.ShowStatusProgressBar()

        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.ProfileBilling_Tab) = True Then
            Dim NewBillingForm As New Belbenix.frmBillingMain
            Dim sSQL As String
            sSQL = "Select * From Billing Where BillingID IN (" & String.Join(",", BillingIDs) & ")"
            Dim objForm = New Belbenix.frmBillingMain() With {
                .MdiParent = Belbenix.WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain"),
                .SQLText = sSQL,
                .WindowState = FormWindowState.Maximized
            }
            CType(objForm, Belbenix.WC_WindowsForm).ShowInSelvaTix()
        End If
        ' End Status Bar
        WC_WPFApplicationHelper.StopStatusProgressBar()
    End Sub
#End Region
#Region "Email"
    Public Shared Sub Email_SendLocalEmail(Email As String)
        ' The mailto: prefix makes the shell hand the address to the user's default mail client.
        Process.Start("mailto:" & Email)
    End Sub
#End Region
#Region "Web Browsing"
    ''' <summary>
    ''' Builds the SPA target URL, makes sure encoded credentials are cached, and then opens the
    ''' identity server's authorize page in the default browser. The redirect URI in that request
    ''' points back at the SPA page. Nothing opens beyond an information message when the target URL
    ''' fails validation.
    ''' </summary>
    Public Shared Sub WebBrowsing_ViewWebPageInBackOfficeSpaApp(rootRelativeAppUrl As String)


        ' Normalises the path to start with a slash, so "reports/list" becomes "/reports/list";
        ' both URL joins below rely on that slash.
        If Not rootRelativeAppUrl.StartsWith("/") Then
            rootRelativeAppUrl = "/" + rootRelativeAppUrl
        End If
        Dim hasPortalSpaUrlConfigured As Boolean = False
        Dim portalSpaUrl As String = ""
        ' The shared-folder path is used only to derive the host name for the default base URL.
        Dim atlasUrl = WC_ApplicationManager.ApplicationInstance.Server1_SharedFolderHTTPPath
        If WC_ApplicationManager.ApplicationInstance.Server1_AtlasBackOfficeSpaUrl <> "" Then
            hasPortalSpaUrlConfigured = True
            portalSpaUrl = WC_ApplicationManager.ApplicationInstance.Server1_AtlasBackOfficeSpaUrl
        End If

        Dim tenantSchema = WC_ApplicationManager.ApplicationInstance.InitialCatalog
        Dim envConfig = New WC_EnvironmentManager().GetEnvironmentConfig()

        If Not atlasUrl.StartsWith("http://") Then
            atlasUrl = "http://" + atlasUrl
        End If

        Dim uriResult As Uri = New System.Uri(atlasUrl)

        Dim baseUrl = uriResult.Host
        If baseUrl.StartsWith("www", System.StringComparison.CurrentCultureIgnoreCase) Then
            baseUrl = baseUrl.Replace("www.", "")
        End If
        baseUrl = $"https://app.{baseUrl}"
        ' While a debugger is attached, a fixed local base URL replaces the derived one.
        If System.Diagnostics.Debugger.IsAttached Then
            baseUrl = "https://localhost.backoffice.example"
        End If
        Dim targetUrl As String = (baseUrl + rootRelativeAppUrl).Trim()
        ' A configured Server1 SPA URL overrides the derived base URL entirely.
        If hasPortalSpaUrlConfigured Then
            If rootRelativeAppUrl.StartsWith("/") Then
                targetUrl = portalSpaUrl + rootRelativeAppUrl
            Else
                targetUrl = portalSpaUrl + "/" + rootRelativeAppUrl
            End If
        End If
        targetUrl = targetUrl.Trim()
        If WC_WebUtilities.IsValidURL(targetUrl) Then

            ' Credentials are fetched only when the cached username or password is blank. The call
            ' posts {"Values": [username, password, user number]} and reads the returned list by
            ' position, so index 0, 1 and 2 must stay in that same order.
            If WC_WPFCommonDataManager.SpaEncryptUsername.Trim() = "" Or WC_WPFCommonDataManager.SpaEncryptPassword.Trim = "" Then
                Dim clientApp = New Net.Http.HttpClient()
                clientApp.BaseAddress = New Uri(envConfig.BelbenixAuthUrl)

                Dim values As New List(Of String)
                values.Add(WC_ApplicationManager.ApplicationInstance.WC_Username)
                values.Add(WC_ApplicationManager.ApplicationInstance.WC_Password)
                values.Add(WC_ApplicationManager.ApplicationInstance.WC_UserNum.ToString())
                Dim postData = New Dictionary(Of String, List(Of String))
                postData.Add("Values", values)
                ' .Result blocks the calling thread until the identity server answers.
                Dim response = clientApp.PostAsJsonAsync(Of Dictionary(Of String, List(Of String)))("api/Authenticate/Encode", postData).Result
                If response.IsSuccessStatusCode Then
                    Dim encodedResults = WC_JSONUtilities.GetObject(Of List(Of String))(response.Content.ReadAsStringAsync().Result)
                    WC_WPFCommonDataManager.SpaEncryptUsername = encodedResults(0)
                    WC_WPFCommonDataManager.SpaEncryptPassword = encodedResults(1)
                    WC_WPFCommonDataManager.SpaEncryptUserNum = encodedResults(2)
                Else
                    ' After this message the method still goes on, building the authorize URL from
                    ' whatever values are already cached.
                    WC_WPFDisplayMessage.DisplayInformationMessage($"There was an error communicating with the identity server.  ", Nothing)
                End If
            End If
            ' Each encoded value is URL-encoded because it is embedded inside the acr_values query
            ' parameter.
            Dim connectEncryptUsername As String = WC_URLUtilities.URLEncode(WC_WPFCommonDataManager.SpaEncryptUsername)
            Dim connectEncryptPassword As String = WC_URLUtilities.URLEncode(WC_WPFCommonDataManager.SpaEncryptPassword)

            Dim connectEncryptUserNum As String = WC_URLUtilities.URLEncode(WC_WPFCommonDataManager.SpaEncryptUserNum)
            ' Picks the redirect target: Server1 SPA URL plus path, else Server2 SPA URL plus
            ' path, else the computed target URL. Server2 is consulted only here, not when
            ' building the target URL.
            Dim customRedirect As String = ""
            If WC_ApplicationManager.ApplicationInstance.Server1_AtlasBackOfficeSpaUrl <> "" Then
                customRedirect = WC_URLUtilities.URLEncode(WC_ApplicationManager.ApplicationInstance.Server1_AtlasBackOfficeSpaUrl + rootRelativeAppUrl)
            ElseIf Not WC_ApplicationManager.ApplicationInstance.Server2_AtlasBackOfficeSpaUrl = "" Then
                customRedirect = WC_URLUtilities.URLEncode(WC_ApplicationManager.ApplicationInstance.Server2_AtlasBackOfficeSpaUrl + rootRelativeAppUrl)
            Else
                customRedirect = WC_URLUtilities.URLEncode(targetUrl)
            End If
            Dim tenant As String = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ' Requests the code, id_token and token response types with fixed scopes. The tenant
            ' is the initial catalog, and the three encoded values go in acr_values as wli1, wli2
            ' and wli3, with %20 as the separator.
            WC_WPFCommands.WebBrowsing_ViewWebPageInDefaultBrowser(envConfig.BelbenixAuthUrl + $"/connect/authorize?client_id=YOUR_CLIENT_ID&redirect_uri={customRedirect}&response_type=code%20id_token%20token&scope=InternalWebApi%20PublicWebApi%20openid%20profile%20email&state=74&nonce=14&acr_values=tenant:{tenant}%20wli1:{connectEncryptUsername}%20wli2:{connectEncryptPassword}%20wli3:{connectEncryptUserNum}")
        Else
            SelvaTix.WC_WPFDisplayMessage.DisplayInformationMessage("The URL is not valid.", Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Every default-browser launch in this class funnels through here, so an invalid URL always
    ''' ends in the same information message.
    ''' </summary>
    Public Shared Sub WebBrowsing_ViewWebPageInDefaultBrowser(URL As String)
        If WC_WebUtilities.IsValidURL(URL) Then
            Process.Start(URL)
        Else
            SelvaTix.WC_WPFDisplayMessage.DisplayInformationMessage("The URL is not valid.", Nothing)
        End If

    End Sub
    ''' <summary>
    ''' Appends a token built from the user number as the "token" query parameter. The result still
    ''' passes through the validity check in WebBrowsing_ViewWebPageInDefaultBrowser.
    ''' </summary>
    Public Shared Sub WebBrowsing_ViewLegacyWebClientPageInDefaultBrowser(url As String)
        Dim tokenMgr As New WC_LogonManager()
        Dim logonToken As String = tokenMgr.CreateLogonTokenFromUserNum(WC_ApplicationManager.ApplicationInstance.WC_UserNum)
        Dim urlHelper As New WC_SystemURLManager
        url = WC_QueryStringHelper.AppendQueryStringParameterToURL(url, "token", logonToken)
        WebBrowsing_ViewWebPageInDefaultBrowser(url)

    End Sub

    ''' <summary>
    ''' A logon token is created on every call, but it is appended only when SendLogonToken is set.
    ''' The page opens in the default browser or in a new ucWebBrowser workspace tab.
    ''' </summary>
    Public Shared Sub WebBrowsing_ViewWebPageInApplication(URL As String, _
    Optional Title As String = "", _
    Optional ShowNavigation As Boolean = False, _
    Optional ShowURL As Boolean = False, _
    Optional ViewWebPageInDefaultBrowser As Boolean = False, _
    Optional SendLogonToken As Boolean = False)

        Dim strAdjustedURL As String = URL
        Dim tokenMgr As New WC_LogonManager()
        Dim strLogonToken As String = tokenMgr.CreateLogonToken(WC_ApplicationManager.ApplicationInstance.WC_Username, WC_ApplicationManager.ApplicationInstance.WC_Password, _
                                                              1400, False, 0, WC_ApplicationManager.ApplicationInstance.WC_UserNum, _
                                                              WC_ApplicationManager.ApplicationInstance.InitialCatalog, WC_ApplicationManager.ApplicationInstance.ConnectionString, True)
        If SendLogonToken = True Then
            strAdjustedURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strAdjustedURL, "token", strLogonToken)
        End If

        If ViewWebPageInDefaultBrowser = True Then
            WebBrowsing_ViewWebPageInDefaultBrowser(strAdjustedURL)
        Else
            Dim ucWebBrowser = New ucWebBrowser

            ucWebBrowser.URL = strAdjustedURL
            ucWebBrowser.ShowURL = ShowURL
            ucWebBrowser.ShowNavigation = ShowNavigation

            ' Without a title, the tab shows the URL minus its query string, which keeps any
            ' appended token out of the title.
            If Title.Trim <> "" Then
                ucWebBrowser.Title = Title
            Else
                ucWebBrowser.Title = WC_QueryStringHelper.GetURLWithoutQueryString(strAdjustedURL)
            End If

            ' Validity is checked on the caller's URL, not the adjusted one. An invalid URL adds
            ' no tab and shows no message.
            If WC_WebUtilities.IsValidURL(URL) Then
                WC_WPFApplicationHelper.AddWorkspaceTab(ucWebBrowser, "", "", False, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same flow as WebBrowsing_ViewWebPageInApplication, but the tab hosts a ucEventsWebBrowser
    ''' control.
    ''' </summary>
    Public Shared Sub WebBrowsing_ViewEventWebPageInApplication(URL As String, _
                            Optional Title As String = "", _
                            Optional ShowNavigation As Boolean = False, _
                            Optional ShowURL As Boolean = False, _
                            Optional ViewWebPageInDefaultBrowser As Boolean = False, _
                            Optional SendLogonToken As Boolean = False)

        Dim strAdjustedURL As String = URL
        Dim tokenMgr As New WC_LogonManager()
        Dim strLogonToken As String = tokenMgr.CreateLogonToken(WC_ApplicationManager.ApplicationInstance.WC_Username, WC_ApplicationManager.ApplicationInstance.WC_Password,
                                                              1400, False, 0, WC_ApplicationManager.ApplicationInstance.WC_UserNum,
                                                              WC_ApplicationManager.ApplicationInstance.InitialCatalog, WC_ApplicationManager.ApplicationInstance.ConnectionString, True)
        If SendLogonToken = True Then
            strAdjustedURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strAdjustedURL, "token", strLogonToken)
        End If

        If ViewWebPageInDefaultBrowser = True Then
            WebBrowsing_ViewWebPageInDefaultBrowser(strAdjustedURL)
        Else
            Dim ucEventsWebBrowser = New ucEventsWebBrowser

            ucEventsWebBrowser.URL = strAdjustedURL
            ucEventsWebBrowser.ShowURL = ShowURL
            ucEventsWebBrowser.ShowNavigation = ShowNavigation

            If Title.Trim <> "" Then
                ucEventsWebBrowser.Title = Title
            Else
                ucEventsWebBrowser.Title = WC_QueryStringHelper.GetURLWithoutQueryString(strAdjustedURL)
            End If

            If WC_WebUtilities.IsValidURL(URL) Then
                WC_WPFApplicationHelper.AddWorkspaceTab(ucEventsWebBrowser, "", "", False, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Starts the iexplore.exe executable with the URL as its argument, with no validity check.
    ''' </summary>
    Public Shared Sub WebBrowsing_ViewWebPageInIE(URL As String)
        System.Diagnostics.Process.Start("iexplore.exe", URL)
    End Sub

    ''' <summary>
    ''' Opens a web-client page in a workspace tab, always with a token. A fresh one is appended
    ''' only when the URL has no "token" parameter yet, so a URL that already carries one keeps it.
    ''' </summary>
    Public Shared Sub WebBrowsing_ViewWebClientWebPageInApplication(URL As String,
                                                            Title As String,
                                                            Optional OpenLinksInNewWPFTab As Boolean = True,
                                                            Optional HideAllTopItems As Boolean = False)
        Dim strAdjustedURL As String = URL
        Dim tokenMgr As New WC_LogonManager()
        Dim strLogonToken As String = tokenMgr.CreateLogonToken(WC_ApplicationManager.ApplicationInstance.WC_Username, WC_ApplicationManager.ApplicationInstance.WC_Password,
                                                              1400, False, 0, WC_ApplicationManager.ApplicationInstance.WC_UserNum,
                                                              WC_ApplicationManager.ApplicationInstance.InitialCatalog, WC_ApplicationManager.ApplicationInstance.ConnectionString, True)

        If WC_QueryStringHelper.QueyrstringParameterExists("token", strAdjustedURL) = False Then
            strAdjustedURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(strAdjustedURL, "token", strLogonToken)
        End If

        Dim ucWebClientBrowser = New ucWebClientBrowser

        ucWebClientBrowser.URL = strAdjustedURL
        ucWebClientBrowser.ShowURL = False
        ' When the top items are shown, the open-in-browser button follows the WebClientEnabled
        ' config setting; when HideAllTopItems is set, navigation, URL and that button are all
        ' hidden.
        If HideAllTopItems = False Then
            ucWebClientBrowser.ShowNavigation = True
            ucWebClientBrowser.ShowOpenInBrowser = CBool(WC_WPFCommonDataManager.ConfigSettingsManager.GetConfigSettingValue(WelviNo.WC_ConfigSetting.SettingGroupEnum.WebClient, WelviNo.WC_ConfigSetting.WebClientSettings.WebClientEnabled))
        Else
            ucWebClientBrowser.ShowNavigation = False
            ucWebClientBrowser.ShowURL = False
            ucWebClientBrowser.ShowOpenInBrowser = False
        End If

        ' The property is set only when the caller asks for False, so otherwise the control keeps
        ' its own default.
        If OpenLinksInNewWPFTab = False Then
            ucWebClientBrowser.OpenLinksInNewWPFTab = False
        End If

        Dim strEventID As String = ""
        ' A positive event ID adds a suffix to the title, so ID 42 with title "Orders" gives
        ' "Orders (Event ID 42)".
        Dim intEventID As Integer = GetEventIDFromURL(strAdjustedURL)
        If intEventID > 0 Then strEventID = " (Event ID " & intEventID.ToString & ")"

        If Title.Trim <> "" Then
            ucWebClientBrowser.Title = Title & strEventID
        Else
            ' File name without extension
            Dim strTitle As String = ""
            ' GetFileNameWithoutExtension can throw on characters that are invalid in a path; the
            ' fallback then uses the whole URL minus its query string.
            Try
                strTitle = System.IO.Path.GetFileNameWithoutExtension(WC_QueryStringHelper.GetURLWithoutQueryString(strAdjustedURL))
            Catch ex As Exception
                strTitle = WC_QueryStringHelper.GetURLWithoutQueryString(strAdjustedURL)
            End Try
            ' Tidy up web client page name
            If strTitle.ToLower.Trim.Contains("/webclient") Then
                Dim wcLoc = strTitle.ToLower.Trim.IndexOf("/webclient")
                If wcLoc > 0 Then
                    wcLoc = wcLoc + 11
                    If strTitle.Length > wcLoc Then
                        strTitle = strTitle.ToLower.Trim.Substring(wcLoc).Replace("/", " ").Replace(".aspx", "")
                        strTitle = StrConv(strTitle, VbStrConv.ProperCase)
                        If strTitle.Trim = "" Then strTitle = "Web Client"
                    End If
                End If
            End If
            ucWebClientBrowser.Title = StrConv(strTitle, VbStrConv.ProperCase) & strEventID
        End If

        ' Unlike the plain in-app browser, an invalid URL here shows a message instead of being
        ' silently ignored.
        If WC_WebUtilities.IsValidURL(URL) Then
            WC_WPFApplicationHelper.AddWorkspaceTab(ucWebClientBrowser, "", "", False, True)
        Else
            SelvaTix.WC_WPFDisplayMessage.DisplayInformationMessage("The URL is not valid.", Nothing)
        End If
    End Sub

#End Region
#Region "Profiles"
    ''' <summary>
    ''' Allows read-only access. Each ID is queued on the profile helper first, and the main profile
    ''' form is then shown once with all of them.
    ''' </summary>
    Public Shared Sub Profile_ViewProfiles(ProfileIDs As List(Of Integer))

        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Profiles_Module, True) = True Then

            Dim ProfileForm As Belbenix.IG_Profile = New Belbenix.IG_Profile

            For Each ProfileB In ProfileIDs
                ProfileForm.AddMultipleProfilesToProfileMainForm_Add(ProfileB, True, -1)

            Next
            ProfileForm.AddMultipleProfilesToProfileMainFormShow(-1)

        End If

    End Sub
    ''' <summary>
    ''' Profile_ViewProfiles runs the same access check again. A denial warns only once, since this
    ''' first check stops the call.
    ''' </summary>
    Public Shared Sub Profile_ViewProfile(ProfileID As Integer)
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Profiles_Module, True) = True Then
            Profile_ViewProfiles(New List(Of Integer) From {ProfileID})
        End If
    End Sub

    ''' <summary>
    ''' Relies on Profile_ViewProfile having opened the profile form, then finds that form among the
    ''' open Windows Forms children and selects tab 15.
    ''' </summary>
    Public Shared Sub Profile_ViewProfileBilling(ByRef ProfileID As Integer)
        Profile_ViewProfile(ProfileID)
        Dim parentForm As Belbenix.frmProfilesMain = CType(WC_WPFApplicationHelper.GetWindowsFormChild("frmProfilesMain"), Belbenix.frmProfilesMain)
        parentForm.SetSelectedTab(15)
    End Sub

    ''' <summary>
    ''' ProfileID has no type, so it arrives as Object and is converted with CInt; the view then
    ''' selects tab 5.
    ''' </summary>
    Public Shared Sub Profile_ViewProfileContacts(ProfileID)
        Profile_ViewProfile(CInt(ProfileID))
        Dim parentForm As Belbenix.frmProfilesMain = CType(WC_WPFApplicationHelper.GetWindowsFormChild("frmProfilesMain"), Belbenix.frmProfilesMain)
        parentForm.SetSelectedTab(5)
    End Sub
    ''' <summary>
    ''' Same pattern as the contacts view, selecting tab 16.
    ''' </summary>
    Public Shared Sub Profile_ViewProfileTransactions(ProfileID)
        Profile_ViewProfile(CInt(ProfileID))
        Dim parentForm As Belbenix.frmProfilesMain = CType(WC_WPFApplicationHelper.GetWindowsFormChild("frmProfilesMain"), Belbenix.frmProfilesMain)
        parentForm.SetSelectedTab(16)
    End Sub

    ''' <summary>
    ''' Reuses an already open profile browser tab instead of opening a second one.
    ''' </summary>
    Public Shared Sub Profile_FindProfiles()
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Profiles_Module, True) = True Then
            If WC_WPFApplicationHelper.IsWorkspaceFormOpen(GetType(Belbenix.frmProfilesBrowser)) = False Then
                Dim objBrowser = New Belbenix.frmProfilesBrowser()
                WC_WPFApplicationHelper.AddWorkspaceTab(objBrowser, False, "", "")
            Else
                WC_WPFApplicationHelper.SetSelectedWorkspaceTab(GetType(Belbenix.frmProfilesBrowser))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows the profile browser modally in single-select lookup mode and returns the first chosen
    ''' ID, or 0 when nothing was picked.
    ''' </summary>
    Public Shared Function Profile_LookUpProfileID() As Integer
        Dim iReturnProfileID As Integer = 0

        Dim ProfileLookUp As New Belbenix.frmProfilesBrowser
        ProfileLookUp.IsLookUpForm = True
        ProfileLookUp.MultipleProfilesToReturn = False
        ProfileLookUp.ShowDialog()

        Dim profileIDs As ArrayList

        profileIDs = ProfileLookUp.ReturnProfileIDs

        If profileIDs.Count > 0 Then
            iReturnProfileID = profileIDs(0)
        End If
        Return iReturnProfileID
    End Function

    ''' <summary>
    ''' Same as the parameterless lookup, but the search box is pre-filled with the given name
    ''' before the dialog opens.
    ''' </summary>
    Public Shared Function Profile_LookUpProfileID(ByVal strLookUpName As String) As Integer
        Dim iReturnProfileID As Integer = 0

        Dim ProfileLookUp As New Belbenix.frmProfilesBrowser
        ProfileLookUp.IsLookUpForm = True
        ProfileLookUp.txtSearch.Text = strLookUpName
        ProfileLookUp.MultipleProfilesToReturn = False
        ProfileLookUp.ShowDialog()

        Dim profileIDs As ArrayList

        profileIDs = ProfileLookUp.ReturnProfileIDs


        If profileIDs.Count > 0 Then
            iReturnProfileID = profileIDs(0)
        End If
        Return iReturnProfileID
    End Function
    ''' <summary>
    ''' With no selection this returns the new, empty WC_Profile created at the start, not Nothing.
    ''' </summary>
    Public Shared Function Profile_LookUpProfile() As WelviNo.WC_Profile
        Dim objProfile As New WelviNo.WC_Profile

        Dim ProfileLookUp As New Belbenix.frmProfilesBrowser
        ProfileLookUp.IsLookUpForm = True
        ProfileLookUp.MultipleProfilesToReturn = False
        ProfileLookUp.ShowDialog()

        Dim profileIDs As ArrayList

        profileIDs = ProfileLookUp.ReturnProfileIDs

        If profileIDs.Count > 0 Then
            objProfile = WC_ProfileManager.GetProfileByProfileID(profileIDs(0))
        End If
        Return objProfile
    End Function

    ''' <summary>
    ''' Multi-select lookup that copies the ArrayList of IDs into a List(Of Integer); the list is
    ''' empty when nothing was chosen.
    ''' </summary>
    Public Shared Function Profile_LookUpProfileIDs() As List(Of Integer)
        Dim lstReturn As New List(Of Integer)
        Dim ProfileLookUp As New Belbenix.frmProfilesBrowser
        ProfileLookUp.IsLookUpForm = True
        ProfileLookUp.MultipleProfilesToReturn = True
        ProfileLookUp.ShowDialog()

        Dim profileIDs As ArrayList

        profileIDs = ProfileLookUp.ReturnProfileIDs
        If profileIDs.Count > 0 Then
            For Each ID In profileIDs
                lstReturn.Add(ID)
            Next
        End If
        Return lstReturn
    End Function

    ''' <summary>
    ''' Presets field index 7 with the True option, adds it as a criterion, and always opens a new
    ''' browser tab, unlike Profile_FindProfiles.
    ''' </summary>
    Public Shared Sub Profile_FindMembers()
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Profiles_Module, True) = True Then
            Dim ProfileBrowser As New Belbenix.frmProfilesBrowser
            ProfileBrowser.ddProfileFields.SelectedIndex = 7
            ProfileBrowser.rdoTrue.Checked = True
            ProfileBrowser.AddGeneralProfileCriteria()
            WC_WPFApplicationHelper.AddWorkspaceTab(ProfileBrowser, False, "", "")

        End If
    End Sub

    ''' <summary>
    ''' Same preset search as Profile_FindMembers, using field index 8.
    ''' </summary>
    Public Shared Sub Profile_FindProspects()
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Profiles_Module, True) = True Then
            Dim ProfileBrowser As New Belbenix.frmProfilesBrowser
            ProfileBrowser.ddProfileFields.SelectedIndex = 8
            ProfileBrowser.rdoTrue.Checked = True
            ProfileBrowser.AddGeneralProfileCriteria()
            WC_WPFApplicationHelper.AddWorkspaceTab(ProfileBrowser, False, "", "")

        End If
    End Sub

    ''' <summary>
    ''' Same preset search, but with field index 10 and the True option left unchecked.
    ''' </summary>
    Public Shared Sub Profile_FindIndividuals()
        If CanExecuteCommand(WC_SecurityElement.WC_SecurityElementName.Profiles_Module, True) = True Then
            Dim ProfileBrowser As New Belbenix.frmProfilesBrowser
            ProfileBrowser.ddProfileFields.SelectedIndex = 10
            ProfileBrowser.rdoTrue.Checked = False
            ProfileBrowser.AddGeneralProfileCriteria()
            WC_WPFApplicationHelper.AddWorkspaceTab(ProfileBrowser, False, "", "")

        End If
    End Sub
#End Region

End Class
