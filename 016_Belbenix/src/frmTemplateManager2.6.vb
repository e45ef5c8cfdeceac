' Backs a form that manages web template files: it builds a folder tree of the site reached over
' FTP, fills category and subcategory pick lists and web content rows from the database, and edits
' page source in txtSource. Pages are downloaded to a temp file, rewritten and saved back, or
' opened in an outside editor whose saved changes are pushed back into the text box through a file
' watcher. URLs are turned into FTP folders and HTTP paths using the WebRoot and
' mstr_FTPPathFromRootToCALLANIXFolder fields. Delete helpers refuse protected folders and
' controls, and they turn FTP error state into exceptions.
Imports System.IO
Imports System.Text
Imports BelreNo

Partial Public Class frmTemplateManager2
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Adds ChildNode under ParentNode only if it passes the filters below. A name with an
    ''' extension is treated as a file, so a folder whose name contains a dot also takes the file
    ''' branch.
    ''' </summary>
    Private Sub AddWebDirectoryNode(ByVal TreeView As TreeView, ByVal ChildNode As TreeNode _
                          , ByVal ParentNode As TreeNode)

        Try
            Dim StringExt As String = Path.GetExtension(ChildNode.Text).Trim.ToUpper()

            If StringExt <> "" Then

                ' Files are never placed directly under the tree's root node.
                If ParentNode Is TreeView.Nodes(0) Then
                    Return
                End If

                ' Extensions listed with empty cases are source, project, config and binary files,
                ' so they are silently skipped. Any other extension, such as .ASPX or .ASCX, is
                ' added and becomes the selected node.
                Select Case StringExt
                    Case ".VB"
                    Case ".CONFIG"
                    Case ".CSS"
                    Case ".ASAX"
                    Case ".MASTER"
                    Case ".SCC"
                    Case ".VBPROJ"
                    Case ".SLN"
                    Case ".SLO"
                    Case ".SUO"
                    Case ".DLL"
                    Case ".XSD"
                    Case ".XSS"
                    Case Else
                        ParentNode.Nodes.Add(ChildNode)
                        TreeView.SelectedNode = ChildNode
                End Select

            Else

                ' Under the root only the CALLANIX folder is shown, and under CALLANIX only EXTERNAL. Deeper
                ' folders are always shown.
                Select Case ParentNode.Text.ToUpper.Trim
                    Case TreeView.Nodes(0).Text.ToUpper.Trim
                        If ChildNode.Text.ToUpper.Trim = "CALLANIX" Then
                            ' The empty child gives the folder an expand marker in the tree before
                            ' its real contents are added.
                            ChildNode.Nodes.Add("")
                            ParentNode.Nodes.Add(ChildNode)
                        Else
                            ' -- Do nothing
                            ' -- Do not place any web folder besides CALLANIX directly under the WebRoot
                        End If

                    Case "CALLANIX"
                        If ChildNode.Text.ToUpper.Trim = "EXTERNAL" Then
                            ChildNode.Nodes.Add("")
                            ParentNode.Nodes.Add(ChildNode)
                        Else
                            ' -- do nothing
                        End If

                    ' Below EXTERNAL every folder is added. Here the placeholder child is added
                    ' after the node is attached, which gives the same result as the other
                    ' branches.
                    Case Else
                        ParentNode.Nodes.Add(ChildNode)
                        ChildNode.Nodes.Add("")
                End Select
            End If

        Catch ex As Exception
            Throw ex
        End Try


    End Sub
    ''' <summary>
    ''' Reloads the category table, selects its first row and then cascades into GetSubCategories.
    ''' Calling this therefore also refreshes the subcategory list.
    ''' </summary>
    Private Sub GetCategories()
        Try
            Dim lobj_Data As New IG_Data("")

            ' Clearing first keeps Fill from appending a second copy of the rows on repeated
            ' calls.
            Me.DsCategoryPickList1.Tables(0).Clear()



            Dim lstr_SQL As String = "Select Category, CategoryID From ListingCategory order By Category ASC"


            lobj_Data.GetDataAdapter(lstr_SQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(Me.DsCategoryPickList1.Tables(0))


            lobj_Data.Dispose()

            If Me.DsCategoryPickList1.Tables(0).Rows.Count > 0 Then
                Me.ddCategory.SelectedIndex = 0

                ' The subcategory load is skipped when there is no selected value. If a value is
                ' present, CType throws unless it converts to an Integer.
                If Me.ddCategory.SelectedValue IsNot Nothing Then
                    GetSubCategories(CType(Me.ddCategory.SelectedValue, Integer))
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Fills DsSubCategoryPickList1 with the subcategories of one category, sorted by name, and
    ''' selects the first one. When the category has none, the table stays empty and no index is
    ''' set.
    ''' </summary>
    Private Sub GetSubCategories(ByVal CategoryID As Integer)

        Try
            Dim lobj_Data As New IG_Data("")

            Me.DsSubCategoryPickList1.Tables(0).Clear()


            Dim lstr_SQL As String = "Select SubCategory, SubCategoryID From ListingSubCategory Where CategoryID = " & CategoryID.ToString & " Order By SubCategory ASC"


            lobj_Data.GetDataAdapter(lstr_SQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(Me.DsSubCategoryPickList1.Tables(0))

            lobj_Data.Dispose()

            If Me.DsSubCategoryPickList1.Tables(0).Rows.Count > 0 Then
                Me.ddSubCategory.SelectedIndex = 0
            End If
        Catch ex As Exception
            Throw ex
        End Try

    End Sub
    ''' <summary>
    ''' Loads the non-image web content rows into DsWebContent1 only when its table holds at most
    ''' one row. A table with two or more rows is treated as already loaded and is left as it is.
    ''' </summary>
    Private Sub GetWebContentRecordsThatARENOTImages()
        Try
            If Me.DsWebContent1.Tables(0).Rows.Count > 1 Then
                ' -- no need to get web content
            Else
                ' Any single leftover row is cleared so that Fill starts from an empty table.
                Me.DsWebContent1.Tables(0).Rows.Clear()
                Dim lobj_Data As New IG_Data("")

                lobj_Data.SetCommandTimeout(120)    ' -- Customer was getting an error on this call after the latest changes in checking for web client name in the web url

                'The sp_GetWebContentRecordsThatARENOTImages does not consider settings
                'reqired to determine if the image will show up on the website.  Due to this it cannot
                'be used in the web template manager

                Dim lstr_SQL As String = "Select WebContent.ContentID, WebContent.ContentTitle, WebContent.ContentDescr, WebContent.ContentFormat, WebContent.FileType, WebContent.ContentTypeID, WebContent.HTML, WebContent.ReferralType, " & _
                "WebContent.ProfileID, WebContent.Expires, WebContent.DateExpires, WebContent.Approved, WebContent.ApprovedBy, WebContent.ApprovedDate, WebContent.RestrictForMembersOnly, WebContent.RestrictForAffiliations, " & _
                "WebContent.MenuText, WebContent.MetaKeywords, WebContent.MetaDescription, WebContent.PageTitle, WebContent.ContentDate, WebContent.ChangedBy, WebContent.DateCreated, WebContent.DateChanged, " & _
                "WebContent.RestrictedMessage, WebContent.ShowRestrictedAsTeaser, WebContent.ReportDirectExport, WebContent.ReportDirectExportType, WebContent.NotifyEmail, WebContent.Internal, WebContent.StartDate," & _
                " WebContent.SQl, WebContent.SQLDirectExportType, WebContent.RoleID " & _
                "From WebContent Where ContentFormat <> 'IMAGE' AND ((Expires = 0) OR (Expires = 1 And DateExpires > GetDate())) AND (((ISNULL((Select TOP 1 WebContent_RequireApproval From Settings), 0) = 0) or (ISNULL((Select TOP 1 WebContent_RequireApproval From Settings), 0) = 1 and Approved = 1) ))" & _
                " Order By ContentTitle ASC"

                lobj_Data.GetDataAdapter(lstr_SQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(Me.DsWebContent1.Tables(0))


                lobj_Data.Dispose()
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Sets mbol_URLIsUnique rather than returning a value, so callers read that field afterwards.
    ''' The check is a case-insensitive substring match, not an equality test.
    ''' </summary>
    Private Sub CheckForExistingURL(ByVal strURL As String)
        mbol_URLIsUnique = True

        'Need to trim out the local web root, so we can just check for the
        'webpages directory on.
        Dim lstr_strURL As String = strURL.ToLower.Trim.Replace(WC_ApplicationManager.ApplicationInstance.WebRoot.Trim.ToLower, "")

        Try

            Dim lrow As DataRow

            For Each lrow In mdt_WebMenu.Rows
                If lrow.Item("NavigateURL").ToString.ToLower.Contains(lstr_strURL) Then
                    mbol_URLIsUnique = False
                End If
            Next

            ' -- Checking Virtual URLS = web.config

            If mbol_URLIsUnique Then
                ' Virtual paths are searched only when no menu NavigateURL matched. The loop keeps
                ' running after a match, but the flag can only change to False.
                For Each lrow In GetVirtualURLsDataTable.Rows
                    If lrow.Item("VirtualPath").ToString.ToLower.Contains(lstr_strURL) Then
                        mbol_URLIsUnique = False
                    End If
                Next
            End If
        Catch ex As Exception
            Throw ex
        Finally
            ' -- just in case

            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Sub
    ''' <summary>
    ''' For each row with a NavigateURL, deletes the page file and its ".bak" counterpart from the
    ''' FTP folder derived from that URL. The backup is deleted first.
    ''' </summary>
    Private Sub DeleteWebFiles(ByVal dt As DataTable)

        Try

            Dim lstr_FTPProperURLPath As String = ""

            Dim lint_StringCount As Integer = 0
            Dim lstr_URLStringForDeletion As String = ""

            Dim lstr_FTPFileName As String = ""
            Dim lstr_FTPFileNameWithoutExtension As String = ""

            Dim lint_counter As Integer = 0

            'Should use the datatable rows to get the urls of the web files to delete
            For Each row As DataRow In dt.Rows
                'Check for the existence of the url.
                If Not row("NavigateURL").ToString = "" Then
                    lstr_FTPProperURLPath = ConvertWebURLToRelativeFTPFolder(row("NavigateURL").ToString)

                    'Gets a string array of the url without the forward slashes
                    Dim lstr_FTPPathNameArray As String() = row("NavigateURL").ToString.Split("/"c)

                    ' The file name is the text after the last "/". A URL that ends in "/" gives
                    ' an empty file name.
                    lstr_FTPFileName = lstr_FTPPathNameArray(lstr_FTPPathNameArray.Length - 1)

                    'Checks the filename to reset it to add a backup extension.  Delete this newly named file from the ftp.
                    Dim lstr_FTPFileNameArrary As String() = lstr_FTPFileName.Split("."c)

                    'determines the number to loop to get the name of file without extension
                    lint_StringCount = lstr_FTPFileNameArrary.Length - 2
                    lint_counter = 0

                    'Loops through the string array starting usually with the name and only uses the second count of the array to add the period to it.  With the count being 0, it means it is the first instance
                    'in the url.  On the second count of the arrary or above, it will use the period in there to get the rest of the clean file name.
                    For lint_counter = 0 To lint_StringCount
                        If lint_counter = 0 Then
                            lstr_FTPFileNameWithoutExtension = lstr_FTPFileNameArrary(lint_counter)
                        Else
                            lstr_FTPFileNameWithoutExtension = lstr_FTPFileNameWithoutExtension & "." & lstr_FTPFileNameArrary(lint_counter)
                        End If
                    Next

                    'Deletes the backup file
                    Me.mobj_FTP.DeleteFile(lstr_FTPProperURLPath, lstr_FTPFileNameWithoutExtension & ".bak")

                    'Deletes the ftp web file
                    Me.mobj_FTP.DeleteFile(lstr_FTPProperURLPath, lstr_FTPFileName)

                End If
            Next

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Rewrites the level-and-menu reference in the current page's downloaded source and saves it
    ''' under the file name from the current menu item's NavigateURL. When
    ''' ParseHTMLForBannerAdKeywords returns an empty string, nothing is downloaded back or saved
    ''' beyond the initial fetch.
    ''' </summary>
    Private Sub UpdateBannerAdKeywords()

        Dim lstr_WebFileForUpdate As String = GetWebFileForUpdate()
        Dim lstr_HTMLParsedKeywords As String = ParseHTMLForBannerAdKeywords()

        If Not lstr_HTMLParsedKeywords = "" Then


            Dim lnode_ReferenceNode As New TreeNode

            Dim lstr_LevelRefAndMenuID As String = ""
            ' Drops the first two characters, and one more if the next character is a digit. For
            ' example, "L12M15" becomes "2M15" and then "M15". For a node at Level 3 it is
            ' rewritten as "L3M15".
            Dim lstr_CurrentMenuID As String = lstr_HTMLParsedKeywords.Substring(2)

            If IsNumeric(lstr_CurrentMenuID.Substring(0, 1)) Then
                lstr_CurrentMenuID = lstr_CurrentMenuID.Substring(1)
            End If

            lnode_ReferenceNode = Me.GetWebMenuNodeByMenuID(mint_WebMenuID)

            lstr_LevelRefAndMenuID = "L" & lnode_ReferenceNode.Level.ToString & lstr_CurrentMenuID

            lstr_WebFileForUpdate = lstr_WebFileForUpdate.Replace(lstr_HTMLParsedKeywords, lstr_LevelRefAndMenuID)

            Dim lstr_NavigateURL As String = ""
            Dim lrow As DataRow


            ' The loop does not stop at the first match, so if several rows share the MenuID, the
            ' last one's NavigateURL is used.
            For Each lrow In mdt_WebMenu.Rows

                If lrow.Item("MenuID").ToString = mint_WebMenuID.ToString Then
                    lstr_NavigateURL = lrow.Item("NavigateURL").ToString
                End If
            Next

            Dim lstr_PageFileName As String = ""

            If Not lstr_NavigateURL = "" Then
                lstr_PageFileName = System.IO.Path.GetFileName(lstr_NavigateURL)
            End If

            SaveNewASPXPage(lstr_WebFileForUpdate, lstr_PageFileName)
        End If
    End Sub
    ''' <summary>
    ''' Writes txtSource's HTML to a temp .aspx file, opens that file with the shell's associated
    ''' program and watches it. Later edits then come back through FileSystemWatcher1_Changed into
    ''' the text box stored in mobj_TextBoxToReceiveHTML.
    ''' </summary>
    Private Sub ExternalHTMLEditorLaunch()
        Try

            Dim ltxt_HTMLEditor As RichTextBox = Me.txtSource
            Dim lbol_True As Boolean = False

            Dim lstr_TempHTML As String = ""

            Dim lstr_TempFileName As String = Path.GetTempFileName
            ' GetTempFileName creates a ".tmp" file. This swaps the extension in the path string
            ' so the file written below has an .aspx name next to it.
            lstr_TempFileName = lstr_TempFileName.Replace(Path.GetExtension(lstr_TempFileName), ".aspx")


            Dim lstr_TempPath As String = Path.GetDirectoryName(lstr_TempFileName)

            lstr_TempHTML = ltxt_HTMLEditor.Text.Trim

            ' The third argument is False, so an existing file at that path is overwritten rather
            ' than appended to.
            My.Computer.FileSystem.WriteAllText(lstr_TempFileName, lstr_TempHTML, lbol_True, System.Text.Encoding.UTF8)

            Process.Start(lstr_TempFileName, lstr_TempHTML)

            ' This must be set before the watcher is enabled, because the change handler writes
            ' into this text box.
            Me.mobj_TextBoxToReceiveHTML = ltxt_HTMLEditor

            Dim lobj_FileSysWatch As New FileSystemWatcher(lstr_TempPath, Path.GetFileName(lstr_TempFileName))

            lobj_FileSysWatch.EnableRaisingEvents = True
            ' Changed, Created and Deleted all route to one handler, so each one prompts the user
            ' to reload the file.
            AddHandler lobj_FileSysWatch.Changed, AddressOf FileSystemWatcher1_Changed
            AddHandler lobj_FileSysWatch.Created, AddressOf FileSystemWatcher1_Changed
            AddHandler lobj_FileSysWatch.Deleted, AddressOf FileSystemWatcher1_Changed

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Asks the user whether to reload the changed file into the target text box. Watcher events
    ''' can arrive off the UI thread, so the text is set through Invoke when InvokeRequired is True.
    ''' Any failure, such as reading a file that a Deleted event reported, is recorded with IG_Error
    ''' and shown to the user instead of being rethrown.
    ''' </summary>
    Private Sub FileSystemWatcher1_Changed(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs)
        Try
            Dim lresult As System.Windows.Forms.DialogResult = MessageBox.Show("The HTML was modified outside of SyvaTix.  Would you like to load the changed HTML?", "Message", MessageBoxButtons.YesNo)

            If lresult = Windows.Forms.DialogResult.Yes Then
                Dim lstrHTML = My.Computer.FileSystem.ReadAllText(e.FullPath)
                Dim IsInvokeRequired As Boolean = mobj_TextBoxToReceiveHTML.InvokeRequired
                If IsInvokeRequired Then
                    Dim handler As New SetHTMLDelegate(AddressOf HandleSetHTML)
                    Me.mobj_TextBoxToReceiveHTML.Invoke(handler, New Object() {lstrHTML})

                Else
                    Me.mobj_TextBoxToReceiveHTML.Text = lstrHTML
                End If
            End If
        Catch ex As Exception
            Dim lobj_Error As New IG_Error
            lobj_Error.ErrorDate = Date.Now.ToString
            lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobj_Error.StackTrace = ex.StackTrace
            lobj_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                lobj_Error.InnerException = ex.InnerException.ToString
            End If

            lobj_Error.FormName = Me.Name
            lobj_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Runs on the text box's UI thread when FileSystemWatcher1_Changed marshals the HTML through
    ''' SetHTMLDelegate.
    ''' </summary>
    Private Sub HandleSetHTML(ByVal HTML As String)
        Try
            Me.mobj_TextBoxToReceiveHTML.Text = HTML
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Deletes one file over FTP unless it has an .ascx extension, and raises the FTP component's
    ''' error message as an exception.
    ''' </summary>
    Private Sub DeleteWebFile(ByVal ChangeDirectoryTo As String, ByVal WebFileTreeNode As TreeNode)
        Try
            If Path.GetExtension(WebFileTreeNode.Text).ToUpper.Trim = ".ASCX" Then
                Throw New Exception("You cannot delete a web control with the .ascx extension")
            Else
                ' Clearing first makes HasFTPError reflect only the delete below.
                Me.mobj_FTP.ClearErrors()

                ' -- Let DLL determine what type of delete needs to be done
                mobj_FTP.DeleteFile(ChangeDirectoryTo, WebFileTreeNode.Text)
                ' -- Determine if there were any errors
                If mobj_FTP.HasFTPError Then
                    Throw New Exception(mobj_FTP.ErrorMessage)
                End If

            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Refuses to delete folders whose names start with "WC", or that are CALLANIX, EXTERNAL or the
    ''' FTP root. Names are compared upper-cased and trimmed, so the root check can match only if
    ''' mstr_FTPPathFromRootToCALLANIXFolder holds uppercase text.
    ''' </summary>
    Private Sub DeleteWebFolder(ByVal ChangeDirectoryTo As String, ByVal WebFolderTreeNode As TreeNode)
        Try
            If WebFolderTreeNode.Text.ToUpper.Trim.StartsWith("WC") Then
                Throw New Exception("You cannot delete a WC Web Folder")
            ElseIf WebFolderTreeNode.Text.ToUpper.Trim = "CALLANIX" Then
                Throw New Exception("You cannot delete the CALLANIX Web Folder")
            ElseIf WebFolderTreeNode.Text.ToUpper.Trim = Me.mstr_FTPPathFromRootToCALLANIXFolder Then
                Throw New Exception("You cannot delete the ftp root Folder")
            ElseIf WebFolderTreeNode.Text.ToUpper.Trim = "EXTERNAL" Then
                Throw New Exception("You cannot delete the External Web Folder")
            Else
                Me.mobj_FTP.ClearErrors()

                ' -- Let DLL determine what type of delete needs to be done
                mobj_FTP.DeleteFolder(ChangeDirectoryTo, WebFolderTreeNode.Text)
                ' -- Determine if there were any errors
                If mobj_FTP.HasFTPError Then
                    Throw New Exception(mobj_FTP.ErrorMessage)
                End If
            End If


        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Sets mstr_PathFromRootToEntityPagesFolder to "external/&lt;next segment&gt;" taken from the
    ''' URL, or to "external/wcpages" when the URL is empty or has no "external" segment.
    ''' </summary>
    Private Sub SetPathFromRootToEntityPagesFolder(ByVal ActualURLPath As String)
        Dim lstr_Array() As String

        Dim lint_Counter As Integer = 0
        Me.mstr_PathFromRootToEntityPagesFolder = ""

        Try
            If ActualURLPath <> "" Then

                ActualURLPath = ActualURLPath.ToLower.Replace("http://", "")

                lstr_Array = ActualURLPath.Split("/"c)

                For lint_Counter = 1 To lstr_Array.Length - 1
                    If lstr_Array(lint_Counter).ToString = "external" Then
                        Me.mstr_PathFromRootToEntityPagesFolder = lstr_Array(lint_Counter).ToString & "/" & lstr_Array(lint_Counter + 1).ToString
                        Exit For
                    End If
                Next
            End If

            If Me.mstr_PathFromRootToEntityPagesFolder = "" Then
                Me.mstr_PathFromRootToEntityPagesFolder = "external/wcpages"
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Walks up the parent chain recursively and returns the top-level node. A node with no parent
    ''' is its own root.
    ''' </summary>
    Private Function GetRootNode(ByVal node As TreeNode) As TreeNode
        Dim lnode_Root As TreeNode = node

        Try
            If node.Parent IsNot Nothing Then
                lnode_Root = GetRootNode(node.Parent)
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return (lnode_Root)
    End Function

#Region "Class Level Functions and Routines"

    ''' <summary>
    ''' Returns every EntityDomains row ordered by Domain. On a failed query the exception is
    ''' rethrown, and no table is returned.
    ''' </summary>
    Private Function GetAllEntityDomains() As DataTable
        Dim ldt_EntityDomains As New DataTable

        Dim lobj_Data As IG_Data = New IG_Data("")

        Try
            Dim lstr_SQL As String = "Select * From EntityDomains Order By Domain ASC"

            lobj_Data.GetDataAdapter(lstr_SQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(ldt_EntityDomains)
            lobj_Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

        Return ldt_EntityDomains
    End Function
    ''' <summary>
    ''' Prepends a Register directive for the control to txtSource unless a directive with the same
    ''' Src is already present, and returns True only when it inserted one. The check compares
    ''' upper-case text, so a differently cased existing Src still counts as present.
    ''' </summary>
    Private Function InsertWebControlTagPageDeclarationIfNecessary(ByVal ControlName As String, ByVal WebPathIncludingCALLANIXRoot As String) As Boolean
        Dim lbol_ItWasInserted As Boolean = False
        Try
            '<%@ Register TagPrefix="uc1" TagName="Listing_Header" Src="/CALLANIX/web_controls/WC_Listing_Header.ascx" %>
            Dim lstr_Quote As String = Chr(34)
            Dim lstr_ControlName As String = ControlName
            Dim lstr_Ext As String = Path.GetExtension(ControlName.ToUpper)

            If lstr_Ext <> String.Empty Then
                ' The name is upper-cased here, so TagName always comes out upper-case. It matches
                ' the upper-case tag that GetWebControlTag builds.
                lstr_ControlName = lstr_ControlName.ToUpper.Trim.Replace(lstr_Ext.ToUpper.Trim, "")
            End If

            Dim lstr_FormatPartialLine As String = ("<%@ Register TagPrefix=" & lstr_Quote & "uc1" & lstr_Quote & " TagName=" & lstr_Quote & lstr_ControlName _
                                          & lstr_Quote & " Src=").Trim
            ' For example, "WC_Listing_Header.ascx" with
            ' "\CALLANIX\web_controls\WC_Listing_Header.ascx" gives TagName="WC_LISTING_HEADER" and
            ' Src="/CALLANIX/WEB_CONTROLS/WC_LISTING_HEADER.ASCX".
            Dim lstr_FormattedPageRegLine As String = lstr_FormatPartialLine & lstr_Quote & _
                                                      WebPathIncludingCALLANIXRoot.Replace("\", "/").ToUpper & lstr_Quote & "%>"
            Dim lstr_SearchForControlRegistration As String = "SRC=" & lstr_Quote & WebPathIncludingCALLANIXRoot.Replace("\", "/").ToUpper & lstr_Quote

            If Not txtSource.Text.ToUpper.Contains(lstr_SearchForControlRegistration.ToUpper.Trim) Then
                Dim lstrNewHTML As String = lstr_FormattedPageRegLine & vbCrLf & Me.txtSource.Text
                Me.txtSource.Text = lstrNewHTML
                lbol_ItWasInserted = True
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return lbol_ItWasInserted
    End Function

    ''' <summary>
    ''' Builds an element such as &lt;uc1:WC_LISTING_HEADER id="WC_LISTING_HEADER1"
    ''' runat="server"&gt;&lt;/uc1:WC_LISTING_HEADER&gt;. The uc1 prefix and upper-case name pair it
    ''' with the directive from InsertWebControlTagPageDeclarationIfNecessary.
    ''' </summary>
    Private Function GetWebControlTag(ByVal WebControlFileName As String) As String
        Dim lstr_Result As String = ""

        Dim lstr_Quote As String = "" & Chr(34)

        Try
            Dim lstr_ControlName As String = WebControlFileName.ToUpper.Replace(Path.GetExtension(WebControlFileName.ToUpper).ToUpper, "")
            '<uc1:Listing_Header id="Listing_Header" runat="server"></uc1:Listing_Header>
            lstr_Result = "<uc1:" & lstr_ControlName & " id=" & lstr_Quote & GetWebControlID(lstr_ControlName) & lstr_Quote & " runat=" & lstr_Quote & "server" & lstr_Quote & "></uc1:" & lstr_ControlName & ">"

        Catch ex As Exception
            Throw ex
        End Try
        Return lstr_Result
    End Function

    ''' <summary>
    ''' Returns the control name plus the lowest number, starting at 1, whose ID is not yet in
    ''' txtSource. For example, if ID="WC_LISTING_HEADER1" and ID="WC_LISTING_HEADER2" already
    ''' exist, the result is "WC_LISTING_HEADER3". The search ignores case.
    ''' </summary>
    Private Function GetWebControlID(ByVal ControlName As String) As String
        Dim lstr_Result As String = ""
        Dim lstr_Quote As String = "" & Chr(34)

        Try


            Dim lstr_ControlName As String = ControlName
            ' GetWebControlTag passes a name that is already stripped, so usually there is no
            ' extension and the name keeps the case it was given.
            Dim lstr_Ext As String = Path.GetExtension(ControlName)

            If lstr_Ext <> String.Empty Then
                lstr_ControlName = lstr_ControlName.ToUpper.Trim.Replace(lstr_Ext.ToUpper.Trim, "")
            End If

            Dim lint_CtrlIDEndOrder As Integer = 1
            Dim lbol_IDOrderBeyondMissingOrExists As Boolean = False

            While lbol_IDOrderBeyondMissingOrExists = False
                If Me.txtSource.Text.Trim.ToUpper.IndexOf("ID=" & lstr_Quote & lstr_ControlName.Trim.ToUpper & lint_CtrlIDEndOrder.ToString & lstr_Quote) >= 0 Then
                    lint_CtrlIDEndOrder += 1
                Else
                    lbol_IDOrderBeyondMissingOrExists = True
                End If
            End While

            lstr_Result = lstr_ControlName & lint_CtrlIDEndOrder.ToString
        Catch ex As Exception
            Throw ex
        End Try
        Return lstr_Result
    End Function

    ''' <summary>
    ''' For a non-control file under /CALLANIX, returns its web URL. For an .ascx control, returns
    ''' one "PropertyName - PropertyType" line per property from the web control service. Any
    ''' exception is swallowed, so the caller gets whatever text had been built, possibly an empty
    ''' string.
    ''' </summary>
    Private Function GetWebFileInfoText(ByVal Node As TreeNode) As String
        Dim lstr_Info As New StringBuilder("")
        Dim lds_WebFileProps As DataSet
        Dim lint_CALLANIXPosition As Integer = 0
        Dim lstr_WebControlPath As String

        Try
            lint_CALLANIXPosition = 0
            If Node.FullPath.ToUpper.Contains("/CALLANIX") = True Then
                If Path.GetExtension(Node.Text.ToUpper.Trim).ToUpper.Trim <> ".ASCX" Then
                    lstr_Info.Append("WEB URL:" & vbCrLf & Me.GetFullHTTPPathOfNode(Node).ToUpper)

                Else
                    ' A "/CALLANIX" at position 0 is not used; the path must have something before it.
                    lint_CALLANIXPosition = Node.FullPath.ToUpper.IndexOf("/CALLANIX")

                    If lint_CALLANIXPosition > 0 Then
                        lstr_WebControlPath = Node.FullPath.ToUpper.Substring(lint_CALLANIXPosition)
                        ' The web control path is sent from "/CALLANIX" onward, upper-cased.
                        lds_WebFileProps = WC_WindowsFormApplication.ApplicationInstance.WCWebControlService.GetWebControlProperties(lstr_WebControlPath)

                        If lds_WebFileProps.Tables.Count > 0 Then

                            For Each row As DataRow In lds_WebFileProps.Tables(0).Rows
                                ' Length is used as a Boolean, so a line break is added before
                                ' every entry except the first.
                                If lstr_Info.Length Then
                                    lstr_Info.Append(vbCrLf)
                                End If
                                lstr_Info.Append(row("PropertyName").ToString & " - " & row("PropertyType").ToString)
                            Next
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            ' do nothing
        End Try

        Return (lstr_Info.ToString)
    End Function

    ''' <summary>
    ''' Maps a tree node to its lower-cased HTTP URL. When the node's path contains
    ''' mstr_FTPPathFromRootToCALLANIXFolder, everything up to and including that folder is replaced
    ''' by WebRoot. Otherwise the node's full path is appended to WebRoot with no separator added.
    ''' </summary>
    Private Function GetFullHTTPPathOfNode(ByVal node As TreeNode) As String
        Dim lstr_FullPath As String = ""

        Try
            If Me.mstr_FTPPathFromRootToCALLANIXFolder.Trim <> "" Then
                lstr_FullPath = node.FullPath.ToUpper.Replace("\", "/")
                If lstr_FullPath.ToUpper.IndexOf(Me.mstr_FTPPathFromRootToCALLANIXFolder.Trim.ToUpper) >= 0 Then
                    Dim lint_CALLANIXTextLen As Integer = Me.mstr_FTPPathFromRootToCALLANIXFolder.Trim.ToUpper.Length
                    ' The +1 below skips the slash after the matched folder. For example,
                    ' "ROOT/WWW/CALLANIX/EXTERNAL/A.ASPX" with "WWW/CALLANIX" gives WebRoot &
                    ' "/EXTERNAL/A.ASPX", which is then lower-cased.
                    Dim lint_CALLANIXPosition As Integer = lstr_FullPath.ToUpper.IndexOf(Me.mstr_FTPPathFromRootToCALLANIXFolder.Trim.ToUpper) + lint_CALLANIXTextLen
                    lstr_FullPath = WC_ApplicationManager.ApplicationInstance.WebRoot.Trim.ToUpper & "/" & _
                        lstr_FullPath.Substring(lint_CALLANIXPosition + 1)
                Else
                    lstr_FullPath = WC_ApplicationManager.ApplicationInstance.WebRoot.Trim.ToUpper().ToUpper.Trim & node.FullPath.ToUpper.Replace("\", "/")
                End If
            Else
                lstr_FullPath = WC_ApplicationManager.ApplicationInstance.WebRoot.Trim.ToUpper().ToUpper.Trim & node.FullPath.ToUpper.Replace("\", "/")
            End If
            lstr_FullPath = lstr_FullPath.ToLower
        Catch ex As Exception
            Throw ex
        End Try


        Return (lstr_FullPath)
    End Function

    ''' <summary>
    ''' Downloads the page named in mstr_ActualURLPath over FTP into the temp folder and returns its
    ''' text. It also records the local copy in mstr_LocalTempFileName. An empty URL, such as that
    ''' of a dynamically generated menu item, raises an exception instead.
    ''' </summary>
    Private Function GetWebFileForUpdate() As String
        Dim lstr_Text As String = ""

        Try
            Dim lint_WebMenuID As Integer = Me.mint_WebMenuID
            Dim lstr_FTPRelativeFolderPath As String = ""
            Dim lstr_Params As String = ""
            If Me.mstr_ActualURLPath <> "" Then

                lstr_FTPRelativeFolderPath = Me.ConvertWebURLToRelativeFTPFolder(Me.mstr_ActualURLPath)

                Dim lstrTargetPageName As String = System.IO.Path.GetFileName(Me.mstr_ActualURLPath)
                Dim lint_ParamDelimPos As Integer = lstrTargetPageName.IndexOf("?")

                If Not (lint_ParamDelimPos < 0) Then
                    ' Mid is 1-based, so IndexOf plus 1 starts at the "?" itself. For
                    ' "a.aspx?x=1", lstr_Params becomes "?x=1" and the page name is cut to
                    ' "a.aspx".
                    lstr_Params = Mid(lstrTargetPageName, lstrTargetPageName.IndexOf("?") + 1)
                    lstrTargetPageName = lstrTargetPageName.Substring(0, lstrTargetPageName.IndexOf("?"))
                End If

                ' FileSystemWatcher1 stops raising events before the temp file is written below.
                Me.FileSystemWatcher1.EnableRaisingEvents = False

                ' The temp name is the page name alone, so two pages with the same file name share
                ' one local copy.
                Me.mstr_LocalTempFileName = System.IO.Path.GetTempPath & lstrTargetPageName

                Me.mobj_FTP.ClearErrors()
                ' ClearErrors just before the download makes HasFTPError report only this
                ' transfer.
                Me.mobj_FTP.DownloadFile(lstr_FTPRelativeFolderPath, lstrTargetPageName, Me.mstr_LocalTempFileName)
                If mobj_FTP.HasFTPError Then
                    Throw New Exception(Me.mobj_FTP.ErrorMessage)
                End If

                lstr_Text = My.Computer.FileSystem.ReadAllText(Me.mstr_LocalTempFileName)
            Else
                Throw New Exception("The Navigate URL property is invalid or this is a dynamically generated menu item.")
            End If
        Catch ex As Exception
            Throw ex
        End Try


        Return (lstr_Text)
    End Function

#End Region


End Class
