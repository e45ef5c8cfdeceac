' Links web menu items to their web content records for the template manager form. For a menu item
' it resolves NavigateURL, finds ContentIDs in the URL's query string or in the page source held
' in txtSource, and appends one row per menu/content pair to dsWebMenu.Tables(0), with a title,
' approval data and a status. GetMenuItemContentDescrText and the edit handlers later read those
' rows by MenuID, so the rows must be built before they are used. Three converters translate
' between site URLs under WebRoot and FTP paths built from mstr_FTPRoot and
' mstr_FTPPathFromRootToCALLANIXFolder. The remaining handlers open content dialogs, the browser
' or the local temp file, and report failures through IG_Error and a message box.
Imports System.IO
Imports System.Web
Imports BelreNo
Imports SyvaLio

Partial Public Class frmTemplateManager
    Inherits Belbenix.WC_WindowsForm

#Region " Global Variables "

#End Region

#Region "Methods"

    ''' <summary>
    ''' Builds one dsWebMenu row for a menu/content pair from two lookups: WebContent (joined to its
    ''' type and approving user) and then WebMenu. It is called once per ContentID found, so a menu
    ''' item can end up with several rows, and rows are not de-duplicated. For example, an ID in
    ''' both the URL and the page source adds two rows.
    ''' </summary>
    Private Sub AddContentRecordsOnWebMenuURLDataSetRecord(ByVal iMenuID As Integer, ByVal iContentID As Integer)

        Try
            Dim mobjData As New IG_Data("")

            ' The new row stays detached until Rows.Add at the end, so any exception before that
            ' leaves the table unchanged.
            Dim mrowDetail As DataRow = dsWebMenu.Tables(0).NewRow

            mrowDetail.Item("MenuID") = iMenuID
            mrowDetail.Item("ContentID") = iContentID

            Dim bContentRecFound As Boolean = False
            ' TOP 1 makes the read loop run at most once. The left joins keep the content row when
            ' its type or approving user is missing, and ISNULL turns those into empty strings.
            mobjData.OpenDataReader("Select TOP 1 ISNULL(WebContentType.ContentType, '') as ContentType, WebContent.ContentFormat, WebContent.ContentTitle, WebContent.ChangedBy, WebContent.DateChanged, WebContent.Approved, ISNULL(Users.Username, '') as ApprovedBy, WebContent.HTML From WebContent Left Outer Join WebContentType On WebContent.ContentTypeID = WebContentType.ContentTypeID Left Outer Join Users On WebContent.ApprovedBy = Users.UserNum WHERE WebContent.ContentID = " & iContentID.ToString)
            Do While mobjData.DataReader.Read
                bContentRecFound = True

                Dim sContentFormat As String
                sContentFormat = mobjData.DataReader("ContentFormat").ToString.Trim

                Dim sContentText As String
                sContentText = ""

                mrowDetail.Item("ContentType") = mobjData.DataReader("ContentType").ToString.Trim
                mrowDetail.Item("ContentFormat") = sContentFormat
                mrowDetail.Item("ChangedBy") = mobjData.DataReader("ChangedBy").ToString.Trim
                ' CDate on a null DateChanged throws, which sends control to the Catch block, so
                ' no row is added for this pair.
                mrowDetail.Item("DateChanged") = CDate(mobjData.DataReader("DateChanged"))
                mrowDetail.Item("ContentTitle") = mobjData.DataReader("ContentTitle").ToString.Trim
                mrowDetail.Item("Approved") = mobjData.DataReader("Approved").ToString.Trim
                mrowDetail.Item("ApprovedBy") = mobjData.DataReader("ApprovedBy").ToString.Trim

                ' Status is set only for HTML and RSS formats: "Content Live" when the HTML column
                ' has non-blank text, otherwise "Content Blank". Other formats leave Status as the
                ' new row holds it.
                Select Case sContentFormat.ToUpper.Trim
                    Case "HTML", "RSS"

                        If mobjData.DataReader("HTML").ToString.Trim <> "" Then
                            mrowDetail.Item("Status") = "Content Live"
                        Else
                            mrowDetail.Item("Status") = "Content Blank"
                        End If

                    Case Else

                End Select

            Loop
            mobjData.CloseDataReader()

            ' No WebContent match, which includes ContentID 0 when no row has that ID, produces a
            ' placeholder row. ContentID is forced to 0, the fields get empty or false values and
            ' 1/1/1900, and Status is "Content Needed", so the menu still appears with a gap to
            ' fill.
            If bContentRecFound = False Then
                mrowDetail.Item("ContentID") = 0
                mrowDetail.Item("ContentType") = ""
                mrowDetail.Item("ContentFormat") = ""
                mrowDetail.Item("ChangedBy") = ""
                mrowDetail.Item("DateChanged") = CDate("1/1/1900")
                mrowDetail.Item("ContentTitle") = ""
                mrowDetail.Item("Approved") = False
                mrowDetail.Item("ApprovedBy") = ""
                mrowDetail.Item("Status") = "Content Needed"
            End If

            ' Fills the menu text and URL from WebMenu. If no WebMenu row matches, these two
            ' columns keep whatever the new row holds.
            mobjData.OpenDataReader("Select TOP 1 MenuID, MenuText, NavigateURL From WebMenu WHERE MenuID = " & iMenuID.ToString)
            Do While mobjData.DataReader.Read

                mrowDetail.Item("MenuText") = mobjData.DataReader("MenuText").ToString
                mrowDetail.Item("NavigateURL") = mobjData.DataReader("NavigateURL").ToString

            Loop
            mobjData.CloseDataReader()

            mobjData.Dispose()

            dsWebMenu.Tables(0).Rows.Add(mrowDetail)

        Catch ex As Exception

            ' Errors are recorded with user, database and form name, then the full base exception
            ' text is shown. The caller sees no exception.
            Dim oErrorDetails As New IG_Error
            oErrorDetails.ErrorDate = Date.Now.ToString
            oErrorDetails.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oErrorDetails.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oErrorDetails.StackTrace = ex.StackTrace
            oErrorDetails.ErrorMessage = ex.Message

            If Not ex.InnerException Is Nothing Then
                oErrorDetails.InnerException = ex.InnerException.ToString
            End If

            oErrorDetails.FormName = Me.Name
            oErrorDetails.RecordError()

            MessageBox.Show(ex.GetBaseException().ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Finds every ContentID a menu item refers to and adds a dsWebMenu row for each one, or a
    ''' single ContentID 0 row when none is found. IDs come from two places: a ContentID query
    ''' parameter on the URL, and CONTENTID= tokens in the page source that LoadWebFile leaves in
    ''' txtSource.
    ''' </summary>
    Private Sub CheckWebMenuItemsForAssociatedContentRecords(ByVal MenuItemDataRow As DataRow)

        ' call this function to get web_content records associated with a web menu item

        If Me.TabControl2.SelectedIndex <> 2 Then
            ' Works only while the third tab (index 2) is selected. On any other tab, no rows are
            ' added for this item.
            Exit Sub
        End If

        Dim strNavigateURL As String

        Try
            strNavigateURL = MenuItemDataRow.Item("NavigateURL").ToString.Trim
            ' get contentID from URL string if any
            Dim iContentID As Integer = 0

            ' get file path from URL
            Dim strFilePath As String

            strFilePath = ConvertWebURLToRelativeFTPFolder(strNavigateURL)

            Dim strFileName As String
            strFileName = Path.GetFileName(strNavigateURL)

            Dim bContentIDFoundInURL As Boolean = False

            If strNavigateURL <> "" Then

                If Not strNavigateURL.ToUpper.Trim.StartsWith("HTTP://") And Not strNavigateURL.ToUpper.Trim.StartsWith("HTTPS://") Then
                    strNavigateURL = "http://" & strNavigateURL
                End If

                ' Only URLs that contain WebRoot (compared case-insensitively) are searched for a
                ' query-string ContentID. External links skip straight to the page-source scan.
                If strNavigateURL.ToUpper.Trim.Contains(WC_ApplicationManager.ApplicationInstance.WebRoot.ToUpper.Trim) Then

                    If strFileName.Contains("?") Then

                        ' Mid is 1-based, so the piece kept starts at the question mark itself.
                        ' For example, "page.aspx?ContentID=5" gives "?ContentID=5" before
                        ' parsing.
                        Dim strQS As String = Mid(strFileName, strFileName.IndexOf("?") + 1)
                        Dim objQS As System.Collections.Specialized.NameValueCollection = HttpUtility.ParseQueryString(strQS)

                        For Each sqskey As String In objQS

                            If sqskey.ToUpper.Trim = "CONTENTID" Then

                                Try
                                    ' A value that is not an integer makes CInt throw. The empty
                                    ' Catch skips it, and the key's other entries are still
                                    ' checked.
                                    iContentID = CInt(objQS(sqskey))
                                    AddContentRecordsOnWebMenuURLDataSetRecord(CInt(MenuItemDataRow.Item("MenuID")), iContentID)
                                    bContentIDFoundInURL = True

                                Catch ex As Exception

                                End Try

                            End If ' contentid

                        Next

                    End If

                End If

                ' The query string is cut off so that only the bare file name, such as
                ' "page.aspx", is used to fetch the file.
                If strFileName.IndexOf("?") >= 0 Then strFileName = strFileName.Substring(0, strFileName.IndexOf("?")) ' remove any query string parameters

                If strFileName <> "" And strFilePath <> "" Then

                    Try
                        ' Load failures are ignored, so the scan below still runs over whatever
                        ' txtSource currently holds.
                        LoadWebFile(strFilePath, strFileName, "")
                    Catch ex As Exception
                        ' nothing; just bypass this
                    End Try

                    Dim sPart As String
                    ' The whole source is upper-cased and split on single spaces, so each token is
                    ' a space-free run such as an attribute or a fragment of one.
                    For Each sPart In txtSource.Text.ToUpper.Trim.Split(" ".ToCharArray)

                        ' Tokens containing "?" are skipped. This leaves tokens where CONTENTID=
                        ' is the start of the text, which the fixed offset below expects.
                        If sPart.ToUpper.Trim.Contains("CONTENTID=") And Not sPart.ToUpper.Trim.Contains("?") Then ' removed '?' to make sure code grabs the correct contentid

                            Try
                                ' "CONTENTID=" is ten characters, so Mid from position 11 takes
                                ' what follows it. For example, CONTENTID="42" gives "42" once the
                                ' quotes are removed. A token with other text before CONTENTID=
                                ' fails CInt and is skipped.
                                iContentID = CInt(Mid(sPart, 11).Replace("""", ""))
                                AddContentRecordsOnWebMenuURLDataSetRecord(CInt(MenuItemDataRow.Item("MenuID")), iContentID)
                                bContentIDFoundInURL = True
                            Catch ex As Exception

                            End Try

                        End If ' contentid

                    Next

                End If

            End If

            ' Ensures every processed menu item gets at least one row. ContentID 0 then yields the
            ' "Content Needed" placeholder unless a WebContent row has that ID.
            If bContentIDFoundInURL = False Then
                AddContentRecordsOnWebMenuURLDataSetRecord(CInt(MenuItemDataRow.Item("MenuID")), 0)
            End If

        Catch ex As Exception
            ' Callers receive a plain Exception whose message is the base exception's full text.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the text shown for a menu item's content: "No URL" for an empty NavigateURL,
    ''' "External URL" when WebRoot is not in it, and otherwise the ContentTitle of each dsWebMenu
    ''' row with the same MenuID, joined by commas. Its output depends on those rows already having
    ''' been built.
    ''' </summary>
    Private Function GetMenuItemContentDescrText(ByVal MenuItemDataRow As DataRow) As String

        Dim sContentDescr As String = ""

        Try

            Dim strNavigateURL As String
            strNavigateURL = ""

            strNavigateURL = MenuItemDataRow.Item("NavigateURL").ToString

            If strNavigateURL <> "" Then

                If Not strNavigateURL.ToUpper.Trim.StartsWith("HTTP://") And Not strNavigateURL.ToUpper.Trim.StartsWith("HTTPS://") Then
                    strNavigateURL = "http://" & strNavigateURL
                End If

                If strNavigateURL.ToUpper.Trim.Contains(WC_ApplicationManager.ApplicationInstance.WebRoot.ToUpper.Trim) Then

                    Dim dr As DataRow
                    ' With rows titled "Home" and "News", the result is "Home, News". With no
                    ' matching rows, or only a placeholder row with an empty title, the result is
                    ' "".
                    For Each dr In dsWebMenu.Tables(0).Rows

                        If CInt(dr.Item("MenuID")) = CInt(MenuItemDataRow.Item("MenuID")) Then

                            If sContentDescr = "" Then
                                sContentDescr = dr.Item("ContentTitle").ToString
                            Else
                                sContentDescr = sContentDescr & ", " & dr.Item("ContentTitle").ToString
                            End If

                        End If

                    Next

                Else
                    sContentDescr = "External URL"
                End If

            Else
                sContentDescr = "No URL"
            End If


        Catch ex As Exception
            Throw ex
        End Try

        Return sContentDescr

    End Function

    ''' <summary>
    ''' Depth-first search that compares FullPath case-insensitively and selects the matching node
    ''' in its TreeView.
    ''' </summary>
    Private Sub SelectTreeViewNodeBasedOnFullPath(ByVal FullPath As String, ByVal ParentNode As TreeNode)

        Try
            Dim child As TreeNode
            For Each child In ParentNode.Nodes
                If child.FullPath.ToUpper.Trim = FullPath.ToUpper.Trim Then

                    ' report the match
                    child.TreeView.SelectedNode = child
                    ' Exit Sub leaves only the current level of the recursion. Outer levels keep
                    ' iterating, so if several nodes share the path, the last one visited stays
                    ' selected.
                    Exit Sub
                Else
                    SelectTreeViewNodeBasedOnFullPath(FullPath, child)
                End If

            Next

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Maps a site URL to a full FTP path in upper case: WebRoot is swapped for the FTP folder,
    ''' then mstr_FTPRoot and "/" are put in front. For example, WebRoot R, folder /F and R/a/b.aspx
    ''' give ROOT + "/" + "/F/A/B.ASPX".
    ''' </summary>
    Private Function ConvertWebURLToFTPPath(ByVal URL As String) As String

        Dim strNewFTPPath As String = ""

        Try

            strNewFTPPath = URL.ToUpper.Trim.Replace(WC_ApplicationManager.ApplicationInstance.WebRoot.Trim.ToUpper, mstr_FTPPathFromRootToCALLANIXFolder.ToUpper.Trim)
            ' Backslashes become forward slashes after the swap, so Windows-style separators from
            ' the folder setting still form a valid FTP path.
            strNewFTPPath = mstr_FTPRoot.ToUpper.Trim & "/" & strNewFTPPath.Replace("\", "/")

        Catch ex As Exception
            Throw ex
        End Try

        Return strNewFTPPath

    End Function

    ''' <summary>
    ''' Maps a site URL to its containing folder relative to the FTP root. For example,
    ''' R/pages/about.aspx becomes folder + "/PAGES/". An empty URL returns "".
    ''' </summary>
    Private Function ConvertWebURLToRelativeFTPFolder(ByVal URL As String) As String

        Dim strNewFTPPath As String = ""

        Try

            If URL.Trim <> "" Then

                ' The URL is upper-cased before WebRoot is removed, so the match ignores case, and
                ' the path comes back in upper case.
                strNewFTPPath = URL.ToUpper.Trim.Replace(WC_ApplicationManager.ApplicationInstance.WebRoot.Trim.ToUpper, String.Empty)
                strNewFTPPath = strNewFTPPath.Replace("\", "/")
                If Path.GetFileName(strNewFTPPath).ToUpper.Trim <> String.Empty Then
                    ' Replace removes every occurrence of the file-name text, not only the
                    ' trailing one. A query string after the file name is part of that text.
                    strNewFTPPath = strNewFTPPath.Replace(Path.GetFileName(strNewFTPPath).ToUpper.Trim, String.Empty)
                End If
                ' The folder prefix is added as stored, without upper-casing, unlike the rest of
                ' the path.
                strNewFTPPath = mstr_FTPPathFromRootToCALLANIXFolder & strNewFTPPath

            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return strNewFTPPath

    End Function

    ''' <summary>
    ''' Reverses the FTP mapping. The FTP root is removed, the part through the site folder is
    ''' dropped, WebRoot is put in front, and the whole URL is lower-cased.
    ''' </summary>
    Private Function ConvertFTPPathToURL(ByVal FTPPath As String) As String

        Dim strURL As String = ""

        Try
            If FTPPath.Trim <> "" Then
                strURL = FTPPath.ToUpper.Trim.Replace(mstr_FTPRoot.ToUpper.Trim, "")

                ' With an empty folder setting, nothing after the FTP root is removed.
                If mstr_FTPPathFromRootToCALLANIXFolder.Trim <> "" Then
                    ' A folder of "/" joins to the root as a triple slash, which is collapsed here
                    ' instead of cutting by position.
                    If mstr_FTPPathFromRootToCALLANIXFolder = "/" Then
                        strURL = strURL.Replace("///", "/")
                    Else
                        If mstr_FTPPathFromRootToCALLANIXFolder.Trim <> "" Then
                            If strURL.ToUpper.IndexOf(mstr_FTPPathFromRootToCALLANIXFolder.Trim.ToUpper) >= 0 Then
                                Dim iFolderLen As Integer = mstr_FTPPathFromRootToCALLANIXFolder.Trim.ToUpper.Length
                                ' For example, "/WEB/PAGES/A.ASPX" with folder "/WEB": the folder
                                ' ends at index 4, and Substring(5) skips the slash after it,
                                ' giving "/PAGES/A.ASPX".
                                Dim iStringLen As Integer = strURL.ToUpper.IndexOf(mstr_FTPPathFromRootToCALLANIXFolder.Trim.ToUpper) + iFolderLen
                                strURL = "/" & strURL.Substring(iStringLen + 1)
                            End If
                        End If
                    End If
                End If

                strURL = strURL.Replace("\", "/")

                strURL = WC_ApplicationManager.ApplicationInstance.WebRoot & strURL

                ' Joining WebRoot to the path can leave a double slash before CALLANIX. This collapses
                ' it to one.
                strURL = strURL.Replace("//CALLANIX", "/CALLANIX")
            End If

            ' Runs for an empty path too, which simply returns "".
            strURL = strURL.ToLower

        Catch ex As Exception
            Throw ex
        End Try

        Return strURL

    End Function

#End Region

#Region "Controls/Events"

    ''' <summary>
    ''' Selects the node under the pointer on any mouse button press. Handlers that read
    ''' tvWebMenu.SelectedNode then act on the node that was clicked, including on a right-button
    ''' press.
    ''' </summary>
    Private Sub tvWebMenu_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tvWebMenu.MouseDown

        Try

            If tvWebMenu.GetNodeAt(e.X, e.Y) Is Nothing = False Then
                tvWebMenu.SelectedNode = tvWebMenu.GetNodeAt(e.X, e.Y)
            End If

        Catch ex As Exception

            Dim oErrorDetails As New IG_Error
            oErrorDetails.ErrorDate = Date.Now.ToString
            oErrorDetails.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oErrorDetails.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oErrorDetails.StackTrace = ex.StackTrace
            oErrorDetails.ErrorMessage = ex.Message

            If Not ex.InnerException Is Nothing Then
                oErrorDetails.InnerException = ex.InnerException.ToString
            End If

            oErrorDetails.FormName = Me.Name
            oErrorDetails.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    Private Sub MenuItem25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem25.Click

        GetWebMenu(True)

    End Sub

    ''' <summary>
    ''' Loads the page file behind the selected menu item. Its NavigateURL is read from WebMenu
    ''' using the node's Tag as MenuID, so a node must be selected.
    ''' </summary>
    Private Sub GetTemplatePageAssociatedWithSelectedMenuItem()

        Try

            Dim oData As New IG_Data("")

            Dim strWebMenuItemURL As String
            ' The node's Tag is used directly as the MenuID in the query text.
            strWebMenuItemURL = oData.ExecuteScalarCommand("Select NavigateURL From WebMenu Where MenuID = " & tvWebMenu.SelectedNode.Tag.ToString, IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString

            Dim strWebURLQS As String
            strWebURLQS = ""

            If strWebMenuItemURL.ToUpper.Contains(WC_ApplicationManager.ApplicationInstance.WebRoot.ToUpper.Trim) Then

                If Not strWebMenuItemURL.ToUpper.Trim.StartsWith("HTTP://") And Not strWebMenuItemURL.ToUpper.Trim.StartsWith("HTTPS://") Then
                    strWebMenuItemURL = "http://" & strWebMenuItemURL
                End If

                Dim strFTPPath As String
                strFTPPath = ConvertWebURLToRelativeFTPFolder(strWebMenuItemURL)

                Dim strFileName As String
                strFileName = Path.GetFileName(strWebMenuItemURL)

                If strFileName.IndexOf("?") >= 0 Then
                    ' The query string keeps its leading "?". For example, "a.aspx?x=1" gives
                    ' "?x=1" and the file name "a.aspx".
                    strWebURLQS = Mid(strFileName, strFileName.IndexOf("?") + 1)
                    strFileName = strFileName.Substring(0, strFileName.IndexOf("?")) ' remove any query string parameters
                End If

                LoadWebFile(strFTPPath, strFileName, strWebURLQS)
            Else
                ' found external web menu item URL
                Throw New Exception("The Navigate URL property is invalid or this is a dynamically generated menu item.")

            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Loads the page for the selected menu item. The exception for an external or dynamic menu URL
    ''' is shown here as a message.
    ''' </summary>
    Private Sub MenuItem29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem29.Click

        ' Download web file
        ' Get selected web menu
        Try
            GetTemplatePageAssociatedWithSelectedMenuItem()
        Catch ex As Exception

            Dim oErrorDetails As New IG_Error
            oErrorDetails.ErrorDate = Date.Now.ToString
            oErrorDetails.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oErrorDetails.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oErrorDetails.StackTrace = ex.StackTrace
            oErrorDetails.ErrorMessage = ex.Message

            If Not ex.InnerException Is Nothing Then
                oErrorDetails.InnerException = ex.InnerException.ToString
            End If

            oErrorDetails.FormName = Me.Name
            oErrorDetails.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    Private Sub MenuItem30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem30.Click

        ' insert content record
        Cursor = Cursors.WaitCursor

        Dim fcontentInsert As New frmWebContentInsert

        fcontentInsert.txtHTML.Text = WC_WindowsFormApplication.GetWPFCommandObject.HTMLEditor_EditHTML

        fcontentInsert.CallingForm = Me
        fcontentInsert.DialogMode = True
        ' ShowDialog blocks, so the image and content-record refreshes below run only after the
        ' insert dialog closes.
        fcontentInsert.ShowDialog()

        ' get images needed to be inserted for this webfile
        GetImagesToInsert()
        ' get content records needed to be inserted
        GetWebContentRecordsToInsert()

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens the content manager on every ContentID that dsWebMenu holds for the selected menu
    ''' item. The image and content-record refreshes run afterwards whether or not the dialog was
    ''' shown.
    ''' </summary>
    Private Sub MenuItem31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem31.Click

        ' Edit content record
        Cursor = Cursors.WaitCursor

        Dim drContentRec As DataRow
        Dim bContentRecInMenuFoundOrContentRecAlreadyExists As Boolean = False

        ' open content mngr form
        Dim fcontentMain As New frmWebContentMain()
        fcontentMain.DialogMode = True

        ' first, find content record(s) in data view for the selected menu item and pass them to the content manager
        For Each drContentRec In dsWebMenu.Tables(0).Rows
            ' Unlike MenuItem39, rows with ContentID 0 also count. A menu item whose only row is
            ' the "Content Needed" placeholder still opens the dialog with ID 0.
            If CInt(drContentRec.Item("MenuID")) = CInt(tvWebMenu.SelectedNode.Tag) Then

                fcontentMain.AddContentID(CInt(drContentRec.Item("ContentID")))
                bContentRecInMenuFoundOrContentRecAlreadyExists = True

            End If
        Next

        If bContentRecInMenuFoundOrContentRecAlreadyExists = True Then

            fcontentMain.ShowDialog()

        Else

            fcontentMain = Nothing

            MessageBox.Show("There is no associated web content record for this menu item's navigate URL property.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

        ' get images needed to be inserted for this webfile
        GetImagesToInsert()

        ' get content records needed to be inserted
        GetWebContentRecordsToInsert()

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens the selected menu item's page with the shell's default handler, usually the browser.
    ''' </summary>
    Private Sub MenuItem32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem32.Click

        Try
            If Me.tvWebMenu.SelectedNode Is Nothing = False Then

                Dim dblMenuID As Double
                ' The Tag's sign picks the source. A positive Tag is a WebMenu MenuID; otherwise
                ' its negation is a ContentID for the generic content page, so Tag -17 opens
                ' WebContentpage.aspx?ContentID=17.
                dblMenuID = CDbl(tvWebMenu.SelectedNode.Tag)

                Dim oData As New IG_Data("")

                Dim strWebMenuItemURL As String
                strWebMenuItemURL = ""

                If dblMenuID > 0 Then ' if menu is from database
                    strWebMenuItemURL = oData.ExecuteScalarCommand("Select NavigateURL From Webmenu Where menuID = " & dblMenuID.ToString, IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString
                Else
                    strWebMenuItemURL = WC_ApplicationManager.ApplicationInstance.WebRoot & Me.mstr_WebsiteRootFolder & "/WCPages/WCWebContent/WebContentpage.aspx?ContentID=" & (dblMenuID * -1).ToString

                End If

                If strWebMenuItemURL <> "" Then
                    ' Root-relative URLs such as "/x.aspx" are made absolute with WebRoot before
                    ' the scheme check.
                    If strWebMenuItemURL.ToUpper.Trim.StartsWith("/") Then
                        strWebMenuItemURL = WC_ApplicationManager.ApplicationInstance.WebRoot & strWebMenuItemURL

                    End If

                    If Not strWebMenuItemURL.ToUpper.Trim.StartsWith("HTTP://") And Not strWebMenuItemURL.ToUpper.Trim.StartsWith("HTTPS://") Then
                        strWebMenuItemURL = "http://" & strWebMenuItemURL
                    End If

                    System.Diagnostics.Process.Start(strWebMenuItemURL)
                Else
                    MessageBox.Show("The Navigate URL property on the menu item is not yet set.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            End If

        Catch ex As Exception

            Dim oErrorDetails As New IG_Error
            oErrorDetails.ErrorDate = Date.Now.ToString
            oErrorDetails.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oErrorDetails.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oErrorDetails.StackTrace = ex.StackTrace
            oErrorDetails.ErrorMessage = ex.Message

            If Not ex.InnerException Is Nothing Then
                oErrorDetails.InnerException = ex.InnerException.ToString
            End If

            oErrorDetails.FormName = Me.Name
            oErrorDetails.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Opens the web menu page under the site root folder with the shell's default handler.
    ''' </summary>
    Private Sub MenuItem27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem27.Click

        ' Open webmenu form
        Try
            System.Diagnostics.Process.Start(WC_ApplicationManager.ApplicationInstance.WebRoot & Me.mstr_WebsiteRootFolder & "/WCPages/WCWebContent/WebMenuPage.aspx")
        Catch ex As Exception

            Dim oErrorDetails As New IG_Error
            oErrorDetails.ErrorDate = Date.Now.ToString
            oErrorDetails.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oErrorDetails.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oErrorDetails.StackTrace = ex.StackTrace
            oErrorDetails.ErrorMessage = ex.Message

            If Not ex.InnerException Is Nothing Then
                oErrorDetails.InnerException = ex.InnerException.ToString
            End If

            oErrorDetails.FormName = Me.Name
            oErrorDetails.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Same flow as MenuItem30, but the insert dialog is asked to create a web menu item after
    ''' inserting, and errors are recorded and shown instead of propagating.
    ''' </summary>
    Private Sub MenuItem35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem35.Click

        Try

            ' insert content record
            Dim fcontentInsert As New frmWebContentInsert

            fcontentInsert.txtHTML.Text = WC_WindowsFormApplication.GetWPFCommandObject.HTMLEditor_EditHTML

            fcontentInsert.CreateWebMenuItemAfterInsert = True
            fcontentInsert.CallingForm = Me

            fcontentInsert.DialogMode = True
            fcontentInsert.ShowDialog()

            ' get images needed to be inserted for this webfile
            GetImagesToInsert()
            ' get content records needed to be inserted
            GetWebContentRecordsToInsert()

        Catch ex As Exception

            Dim oErrorDetails As New IG_Error
            oErrorDetails.ErrorDate = Date.Now.ToString
            oErrorDetails.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oErrorDetails.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oErrorDetails.StackTrace = ex.StackTrace
            oErrorDetails.ErrorMessage = ex.Message

            If Not ex.InnerException Is Nothing Then
                oErrorDetails.InnerException = ex.InnerException.ToString
            End If

            oErrorDetails.FormName = Me.Name
            oErrorDetails.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Opens the local temp file with the program associated with its type. A missing file or path
    ''' is reported through the error handler.
    ''' </summary>
    Private Sub MenuItem36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem36.Click

        Try

            System.Diagnostics.Process.Start(mstr_LocalTempFileName)

        Catch ex As Exception

            Dim oErrorDetails As New IG_Error
            oErrorDetails.ErrorDate = Date.Now.ToString
            oErrorDetails.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oErrorDetails.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oErrorDetails.StackTrace = ex.StackTrace
            oErrorDetails.ErrorMessage = ex.Message

            If Not ex.InnerException Is Nothing Then
                oErrorDetails.InnerException = ex.InnerException.ToString
            End If

            oErrorDetails.FormName = Me.Name
            oErrorDetails.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Edits the HTML of each content record tied to the selected menu item in turn. Each record is
    ''' fetched, passed through the HTML editor, saved, and confirmed with its own message, so two
    ''' rows mean two edit-and-save rounds.
    ''' </summary>
    Private Sub MenuItem37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem37.Click
        Me.Cursor = Cursors.WaitCursor

        Try

            Dim drContentRec As DataRow
            Dim bContentRecInMenuFound As Boolean = False
            For Each drContentRec In dsWebMenu.Tables(0).Rows

                If CInt(drContentRec.Item("MenuID")) = CInt(tvWebMenu.SelectedNode.Tag) Then
                    bContentRecInMenuFound = True
                    Dim oContent As New IG_WebContent
                    oContent.ContentID = CInt(drContentRec.Item("ContentID"))
                    ' GetHTMLForWebContent supplies the current HTML, and the value the editor
                    ' returns becomes oContent.HTML. UpdateWebContentHTML then saves it under the
                    ' ContentID set just above.
                    oContent.HTML = WC_WindowsFormApplication.GetWPFCommandObject.HTMLEditor_EditHTML(oContent.GetHTMLForWebContent(CInt(drContentRec.Item("ContentID"))))
                    oContent.UpdateWebContentHTML()
                    MessageBox.Show("Web Content HTML Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If
            Next

            If bContentRecInMenuFound = True Then

            Else
                MessageBox.Show("There is no associated web content record for this menu item's navigate URL property.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        Catch ex As Exception

            Dim oErrorDetails As New IG_Error
            oErrorDetails.ErrorDate = Date.Now.ToString
            oErrorDetails.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oErrorDetails.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oErrorDetails.StackTrace = ex.StackTrace
            oErrorDetails.ErrorMessage = ex.Message

            If Not ex.InnerException Is Nothing Then
                oErrorDetails.InnerException = ex.InnerException.ToString
            End If

            oErrorDetails.FormName = Me.Name
            oErrorDetails.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
        ' Runs after the Try block in every case, because the Catch handles errors instead of
        ' rethrowing, so the cursor is always restored.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the content manager on the ContentIDs of the rows selected in dgWebMenu, rather than
    ''' the tree selection. Several selected rows pass several IDs.
    ''' </summary>
    Private Sub MenuItem39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem39.Click

        ' Edit content record
        Cursor = Cursors.WaitCursor

        Dim drContentRec As Xceed.Grid.DataRow
        Dim bContentRecInTreeViewFoundOrContentRecAlreadyExists As Boolean = False

        ' open content mngr form
        Dim fcontentMain As New frmWebContentMain
        fcontentMain.DialogMode = True


        ' first, find content record(s) in the grid for the selected rows and pass them to the content manager
        For Each drContentRec In dgWebMenu.DataRows
            If drContentRec.IsSelected Then
                ' Rows with ContentID 0, the "Content Needed" placeholders, are left out, so a
                ' selection of only those shows the message instead.
                If CInt(drContentRec.Cells("ContentID").Value) > 0 Then
                    fcontentMain.AddContentID(CInt(drContentRec.Cells("ContentID").Value))

                    bContentRecInTreeViewFoundOrContentRecAlreadyExists = True
                End If
            End If
        Next

        If bContentRecInTreeViewFoundOrContentRecAlreadyExists = True Then
            fcontentMain.ShowDialog()

        Else
            fcontentMain = Nothing
            MessageBox.Show("There is no associated web content record for this menu item's navigate URL property.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

        Cursor = Cursors.Default

    End Sub


#End Region


End Class
