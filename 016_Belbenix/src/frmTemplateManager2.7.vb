Imports BelreNo

Partial Public Class frmTemplateManager2
    Inherits WC_WindowsForm

    'Properties to hold the current webmenu info

    'datatable used to pass into the new page:

    'Actual URL of area/page

    'Domain for this instance

#Region "Functions to Create Master Page"
    ''' <summary>
    ''' Insert the needed html for the content tag to the given html and return it
    ''' </summary>
    ''' <param name="strHTML">original html without content tag inserted into it</param>
    ''' <param name="strContentTag">Tag for content that was selected in 'tvContent' treeview control</param>
    ''' <returns>Returns the given html with the necessary text inserted to create the content tag in the page</returns>
    ''' <remarks></remarks>
    Private Function CreatePageHTML(ByVal strHTML As String, ByVal strContentTag As String) As String

        Dim Pos As Integer = 0
        Dim NewPos As Integer = 0
        Dim strStart As String = ""
        Dim strEnd As String = ""
        Dim strContain As String = ""
        Dim strNewContent As String = ""
        Dim strTag As String = ""
        Dim newContent As String = ""
        Dim strQuote As String = """"

        Try
            'Identify content tag -- replace codes for links and text
            Select Case strContentTag
                Case "Script"
                    Pos = InStr(strHTML, "<script")      'find where the script tag starts
                    ' When the template has no "<script", InStr returns 0 and Substring(0, -1)
                    ' throws ArgumentOutOfRangeException.
                    strStart = strHTML.Substring(0, Pos - 1)    'everything to the left of that tag -- usually header
                    NewPos = InStr(strHTML, "</script>")        'find where the script tag ends
                    ' InStr is 1-based and "</script>" is 9 characters long. If the tag starts at
                    ' 0-based index 100, InStr returns 101 and Substring(109) starts just past its
                    ' closing ">".
                    strEnd = strHTML.Substring(NewPos + 8)      'Everytning after the script tag (always includes
                                                                '    div tag wraps)

                    'build the script tag contents
                    strNewContent = strStart & _
                    "<script language =" & strQuote & "vb" & strQuote & " runat=" & strQuote & "server" & strQuote & ">" & vbCrLf & _
              " Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load" & vbCrLf & _
              " Dim objMeta As New WC_PageMeta" & vbCrLf & _
              " objMeta.SetTitle(" & strQuote & ToVBStringLiteralContent(Trim$(txtPageTitle.Text)) & strQuote & ", Me.Page)" & vbCrLf & _
              " objMeta.AddMetaTagContent(" & strQuote & "description" & strQuote & ", " & strQuote & ToVBStringLiteralContent(txtMetaDescription.Text) & strQuote & ", Me.Page)" & vbCrLf & _
              " objMeta.AddMetaTagContent(" & strQuote & "keywords" & strQuote & ", " & strQuote & ToVBStringLiteralContent(txtMetaKeywords.Text) & strQuote & ", Me.Page)" & vbCrLf & _
              " End Sub" & vbCrLf & _
              " </script>" & strEnd

                Case "Link Bar"     '(WebMenu tag)
                    'actual webmenu tag begins with ID= and ends before fullcontent.
                    'it is not automatically assigned when the site is set up 
                    'because this could be webmenu1, 2, or 3 (depending on the type of site)

                    Pos = InStr(strHTML.ToLower, "webmenu id=")      'Find the position of the webmenu tag
                    ' Pos - 1 is the 0-based start of "webmenu". Going back five more characters
                    ' puts the tag's opening prefix into strContain rather than strStart. A prefix
                    ' of any other length would split the tag.
                    strStart = strHTML.Substring(0, Pos - 6)                'Isolate everything before that 
                    'Find where the webmenutag begins
                    strContain = strHTML.Substring(Pos - 6)

                    NewPos = InStr(strContain.ToLower, "</asp:content>")    'Find where the webmenu tag ends
                    ' NewPos is 1-based within strContain, so strEnd starts exactly at
                    ' "</asp:content>" and strTag holds everything before it.
                    strEnd = strContain.Substring(NewPos - 1)               'Isolate everything after it

                    strTag = strContain.Substring(0, NewPos - 1)            'just the webmenutag by itself
                    Dim TagElement As String
                    Dim LevelModeTag As String = ""
                    Dim MenuNode As TreeNode = tvWebMenu.SelectedNode
                    newContent = strTag.Trim
                    ' Test the Peers names first: "LevelModeShowBaseMenuPeers" also contains
                    ' "LevelModeShowBaseMenu", so with the branches swapped a peers attribute
                    ' would get the non-peers replacement.
                    For Each TagElement In strTag.Trim.Split(" "c)
                        If TagElement.Contains("LevelModeShowBaseMenuPeers") Or TagElement.Contains("LevelModeShowParentMenuPeers") Then
                            LevelModeTag = GetLevelModePeersReplacementContentTag(TagElement)
                            ' The match needs the leading space, so an attribute separated by a
                            ' tab or newline is split into a different element and is not
                            ' replaced. Each replacement tag brings its own leading space back.
                            newContent = newContent.Replace(" " & TagElement, LevelModeTag)
                        ElseIf TagElement.Contains("LevelModeShowBaseMenu") Or TagElement.Contains("LevelModeShowParentMenu") Or _
                               TagElement.Contains("LevelModeShowChildMenuItems") Or TagElement.Contains("LevelModeShowChildMenuChildMenuItems") Then
                            LevelModeTag = GetLevelModeReplacementContentTag(TagElement)
                            newContent = newContent.Replace(" " & TagElement, LevelModeTag)
                        ElseIf TagElement.Contains("LevelModeBaseMenuID") Then
                            If rdoGlobalLevel.Checked = True Then
                                If MenuNode.Level = 1 Then
                                    ' At global level, a level-1 node uses its parent's Tag, a
                                    ' level-0 node its own Tag, and deeper nodes climb to their
                                    ' level-1 ancestor. A null SelectedNode throws here.
                                    LevelModeTag = "  LevelModeBaseMenuID=" & strQuote & MenuNode.Parent.Tag.ToString & strQuote
                                ElseIf MenuNode.Level = 0 Then
                                    LevelModeTag = "  LevelModeBaseMenuID=" & strQuote & MenuNode.Tag.ToString & strQuote
                                Else
                                    Do Until MenuNode.Level = 1
                                        ' MenuNode is reassigned here and kept for the rest of the
                                        ' loop, so a later LevelModeBaseMenuID element starts from
                                        ' this ancestor.
                                        MenuNode = MenuNode.Parent
                                    Loop
                                    LevelModeTag = "  LevelModeBaseMenuID=" & strQuote & MenuNode.Tag.ToString & strQuote
                                End If
                            Else
                                LevelModeTag = "  LevelModeBaseMenuID=" & strQuote & MenuNode.Tag.ToString & strQuote
                            End If
                            newContent = newContent.Replace(" " & TagElement, LevelModeTag)
                        End If
                    Next
                    strNewContent = strStart & vbCrLf & newContent & vbCrLf & strEnd

                ' An unrecognized tag leaves strNewContent empty, so the caller gets "" back
                ' rather than the original html.
                Case Else
            End Select

            Return strNewContent
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    'Returns the given text in a form that can be placed between the quotes of a VB string literal
    '   inside a server-side script block
    Private Function ToVBStringLiteralContent(ByVal Value As String) As String
        If Value Is Nothing Then Return ""
        ' Quotes must be doubled before the replacements below add their own quotes, or those
        ' quotes would be doubled too.
        Dim strResult As String = Value.Replace("""", """""")
        ' Splitting "</" into "<" & "/" keeps text such as "</script>" from closing the server
        ' script block. For example, a"b</x becomes a""b<" & "/x.
        strResult = strResult.Replace("</", "<"" & ""/")
        ' CRLF and lone CR are reduced to LF first, so each line break becomes exactly one " &
        ' vbCrLf & " joint.
        strResult = strResult.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf)
        Return strResult.Replace(vbLf, """ & vbCrLf & """)
    End Function

    Private Function GetLevelModePeersReplacementContentTag(ByVal Tag As String) As String

        Dim strLevelMode As String = ""
        Dim strQuote As String = """"

        Try
            If rdoGlobalLevel.Checked = True Then
                strLevelMode = " LevelModeShowBaseMenuPeers=" & strQuote & "True" & strQuote
            ElseIf rdoParentLevel.Checked = True Then
                strLevelMode = " LevelModeShowParentMenuPeers=" & strQuote & "True" & strQuote
            ElseIf rdoSameLevel.Checked = True Then
                strLevelMode = " LevelModeShowBaseMenuPeers=" & strQuote & "True" & strQuote
            ElseIf rdoChildLevel.Checked = True Then
                ' Child levels drop the peers attribute: " " replaces " attr" with a single space.
                ' If no radio is checked, "" removes the attribute together with its space.
                strLevelMode = " "
            ElseIf rdoChildPagesUnderChild.Checked = True Then
                strLevelMode = " "
            End If
            Return strLevelMode
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    Private Function GetLevelModeReplacementContentTag(ByVal Tag As String) As String

        Dim strLevelMode As String = ""
        Dim strQuote As String = """"

        Try
            If rdoGlobalLevel.Checked = True Then
                strLevelMode = " LevelModeShowBaseMenu=" & strQuote & "True" & strQuote
            ElseIf rdoParentLevel.Checked = True Then
                strLevelMode = " LevelModeShowParentMenu=" & strQuote & "True" & strQuote
            ElseIf rdoSameLevel.Checked = True Then
                strLevelMode = " LevelModeShowBaseMenu=" & strQuote & "True" & strQuote
            ElseIf rdoChildLevel.Checked = True Then
                strLevelMode = " LevelModeShowChildMenuItems=" & strQuote & "True" & strQuote
            ElseIf rdoChildPagesUnderChild.Checked = True Then
                strLevelMode = " LevelModeShowChildMenuChildMenuItems=" & strQuote & "True" & strQuote
            End If
            Return strLevelMode
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Parse through existing text to find local variables needed(ex: adkeyword)
    ''' </summary>
    ''' <returns>Returns a string containing the local variables for the new page</returns>
    ''' <remarks></remarks>
    Private Function ParseHTMLForBannerAdKeywords() As String

        Dim strAdKeywords As String = ""
        Dim parse As New WC_HTMLParser.HTMLparser
        Dim chunk As WC_HTMLParser.HTMLchunk       'Object to receive a chunk of parsed text

        Try

            parse.oHE.AddTag("uc", "")

            'Load html of master page into text parser
            parse.LoadFromFile(mstr_LocalTempFileName)

            'parse first tag
            'ignore everything until the start of top banner tag
            chunk = parse.ParseNextTag()
            ' The tag tests are case-sensitive substring matches.
            Do Until chunk.sTag.Contains("asp")
                chunk = parse.ParseNextTag()
            Loop

            'Find the adkeyword in the html text
            Do Until chunk.sTag.Equals("")
                ' Every banner control found overwrites strAdKeywords, so the last one in the file
                ' wins. With none found, "" is returned.
                If chunk.sTag.Contains("uc") And chunk.sTag.Contains("banner") Then
                    strAdKeywords = chunk.oParams("adkeyword").ToString()
                End If
                chunk = parse.ParseNextTag()
            Loop

            Return strAdKeywords
        Catch ex As Exception
            Throw ex
        Finally
            parse = Nothing
            chunk = Nothing
        End Try
    End Function

