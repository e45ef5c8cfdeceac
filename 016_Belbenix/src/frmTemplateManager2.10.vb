' Handles the context-menu commands of a form that maintains a tree of web menu items. The
' commands cover editing an item's content, navigation link or document, starting new items of
' those kinds, opening an item's page in the browser, deleting an item with its whole subtree, and
' toggling whether an item is hidden. Each handler reads the menu ID from the selected tree node's
' Tag and scans the form-level DataTable mdt_WebMenu for the row with that MenuID, copying Domain,
' ActualURL and related columns into shared fields such as mstr_Domain and mstr_ActualURLPath. The
' edit and new handlers first call ClearControls, then record the kind of operation in
' mobj_WebMenuEditMode, and lay out the right-hand panel before loading any data. In every handler
' an exception is logged through IG_Error with the current user, database and form name, then
' shown in a message box rather than propagated.
Imports System
Imports System.IO
Imports System.Web
Imports System.Web.Mail
Imports BelreNo
Imports Belbenix.WC_DesktopApplication

Partial Public Class frmTemplateManager2
    Inherits WC_WindowsForm

#Region " Member Variables "

#End Region

#Region " Edit Menu Item Properties "

    ''' <summary>
    ''' Opens the selected item for editing its associated content records. It resets the panel,
    ''' holds mbol_InitialLoad while the item, content types and calls to action load, and fills the
    ''' URL box from the item's row. For internal links it also loads the page file from the FTP
    ''' folder derived from ActualURL.
    ''' </summary>
    Private Sub MenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem15.Click

        ClearControls()

        ' mbol_InitialLoad stays True for the whole load and is cleared in the Finally block, so
        ' it is reset even when loading throws.
        mbol_InitialLoad = True

        mobj_WebMenuEditMode = WebMenuItemEditModeEnum.EditAssociatedContentRecords

        SplitContainer1.Panel2.Enabled = True

        GroupBox1.Text = "Edit : Content Records"

        ShowOneTabControl2Tab(Me.TabPage3)

        chkExternalLink.Visible = False

        Me.Cursor = Cursors.WaitCursor

        Try

            If tvWebMenu.SelectedNode IsNot Nothing Then

                ' CInt throws on a Tag that is not numeric, which sends control to the Catch block
                ' below.
                mint_WebMenuID = CInt(tvWebMenu.SelectedNode.Tag)

                LoadWebMenuItem()
                GetWebContentType()
                GetCallToAction()

                Dim str_NavigateURL As String = ""
                ' str_QueryString stays empty, and is passed to LoadWebFile that way, when the
                ' file name contains no "?".
                Dim str_QueryString As String = ""

                ' Every row is checked, so if several rows carried the same MenuID the last one
                ' would win. If none matches, str_NavigateURL stays empty, and for items that are
                ' not external links that is reported below as an unset URL.
                For Each row As DataRow In mdt_WebMenu.Rows
                    If row("MenuID").ToString = mint_WebMenuID.ToString Then

                        str_NavigateURL = row("NavigateURL").ToString()
                        mstr_Domain = row("Domain").ToString
                        mstr_ActualURLPath = row("ActualURL").ToString

                        ' CBool throws InvalidCastException on a DBNull ExternalLink value, so the
                        ' column must hold a value for this path to succeed.
                        If CBool(row("ExternalLink")) = True Then
                            Me.chkExternalLink.Checked = True
                        Else
                            Me.chkExternalLink.Checked = False
                        End If

                    End If
                Next

                If str_NavigateURL.ToLower.StartsWith("http") Then
                    txtURL.Text = str_NavigateURL
                Else
                    txtURL.Text = mstr_Domain & str_NavigateURL
                End If

                ' Only items that are not external links load a page file; for external links the
                ' handler stops after filling the URL box.
                If Me.chkExternalLink.Checked = False Then

                    If Not str_NavigateURL = "" Then
                        ' The folder and the file name both come from ActualURL, while NavigateURL
                        ' only decides whether anything is loaded at all.
                        Dim str_ftpFolderToLoad As String = ConvertWebURLToRelativeFTPFolder(mstr_ActualURLPath)
                        Dim str_FileNameToLoad As String = Path.GetFileName(mstr_ActualURLPath)
                        ' Splits a query string off the file name. Mid is 1-based and IndexOf is
                        ' 0-based, so the "?" stays in the query part: for "page.aspx?id=5",
                        ' IndexOf gives 9, Mid from position 10 returns "?id=5", and Substring(0,
                        ' 9) leaves "page.aspx".
                        If Not str_FileNameToLoad.IndexOf("?") < 0 Then
                            str_QueryString = Mid(str_FileNameToLoad, str_FileNameToLoad.IndexOf("?") + 1)
                            str_FileNameToLoad = str_FileNameToLoad.Substring(0, str_FileNameToLoad.IndexOf("?"))
                        End If
                        LoadWebFile(str_ftpFolderToLoad, str_FileNameToLoad, str_QueryString)
                    Else
                        MessageBox.Show("The URL property on the menu item is not set.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                End If

                ' The existing-content option is selected only after the load, while
                ' mbol_InitialLoad is still True.
                rdoExistingContent.Checked = True

            End If

        Catch ex As Exception

            ' The error record collects the time, user, database, stack trace, message, inner
            ' exception and form name before RecordError is called; the user then sees only the
            ' message text.
            Dim clsError As New IG_Error

            clsError.ErrorDate = Date.Now.ToString
            clsError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            clsError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            clsError.StackTrace = ex.StackTrace
            clsError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                clsError.InnerException = ex.InnerException.ToString
            End If
            clsError.FormName = Me.Name
            clsError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Finally

            mbol_InitialLoad = False

        End Try

        ' This line sits after the Try block, and every exception is caught, so the cursor is
        ' always restored.
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens the selected item for editing as a navigation link. Beyond what the content edit does,
    ''' it connects to FTP before reading the row and sets the window option from NavigateURLTarget.
    ''' It also shows the URL unchanged for items whose ParentMenuID is 0.
    ''' </summary>
    Private Sub MenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem16.Click

        ClearControls()

        mbol_InitialLoad = True

        mobj_WebMenuEditMode = WebMenuItemEditModeEnum.EditNavigationLink

        GroupBox1.Text = "Edit : Navigation"

        NavigationFormSetUp()

        Me.Cursor = Cursors.WaitCursor

        Try

            If tvWebMenu.SelectedNode IsNot Nothing Then

                mint_WebMenuID = CInt(tvWebMenu.SelectedNode.Tag)

                LoadWebMenuItem()

                ' ConnectToFTP runs before any file load below, and it runs even when the item
                ' turns out to be an external link.
                ConnectToFTP()

                Dim dt As New DataTable
                Dim str_NavigateURL As String = ""
                Dim str_Target As String = ""
                Dim str_QueryString As String = ""
                Dim int_ParentID As Integer = 0

                For Each row As DataRow In mdt_WebMenu.Rows
                    If row("MenuID").ToString = mint_WebMenuID.ToString Then

                        str_NavigateURL = row("NavigateURL").ToString
                        mstr_Domain = row("Domain").ToString
                        mstr_ActualURLPath = row("ActualURL").ToString
                        str_Target = row("NavigateURLTarget").ToString
                        ' CInt throws on a DBNull ParentMenuID, which sends the handler to the
                        ' Catch block without filling the rest of the form.
                        int_ParentID = CInt(row("ParentMenuID"))

                        ' Only the internal case explicitly re-enables the checkbox. In the
                        ' external case the box ends up ticked, with whatever enabled state the
                        ' earlier setup left.
                        If CBool(row("ExternalLink")) Then
                            chkExternalLink.Checked = False
                            Me.chkExternalLink.Checked = True
                        Else
                            chkExternalLink.Checked = False
                            chkExternalLink.Enabled = True
                        End If

                    End If
                Next

                ' When ParentMenuID is 0, the NavigateURL is shown as stored even if it is
                ' relative. Other items get the domain prefix unless their URL already starts with
                ' "http".
                If int_ParentID = 0 Or str_NavigateURL.ToLower.StartsWith("http") Then
                    txtURL.Text = str_NavigateURL
                Else
                    txtURL.Text = mstr_Domain & str_NavigateURL
                End If

                ' The comparison ignores case, so "_blank" or "_BLANK" selects a new window. An
                ' empty target, or any other value, selects the existing window.
                If str_Target.ToUpper.Equals("_BLANK") Then
                    rdoNewWindow.Checked = True
                Else
                    rdoExistingWindow.Checked = True
                End If

                If Me.chkExternalLink.Checked = False Then

                    If Not str_NavigateURL = "" Then
                        ' This uses the same split as the content edit, so the "?" remains at the
                        ' start of str_QueryString, e.g. "?id=5".
                        Dim str_ftpFolderToLoad As String = ConvertWebURLToRelativeFTPFolder(mstr_ActualURLPath)
                        Dim str_FileNameToLoad As String = Path.GetFileName(mstr_ActualURLPath)
                        If Not str_FileNameToLoad.IndexOf("?") < 0 Then
                            str_QueryString = Mid(str_FileNameToLoad, str_FileNameToLoad.IndexOf("?") + 1)
                            str_FileNameToLoad = str_FileNameToLoad.Substring(0, str_FileNameToLoad.IndexOf("?"))
                        End If
                        LoadWebFile(str_ftpFolderToLoad, str_FileNameToLoad, str_QueryString)
                    Else
                        MessageBox.Show("The URL property on the menu item is not set.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                End If

            End If

        Catch ex As Exception

            Dim clsError As New IG_Error

            clsError.ErrorDate = Date.Now.ToString
            clsError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            clsError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            clsError.StackTrace = ex.StackTrace
            clsError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                clsError.InnerException = ex.InnerException.ToString
            End If
            clsError.FormName = Me.Name
            clsError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Finally

            mbol_InitialLoad = False

        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens the selected item as a document for editing. No FTP connection or file load happens
    ''' here; only the URL and the external-link flag are filled from the row.
    ''' </summary>
    Private Sub MenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem18.Click

        ClearControls()

        mbol_InitialLoad = True

        mobj_WebMenuEditMode = WebMenuItemEditModeEnum.EditDocument

        GroupBox1.Text = "Edit : PDF (Other Document)"

        PDFFormSetUp()

        Me.Cursor = Cursors.WaitCursor

        Try

            If tvWebMenu.SelectedNode IsNot Nothing Then

                mint_WebMenuID = CInt(tvWebMenu.SelectedNode.Tag)

                LoadWebMenuItem()

                Dim str_NavigateURL As String = ""

                For Each row As DataRow In mdt_WebMenu.Rows

                    If row("MenuID").ToString = mint_WebMenuID.ToString Then

                        str_NavigateURL = row("NavigateURL").ToString
                        mstr_Domain = row("Domain").ToString
                        mstr_ActualURLPath = row("ActualURL").ToString

                        If CBool(row("ExternalLink")) = True Then
                            Me.chkExternalLink.Checked = True
                        Else
                            Me.chkExternalLink.Checked = False
                        End If

                    End If

                Next

                txtURL.Text = mstr_Domain & str_NavigateURL.ToLower

            End If

        Catch ex As Exception

            Dim clsError As New IG_Error

            clsError.ErrorDate = Date.Now.ToString
            clsError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            clsError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            clsError.StackTrace = ex.StackTrace
            clsError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                clsError.InnerException = ex.InnerException.ToString
            End If
            clsError.FormName = Me.Name
            clsError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Finally

            mbol_InitialLoad = False

        End Try

        Me.Cursor = Cursors.Default

    End Sub

#End Region

#Region " Create, Delete, Show/Hide Menu Item "

    ''' <summary>
    ''' Prepares the panel for a new page with content at the same level as the selected node.
    ''' Nothing is saved here; it only sets the mode, the defaults and the parent label.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click

        ClearControls()

        mobj_WebMenuEditMode = WebMenuItemEditModeEnum.NewHTMLPageWithContent

        SplitContainer1.Panel2.Enabled = True

        GroupBox1.Text = "New : Page Settings w/Content"

        ' Setting False before True guarantees a CheckedChanged transition even when the option
        ' was already checked, so anything handling that event runs each time.
        Me.rdoNewContent.Checked = False
        Me.rdoNewContent.Checked = True

        Me.TabControl3.Visible = False
        Me.chkExternalLink.Checked = False
        Me.chkExternalLink.Visible = False

        ' A new content page defaults to the same level as the selected node, with the matching
        ' picture.
        rdoSameLevel.Checked = True
        PictureBox2.Image = WC_WindowsFormApplication.ApplicationInstance.GetResourceImage("cms_same")

        Me.Cursor = Cursors.WaitCursor

        Try

            ' Content types and calls to action are fetched before the parent label is set, and
            ' they load even when no node is selected.
            GetWebContentType()
            GetCallToAction()

            ' With no node selected, no parent label data is set.
            If tvWebMenu.SelectedNode IsNot Nothing Then
                SetParentMenuLabelDataFromTreeViewNode(tvWebMenu.SelectedNode)
            End If

            txtMenu.Focus()

        Catch ex As Exception

            Dim clsError As New IG_Error

            clsError.ErrorDate = Date.Now.ToString
            clsError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            clsError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            clsError.StackTrace = ex.StackTrace
            clsError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                clsError.InnerException = ex.InnerException.ToString
            End If
            clsError.FormName = Me.Name
            clsError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Prepares the panel for a new navigation link, defaulting to global level and the existing
    ''' window. It works out the domain and the entity-pages path from the selected node's row.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click

        ClearControls()

        mobj_WebMenuEditMode = WebMenuItemEditModeEnum.NewNavigationLink

        GroupBox1.Text = "New : Navigation"

        NavigationFormSetUp()

        rdoGlobalLevel.Checked = True
        PictureBox2.Image = WC_WindowsFormApplication.ApplicationInstance.GetResourceImage("cms_global")
        rdoExistingWindow.Checked = True

        Me.Cursor = Cursors.WaitCursor

        Try

            GetCategories()
            If tvWebMenu.SelectedNode IsNot Nothing Then

                SetParentMenuLabelDataFromTreeViewNode(tvWebMenu.SelectedNode)

                For Each row As DataRow In mdt_WebMenu.Rows

                    ' The selected node's Tag is compared as text with each row's MenuID.
                    If row("MenuID").ToString() = tvWebMenu.SelectedNode.Tag.ToString() Then

                        ' If the selected item has its own Domain, its row supplies the path and
                        ' domain directly. Otherwise they come from the row of the tree's root
                        ' node, so an item without a domain takes the root's values.
                        If Not row("Domain").ToString() = "" Then

                            SetPathFromRootToEntityPagesFolder(row("ActualURL").ToString())
                            mstr_Domain = row("Domain").ToString()

                        Else

                            ' If no row matches the root node's Tag, the path setter is not called
                            ' and mstr_Domain keeps its earlier value.
                            Dim tn_Root As TreeNode = GetRootNode(tvWebMenu.SelectedNode)

                            For Each rowRoot As DataRow In mdt_WebMenu.Rows

                                If rowRoot("MenuID").ToString() = tn_Root.Tag.ToString() Then
                                    SetPathFromRootToEntityPagesFolder(rowRoot("ActualURL").ToString())
                                    mstr_Domain = rowRoot("Domain").ToString()
                                End If

                            Next

                        End If

                        ' The check looks at the selected item's own ActualURL, not the root's.
                        ' This handler only ever sets mbol_ParentIsSecureURL to True.
                        If row("ActualURL").ToString().ToLower().Contains("https://") = True Then

                            mbol_ParentIsSecureURL = True

                        End If

                    End If

                Next

            End If

        Catch ex As Exception

            Dim clsError As New IG_Error

            clsError.ErrorDate = Date.Now.ToString
            clsError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            clsError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            clsError.StackTrace = ex.StackTrace
            clsError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                clsError.InnerException = ex.InnerException.ToString
            End If
            clsError.FormName = Me.Name
            clsError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Prepares the panel for a new document with the same global-level defaults and domain lookup
    ''' as a new navigation link, but without loading categories.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click

        ClearControls()

        mobj_WebMenuEditMode = WebMenuItemEditModeEnum.NewDocument

        GroupBox1.Text = "New : PDF (Other Document)"

        PDFFormSetUp()

        rdoGlobalLevel.Checked = True
        PictureBox2.Image = WC_WindowsFormApplication.ApplicationInstance.GetResourceImage("cms_global")
        rdoExistingWindow.Checked = True

        Me.Cursor = Cursors.WaitCursor

        Try

            If tvWebMenu.SelectedNode IsNot Nothing Then

                ' The Tag is read as a Double, and a whole number such as 42 prints back as "42",
                ' so the string comparison with MenuID still matches.
                Dim int_ParentID As Double = CDbl(tvWebMenu.SelectedNode.Tag)

                SetParentMenuLabelDataFromTreeViewNode(tvWebMenu.SelectedNode)

                For Each row As DataRow In mdt_WebMenu.Rows

                    If row("MenuID").ToString() = int_ParentID.ToString() Then

                        ' As for a new navigation link, a blank Domain sends the lookup to the
                        ' root node's row.
                        If Not row("Domain").ToString() = "" Then

                            SetPathFromRootToEntityPagesFolder(row("ActualURL").ToString())
                            mstr_Domain = row("Domain").ToString()

                        Else

                            Dim tn_Root As TreeNode = GetRootNode(tvWebMenu.SelectedNode)

                            For Each rowRoot As DataRow In mdt_WebMenu.Rows

                                If rowRoot("MenuID").ToString() = tn_Root.Tag.ToString() Then
                                    SetPathFromRootToEntityPagesFolder(rowRoot("ActualURL").ToString())
                                    mstr_Domain = rowRoot("Domain").ToString()
                                End If

                            Next

                        End If

                        If row("ActualURL").ToString().ToLower().Contains("https://") = True Then

                            mbol_ParentIsSecureURL = True

                        End If

                    End If

                Next

            End If

        Catch ex As Exception

            Dim clsError As New IG_Error

            clsError.ErrorDate = Date.Now.ToString
            clsError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            clsError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            clsError.StackTrace = ex.StackTrace
            clsError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                clsError.InnerException = ex.InnerException.ToString
            End If
            clsError.FormName = Me.Name
            clsError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens the selected item's page in the default browser, building an absolute URL from its
    ''' NavigateURL and Domain.
    ''' </summary>
    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            If tvWebMenu.SelectedNode IsNot Nothing Then

                Dim dbl_WebMenuID As Double = CDbl(tvWebMenu.SelectedNode.Tag)
                Dim str_NavigateURL As String = ""
                Dim str_Domain As String = ""

                For Each row As DataRow In mdt_WebMenu.Rows

                    If row("MenuID").ToString() = dbl_WebMenuID.ToString() Then
                        str_NavigateURL = row("NavigateURL").ToString()
                        str_Domain = row("Domain").ToString
                    End If

                Next

                ' Items without a Domain fall back to the application's WebRoot setting.
                If str_Domain = "" Then
                    str_Domain = WC_ApplicationManager.ApplicationInstance.WebRoot
                End If

                If Not str_NavigateURL = "" Then
                    ' The domain is added only when the lowercased URL does not already contain
                    ' it. A "/" is inserted only when the URL lacks a leading one.
                    If Not str_NavigateURL.ToLower().Contains(str_Domain) Then
                        If str_NavigateURL.ToUpper().Trim().StartsWith("/") Then
                            str_NavigateURL = str_Domain & str_NavigateURL
                        Else
                            str_NavigateURL = str_Domain & "/" & str_NavigateURL
                        End If
                    End If
                    If str_NavigateURL.ToUpper().Trim().StartsWith("HTTP://") = False And str_NavigateURL.ToUpper().Trim().StartsWith("HTTPS://") = False Then
                        str_NavigateURL = "http://" & str_NavigateURL.ToLower()
                    End If
                    ' Process.Start hands the URL to the shell, which opens it with the default
                    ' handler for its scheme.
                    Process.Start(str_NavigateURL)
                Else
                    MessageBox.Show("The Navigate URL property on the menu item is not yet set.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            End If

        Catch ex As Exception

            Dim clsError As New IG_Error

            clsError.ErrorDate = Date.Now.ToString
            clsError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            clsError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            clsError.StackTrace = ex.StackTrace
            clsError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                clsError.InnerException = ex.InnerException.ToString
            End If
            clsError.FormName = Me.Name
            clsError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Deletes the selected item and every item under it after two confirmations. It then removes
    ''' their web files and reloads the affected part of the tree.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            Dim result As New DialogResult

            result = MessageBox.Show("Are you sure you want to delete this menu item?  " &
                                     "All sub menu items under the selected menu item will also be deleted. " &
                                     " Any web controls associated with the deleted menu items, however, will not be deleted.", "Message",
                                     MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            ' The first answer is compared as a DialogResult; choosing No ends the handler without
            ' any change.
            If result = DialogResult.Yes Then

                ' The second answer is compared by name, and DialogResult.Yes.ToString() is "Yes",
                ' so only that button lets the delete go ahead.
                Dim str_message As String = MessageBox.Show("You are deleting this menu item, " &
                                     "ALL sub menu items under the selected menu item, " &
                                      "ALL sub menu items under those sub menu items and so on. " &
                                                            "Are you sure you want to proceed?", "WARNING",
                                     MessageBoxButtons.YesNo, MessageBoxIcon.Warning).ToString()

                If str_message = "Yes" Then

                    ' The node is captured once so the refresh at the end can still reach its
                    ' Parent.
                    Dim tvn_SelectedNode As TreeNode = tvWebMenu.SelectedNode
                    Dim vEmpty As New Object

                    Dim clsWebMenu As New IG_WebMenu()
                    Dim clsData As New IG_Data("")
                    Dim dtWebMenuItems As New DataTable
                    Dim int_Count As Integer = 0

                    ' mary_WebMenuIDs is shared form state, and clearing it keeps IDs from an
                    ' earlier delete out of this one.
                    mary_WebMenuIDs.Clear()

                    ' add the selected node
                    mary_WebMenuIDs.Add(tvn_SelectedNode.Tag)

                    ' then get all the child nodes under this node
                    GetChildNodesForMenuItem(CInt(tvn_SelectedNode.Tag))

                    For Each row As DataRow In mdt_WebMenu.Rows
                        For Each int_MenuID As Integer In mary_WebMenuIDs
                            If CInt(row("MenuID")) = int_MenuID Then
                            End If
                        Next
                    Next

                    ' The rows for all collected IDs are read before the delete call, and
                    ' DeleteWebFiles works from that earlier read. Both calls receive the IDs as
                    ' one comma-separated string built from the ArrayList.
                    dtWebMenuItems = clsWebMenu.GetWebMenuDataTableByMenuIDs(clsData.ConvertArraylistToCommaSeperatedString(mary_WebMenuIDs), True)

                    ' delete the menu item(s)!
                    clsWebMenu.DeleteMultipleWebMenuItems(clsData.ConvertArraylistToCommaSeperatedString(mary_WebMenuIDs))

                    DeleteWebFiles(dtWebMenuItems)

                    ' If the deleted item had a parent, only that parent's children are reloaded;
                    ' deleting a top-level item reloads the whole menu.
                    If tvn_SelectedNode.Parent IsNot Nothing Then
                        GetSubMenuItems(tvn_SelectedNode.Parent, CInt(tvn_SelectedNode.Parent.Tag), True)
                    Else
                        GetWebMenu(True)
                    End If

                    MessageBox.Show("Menu item(s) deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If

            End If

        Catch ex As Exception

            Dim clsError As New IG_Error

            clsError.ErrorDate = Date.Now.ToString
            clsError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            clsError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            clsError.StackTrace = ex.StackTrace
            clsError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                clsError.InnerException = ex.InnerException.ToString
            End If
            clsError.FormName = Me.Name
            clsError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Toggles the selected item between hidden and shown, based on the state IG_WebMenu reports
    ''' rather than on the node's colour. It then recolours the node to match: gray for hidden,
    ''' black for shown.
    ''' </summary>
    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            If tvWebMenu.SelectedNode IsNot Nothing Then

                Dim clsWebMenu As New IG_WebMenu

                If clsWebMenu.IsMenuItemHidden(CInt(tvWebMenu.SelectedNode.Tag)) = False Then
                    clsWebMenu.HideMenuItem(CInt(tvWebMenu.SelectedNode.Tag))
                    tvWebMenu.SelectedNode.ForeColor = Color.Gray
                    MessageBox.Show("Menu item hidden.", "Done", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    clsWebMenu.ShowMenuItem(CInt(tvWebMenu.SelectedNode.Tag))
                    tvWebMenu.SelectedNode.ForeColor = Color.Black
                    MessageBox.Show("Menu item showing.", "Done", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            End If

        Catch ex As Exception

            Dim clsError As New IG_Error

            clsError.ErrorDate = Date.Now.ToString
            clsError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            clsError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            clsError.StackTrace = ex.StackTrace
            clsError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                clsError.InnerException = ex.InnerException.ToString
            End If
            clsError.FormName = Me.Name
            clsError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try

        Me.Cursor = Cursors.Default

    End Sub

#End Region

#Region " Drag && Drop "

    ''' <summary>
    ''' Shows the wait cursor around a Try block whose errors go through the same IG_Error logging
    ''' and message as in the other handlers.
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click

        Me.Cursor = Cursors.WaitCursor

        Try

        Catch ex As Exception

            Dim clsError As New IG_Error

            clsError.ErrorDate = Date.Now.ToString
            clsError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            clsError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            clsError.StackTrace = ex.StackTrace
            clsError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                clsError.InnerException = ex.InnerException.ToString
            End If
            clsError.FormName = Me.Name
            clsError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try

        Me.Cursor = Cursors.Default

    End Sub

#End Region

End Class
