' Inserts web-content user control tags into the template source editor, builds and uploads new
' ASPX template pages, and maintains the web menu tree. Each menu node's Tag holds its MenuID.
' Nodes built from content rows instead hold the negated ContentID, so a Tag of zero or below
' marks a node that cannot be edited as a menu item. GetWebMenu rebuilds the whole tree: it loads
' the root items, recurses through GetSubMenuItems, and adds content rows via
' GetMenuItemsFromContentTypeID. Event handlers record errors with IG_Error and show a message
' box, while the helper methods rethrow to them.
Imports System.IO
Imports System.Text
Imports System.Web
Imports WC_WindowsForm = BelreNo.Base.WC_WindowsForm
Imports BelreNo

Partial Public Class frmTemplateManager
    Inherits WC_WindowsForm


    ''' <summary>
    ''' Reads the ContentID from the clicked MenuItem's Tag and gets the control tag from
    ''' GetWebControlTag. It adds a ContentID attribute right after each runat="server" in that tag,
    ''' puts the result into the editor at the selection, and then makes sure the page has the
    ''' matching Register directive. For example, with ContentID 42, runat="server" becomes
    ''' runat="server" ContentID="42" followed by a space. If the tag has no runat="server" text, no
    ''' ContentID is added.
    ''' </summary>
    Private Sub InsertWebContentMenuItemClick(sender As Object, e As EventArgs)
        Try
            ' The Tag must convert to an Integer; otherwise CType throws, and the exception passes
            ' to the caller through the rethrow below.
            Dim int_ContentID As Integer = CType(CType(sender, MenuItem).Tag, Integer)
            Dim str_qt As String = """"
            Dim str_ControlFileName As String = "WebContent.ascx"

            Dim str_ControlTag As String = GetWebControlTag(str_ControlFileName)
            str_ControlTag = str_ControlTag.Replace("runat=" & str_qt & "server" & str_qt, "runat=" & str_qt & "server" & str_qt & " ContentID=" & str_qt & int_ContentID.ToString & str_qt & " ")

            ' Setting SelectedText replaces the current selection, or inserts at the caret when
            ' nothing is selected.
            Me.txtSource.SelectedText = str_ControlTag

            ' This runs after the tag is inserted because it may reassign txtSource.Text as a
            ' whole, which resets the selection. Run first, it would move the caret before the tag
            ' went in.
            Me.InsertWebControlTagPageDeclarationIfNecessary(str_ControlFileName, mstr_WebsiteRootFolder & "/WCCONTROLS/WCWEBCONTENT/WEBCONTENT.ASCX")
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Returns True only when it actually prepends a Register directive. The tag name comes from
    ''' the file name without its extension, upper-cased. For example, "WebContent.ascx" has
    ''' extension ".ASCX", so the tag name is "WEBCONTENT". Replace removes every occurrence of the
    ''' extension text in the name, not only the trailing one.
    ''' </summary>
    Private Function InsertWebControlTagPageDeclarationIfNecessary(ByVal ControlName As String, ByVal WebPathIncludingCALLANIXRoot As String) As Boolean
        Dim bol_Return As Boolean = False

        Try
            Dim strIGqt As String = """"
            Dim str_ControlTagName As String = ControlName
            Dim str_FileExt As String = Path.GetExtension(ControlName.ToUpper)
            If str_FileExt <> String.Empty Then
                str_ControlTagName = str_ControlTagName.ToUpper.Trim.Replace(str_FileExt.ToUpper.Trim, "")
            End If

            Dim str_PageDeclaration As String
            str_PageDeclaration = "<%@ Register TagPrefix=" & strIGqt & "uc1" & strIGqt & " TagName=" & strIGqt & str_ControlTagName & strIGqt & " Src="
            str_PageDeclaration = str_PageDeclaration.Trim
            str_PageDeclaration = str_PageDeclaration & strIGqt & WebPathIncludingCALLANIXRoot.Replace("\", "/").ToUpper & strIGqt & "%>"

            ' The check upper-cases both sides, so it ignores case. It matches only the exact text
            ' SRC="path": a directive written with spaces around "=" or with backslashes in the
            ' path is not found, and a second one is added.
            Dim str_SearchFor As String = "SRC=" & strIGqt & WebPathIncludingCALLANIXRoot.Replace("\", "/").ToUpper & strIGqt
            If Me.txtSource.Text.ToUpper.Contains(str_SearchFor.ToUpper.Trim) = False Then
                ' The directive and a CRLF go at the very top of the source, ahead of all existing
                ' text.
                Dim str_Temp As String = str_PageDeclaration & vbCrLf & txtSource.Text
                txtSource.Text = str_Temp
                bol_Return = True
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return bol_Return
    End Function


    ''' <summary>
    ''' When the new-page dialog returns OK, builds a minimal ASPX skeleton. It has a server-side
    ''' head, a title, optional meta description and keywords tags, the WCControls stylesheet under
    ''' the website root, and form1 with an empty div. The skeleton is written to a local temp file
    ''' named after PageName and uploaded into the current web directory. The file tree node is then
    ''' reloaded.
    ''' </summary>
    Private Sub mnuNewTemplatePage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewTemplatePage.Click
        Try
            Dim frm As New frmNewTemplatePage
            Dim dlrtn As System.Windows.Forms.DialogResult = frm.ShowDialog
            If dlrtn = Windows.Forms.DialogResult.OK Then
                Dim sb As New StringBuilder

                Dim strIGqt As String = """"
                ' The meta values are HTML-encoded before the "~" placeholders are turned into
                ' double quotes, so the attribute quotes are not themselves encoded.
                Dim strMETAkeywordsTag As String = "<META name=~keywords~ content=~" & HttpUtility.HtmlEncode(frm.MetaKeywords.Trim) & "~/>"
                Dim strMETAdescriptionTag As String = "<META name=~description~ content=~" & HttpUtility.HtmlEncode(frm.MetaDescription.Trim) & "~/>"
                strMETAkeywordsTag = strMETAkeywordsTag.Replace("~", """")
                strMETAdescriptionTag = strMETAdescriptionTag.Replace("~", """")
                sb.Append("<html>")
                sb.Append(vbCrLf & "<head runat=" & strIGqt & "server" & strIGqt & ">")
                sb.Append(vbCrLf & "<title>" & frm.PageTitle & "</title>")

                ' Each meta tag is emitted only when its trimmed value is non-empty. The tags were
                ' already built above either way.
                If frm.MetaDescription.Trim <> "" Then
                    sb.Append(vbCrLf & strMETAdescriptionTag)
                End If
                If frm.MetaKeywords.Trim <> "" Then
                    sb.Append(vbCrLf & strMETAkeywordsTag)
                End If
                sb.Append(vbCrLf & "<link href=" & strIGqt & Me.mstr_WebsiteRootFolder & "/WCControls/WCControls.css" & strIGqt & "rel=" & strIGqt & "stylesheet" & strIGqt & "type=" & strIGqt & "text/css" & strIGqt & "/>")
                sb.Append(vbCrLf & "</head>")
                sb.Append(vbCrLf & "<body>")
                sb.Append(vbCrLf & "<form id=" & strIGqt & "form1" & strIGqt & " runat=" & strIGqt & "server" & strIGqt & ">")
                sb.Append(vbCrLf & "<div>")
                sb.Append(vbCrLf & vbCrLf & vbCrLf & "</div>")
                sb.Append(vbCrLf & "</form>")
                sb.Append(vbCrLf & "</body>")
                sb.Append(vbCrLf & "</html>")

                ' Path.GetTempPath ends with a directory separator, so the page name is appended
                ' directly. WriteAllText with append False overwrites any earlier temp file of the
                ' same name.
                Me.mstr_LocalTempFileName = Path.GetTempPath & frm.PageName
                My.Computer.FileSystem.WriteAllText(Me.mstr_LocalTempFileName, sb.ToString, False)
                ' The web path is the current directory label plus "/" plus the bare file name.
                ' For example, "/site/pages" and "About.aspx" give "/site/pages/About.aspx".
                Dim str_WebFileName As String = Me.lblCurrentDirectory.Text & "/" & Path.GetFileName(Me.mstr_LocalTempFileName)
                _apiFileSystemClient.UploadCALLANIXFile(mstr_LocalTempFileName, str_WebFileName)

                ' The page was just written and uploaded, so there are no unsaved local edits.
                mbol_LocalFileHasChanges = False

                ' This needs a selected node in tvWebFiles. With none, the exception reaches the
                ' Catch below after the upload has already completed.
                Me.GetWebFilesInDirectoryNode(tvWebFiles.SelectedNode.FullPath, tvWebFiles.SelectedNode)
            End If
        Catch ex As Exception
            ' Every event handler in this form logs the same way: the user, the database, the
            ' stack trace, the message, any inner exception and the form name go into IG_Error,
            ' and then the message is shown.
            Dim dsp_errMsg As New IG_Error
            dsp_errMsg.ErrorDate = Date.Now.ToString()
            dsp_errMsg.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            dsp_errMsg.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            dsp_errMsg.StackTrace = ex.StackTrace
            dsp_errMsg.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                dsp_errMsg.InnerException = ex.InnerException.ToString
            End If
            dsp_errMsg.FormName = Me.Name
            dsp_errMsg.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Sends the trimmed source to the WPF HTML editor and replaces the whole source with whatever
    ''' text it returns.
    ''' </summary>
    Private Sub lnkHTMLEditor_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkHTMLEditor.LinkClicked
        Try
            Me.txtSource.Text = WC_WindowsFormApplication.GetWPFCommandObject.HTMLEditor_EditHTML(Me.txtSource.Text.Trim)
        Catch ex As Exception
            Dim dsp_errMsg As New IG_Error
            dsp_errMsg.ErrorDate = Date.Now.ToString()
            dsp_errMsg.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            dsp_errMsg.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            dsp_errMsg.StackTrace = ex.StackTrace
            dsp_errMsg.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                dsp_errMsg.InnerException = ex.InnerException.ToString
            End If
            dsp_errMsg.FormName = Me.Name
            dsp_errMsg.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Opens the menu item editor in new-item mode, using the selected tree node, if any, as the
    ''' parent. An explicit NavigateURL argument takes priority. Otherwise the URL is taken from
    ''' txtWebFileInfo, but only when that text starts with "WEB URL:" and names an .ASPX file.
    ''' After a save, only the parent's branch is reloaded, or the whole menu when there is no
    ''' parent.
    ''' </summary>
    Public Sub CreateNewMenuItem(Optional NavigateURL As String = "", Optional MenuText As String = "")
        Try
            Dim saveForm As New frmWebMenuItemEditor
            saveForm.WebMenuEditMode = frmWebMenuItemEditor.WebMenuItemEditModeEnum.NewWebMenuItem
            Dim ParentMenuNode As TreeNode = Nothing

            If Me.tvWebMenu.SelectedNode IsNot Nothing Then
                ParentMenuNode = Me.tvWebMenu.SelectedNode
                ' If the selected node is a content-derived node, its Tag is a negative Double, so
                ' ParentMenuID receives a negative value.
                saveForm.ParentMenuID = CType(ParentMenuNode.Tag, Integer)
            End If

            If NavigateURL.Trim <> "" Then
                saveForm.NavigateURL = NavigateURL.Trim
            Else
                ' The text is upper-cased before the prefix is stripped, so the URL passed on is
                ' upper-case. For example, "Web URL:/site/page.aspx" plus CRLF becomes
                ' "/SITE/PAGE.ASPX".
                If Me.txtWebFileInfo.Text.ToUpper.StartsWith("WEB URL:") Then
                    'Try to set this from selected file if possible
                    Dim str_WebFileURL As String = Me.txtWebFileInfo.Text.ToUpper.Replace("WEB URL:", "").Replace(vbCrLf, "")
                    If Path.GetExtension(str_WebFileURL).ToUpper = ".ASPX" Then
                        saveForm.NavigateURL = str_WebFileURL
                    End If
                End If
            End If
            If MenuText.Trim <> "" Then
                saveForm.MenuText = MenuText.Trim
            End If
            Call saveForm.ShowDialog()
            ' After ShowDialog, the form's DialogResult property holds the same value that
            ' ShowDialog returned.
            If saveForm.DialogResult = Windows.Forms.DialogResult.OK Then
                If ParentMenuNode IsNot Nothing Then
                    'Get all menu items under selected node
                    Me.GetSubMenuItems(ParentMenuNode, CType(ParentMenuNode.Tag, Integer), True)
                Else
                    Me.GetWebMenu()
                End If
                MessageBox.Show("Menu item saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Works the same way as CreateNewMenuItem but uses frmWebMenuItemNew. Only ParentMenuID is set
    ''' on the form before it is shown.
    ''' </summary>
    Public Sub CreateNewMenuItemAndTemplatePage(Optional NavigateURL As String = "", Optional MenuText As String = "")
        Try
            Dim saveForm As New frmWebMenuItemNew
            Dim ParentMenuNode As TreeNode = Nothing

            If Me.tvWebMenu.SelectedNode IsNot Nothing Then
                ParentMenuNode = Me.tvWebMenu.SelectedNode
                saveForm.ParentMenuID = CType(ParentMenuNode.Tag, Integer)
            End If

            Call saveForm.ShowDialog()
            If saveForm.DialogResult = Windows.Forms.DialogResult.OK Then
                If ParentMenuNode IsNot Nothing Then
                    'Get all menu items under selected node
                    Me.GetSubMenuItems(ParentMenuNode, CType(ParentMenuNode.Tag, Integer), True)
                Else
                    Me.GetWebMenu()
                End If
                MessageBox.Show("Menu item saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The wait cursor is reset after the Try block, so it is restored both on success and after an
    ''' error has been logged.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            CreateNewMenuItem()
        Catch ex As Exception
            Dim dsp_errMsg As New IG_Error
            dsp_errMsg.ErrorDate = Date.Now.ToString()
            dsp_errMsg.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            dsp_errMsg.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            dsp_errMsg.StackTrace = ex.StackTrace
            dsp_errMsg.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                dsp_errMsg.InnerException = ex.InnerException.ToString
            End If
            dsp_errMsg.FormName = Me.Name
            dsp_errMsg.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Same pattern as MenuItem5_Click, applied to the combined menu-item-and-template-page
    ''' creation.
    ''' </summary>
    Private Sub MenuItem78_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem78.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            CreateNewMenuItemAndTemplatePage()
        Catch ex As Exception
            Dim dsp_errMsg As New IG_Error
            dsp_errMsg.ErrorDate = Date.Now.ToString()
            dsp_errMsg.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            dsp_errMsg.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            dsp_errMsg.StackTrace = ex.StackTrace
            dsp_errMsg.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                dsp_errMsg.InnerException = ex.InnerException.ToString
            End If
            dsp_errMsg.FormName = Me.Name
            dsp_errMsg.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Does nothing when no menu node is selected. Otherwise it opens the editor for the node's
    ''' MenuID, and after a save it refreshes only that node's text.
    ''' </summary>
    Private Sub MenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem22.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If Me.tvWebMenu.SelectedNode IsNot Nothing Then
                Dim menuNode As TreeNode = Me.tvWebMenu.SelectedNode
                ' Tags of zero or below belong to nodes built from content rows (negated
                ' ContentID), which have no WebMenu record to edit.
                If CType(Me.tvWebMenu.SelectedNode.Tag, Integer) <= 0 Then
                    MessageBox.Show("You cannot edit a menu item that is dynamically created from a content type.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    ' Exit Sub skips the cursor reset at the end of the method, so the cursor is
                    ' restored here first.
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                Dim editForm As New frmWebMenuItemEditor
                editForm.WebMenuEditMode = frmWebMenuItemEditor.WebMenuItemEditModeEnum.EditWebMenuItem
                editForm.WebMenuID = CType(Me.tvWebMenu.SelectedNode.Tag, Integer)
                editForm.ShowDialog()

                If editForm.DialogResult = Windows.Forms.DialogResult.OK Then
                    ' RefreshMenuTreeNode sets the node text to the bare MenuText. The " -
                    ' (MenuID)" suffix and any content title are therefore missing until the next
                    ' full rebuild.
                    Me.RefreshMenuTreeNode(menuNode)
                    MessageBox.Show("Menu item changes saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End If
            End If
        Catch ex As Exception
            Dim dsp_errMsg As New IG_Error
            dsp_errMsg.ErrorDate = Date.Now.ToString()
            dsp_errMsg.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            dsp_errMsg.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            dsp_errMsg.StackTrace = ex.StackTrace
            dsp_errMsg.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                dsp_errMsg.InnerException = ex.InnerException.ToString
            End If
            dsp_errMsg.FormName = Me.Name
            dsp_errMsg.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' After a Yes confirmation, deletes the selected menu item through IG_WebMenu, then reloads
    ''' the parent's branch or the whole menu. It reads SelectedNode without a null check, so with
    ''' no selection the resulting exception is logged by the Catch below.
    ''' </summary>
    Private Sub MenuItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem23.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim r As DialogResult
            r = New DialogResult
            r = MessageBox.Show("Are you sure you want to delete this menu item?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If r = Windows.Forms.DialogResult.Yes Then
                Dim menuNode As TreeNode = Me.tvWebMenu.SelectedNode

                Dim webMenu As New IG_WebMenu
                webMenu.MenuID = CType(menuNode.Tag, Integer)
                webMenu.DeleteWebMenu()

                ' The removed node still holds its Parent reference, which is used here to reload
                ' that parent's children from the database.
                If menuNode.Parent IsNot Nothing Then
                    'Get all menu items under selected node
                    Me.GetSubMenuItems(menuNode.Parent, CType(menuNode.Parent.Tag, Integer), True)
                Else
                    Me.GetWebMenu()
                End If
                MessageBox.Show("Menu item deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
        Catch ex As Exception
            Dim dsp_errMsg As New IG_Error
            dsp_errMsg.ErrorDate = Date.Now.ToString()
            dsp_errMsg.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            dsp_errMsg.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            dsp_errMsg.StackTrace = ex.StackTrace
            dsp_errMsg.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                dsp_errMsg.InnerException = ex.InnerException.ToString
            End If
            dsp_errMsg.FormName = Me.Name
            dsp_errMsg.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ClearWebMenuDataSet()
        Try
            Me.dsWebMenu.Clear()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the entire menu tree. It first remembers the selected MenuID, then loads each root
    ''' item with its children and its content-derived nodes, and expands everything. Finally it
    ''' either clears the current template or reselects the remembered node and loads its template
    ''' page.
    ''' </summary>
    Private Sub GetWebMenu(Optional ClearTemplateFile As Boolean = False)
        Try
            Me.ClearWebMenuDataSet()
            Dim menuID As Integer = 0
            ' The MenuID is captured before the tree is cleared. A content-derived node yields a
            ' negative value, and the menuID > 0 check below then skips reselection.
            If tvWebMenu.SelectedNode IsNot Nothing Then menuID = CType(Me.tvWebMenu.SelectedNode.Tag, Integer)
            Me.txtSource.Visible = False
            ' Hiding the editor and calling DoEvents lets the form repaint before the slow rebuild
            ' starts.
            Application.DoEvents()
            Me.tvWebMenu.Nodes.Clear()
            Me.dsWebMenu.Tables(0).Clear()

            Dim webMenu As New IG_WebMenu
            For Each Row As DataRow In webMenu.GetWebMenuRootMenuItemsDataTable(False).Rows
                CheckWebMenuItemsForAssociatedContentRecords(Row)
                ' The node text is "MenuText - (MenuID)", with the content title appended when
                ' there is one. For example, "News", 7 and "Latest" give "News - (7) (Latest)".
                Dim new_TreeNode As New TreeNode(Row("MenuText").ToString & " - (" & Row("MenuID").ToString & ")")
                new_TreeNode.Tag = Row("MenuID")
                Dim str_ContentTitle As String = GetMenuItemContentDescrText(Row)

                If str_ContentTitle <> "" Then
                    new_TreeNode.Text &= " (" & str_ContentTitle & ")"
                End If

                ' The recursive call passes ClearSubItems False, which does not add the content
                ' rows for this node. The block below adds them after the menu children.
                Me.GetSubMenuItems(new_TreeNode, CInt(Row("MenuID")), False) 'Get all sub menu items
                ' A value above zero means this item's sub-menu entries also include content rows
                ' of that type. The column must not be DBNull, or CType throws.
                If CType(Row("AutoCreateSubMenusFromContentTypeID"), Integer) > 0 Then
                    Dim data As New IG_Data("")
                    Dim str_ContentType As String = data.ExecuteScalarCommand("Select ContentType from WebContentType Where ContentTypeID = " & Row("AutoCreateSubMenusFromContentTypeID").ToString, IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString
                    Me.GetMenuItemsFromContentTypeID(new_TreeNode, CType(Row("AutoCreateSubMenusFromContentTypeID"), Integer))
                    data.Dispose()
                End If

                ' The root node is added only after its whole subtree is built.
                Me.tvWebMenu.Nodes.Add(new_TreeNode)
            Next
            Me.tvWebMenu.ExpandAll()
            If ClearTemplateFile Then
                ClearCurrentTemplateFile()
            Else
                ' Reselection searches by MenuID because all the old node objects were discarded
                ' when the tree was cleared.
                If menuID > 0 Then
                    Dim menuNode As TreeNode = GetWebMenuNodeByMenuID(menuID)
                    If menuNode IsNot Nothing Then
                        Me.tvWebMenu.SelectedNode = menuNode
                        Try
                            Me.GetTemplatePageAssociatedWithSelectedMenuItem()
                        Catch ex As Exception
                            'The page wasn't set yet
                        End Try
                    End If
                End If
            End If

            Me.txtSource.Visible = True
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the node's text from WebMenu using the MenuID in its Tag. Top 1 means the loop runs
    ''' at most once. If no row is found, the text stays unchanged. Child nodes are not reloaded.
    ''' </summary>
    Private Sub RefreshMenuTreeNode(ByVal MenuTreeNode As TreeNode)
        Try
            Dim data As New IG_Data("")
            data.OpenDataReader("Select Top 1 MenuID, MenuText, AutoCreateSubMenusFromContentTypeID From Webmenu Where MenuID = " & MenuTreeNode.Tag.ToString)
            While data.DataReader.Read
                MenuTreeNode.Text = data.DataReader.GetString(1)
                MenuTreeNode.Tag = MenuTreeNode.Tag
            End While
            data.CloseDataReader()
            data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Searches the whole tree depth-first from the root nodes and returns the first node whose Tag
    ''' equals MenuID, or Nothing if none matches.
    ''' </summary>
    Private Function GetWebMenuNodeByMenuID(ByVal MenuID As Integer) As TreeNode
        Dim menuNode As TreeNode = Nothing
        Try
            menuNode = GetChildWebMenuNodeByMenuID(Me.tvWebMenu.Nodes, MenuID)
        Catch ex As Exception
            Throw ex
        End Try
        Return menuNode
    End Function

    ''' <summary>
    ''' Each node is checked, then its subtree, before moving to the next sibling, so the first
    ''' match in pre-order wins. Content-derived nodes have negative Tags, so they never match a
    ''' positive MenuID.
    ''' </summary>
    Private Function GetChildWebMenuNodeByMenuID(ByVal ChildNodes As TreeNodeCollection, ByVal MenuID As Integer) As TreeNode
        Dim menuNode As TreeNode = Nothing
        Try
            For Each ChildNode As TreeNode In ChildNodes
                If CType(ChildNode.Tag, Integer) = MenuID Then
                    menuNode = ChildNode
                    Exit For
                Else
                    'Dig deeper
                    menuNode = GetChildWebMenuNodeByMenuID(ChildNode.Nodes, MenuID)
                    If menuNode IsNot Nothing Then
                        Exit For
                    End If
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return menuNode
    End Function

    ''' <summary>
    ''' Appends one TreeNode per child menu item of ParentMenuID, recursing into each child and
    ''' adding that child's content rows inline. With ClearSubItems True, the existing children are
    ''' removed first, and the parent's own content rows are added at the end. Only the top-level
    ''' call of a refresh passes True, so each node's content rows are added once.
    ''' </summary>
    Private Sub GetSubMenuItems(ByVal ParentTreeNode As TreeNode, ByVal ParentMenuID As Integer, Optional ByVal ClearSubItems As Boolean = False)
        Try
            If ClearSubItems Then
                ParentTreeNode.Nodes.Clear()
            End If
            Dim webMenu As New IG_WebMenu
            For Each Row As DataRow In webMenu.GetWebMenuChildMenuItemsDataTable(ParentMenuID, False).Rows
                CheckWebMenuItemsForAssociatedContentRecords(Row)

                Dim new_TreeNode As New TreeNode(Row("MenuText").ToString & " - (" & Row("MenuID").ToString & ")")
                new_TreeNode.Tag = Row("MenuID")

                Dim str_ContentTitle As String = GetMenuItemContentDescrText(Row)
                If str_ContentTitle <> "" Then
                    new_TreeNode.Text &= " (" & str_ContentTitle & ")"
                End If

                ' The child is attached before its own subtree is filled. The result is the same
                ' as building the subtree first, as GetWebMenu does for roots.
                ParentTreeNode.Nodes.Add(new_TreeNode)

                Me.GetSubMenuItems(new_TreeNode, CInt(Row("MenuID")), False) 'Get all sub menu items
                If CType(Row("AutoCreateSubMenusFromContentTypeID"), Integer) > 0 Then
                    Dim data As New IG_Data("")
                    Dim str_ContentType As String = data.ExecuteScalarCommand("Select ContentType from WebContentType Where ContentTypeID = " & Row("AutoCreateSubMenusFromContentTypeID").ToString, IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString
                    Me.GetMenuItemsFromContentTypeID(new_TreeNode, CType(Row("AutoCreateSubMenusFromContentTypeID"), Integer))
                    data.Dispose()
                End If
            Next
            ' This covers the parent's own content rows, which a caller passing True would
            ' otherwise lose after the Clear above. For example, parent 7 with
            ' AutoCreateSubMenusFromContentTypeID 3 gets its menu children first and then its
            ' type-3 content rows.
            If ClearSubItems Then
                Dim data As New IG_Data("")
                ' There is no > 0 guard here, unlike the loop above. A value of 0 still runs the
                ' content query, with ContentTypeID = 0.
                Dim AutoCreateSubMenusFromContentTypeID As Integer = CInt(data.ExecuteScalarCommand("Select AutoCreateSubMenusFromContentTypeID From WebMenu Where MenuID = " & ParentMenuID.ToString, IG_Data.ExpectedType.NumberType, Nothing, Nothing))
                data.Dispose()
                Me.GetMenuItemsFromContentTypeID(ParentTreeNode, AutoCreateSubMenusFromContentTypeID)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Adds one leaf node per WebContent row of the given type, newest first. A row qualifies when
    ''' it does not expire or its DateExpires is still in the future. When
    ''' Settings.WebContent_RequireApproval is 1, only Approved rows are included; otherwise every
    ''' row is.
    ''' </summary>
    Private Sub GetMenuItemsFromContentTypeID(ByVal ParentNode As TreeNode, ByVal ContentTypeID As Integer)
        Try
            Dim data As New IG_Data("")
            'Check to see if it has SubMenus set for a content type ID, if so the sub-menus are now content rows instead of menu-items
            data.OpenDataReader("Select ContentID, ContentTitle, ContentDescr, ContentDate, RestrictForMembersOnly, RestrictForAffiliations, RestrictedMessage,ShowRestrictedAsTeaser, " _
                            & "ISNULL((Select top 1 ContentType From WebContentType Where WebContentType.ContentTypeID = WebContent.ContentTypeID), '') as ContentType, " _
                            & "ISNULL((Select top 1 Descr From WebContentType Where WebContentType.ContentTypeID = WebContent.ContentTypeID), '') as ContentTypeDescr " _
                            & "From WebContent" _
                            & " Where ContentTypeID = " & ContentTypeID.ToString _
                                & " AND  ((Expires = 0) OR (Expires = 1 And DateExpires > GetDate())) " _
                      & " AND (((ISNULL((Select TOP 1 WebContent_RequireApproval From Settings), 0) = 0) or (ISNULL((Select TOP 1 WebContent_RequireApproval From Settings), 0) = 1 and Approved = 1) )) Order By ContentDate Desc")
            While data.DataReader.Read
                Dim new_TreeNode As New TreeNode
                new_TreeNode.Text = data.DataReader("ContentTitle").ToString
                ' The Tag is the negated ContentID as a Double. For example, ContentID 15 becomes
                ' -15.0, which keeps these nodes apart from positive MenuIDs in the edit check and
                ' in the search by MenuID.
                new_TreeNode.Tag = CType(data.DataReader("ContentID"), Double) * -1
                ' Image index 3 gives content-derived nodes a different icon from menu items in
                ' the tree.
                new_TreeNode.ImageIndex = 3
                new_TreeNode.SelectedImageIndex = 3
                ParentNode.Nodes.Add(new_TreeNode)
            End While
            data.CloseDataReader()
            data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
