' Part of a Windows form that maintains website menu items and the .aspx pages behind them. It
' sends edited page HTML to the web server over FTP after first uploading a backup copy. It
' creates new menu items by inserting menu, virtual URL and web content records, then uploading a
' page built from a Template.aspx into a folder it makes sure exists. It also fills tree views
' with web content grouped by type and with FTP directory listings. GetDefaultTemplatePage must
' run before any code that reads mstr_TemplateURL, and the tab helpers remove and reinsert shared
' tab pages to show only the tabs a mode needs.
Imports System.IO

Partial Public Class frmTemplateManager2
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Converts the HTML of the file GetWebFileForUpdate returns with CreatePageHTML in "Script"
    ''' mode, uploads it, then renames the menu item. If the upload throws, the menu text is not
    ''' changed and the success message is not shown.
    ''' </summary>
    Private Sub UpdateHTMLPage()
        Dim lstr_HTML As String

        Try
            'Get the HTML from the local file and convert it
            lstr_HTML = CreatePageHTML(GetWebFileForUpdate(), "Script")
            'Save to the local file and send it to the server
            SaveLocalFileAndSendToServer(lstr_HTML)

            'Update the menu text
            Dim lobj_IG_WebMenu As New IG_WebMenu
            ' The selected node's Tag holds the menu ID, so a node must be selected in tvWebMenu
            ' before this runs.
            lobj_IG_WebMenu.UpdateWebMenuText(CType(tvWebMenu.SelectedNode.Tag, Integer), txtMenu.Text.Trim)
            MessageBox.Show("Update complete.", "Done", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Exit Sub
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The order is: copy the current local file to a .bak file, upload the backup, overwrite the
    ''' local file with the new text, then upload it. Each upload is checked before the next step,
    ''' so a failed backup upload stops the new text from being written or sent. A blank temp file
    ''' name shows a message instead of throwing.
    ''' </summary>
    Private Sub SaveLocalFileAndSendToServer(ByVal FileText As String)
        Try
            If mstr_LocalTempFileName.Trim <> "" Then
                Dim lstr_FileExtension As String
                lstr_FileExtension = Path.GetExtension(mstr_LocalTempFileName)
                ' A file that already has a .bak extension would map onto itself in the Replace
                ' below, so the backup would be a copy of the file onto itself. The comparison is
                ' upper-cased, so ".Bak" is refused too.
                If lstr_FileExtension.ToUpper.Trim = ".BAK" Then
                    Throw New Exception("Cannot save and send a .bak file to the server.")
                End If

                'Save the current .aspx file as a .bak file
                'Then save the current HTML to the server file.
                Dim lstr_BackupFileName As String
                ' Example: "C:\temp\page.aspx" gives "C:\temp\page.bak". The copy is taken before
                ' SaveLocalFile overwrites the file, so the server receives the previous version
                ' under the .bak name.
                lstr_BackupFileName = mstr_LocalTempFileName.Replace(lstr_FileExtension, ".bak")
                ' The True argument overwrites a backup left by an earlier save.
                My.Computer.FileSystem.CopyFile(mstr_LocalTempFileName, _
                                                lstr_BackupFileName, _
                                                True)
                ' The text of lblCurrentDirectory is used as the remote directory for both
                ' uploads.
                Me.mobj_FTP.UploadFile(Me.lblCurrentDirectory.Text, lstr_BackupFileName)
                ' Upload failures are read from HasFTPError and ErrorMessage and turned into an
                ' exception here.
                If mobj_FTP.HasFTPError = True Then
                    Throw New Exception(Me.mobj_FTP.ErrorMessage)
                End If

                'Save the file text to the local file.
                SaveLocalFile(FileText)

                'Send the local file to the server
                Me.mobj_FTP.UploadFile(Me.lblCurrentDirectory.Text, mstr_LocalTempFileName)
                If mobj_FTP.HasFTPError = True Then
                    Throw New Exception(Me.mobj_FTP.ErrorMessage)
                End If
                ' This is cleared only after both uploads pass. SaveLocalFile set it to True, so a
                ' failed second upload leaves the file marked as changed.
                mbol_LocalFileHasChanges = False
            Else
                MessageBox.Show("There is no currently selected file", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The flag is set before the write, so a failed write still leaves the file marked as changed.
    ''' Passing False for append replaces the whole file.
    ''' </summary>
    Private Sub SaveLocalFile(ByVal HTML As String)
        Try
            mbol_LocalFileHasChanges = True
            My.Computer.FileSystem.WriteAllText(mstr_LocalTempFileName, HTML, False)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Finds the page URL of the given menu item and stores the URL of a Template.aspx in the same
    ''' web folder in mstr_TemplateURL. The page URL is the row's ActualURL. If that is empty, the
    ''' row's NavigateURL is used. For ID 0 with no match, a fixed index.aspx under mstr_WebRoot is
    ''' used.
    ''' </summary>
    Private Sub GetDefaultTemplatePage(ByVal ParentMenuID As Integer)
        Dim lstr_MenuPageURL As String
        Dim lstr_TemplateWebFileURL As String

        Try
            lstr_MenuPageURL = ""
            Dim ldr_Row As DataRow
            ' The loop does not stop at the first match, so if MenuID values repeat, the last
            ' matching row wins.
            For Each ldr_Row In mdt_WebMenu.Rows
                If CType(ldr_Row.Item("MenuID"), Integer) = ParentMenuID Then
                    lstr_MenuPageURL = ldr_Row.Item("ActualURL").ToString
                End If
            Next

            If lstr_MenuPageURL = "" And ParentMenuID > 0 Then
                For Each ldr_Row In mdt_WebMenu.Rows
                    If ldr_Row.Item("MenuID").ToString = ParentMenuID.ToString Then
                        lstr_MenuPageURL = ldr_Row.Item("NavigateURL").ToString
                    End If
                Next
            ElseIf lstr_MenuPageURL = "" And ParentMenuID = 0 Then
                lstr_MenuPageURL = mstr_WebRoot & "/callanix/external/wcpages/index.aspx"
            End If

            If lstr_MenuPageURL.ToLower.StartsWith("http") = False Then
                lstr_MenuPageURL = "http://" & lstr_MenuPageURL.ToLower
            End If

            ' Every "/external" is rewritten to "/callanix/external". A URL without "/external" is left
            ' unchanged.
            If lstr_MenuPageURL.ToLower.Contains("/callanix/external") = False Then
                ' Even when a scheme was already present, the ToLower here lowercases the result
                ' whenever the rewrite branch runs.
                lstr_MenuPageURL = lstr_MenuPageURL.ToLower.Replace("/external", "/callanix/external")
            End If

            lstr_TemplateWebFileURL = Path.GetDirectoryName(lstr_MenuPageURL) & "/Template.aspx"
            lstr_TemplateWebFileURL = lstr_TemplateWebFileURL.Replace("\", "/")
            lstr_TemplateWebFileURL = lstr_TemplateWebFileURL.Replace(":/", "://")

            mstr_TemplateURL = lstr_TemplateWebFileURL
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Asks for confirmation and validates the form, then resolves the template and reads its HTML.
    ''' It inserts the menu row, a VirtualURLs row for internal links, and a new content row unless
    ''' existing content was picked. It then fills the template, uploads the page and commits. Both
    ''' the user answering No and a failed validation throw, so every exit except success goes
    ''' through the catch, which passes the transaction to RollBackTransaction and rethrows.
    ''' </summary>
    Private Sub SaveNewHTMLPageWithContent()
        Dim lobj_IG_Data As New IG_Data("")
        lobj_IG_Data.Connection.Open()
        Dim lobj_SqlClientSqlTransaction As SqlClient.SqlTransaction
        ' The transaction is opened before the confirmation prompt, so even a cancelled save
        ' reaches RollBackTransaction in the catch.
        lobj_SqlClientSqlTransaction = lobj_IG_Data.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)

        Try
            Dim ldg_Result As DialogResult
            ldg_Result = MessageBox.Show("Are you sure you want to save this menu item?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If ldg_Result = Windows.Forms.DialogResult.Yes Then
                If NewHTMLPageValidation() = True Then
                    'Create the HTML for the new page
                    If CInt(lblParentMenuData.Tag) > 0 Then
                        Dim ltn_ParentNode As New TreeNode
                        ltn_ParentNode = GetWebMenuNodeByMenuID(CInt(lblParentMenuData.Tag))
                        If ltn_ParentNode.Level = 0 Then
                            GetDefaultTemplatePage(0)
                        Else
                            GetDefaultTemplatePage(CInt(lblParentMenuData.Tag))
                        End If
                    Else
                        GetDefaultTemplatePage(0)
                    End If
                    Dim lstr_HTML As String = ""
                    ' This reads mstr_TemplateURL, so it depends on the GetDefaultTemplatePage
                    ' call made just above.
                    lstr_HTML = GetTemplatePageHTML(mstr_TemplateURL)

                    'Create the new Menu Item record 
                    Dim lobj_IG_WebMenu As New IG_WebMenu
                    lobj_IG_WebMenu.Hide = 0
                    lobj_IG_WebMenu.MenuText = txtMenu.Text.Trim
                    lobj_IG_WebMenu.SortIndex = lobj_IG_WebMenu.GetNextMenuItemSortIndex(CInt(lblParentMenuData.Tag)) + 1
                    lobj_IG_WebMenu.ParentMenuID = CInt(lblParentMenuData.Tag)

                    lobj_IG_WebMenu.AdvancedCMS = 1

                    ' External links store the typed URL in both NavigateURL and ActualURL and get
                    ' no domain and no VirtualURLs row. Internal links store the URL without its
                    ' root domain as NavigateURL, and mstr_ActualURLPath as ActualURL.
                    If chkExternalLink.Checked = True Then
                        lobj_IG_WebMenu.NavigateURL = txtURL.Text
                        lobj_IG_WebMenu.ActualURL = txtURL.Text
                        lobj_IG_WebMenu.ExternalLink = 1
                    Else
                        lobj_IG_WebMenu.NavigateURL = RemoveRootDomainFromURL(txtURL.Text.Trim)
                        lobj_IG_WebMenu.ActualURL = mstr_ActualURLPath
                        lobj_IG_WebMenu.Domain = mstr_Domain
                        lobj_IG_WebMenu.ExternalLink = 0
                    End If
                    ' The MenuID read later for GetFinalHTML is taken from this object after the
                    ' insert, so the insert has to come before the final HTML is built.
                    lobj_IG_WebMenu.InsertWebMenu(Nothing, Nothing)

                    'Add a new VirtualURLs record by modifing the actualURL value
                    If chkExternalLink.Checked = False Then
                        Dim lobj_IG_VirtualURLs As New IG_VirtualURLs
                        lobj_IG_VirtualURLs.VirtualPath = RemoveRootDomainFromURL(txtURL.Text.Trim)
                        ' The VirtualURLs row maps the friendly path from txtURL to the real path,
                        ' with the domain and the fixed site folder segment removed from
                        ' mstr_ActualURLPath.
                        lobj_IG_VirtualURLs.ActualPath = mstr_ActualURLPath.Replace(mstr_Domain, "").Replace("/callanix", "")
                        lobj_IG_VirtualURLs.InsertVirtualURLs()
                    End If

                    'Create the new web content record
                    Dim lint_ContentID As Integer
                    ' Existing content reuses the ID selected in ddWebContent. Otherwise a new
                    ' HTML content record is inserted and its ContentID is read back after
                    ' InsertWebContent.
                    If rdoExistingContent.Checked Then
                        lint_ContentID = Me.ddWebContent.SelectedValue
                    Else
                        Dim lobj_IG_WebContent As New IG_WebContent
                        lobj_IG_WebContent.ContentFormat = "HTML"
                        lobj_IG_WebContent.ContentTitle = txtPageTitle.Text.Trim
                        lobj_IG_WebContent.ContentTypeID = ddWebContentType.SelectedValue
                        lobj_IG_WebContent.HTML = txtWebContentHTML.Text.Trim
                        lobj_IG_WebContent.MenuText = txtMenu.Text.Trim
                        lobj_IG_WebContent.MetaDescription = txtMetaDescription.Text.Trim
                        lobj_IG_WebContent.MetaKeywords = txtMetaKeywords.Text.Trim
                        lobj_IG_WebContent.PageTitle = txtPageTitle.Text.Trim
                        lobj_IG_WebContent.ChangedBy = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
                        ' The dates are stored as DateTime.Now.ToString text, so their format
                        ' follows the current culture.
                        lobj_IG_WebContent.DateCreated = DateTime.Now.ToString
                        lobj_IG_WebContent.DateChanged = DateTime.Now.ToString

                        lobj_IG_WebContent.InsertWebContent(Nothing, Nothing)
                        lint_ContentID = lobj_IG_WebContent.ContentID
                    End If

                    'Replace the contentid in the HTML template
                    'Also replace the catid and the menuid and the banner ad keyword
                    Dim lstr_FinalHTML As String
                    ' The template receives the new content ID, banner keyword, new MenuID, its
                    ' parent ID and the selected call to action.
                    lstr_FinalHTML = GetFinalHTML(lstr_HTML, _
                                                  lint_ContentID, _
                                                  txtBannerAdKeyword.Text.Trim, _
                                                  lobj_IG_WebMenu.MenuID, _
                                                  lobj_IG_WebMenu.ParentMenuID, _
                                                  ddCallToAction.SelectedValue)

                    'Create new .aspx page
                    SaveNewASPXPage(lstr_FinalHTML, txtPageName.Text.Trim)

                    ' Commit is reached only after the page upload returns without an exception.
                    lobj_SqlClientSqlTransaction.Commit()
                    lobj_IG_Data.Connection.Close()
                    lobj_IG_Data.Dispose()

                    'If the open web content checkbox was checked, then open the newly created web content record in webcontentmain frm
                    If chkOpenWebContent.Checked = True And rdoNewContent.Checked = True Then
                        Dim lfrm_WebContentMain As New frmWebContentMain
                        lfrm_WebContentMain.AddContentID(lint_ContentID)
                        lfrm_WebContentMain.DialogMode = True
                        lfrm_WebContentMain.ShowDialog()
                    End If

                    ' Setting DialogResult on a form shown with ShowDialog closes it and returns
                    ' OK to the caller.
                    DialogResult = Windows.Forms.DialogResult.OK
                Else
                    Throw New Exception("You have not completely filled out all required data.")
                End If
            Else
                Throw New Exception("Save Cancelled.")
            End If
        Catch ex As Exception
            IG_Data.RollBackTransaction(lobj_SqlClientSqlTransaction, ex)
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Writes the page HTML to a temp file, connects to FTP and turns mstr_ActualURLPath into an
    ''' FTP folder. It makes sure the last folder exists under its parent, making up to two create
    ''' attempts, each checked by listing again. It then uploads the page. For a folder it had to
    ''' create, it also uploads a Template.aspx fetched from mstr_TemplateURL.
    ''' </summary>
    Private Sub SaveNewASPXPage(ByVal HTML As String, ByVal FileName As String)
        'Save the new web content in an .aspx file and transfer it to the server.
        Dim lstr_LocalTempFileName As String
        Dim lstr_FTPPartialURL As String
        Dim lstr_FTPFolder As String

        Try
            lstr_LocalTempFileName = System.IO.Path.GetTempPath & "\" & FileName
            My.Computer.FileSystem.WriteAllText(lstr_LocalTempFileName, HTML, False)
            ConnectToFTP()

            lstr_FTPPartialURL = mstr_ActualURLPath
            lstr_FTPFolder = ConvertWebURLToRelativeFTPFolder(lstr_FTPPartialURL)
            Dim lstr_ParentFolder As String = ""
            Dim lstr_FinalFolder As String = ""
            Dim lint_Count As Integer = 0
            Dim ldt_FolderList As New DataTable
            Dim lbol_FolderFound As Boolean = False

            Dim larr_SplitForm As String()
            ' The last real folder is the second-to-last split element, which assumes the folder
            ' path ends with "/". Example: "site/wc/about/" splits into site, wc, about and an
            ' empty element. The loop runs for indexes 0 to 1, giving parent "site/wc/", and the
            ' final folder is element 2, "about".
            larr_SplitForm = lstr_FTPFolder.Split("/".ToCharArray)
            For lint_Count = 0 To larr_SplitForm.Count - 3
                lstr_ParentFolder = lstr_ParentFolder & larr_SplitForm(lint_Count).ToString & "/"
            Next
            lstr_FinalFolder = larr_SplitForm(larr_SplitForm.Count - 2).ToString

            ' Only directory entries count, and names are compared in lower case. A file with the
            ' same name as the folder does not count as a match.
            ldt_FolderList = mobj_FTP.GetFileList(lstr_ParentFolder)
            For Each ldr_Row As DataRow In ldt_FolderList.Rows
                If CBool(ldr_Row.Item("IsDirectory")) _
                And ldr_Row.Item("ItemName").ToString.ToLower = lstr_FinalFolder.ToLower Then
                    lbol_FolderFound = True
                    Exit For
                End If
            Next
            ' After each CreateFolder, the parent is listed again to confirm the folder is
            ' present. If two attempts fail, the exception stops the upload, and in
            ' SaveNewHTMLPageWithContent the records are not committed.
            If lbol_FolderFound = False Then
                'Create the folder for the new menu item
                mobj_FTP.CreateFolder(lstr_ParentFolder, lstr_FinalFolder.ToLower)

                'make sure the folder was created and if so upload the template.aspx file
                Dim lbol_FolderCreated As Boolean = False
                Dim ldt_FolderList2 As New DataTable
                ldt_FolderList2 = mobj_FTP.GetFileList(lstr_ParentFolder)
                For Each ldr_Row As DataRow In ldt_FolderList2.Rows
                    If CBool(ldr_Row.Item("IsDirectory")) _
                    And ldr_Row.Item("ItemName").ToString.ToLower = lstr_FinalFolder.ToLower Then
                        lbol_FolderCreated = True
                        Exit For
                    End If
                Next

                If lbol_FolderCreated = False Then
                    'Create another folder to see if it works and then try uploading the template file
                    mobj_FTP.CreateFolder(lstr_ParentFolder, lstr_FinalFolder.ToLower)

                    Dim lbol_FolderCreated2 As Boolean = False
                    Dim ldt_FolderList3 As New DataTable
                    ldt_FolderList3 = mobj_FTP.GetFileList(lstr_ParentFolder)
                    For Each ldr_Row As DataRow In ldt_FolderList3.Rows
                        If CBool(ldr_Row.Item("IsDirectory")) _
                        And ldr_Row.Item("ItemName").ToString.ToLower = lstr_FinalFolder.ToLower Then
                            lbol_FolderCreated2 = True
                            Exit For
                        End If
                    Next
                    If lbol_FolderCreated2 = False Then
                        'throw an exception and don't add the new page
                        Throw New Exception("Folder creation for main navigation menu item failed.  New page creation and new menu item process has been aborted.")
                    End If
                End If
            End If
            ' HasFTPError is checked only once, after LogOff. A failure in either upload below
            ' therefore does not stop the calls that follow it, and surfaces only at that final
            ' check.
            mobj_FTP.ClearErrors()
            mobj_FTP.UploadFile(lstr_FTPFolder, lstr_LocalTempFileName)
            ' Template.aspx is uploaded only into a folder created by this call, so an existing
            ' folder's template is never replaced.
            If lbol_FolderFound = False Then
                'Only upload the default template if the folder did not exist.
                Dim lstr_TemplatePageHTML As String = GetTemplatePageHTML(mstr_TemplateURL)
                ' The name Template.aspx matches the file name GetDefaultTemplatePage appends to a
                ' page's folder, so later items under this folder can find it.
                Dim lstr_TemplateTempLocalFile As String = System.IO.Path.GetTempPath & "/Template.aspx"
                My.Computer.FileSystem.WriteAllText(lstr_TemplateTempLocalFile, lstr_TemplatePageHTML.ToString, False)
                mobj_FTP.UploadFile(lstr_FTPFolder, lstr_TemplateTempLocalFile)
            End If
            mobj_FTP.LogOff()
            If mobj_FTP.HasFTPError = True Then
                Throw New Exception(mobj_FTP.ErrorMessage)
            End If
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Builds the navigation URL from the domain, a fixed segment and
    ''' mstr_PathFromRootToEntityPagesFolder, and strips the web root to get a site path. It maps
    ''' that path onto the FTP tree, then creates a folder named from the menu text under it.
    ''' </summary>
    Private Sub CreateMainNavigationFolder()
        'Create a new Navigation Folder for a new parent menu item that was just added.
        Try
            ConnectToFTP()
            Dim lstr_NavigationURL As String = mstr_Domain & "/callanix/" & mstr_PathFromRootToEntityPagesFolder
            Dim lstr_FTPFolderToCreate As String = ""
            Dim lstr_FTPFolderPath As String = ""

            If lstr_NavigationURL.ToUpper.Trim.StartsWith("HTTP://") = False _
            And lstr_NavigationURL.ToUpper.Trim.StartsWith("HTTPS://") = False Then
                lstr_NavigationURL = "http://" & lstr_NavigationURL.ToLower
            End If

            lstr_FTPFolderPath = lstr_NavigationURL.ToLower.Trim.Replace(BelreNo.WC_ApplicationManager.ApplicationInstance.WebRoot.Trim.ToLower, "")

            ' The empty branches leave the path as it is when it already contains the website root
            ' folder, or when it is exactly "/index.aspx".
            If lstr_FTPFolderPath.Contains(mstr_WebsiteRootFolder.ToLower) Then

            Else
                If lstr_FTPFolderPath.ToLower.Equals("/index.aspx") Then

                Else
                    If lstr_FTPFolderPath.ToUpper.StartsWith("/WC") = False _
                    And lstr_FTPFolderPath.StartsWith("/") Then
                        lstr_FTPFolderPath = lstr_FTPFolderPath.Remove(0, 1)
                        lstr_FTPFolderPath = mstr_WebsiteRootFolder & "/WC" & lstr_FTPFolderPath
                    Else
                        If lstr_FTPFolderPath.ToUpper.StartsWith("/WC") Then
                            ' A path starting with "/WC" in any case is placed under the website
                            ' root folder, e.g. root "site" with "/wc/pages" gives
                            ' "site/wc/pages".
                            lstr_FTPFolderPath = mstr_WebsiteRootFolder & lstr_FTPFolderPath
                        End If
                    End If
                End If
            End If
            lstr_FTPFolderPath = lstr_FTPFolderPath.Replace("\", "/")

            ' The two parts are joined with no separator, so any "/" between them must come from
            ' the values themselves.
            lstr_FTPFolderToCreate = mstr_FTPPathFromRootToCALLANIXFolder & lstr_FTPFolderPath
            Dim lobj_IG_WebUtilities As New IG_WebUtilities
            ' The new folder is named from the menu text after ReplaceBadURLCharacters. It goes
            ' under the FTP path to the callanix folder.
            Me.mobj_FTP.CreateFolder(lstr_FTPFolderToCreate, lobj_IG_WebUtilities.ReplaceBadURLCharacters(txtMenu.Text))
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Returns the editor to a blank new-item state. A parent Tag of 0 is what
    ''' SaveNewHTMLPageWithContent treats as a top-level item.
    ''' </summary>
    Private Sub ClearControls()

        Try
            txtMenu.Text = ""
            lblParentMenuData.Text = ""
            lblParentMenuData.Tag = 0
            txtPageName.Text = ""
            txtPageName.Enabled = True
            txtPageTitle.Text = ""
            txtMetaDescription.Text = ""
            txtMetaKeywords.Text = ""
            txtURL.Text = ""
            ' Each dropdown is reset only when it has a selection. Setting SelectedIndex to 0 on
            ' an empty list would throw.
            If ddWebContent.SelectedIndex > -1 Then
                ddWebContent.SelectedIndex = 0
            End If
            If ddWebContentType.SelectedIndex > -1 Then
                ddWebContentType.SelectedIndex = 0
            End If
            txtWebContentTitle.Text = ""
            txtWebContentHTML.Text = ""
            txtBannerAdKeyword.Text = ""
            If ddCallToAction.SelectedIndex > -1 Then
                ddCallToAction.SelectedIndex = 0
            End If
            PictureBox1.Visible = False
            PictureBox2.Visible = False

            GroupBox1.Text = "Web Menu Item"
            chkExternalLink.Checked = False
            chkExternalLink.Visible = True
            chkExternalLink.Enabled = True
            chkOpenWebContent.Checked = False
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Removes whichever of the four pages are present, then inserts all four in the order 2, 3, 4,
    ''' 13. This restores the full set after ShowOneTabControl2Tab or ShowTwoTabControl2Tabs hid
    ''' some of them, and removing first means each page appears once at its fixed position.
    ''' </summary>
    Private Sub ReAddTabControl2Tabs()
        If TabControl2.TabPages.Contains(TabPage2) Then
            TabControl2.TabPages.Remove(TabPage2)
        End If
        If TabControl2.TabPages.Contains(TabPage3) Then
            TabControl2.TabPages.Remove(TabPage3)
        End If
        If TabControl2.TabPages.Contains(TabPage4) Then
            TabControl2.TabPages.Remove(TabPage4)
        End If
        If TabControl2.TabPages.Contains(TabPage13) Then
            TabControl2.TabPages.Remove(TabPage13)
        End If

        TabControl2.TabPages.Insert(0, TabPage2)
        TabControl2.TabPages.Insert(1, TabPage3)
        TabControl2.TabPages.Insert(2, TabPage4)
        TabControl2.TabPages.Insert(3, TabPage13)
    End Sub

    ''' <summary>
    ''' Removes all four known pages without first checking they are present, then shows only the
    ''' page passed in, as the first tab.
    ''' </summary>
    Private Sub ShowOneTabControl2Tab(ByVal TabPage As TabPage)
        TabControl2.TabPages.Remove(TabPage2)
        TabControl2.TabPages.Remove(TabPage3)
        TabControl2.TabPages.Remove(TabPage4)
        TabControl2.TabPages.Remove(TabPage13)

        TabControl2.TabPages.Insert(0, TabPage)
    End Sub

    Private Sub ShowTwoTabControl2Tabs(ByVal tpTabPage1 As TabPage, ByVal tpTabPage2 As TabPage)
        TabControl2.TabPages.Remove(TabPage2)
        TabControl2.TabPages.Remove(TabPage3)
        TabControl2.TabPages.Remove(TabPage4)
        TabControl2.TabPages.Remove(TabPage13)

        TabControl2.TabPages.Insert(0, tpTabPage1)
        TabControl2.TabPages.Insert(1, tpTabPage2)
    End Sub

    ''' <summary>
    ''' Restores the three pages in the order 7, 6, 5. ReverseTabControl3Tabs uses 5, 6, 7 instead.
    ''' </summary>
    Private Sub ReAddTabControl3Tabs()
        If TabControl3.TabPages.Contains(TabPage5) Then
            TabControl3.TabPages.Remove(TabPage5)
        End If
        If TabControl3.TabPages.Contains(TabPage6) Then
            TabControl3.TabPages.Remove(TabPage6)
        End If
        If TabControl3.TabPages.Contains(TabPage7) Then
            TabControl3.TabPages.Remove(TabPage7)
        End If

        TabControl3.TabPages.Insert(0, TabPage7)
        TabControl3.TabPages.Insert(1, TabPage6)
        TabControl3.TabPages.Insert(2, TabPage5)
    End Sub

    Private Sub ReverseTabControl3Tabs()
        If TabControl3.TabPages.Contains(TabPage5) Then
            TabControl3.TabPages.Remove(TabPage5)
        End If
        If TabControl3.TabPages.Contains(TabPage6) Then
            TabControl3.TabPages.Remove(TabPage6)
        End If
        If TabControl3.TabPages.Contains(TabPage7) Then
            TabControl3.TabPages.Remove(TabPage7)
        End If

        TabControl3.TabPages.Insert(0, TabPage5)
        TabControl3.TabPages.Insert(1, TabPage6)
        TabControl3.TabPages.Insert(2, TabPage7)
    End Sub

    Private Sub ShowOneTabControl3Tab(ByVal TabPage As TabPage)
        TabControl3.TabPages.Remove(TabPage5)
        TabControl3.TabPages.Remove(TabPage6)
        TabControl3.TabPages.Remove(TabPage7)

        TabControl3.TabPages.Insert(0, TabPage)
    End Sub

    ''' <summary>
    ''' Loads only content with format 'Document' that never expires, or whose DateExpires is on or
    ''' after tomorrow. Content expiring today is therefore left out. The date is added to the SQL
    ''' as culture-formatted short date text, so it must be parsed by the server. The cleared
    ''' dataset is refilled, then the tree is rebuilt.
    ''' </summary>
    Private Sub GetWebContentForURLPicker()
        Try
            DsWebContentSelect1.Clear()
            Dim lobj_IG_Data As New IG_Data("")
            Dim lstr_SelectString As String = ""
            Dim lstr_SQLString As String = "SELECT ISNULL((SELECT  ReportName FROM Profile WHERE  (ProfileId = WebContent.ProfileID)), '') AS ProfileName, " & _
                                                "ISNULL((SELECT  UserName FROM Users WHERE  (UserNum = WebContent.ApprovedBy)), '') AS ApprovedByName, " & _
                                                "ISNULL((Select ContentType From WebContentType Where WebContentType.ContentTypeID = WebContent.ContentTypeID), '') as ContentType, " & _
                                                "ContentID, ContentTitle, ContentDescr, ContentFormat, FileType, ContentTypeID, HTML, ReferralType, ProfileID, Expires, DateExpires, Approved, ApprovedBy, " & _
                                                "ApprovedDate, RestrictForMembersOnly, RestrictForAffiliations, MenuText, MetaKeywords, MetaDescription, PageTitle " & _
                                                "FROM WebContent " & _
                                                "Where ContentFormat = 'Document' AND (Expires = 0 or (Expires = 1 and DateExpires >= '"

            Dim ldt_Date As Date
            ldt_Date = Date.Today
            ldt_Date = ldt_Date.AddDays(1)

            lstr_SelectString = lstr_SQLString & ldt_Date.ToShortDateString & "')) ORDER BY ContentType ASC, ContentDate Desc"

            lobj_IG_Data.GetDataAdapter(lstr_SelectString, Nothing, Nothing, CommandType.Text, Nothing).Fill(DsWebContentSelect1.Tables(0))
            lobj_IG_Data.Dispose()
            PopulateWebContentTreeView()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Builds one top-level node per distinct content type and adds each row as a child of its
    ''' type's node. Type nodes carry Tag 0 and content nodes carry their ContentID, which tells
    ''' them apart. Types are matched upper-cased, so "News" and "NEWS" share one node, and nodes
    ''' appear in the query's ContentType order.
    ''' </summary>
    Private Sub PopulateWebContentTreeView()
        Try
            tvWebContent.Nodes.Clear()
            Dim larr_DistinctContentTypes As New ArrayList
            Dim lobj_IG_Settings As New IG_Settings

            'check to see if the setting WebContent_requireApproval is set to true
            lobj_IG_Settings.GetSettingsData()
            Dim lbol_WebContentRequireApproval As Boolean = lobj_IG_Settings.GetSettingsValue("WebContent_requireApproval")

            'this gets all of the content types used
            Dim ldr_Row As DataRow
            For Each ldr_Row In DsWebContentSelect1.Tables(0).Rows
                Dim lstr_ContentType As String = ldr_Row.Item("ContentType").ToString.Trim
                Dim lstr_ContentTitle As String = ldr_Row.Item("ContentTitle").ToString.Trim
                Dim lstr_ContentFormat As String = ldr_Row.Item("ContentFormat").ToString.Trim
                Dim lstr_FileType As String = ldr_Row.Item("FileType").ToString.Trim
                Dim lint_ContentID As Integer = ldr_Row.Item("ContentID")

                'Check to see if the web content is approved or not
                'this code will highlight content that is not approved but we don't want to prevent users from using the content
                Dim lbol_IsContentApproved As Boolean = True
                ' Only an Approved value of 0 counts as unapproved. The "(approval required)"
                ' label is added only when the WebContent_requireApproval setting is also true.
                If CType(ldr_Row.Item("Approved"), Integer) = 0 Then
                    lbol_IsContentApproved = False
                End If

                If larr_DistinctContentTypes.IndexOf(lstr_ContentType.ToUpper) < 0 Then
                    'first add the content type as a node so we can add all content under the type 
                    Dim ltreeNode As New TreeNode(lstr_ContentType)
                    ltreeNode.Tag = 0

                    'Need to determine what images corrospond to the different types of content formats
                    ltreeNode.ImageIndex = 0
                    ltreeNode.SelectedImageIndex = 1

                    tvWebContent.Nodes.Add(ltreeNode)
                    larr_DistinctContentTypes.Add(lstr_ContentType.ToUpper)
                End If
                'then find the content type node (top level node) and add the content itself as a child node which
                'we'll be able to drag and drop into the treeview to add new content to the website menu hierarchy
                For Each lchildNode As TreeNode In tvWebContent.Nodes
                    ' Every top-level node is scanned for each row. Since types were added only
                    ' once, a row lands under the single node with a matching name.
                    If lchildNode.Text.Trim.ToUpper = lstr_ContentType.ToUpper Then
                        Dim ltreeNode As New TreeNode
                        If lbol_WebContentRequireApproval = True And lbol_IsContentApproved = False Then
                            'Puts the unapproved content as approval required node
                            ltreeNode.Text = lstr_ContentTitle & " (approval required)"
                        Else
                            ltreeNode.Text = lstr_ContentTitle
                        End If

                        ltreeNode.Tag = lint_ContentID

                        Call SetImageIndexes(lstr_ContentFormat, lstr_FileType, ltreeNode)

                        lchildNode.Nodes.Add(ltreeNode)
                    End If
                Next
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Maps content format, and file type for documents, to image list indexes. REPORT and .DOC
    ''' share index 16, and unknown values use 8. Any exception is swallowed, leaving the node's
    ''' indexes as they were.
    ''' </summary>
    Private Sub SetImageIndexes(ByVal ContentFormat As String, ByVal FileType As String, ByVal Node As TreeNode)
        Try
            'These values have to correspond to the values in the treeviewimages collection
            Select Case ContentFormat.Trim.ToUpper
                Case "HTML"
                    Node.ImageIndex = 10
                    Node.SelectedImageIndex = 10
                Case "REPORT"
                    Node.ImageIndex = 16
                    Node.SelectedImageIndex = 16
                Case "DOCUMENT"
                    Select Case FileType.Trim.ToUpper
                        Case ".XLS"
                            Node.ImageIndex = 13
                            Node.SelectedImageIndex = 13
                        Case ".DOC"
                            Node.ImageIndex = 16
                            Node.SelectedImageIndex = 16
                        Case ".PDF"
                            Node.ImageIndex = 14
                            Node.SelectedImageIndex = 14
                        Case Else
                            Node.ImageIndex = 8
                            Node.SelectedImageIndex = 8
                    End Select
                Case "MEDIA"
                    Node.ImageIndex = 7
                    Node.SelectedImageIndex = 7
                Case "RSS"
                    Node.ImageIndex = 12
                    Node.SelectedImageIndex = 12
                Case "IMAGE"
                    Node.ImageIndex = 9
                    Node.SelectedImageIndex = 9
                Case Else
                    Node.ImageIndex = 8
                    Node.SelectedImageIndex = 8
            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Resets the tree to a single root node labelled with the starting directory and fills one
    ''' level beneath it.
    ''' </summary>
    Private Sub GetWebFilesList(ByVal TreeView As TreeView, ByVal IntialDirectory As String)
        Try
            TreeView.Nodes.Clear()
            Dim ltree_Node As New TreeNode(IntialDirectory)
            TreeView.Nodes.Add(ltree_Node)
            GetWebFilesInDirectoryNode(TreeView, IntialDirectory, ltree_Node)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Lists one FTP directory and adds a child per entry through AddWebDirectoryNode. Folders get
    ''' image 0 (1 when selected), .aspx files 2, .ascx files 3 and other files 4. This method does
    ''' not list the subfolders it adds.
    ''' </summary>
    Private Sub GetWebFilesInDirectoryNode(ByVal TreeView As TreeView, ByVal FTPChangeDirectoryTo As String, ByVal TreeNode As TreeNode)
        Try
            TreeNode.Nodes.Clear()

            For Each ldr_Row As DataRow In mobj_FTP.GetFileList(FTPChangeDirectoryTo).Rows
                Dim ltreeNode As TreeNode
                If Convert.ToBoolean(ldr_Row.Item("IsDirectory")) Then
                    ltreeNode = New TreeNode(ldr_Row.Item("ItemName").ToString.ToUpper)
                    'Folder
                    ltreeNode.ImageIndex = 0
                    ltreeNode.SelectedImageIndex = 1

                    AddWebDirectoryNode(TreeView, ltreeNode, TreeNode)
                Else 'assume it's a file
                    ' Folder names are shown upper-cased and file names lower-cased, while
                    ' extensions are matched upper-cased, e.g. "Index.ASPX" is shown as
                    ' "index.aspx" with image 2.
                    Dim lstr_FileExtension As String = Path.GetExtension(ldr_Row.Item("ItemName").ToString.ToUpper.Trim)
                    ltreeNode = New TreeNode(ldr_Row.Item("ItemName").ToString.ToLower)

                    Select Case lstr_FileExtension
                        Case ".ASPX"
                            'Web Page
                            ltreeNode.ImageIndex = 2
                            ltreeNode.SelectedImageIndex = 2
                        Case ".ASCX"
                            'User Control
                            ltreeNode.ImageIndex = 3
                            ltreeNode.SelectedImageIndex = 3
                        Case Else
                            'Other file
                            ltreeNode.ImageIndex = 4
                            ltreeNode.SelectedImageIndex = 4
                    End Select
                    AddWebDirectoryNode(TreeView, ltreeNode, TreeNode)
                End If

            Next
            ' The error flag is checked only after the loop, so nodes already added stay in the
            ' tree when this throws.
            If mobj_FTP.HasFTPError = True Then
                Throw New Exception(mobj_FTP.ErrorMessage)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
