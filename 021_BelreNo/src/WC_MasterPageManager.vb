' Builds ASP.NET master page files from a remote HTML theme page and supplies helpers for picking
' and classifying master page names. UpdateMasterPageThemes walks every setting batch and then the
' empty batch, and for each it calls UpdateMasterPageThemesBySettingGroupAndBatch on five setting
' groups. That method reads a theme URL and a master page name from the settings and passes them
' to GetTemplateHTMLFromURLAndSaveAsMasterPage. The pipeline downloads the HTML and rewrites it
' with an ordered chain of regex and string replacements: forms, head, resource URLs, and BelbeNix
' markers turned into ContentPlaceHolders. It then overwrites an existing .master file, using the
' URL helpers at the bottom of the class.
Option Strict On
Imports System
Imports System.Collections.Generic
Imports System.Web
Imports System.Configuration
Imports WelviNo
Imports System.Text.RegularExpressions
Imports System.IO
Imports HtmlAgilityPack
Imports System.Net

''' <summary>
''' Every member is Shared and no fields exist, so calls share only the configuration settings and
''' the .master files on disk.
''' </summary>
Public Class WC_MasterPageManager

#Region "Theme Objects"
    ''' <summary>
    ''' Names of length 0 to 2 fall back to the fixed theme page; longer names map to the custom
    ''' folder, e.g. "Shop" gives "~/external/wcpages/v12/master/custom/Shop.master". A Nothing name
    ''' throws on Length.
    ''' </summary>
    Public Shared Function GetMasterPageFullPathFromName(ByVal Name As String) As String
        Dim MasterPageFullPath As String = ""
        If Name.Length > 2 Then
            MasterPageFullPath = "~/external/wcpages/v12/master/custom/" & Name & ".master"
        Else
            MasterPageFullPath = "~/external/wcpages/v12/master/theme/Basic2ColumnFull.master"
        End If
        Return MasterPageFullPath
    End Function
    ''' <summary>
    ''' Returns the Boolean as the text "True" or "False". Names of length 2 or less always count as
    ''' themed. Longer names are themed only when they do not contain the InitialCatalog app
    ''' setting, compared case-insensitively: with InitialCatalog "ShopDb", "shopdb_home" gives
    ''' "False" and "Landing" gives "True". The setting must exist, because ToLower is called on it.
    ''' </summary>
    Public Shared Function DoesMasterPageHaveTheme(ByVal Name As String) As String
        Dim HasTheme As Boolean = False
        If Name.Length > 2 Then
            If Not Name.ToLower.Contains(ConfigurationManager.AppSettings.Item("InitialCatalog").ToLower) Then
                HasTheme = True
            End If

        Else
            HasTheme = True
        End If
        Return CType(HasTheme, String)
    End Function
    ''' <summary>
    ''' Gives "True" when the trimmed, lowercased name contains "smartclient" or "webclient"
    ''' anywhere, e.g. "MyWebClient.master"; otherwise "False".
    ''' </summary>
    Public Shared Function IsBelbenixBackOfficeMasterPage(ByVal MasterPageFileName As String) As String
        Dim IsBackOffice As Boolean = False
        If MasterPageFileName.ToLower.Trim.Contains("smartclient") Or MasterPageFileName.ToLower.Trim.Contains("webclient") Then
            IsBackOffice = True
        End If
        Return CType(IsBackOffice, String)
    End Function
    Public Shared Sub UpdateMasterPageThemesAutomatically()

    End Sub

    'This method loops through the theme source files entered in the config settings and modifies them appropriately to render correctly in the Belbenix pages
    'all BelbeNix tags should be bundled and stored with the software package and not kept locally
    Public Shared Sub UpdateMasterPageThemes()
        Dim ST As New List(Of String)
        ST = WC_ConfigSettingManager.GetSettingBatches
        ' Non-empty batches are handled inside the loop and blank entries are skipped there. The
        ' empty batch is then processed once unconditionally below, even when no batches exist.
        ' Each call can rewrite a .master file, so when several group and batch pairs name the
        ' same file, the last call in this order decides its content.
        If ST.Count > 0 Then
            For Each SB As String In ST
                If SB <> "" Then
                    WC_MasterPageManager.UpdateMasterPageThemesBySettingGroupAndBatch(WC_ConfigSetting.SettingGroupEnum.OrderConfig, SB, "")
                    WC_MasterPageManager.UpdateMasterPageThemesBySettingGroupAndBatch(WC_ConfigSetting.SettingGroupEnum.ItemSettings, SB, "")
                    WC_MasterPageManager.UpdateMasterPageThemesBySettingGroupAndBatch(WC_ConfigSetting.SettingGroupEnum.AdminConsoleIntegrationSettings, SB, "")
                    WC_MasterPageManager.UpdateMasterPageThemesBySettingGroupAndBatch(WC_ConfigSetting.SettingGroupEnum.AdminConsoleThemes, SB, "")
                    WC_MasterPageManager.UpdateMasterPageThemesBySettingGroupAndBatch(WC_ConfigSetting.SettingGroupEnum.ODBCTemplateDB, SB, "")
                End If
            Next
        End If
        WC_MasterPageManager.UpdateMasterPageThemesBySettingGroupAndBatch(WC_ConfigSetting.SettingGroupEnum.OrderConfig, "", "")
        WC_MasterPageManager.UpdateMasterPageThemesBySettingGroupAndBatch(WC_ConfigSetting.SettingGroupEnum.ItemSettings, "", "")
        WC_MasterPageManager.UpdateMasterPageThemesBySettingGroupAndBatch(WC_ConfigSetting.SettingGroupEnum.AdminConsoleIntegrationSettings, "", "")
        WC_MasterPageManager.UpdateMasterPageThemesBySettingGroupAndBatch(WC_ConfigSetting.SettingGroupEnum.AdminConsoleThemes, "", "")
        WC_MasterPageManager.UpdateMasterPageThemesBySettingGroupAndBatch(WC_ConfigSetting.SettingGroupEnum.ODBCTemplateDB, "", "")
    End Sub

    ''' <summary>
    ''' Produces its effect only through GetTemplateHTMLFromURLAndSaveAsMasterPage. If this group,
    ''' batch and sub batch hold no theme URL or no master page name, that call does nothing.
    ''' </summary>
    Public Shared Sub UpdateMasterPageThemesBySettingGroupAndBatch(ByVal SettingGroup As WC_ConfigSetting.SettingGroupEnum, ByVal SettingBatch As String, ByVal SettingSubBatch As String)
        Dim CL As New List(Of WC_ConfigSetting)
        Dim WSM As New WC_ConfigSettingManager
        CL = WSM.GetConfigSettings(SettingGroup, SettingBatch, SettingSubBatch, False, False, 0)
        Dim V11MasterPageFileName As String = ""
        Dim PathToBelbenixTheme As String = ""

        ' Settings are matched by the text of the enum member names. When a name occurs more than
        ' once in the list, the later value overwrites the earlier one.
        For Each C As WC_ConfigSetting In CL
            Select Case C.SettingName.ToString
                Case WC_ConfigSetting.WebsiteConfigurationSettings.V11MasterPageFileName.ToString
                    V11MasterPageFileName = CType(C.SettingValue, String)
                Case WC_ConfigSetting.ListingSearchSettings.V11MasterPageFileName.ToString
                    V11MasterPageFileName = CType(C.SettingValue, String)
                Case WC_ConfigSetting.WebsiteConfigurationSettings.PathToBelbenixTheme.ToString
                    PathToBelbenixTheme = CType(C.SettingValue, String)
            End Select

        Next

        ' PreserveJQuery is passed as False, so the jQuery-stripping step of the pipeline does not
        ' run for config-driven updates.
        WC_MasterPageManager.GetTemplateHTMLFromURLAndSaveAsMasterPage(PathToBelbenixTheme, V11MasterPageFileName, False)

    End Sub

    'Will update the template master pages based on the new v11 settings
    Public Shared Sub GetTemplateHTMLFromURLAndSaveAsMasterPage(ByVal PathToBelbenixTheme As String, ByVal V12MasterPageFileName As String, ByVal PreserveJQuery As Boolean)
        ' Both values must be non-empty and neither may equal "true" in any letter case; a setting
        ' stored as "true" is treated as not configured and the method does nothing.
        If PathToBelbenixTheme <> "" And V12MasterPageFileName <> "" And PathToBelbenixTheme.ToLower <> "true" And V12MasterPageFileName.ToLower <> "true" Then
            ' Resolves the same custom folder that GetMasterPageFullPathFromName uses, so a page
            ' must run in a web request for Server.MapPath to work.
            Dim MasterPageFileName As String = HttpContext.Current.Server.MapPath("~\external\wcpages\v12\master\custom\" & V12MasterPageFileName & ".master")
            Dim WebRoot As String = ""
            Dim BaseUri As Uri


            ' The fallback agent string is used only without a current request; otherwise the
            ' visitor's own agent is forwarded, so the remote site returns the markup it would
            ' serve that browser.
            Dim UserAgent As String = "Mozilla/4.0 (compatible; MSIE 6.0; Windows NT 5.2; .NET CLR 1.0.3705;)"
            If Not System.Web.HttpContext.Current Is Nothing Then
                UserAgent = HttpContext.Current.Request.UserAgent
            End If
            Dim webClient As System.Net.WebClient = New System.Net.WebClient
            webClient.Headers.Add("user-agent", UserAgent)

            ' Download errors are not caught here and propagate to the caller before any file is
            ' touched.
            Dim FileHTML As String = webClient.DownloadString(PathToBelbenixTheme)


            ' BaseUri must be an absolute URL; it is the base against which every relative href,
            ' src and srcset entry below is resolved.
            BaseUri = New Uri(PathToBelbenixTheme)

            WebRoot = "http://" & BaseUri.Host.ToString

            ' Only a file that already exists is rewritten; otherwise the downloaded HTML is
            ' discarded. Opening the writer truncates the file at once, so an exception in any
            ' later step leaves it empty.
            If File.Exists(MasterPageFileName) Then
                Dim mpFile As New StreamWriter(MasterPageFileName)

                If PreserveJQuery = True Then
                    ' Matches both paired and self-closing script tags whose attributes contain
                    ' "jquery", case-insensitively.
                    Dim rex1 As New Regex("<script[^>]+jquery+[^>]+\S</script>|<script[^>]+jquery+[^>]+/>", RegexOptions.IgnoreCase)
                    FileHTML = rex1.Replace(FileHTML, "")
                    Dim rex3 As New Regex("<script>_W.relinquish+.+</script>", RegexOptions.IgnoreCase)
                    FileHTML = rex3.Replace(FileHTML, "<!--Removed script reference to Relinquish() which breaks Events v2-->")
                End If

                ' Matches only a self-closing tag whose first attribute is exactly
                ' property="og:url", ending at the nearest "/>".
                Dim rex As New Regex("<meta property=""og:url"".+?/>", RegexOptions.IgnoreCase)
                FileHTML = rex.Replace(FileHTML, "<!--Removed org:url meta tag to keep social networks from referencing the wrong page-->")

                'remove extra forms
                Dim rex10 As New Regex("<form\b[^>]*?>|</\s*form\b.*?>", RegexOptions.IgnoreCase)
                ' All form tags go, so the only form left is the runat="server" one inserted after
                ' the body tag below; ASP.NET Web Forms allows one server form per page. This must
                ' run before that insertion.
                FileHTML = rex10.Replace(FileHTML, "")

                'remove dev comment sections
                Dim rex100 As New Regex("<!--BelbeNix:StartRemove-->.*?<!--BelbeNix:EndRemove-->", RegexOptions.Singleline)
                ' Singleline lets the removed section span lines, and the lazy match pairs each
                ' start marker with the nearest end marker.
                FileHTML = rex100.Replace(FileHTML, "")
                'flag non transfereable runat=server tags
                Dim MatchArr = Regex.Matches(FileHTML, "runat[\s='""]+server")
                For Each match As Match In MatchArr
                    FileHTML = "<font color=""red"">" & "Template cannot have output with runat=""server"" in the html" & "<br/>" & FileHTML
                Next
                'make sure there is only one head
                Dim rex2 As New Regex("<head\b[^>]*?>", RegexOptions.IgnoreCase)
                ' The count of 1 replaces only the first head tag and drops its attributes; any
                ' later head tags are left for the steps below.
                FileHTML = rex2.Replace(FileHTML, "<head runat=""server"">", 1)

                'remove all the head onloads

                Dim startHead As Integer = FileHTML.IndexOf("<head")
                Dim endHead As Integer = FileHTML.IndexOf("</head>")
                Dim headHTML As String = FileHTML.Substring(startHead, endHead - startHead + 1)

                Dim rex4 As New Regex("onload=""(.*?)""", RegexOptions.IgnoreCase)
                ' Removes every double-quoted onload attribute inside the head, such as one on a
                ' link tag, and leaves the space before it.
                Dim newHTML As String = rex4.Replace(headHTML, "")

                FileHTML = Replace(FileHTML, headHTML, newHTML)

                'make sure there is only one form
                Dim MatchArr2 = Regex.Matches(FileHTML, "<body\b[^>]*?>")
                For Each match As Match In MatchArr2
                    For Each c As Capture In match.Captures
                        FileHTML = FileHTML.Replace(c.Value, c.Value & vbCrLf & "<form runat=""server"">")
                    Next
                Next

                ' The same rule applies to the closing body tag: the server form closes just
                ' before it, so the form encloses the whole body content.
                Dim MatchArr3 = Regex.Matches(FileHTML, "</\s*body\b.*?>")
                For Each match As Match In MatchArr3
                    For Each c As Capture In match.Captures
                        FileHTML = FileHTML.Replace(c.Value, "</form>" & vbCrLf & c.Value)
                    Next
                Next

                'find all the custom css files and modify them
                Dim matchArr4 = Regex.Matches(FileHTML, "<link\b[^>]*href=""([^""]+)""[^>]*>", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
                For Each match As Match In matchArr4
                    Dim CSSPath As String = GetRegexValueByRegexMatchArrayIndex(match, 1)
                    FileHTML = FileHTML.Replace("""" + CSSPath + """", """" + PrefixURLRepeaterToURLIfNecessary(ConvertRelativePathToAbsolutePath(BaseUri, CSSPath), WebRoot) + """")
                    'removes default elegent theme error script
                    FileHTML = FileHTML.Replace("onerror=""et_core_page_resource_fallback(this, True)""", "")
                    FileHTML = FileHTML.Replace("onload=""et_core_page_resource_fallback(this)""", "")
                Next

                ' Single-quoted attributes need a separate pattern, and each resource type below
                ' is handled once per quote style. Unquoted attribute values are never rewritten.
                Dim matchArr12 = Regex.Matches(FileHTML, "<link\b[^>]*href='([^']+)'[^>]*>", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
                For Each match As Match In matchArr12
                    Dim CSSPath As String = GetRegexValueByRegexMatchArrayIndex(match, 1)
                    FileHTML = FileHTML.Replace("'" + CSSPath + "'", "'" + PrefixURLRepeaterToURLIfNecessary(ConvertRelativePathToAbsolutePath(BaseUri, CSSPath), WebRoot) + "'")
                    'removes default elegent theme error script
                    FileHTML = FileHTML.Replace("onerror='et_core_page_resource_fallback(this, true)'", "")
                    FileHTML = FileHTML.Replace("onload='et_core_page_resource_fallback(this)'", "")
                Next

                'find all the custom javascript files and modify them
                Dim matchArr5 = Regex.Matches(FileHTML, "<script\b[^>]*src=""([^""]+)""[^>]*>", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
                For Each match As Match In matchArr5
                    Dim JSPath As String = GetRegexValueByRegexMatchArrayIndex(match, 1)
                    FileHTML = FileHTML.Replace("""" + JSPath + """", """" + PrefixURLRepeaterToURLIfNecessary(ConvertRelativePathToAbsolutePath(BaseUri, JSPath), WebRoot) + """")
                Next

                Dim matchArr13 = Regex.Matches(FileHTML, "<script\b[^>]*src='([^']+)'[^>]*>", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
                For Each match As Match In matchArr13
                    Dim JSPath As String = GetRegexValueByRegexMatchArrayIndex(match, 1)
                    FileHTML = FileHTML.Replace("'" + JSPath + "'", "'" + PrefixURLRepeaterToURLIfNecessary(ConvertRelativePathToAbsolutePath(BaseUri, JSPath), WebRoot) + "'")
                Next

                'find all the img src files and modify them
                Dim matchArr14 = Regex.Matches(FileHTML, "<img\b[^>]*src=""([^""]+)""[^>]*>", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
                For Each match As Match In matchArr14
                    Dim ImgPath As String = GetRegexValueByRegexMatchArrayIndex(match, 1)
                    FileHTML = FileHTML.Replace("""" + ImgPath + """", """" + PrefixURLRepeaterToURLIfNecessary(ConvertRelativePathToAbsolutePath(BaseUri, ImgPath), WebRoot) + """")
                Next

                Dim matchArr15 = Regex.Matches(FileHTML, "<img\b[^>]*src='([^']+)'[^>]*>", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
                For Each match As Match In matchArr15
                    Dim ImgPath As String = GetRegexValueByRegexMatchArrayIndex(match, 1)
                    FileHTML = FileHTML.Replace("'" + ImgPath + "'", "'" + PrefixURLRepeaterToURLIfNecessary(ConvertRelativePathToAbsolutePath(BaseUri, ImgPath), WebRoot) + "'")
                Next

                'find all the anchor href files and modify them
                Dim matchArr6 = Regex.Matches(FileHTML, "<a\b[^>]*href=""([^""]+)""[^>]*>", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
                For Each match As Match In matchArr6
                    Dim HrefPath As String = GetRegexValueByRegexMatchArrayIndex(match, 1)
                    FileHTML = FileHTML.Replace("""" + HrefPath + """", """" + PrefixWebRootToURLIfNecessary(ConvertRelativePathToAbsolutePath(BaseUri, HrefPath), WebRoot) + """")
                Next

                Dim matchArr16 = Regex.Matches(FileHTML, "<a\b[^>]*href='([^']+)'[^>]*>", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
                For Each match As Match In matchArr16
                    Dim HrefPath As String = GetRegexValueByRegexMatchArrayIndex(match, 1)
                    FileHTML = FileHTML.Replace("'" + HrefPath + "'", "'" + PrefixWebRootToURLIfNecessary(ConvertRelativePathToAbsolutePath(BaseUri, HrefPath), WebRoot) + "'")
                Next

                'find all the area href files and modify them
                Dim matchArr8 = Regex.Matches(FileHTML, "<area\b[^>]*href=""([^""]+)""[^>]*>", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
                For Each match As Match In matchArr8
                    Dim HrefPath As String = GetRegexValueByRegexMatchArrayIndex(match, 1)
                    FileHTML = FileHTML.Replace("""" + HrefPath + """", """" + PrefixWebRootToURLIfNecessary(ConvertRelativePathToAbsolutePath(BaseUri, HrefPath), WebRoot) + """")
                Next

                Dim matchArr17 = Regex.Matches(FileHTML, "<area\b[^>]*href='([^']+)'[^>]*>", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
                For Each match As Match In matchArr17
                    Dim HrefPath As String = GetRegexValueByRegexMatchArrayIndex(match, 1)
                    FileHTML = FileHTML.Replace("'" + HrefPath + "'", "'" + PrefixWebRootToURLIfNecessary(ConvertRelativePathToAbsolutePath(BaseUri, HrefPath), WebRoot) + "'")
                Next

                'remove all the link id tags
                Dim MatchArr9 = Regex.Matches(FileHTML, "<link[^>]+id=""([^""]+-+[^""]+)""[^>]+>")
                For Each match As Match In MatchArr9
                    Dim ID As String = GetRegexValueByRegexMatchArrayIndex(match, 1)
                    'replace id reference in html
                    FileHTML = FileHTML.Replace("""" + ID + """", """""")
                    'replace id reference in inline script
                    FileHTML = FileHTML.Replace("'" + ID + "'", "''")
                Next
                'remove all the link id tags with single quotes
                Dim MatchArr11 = Regex.Matches(FileHTML, "<link[^>]+id='([^']+-+[^']+)'[^>]+>")
                For Each match As Match In MatchArr11
                    Dim ID As String = GetRegexValueByRegexMatchArrayIndex(match, 1)
                    'replace id reference in html
                    FileHTML = FileHTML.Replace("""" + ID + """", """""")
                    'replace id reference in inline script
                    FileHTML = FileHTML.Replace("'" + ID + "'", "''")
                Next
                'remove all the odd asp viewstate stuff
                Dim MatchArr10 = Regex.Matches(FileHTML, "<input type=""hidden"" name=""__VIEWSTATE""[^>]*/>|<input type=""hidden"" name=""__EVENT[^>]*/>")
                For Each match As Match In MatchArr10
                    FileHTML = FileHTML.Replace(match.ToString, "<!--Removed ViewState tag-->")
                Next

                'find all the srcset files and modify them
                FileHTML = Regex.Replace(FileHTML, "<img\b[^>]*srcset=""([^""]+)""[^>]*>", Function(m) handleSrcSetMatchFound(WebRoot, BaseUri, m), RegexOptions.IgnoreCase Or RegexOptions.Multiline)
                FileHTML = Regex.Replace(FileHTML, "<img\b[^>]*srcset='([^']+)'[^>]*>", Function(m) handleSrcSetMatchFound(WebRoot, BaseUri, m), RegexOptions.IgnoreCase Or RegexOptions.Multiline)
                ' Clears the empty id attributes left by the id blanking above; only these exact
                ' spellings are removed.
                FileHTML = FileHTML.Replace("id=""""", "")
                FileHTML = FileHTML.Replace("ID=""""", "")
                FileHTML = FileHTML.Replace("id=''", "")
                FileHTML = FileHTML.Replace("ID=''", "")
                'replace {BelbeNix:InitialCatalog} with the initial catalog  
                If FileHTML.Contains("{BelbeNix:InitialCatalog}") Then
                    FileHTML = FileHTML.Replace("{BelbeNix:InitialCatalog}", CType(ConfigurationManager.AppSettings("InitialCatalog").ToString, String))
                End If
                'replace {BelbeNix:SecureWebRoot} with the secure webroot
                If FileHTML.Contains("{BelbeNix:SecureWebRoot}") Then
                    FileHTML = FileHTML.Replace("{BelbeNix:SecureWebRoot}", CType(ConfigurationManager.AppSettings("SSL_HTTPS_URL").ToString, String))
                End If

                ' With no marker, Regex.Replace inserts the head placeholder before every closing
                ' head tag it finds.
                If FileHTML.Contains("<!--BelbeNix:HeadEnd-->") Then
                    FileHTML = FileHTML.Replace("<!--BelbeNix:HeadEnd-->", "<asp:ContentPlaceHolder id=""head"" runat=""server""></asp:ContentPlaceHolder>" & vbCrLf)
                Else
                    Dim rex5 As New Regex("</\s*head\b[^>]*?>", RegexOptions.IgnoreCase)
                    FileHTML = rex5.Replace(FileHTML, "<asp:ContentPlaceHolder id=""head"" runat=""server""></asp:ContentPlaceHolder>" & vbCrLf & "</head>")
                End If

                ' With the HeadStart marker, the ClientSideDependencies control goes there with
                ' the PreserveJQuery value. Every existing title is emptied, though the [^>]*
                ' pattern skips titles whose text contains ">". Otherwise a single empty title is
                ' added after the control.
                If FileHTML.Contains("<!--BelbeNix:HeadStart-->") Then
                    If FileHTML.ToLower.Contains("<title") Then
                        FileHTML = FileHTML.Replace("<!--BelbeNix:HeadStart-->", "<uc1:ClientSideDependencies ID=""ClientSideDependencies1"" PreserveJQuery=""" & PreserveJQuery.ToString & """ runat=""server""></uc1:ClientSideDependencies>" & vbCrLf)
                        'remove all the title tags
                        Dim rex101 As New Regex("<title\b[^>]*?>[^>]*</\s*title\b[^>]*?>", RegexOptions.IgnoreCase)
                        FileHTML = rex101.Replace(FileHTML, "<title></title>" & vbCrLf)
                    Else
                        FileHTML = FileHTML.Replace("<!--BelbeNix:HeadStart-->", "<uc1:ClientSideDependencies ID=""ClientSideDependencies1"" PreserveJQuery=""" & PreserveJQuery.ToString & """ runat=""server""></uc1:ClientSideDependencies>" & vbCrLf & "<title></title>" & vbCrLf)
                    End If
                Else
                    ' Without the marker, every head tag, already normalized at the top, is
                    ' replaced with one that carries the control. The control in this branch gets
                    ' no PreserveJQuery attribute.
                    Dim rex5 As New Regex("<head\b[^>]*?>", RegexOptions.IgnoreCase)
                    If FileHTML.ToLower.Contains("<title") Then
                        FileHTML = rex5.Replace(FileHTML, "<head runat=""server""><uc1:ClientSideDependencies ID=""ClientSideDependencies1"" runat=""server""></uc1:ClientSideDependencies>" & vbCrLf)
                        'remove all the title tags
                        Dim rex101 As New Regex("<title\b[^>]*?>[^>]*</\s*title\b[^>]*?>", RegexOptions.IgnoreCase)
                        FileHTML = rex101.Replace(FileHTML, "<title></title>" & vbCrLf)
                    Else
                        FileHTML = rex5.Replace(FileHTML, "<head runat=""server""><uc1:ClientSideDependencies ID=""ClientSideDependencies1"" runat=""server""></uc1:ClientSideDependencies>" & vbCrLf & "<title></title>" & vbCrLf)
                    End If
                End If

                ' The Contains check is case-sensitive, while the regex ignores case and matches
                ' only self-closing meta tags.
                If FileHTML.Contains("og:title") Then
                    Dim rex6 As New Regex("<meta\b[^>]*og:title[^>]*?/>", RegexOptions.IgnoreCase)
                    FileHTML = rex6.Replace(FileHTML, "<!--Removed og:title meta tag-->" & vbCrLf)
                End If


                ' The Master directive and the two uc1 Register directives are required by the
                ' ClientSideDependencies and ContentTitle tags inserted elsewhere. They go at the
                ' PageTop marker if present, or else at the very start of the file.
                If FileHTML.Contains("<!--BelbeNix:PageTop-->") Then
                    FileHTML = FileHTML.Replace("<!--BelbeNix:PageTop-->", "<% Response.ContentType = ""text/html""%><%@ Master Language=""VB"" %>" & vbCrLf & "<%@ Register Src=""~/external/WCControls/v12/WC_ClientSideDependencies.ascx"" TagName=""ClientSideDependencies"" TagPrefix=""uc1"" %>" & vbCrLf & "<%@ Register Src=""~/external/WCControls/v12/page/ContentTitle.ascx"" TagName=""ContentTitle"" TagPrefix=""uc1"" %>" & vbCrLf)
                Else
                    FileHTML = "<% Response.ContentType = ""text/html""%><%@ Master Language=""VB"" %>" & vbCrLf & "<%@ Register Src=""~/external/WCControls/v12/WC_ClientSideDependencies.ascx"" TagName=""ClientSideDependencies"" TagPrefix=""uc1"" %>" & vbCrLf & "<%@ Register Src=""~/external/WCControls/v12/page/ContentTitle.ascx"" TagName=""ContentTitle"" TagPrefix=""uc1"" %>" & vbCrLf & FileHTML
                End If

                ' Optional placeholders are visible at their marker. When the marker is missing
                ' they are still appended, hidden, at the end of the file, so content pages that
                ' target header1 to header4 still find a matching ContentPlaceHolder id.
                If FileHTML.Contains("<!--BelbeNix:BodyHeader1-->") Then
                    FileHTML = FileHTML.Replace("<!--BelbeNix:BodyHeader1-->", "<asp:ContentPlaceHolder Visible=""true"" id=""header1"" runat=""server""></asp:ContentPlaceHolder>")
                Else
                    FileHTML = FileHTML & "<asp:ContentPlaceHolder Visible=""false"" id=""header1"" runat=""server""></asp:ContentPlaceHolder>"
                End If
                If FileHTML.Contains("<!--BelbeNix:BodyHeader2-->") Then
                    FileHTML = FileHTML.Replace("<!--BelbeNix:BodyHeader2-->", "<asp:ContentPlaceHolder Visible=""true"" id=""header2"" runat=""server""></asp:ContentPlaceHolder>")
                Else
                    FileHTML = FileHTML & "<asp:ContentPlaceHolder Visible=""false"" id=""header2"" runat=""server""></asp:ContentPlaceHolder>"
                End If
                If FileHTML.Contains("!--BelbeNix:BodyHeader3-->") Then
                    FileHTML = FileHTML.Replace("<!--BelbeNix:BodyHeader3-->", "<asp:ContentPlaceHolder Visible=""true"" id=""header3"" runat=""server""></asp:ContentPlaceHolder>")
                Else
                    FileHTML = FileHTML & "<asp:ContentPlaceHolder Visible=""false"" id=""header3"" runat=""server""></asp:ContentPlaceHolder>"
                End If
                If FileHTML.Contains("<!--BelbeNix:BodyHeader4-->") Then
                    FileHTML = FileHTML.Replace("<!--BelbeNix:BodyHeader4-->", "<asp:ContentPlaceHolder Visible=""true"" id=""header4"" runat=""server""></asp:ContentPlaceHolder>")
                Else
                    FileHTML = FileHTML & "<asp:ContentPlaceHolder Visible=""false"" id=""header4"" runat=""server""></asp:ContentPlaceHolder>"
                End If

                ' Accepts either marker syntax. When neither is present, a red warning is
                ' prepended and the ContentTitle control is appended at the end, so the page still
                ' compiles.
                If FileHTML.Contains("<!--BelbeNix:ContentTitle-->") OrElse FileHTML.Contains("[MCAtlas:TitleContent]") Then
                    FileHTML = FileHTML.Replace("<!--BelbeNix:ContentTitle-->", "<uc1:ContentTitle ID=""ContentTitle1"" runat=""server""></uc1:ContentTitle>")
                    FileHTML = FileHTML.Replace("[MCAtlas:TitleContent]", "<uc1:ContentTitle ID=""ContentTitle1"" runat=""server""></uc1:ContentTitle>")
                Else
                    FileHTML = "<font color=""red"">" & "Template must have the following html content placeholder: &lt;!--BelbeNix:ContentTitle--&gt;" & "</font><br/>" & FileHTML & "<uc1:ContentTitle ID=""ContentTitle1"" runat=""server""></uc1:ContentTitle>"
                End If

                ' The marker receives two visible placeholders, content and content1. Without it,
                ' both are appended hidden and a warning is prepended.
                If FileHTML.Contains("<!--BelbeNix:BodyContent1-->") OrElse FileHTML.Contains("[MCAtlas:BodyContent]") Then
                    FileHTML = FileHTML.Replace("<!--BelbeNix:BodyContent1-->", "<asp:ContentPlaceHolder Visible=""true"" id=""content"" runat=""server""></asp:ContentPlaceHolder><asp:ContentPlaceHolder Visible=""true"" id=""content1"" runat=""server""></asp:ContentPlaceHolder>")
                    FileHTML = FileHTML.Replace("[MCAtlas:BodyContent]", "<asp:ContentPlaceHolder Visible=""true"" id=""content"" runat=""server""></asp:ContentPlaceHolder><asp:ContentPlaceHolder Visible=""true"" id=""content1"" runat=""server""></asp:ContentPlaceHolder>")
                Else
                    FileHTML = "<font color=""red"">" & "Template must have the following html content placeholder: &lt;!--BelbeNix:BodyContent1--&gt;" & "</font><br/>" & FileHTML & "<asp:ContentPlaceHolder Visible=""false"" id=""content"" runat=""server""></asp:ContentPlaceHolder><asp:ContentPlaceHolder Visible=""false"" id=""content1"" runat=""server""></asp:ContentPlaceHolder>"
                End If

                ' The sub content and footer placeholders below follow the same visible-at-marker
                ' or hidden-at-end rule as the headers.
                If FileHTML.Contains("<!--BelbeNix:BodySubContent1-->") Then
                    FileHTML = FileHTML.Replace("<!--BelbeNix:BodySubContent1-->", "<asp:ContentPlaceHolder Visible=""true"" id=""subContent1"" runat=""server""></asp:ContentPlaceHolder>")
                Else
                    FileHTML = FileHTML & "<asp:ContentPlaceHolder Visible=""false"" id=""subContent1"" runat=""server""></asp:ContentPlaceHolder>"
                End If
                If FileHTML.Contains("<!--BelbeNix:BodySubContent2-->") Then
                    FileHTML = FileHTML.Replace("<!--BelbeNix:BodySubContent2-->", "<asp:ContentPlaceHolder Visible=""true"" id=""subContent2"" runat=""server""></asp:ContentPlaceHolder>")
                Else
                    FileHTML = FileHTML & "<asp:ContentPlaceHolder Visible=""false"" id=""subContent2"" runat=""server""></asp:ContentPlaceHolder>"
                End If
                If FileHTML.Contains("<!--BelbeNix:BodySubContent3-->") Then
                    FileHTML = FileHTML.Replace("<!--BelbeNix:BodySubContent3-->", "<asp:ContentPlaceHolder Visible=""true"" id=""subContent3"" runat=""server""></asp:ContentPlaceHolder>")
                Else
                    FileHTML = FileHTML & "<asp:ContentPlaceHolder Visible=""false"" id=""subContent3"" runat=""server""></asp:ContentPlaceHolder>"
                End If

                If FileHTML.Contains("<!--BelbeNix:BodyFooter1-->") Then
                    FileHTML = FileHTML.Replace("<!--BelbeNix:BodyFooter1-->", "<asp:ContentPlaceHolder Visible=""true"" id=""footer1"" runat=""server""></asp:ContentPlaceHolder>")
                Else
                    FileHTML = FileHTML & "<asp:ContentPlaceHolder Visible=""false"" id=""footer1"" runat=""server""></asp:ContentPlaceHolder>"
                End If
                If FileHTML.Contains("<!--BelbeNix:BodyFooter2-->") Then
                    FileHTML = FileHTML.Replace("<!--BelbeNix:BodyFooter2-->", "<asp:ContentPlaceHolder Visible=""true"" id=""footer2"" runat=""server""></asp:ContentPlaceHolder>")
                Else
                    FileHTML = FileHTML & "<asp:ContentPlaceHolder Visible=""false"" id=""footer2"" runat=""server""></asp:ContentPlaceHolder>"
                End If
                If FileHTML.Contains("<!--BelbeNix:BodyFooter3-->") Then
                    FileHTML = FileHTML.Replace("<!--BelbeNix:BodyFooter3-->", "<asp:ContentPlaceHolder Visible=""true"" id=""footer3"" runat=""server""></asp:ContentPlaceHolder>")
                Else
                    FileHTML = FileHTML & "<asp:ContentPlaceHolder Visible=""false"" id=""footer3"" runat=""server""></asp:ContentPlaceHolder>"
                End If

                ' StreamWriter writes the final string as UTF-8 without a byte order mark,
                ' replacing the file's old content.
                mpFile.Write(FileHTML)

                mpFile.Close()
            End If

        End If
    End Sub

    ''' <summary>
    ''' m.Value is the whole img tag and group 1 is the srcset text. The split is on every comma, so
    ''' a URL containing a comma would be split apart. Each non-blank candidate keeps its descriptor
    ''' and has only its leading URL rewritten. For "a.jpg 1x, b.jpg 2x", both a.jpg and b.jpg
    ''' become repeater URLs while " 1x" and " 2x" stay.
    ''' </summary>
    Private Shared Function handleSrcSetMatchFound(WebRoot As String, BaseUri As Uri, ByVal m As Match) As String
        Dim SrcSet = m.Groups(1).Value
        Dim Original = m.Value
        Dim SrcSetParts As String() = SrcSet.Split(New Char() {","c})
        ' The offset of the srcset value inside the tag lets the return line splice the new value
        ' between the unchanged text before and after it.
        Dim SrcSetPartsOffset = m.Groups(1).Index - m.Index
        Dim SrcSetPartsLength = m.Groups(1).Length
        For Each SrcPart As String In SrcSetParts
            If Not String.IsNullOrWhiteSpace(SrcPart) Then
                Dim Trimmed As String = SrcPart.Trim()
                Dim matchPattern = "^([^,\s]+)"
                Dim UpdatedRef = Regex.Replace(Trimmed, matchPattern, Function(m2) handleUrlReplaceWithRepeater(WebRoot, BaseUri, m2), RegexOptions.IgnoreCase Or RegexOptions.Multiline)
                ' Replaces the candidate inside the accumulated srcset string. Trailing whitespace
                ' of a part is dropped because UpdatedRef comes from the fully trimmed text.
                SrcSet = SrcSet.Replace(SrcPart.TrimStart(), UpdatedRef)
            End If
        Next
        Return Left(Original, SrcSetPartsOffset) & SrcSet & Original.Substring(SrcSetPartsOffset + SrcSetPartsLength)
    End Function

    ''' <summary>
    ''' The pattern anchored at the start captures the first run of characters without spaces or
    ''' commas, i.e. the URL. It is resolved against BaseUri and sent through the repeater rule, and
    ''' the replacement is done inside m2.Value.
    ''' </summary>
    Private Shared Function handleUrlReplaceWithRepeater(WebRoot As String, BaseUri As Uri, ByVal m2 As Match) As String
        Dim Url = m2.Groups(1).Value
        Return m2.Value.Replace(Url, PrefixURLRepeaterToURLIfNecessary(ConvertRelativePathToAbsolutePath(BaseUri, Url), WebRoot))
    End Function

    ''' <summary>
    ''' Returns "" when the group did not take part in the match or when reading it throws, so
    ''' callers never receive Nothing.
    ''' </summary>
    Public Shared Function GetRegexValueByRegexMatchArrayIndex(ByVal match As Match, ByVal Index As Integer) As String
        Dim value As String = ""
        Try
            value = match.Groups(Index).Value
        Catch ex As Exception

        End Try
        Return value
    End Function


    ''' <summary>
    ''' Only plain-http URLs are proxied; https, protocol-relative, relative and other-scheme URLs
    ''' are returned unchanged. "http:..." becomes
    ''' "/external/wcpages/v12/master/tools/repeater.aspx?url=" plus the value encoded by
    ''' WC_QueryStringHelper.Encode. A root-relative "/x.css" gets webroot prepended: directly when
    ''' webroot is https, otherwise the combined value goes through the repeater.
    ''' </summary>
    Public Shared Function PrefixURLRepeaterToURLIfNecessary(ByVal url As String, Optional ByVal webroot As String = "") As String
        Dim UpdatedURL As String = url
        If UpdatedURL.ToLower.StartsWith("http:") Then
            UpdatedURL = "/external/wcpages/v12/master/tools/repeater.aspx?url=" & WC_QueryStringHelper.Encode(UpdatedURL)
        ElseIf Not UpdatedURL.ToLower.StartsWith("https:") AndAlso Not UpdatedURL.ToLower.StartsWith("//") AndAlso UpdatedURL.ToLower.StartsWith("/") Then
            If webroot.ToLower.StartsWith("https:") Then
                UpdatedURL = webroot & url
            Else
                UpdatedURL = "/external/wcpages/v12/master/tools/repeater.aspx?url=" & WC_QueryStringHelper.Encode(webroot & url)
            End If
        End If
        Return UpdatedURL
    End Function

    Public Shared Function PrefixWebRootToURLIfNecessary(ByVal url As String, Optional ByVal webroot As String = "") As String
        Dim UpdatedURL As String = url
        Dim rg As Regex = New Regex("^\w+:")
        If Not url.StartsWith("~") AndAlso url <> "" AndAlso Not url.ToLower.StartsWith("http") AndAlso Not url.ToLower.StartsWith("//") AndAlso Not url.StartsWith("#") AndAlso Not rg.IsMatch(url) Then
            If webroot <> "" And webroot.ToLower <> UpdatedURL.ToLower Then
                UpdatedURL = webroot & UpdatedURL
            Else
                If HttpContext.Current.Request IsNot Nothing Then
                    UpdatedURL = HttpContext.Current.Request.ServerVariables("WebRoot").ToString & UpdatedURL
                End If
            End If
        End If
        Return UpdatedURL
    End Function

    ''' <summary>
    ''' Follows the same rules as PrefixWebRootToURLIfNecessary, except that "#" fragments are
    ''' prefixed as well and the fallback comes from the HTTPS_SSL_URL server variable.
    ''' </summary>
    Public Shared Function PrefixSecureWebRootToURLIfNecessary(ByVal url As String, Optional ByVal webroot As String = "") As String
        Dim UpdatedURL As String = url
        Dim rg As Regex = New Regex("^\w+:")
        If Not url.StartsWith("~") And url <> "" And Not url.ToLower.StartsWith("http") And Not url.ToLower.StartsWith("//") And Not rg.IsMatch(url) Then
            If webroot <> "" And webroot.ToLower <> UpdatedURL.ToLower Then
                UpdatedURL = webroot & UpdatedURL
            Else
                If HttpContext.Current.Request IsNot Nothing Then
                    UpdatedURL = HttpContext.Current.Request.ServerVariables("HTTPS_SSL_URL").ToString & UpdatedURL
                End If
            End If
        End If
        Return UpdatedURL
    End Function

    ''' <summary>
    ''' Resolves with System.Uri combining rules, so "css/a.css" against a base of /t/index.html
    ''' gives /t/css/a.css, "/a.css" resolves from the host root and "../" climbs a folder. Values
    ''' starting with "~", a "scheme:" or "//" are returned untouched.
    ''' </summary>
    Public Shared Function ConvertRelativePathToAbsolutePath(uri As Uri, url As String) As String
        Dim v As String = url
        If Not url.StartsWith("~") AndAlso Not New Regex("^\w+:").IsMatch(url) AndAlso Not url.StartsWith("//") Then
            v = New Uri(New Uri(uri.ToString()), url).ToString()
        End If
        Return v
    End Function

#End Region

End Class