#End Region

#Region "Relating to SaveDocument Sub"

    Private Function GetWebMenuNodeByMenuID(ByVal MenuID As Integer) As TreeNode

        Dim ChildMenuNode As TreeNode = Nothing

        Try
            ChildMenuNode = GetChildWebMenuNodeByMenuID(tvWebMenu.Nodes, MenuID)
        Catch ex As Exception
            Throw ex
        End Try

        Return ChildMenuNode

    End Function

    Private Function GetChildWebMenuNodeByMenuID(ByVal ChildNodes As TreeNodeCollection, ByVal MenuID As Integer) As TreeNode

        Dim ChildMenuNode As TreeNode
        Dim Node As TreeNode

        Try
            ChildMenuNode = Nothing
            ' Depth-first, parent before children. The first node whose Tag converts to MenuID
            ' wins, and Nothing is returned when none does. A Tag that is not numeric throws
            ' InvalidCastException.
            For Each Node In ChildNodes
                If CInt(Node.Tag) = MenuID Then
                    ChildMenuNode = Node
                    Exit For
                End If
                ChildMenuNode = GetChildWebMenuNodeByMenuID(Node.Nodes, MenuID)
                If ChildMenuNode IsNot Nothing Then
                    Exit For
                End If
            Next Node
            Return ChildMenuNode
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    'this changes the url to a folder like /CALLANIX24/PageName/page.aspx or /CALLANIX24/page.aspx
    '  from a URL like http://domain/EntityName/PageName/Page.aspx
    '  or from a URL like http://domain/CALLANIX24/PageName/Page.aspx
    Private Function ConvertWebURLToRelativeFTPFolder(ByVal URL As String) As String

        Dim strOutFolder As String = ""

        Try
            ' A blank URL returns "".
            If URL.Trim <> "" Then
                'only if it's not already FTP:
                If (Not URL.ToUpper.Trim.StartsWith("HTTP://") And Not URL.ToUpper.Trim.StartsWith("HTTPS://")) Then
                    URL = "http://" & URL
                End If

                'Replace the root domain with nothing
                strOutFolder = URL.ToUpper.Trim.Replace(WC_ApplicationManager.ApplicationInstance.WebRoot.Trim.ToUpper, "")

                'check to see if it contains the websiteroot folder ("AssociationWebsite or "Training Website")
                If Not strOutFolder.Contains(mstr_WebsiteRootFolder.ToUpper) Then

                    'It doesn't contain the association website folder
                    'is the url file /index.aspx?  if so, it's the rootsite's index.aspx which is in that folder
                    If Not strOutFolder.ToLower.Equals("/index.aspx") Then
                        'so it doesn't match the above, so it is either...
                        '   /CALLANIX24/PageName/page.aspx -OR-
                        '   /PageName/page.aspx or maybe it is just /page.aspx at the root folder
                        'we need to add /AssociationWebsite to the front of every folder, or /CALLANIX24 based on...
                        If (Not strOutFolder.ToUpper.StartsWith("/WC")) And strOutFolder.StartsWith("/") Then
                            'so it's a folder that presumably starts with /PageName (or it could be /page.aspx).

                            'strip off the FIRST '/', so it's PageName/Page.aspx
                            strOutFolder = strOutFolder.Remove(0, 1)

                            'put the website root folder and /WC in front of it
                            strOutFolder = mstr_WebsiteRootFolder & "/WC" & strOutFolder
                        ElseIf strOutFolder.ToUpper.StartsWith("/WC") Then
                            ' For example, "/WC24/PAGE.ASPX" becomes mstr_WebsiteRootFolder &
                            ' "/WC24/PAGE.ASPX", and the file name is removed below.
                            strOutFolder = mstr_WebsiteRootFolder & strOutFolder
                        End If

                    End If
                End If

                strOutFolder = strOutFolder.Replace("\", "/")

                'Remove the file name (page.aspx )if the URL has it in it
                If System.IO.Path.GetFileName(strOutFolder).ToUpper.Trim <> String.Empty Then
                    ' Replace removes every occurrence of the file name in the path, not just the
                    ' last segment. A folder whose name equals the file name is also emptied.
                    strOutFolder = strOutFolder.Replace(System.IO.Path.GetFileName(strOutFolder).ToUpper.Trim, "")
                End If

                'Add the path from the FTPRoot to the CALLANIX folder, to give the final path:
                strOutFolder = mstr_FTPPathFromRootToCALLANIXFolder & strOutFolder

            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return strOutFolder

    End Function
    'This creates the final HTML for the new page using the template HTML (htmlTemplate) and 
    '   Replacing the following:
    '       - ContentID="-1" in the div tag
    '       - ContentID="0" in the content tag
    '       - '<title>0</title>' with the page title from the wizard
    '       - 'adkeyword="0" with a keyword from the banner page
    '       - <meta name="description" content="0"/> with the meta description from the wizard
    '       - <meta name="keywords" content="0"/> with the meta keywords from the wizard
    '       - MenuID="0" and LevelModeBaseMenuID="0" with the menu settings
    Private Function GetFinalHTML(ByVal TemplateHTML As String, ByVal NewContentID As Integer, ByVal AdKeyword As String, _
                                  ByVal MenuID As Integer, ByVal ParentMenuID As Integer, ByVal CTAContentID As Integer) As String

        Dim FinalHTML As String = TemplateHTML
        Dim TemplateString, Q, ZeroCode As String
        Dim Elements() As String
        Dim LevelModeTag As String
        Dim Position As Integer

        Try
            Q = Chr(34)
            ZeroCode = Q & "0" & Q
            ' Tokens come from the untouched template, so replaced text is never scanned again. A
            ' placeholder only matches as a whole space-delimited token, so `MenuID="0">` with the
            ' bracket attached is left as is.
            Elements = TemplateHTML.Trim.Split(" "c)
            Position = 0

            Do While Position < Elements.Length
                TemplateString = Elements(Position)
                'ContentID="-1"
                If CTAContentID > 0 Then
                    If TemplateString.ToUpper.Trim = "CONTENTID=" & Q & "-1" & Q Then
                        ' Replace changes every occurrence. Later tokens with the same text find
                        ' nothing left to replace.
                        FinalHTML = FinalHTML.Replace(" " & TemplateString, " ContentID=" & Q & CTAContentID.ToString & Q)
                    End If
                End If

                'ContentID="0"
                If NewContentID > 0 Then
                    If TemplateString.ToUpper.Trim = "CONTENTID=" & ZeroCode Then
                        'ContentID="0" -- found in 'a99_title.aspx'
                        FinalHTML = FinalHTML.Replace(" " & TemplateString, " ContentID=" & Q & NewContentID.ToString & Q)
                    End If
                End If

                'adkeyword="0"
                If AdKeyword.Trim <> String.Empty Then
                    If TemplateString.ToUpper.Trim = "ADKEYWORD=" & ZeroCode Then
                        'adkeyword="0"
                        FinalHTML = FinalHTML.Replace(" " & TemplateString, " AdKeyword=" & Q & AdKeyword.Trim & Q)
                    End If
                End If

                'MenuID="0"
                If MenuID > 0 Then
                    If TemplateString.ToUpper.Trim = "MENUID=" & ZeroCode Then
                        'MenuID="0"
                        FinalHTML = FinalHTML.Replace(" " & TemplateString, " MenuID=" & Q & MenuID.ToString & Q)
                    End If
                End If

                'LevelModeBaseMenuID="0"
                If ParentMenuID > 0 Then
                    If TemplateString.ToUpper.Trim = "LEVELMODEBASEMENUID=" & ZeroCode Then
                        'LevelModeBaseMenuID="0"
                        LevelModeTag = ""
                        If rdoGlobalLevel.Checked = True Then
                            Dim ParentMenuText As String = ""
                            For Each Page_Row As DataRow In mdt_WebMenu.Rows
                                ' mdt_WebMenu needs MenuID and MenuText columns. If several rows
                                ' match, the last one wins.
                                If Page_Row("MenuID").ToString = ParentMenuID.ToString Then
                                    ParentMenuText = Page_Row("MenuText").ToString
                                End If
                            Next
                            Dim MenuNode As TreeNode
                            Dim foundNodes() As TreeNode
                            ' Nodes.Find searches by node Name, not Text, so the tree nodes must
                            ' be named by menu text. With no match, foundNodes(0) throws
                            ' IndexOutOfRangeException.
                            foundNodes = tvWebMenu.Nodes.Find(ParentMenuText, True)
                            MenuNode = foundNodes(0)
                            If MenuNode.Level = 1 Then
                                LevelModeTag = "  LevelModeBaseMenuID=" & Q & ParentMenuID.ToString & Q
                            ElseIf MenuNode.Level = 0 Then
                                ' A top-level parent makes the new page its own base menu.
                                LevelModeTag = "  LevelModeBaseMenuID=" & Q & MenuID.ToString & Q
                            Else
                                Do Until MenuNode.Level = 1
                                    MenuNode = MenuNode.Parent
                                Loop
                                LevelModeTag = "  LevelModeBaseMenuID=" & Q & MenuNode.Tag.ToString & Q
                            End If
                        Else
                            LevelModeTag = "  LevelModeBaseMenuID=" & Q & MenuID.ToString & Q
                        End If

                        If rdoGlobalLevel.Checked = True Then
                            LevelModeTag &= " LevelModeShowBaseMenu=" & Q & "True" & Q
                            LevelModeTag &= " LevelModeShowBaseMenuPeers=" & Q & "True" & Q
                        End If
                        If rdoParentLevel.Checked = True Then
                            LevelModeTag &= " LevelModeShowParentMenu=" & Q & "True" & Q
                            LevelModeTag &= " LevelModeShowParentMenuPeers=" & Q & "True" & Q
                        End If
                        If rdoSameLevel.Checked = True Then
                            LevelModeTag &= " LevelModeShowBaseMenu=" & Q & "True" & Q
                            LevelModeTag &= " LevelModeShowBaseMenuPeers=" & Q & "True" & Q
                        End If
                        If rdoChildLevel.Checked = True Then
                            LevelModeTag &= " LevelModeShowChildMenuItems=" & Q & "True" & Q
                        End If
                        ' Child pages under child sets both child attributes, while CreatePageHTML
                        ' writes one attribute per tag.
                        If rdoChildPagesUnderChild.Checked = True Then
                            LevelModeTag &= " LevelModeShowChildMenuItems=" & Q & "True" & Q
                            LevelModeTag &= " LevelModeShowChildMenuChildMenuItems=" & Q & "True" & Q
                        End If
                        FinalHTML = FinalHTML.Replace(" " & TemplateString, LevelModeTag)
                    End If
                End If

                Position += 1

            Loop

            ' Pages with a master page carry title and meta values inside VB code, so they are
            ' escaped with ToVBStringLiteralContent. Plain pages put them in markup and use
            ' HtmlEncode instead.
            If FinalHTML.ToUpper.Contains("MASTERPAGEFILE=" & Q) Then
                ' These three turn the older HtmlMeta placeholders into WC_PageMeta calls. The
                ' removals below then delete the HtmlMeta declarations they relied on.
                FinalHTML = FinalHTML.Replace("Page.Header.Title = " & Q & "0" & Q, "objMeta.SetTitle(" & Q & ToVBStringLiteralContent(txtPageTitle.Text.Trim) & Q & ", Me.Page)")
                FinalHTML = FinalHTML.Replace("metaKeywords.Content = " & Q & "0" & Q, "objMeta.AddMetaTagContent(" & Q & "keywords" & Q & ", " & Q & ToVBStringLiteralContent(txtMetaKeywords.Text.Trim) & Q & ", Me.Page)")
                FinalHTML = FinalHTML.Replace("metaDescr.Content = " & Q & "0" & Q, "objMeta.AddMetaTagContent(" & Q & "description" & Q & ", " & Q & ToVBStringLiteralContent(txtMetaDescription.Text.Trim) & Q & ", Me.Page)")

                FinalHTML = FinalHTML.Replace("Dim metaKeywords As New HtmlMeta()", "Dim objMeta As New WC_PageMeta")
                FinalHTML = FinalHTML.Replace("Page.Header.Controls.AddAt(1, metaDescr)", "")
                FinalHTML = FinalHTML.Replace("Page.Header.Controls.AddAt(2, metaKeywords)", "")
                FinalHTML = FinalHTML.Replace("metaKeywords.Name = " & Q & "keywords" & Q, "")
                FinalHTML = FinalHTML.Replace("metaDescr.Name = " & Q & "description" & Q, "")
                FinalHTML = FinalHTML.Replace("Dim metaDescr As New HtmlMeta", "")

                ' These cover templates already written with WC_PageMeta placeholders. When the
                ' old form was present they find nothing left to replace.
                FinalHTML = FinalHTML.Replace("objMeta.SetTitle(" & Q & "0" & Q & ", Me.Page)", "objMeta.SetTitle(" & Q & ToVBStringLiteralContent(txtPageTitle.Text.Trim) & Q & ", Me.Page)")
                FinalHTML = FinalHTML.Replace("objMeta.AddMetaTagContent(" & Q & "keywords" & Q & ", " & Q & "0" & Q & ", Me.Page)", _
                                                "objMeta.AddMetaTagContent(" & Q & "keywords" & Q & ", " & Q & ToVBStringLiteralContent(txtMetaKeywords.Text.Trim) & Q & ", Me.Page)")
                FinalHTML = FinalHTML.Replace("objMeta.AddMetaTagContent(" & Q & "description" & Q & ", " & Q & "0" & Q & ", Me.Page)", _
                                                "objMeta.AddMetaTagContent(" & Q & "description" & Q & ", " & Q & ToVBStringLiteralContent(txtMetaDescription.Text.Trim) & Q & ", Me.Page)")
            Else
                '<title>0</title>
                Dim title1 As String = "<title>" & Q & "0" & Q & "</title>"
                Dim title2 As String = "<title>" & System.Net.WebUtility.HtmlEncode(txtPageTitle.Text.Trim) & "</title>"
                FinalHTML = FinalHTML.Replace(title1, title2)

                '<meta name="description" content="0"/>
                Dim meta1 As String = "<meta name=" & Q & "description" & Q & " content=" & Q & "0" & Q & "/>"
                Dim meta2 As String = "<meta name=" & Q & "description" & Q & " content=" & Q & System.Net.WebUtility.HtmlEncode(txtMetaDescription.Text.Trim) & Q & "/>"
                FinalHTML = FinalHTML.Replace(meta1, meta2)

                '<meta name="keywords" content="0"/>
                Dim meta3 As String = "<meta name=" & Q & "keywords" & Q & " content=" & Q & "0" & Q & "/>"
                Dim meta4 As String = "<meta name=" & Q & "keywords" & Q & " content=" & Q & System.Net.WebUtility.HtmlEncode(txtMetaKeywords.Text.Trim) & Q & "/>"
                FinalHTML = FinalHTML.Replace(meta3, meta4)

            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return FinalHTML
    End Function

    Private Function GetTemplatePageHTML(ByVal URL As String) As String

        'URL may be a URL like http://domain/assocwebsite/page.aspx  or  
        '      a folder like /CALLANIX24/PageName/page.aspx or /CALLANIX24/page.aspx

        Dim TemplatePageHtml As String = ""
        Dim Pagefolder As String
        Dim position As Integer
        Dim FinalFolder As String
        Dim strPageFolder As String
        Dim strFileName As String
        Dim strFTPFolder As String
        Dim strTemplateExtractFile As String
        Dim TargetFTPfolder As String
        Dim TargetFTPRoot As String

        Try
            Pagefolder = URL
            position = 0
            FinalFolder = ""
            strPageFolder = ""
            strFileName = ""
            strFTPFolder = ""

            If Pagefolder <> "" Then
                ' The file name is taken from the URL as given, so a query string stays part of
                ' it.
                strFileName = System.IO.Path.GetFileName(Pagefolder)
                strFTPFolder = ConvertWebURLToRelativeFTPFolder(Pagefolder)

                'Covert to the new HTTP URL (if it contains no HTTP):
                If (Not Pagefolder.ToUpper.Trim.StartsWith("HTTP://") And Not Pagefolder.ToUpper.Trim.StartsWith("HTTPS://")) Then
                    Pagefolder = "http://" & Pagefolder
                End If
            End If

            'Resolves the issue when there is an extra forwardslash in the URL
            If Pagefolder.ToUpper.StartsWith("HTTP:///") Then
                Pagefolder = Pagefolder.ToUpper.Replace("HTTP:///", "HTTP://")
            End If
            Pagefolder = Pagefolder.ToLower

            'Going to find the FTP root and path to the callanix folder for the
            'NEW folder, the one being created from the template so that the
            'original template page will be copied to the new page folder
            'NOTE: this is not the object page's folder, this is the template page in the
            '      new folder hierarchy.

            TargetFTPfolder = ""
            TargetFTPRoot = ""
            If WC_ApplicationManager.ApplicationInstance.FTPRoot2.Trim <> "" Then
                'If FTPRoot2 is entered (root for the client's base instance):
                TargetFTPRoot = WC_ApplicationManager.ApplicationInstance.FTPRoot2
                TargetFTPfolder = WC_ApplicationManager.ApplicationInstance.FTPPathFromRootToCALLANIXFolder2
            Else
                'If NOT, use the default FTP root -- the client root:
                TargetFTPRoot = WC_ApplicationManager.ApplicationInstance.FTPRoot.Trim
                TargetFTPfolder = WC_ApplicationManager.ApplicationInstance.FTPpathFromRootToCALLANIXFolder
            End If

            'If the target is from the organization website root,
            '  Then we only copy the template page:
            '   ie /root/installername/firm/filename.aspx
            'If not,  we copy the template page AND the 
            '   supporting artifacts:
            '   .../project/pagename/temppage.aspx etc
            If TargetFTPfolder.Trim = "" Then
                FinalFolder = strFTPFolder
            Else
                'The targetFTP folder is where the TEMPLATE page will be copied to,
                '  Not the folder where the NEW page will be copied to.
                FinalFolder = "/" & WC_ApplicationManager.ApplicationInstance.FTPPathFromRootToCALLANIXFolder2 & strFTPFolder
            End If

            ConnectToFTP()

            ' Errors are cleared before and after the listing, so a listing failure is not taken
            ' for a download failure below.
            mobj_FTP.ClearErrors()

            'see if the file already exists
            Dim FileMatch As Boolean = False

            For Each roView As DataRow In mobj_FTP.GetFileList(strFTPFolder).Rows
                ' The match is case-insensitive and ignores surrounding spaces, but only within
                ' strFTPFolder itself.
                If roView.Item("ItemName").ToString.ToLower.Trim = strFileName.ToLower.Trim Then
                    FileMatch = True
                    Exit For
                End If
            Next

            mobj_FTP.ClearErrors()

            If FileMatch = True Then
                'it DOES exist in EXACTLY the directory in question

                mstr_LocalTempFileName = System.IO.Path.GetTempPath & "\" & strFileName

                mobj_FTP.DownloadFile(strFTPFolder, strFileName, mstr_LocalTempFileName)

                'throw error if file did not download
                If mobj_FTP.HasFTPError Then
                    Throw New Exception(mobj_FTP.ErrorMessage)
                End If

            Else
                'it does NOT exist in exactly that directory
                'attempt to find blank file in root level folder (or external level folder)
                Dim strFolders() As String
                Dim count As Integer
                Dim NewFolder As String = ""
                strFolders = strFTPFolder.Split("/"c)
                ' Segments are copied until the first one containing "external". That segment and
                ' the one after it are added, and the walk stops there. For example,
                ' root/WC24/external_ab/news/ yields root/WC24/external_ab/news/.
                For count = 0 To strFolders.Length - 1
                    If Not (strFolders(count).ToLower.Contains("external")) Then
                        'only add in these if folder is NOT
                        'one of the External folders
                        NewFolder = NewFolder & strFolders(count).ToString & "/"
                    Else
                        'we will be assuming that any page that is in an external page
                        'will be named with external_dd/filename.aspx
                        'so we MUST by default add this folder
                        '(different than other folders that look the same in page structure

                        'is added in then the next folder is added
                        NewFolder = NewFolder & strFolders(count).ToString & "/" & strFolders(count + 1) & "/"
                        Exit For
                    End If
                Next

                mstr_LocalTempFileName = System.IO.Path.GetTempPath & "\" & strFileName
                mobj_FTP.DownloadFile(NewFolder, strFileName, mstr_LocalTempFileName)

                'throw error if file did not download
                If mobj_FTP.HasFTPError Then
                    Throw New Exception(mobj_FTP.ErrorMessage)
                End If

            End If


            TemplatePageHtml = My.Computer.FileSystem.ReadAllText(mstr_LocalTempFileName)

            Return TemplatePageHtml

        Catch ex As Exception
            ' Only the inner message is carried over, after the URL.
            Throw New Exception("Error trying to get the template page at " & URL & "." & vbCrLf & vbCrLf & ex.Message)
        End Try

    End Function

    Private Function ConvertFTPPathToURL(ByVal FTPPath As String) As String

        Dim strURL As String = ""

        Try
            If FTPPath.Trim <> "" Then
                ' Works in uppercase throughout. The lowercase result comes from
                ' RemoveDomainAndEntityPathFromURL.
                strURL = FTPPath.ToUpper.Trim.Replace(mstr_FTPRoot.ToUpper.Trim, "")

                'if it has a CUSTOM or CALLANIX folder in it
                If mstr_FTPPathFromRootToCALLANIXFolder.Trim <> "" Then

                    'if CUSTOM is all we're replacing, replace custom with CALLANIX
                    'if CALLANIX is all we're replacing, just remove that --	
                    'import and export of the entire website(s) folder may encounter problems
                    'from custom to callanix or vice versa because of this nuance.  Should be ok
                    'dealing with just one site at a time (and then it will always be callanixNN).

                    If mstr_FTPPathFromRootToCALLANIXFolder = "/" Then
                        'get rid of triple forward slashes (///)
                        strURL = strURL.Replace("///", "/")
                    Else
                        'we are removing 2 folders (ie /custom/custom24 or /callanix/callanix24 etc)
                        strURL = strURL.ToUpper.Trim.Replace(mstr_FTPPathFromRootToCALLANIXFolder.ToUpper.Trim, "")
                    End If
                End If
                strURL = strURL.Replace("\", "/")

                'Add in the original domain and http:// so it gets put back
                If mstr_Domain.ToUpper.StartsWith("HTTP://") Then
                    strURL = mstr_Domain & strURL
                Else
                    strURL = "http://" & mstr_Domain & strURL
                End If

                'for now, make sure we have a CALLANIX i capital on root installation
                strURL = strURL.ToUpper.Replace("//CALLANIX", "/CALLANIX")

            End If

            'Set the PathFromRootToEntityPages
            SetPathFromRootToEntityPagesFolder(strURL)

            'Remove the beginning http://domain part
            'of the URL as well as the entity name
            'so something like "http://domain/entityname/projectA/page.aspx
            'will just become
            '"/projectA/page.aspx"
            strURL = RemoveDomainAndEntityPathFromURL(strURL)

        Catch ex As Exception
            Throw ex
        End Try

        Return strURL

    End Function

    Private Function RemoveDomainAndEntityPathFromURL(ByVal strURL As String) As String

        Dim strWorkingURL As String
        strWorkingURL = strURL

        Try
            'remove the root domain
            strWorkingURL = RemoveRootDomainFromURL(strWorkingURL)

            'remove the entity path (also would remove the CustomerSpecificPath if there is one)
            strWorkingURL = RemoveEntityPath(strWorkingURL)
        Catch ex As Exception
            Throw ex
        End Try

        Return strWorkingURL.ToLower

    End Function

#End Region

#Region "Validation"

    'validate target page and URL information before new menu record is saved
    Private Function NewNavigationValidation() As Boolean

        Dim blnValid As Boolean = True

        Try
            'validate that a page name has been entered
            If txtMenu.Text.Trim = "" Then
                blnValid = False
                txtMenu.Focus()
                Exit Try
            End If

            'validate that URL has been entered
            If txtURL.Text.Trim = "" Then
                blnValid = False
                txtURL.Focus()
                Exit Try
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return blnValid

    End Function

    'validate target page and URL information before new menu record is saved
    'this function is slightly different than the NewNavigationValidation() function
    'because it also adds the validation for the then new html page tab also
    Private Function NewHTMLPageValidation() As Boolean

        Dim blnValid As Boolean = True

        Try
            'validate that a page name has been entered
            If txtMenu.Text.Trim = "" Then
                blnValid = False
                txtMenu.Focus()
                Exit Try
            End If

            'validate that a page name has been entered
            If txtPageName.Text.Trim = "" Then
                blnValid = False
                TabControl2.Focus()
                txtPageName.Focus()
                Exit Try
            End If

            'validate that a page title has been entered
            If txtPageTitle.Text.Trim = "" Then
                blnValid = False
                TabControl2.Focus()
                txtPageTitle.Focus()
                Exit Try
            End If

            'validate that a meta description has been entered
            If txtMetaDescription.Text.Trim = "" Then
                blnValid = False
                TabControl2.Focus()
                txtMetaDescription.Focus()
                Exit Try
            End If

            'validate that URL has been entered
            If txtURL.Text.Trim = "" Then
                blnValid = False
                txtURL.Focus()
                Exit Try
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return blnValid

    End Function

#End Region

#Region "Utility Functions (Relating to SaveDocument Sub)"

    Private Function CreateBannerAdKeywords(ByVal iParentMenuID As Integer) As String

        Try
            Dim intLevel As Integer = 0
            Dim nodeCurrent As New TreeNode
            Dim nodeParent As New TreeNode
            nodeParent = GetWebMenuNodeByMenuID(iParentMenuID)
            If nodeParent IsNot Nothing Then
                ' Example: a parent at level 0 gives 1, then 2, so menu text "About Us" yields
                ' "L2AboutUs". A parent that is not found gives "L1...". Only spaces are removed.
                intLevel = nodeParent.Level + 1
            End If
            intLevel = intLevel + 1
            Return "L" & intLevel.ToString & txtMenu.Text.Trim.Replace(" ", "")
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    Private Function GetAssocCityAndState() As String

        Dim city As String = ""
        Dim state As String = ""

        Try
            Dim strCityState As String = ""

            ' Uses the shared SqlCommand1, replacing its CommandText. If there are several rows
            ' the last one wins, and with none the result is ", ".
            SqlCommand1.CommandText = "Select City, State from AssociationInfo"
            SqlConnection1.Open()
            Dim reader As SqlClient.SqlDataReader
            reader = SqlCommand1.ExecuteReader
            While reader.Read

                city = reader("City").ToString
                state = reader("State").ToString

            End While

            reader.Close()
            SqlConnection1.Close()

            strCityState = city & ", " & state

            Return strCityState
        Catch ex As Exception
            Throw ex
        Finally
            ' Closes the connection if an exception left it open.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try

    End Function

    Private Function GetAssocName() As String

        Dim assocName As String = ""

        Try
            SqlCommand1.CommandText = "Select OrgName from AssociationInfo"
            SqlConnection1.Open()
            Dim reader As SqlClient.SqlDataReader
            reader = SqlCommand1.ExecuteReader
            While reader.Read
                ' If there are several rows the last one wins, and with none the result is "".
                assocName = reader("orgName").ToString
            End While

            reader.Close()
            SqlConnection1.Close()
            Return assocName
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try

    End Function

    Private Function SaveDocument() As Boolean

        Dim blnSaveOkay As Boolean = False
        Dim strURL As String = txtURL.Text.Trim.ToLower
        Dim strURLWithHTTP As String = ""

        'Test for empty URL 
        Try
            ' An empty URL shows a message and returns False without saving.
            If txtURL.Text.Trim = "" Then
                MessageBox.Show("Please select a valid URL.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtURL.Focus()
                Exit Try
            End If

            ' Contains rather than StartsWith, so a scheme anywhere in the text counts as present.
            If strURL.ToLower.Contains("http://") = False And strURL.ToLower.Contains("https://") = False Then
                strURL = "http://" & strURL.ToLower
            End If
            ' Keeps the scheme-prefixed form for secure pages, since strURL may be stripped of its
            ' domain next.
            strURLWithHTTP = strURL 'Make a copy of the URL that ends in .aspx but has an HTTP at the beginning

            If mbol_ParentIsSecureURL = False Then
                'strip off root domain from the URL 
                strURL = RemoveRootDomainFromURL(txtURL.Text.Trim.ToLower)
            End If

            If strURLWithHTTP.ToLower.StartsWith("https://") Then
                ' This only sets the flag. Nothing here clears it, so later saves on this form
                ' also store the full URL.
                mbol_IsSecureURL = True

            End If

            Dim ig_wm As New IG_WebMenu

            ' Both branches set the same fields. They differ only in NavigateURLTarget "_BLANK".
            If rdoNewWindow.Checked = True Then
                ig_wm.MenuID = mint_WebMenuID

                'Get the ParentMenuID : MenuID of the Parent of the page that we are adding
                ig_wm.ParentMenuID = CInt(tvWebMenu.SelectedNode.Tag)

                'Set the new Domain to the member variable:
                If mstr_Domain <> "" Then
                    ig_wm.Domain = mstr_Domain
                Else
                    ig_wm.Domain = WC_ApplicationManager.ApplicationInstance.WebRoot
                End If

                If mbol_ParentIsSecureURL = True Or mbol_IsSecureURL = True Then
                    ig_wm.NavigateURL = strURLWithHTTP
                Else
                    ig_wm.NavigateURL = strURL
                End If

                'The new ActualURL Path:
                ig_wm.ActualURL = mstr_ActualURLPath

                ig_wm.MenuText = txtMenu.Text
                ig_wm.ExternalLink = 0
                ig_wm.NavigateURLTarget = "_BLANK"

                'This is a CMS page:
                ig_wm.AdvancedCMS = 1

                'Use an editmode enum to differentiate whether or not the document needs to be updated or inserted
                If mobj_WebMenuEditMode = WebMenuItemEditModeEnum.EditDocument Then
                    ig_wm.UpdateWebMenuNavigateURLNew()
                ElseIf mobj_WebMenuEditMode = WebMenuItemEditModeEnum.NewDocument Then
                    ig_wm.InsertWebMenu(Nothing, Nothing)
                End If
            Else
                ig_wm.MenuID = mint_WebMenuID

                'Get the ParentMenuID : MenuID of the Parent of the page that we are adding
                ig_wm.ParentMenuID = CInt(tvWebMenu.SelectedNode.Tag)

                'Set the new Domain to the member variable:
                If mstr_Domain <> "" Then
                    ig_wm.Domain = mstr_Domain
                Else
                    ig_wm.Domain = WC_ApplicationManager.ApplicationInstance.WebRoot
                End If

                If mbol_ParentIsSecureURL = True Or mbol_IsSecureURL = True Then
                    ig_wm.NavigateURL = strURLWithHTTP
                Else
                    ig_wm.NavigateURL = strURL
                End If

                'The new ActualURL Path:
                ig_wm.ActualURL = mstr_ActualURLPath

                ig_wm.MenuText = txtMenu.Text
                ig_wm.ExternalLink = 0

                ig_wm.AdvancedCMS = 1

                'Use an editmode enum to differentiate whether or not the document needs to be updated or inserted
                If mobj_WebMenuEditMode = WebMenuItemEditModeEnum.EditDocument Then
                    ig_wm.UpdateWebMenuNavigateURLNew()
                ElseIf mobj_WebMenuEditMode = WebMenuItemEditModeEnum.NewDocument Then
                    ig_wm.InsertWebMenu(Nothing, Nothing)
                End If

            End If

            blnSaveOkay = True

        Catch ex As Exception
            Throw ex
        End Try

        Return blnSaveOkay

    End Function

#End Region

End Class
