' Drives a form for editing a website's template pages over FTP, tying a web menu tree to the
' remote files behind it. GetSetUp reads the web root and FTP settings from the application
' instance, opens the FTP session, starts two background workers and builds the menu tree.
' Choosing a menu item resolves its URL to an FTP folder and file, which LoadWebFile downloads to
' a temp file. The form's mode and menu edit mode then decide whether that file is shown as source
' or image, or parsed for content IDs, link bar settings, or meta tags and title. Context menus
' let the user insert image tags or content controls into the source.
Option Explicit On
Imports System.Windows.Forms
Imports System.Data
Imports System.Diagnostics
Imports System.IO
Imports WC_HTMLParser
Imports System.Text.RegularExpressions
Imports System.Drawing
Imports BelreNo

Partial Public Class frmTemplateManager2
    Inherits WC_WindowsForm

#Region "Entities"
#End Region

#Region " Web Method Calls "

    Public Property EntityDomainID As Integer
        Get
            Return mint_EntityDomainID
        End Get
        Set(value As Integer)
            mint_EntityDomainID = value
        End Set
    End Property

    ''' <summary>
    ''' Runs once to prepare the form. The FTP root and folder chosen here decide which credentials
    ''' ConnectToFTP pairs with them, so the path settings must be set before it is called. Any
    ''' exception is logged through IG_Error and shown to the user rather than rethrown, and the
    ''' progress bar is closed on both the success and the failure path.
    ''' </summary>
    Private Sub GetSetUp()
        Dim mobj_IGBackgroundProcess = New IG_BackgroundProcess
        Dim obj_WebUtilitiesWebAPIClient As New IG_WebUtilities
        Dim obj_ProgressBar As New IG_ProgressBar
        Dim obj_FormSetup As FormSetUp
        obj_ProgressBar.ShowProgressBar()
        Try
            obj_FormSetup = New FormSetUp
            obj_FormSetup.ApplyDefaults(Me)
            tvWebMenu.ContextMenu = ContextMenu1
            tvWebFiles2.ContextMenu = ContextMenu2
            txtSource.ContextMenu = ContextMenu3
            picImage.ContextMenu = ContextMenu5
            txtSource.AllowDrop = True
            ' The menu item stays hidden until something else makes it visible.
            MenuItem10.Visible = False ' Initially disabled to speed up loading time
            SplitContainer1.Panel2.Enabled = False
            GroupBox1.Visible = True
            Panel1.Visible = True
            GroupBox3.Visible = False
            mobj_TemplateManagerMode = frmTemplateManager2.TemplateManagerModeEnum.WebMenu
            mstr_WebsiteRootFolder = obj_WebUtilitiesWebAPIClient.GetWebsiteRootFolder
            mstr_WebRoot = WC_ApplicationManager.ApplicationInstance.WebRoot
            ' A non-blank second FTP root wins over the first, and ConnectToFTP makes the same
            ' test, so host and credentials always come from the same set.
            If WC_ApplicationManager.ApplicationInstance.FTPRoot2.Trim <> "" Then
                mstr_FTPRoot = WC_ApplicationManager.ApplicationInstance.FTPRoot2
                mstr_FTPPathFromRootToCALLANIXFolder = WC_ApplicationManager.ApplicationInstance.FTPPathFromRootToCALLANIXFolder2
            Else
                mstr_FTPRoot = WC_ApplicationManager.ApplicationInstance.FTPRoot
                mstr_FTPPathFromRootToCALLANIXFolder = WC_ApplicationManager.ApplicationInstance.FTPpathFromRootToCALLANIXFolder
            End If
            ' Prefix of remote paths under the external folder, built from whichever FTP folder
            ' was chosen above.
            mstr_NodePathAdjustment =
                mstr_FTPPathFromRootToCALLANIXFolder & "/CALLANIX/EXTERNAL/"
            ConnectToFTP()
            ' Each worker is registered as a named background process before it starts, and the
            ' returned IDs are kept in fields.
            mint_WebFilesBackgroundProcessId = IG_BackgroundProcess.BackgroundProcessAdd("Retrieving Web Files")
            BackgroundWorker1.RunWorkerAsync()
            mint_WebContentBackgroundProcessId = IG_BackgroundProcess.BackgroundProcessAdd("Retrieving Web Content")
            BackgroundWorker2.RunWorkerAsync()
            ' True clears the current template file, because nothing is selected yet on first
            ' load.
            GetWebMenu(True)
            tvWebMenu.Focus()
        Catch ex As Exception
            Dim obj_Error As New IG_Error
            obj_Error.ErrorDate = DateTime.Now.ToString
            obj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            obj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            obj_Error.StackTrace = ex.StackTrace
            obj_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then obj_Error.InnerException = ex.InnerException.ToString
            obj_Error.FormName = Me.Name
            obj_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        obj_ProgressBar.CloseProgressBar()
    End Sub

    ''' <summary>
    ''' Opens a fresh FTP session, then refills the remote file tree and rebuilds both insert menus.
    ''' The wait cursor is reset only on success; errors are logged and shown, not rethrown.
    ''' </summary>
    Private Sub GetWebFilesSetup()
        Try
            Me.Cursor = Cursors.WaitCursor
            ConnectToFTP()
            GetWebFilesList(tvWebFiles2, mstr_FTPPathFromRootToCALLANIXFolder)
            GetImagesToInsert()
            GetWebContentRecordsToInsert()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Dim obj_Error As New IG_Error
            obj_Error.ErrorDate = DateTime.Now.ToString
            obj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            obj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            obj_Error.StackTrace = ex.StackTrace
            obj_Error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then obj_Error.InnerException = ex.InnerException.ToString
            obj_Error.FormName = Me.Name
            obj_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the Insert Image menu as one submenu per content type, each holding that type's
    ''' images. The query keeps only rows with format IMAGE that have not expired. When the Settings
    ''' table requires approval, it also keeps only approved rows, and it sorts by type name then
    ''' title so that rows of one type arrive together.
    ''' </summary>
    Private Sub GetImagesToInsert()
        Try
            mnuInsertImage.MenuItems.Clear()
            mobj_ContentImageMenuItem = Nothing
            Dim mobj_Data As New IG_Data("")
            mobj_Data.OpenDataReader(
                "Select ContentID, ContentTitle, ISNULL((Select WebContentType.ContentType From WebContentType Where WebContentType.ContentTypeID = WebContent.ContentTypeID), '') as ContentType" &
                                     " From WebContent" &
                                     " Where ContentFormat = 'IMAGE'" &
                                     " AND ((Expires = 0) OR (Expires = 1 And DateExpires > GetDate()))" &
                                     " AND (((ISNULL((Select TOP 1 WebContent_RequireApproval From Settings), 0) = 0) or (ISNULL((Select TOP 1 WebContent_RequireApproval From Settings), 0) = 1 and Approved = 1) ))" &
                                     " Order By ISNULL((Select WebContentType.ContentType From WebContentType Where WebContentType.ContentTypeID = WebContent.ContentTypeID), ''), ContentTitle ASC")
            Dim mstr_PreviousContentType As String = ""
            Do While mobj_Data.DataReader.Read()
                ' A new group starts on the first row, even when its type is the empty string that
                ' ISNULL gives. It also starts whenever the trimmed, upper-cased type differs from
                ' the last one, so "Photos" and "photos " share a group.
                If mobj_ContentImageMenuItem Is Nothing OrElse mstr_PreviousContentType.ToUpper.Trim <> mobj_Data.DataReader.GetString(2).ToUpper.Trim Then

                    mobj_ContentImageMenuItem = New MenuItem(mobj_Data.DataReader.GetString(2))
                    mnuInsertImage.MenuItems.Add(mobj_ContentImageMenuItem)
                    mstr_PreviousContentType = mobj_Data.DataReader.GetString(2)
                End If
                Dim mobj_MenuItem As New MenuItem(mobj_Data.DataReader.GetString(1))
                ' The ContentID kept in Tag is what InsertMenuItemClick reads back.
                mobj_MenuItem.Tag = mobj_Data.DataReader.GetInt32(0)
                AddHandler mobj_MenuItem.Click, AddressOf InsertMenuItemClick
                mobj_ContentImageMenuItem.MenuItems.Add(mobj_MenuItem)
            Loop
            mobj_Data.CloseDataReader()
            mobj_Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the current selection in the source box, or inserts at the caret, with the image
    ''' tag IG_WebContent builds for the clicked item's ContentID.
    ''' </summary>
    Private Sub InsertMenuItemClick(sender As Object, e As EventArgs)
        Try
            Dim mstr_Text As String = CType(sender, MenuItem).Text.Trim
            Dim mint_ContentID As Integer = CType(sender, MenuItem).Tag
            Dim mobj_WebContent As New IG_WebContent
            Dim mobj_ImageHTMLTag As String = mobj_WebContent.GetWebContentImageHTMLTag(mint_ContentID)
            txtSource.SelectedText = mobj_ImageHTMLTag
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Same grouping as GetImagesToInsert, but for every non-image content format. Its items insert
    ''' a WebContent user control instead of an image tag.
    ''' </summary>
    Private Sub GetWebContentRecordsToInsert()
        Try
            mnuInsertWebContent.MenuItems.Clear()
            Dim mobj_Data As New IG_Data("")
            mobj_Data.OpenDataReader(
                "Select ContentID, ContentTitle, ISNULL((Select WebContentType.ContentType From WebContentType Where WebContentType.ContentTypeID = WebContent.ContentTypeID), '') as ContentType" &
                                     " From WebContent" &
                                     " Where ContentFormat <> 'IMAGE'" &
                                     " AND ((Expires = 0) OR (Expires = 1 And DateExpires > GetDate()))" &
                                     " AND (((ISNULL((Select TOP 1 WebContent_RequireApproval From Settings), 0) = 0) or (ISNULL((Select TOP 1 WebContent_RequireApproval From Settings), 0) = 1 and Approved = 1) ))" &
                                     " Order By ISNULL((Select WebContentType.ContentType From WebContentType Where WebContentType.ContentTypeID = WebContent.ContentTypeID), ''), ContentTitle ASC")
            Dim mstr_PreviousContentType As String = ""
            Do While mobj_Data.DataReader.Read()
                ' Unlike the image menu, a group is started only when the type changes from the
                ' previous row's.
                If mstr_PreviousContentType.ToUpper.Trim <> mobj_Data.DataReader.GetString(2).ToUpper.Trim Then
                    mobj_ContentMenuItem = New MenuItem(mobj_Data.DataReader.GetString(2))
                    mnuInsertWebContent.MenuItems.Add(mobj_ContentMenuItem)
                    mstr_PreviousContentType = mobj_Data.DataReader.GetString(2)
                End If
                Dim mobj_MenuItem As New MenuItem(mobj_Data.DataReader.GetString(1))
                mobj_MenuItem.Tag = mobj_Data.DataReader.GetInt32(0)
                AddHandler mobj_MenuItem.Click, AddressOf InsertWebContentMenuItemClick
                mobj_ContentMenuItem.MenuItems.Add(mobj_MenuItem)
            Loop
            mobj_Data.CloseDataReader()
            mobj_Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Inserts a WebContent control tag that carries the clicked ContentID. The ID is spliced in
    ''' right after each runat="server" attribute, so with ContentID 42 the text runat="server"
    ''' becomes runat="server" ContentID="42" followed by a space. A tag without that exact
    ''' attribute text gets no ContentID. The page declaration for the control's .ascx path is then
    ''' added if the page lacks it.
    ''' </summary>
    Private Sub InsertWebContentMenuItemClick(sender As Object, e As EventArgs)
        Try
            Dim mint_ContentID As Integer = CType(sender, MenuItem).Tag
            Dim mstr_Quote As String = Chr(34)
            Dim mstr_WebcontentControlFileName As String = "WebContent.ascx"
            Dim mstr_WebControlTag As String = GetWebControlTag(mstr_WebcontentControlFileName)
            mstr_WebControlTag = mstr_WebControlTag.Replace("runat=" & mstr_Quote & "server" & mstr_Quote,
                                                            "runat=" & mstr_Quote & "server" & mstr_Quote & " ContentID=" &
                                                            mstr_Quote & mint_ContentID.ToString & mstr_Quote & " ")
            txtSource.SelectedText = mstr_WebControlTag
            InsertWebControlTagPageDeclarationIfNecessary(mstr_WebcontentControlFileName,
                                                          mstr_WebsiteRootFolder & "/WCCONTROLS/WCWEBCONTENT/WEBCONTENT.ASCX")
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Replaces mobj_FTP with a new logged-in session. The host is always mstr_FTPRoot, so GetSetUp
    ''' must have set it first. Login failures show up as the HasFTPError flag and are turned into
    ''' an exception carrying the FTP error message.
    ''' </summary>
    Private Sub ConnectToFTP()
        Try
            mobj_FTP = New IG_FTP
            If WC_ApplicationManager.ApplicationInstance.FTPRoot2.Trim <> "" Then
                mobj_FTP.FTPHost = mstr_FTPRoot
                mobj_FTP.FTPUsername = WC_ApplicationManager.ApplicationInstance.FTPUsername2
                mobj_FTP.FTPPassword = WC_ApplicationManager.ApplicationInstance.FTPPassword2
                mobj_FTP.UseSSL = WC_ApplicationManager.ApplicationInstance.FTPUseSSL2
            Else
                mobj_FTP.FTPHost = mstr_FTPRoot
                mobj_FTP.FTPUsername = WC_ApplicationManager.ApplicationInstance.FTPUsername
                mobj_FTP.FTPPassword = WC_ApplicationManager.ApplicationInstance.FTPPassword
                mobj_FTP.UseSSL = WC_ApplicationManager.ApplicationInstance.FTPUseSSL
            End If
            mobj_FTP.Login()
            If mobj_FTP.HasFTPError Then
                Throw New Exception(mobj_FTP.ErrorMessage)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the menu tree from the database. Each root row becomes a node whose Tag is its
    ''' MenuID, shown gray when hidden. Child nodes come from GetSubMenuItems, and extra nodes come
    ''' from a content type when AutoCreateSubMenusFromContentTypeID is above zero.
    ''' </summary>
    Private Sub GetWebMenu(Optional ByVal ClearTemplateFile As Boolean = False)
        Try
            ClearWebMenuDataSet()
            Dim mint_CurrentlySelectedNodeID As Integer = 0
            ' Remembers the selected MenuID so that, when the template is not being cleared, the
            ' same item can be reselected after the rebuild. Zero means nothing was selected.
            If tvWebMenu.SelectedNode IsNot Nothing Then mint_CurrentlySelectedNodeID = tvWebMenu.SelectedNode.Tag
            ' Lets pending UI messages run before the tree is cleared and refilled.
            System.Windows.Forms.Application.DoEvents()
            tvWebMenu.Nodes.Clear()
            dsWebMenu.Tables(0).Clear()
            FillWebMenuDataTable()
            Dim mobj_WebMenu As New IG_WebMenu()
            For Each mrow_WebMenu As DataRow In mobj_WebMenu.GetWebMenuRootMenuItemsDataTable(True).Rows
                CheckWebMenuItemsForAssociatedContentRecords(mrow_WebMenu)
                Dim mobj_TreeNode = New TreeNode(mrow_WebMenu("MenuText").ToString)
                mobj_TreeNode.Tag = mrow_WebMenu("MenuID")
                mobj_TreeNode.Name = mrow_WebMenu("MenuText").ToString
                Dim mobj_IGWebMenu As New IG_WebMenu
                If mobj_IGWebMenu.IsMenuItemHidden(mobj_TreeNode.Tag) Then mobj_TreeNode.ForeColor = Drawing.Color.Gray
                GetSubMenuItems(mobj_TreeNode, CInt(mrow_WebMenu("MenuID")), False)

                If CInt(mrow_WebMenu("AutoCreateSubMenusFromContentTypeID")) > 0 Then
                    Dim mobj_Data As New IG_Data("")
                    Dim mstr_MenuItemText As String = mobj_Data.ExecuteScalarCommand(
                        "Select ContentType from WebContentType Where ContentTypeID = " &
                        CInt(mrow_WebMenu("AutoCreateSubMenusFromContentTypeID")).ToString, IG_Data.ExpectedType.StringType,
                        Nothing, Nothing).ToString
                    mobj_Data.Dispose()
                    GetMenuItemsFromContentTypeID(mobj_TreeNode, mrow_WebMenu("AutoCreateSubMenusFromContentTypeID"))
                    mobj_Data.Dispose()

                End If

                tvWebMenu.Nodes.Add(mobj_TreeNode)

            Next

            tvWebMenu.ExpandAll()
            If ClearTemplateFile Then
                ClearCurrentTemplateFile()
            Else
                ' If the reselected item's template cannot be loaded, the error is swallowed, so a
                ' refresh still leaves the tree usable.
                If mint_CurrentlySelectedNodeID > 0 Then
                    Dim mnode_CurrentlySelectedNode As TreeNode = GetWebMenuNodeByMenuID(mint_CurrentlySelectedNodeID)
                    If mnode_CurrentlySelectedNode IsNot Nothing Then
                        tvWebMenu.SelectedNode = mnode_CurrentlySelectedNode
                        Try
                            GetTemplatePageAssociatedWithSelectedMenuItem()
                        Catch ex As Exception

                        End Try
                    End If
                End If
            End If
        Catch mobj_Exception As Exception
            Throw mobj_Exception
        End Try
    End Sub

    ''' <summary>
    ''' Swaps mdt_WebMenu for a freshly fetched full menu table. The Clear only empties the old
    ''' table before the variable is pointed at the new one.
    ''' </summary>
    Private Sub FillWebMenuDataTable()
        mdt_WebMenu.Clear()
        Dim mobj_WebMenu As New IG_WebMenu()
        mdt_WebMenu = mobj_WebMenu.GetWebMenuDataTable(True)
    End Sub

    ''' <summary>
    ''' Maps the selected item's URL to an FTP folder and file name and loads it. Only URLs whose
    ''' upper-cased text contains mstr_Domain are accepted, so that value must be upper case to
    ''' match. Others raise an exception, which covers dynamic items with no real page.
    ''' </summary>
    Private Sub GetTemplatePageAssociatedWithSelectedMenuItem()
        Try
            Dim mstr_VirtualFolderPath As String
            Dim mstr_FileName As String
            Dim mstr_QueryString As String = ""

            If mstr_ActualURLPath.ToUpper.Contains(mstr_Domain) Then
                ' A scheme is added when missing so that ConvertWebURLToRelativeFTPFolder and
                ' Path.GetFileName get a full URL.
                If Not mstr_ActualURLPath.ToUpper.Trim.StartsWith("HTTP://") And Not mstr_ActualURLPath.ToUpper.Trim.StartsWith("HTTPS://") Then
                    mstr_ActualURLPath = "http://" & mstr_ActualURLPath
                End If
                mstr_VirtualFolderPath = ConvertWebURLToRelativeFTPFolder(mstr_ActualURLPath)
                mstr_FileName = Path.GetFileName(mstr_ActualURLPath)
                ' Splits a query string off the file name. For "page.aspx?id=5", IndexOf gives 9,
                ' and the 1-based Mid from position 10 gives "?id=5", question mark included.
                ' Substring(0, 9) leaves "page.aspx".
                If mstr_FileName.IndexOf("?") >= 0 Then
                    mstr_QueryString = Mid(mstr_FileName, mstr_FileName.IndexOf("?") + 1)
                    mstr_FileName = mstr_FileName.Substring(0, mstr_FileName.IndexOf("?"))
                End If

                LoadWebFile(
                    mstr_VirtualFolderPath, mstr_FileName, mstr_QueryString)
            Else
                Throw New Exception("The Navigate URL property is invalid or this is a dynamically generated menu item.")
            End If
        Catch mobj_Exception As Exception
            Throw mobj_Exception
        End Try
    End Sub

    ''' <summary>
    ''' Downloads a remote file into the system temp folder under its own name, overwriting any
    ''' earlier download of that name. That path is then kept in mstr_LocalTempFileName for the
    ''' parse methods. What follows depends on the form's mode: WebFile mode shows the file, and
    ''' WebMenu mode parses it for the current edit mode.
    ''' </summary>
    Private Sub LoadWebFile(ByVal ChangeDirectoryTo As String, ByVal RemoteFileName As String, Optional ByVal QueryString As String = "")
        ' Flags that the file is being loaded, and stops FileSystemWatcher1 from raising events
        ' while the temp file is written.
        mbol_IntialWebFileLoading = True
        Try
            FileSystemWatcher1.EnableRaisingEvents = False
            mstr_LocalTempFileName = Path.GetTempPath() & RemoteFileName
            mobj_FTP.ClearErrors()

            mobj_FTP.DownloadFile(ChangeDirectoryTo, RemoteFileName, mstr_LocalTempFileName)

            ' IG_FTP reports failures through a flag, not an exception, so the flag is checked and
            ' turned into one here.
            If mobj_FTP.HasFTPError Then
                Throw New Exception(mobj_FTP.ErrorMessage)
            End If
            If mobj_TemplateManagerMode = frmTemplateManager2.TemplateManagerModeEnum.WebFile Then
                Select Case Path.GetExtension(mstr_LocalTempFileName).ToUpper.Trim
                    ' The extension is upper-cased and trimmed, so ".png" and ".PNG" both go to
                    ' the picture box. Any other extension is read as text.
                    Case ".JPG", ".JPEG", ".GIF", ".TIFF", ".BMP", ".ICO", ".PNG"
                        With picImage
                            .Visible = True
                            txtSource.Visible = False
                            .ImageLocation = mstr_LocalTempFileName
                        End With
                    Case Else
                        picImage.Visible = False
                        txtSource.Visible = True
                        Dim mstr_FileContents As String = My.Computer.FileSystem.ReadAllText(mstr_LocalTempFileName)
                        txtSource.Text = mstr_FileContents
                        HighlightServerTagsInRichTextBox()
                End Select
            End If


            If mobj_TemplateManagerMode = frmTemplateManager2.TemplateManagerModeEnum.WebMenu Then
                ' Content-record editing collects the embedded content IDs and then loads the
                ' content. Navigation-link editing reads link bar settings. Every other edit mode
                ' reads meta tags and title into the page fields.
                If mobj_WebMenuEditMode = WebMenuItemEditModeEnum.EditAssociatedContentRecords Then
                    ParseHTMLForWebContent()
                    GetWebContent()
                ElseIf mobj_WebMenuEditMode = WebMenuItemEditModeEnum.EditNavigationLink Then
                    ParseHTMLForLinkBarProperties()
                Else
                    ParseHTMLForPageContent()
                    txtPageName.Text = RemoteFileName
                End If
            End If

            lblCurrentDirectory.Text = ChangeDirectoryTo
            lblCurrentFile.Text = RemoteFileName
        Catch mobj_Exception As Exception
            Throw mobj_Exception
        End Try
        mbol_IntialWebFileLoading = False
    End Sub

    ''' <summary>
    ''' Bolds user control tags in the source box in two passes, the first for opening "&lt;uc" tags
    ''' and the second for closing "&lt;/uc" tags. On each "&lt;" it uses RichTextBox.Find over the
    ''' next few characters, which by default ignores case. It then counts characters up to the next
    ''' "&gt;" and selects from the "&lt;" through the "&gt;".
    ''' </summary>
    Private Sub HighlightServerTagsInRichTextBox()
        Dim mint_TagStartAtChar As Integer = 0
        Dim mint_TagEndAtChar As Integer = 0
        Dim mint_CurrentCharPosition As Integer = 0
        Dim mint_CurrentTagLength As Integer = 0
        Dim mbol_InServerTag As Boolean = False

        Dim ch As Char
        For Each ch In txtSource.Text.ToCharArray()
            ' Characters at positions 0 to 3 are skipped, so a tag starting in the first four
            ' characters is never bolded.
            If mint_CurrentCharPosition > 3 Then
                If ch = "<" Then
                    If txtSource.Find("<uc", mint_CurrentCharPosition,
                                      mint_CurrentCharPosition + 3, RichTextBoxFinds.None) >= 0 Then
                        mint_TagStartAtChar = mint_CurrentCharPosition
                        mbol_InServerTag = True
                        ' The count is reset to 0 here and bumped to 1 at the bottom of this same
                        ' pass. So when ">" is reached k characters after "<", the count is k and
                        ' a length of k + 1 covers both brackets. For "<uc1:X>", k is 6 and the
                        ' length is 7.
                        mint_CurrentTagLength = 0
                    End If
                End If

                If ch.ToString = ">" And mbol_InServerTag = True Then
                    mint_TagEndAtChar = mint_CurrentCharPosition
                    txtSource.SelectionStart = mint_TagStartAtChar
                    txtSource.SelectionLength = mint_CurrentTagLength + 1
                    txtSource.SelectionFont = New Font(txtSource.Font, FontStyle.Bold)
                    mbol_InServerTag = False
                End If
            End If
            mint_CurrentTagLength = mint_CurrentTagLength + 1
            mint_CurrentCharPosition = mint_CurrentCharPosition + 1
        Next

        ' Resets the scan state so the second pass starts fresh for closing tags.
        mint_TagStartAtChar = 0
        mint_TagEndAtChar = 0
        mint_CurrentCharPosition = 0
        mint_CurrentTagLength = 0
        mbol_InServerTag = False
        For Each ch In txtSource.Text.ToCharArray()
            If mint_CurrentCharPosition > 3 Then
                If ch = "<" Then
                    If txtSource.Find("</uc", mint_CurrentCharPosition,
                                      mint_CurrentCharPosition + 4, RichTextBoxFinds.None) >= 0 Then
                        mint_TagStartAtChar = mint_CurrentCharPosition
                        mbol_InServerTag = True
                        mint_CurrentTagLength = 0
                    End If
                End If

                If ch.ToString = ">" And mbol_InServerTag = True Then
                    mint_TagEndAtChar = mint_CurrentCharPosition
                    txtSource.SelectionStart = mint_TagStartAtChar
                    txtSource.SelectionLength = mint_CurrentTagLength + 1
                    txtSource.SelectionFont = New Font(txtSource.Font, FontStyle.Bold)
                    mbol_InServerTag = False
                End If
            End If
            mint_CurrentTagLength = mint_CurrentTagLength + 1
            mint_CurrentCharPosition = mint_CurrentCharPosition + 1
        Next
    End Sub

    ''' <summary>
    ''' Reads the downloaded page into the content editing fields. The ContentIDs of WebContent
    ''' controls in the "content" placeholder go into mary_ContentIDs. The control in the "cta"
    ''' placeholder sets the call-to-action dropdown and mint_CTAID. A banner control's adkeyword
    ''' fills the keyword box.
    ''' </summary>
    Private Sub ParseHTMLForWebContent()
        mary_ContentIDs.Clear()
        Dim parser As New HTMLparser
        Dim chunk As HTMLchunk
        Try
            ' set the tag to look for:

            parser.oHE.AddTag("uc", "")

            ' load the HTML file.

            parser.LoadFromFile(mstr_LocalTempFileName)
            chunk = parser.ParseNextTag


            ' Skips every chunk before the first tag whose name contains "asp", so controls are
            ' only picked up from there on.
            Do Until chunk.sTag.Contains("asp")
                chunk = parser.ParseNextTag
            Loop

            ' An empty tag name ends the loop. The name and placeholder tests compare exactly
            ' against lower-case text.
            Do Until chunk.sTag.Equals("")
                If chunk.sTag.Contains("uc") And chunk.sTag.Contains("webcontent") And chunk.oParams(
                    "contentplaceholderid").ToString = "content" Then
                    mary_ContentIDs.Add(CInt(chunk.oParams("contentid").ToString.Trim))
                End If

                If chunk.sTag.Contains("uc") And chunk.sTag.Contains("webcontent") And chunk.oParams(
                    "contentplaceholderid").ToString = "cta" Then
                    ddCallToAction.SelectedValue = CInt(chunk.oParams("contentid").ToString.Trim)
                    mint_CTAID = CInt(chunk.oParams("contentid").ToString.Trim)
                End If

                If chunk.sTag.Contains("uc") And chunk.sTag.Contains("banner") Then
                    txtBannerAdKeyword.Text = chunk.oParams("adkeyword").ToString.Trim

                End If

                chunk = parser.ParseNextTag
            Loop
        Catch ex As Exception
            ' A NullReferenceException carrying this exact English message ends the method
            ' quietly, and IDs found so far stay in the list. Any other exception is rethrown.
            If ex.Message = "Object reference not set to an instance of an object." Then
                Exit Sub
            Else
                Throw ex
            End If
        Finally
            parser = Nothing
            chunk = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Fills the meta description, keywords and title fields. When a menu item is selected and the
    ''' URL box is not blank, the page is first fetched over HTTP from mstr_ActualURLPath into the
    ''' same temp file, replacing the FTP copy, so the values come from the served page.
    ''' </summary>
    Private Sub ParseHTMLForPageContent()
        Dim parser As New HTMLparser
        Dim chunk As HTMLchunk
        Dim mobj_WebClient As New System.Net.WebClient
        Try

            ' load the HTML file.

            If tvWebMenu.SelectedNode IsNot Nothing Then
                If txtURL.Text <> "" Then
                    If Not mstr_ActualURLPath.ToUpper.Trim.StartsWith("HTTP://") And Not mstr_ActualURLPath.ToUpper.Trim.StartsWith("HTTPS://") Then
                        mstr_ActualURLPath = "http://" & mstr_ActualURLPath
                    End If
                    mobj_WebClient.Headers.Add(
                        "user-agent", "Mozilla/4.0 (compatible; MSIE 6.0; Windows NT 5.2; .NET CLR 1.0.3705;)")
                    mobj_WebClient.DownloadFile(mstr_ActualURLPath, mstr_LocalTempFileName)
                Else
                    MessageBox.Show(
                        "The Navigate URL property on the menu item is not yet set.", "Message", MessageBoxButtons.OK,
                        MessageBoxIcon.Information)
                End If
            End If

            parser.LoadFromFile(mstr_LocalTempFileName)
            chunk = parser.ParseNextTag

            ' Runs until both meta fields are non-empty. A meta tag whose content trims to nothing
            ' is stored as a single space so that this condition can still be met.
            Do Until (txtMetaDescription.Text <> "" And
                      txtMetaKeywords.Text <> "")
                If chunk.sTag.Contains("meta") And chunk.oParams.Contains("name") Then

                    If chunk.oParams("name").Equals("description") Then
                        txtMetaDescription.Text = chunk.oParams("content").ToString.Trim
                        If txtMetaDescription.Text = "" Then txtMetaDescription.Text = " "
                    ElseIf chunk.oParams("name").Equals("keywords") Then
                        txtMetaKeywords.Text = chunk.oParams("content").ToString.Trim
                        If txtMetaKeywords.Text = "" Then txtMetaKeywords.Text = " "
                    End If
                End If
                ' Blanks the name and content entries before the next tag is parsed.
                chunk.oParams("name") = ""
                chunk.oParams("content") = ""

                chunk = parser.ParseNextTag
            Loop

            ' The title is read from the raw file text rather than through the parser.
            Dim mstr_FileContents As String = My.Computer.FileSystem.ReadAllText(mstr_LocalTempFileName)
            GetPageContent(mstr_FileContents, "Title")

        Catch ex As Exception
            ' Same quiet exit as ParseHTMLForWebContent. Fields already filled keep their values,
            ' but the title step is skipped.
            If ex.Message = "Object reference not set to an instance of an object." Then
                Exit Sub
            Else
                Throw ex
            End If
        Finally
            parser = Nothing
            chunk = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Only the "Title" tag is handled, and any other value does nothing. The title is cut from the
    ''' first &lt;title&gt;...&lt;/title&gt; pair, found case-sensitively, and whitespace runs are
    ''' collapsed to single spaces.
    ''' </summary>
    Private Sub GetPageContent(ByVal strHTML As String, ByVal strContentTag As String)
        Try
            Dim i As Integer = 0
            Dim j As Integer = 0

            Select Case strContentTag
                Case "Title"
                    Dim mstr_Title As String = ""

                    ' InStr is 1-based, so this gives the 0-based index just past "<title>". For
                    ' "<title>Home</title>", InStr gives 1 and i = 1 + 7 - 1 = 7, which points at
                    ' "H".
                    i = InStr(strHTML, "<title>", Compare:=CompareMethod.Binary) + "<title>".Length - 1
                    ' For the same text, InStr gives 12 and j = 11, the 0-based index of
                    ' "</title>", so Substring(7, 4) yields "Home". If there is no closing tag, j
                    ' is -1 and Substring throws, which is rethrown to the caller.
                    j = InStr(strHTML, "</title>", Compare:=CompareMethod.Binary) - 1
                    mstr_Title = strHTML.Substring(i, (j - i))

                    If mstr_Title.ToLower.Contains("error") Then
                        ' Very specific code for handling 404 Errors.  404 Error pages usually have a copy of the page that has broken
                        ' The title tag is inside the broken tag.  Hence, we will seek the title beyond after the title tag.
                        Dim i2 As Integer = 0
                        Dim j2 As Integer = 0
                        Dim mstr_StartString As String = ""
                        ' Searches the text starting one character past the first closing tag. The
                        ' offsets j + 8 + 1 below turn positions in this substring back into
                        ' indexes in strHTML.
                        mstr_StartString = strHTML.Substring(j + "</title>".Length + 1)
                        ' Absolute 0-based start of the second title's text: the substring's
                        ' start, plus the 1-based match position minus 1, plus the 7 characters of
                        ' "<title>".
                        i2 = InStr(mstr_StartString, "<title>", Compare:=CompareMethod.Binary) + j + "</title>".Length + 1 + "<title>".Length - 1
                        j2 = InStr(mstr_StartString, "</title>", Compare:=CompareMethod.Binary) + j + "</title>".Length + 1 - 1
                        mstr_Title = strHTML.Substring(i2, (j2 - i2))
                    End If
                    txtPageTitle.Text = Regex.Replace(mstr_Title, "\s+", " ").Trim

                Case Else

            End Select
        Catch mobj_Exception As Exception
            Throw mobj_Exception
        End Try
    End Sub

    ''' <summary>
    ''' Empties every table in the menu dataset before GetWebMenu clears the tree and refills its
    ''' data.
    ''' </summary>
    Private Sub ClearWebMenuDataSet()
        Try
            dsWebMenu.Clear()
        Catch mobj_Exception As Exception
            Throw mobj_Exception
        End Try
    End Sub


#End Region


End Class
