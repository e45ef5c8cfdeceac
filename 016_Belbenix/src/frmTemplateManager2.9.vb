Imports System.IO
Imports BelreNo

Partial Public Class frmTemplateManager2
    Inherits WC_WindowsForm

    'Local Variables

#Region "Create One Template Item"
    Private Sub txtMenu_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMenu.Leave
        Try
            ' mbol_InitialLoad is True while an existing item is being loaded. This check stops
            ' focus changes during that load from overwriting the loaded title, keywords and URL
            ' with generated ones.
            If mbol_InitialLoad = False Then
                Dim objIGWebUtilities As New IG_WebUtilities
                If txtMenu.Text <> "" And chkExternalLink.Checked = False Then
                    If mobj_WebMenuEditMode = WebMenuItemEditModeEnum.NewHTMLPageWithContent Then
                        Dim strAssoc_Name As String = GetAssocName()
                        Dim strAssocCityAndState As String = GetAssocCityAndState()
                        Dim strParentDirectoryOfURL As String = "" 'directory or appended directory off of the parentURL as a child menu page would be

                        ' A result that trims to a lone "," is treated as no city and state, and
                        ' the " | " part is left out of the title.
                        If strAssocCityAndState.Trim = "," Then
                            txtPageTitle.Text = txtMenu.Text.Trim & " - " & strAssoc_Name
                        Else
                            txtPageTitle.Text = txtMenu.Text.Trim & " - " & strAssoc_Name & " | " & strAssocCityAndState
                        End If

                        txtMetaKeywords.Text = txtMenu.Text.Trim & ", " & strAssoc_Name

                        txtWebContentTitle.Text = txtMenu.Text.Trim
                        txtBannerAdKeyword.Text = CreateBannerAdKeywords(lblParentMenuData.Tag)

                        'NOTE: About how the page name in txtPageName gets set
                        'txtPageName normally shows the file the page that is actually loaded and on which changes will actually be saved.  However, at this point in the game there is no file for New Pages,
                        'and pagename is just a field for the user to enter in.
                        'If a new page does not have content in it, the page name will just be the Menu name converted to lower case, removing invalid characters, and adding .aspx
                        'If a new page does have content in it, the tokenization will alter the tokenized files and rename the root page to index.aspx and the alternate language pages to the translation of the root pages
                        'page name.  The actual new file that is newly created will be relpaced with content in Save()

                        Dim objTreeNode As New TreeNode
                        ' lblParentMenuData.Tag holds the parent's MenuID. Level 0 means the
                        ' parent is the site root.
                        objTreeNode = GetWebMenuNodeByMenuID(lblParentMenuData.Tag)
                        If objTreeNode.Level = 0 Then
                            '***************************************************************************************
                            '***************************************************************************************
                            '** About Assemblesiteurl
                            'Belbenix automatically puts index.aspx in as the root page of all web sites.
                            '***************************************************************************************
                            '***************************************************************************************
                            txtPageName.Text = "index.aspx"
                        Else
                            ' Non-root pages are named from the menu text after
                            ' ReplaceBadURLCharacters, plus ".aspx".
                            txtPageName.Text = objIGWebUtilities.ReplaceBadURLCharacters(txtMenu.Text.Trim) & ".aspx"
                        End If

                        'Now get what the actual url of the parent is for the URL property
                        Dim strParentURL As String = ""
                        Dim strParentActualURL As String = ""
                        ' Every row is scanned, and the last row matching the parent MenuID wins.
                        For Each objRow As DataRow In mdt_WebMenu.Rows
                            If CInt(objRow("MenuID")) = CInt(lblParentMenuData.Tag) Then
                                strParentURL = objRow("NavigateURL").ToString
                                mstr_Domain = objRow("Domain").ToString
                                strParentActualURL = objRow("ActualURL").ToString

                                'If any part of the ActualURL is in SSL then everything below it is in SSL by default
                                If objRow("ActualURL").ToString.ToLower.Contains("https://") Then
                                    mbol_ParentIsSecureURL = True
                                End If
                            End If
                        Next

                        '********************************************
                        '** The part of the code we are in now handles new pages that are not a link (external or internal) and not an SSL page.  SSL pages are handled later in the code
                        If mbol_ParentIsSecureURL = False Then 'non-ssl new pages here
                            strParentURL = strParentURL.ToLower.Replace("http://", "") 'get the domain with no www or a http
                            Dim strParentURLParts() As String = strParentURL.Split("/")
                            strParentDirectoryOfURL = ""
                            ' Example: parent NavigateURL "/events/index.aspx" splits into "",
                            ' "events" and "index.aspx". Every part but the last is joined with
                            ' "/", giving "/events/". A parent that is already a folder keeps all
                            ' its parts, each followed by "/".
                            If strParentURL.ToLower.EndsWith(".aspx") Then
                                'strip off the .aspx page from the actual root.  The actual root will always be a folder by the time this function runs
                                For i1 As Integer = 0 To strParentURLParts.Length - 2
                                    strParentDirectoryOfURL = strParentDirectoryOfURL & strParentURLParts(i1) & "/"
                                Next
                            Else
                                'Including the .aspx page (for the root web page, for example) in a new page's url will just cause problems
                                For i1 As Integer = 0 To strParentURLParts.Length - 1
                                    strParentDirectoryOfURL = strParentDirectoryOfURL & strParentURLParts(i1) & "/"
                                Next
                            End If

                            ' A root-level parent gets a new page with its own folder, named after
                            ' the menu text, with index.aspx inside. Uniqueness is checked on the
                            ' folder plus the file name.
                            If objTreeNode.Level = 0 Then
                                'The createnavigationurl calls return a location where the file does not yet exist.  However, the convertweburltorelativeftpfolder requires that the file exists on the server.
                                'As a result, when creating NEW pages, I just add the name of the file to the url from createnavigationurl, instead of using convertweburltorelative....

                                '***************************************************************************************
                                '***************************************************************************************
                                '** About Assemblesiteurl
                                'Belbenix automatically puts index.aspx in as the root page of all web sites.
                                '***************************************************************************************
                                '***************************************************************************************

                                'This is a root page for a website/application
                                strParentDirectoryOfURL = "/" & strParentDirectoryOfURL & objIGWebUtilities.ReplaceBadURLCharacters(txtMenu.Text.Trim)
                                ' A single Replace("//", "/") pass turns "///" into "//", so
                                ' triple slashes are collapsed first. Example: parent NavigateURL
                                ' "/index.aspx" gives directory "/", and "/" & "/" & "events"
                                ' gives "//events", which ends as "/events".
                                strParentDirectoryOfURL = strParentDirectoryOfURL.ToLower.Replace("///", "/")
                                strParentDirectoryOfURL = strParentDirectoryOfURL.ToLower.Replace("//", "/")
                                '
                                'Check to see if this is unique or not.  Unique route names are required for the routing to work properly
                                Call CheckForExistingURL(strParentDirectoryOfURL.ToLower & "/" & txtPageName.Text)
                            Else
                                'This is a page nested within a website/application
                                strParentDirectoryOfURL = "/" & strParentDirectoryOfURL & txtPageName.Text.ToLower.Trim
                                ' Example: directory "/events/" and page "calendar.aspx" give
                                ' "//events/calendar.aspx", reduced here to
                                ' "/events/calendar.aspx".
                                strParentDirectoryOfURL = strParentDirectoryOfURL.ToLower.Replace("//", "/")
                                '
                                'Check to see if this is unique or not.  Unique route names are required for the routing to work properly
                                Call CheckForExistingURL(strParentDirectoryOfURL.ToLower)
                            End If

                            'Automatically set the Path From Root to EntityPages folder so that the url ast the ActualURL display correctly
                            Call SetPathFromRootToEntityPagesFolder(strParentActualURL)

                            If strParentDirectoryOfURL.StartsWith("/") Then
                                If objTreeNode.Level = 0 Then
                                    ' For a root-level parent the route holds only the new folder,
                                    ' so the page name is added to reach the file. The nested
                                    ' route already ends in the file name. Example: domain &
                                    ' "/callanix/" & entity path & "/events" & "/index.aspx".
                                    mstr_ActualURLPath = mstr_Domain & "/callanix/" & mstr_PathFromRootToEntityPagesFolder & strParentDirectoryOfURL & "/" & txtPageName.Text.ToLower.Trim
                                Else
                                    mstr_ActualURLPath = mstr_Domain & "/callanix/" & mstr_PathFromRootToEntityPagesFolder & strParentDirectoryOfURL
                                End If
                                txtURL.Text = mstr_Domain & strParentDirectoryOfURL.ToLower
                            Else
                                mstr_ActualURLPath = mstr_Domain & "/callanix/" & mstr_PathFromRootToEntityPagesFolder & "/" & strParentDirectoryOfURL
                                txtURL.Text = mstr_Domain & "/" & strParentDirectoryOfURL.ToLower
                            End If
                        Else
                            ' The secure branch works from the level of the node selected in
                            ' tvWebMenu, not from the node found for lblParentMenuData.Tag. At
                            ' level 2 the page is built under the folder of the root node's
                            ' ActualURL.
                            If tvWebMenu.SelectedNode.Level = 2 Then
                                Dim strRootActualURL As String = ""
                                For Each objRow As DataRow In mdt_WebMenu.Rows
                                    If CInt(GetRootNode(tvWebMenu.SelectedNode).Tag) = CInt(objRow("MenuID")) Then
                                        strRootActualURL = objRow("ActualURL").ToString
                                    End If
                                Next
                                Dim strNewActualURL As String = Path.GetDirectoryName(strRootActualURL) & "/" & objIGWebUtilities.ReplaceBadURLCharacters(lblParentMenuData.Text) & "/" & txtPageName.Text
                                ' The ActualURL is lowercased here along with the slash cleanup,
                                ' so the uniqueness check and the display URL are both lowercase.
                                strNewActualURL = strNewActualURL.ToLower.Replace("//", "/")
                                Call CheckForExistingURL(strNewActualURL)
                                Call SetPathFromRootToEntityPagesFolder(strNewActualURL)
                                mstr_ActualURLPath = strNewActualURL
                                ' The display URL is the actual URL with the domain, "/callanix/" and
                                ' the entity pages path removed. It therefore needs the path set
                                ' on the line above.
                                txtURL.Text = strNewActualURL.Replace(mstr_Domain, "").Replace("/callanix/", "").Replace(mstr_PathFromRootToEntityPagesFolder, "")

                            ElseIf tvWebMenu.SelectedNode.Level > 2 Then
                                Dim strSelectedParentActualURL As String = ""
                                Dim intSelectedParentMenuID As Integer = 0
                                Dim objMenuRow As DataRow
                                ' This takes two passes. The first finds the selected node's
                                ' ParentMenuID, and the second reads that parent's ActualURL, so
                                ' the second depends on the first. If no row matches, the ID stays
                                ' 0 and the parent URL stays empty.
                                For Each objMenuRow In mdt_WebMenu.Rows
                                    If CInt(tvWebMenu.SelectedNode.Tag) = CInt(objMenuRow("MenuID")) Then
                                        intSelectedParentMenuID = CInt(objMenuRow("ParentMenuID"))
                                    End If
                                Next
                                For Each objMenuRow In mdt_WebMenu.Rows
                                    If CInt(objMenuRow("MenuID")) = intSelectedParentMenuID Then
                                        strSelectedParentActualURL = objMenuRow("ActualURL").ToString
                                    End If
                                Next
                                Dim strNewActualURL As String = Path.GetDirectoryName(strSelectedParentActualURL) & "/" & objIGWebUtilities.ReplaceBadURLCharacters(lblParentMenuData.Text) & "/" & txtPageName.Text
                                strNewActualURL = strNewActualURL.ToLower.Replace("//", "/")
                                Call CheckForExistingURL(strNewActualURL)
                                Call SetPathFromRootToEntityPagesFolder(strNewActualURL)
                                mstr_ActualURLPath = strNewActualURL
                                txtURL.Text = strNewActualURL.Replace(mstr_Domain, "").Replace("/callanix/", "").Replace(mstr_PathFromRootToEntityPagesFolder, "")

                            Else
                                ' Under a secure parent, a selected node at level 0 or 1 has no
                                ' rule here and is reported as a menu setup error.
                                Throw New Exception("There something seriously wrong with the menu set up.  Please contact BelbeNix Support.")
                            End If
                        End If

                        ' The Ok image is shown when mbol_URLIsUnique is True after the checks
                        ' above, and the Close image otherwise.
                        If mbol_URLIsUnique = True Then
                            PictureBox1.Image = WC_WindowsFormApplication.ApplicationInstance.GetResourceImage("Ok")
                        Else
                            PictureBox1.Image = WC_WindowsFormApplication.ApplicationInstance.GetResourceImage("Close")
                        End If

                        PictureBox1.Visible = True

                    ElseIf mobj_WebMenuEditMode = WebMenuItemEditModeEnum.NewNavigationLink Then
                        ' In link mode this block only takes mstr_Domain, the secure flag and the
                        ' entity pages path from the parent row.
                        Dim strPageName As String = ""
                        Dim strParentURL As String = ""
                        Dim strParentActualURL As String = ""
                        Dim objTreeNode As New TreeNode
                        objTreeNode = GetWebMenuNodeByMenuID(lblParentMenuData.Tag)
                        For Each objRow As DataRow In mdt_WebMenu.Rows
                            If CInt(objRow("MenuID")) = CInt(lblParentMenuData.Tag) Then
                                strParentURL = objRow("NavigateURL").ToString
                                mstr_Domain = objRow("Domain").ToString
                                strParentActualURL = objRow("ActualURL").ToString

                                'External links are completely irrelevant in determining whether child tree links should be ssl or not
                                If objRow("ActualURL").ToString.ToLower.Contains("https://") Then
                                    mbol_ParentIsSecureURL = True
                                End If
                            End If
                        Next
                        strParentURL = strParentURL.ToLower.Replace("http://", "") 'get the domain with no www or a http
                        Dim strParentURLParts() As String = strParentURL.Split("/")
                        strPageName = ""
                        Call SetPathFromRootToEntityPagesFolder(strParentActualURL)
                    ElseIf mobj_WebMenuEditMode = WebMenuItemEditModeEnum.EditHTMLPage Then

                    End If
                End If
            End If
        Catch ex As Exception
            ' Errors are logged through IG_Error and shown, not rethrown, so focus still leaves
            ' the box.
            Dim objIGError As New IG_Error
            objIGError.ErrorDate = Date.Now.ToString
            objIGError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objIGError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objIGError.StackTrace = ex.StackTrace
            objIGError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objIGError.InnerException = ex.InnerException.ToString
            End If
            objIGError.FormName = Me.Name
            objIGError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub txtPageName_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPageName.Leave
        Try
            ' A blank page name leaves the URL and the actual path unchanged.
            If txtPageName.Text.Trim <> "" Then
                'This is used to handle the user modifying the filename of a page, and changing it to something different than what it already is
                Dim strURL As String = txtURL.Text.ToLower.Trim
                ' An address ending in ".aspx" already names a file, so the old file name is
                ' swapped for the new one in both the display URL and the actual path. Example:
                ' "/events/calendar.aspx" with "dates.aspx" becomes "/events/dates.aspx". Both
                ' results are lowercased.
                If strURL.EndsWith(".aspx") Then
                    Dim strCurrentFileName As String = Path.GetFileName(strURL.Trim)
                    txtURL.Text = strURL.Replace(strCurrentFileName, txtPageName.Text.Trim).ToLower
                    mstr_ActualURLPath = mstr_ActualURLPath.Replace(strCurrentFileName, txtPageName.Text.Trim).ToLower

                    'Check to see if this is unique or not.  Unique route names are required for the routing to work properly
                    Call CheckForExistingURL(txtURL.Text)
                Else
                    ' For a folder address txtURL stays a folder. Only the actual path and the
                    ' uniqueness check get the page name appended.
                    txtURL.Text = strURL
                    mstr_ActualURLPath = mstr_ActualURLPath & "/" & txtPageName.Text.ToLower.Trim
                    'Check to see if this is unique or not.  Unique route names are required for the routing to work properly
                    Call CheckForExistingURL(txtURL.Text & "/" & txtPageName.Text.ToLower.Trim)
                End If
            End If
        Catch ex As Exception
            Dim objIGError As New IG_Error
            objIGError.ErrorDate = Date.Now.ToString
            objIGError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objIGError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objIGError.StackTrace = ex.StackTrace
            objIGError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objIGError.InnerException = ex.InnerException.ToString
            End If
            objIGError.FormName = Me.Name
            objIGError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Web Files"
    Private Sub MenuItem73_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem73.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            ' Nodes are told apart by extension: text with one is treated as a file.
            If Path.GetExtension(tvWebFiles2.SelectedNode.Text) <> "" Then
                Throw New Exception("Please select a valid directory to delete")
            End If

            Dim objResult As DialogResult = MessageBox.Show("Deleting this web folder will also delete any sub-folders and sub-files.  Are you sure you want to delete this web folder?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If objResult = Windows.Forms.DialogResult.Yes Then
                ' This inner handler only shows the message. Failures in the delete or the refresh
                ' are not logged, unlike in the outer handler.
                Try
                    'Get the parent folder before the delete action so that you have something to refresh after the delete is complete
                    Dim objParentNode As TreeNode = tvWebFiles2.SelectedNode.Parent

                    ' TreeView FullPath uses "\" as its separator, while the FTP paths need "/".
                    Call DeleteWebFolder(objParentNode.FullPath.Replace("\", "/"), tvWebFiles2.SelectedNode)

                    GetWebFilesInDirectoryNode(tvWebFiles2, objParentNode.FullPath.Replace("\", "/"), objParentNode)

                Catch ex As System.Exception
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Catch ex As Exception
            Dim objIGError As New IG_Error
            objIGError.ErrorDate = Date.Now.ToString
            objIGError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objIGError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objIGError.StackTrace = ex.StackTrace
            objIGError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objIGError.InnerException = ex.InnerException.ToString
            End If
            objIGError.FormName = Me.Name
            objIGError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Every exception is caught above, so the cursor is always restored here.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub mnuGetWebFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGetWebFile.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            ' The prompt comes before the download so pending edits in txtSource can be saved
            ' first. Cancel aborts the download, and No discards the edits.
            If mbol_LocalFileHasChanges Then
                Dim objResult1 As DialogResult = MessageBox.Show("Would you like to save your changes?", "Message", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                If objResult1 = Windows.Forms.DialogResult.Cancel Then
                    ' Exit Sub skips the reset at the end of the method, so the cursor is restored
                    ' here.
                    Me.Cursor = Cursors.Default
                    Exit Sub
                ElseIf objResult1 = Windows.Forms.DialogResult.Yes Then
                    Call SaveLocalFileAndSendToServer(txtSource.Text.Trim)
                End If
            End If

            ' Only nodes with an extension are loaded, and the folder is taken from the parent
            ' node's path.
            If Path.GetExtension(tvWebFiles2.SelectedNode.Text) <> "" Then
                Call LoadWebFile(tvWebFiles2.SelectedNode.Parent.FullPath.Replace("\", "/"), tvWebFiles2.SelectedNode.Text, "")
            Else
                MessageBox.Show("Please select a valid file, not a directory to download", "message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            Dim objIGError As New IG_Error
            objIGError.ErrorDate = Date.Now.ToString
            objIGError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objIGError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objIGError.StackTrace = ex.StackTrace
            objIGError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objIGError.InnerException = ex.InnerException.ToString
            End If
            objIGError.FormName = Me.Name
            objIGError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub mnuNewTemplatePage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewTemplatePage.Click
        Try
            Dim objFrmNewTemplatePag As New frmNewTemplatePage
            Dim objResult As DialogResult = objFrmNewTemplatePag.ShowDialog()
            If objResult = Windows.Forms.DialogResult.OK Then

                'Create the HTML to write out to the file on the FTP server
                Dim objStringBuilder As New System.Text.StringBuilder
                Dim strQuote As String = ControlChars.Quote
                ' "~" stands in for the double quote so the tag fits in one literal. It is turned
                ' into a quote after the user text has been HtmlEncoded.
                Dim strMetaKeywords As String = "<META name=~keywords~ content=~" & System.Web.HttpUtility.HtmlEncode(objFrmNewTemplatePag.MetaKeywords.Trim) & "~/>"
                Dim strMetaDescription As String = "<META name=~description~ content=~" & System.Web.HttpUtility.HtmlEncode(objFrmNewTemplatePag.MetaDescription.Trim) & "~/>"
                strMetaKeywords = strMetaKeywords.Replace("~", ControlChars.Quote)
                strMetaDescription = strMetaDescription.Replace("~", ControlChars.Quote)

                'This is the old style page as the new one has master pages and no head tag at all in it
                objStringBuilder.Append("<html>")
                objStringBuilder.Append(vbNewLine & "<head runat=" & strQuote & "server" & strQuote & ">")
                objStringBuilder.Append(vbNewLine & "<title>" & objFrmNewTemplatePag.PageTitle & "</title>")

                ' Meta tags are written only when the entered text is not blank.
                If objFrmNewTemplatePag.MetaDescription.Trim <> "" Then
                    objStringBuilder.Append(vbNewLine & strMetaDescription)
                End If

                If objFrmNewTemplatePag.MetaKeywords.Trim <> "" Then
                    objStringBuilder.Append(vbNewLine & strMetaKeywords)
                End If

                objStringBuilder.Append(vbNewLine & "<link href=" & strQuote & mstr_WebsiteRootFolder & "/WCControls/WCControls.css" & strQuote & "rel=" & strQuote & "stylesheet" & strQuote & "type=" & strQuote & "text/css" & strQuote & "/>")
                objStringBuilder.Append(vbNewLine & "</head>")
                objStringBuilder.Append(vbNewLine & "<body>")
                objStringBuilder.Append(vbNewLine & "<form id=" & strQuote & "form1" & strQuote & " runat=" & strQuote & "server" & strQuote & ">")
                objStringBuilder.Append(vbNewLine & "<div>")
                objStringBuilder.Append(vbNewLine & vbNewLine & vbNewLine & "</div>")
                objStringBuilder.Append(vbNewLine & "</form>")
                objStringBuilder.Append(vbNewLine & "</body>")
                objStringBuilder.Append(vbNewLine & "</html>")

                ' The temp file is named after the page, placed in the user temp folder, and
                ' overwritten rather than appended to.
                mstr_LocalTempFileName = Path.GetTempPath & objFrmNewTemplatePag.PageName
                My.Computer.FileSystem.WriteAllText(mstr_LocalTempFileName, objStringBuilder.ToString, False)

                'Send to server and closeout
                mobj_FTP.UploadFile(tvWebFiles2.SelectedNode.FullPath.Replace("\", "/"), mstr_LocalTempFileName)
                ' The FTP object reports failure through HasFTPError instead of throwing. It is
                ' checked after each call and turned into an exception so the handler below logs
                ' it.
                If mobj_FTP.HasFTPError = True Then
                    Throw New Exception(mobj_FTP.ErrorMessage)
                End If
                ' The server now holds what was written, so no local changes are pending.
                mbol_LocalFileHasChanges = False

                'assume the webfoldernode is selected in the treeview2


                GetWebFilesInDirectoryNode(tvWebFiles2, tvWebFiles2.SelectedNode.FullPath, tvWebFiles2.SelectedNode)


            End If

        Catch ex As Exception
            Dim objIGError As New IG_Error
            objIGError.ErrorDate = Date.Now.ToString
            objIGError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objIGError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objIGError.StackTrace = ex.StackTrace
            objIGError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objIGError.InnerException = ex.InnerException.ToString
            End If
            objIGError.FormName = Me.Name
            objIGError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub MenuItem70_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem70.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim objCurrentNode As TreeNode = tvWebFiles2.SelectedNode.Parent
            Dim objSelectedNode As TreeNode = tvWebFiles2.SelectedNode
            Dim objFromNode As TreeNode

            ' The target folder is the selected node if it is a folder, or else the folder
            ' containing the selected file.
            If Path.GetExtension(objSelectedNode.Text) = "" Then
                ' Only the node text is compared, case-insensitively. Any folder whose text
                ' matches the FTP root path or "CALLANIX" is therefore refused as a parent.
                If objSelectedNode.Text.ToUpper.Trim = mstr_FTPPathFromRootToCALLANIXFolder.ToUpper.Trim Then
                    Throw New Exception("You cannot add a new folder under the ftp root folder")
                ElseIf objSelectedNode.Text.ToUpper.Trim = "CALLANIX" Then
                    Throw New Exception("You cannot add a new folder under the CALLANIX folder")
                Else
                    objFromNode = objSelectedNode
                End If
            Else
                If objCurrentNode.Text.ToUpper.Trim = mstr_FTPPathFromRootToCALLANIXFolder.ToUpper.Trim Then
                    Throw New Exception("You cannot add a new folder under the ftp root folder")
                ElseIf objCurrentNode.Text.ToUpper.Trim = "CALLANIX" Then
                    Throw New Exception("You cannot add a new folder under the CALLANIX folder")
                Else
                    objFromNode = objCurrentNode
                End If
            End If

            Dim objFrmNewWebFolder As New frmNewWebFolder
            Dim objResult As DialogResult = objFrmNewWebFolder.ShowDialog()

            If objResult = Windows.Forms.DialogResult.OK Then
                'Send to server and closeout

                mobj_FTP.CreateFolder(objFromNode.FullPath.Replace("\", "/"), objFrmNewWebFolder.FolderName)
                If mobj_FTP.HasFTPError = True Then
                    Throw New Exception(mobj_FTP.ErrorMessage)
                End If
                mbol_LocalFileHasChanges = False

                'Populate the tree view with the downloaded objects
                GetWebFilesInDirectoryNode(tvWebFiles2, objFromNode.FullPath.Replace("\", "/"), objFromNode)

                objFrmNewWebFolder.Close()
            End If

        Catch ex As Exception
            Dim objIGError As New IG_Error
            objIGError.ErrorDate = Date.Now.ToString
            objIGError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objIGError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objIGError.StackTrace = ex.StackTrace
            objIGError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objIGError.InnerException = ex.InnerException.ToString
            End If
            objIGError.FormName = Me.Name
            objIGError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MenuItem71_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem71.Click
        Me.Cursor = Cursors.WaitCursor
        ' The cursor is set before the confirmation, and the file is removed only on Yes.
        Dim objResult1 As DialogResult = MessageBox.Show("Are you sure you want to delete this web file?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If objResult1 = Windows.Forms.DialogResult.Yes Then
            Try
                'Get the parent folder before the delete action so that you have something to refresh after the delete is complete
                Dim objParentNode As TreeNode = tvWebFiles2.SelectedNode.Parent

                Call DeleteWebFile(objParentNode.FullPath.Replace("\", "/"), tvWebFiles2.SelectedNode)

                GetWebFilesInDirectoryNode(tvWebFiles2, objParentNode.FullPath.Replace("\", "/"), objParentNode)
            Catch ex As System.Exception
                Dim objIGError As New IG_Error
                objIGError.ErrorDate = Date.Now.ToString
                objIGError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                objIGError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                objIGError.StackTrace = ex.StackTrace
                objIGError.ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then
                    objIGError.InnerException = ex.InnerException.ToString
                End If
                objIGError.FormName = Me.Name
                objIGError.RecordError()
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        'To make sure the next time a new menu item is selected, that all the controls are cleared out properly so there is no wrong data in the field
        Me.ClearControls()

        ' This is set before the fields are filled, so txtMenu_Leave does not regenerate values
        ' during the load. The Finally block clears it even when the load fails.
        mbol_InitialLoad = True

        mobj_WebMenuEditMode = WebMenuItemEditModeEnum.EditHTMLPage

        'Can edit all fields in the lower panel

        SplitContainer1.Panel2.Enabled = True

        ' In edit mode the file name comes from the existing page, so it cannot be edited.
        txtPageName.Enabled = False
        chkExternalLink.Visible = False
        GroupBox1.Text = "Edit : Page Settings"

        Call ShowOneTabControl2Tab(TabPage2)

        'Get the actual menu item data
        Me.Cursor = Cursors.WaitCursor
        Try

            If Not tvWebMenu.SelectedNode Is Nothing Then
                mint_WebMenuID = tvWebMenu.SelectedNode.Tag

                Call LoadWebMenuItem()

                Dim strParentURL As String = ""
                Dim strFileExtensionAndParameters As String = ""

                For Each objRow As DataRow In mdt_WebMenu.Rows
                    ' MenuIDs are compared as strings, and the last matching row wins.
                    If objRow("MenuID").ToString = mint_WebMenuID.ToString Then

                        strParentURL = objRow("NavigateURL").ToString
                        mstr_Domain = objRow("Domain").ToString
                        mstr_ActualURLPath = objRow("ActualURL").ToString

                        If CBool(objRow("ExternalLink")) = True Then
                            chkExternalLink.Checked = True
                        Else
                            chkExternalLink.Checked = False
                        End If
                    End If
                Next

                ' An absolute NavigateURL is shown as it is, and a relative one is prefixed with
                ' the domain.
                If strParentURL.ToLower.StartsWith("http") Then
                    txtURL.Text = strParentURL
                Else
                    txtURL.Text = mstr_Domain & strParentURL
                End If

                If chkExternalLink.Checked = False Then
                    '** About LoadWebFile()
                    'The certain code/functions do not work well when called repeatedly.  Here is a list:
                    '    CheckWebPageStatus()

                    If Not strParentURL = "" Then
                        ' The FTP folder and file name come from ActualURL. NavigateURL only
                        ' decides whether loading is attempted.
                        Dim strFTPFolder = ConvertWebURLToRelativeFTPFolder(mstr_ActualURLPath)
                        Dim strFileName As String = Path.GetFileName(mstr_ActualURLPath)

                        If strFileName.IndexOf("?") >= 0 Then
                            ' Mid is 1-based, so starting at IndexOf("?") + 1 keeps the "?"
                            ' itself. Example: "page.aspx?id=5" has "?" at index 9, giving
                            ' parameters "?id=5" and file name "page.aspx".
                            strFileExtensionAndParameters = Mid(strFileName, strFileName.IndexOf("?") + 1)
                            strFileName = strFileName.Substring(0, strFileName.IndexOf("?"))
                        End If

                        Call LoadWebFile(strFTPFolder, strFileName, strFileExtensionAndParameters)
                    Else
                        MessageBox.Show("The URL property on the menu item is not set, so the page cannot be retrieved from the server.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            End If

        Catch ex As Exception
            Dim objIGError As New IG_Error
            objIGError.ErrorDate = Date.Now.ToString
            objIGError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objIGError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objIGError.StackTrace = ex.StackTrace
            objIGError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objIGError.InnerException = ex.InnerException.ToString
            End If
            objIGError.FormName = Me.Name
            objIGError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            mbol_InitialLoad = False
        End Try
        Me.Cursor = Cursors.Default

    End Sub

#End Region
End Class
