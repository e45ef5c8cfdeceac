' Event handlers for a template manager form: a text editor on txtSource, two remote file trees, a
' navigation menu tree, web content and directory link builders, and a file upload. The file trees
' reload a folder's children from GetWebFilesInDirectoryNode each time it expands, and a file-tree
' selection chooses the target directory for the upload button. Drag-and-drop in tvWebMenu
' reorders menu items and records each moved item's new parent tag in mht_MovedMenuIDs. Several
' handlers build links in txtURL from mstr_Domain. Most handlers share one error path: the
' exception is logged through IG_Error with user, database and form name, and the message is shown
' in a box.
Imports System.Diagnostics
Imports System.Web

Imports BelreNo
Imports WelviNo

Imports System.IO
Imports TwitterVB
Imports Xceed.Grid.Editors



Imports System.Runtime.InteropServices
Imports System.Windows.Forms

Partial Public Class frmTemplateManager2
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Opens the web control properties window modeless with Show, so this form stays usable while
    ''' it is open.
    ''' </summary>
    Private Sub MenuItem82_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem82.Click
        Try
            Cursor = System.Windows.Forms.Cursors.WaitCursor
            Dim objFrmWebSitePropeties As New frmWebControlPropeties()
            objFrmWebSitePropeties.Show()
            Cursor = System.Windows.Forms.Cursors.Default
        Catch ex As Exception
            ' The same error pattern recurs in most handlers: an IG_Error record is filled with
            ' the time, user, database, stack trace, message and form name. RecordError then
            ' stores it, and a message box shows the message.
            Dim objIG_Error As IG_Error = New IG_Error
            objIG_Error.ErrorDate = Date.Now.ToString()
            objIG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            objIG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            objIG_Error.StackTrace = ex.StackTrace
            objIG_Error.ErrorMessage = ex.Message
            ' InnerException is optional, so its text is only copied when one exists.
            If Not (ex.InnerException Is Nothing) Then
                objIG_Error.InnerException = ex.InnerException.ToString()
            End If
            objIG_Error.FormName = Me.Name
            objIG_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub



    ''' <summary>
    ''' Cut: the selection goes to the clipboard, then replacing it with an empty string removes it
    ''' from txtSource.
    ''' </summary>
    Private Sub MenuItem26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem26.Click
        Clipboard.SetText(txtSource.SelectedText)
        txtSource.SelectedText = ""
    End Sub


    Private Sub MenuItem27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem27.Click
        Clipboard.SetText(txtSource.SelectedText)
    End Sub


    ''' <summary>
    ''' Paste replaces the current selection with the clipboard's plain text, or inserts it at the
    ''' caret when nothing is selected.
    ''' </summary>
    Private Sub MenuItem28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem28.Click
        txtSource.SelectedText = Clipboard.GetText(TextDataFormat.Text)
    End Sub


    Private Sub MenuItem29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem29.Click
        txtSource.SelectAll()
    End Sub


    Private Sub MenuItem85_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem85.Click
        txtSource.Undo()
    End Sub


    Private Sub MenuItem86_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem86.Click
        txtSource.Redo()
    End Sub


    ''' <summary>
    ''' The find dialog gets the editor box itself, so searching acts on txtSource directly.
    ''' ShowDialog blocks until the dialog closes.
    ''' </summary>
    Private Sub MenuItem87_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem87.Click
        Dim objFrmFindDialog As New frmFindDialog()
        objFrmFindDialog.TextBoxObject = txtSource
        objFrmFindDialog.ShowDialog()
    End Sub


    ''' <summary>
    ''' Lower-cases the selection, or the whole text when the selection is empty or only whitespace.
    ''' For example, selecting "  " and choosing this converts the entire document.
    ''' </summary>
    Private Sub MenuItem94_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem94.Click
        If (txtSource.SelectedText.Trim() = "") Then
            txtSource.Text = txtSource.Text.ToLower()
        Else
            txtSource.SelectedText = txtSource.SelectedText.ToLower()
        End If

    End Sub


    ''' <summary>
    ''' Upper-case counterpart of the handler above, with the same rule: a blank selection converts
    ''' the whole text.
    ''' </summary>
    Private Sub MenuItem95_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem95.Click
        If (txtSource.SelectedText.Trim() = "") Then
            txtSource.Text = txtSource.Text.ToUpper()
        Else
            txtSource.SelectedText = txtSource.SelectedText.ToUpper()
        End If

    End Sub

    ''' <summary>
    ''' Opens the local temp copy held in mstr_LocalTempFileName with whatever program the shell
    ''' associates with its extension.
    ''' </summary>
    Private Sub MenuItem36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem36.Click
        Try
            System.Diagnostics.Process.Start(mstr_LocalTempFileName)
        Catch ex As Exception
            Dim objIG_Error As IG_Error = New IG_Error
            objIG_Error.ErrorDate = Date.Now.ToString()
            objIG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            objIG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            objIG_Error.StackTrace = ex.StackTrace
            objIG_Error.ErrorMessage = ex.Message
            If Not (ex.InnerException Is Nothing) Then
                objIG_Error.InnerException = ex.InnerException.ToString()
            End If
            objIG_Error.FormName = Me.Name
            objIG_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Reloads a folder's children each time it is expanded in tvWebFiles2, so the listing reflects
    ''' the server's current contents.
    ''' </summary>
    Private Sub tvWebFiles2_AfterExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvWebFiles2.AfterExpand
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            ' The node is selected first because the reload call below reads its path and parent
            ' from SelectedNode. Clearing the children first prevents the fresh listing from being
            ' appended to stale entries.
            e.Node.TreeView.SelectedNode = e.Node
            e.Node.Nodes.Clear()
            GetWebFilesInDirectoryNode(tvWebFiles2, tvWebFiles2.SelectedNode.FullPath, tvWebFiles2.SelectedNode)
        Catch ex As Exception
            Dim objIG_Error As IG_Error = New IG_Error
            objIG_Error.ErrorDate = Date.Now.ToString()
            objIG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            objIG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            objIG_Error.StackTrace = ex.StackTrace
            objIG_Error.ErrorMessage = ex.Message
            If Not (ex.InnerException Is Nothing) Then
                objIG_Error.InnerException = ex.InnerException.ToString()
            End If
            objIG_Error.FormName = Me.Name
            objIG_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' For a non-root node, fills the upload directory box and the file info box. Root nodes leave
    ''' both unchanged.
    ''' </summary>
    Private Sub tvWebFiles2_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvWebFiles2.AfterSelect
        Try
            If Not (e.Node.Parent Is Nothing) Then
                ' A file uploads into its parent folder, while a directory is itself the target.
                ' The backslashes of FullPath become slashes. Example: file "Site\images\logo.gif"
                ' gives "Site/images".
                If NodeIsDirectory(e.Node.FullPath) = False Then
                    txtDirectoryToUploadLoadlFileTo.Text = e.Node.Parent.FullPath.Replace("\", "/")
                Else
                    txtDirectoryToUploadLoadlFileTo.Text = e.Node.FullPath.Replace("\", "/")
                End If

                txtWebFileInfo.Text = GetWebFileInfoText(e.Node)
            Else
                Dim str_Path As String = e.Node.FullPath.Replace("\", "/")
            End If

        Catch ex As Exception
            Dim objIG_Error As IG_Error = New IG_Error
            objIG_Error.ErrorDate = Date.Now.ToString()
            objIG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            objIG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            objIG_Error.StackTrace = ex.StackTrace
            objIG_Error.ErrorMessage = ex.Message
            If Not (ex.InnerException Is Nothing) Then
                objIG_Error.InnerException = ex.InnerException.ToString()
            End If
            objIG_Error.FormName = Me.Name
            objIG_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' MouseDown on tvWebFiles2 selects the node under the pointer, sets up the context menu on a
    ''' right click, and can start a drag on a left click. A click on empty space does nothing.
    ''' </summary>
    Private Sub tvWebFiles2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tvWebFiles2.MouseDown
        Try
            If tvWebFiles2.GetNodeAt(e.X, e.Y) Is Nothing Then

            Else
                ' Selecting the clicked node makes the context-menu items and the drag below act
                ' on it rather than on the previous selection.
                tvWebFiles2.SelectedNode = tvWebFiles2.GetNodeAt(e.X, e.Y)
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    ' Getting a file is disabled for .ascx nodes. The extension is upper-cased and
                    ' trimmed, so "Menu.ascx" and "MENU.ASCX" match alike.
                    If System.IO.Path.GetExtension(tvWebFiles2.GetNodeAt(e.X, e.Y).Text).ToUpper().Trim() = ".ASCX" Then
                        mnuGetWebFile.Enabled = False
                    Else
                        mnuGetWebFile.Enabled = True
                    End If

                    ' New template pages are disabled anywhere under a WCControls folder. Example:
                    ' "Site\WCControls\Nav" becomes "SITE/WCCONTROLS/NAV", which contains
                    ' "/WCCONTROLS".
                    If tvWebFiles2.GetNodeAt(e.X, e.Y).FullPath.Replace("\", "/").ToUpper.IndexOf("/WCCONTROLS") >= 0 Then
                        mnuNewTemplatePage.Enabled = False
                    Else
                        mnuNewTemplatePage.Enabled = True
                    End If
                Else

                End If

                ' Left-dragging an .ascx node copies the tag text from GetWebControlTag. It only
                ' starts while a file is open, meaning lblCurrentFile is neither empty nor
                ' "[NONE]".
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    If (System.IO.Path.GetExtension(tvWebFiles2.GetNodeAt(e.X, e.Y).Text).ToUpper().Trim() = ".ASCX") Then
                        If lblCurrentFile.Text <> "" And lblCurrentFile.Text.ToUpper().Trim() <> "[NONE]" Then
                            tvWebFiles2.DoDragDrop(GetWebControlTag(tvWebFiles2.SelectedNode.Text), DragDropEffects.Copy)
                        Else : End If
                    End If
                End If


            End If

        Catch ex As Exception
            Dim objIG_Error As IG_Error = New IG_Error
            objIG_Error.ErrorDate = Date.Now.ToString()
            objIG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            objIG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            objIG_Error.StackTrace = ex.StackTrace
            objIG_Error.ErrorMessage = ex.Message
            If Not (ex.InnerException Is Nothing) Then
                objIG_Error.InnerException = ex.InnerException.ToString()
            End If
            objIG_Error.FormName = Me.Name
            objIG_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' On right click, sets the menu tree's context menu for the clicked item: the Show/Hide
    ''' caption and which actions are visible. The node's Tag holds its MenuID.
    ''' </summary>
    Private Sub tvWebMenu_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvWebMenu.NodeMouseClick
        Try

            If e.Button = Windows.Forms.MouseButtons.Right Then
                tvWebMenu.SelectedNode = tvWebMenu.GetNodeAt(e.X, e.Y)
                If tvWebMenu.SelectedNode IsNot Nothing Then
                    Dim objWebMenu As New IG_WebMenu()
                    ' The caption toggles: a hidden item offers "Show", a visible one "Hide".
                    If objWebMenu.IsMenuItemHidden(CInt(tvWebMenu.SelectedNode.Tag)) Then
                        MenuItem9.Text = "Show"
                    Else
                        MenuItem9.Text = "Hide"
                    End If

                    Dim str_NavigateURL As String = ""
                    Dim bol_IsExternalLink As Boolean = False

                    ' Finds the item's row in mdt_WebMenu by MenuID. The loop does not stop at a
                    ' match, so with duplicate IDs the last row wins. When no row matches, the URL
                    ' stays empty and the flag stays False.
                    For Each dr As DataRow In mdt_WebMenu.Rows
                        If CInt(tvWebMenu.SelectedNode.Tag) = CInt(dr("MenuID")) Then
                            str_NavigateURL = dr("NavigateURL").ToString()
                            bol_IsExternalLink = CBool(dr("ExternalLink"))
                        End If
                    Next

                    ' A NavigateURL containing "contentid" in any case marks a content page. That
                    ' shows only MenuItem18; every other URL shows the other six items instead.
                    If str_NavigateURL.ToLower().Contains("contentid") Then
                        MenuItem18.Visible = True
                        MenuItem14.Visible = False
                        MenuItem15.Visible = False
                        MenuItem16.Visible = False
                        MenuItem2.Visible = False
                        MenuItem3.Visible = False
                        MenuItem5.Visible = False
                    Else
                        MenuItem18.Visible = False
                        MenuItem14.Visible = True
                        MenuItem15.Visible = True
                        MenuItem16.Visible = True
                        MenuItem2.Visible = True
                        MenuItem3.Visible = True
                        MenuItem5.Visible = True
                    End If

                    If bol_IsExternalLink And Not str_NavigateURL.StartsWith("https://") Then
                        MenuItem18.Visible = False
                        MenuItem14.Visible = False
                        MenuItem15.Visible = False
                        MenuItem16.Visible = True
                        MenuItem2.Visible = False
                        MenuItem3.Visible = False
                        MenuItem5.Visible = False
                    End If
                End If

            End If

        Catch ex As Exception
            Dim objIG_Error As IG_Error = New IG_Error
            objIG_Error.ErrorDate = Date.Now.ToString()
            objIG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            objIG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            objIG_Error.StackTrace = ex.StackTrace
            objIG_Error.ErrorMessage = ex.Message
            If Not (ex.InnerException Is Nothing) Then
                objIG_Error.InnerException = ex.InnerException.ToString()
            End If
            objIG_Error.FormName = Me.Name
            objIG_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Starts the move drag with the TreeNode itself as data. The format name
    ''' "System.Windows.Forms.TreeNode" checked by the drag handlers matches that type.
    ''' </summary>
    Private Sub tvWebMenu_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles tvWebMenu.ItemDrag
        DoDragDrop(e.Item, DragDropEffects.Move)
    End Sub
    ''' <summary>
    ''' Rejects a drop onto the dragged node itself or any of its descendants. It also selects the
    ''' hovered node, which DragDrop later reads as the target.
    ''' </summary>
    Private Sub tvWebMenu_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tvWebMenu.DragOver

        If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True) = False Then
            Return
        End If

        Dim treeview As TreeView = CType(sender, TreeView)
        Dim p As Point = CType(sender, TreeView).PointToClient(New Point(e.X, e.Y))
        Dim target As TreeNode = treeview.GetNodeAt(p)

        ' The ancestor walk runs only when the pointer reaches a node different from the current
        ' selection. It climbs from the hovered node to the root and refuses the drop if it meets
        ' the source node.
        If Not (treeview.SelectedNode Is target) Then
            treeview.SelectedNode = target

            Dim source As TreeNode = CType(e.Data.GetData("System.Windows.Forms.TreeNode"), TreeNode)
            While Not (target Is Nothing)
                If target Is source Then
                    e.Effect = DragDropEffects.None

                    Return
                End If
                target = target.Parent
            End While
        End If

        e.Effect = DragDropEffects.Move
    End Sub
    Private Sub tvWebMenu_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tvWebMenu.DragEnter
        If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True) Then
            e.Effect = DragDropEffects.Move
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub


    ''' <summary>
    ''' Moves the dragged menu node and records the move. Moves are allowed only within the same
    ''' level-1 branch, and a level-1 node may only be reordered among its siblings.
    ''' </summary>
    Private Sub tvWebMenu_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tvWebMenu.DragDrop
        If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True) = False Then
            Return
        End If

        Dim treeview As TreeView = CType(sender, TreeView)
        Dim source As TreeNode = CType(e.Data.GetData("System.Windows.Forms.TreeNode"), TreeNode)
        Dim target As TreeNode = treeview.SelectedNode

        Dim bol_MoveNode As Boolean = False
        ' The guard compares the source text with each segment of the target path. Example: target
        ' path "Main/About/Team" and source "About" block the drop. Any node with the same text in
        ' the target's path blocks it, whatever its position.
        Dim arrPaths() As String = target.FullPath.Replace("\", "/").Split("/"c)
        Dim str_NodeText As String = source.Text
        Dim int_Counter As Integer = 0
        Dim bol_YouCannotDropANodeIntoOneOfItsChildNode As Boolean = False
        For int_Counter = 0 To arrPaths.Length - 1 Step 1
            If str_NodeText = arrPaths(int_Counter) Then
                bol_YouCannotDropANodeIntoOneOfItsChildNode = True
            End If
        Next

        If Not (bol_YouCannotDropANodeIntoOneOfItsChildNode) Then
            ' Nodes at level 2 or deeper may move only inside their level-1 branch. Both nodes are
            ' climbed to their level-1 ancestor and compared.
            If source.Level > 1 Then
                Dim n1 As TreeNode = source
                Dim n2 As TreeNode = target
                While Not (n1.Level = 1)
                    n1 = n1.Parent
                    ' toplevel grandpa
                End While
                While Not (n2.Level = 1)
                    n2 = n2.Parent
                    ' toplevel grandpa
                End While

                If n1 Is n2 Then
                    ' same toplevel grandpa
                    If target Is Nothing Then
                        source.Remove()
                        treeview.Nodes.Add(source)
                    Else
                        ' When target and source have parents with the same Tag object, the source
                        ' is inserted just before the target as a sibling. Otherwise it becomes
                        ' the target's last child.
                        If target.Parent.Tag Is source.Parent.Tag Then
                            source.Remove()
                            target.Parent.Nodes.Insert(target.Index, source)
                        Else
                            source.Remove()
                            target.Nodes.Add(source)
                        End If
                    End If

                    bol_MoveNode = True
                Else
                    MessageBox.Show("You cannot move files outside of their main navigation folder.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

            ElseIf source.Level = 1 Then
                If target.Parent IsNot Nothing AndAlso target.Parent.Tag Is source.Parent.Tag Then
                    source.Remove()
                    target.Parent.Nodes.Insert(target.Index, source)
                    bol_MoveNode = True
                ElseIf target.Tag Is source.Parent.Tag Then
                    source.Remove()
                    target.Nodes.Add(source)
                    bol_MoveNode = True
                End If
            End If

            ' Whether or not anything moved, the source is scrolled into view and reselected,
            ' replacing the hover selection set during DragOver.
            source.EnsureVisible()
            treeview.SelectedNode = source

            ' Only real moves are recorded. Removing any earlier entry first keeps one entry per
            ' moved MenuID, holding the Tag of its latest parent.
            If bol_MoveNode Then
                If mht_MovedMenuIDs.Contains(source.Tag) Then
                    mht_MovedMenuIDs.Remove(source.Tag)
                End If

                mht_MovedMenuIDs.Add(source.Tag, source.Parent.Tag)

            End If
        Else
            MessageBox.Show("You cannot drop a node into one of its child nodes.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub


    ''' <summary>
    ''' Builds two links for the selected content item: the public one in txtURL and the page's
    ''' location under "/callanix/" in mstr_ActualURLPath. Both are fully lower-cased, domain included.
    ''' Example: ContentID 42 gives a txtURL ending "/webcontent/webcontentpage.aspx?contentid=42".
    ''' </summary>
    Private Sub tvWebContent_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvWebContent.AfterSelect
        Try

            ' Clearing first leaves txtURL empty when no row matches the node's ContentID.
            ' mstr_ActualURLPath is not cleared and keeps its previous value in that case.
            txtURL.Text = ""
            Dim objWebContent As New IG_WebContent
            Dim dr As DataRow
            ' Scans the content table for the row whose ContentID equals the node's Tag and stops
            ' at the first match.
            For Each dr In DsWebContentSelect1.Tables(0).Rows
                If CInt(dr("ContentID")) = CInt(tvWebContent.SelectedNode.Tag) Then
                    txtURL.Text = (mstr_Domain & "/WebContent/WebContentPage.aspx?ContentID=" & dr("ContentID").ToString()).ToLower()
                    mstr_ActualURLPath = (mstr_Domain & "/callanix/" & mstr_PathFromRootToEntityPagesFolder & "/WCWebContent/WebContentPage.aspx?ContentID=" & dr("ContentID").ToString()).ToLower()
                    Exit For

                End If
            Next

        Catch ex As Exception
            Dim objIG_Error As IG_Error = New IG_Error
            objIG_Error.ErrorDate = Date.Now.ToString()
            objIG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            objIG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            objIG_Error.StackTrace = ex.StackTrace
            objIG_Error.ErrorMessage = ex.Message
            If Not (ex.InnerException Is Nothing) Then
                objIG_Error.InnerException = ex.InnerException.ToString()
            End If
            objIG_Error.FormName = Me.Name
            objIG_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Switches a root node's icon to image 1 when it is expanded. Child nodes are untouched.
    ''' Errors in this handler and the collapse handler are only logged, with no message box.
    ''' </summary>
    Private Sub tvWebContent_AfterExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvWebContent.AfterExpand
        Try
            If e.Node.Parent Is Nothing Then
                ' Only the Expand action switches the icon; other causes of the event leave it
                ' unchanged.
                If e.Action = TreeViewAction.Expand Then
                    e.Node.ImageIndex = 1
                    e.Node.SelectedImageIndex = 1
                End If
            End If

        Catch ex As Exception
            Dim objIG_Error As IG_Error = New IG_Error
            objIG_Error.ErrorDate = Date.Now.ToString()
            objIG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            objIG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            objIG_Error.StackTrace = ex.StackTrace
            objIG_Error.ErrorMessage = ex.Message
            If Not (ex.InnerException Is Nothing) Then
                objIG_Error.InnerException = ex.InnerException.ToString()
            End If
            objIG_Error.FormName = Me.Name
            objIG_Error.RecordError()

        End Try
    End Sub

    ''' <summary>
    ''' Restores a root node's icon to image 0 when it collapses, so it mirrors the expand handler.
    ''' </summary>
    Private Sub tvWebContent_AfterCollapse(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvWebContent.AfterCollapse
        Try
            If e.Node.Parent Is Nothing Then
                If e.Action = TreeViewAction.Collapse Then
                    e.Node.ImageIndex = 0
                    e.Node.SelectedImageIndex = 0
                End If
            End If

        Catch ex As Exception
            Dim objIG_Error As IG_Error = New IG_Error
            objIG_Error.ErrorDate = Date.Now.ToString()
            objIG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            objIG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            objIG_Error.StackTrace = ex.StackTrace
            objIG_Error.ErrorMessage = ex.Message
            If Not (ex.InnerException Is Nothing) Then
                objIG_Error.InnerException = ex.InnerException.ToString()
            End If
            objIG_Error.FormName = Me.Name
            objIG_Error.RecordError()

        End Try
    End Sub

    ''' <summary>
    ''' Same reload-on-expand behaviour as tvWebFiles2, skipped while mbol_InitialLoad is set.
    ''' </summary>
    Private Sub tvWebFiles_AfterExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvWebFiles.AfterExpand
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            If Not mbol_InitialLoad Then
                ' Selecting the node also raises AfterSelect, which makes the same
                ' mbol_InitialLoad check. The reload call then reads SelectedNode for its path.
                e.Node.TreeView.SelectedNode = e.Node
                e.Node.Nodes.Clear()
                GetWebFilesInDirectoryNode(tvWebFiles, tvWebFiles.SelectedNode.FullPath, tvWebFiles.SelectedNode)
            End If
        Catch ex As Exception
            Dim objIG_Error As IG_Error = New IG_Error
            objIG_Error.ErrorDate = Date.Now.ToString()
            objIG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            objIG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            objIG_Error.StackTrace = ex.StackTrace
            objIG_Error.ErrorMessage = ex.Message
            If Not (ex.InnerException Is Nothing) Then
                objIG_Error.InnerException = ex.InnerException.ToString()
            End If
            objIG_Error.FormName = Me.Name
            objIG_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Shows a page link only for paths containing "WCPAGES" in any case. The path is upper-cased
    ''' and trimmed before ConvertFTPPathToURL turns it into a URL, which is then appended to
    ''' mstr_Domain.
    ''' </summary>
    Private Sub tvWebFiles_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvWebFiles.AfterSelect
        Try
            If Not mbol_InitialLoad Then
                txtURL.Text = ""
                If e.Node.FullPath.ToUpper().Contains("WCPAGES") Then
                    txtURL.Text = mstr_Domain & ConvertFTPPathToURL(e.Node.FullPath.ToUpper().Trim())
                End If
            End If
        Catch ex As Exception
            Dim objIG_Error As IG_Error = New IG_Error
            objIG_Error.ErrorDate = Date.Now.ToString()
            objIG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            objIG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            objIG_Error.StackTrace = ex.StackTrace
            objIG_Error.ErrorMessage = ex.Message
            If Not (ex.InnerException Is Nothing) Then
                objIG_Error.InnerException = ex.InnerException.ToString()
            End If
            objIG_Error.FormName = Me.Name
            objIG_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the subcategory list for the chosen category. When the category-listing option is
    ''' selected, it also builds a directory link.
    ''' </summary>
    Private Sub ddCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddCategory.SelectedIndexChanged
        Try
            If ddCategory.SelectedValue IsNot Nothing Then
                GetSubCategories(CType(ddCategory.SelectedValue, Integer))
                If rdoCategoryDirectoryListing.Checked Then
                    ' Example: category 7 with text "Cars" gives mstr_Domain followed by
                    ' "/directory/directory.aspx?categoryid=7&title=cars&adkeyword=cars". The
                    ' whole string, domain included, is lower-cased, and the category text is
                    ' inserted without encoding.
                    txtURL.Text = (mstr_Domain & "/Directory/Directory.aspx?CategoryID=" & ddCategory.SelectedValue.ToString() & "&Title=" & ddCategory.Text & "&AdKeyword=" & ddCategory.Text).ToLower()
                End If

            End If

        Catch ex As Exception

            Dim objIG_Error As IG_Error = New IG_Error
            objIG_Error.ErrorDate = Date.Now.ToString()
            objIG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            objIG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            objIG_Error.StackTrace = ex.StackTrace
            objIG_Error.ErrorMessage = ex.Message
            If Not (ex.InnerException Is Nothing) Then
                objIG_Error.InnerException = ex.InnerException.ToString()
            End If
            objIG_Error.FormName = Me.Name
            objIG_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a subcategory directory link that carries both IDs, and only when the
    ''' subcategory-listing option is selected and a category is chosen.
    ''' </summary>
    Private Sub ddSubCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddSubCategory.SelectedIndexChanged
        Try
            If rdoSubCategoryDirectoryListing.Checked Then
                If ddCategory.SelectedValue IsNot Nothing Then
                    ' Example: subcategory 12 "Sedans" under category 7 gives
                    ' "/directory/directory.aspx?subcategoryid=12&categoryid=7&title=sedans&adkeyword=sedans"
                    ' after mstr_Domain, all lower-cased.
                    txtURL.Text = (mstr_Domain & "/Directory/Directory.aspx?SubCategoryID=" & ddSubCategory.SelectedValue.ToString() & "&CategoryID=" & ddCategory.SelectedValue.ToString() & "&Title=" & ddSubCategory.Text & "&AdKeyword=" & ddSubCategory.Text).ToLower()
                End If
            End If


        Catch ex As Exception

            Dim objIG_Error As IG_Error = New IG_Error
            objIG_Error.ErrorDate = Date.Now.ToString()
            objIG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            objIG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            objIG_Error.StackTrace = ex.StackTrace
            objIG_Error.ErrorMessage = ex.Message
            If Not (ex.InnerException Is Nothing) Then
                objIG_Error.InnerException = ex.InnerException.ToString()
            End If
            objIG_Error.FormName = Me.Name
            objIG_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRefresh.Click

        ' A complete refresh asks the server for the page again rather than reusing cached
        ' content, so the preview shows newly uploaded files.
        wbPreview.Refresh(WebBrowserRefreshOption.Completely)

    End Sub


    Private Sub cmdFileLookUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFileLookUp.Click
        ' The dialog result is not checked, so txtLocalFileToUpload receives whatever FileName
        ' holds after the dialog closes.
        OpenFileDialog1.ShowDialog()
        txtLocalFileToUpload.Text = OpenFileDialog1.FileName
    End Sub


    ''' <summary>
    ''' Asks for confirmation, then validates the inputs and uploads the local file to the remote
    ''' directory chosen in the file tree.
    ''' </summary>
    Private Sub cmdUploadLoacalFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUploadLoacalFile.Click
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            Dim msgRes As DialogResult

            msgRes = _
            MessageBox.Show("Are you sure you want to upload this local file?", _
            "message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If msgRes = DialogResult.Yes Then
                ' Each validation failure is thrown as an exception. The shared catch below then
                ' logs it and shows its text, which ends the upload.
                If txtDirectoryToUploadLoadlFileTo.Text.Trim() = "" Then
                    Throw New Exception("Please enter a valid remote directory to upload to.")
                End If

                If txtLocalFileToUpload.Text.Trim() = "" Then
                    Throw New Exception("Please enter a valid local file to upload.")
                End If

                Dim objFile As New FileInfo(txtLocalFileToUpload.Text)
                If Not objFile.Exists() Then
                    Throw New Exception("Please enter a valid local file to upload.")
                End If

                ' The upload reports failure through HasFTPError and ErrorMessage instead of
                ' throwing, so an error is turned into an exception here and reaches the same
                ' catch.
                mobj_FTP.UploadFile(txtDirectoryToUploadLoadlFileTo.Text, txtLocalFileToUpload.Text)
                If mobj_FTP.HasFTPError Then
                    Throw New Exception(mobj_FTP.ErrorMessage)
                End If

                ' The local file box is cleared only after a successful upload, so after a failure
                ' it still holds the path for a retry.
                txtLocalFileToUpload.Text = ""
                MessageBox.Show("File Uploaded.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            Dim objIG_Error As IG_Error = New IG_Error
            objIG_Error.ErrorDate = Date.Now.ToString()
            objIG_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            objIG_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            objIG_Error.StackTrace = ex.StackTrace
            objIG_Error.ErrorMessage = ex.Message
            If Not (ex.InnerException Is Nothing) Then
                objIG_Error.InnerException = ex.InnerException.ToString()
            End If
            objIG_Error.FormName = Me.Name
            objIG_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' This runs after both success and handled errors because the catch does not rethrow, so
        ' the wait cursor is always cleared.
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub

End Class
