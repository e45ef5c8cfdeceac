Imports System.Web

''' <summary>
''' Classifies requests as mobile or standard, and maps between page.aspx and page_mobile.aspx.
''' </summary>
Public Class WC_MobileDeviceHelper

    Public Enum PageMode
        StandardPage = 0
        MobilePage = 1
    End Enum

    ''' <summary>
    ''' Checks to see if the page is a mobile version of a standard page (very basic convention for determining this just checks to see if "_Mobile.aspx" is in the file name)
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetCurrentPageMode() As PageMode
        Dim PageMode As PageMode = PageMode.StandardPage
        Dim RequestedURL As String = HttpContext.Current.Request.RawUrl 'Use this by default
        ' A "VirtualURL" entry in HttpContext.Items is checked instead of RawUrl. The match is
        ' case-insensitive and can occur anywhere, including in the query string.
        If Not HttpContext.Current.Items("VirtualURL") Is Nothing Then
            RequestedURL = HttpContext.Current.Items("VirtualURL").ToString
        End If

        If RequestedURL.ToLower.Trim.Contains("_mobile.aspx") Then
            PageMode = PageMode.MobilePage
        End If
        Return PageMode
    End Function


    ''' <summary>
    ''' Returns true if a mobile browser is being used (or mobile mode is being testesd)
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>
    ''' By default, we are using the DotNet BROWSER object to determine if the user has a mobile device. The code will check to see if the session variable "wcbrowsermode" is set.
    ''' If it is set to "standard", this overrides the DotNet BROWSER object detection logic  and IsMobileDevice returns false, if it is set to "mobile" then isMobile device will return true regardless of what the DotNet BROWSER object says.
    ''' This session variable is used by the WC_MobileBrowserSwitch (set in master site) control to let the users switch back and forth between using the mobile version of the site and the full regular website.
    ''' You can also force the browser mode by setting the querystring parameter wcbrowsermode, this will be used ahead of the browser object or the session variable (if it is set in the wcbrowser mode querytring parameter)
    ''' It can be set to "standard" (force standard website browsing mode),  and "mobile" (force mobile browser viewing mode)
    ''' </remarks>
    Public Shared Function IsMobileDevice() As Boolean
        ' Precedence is query string, then session, then browser detection. Only "standard" and
        ' "mobile" count; any other value falls through to the next source.
        Dim bol_IsMobileDevice As Boolean = False
        Dim bol_ModeOverridden As Boolean = False
        'First, check if the session variable set by the wc_mobiledevicetoggle.ascx contorl is set I.E. switching beleted modes.
        If Not IsNothing(HttpContext.Current) AndAlso Not IsNothing(HttpContext.Current.Session) AndAlso Not IsNothing(HttpContext.Current.Session.Item("wcbrowsermode")) Then
            Select Case HttpContext.Current.Session.Item("wcbrowsermode").ToString.ToLower.Trim
                Case "standard"
                    bol_IsMobileDevice = False
                    bol_ModeOverridden = True
                Case "mobile"
                    bol_IsMobileDevice = True
                    bol_ModeOverridden = True
            End Select
        End If

        'THe querystring value overrides the session varible value and the browser object
        If WC_QueryStringHelper.QueyrstringParameterExists("wcbrowsermode", "") Then
            Select Case WC_QueryStringHelper.GetQueryStringParameterValueIfExists("wcbrowsermode", WC_QueryStringHelper.ExpectedType.StringType, "").ToString.ToLower.Trim
                Case "standard"
                    bol_IsMobileDevice = False
                    bol_ModeOverridden = True
                Case "mobile"
                    bol_IsMobileDevice = True
                    bol_ModeOverridden = True
            End Select
        End If

        ' Crawlers are never mobile unless their user agent contains GOOGLEBOT-MOBILE.
        If Not bol_ModeOverridden AndAlso Not HttpContext.Current.Request.Browser Is Nothing Then
            'If it the requesting device is not a known bot, check to see if it a mobile
            If Not HttpContext.Current.Request.Browser.Crawler Then
                Dim MobileDeviceHelper As New WC_MobileDeviceHelper
                If HttpContext.Current.Request.Browser.IsMobileDevice Then
                    'Started the line below because it seems nokia devices do not get recognized as a mobicle device even though browser object claims it is.
                    bol_IsMobileDevice = True


                    ' The browser object's claim only stands when the user agent contains a listed
                    ' mobile token and no desktop token.
                    If Not HttpContext.Current.Request.UserAgent Is Nothing AndAlso MobileDeviceHelper.IsFullBrowserUserAgentString(HttpContext.Current.Request.UserAgent.ToString) Then
                        'UserAgent is not empty and we are sure that this user agent is for a full browser version.
                        bol_IsMobileDevice = False
                    End If

                Else
                    'The Browser object may still have failed to decern if this browser is a mobile device.
                    'The browser object determines this based on the user agent string.
                    'And then inside of the browserobject figure out its a mobile device.
                    'In our case, we will use User Agent string to help browser object with a hint. Use The Browscap Dictionary to see if any piece of the user agent string idenifies it as a mobile browser, assume its not a mobile device unless Browscap dictionary says it is a known mobile browser.
                    If Not HttpContext.Current.Request.UserAgent Is Nothing Then bol_IsMobileDevice = MobileDeviceHelper.IsMobileBrowserUserAgentString(HttpContext.Current.Request.UserAgent.ToString)


                End If
            Else
                If Not HttpContext.Current.Request.UserAgent Is Nothing AndAlso HttpContext.Current.Request.UserAgent.ToUpper.Contains("GOOGLEBOT-MOBILE") Then
                    'It is safe to treat google bot mobile as a mobile device.
                    bol_IsMobileDevice = True
                End If
            End If
        End If

        Return bol_IsMobileDevice
    End Function


    ''' <summary>
    ''' Returns true if the user agent string infers a mobile device
    ''' </summary>
    ''' <param name="UserAgent"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IsMobileBrowserUserAgentString(ByVal UserAgent As String) As Boolean
        ' Always the exact negation of IsFullBrowserUserAgentString.
        If Me.IsFullBrowserUserAgentString(UserAgent) Then
            'This is not a mobile browser
            Return False
        Else
            'This is a mobile browser
            Return True
        End If
    End Function

    ''' <summary>
    ''' Determines if this user agent is actually a full browser version of a user agent even though it may have been infered by the .net browser object as a mobile device.
    ''' </summary>
    ''' <param name="UserAgent"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IsFullBrowserUserAgentString(ByVal UserAgent As String) As Boolean
        'First check if the user agent contains any of the string that identify it as a mobile browser session
        Dim bol_DefinatlyNotMobileBrowser As Boolean = True
        Dim aryl_MobileBrowserUserAgentStrings As New ArrayList
        aryl_MobileBrowserUserAgentStrings.Add("ipod")
        aryl_MobileBrowserUserAgentStrings.Add("iphone")
        aryl_MobileBrowserUserAgentStrings.Add("android")
        aryl_MobileBrowserUserAgentStrings.Add("opera mobi")
        aryl_MobileBrowserUserAgentStrings.Add("windows phone os")
        aryl_MobileBrowserUserAgentStrings.Add("iemobile")
        aryl_MobileBrowserUserAgentStrings.Add("fennec")
        aryl_MobileBrowserUserAgentStrings.Add("mobile safari")

        For Each str_MobileBrowserUserAgentString As String In aryl_MobileBrowserUserAgentStrings
            If UserAgent.ToLower.Contains(str_MobileBrowserUserAgentString) Then
                'Found something which implies that this is a mobile browser session.
                bol_DefinatlyNotMobileBrowser = False
            End If
        Next


        If Not bol_DefinatlyNotMobileBrowser Then
            'Now check if it is definatly not a mobile browser session
            Dim aryl_FullBrowserUserAgentStrings As New ArrayList
            aryl_FullBrowserUserAgentStrings.Add("w3c-checklink/4.5 [4.160] libwww-perl/5.823")
            aryl_FullBrowserUserAgentStrings.Add("w3c-checklink/4.5 [4.154] libwww-perl/5.823")
            aryl_FullBrowserUserAgentStrings.Add("windows nt") 'All windows nt user agent strings are full browser version
            aryl_FullBrowserUserAgentStrings.Add("windows xp")
            aryl_FullBrowserUserAgentStrings.Add("wow64")

            For Each str_FullBrowserUserAgentString As String In aryl_FullBrowserUserAgentStrings
                If UserAgent.ToLower.Contains(str_FullBrowserUserAgentString) Then
                    'The request is definatly coming from a full browser instead of a mobile device.
                    bol_DefinatlyNotMobileBrowser = True
                End If
            Next
        End If

        Return bol_DefinatlyNotMobileBrowser

    End Function

    Public Shared Function GetMobileVersionOfURL(ByVal URl As String) As String
        'Take URL and check if file ends in .aspx, if it does create a variable with _Mobile instered before .aspx
        'Now check if file with _mobile exists or not
        'If it does return it (return it only using the file name and not the full file path like you get when using request.rawurl)
        'If it does not return original URL
        Dim NewURL As String = URl
        Dim StrippedOfVariableURL As String = WC_QueryStringHelper.GetURLWithoutQueryString(URl)
        ' Needs a non-empty file name ending in .aspx, so a bare folder URL comes back unchanged.
        If System.IO.Path.GetExtension(StrippedOfVariableURL).ToLower.Trim = ".aspx" AndAlso Not System.IO.Path.GetFileName(StrippedOfVariableURL).ToLower.Trim = "" Then
            ' Replace is case-sensitive and works on the whole URL, so "/search.aspx?x=1" becomes
            ' "/search_mobile.aspx?x=1", but only if that file exists on disk.
            Dim strMobileVersionOfUrl As String = URl.Trim.Replace(".aspx", "_mobile.aspx")
            Dim StrippedOfVariableMobileURL As String = WC_QueryStringHelper.GetURLWithoutQueryString(strMobileVersionOfUrl)
            Dim FileInfo As New System.IO.FileInfo(System.Web.HttpContext.Current.Server.MapPath(StrippedOfVariableMobileURL))

            If FileInfo.Exists Then
                NewURL = strMobileVersionOfUrl
            End If
        End If
        Return NewURL
    End Function

    Public Shared Function GetStandardVersionOfURL(ByVal URL As String) As String
        ' The result is always lowercased and trimmed, even when "_mobile.aspx" is absent.
        Return URL.ToLower.Trim.Replace("_mobile.aspx", ".aspx")
    End Function

End Class
