' Handles a template manager form's menu commands in three areas: the web menu tree, files browsed
' over FTP, and the ASPX source text box. Web menu handlers read menu IDs from TreeNode.Tag and
' call IG_WebMenu. The save handler drains mht_MovedMenuIDs, a table of moved menu ID to new
' parent ID that is filled elsewhere, and sets mint_WebMenuID before each UpdateBannerAdKeywords
' call. File handlers build addresses from mstr_Domain, mstr_NodePathAdjustment and the
' current-file labels. Insert handlers write a uc1 user-control tag at the caret, then pass the
' control name and its .ascx path under mstr_WebsiteRootFolder to
' InsertWebControlTagPageDeclarationIfNecessary. Most handlers share one wrapper: wait cursor,
' Try, log any exception to IG_Error and show its message.
Imports BelreNo
Imports System.Windows.Forms.ListViewItem
Imports WC_HTMLparserLib.HTMLEditorLib
Imports System.Text
Partial Public Class frmTemplateManager2
    Inherits WC_WindowsForm


#Region "Web Files "

#End Region


    ''' <summary>
    ''' Opens the find-and-replace dialog scoped to the selected menu and everything beneath it. The
    ''' selected ID is added first, then each ID from GetAllSubMenuIDs, so the dialog receives the
    ''' parent followed by its sub-menus. With no node selected the handler does nothing and no
    ''' dialog appears.
    ''' </summary>
    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        Cursor = Cursors.WaitCursor
        Try
            'LOAD WEB  MENU
            If tvWebMenu.SelectedNode IsNot Nothing Then
                Dim objWebMenu As New IG_WebMenu
                ' The node Tag holds the MenuID and is converted implicitly to Integer; a Tag that
                ' cannot convert throws and lands in the Catch below.
                Dim ParentMenuID As Integer = tvWebMenu.SelectedNode.Tag
                Dim arSubMenusIDs As ArrayList = objWebMenu.GetAllSubMenuIDs(ParentMenuID, True)
                Dim objFindAndReplace As New frmWebMenuFindAndReplace
                objFindAndReplace.AddMenuID(ParentMenuID)
                objFindAndReplace.lblTitle.Text = "Find and replace in:  " & tvWebMenu.SelectedNode.Text
                For Each menuid As Integer In arSubMenusIDs
                    objFindAndReplace.AddMenuID(menuid)

                Next
                ' Runs modally, so the default cursor below is restored only after the dialog
                ' closes.
                objFindAndReplace.ShowDialog()
            End If
        Catch ex As Exception
            ' Builds an error record from the exception and the current user and database, saves
            ' it with RecordError, then shows the message. The exception is swallowed, so the
            ' cursor reset after End Try runs whether or not the Try failed, as long as the
            ' logging itself does not throw. Every other Catch in this class repeats this block,
            ' differing only in the message box icon.
            Dim objApplicationError As New IG_Error
            objApplicationError.ErrorDate = Date.Now.ToString
            objApplicationError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objApplicationError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objApplicationError.StackTrace = ex.StackTrace
            objApplicationError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                ' InnerException is optional; when present, only its ToString text (type, message
                ' and stack) is stored.
                objApplicationError.InnerException = ex.InnerException.ToString
            End If
            objApplicationError.FormName = Me.Name
            objApplicationError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reloads the web menu tree by calling GetWebMenu with True, inside the shared wait-cursor and
    ''' error-logging wrapper.
    ''' </summary>
    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
        Cursor = Cursors.WaitCursor
        Try
            GetWebMenu(True)
        Catch ex As Exception
            Dim objApplicationError As New IG_Error
            objApplicationError.ErrorDate = Date.Now.ToString
            objApplicationError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objApplicationError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objApplicationError.StackTrace = ex.StackTrace
            objApplicationError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objApplicationError.InnerException = ex.InnerException.ToString
            End If
            objApplicationError.FormName = Me.Name
            objApplicationError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Persists menu moves recorded in mht_MovedMenuIDs (key = moved MenuID, value = new
    ''' ParentMenuID) in three passes. First it builds an ID list. Next it updates each parent whose
    ''' stored value differs, refreshing banner ad keywords when the parent's depth changes. Last it
    ''' renumbers sort indexes from the tree's current sibling order. With no recorded moves,
    ''' nothing is saved and no message appears.
    ''' </summary>
    Private Sub MenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem17.Click
        Cursor = Cursors.WaitCursor
        Try
            'SAVE MENU CHANGES
            If mht_MovedMenuIDs.Count > 0 Then

                ''UPDATE THE ITEMS SORT INDEX TO THE PREV ITEMS SORT INDEX + 1
                Dim intcurrentSortIndex As Integer = 0
                Dim ObjNextNode As TreeNode
                Dim ItemNode As TreeNode
                Dim dtMovedMenus As New DataTable
                Dim objwebmenu As New IG_WebMenu
                Dim sbMovedMenusIDs As New System.Text.StringBuilder
                For Each objMovedMenuItem As DictionaryEntry In mht_MovedMenuIDs
                    ' Joins the keys into a comma list with no leading separator; keys 12 and 40
                    ' give "12,40".
                    If sbMovedMenusIDs.Length = 0 Then
                        sbMovedMenusIDs.Append(objMovedMenuItem.Key.ToString)
                    Else
                        sbMovedMenusIDs.Append("," & objMovedMenuItem.Key.ToString)
                    End If

                Next
                ' Reads the stored MenuID and ParentMenuID for every listed item before any
                ' update, so the ParentMenuID column below still holds each item's old parent.
                dtMovedMenus = objwebmenu.GetMenuIDsAndParentMenuIDs(sbMovedMenusIDs.ToString, True)

                For Each objMovedMenuItem As DictionaryEntry In mht_MovedMenuIDs
                    For Each drMovedMenuItem As DataRow In dtMovedMenus.Rows
                        ' Key and Value are compared to the row as strings. An item whose stored
                        ' parent already equals its recorded new parent is skipped here and is
                        ' only re-sorted in the third pass. And evaluates both comparisons.
                        If (objMovedMenuItem.Key.ToString = drMovedMenuItem("MenuID").ToString) And (objMovedMenuItem.Value.ToString <> drMovedMenuItem("ParentMenuID").ToString) Then
                            'UPDATE THE  ITEM PARENT ID
                            objwebmenu.UpdateParentMenuID(objMovedMenuItem.Key, objMovedMenuItem.Value)
                            Dim parentNode As New TreeNode
                            Dim objMovedNode As New TreeNode
                            ' parentNode is the old parent's node, and objMovedNode, despite its
                            ' name, is the new parent's node; their tree depths are compared.
                            ' Moving an item from a parent at Level 0 to a parent at Level 1
                            ' triggers the keyword refresh, while moving between two parents at
                            ' the same level does not.
                            parentNode = GetWebMenuNodeByMenuID(drMovedMenuItem("ParentMenuID"))
                            objMovedNode = GetWebMenuNodeByMenuID(objMovedMenuItem.Value)
                            If parentNode.Level <> objMovedNode.Level Then 'IF ITEMS LEVELS ARE DIFFERENT
                                ' UpdateBannerAdKeywords takes no argument, so mint_WebMenuID is
                                ' set to the target menu immediately before each call.
                                mint_WebMenuID = objMovedMenuItem.Key
                                UpdateBannerAdKeywords()

                                'GET CHILD NODES OF THIS NODE
                                Dim LoopNode As New TreeNode
                                Dim ChildNode As New TreeNode
                                ' The moved item itself, looked up again by ID in the tree; its
                                ' children are visited next.
                                LoopNode = GetWebMenuNodeByMenuID(mint_WebMenuID)
                                ' GetNodeCount(True) counts all descendants, but the loop walks
                                ' only LoopNode.Nodes, so direct children get their keywords
                                ' refreshed and deeper descendants are not visited. When the loop
                                ' ends, mint_WebMenuID is left at the last child's ID.
                                If LoopNode.GetNodeCount(True) > 0 Then 'get child nodes if any
                                    For Each ChildNode In LoopNode.Nodes
                                        mint_WebMenuID = ChildNode.Tag
                                        UpdateBannerAdKeywords()

                                    Next
                                End If
                            End If
                        End If
                    Next
                Next
                ' Third pass: places each moved item by its position among its current tree
                ' siblings, then renumbers it and every later sibling in the database.
                For Each objMovedMenuItem As DictionaryEntry In mht_MovedMenuIDs
                    Dim objData As New IG_Data("")
                    ' CInt forces the key to an integer before it is concatenated into the query
                    ' text. The menu text is fetched only to locate the node by name.
                    Dim strMenuText As String = objData.ExecuteScalarCommand("Select MenuText From WebMenu Where MenuID = " & _
                                                                             CInt(objMovedMenuItem.Key).ToString, IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString
                    objData.Dispose()
                    ' TreeNodeCollection.Find matches the node Name key across all levels, so this
                    ' depends on nodes being keyed by their menu text. TreeNodes(0) takes the
                    ' first match. No match gives an empty array whose indexing throws into the
                    ' Catch, which leaves mht_MovedMenuIDs uncleared.
                    Dim TreeNodes() As TreeNode = tvWebMenu.Nodes.Find(strMenuText, True)

                    ItemNode = TreeNodes(0)
                    ' The item's index is the previous sibling's stored index plus one, or 0 when
                    ' it is first among its siblings; a previous sibling stored at 4 gives 5.
                    If ItemNode.PrevNode IsNot Nothing Then
                        'GET THIS ITEMS SORT INDEX AND GET THE PREV NODE SORT INDEX
                        intcurrentSortIndex = objwebmenu.GetMenuItemSortIndex(ItemNode.PrevNode.Tag)
                        intcurrentSortIndex += 1
                        objwebmenu.UpdateMenuItemSortIndex(objMovedMenuItem.Key, intcurrentSortIndex)
                    Else
                        objwebmenu.UpdateMenuItemSortIndex(objMovedMenuItem.Key, 0)
                    End If

                    'GET NEXT SIBLING NODES AND UPDATE THEIR SORT INDEXES
                    intcurrentSortIndex = objwebmenu.GetMenuItemSortIndex(objMovedMenuItem.Key)
                    If ItemNode.NextNode IsNot Nothing Then
                        ObjNextNode = ItemNode.NextNode
                        ' Each following sibling gets the next consecutive number. Continuing the
                        ' example, the next two siblings become 6 and 7, whatever they held
                        ' before.
                        While ObjNextNode IsNot Nothing
                            intcurrentSortIndex += 1
                            objwebmenu.UpdateMenuItemSortIndex(ObjNextNode.Tag, intcurrentSortIndex)

                            ObjNextNode = ObjNextNode.NextNode
                        End While
                    End If
                Next
                ' Cleared only after all three passes succeed, so a failure leaves the pending
                ' moves in place and the next save processes them all again.
                mht_MovedMenuIDs.Clear()
                MessageBox.Show("Menu changes saved.", "Saved", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        Catch ex As Exception
            Dim objApplicationError As New IG_Error
            objApplicationError.ErrorDate = Date.Now.ToString
            objApplicationError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objApplicationError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objApplicationError.StackTrace = ex.StackTrace
            objApplicationError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objApplicationError.InnerException = ex.InnerException.ToString
            End If
            objApplicationError.FormName = Me.Name
            objApplicationError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Cursor = Cursors.Default
    End Sub
  
    ''' <summary>
    ''' Opens the file selected in the FTP tree at its web address. The first time mstr_Domain is
    ''' blank, it falls back to the application's WebRoot and keeps that value for later calls. The
    ''' address is mstr_Domain followed by ConvertFTPPathToURL applied to mstr_NodePathAdjustment
    ''' plus the node's FullPath.
    ''' </summary>
    Private Sub MenuItem61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem61.Click
        Cursor = Cursors.WaitCursor
        Try
            If tvWebFiles2.SelectedNode IsNot Nothing Then
                'GET THE NODES FULL PATH  - FOR NESTED FOLDERS
                'CONVERT THE NODES PATH TO THE ABLSOLUTE URI
                'DISPLAY THE FILE IN IE USING THIS ABLSOLUTE URI
                If mstr_Domain = "" Then
                    mstr_Domain = WC_ApplicationManager.ApplicationInstance.WebRoot
                End If
                ' FullPath joins node texts with the TreeView's PathSeparator, so nested folders
                ' become part of the converted path. Process.Start hands the result to the shell's
                ' default handler for that address.
                Process.Start(mstr_Domain & ConvertFTPPathToURL(mstr_NodePathAdjustment & tvWebFiles2.SelectedNode.FullPath))
            End If
        Catch ex As Exception
            Dim objApplicationError As New IG_Error
            objApplicationError.ErrorDate = Date.Now.ToString
            objApplicationError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objApplicationError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objApplicationError.StackTrace = ex.StackTrace
            objApplicationError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objApplicationError.InnerException = ex.InnerException.ToString
            End If
            objApplicationError.FormName = Me.Name
            objApplicationError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Reloads the contents of the selected directory node, passing the node's full path and the
    ''' node itself. With no selection, SelectedNode is Nothing and the resulting exception is
    ''' logged below. Unlike its neighbours, this handler leaves the cursor unchanged.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Try
            GetWebFilesInDirectoryNode(Me.tvWebFiles2, Me.tvWebFiles2.SelectedNode.FullPath, Me.tvWebFiles2.SelectedNode)
        Catch ex As Exception
            Dim objApplicationError As New IG_Error
            objApplicationError.ErrorDate = Date.Now.ToString
            objApplicationError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objApplicationError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objApplicationError.StackTrace = ex.StackTrace
            objApplicationError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objApplicationError.InnerException = ex.InnerException.ToString
            End If
            objApplicationError.FormName = Me.Name
            objApplicationError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Connects to the FTP server through ConnectToFTP inside the shared wrapper.
    ''' </summary>
    Private Sub MenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem21.Click
        Cursor = Cursors.WaitCursor
        Try
            Me.ConnectToFTP()
        Catch ex As Exception
            Dim objApplicationError As New IG_Error
            objApplicationError.ErrorDate = Date.Now.ToString
            objApplicationError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objApplicationError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objApplicationError.StackTrace = ex.StackTrace
            objApplicationError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objApplicationError.InnerException = ex.InnerException.ToString
            End If
            objApplicationError.FormName = Me.Name
            objApplicationError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Cursor = Cursors.Default
    End Sub
    Private Sub MenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem22.Click
        Cursor = Cursors.WaitCursor
        Try
            ' Asks for confirmation first; answering No leaves the source unsaved and shows
            ' nothing else.
            Dim objResult As DialogResult = MessageBox.Show("Are you sure you want to save your changes?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If objResult = Windows.Forms.DialogResult.Yes Then
                ' The source is trimmed of leading and trailing whitespace before
                ' SaveLocalFileAndSendToServer receives it, so saved files never keep surrounding
                ' blank lines.
                Me.SaveLocalFileAndSendToServer(Me.txtSource.Text.Trim)
                MessageBox.Show("Changes Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Refreshing with Completely reloads the preview without using the cache, so the
                ' browser shows the content just uploaded.
                Me.wbPreview.Refresh(WebBrowserRefreshOption.Completely)
            End If
        Catch ex As Exception
            Dim objApplicationError As New IG_Error
            objApplicationError.ErrorDate = Date.Now.ToString
            objApplicationError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objApplicationError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objApplicationError.StackTrace = ex.StackTrace
            objApplicationError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objApplicationError.InnerException = ex.InnerException.ToString
            End If
            objApplicationError.FormName = Me.Name
            objApplicationError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Cursor = Cursors.Default
    End Sub
    Private Sub MenuItem68_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem68.Click
        Cursor = Cursors.WaitCursor
        Try
            ' Preview runs only when a current file is set, meaning the label is neither "[NONE]"
            ' nor blank after trimming.
            If ((lblCurrentFile.Text.Trim <> "[NONE]") And (lblCurrentFile.Text.Trim <> "")) Then
                'PREVIEW FILE
                Dim strFilePath As String = lblFTPRoot.Text & "/" & lblCurrentDirectory.Text & "/" & lblCurrentFile.Text
                'INDENTIFY WEB  ROOT DOMAIN AND ADD TO PATH
                Process.Start(ConvertFTPPathToURL(strFilePath))

            End If
        Catch ex As Exception
            Dim objApplicationError As New IG_Error
            objApplicationError.ErrorDate = Date.Now.ToString
            objApplicationError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objApplicationError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objApplicationError.StackTrace = ex.StackTrace
            objApplicationError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objApplicationError.InnerException = ex.InnerException.ToString
            End If
            objApplicationError.FormName = Me.Name
            objApplicationError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Launches the external HTML editor through ExternalHTMLEditorLaunch; this handler has no
    ''' Try/Catch of its own.
    ''' </summary>
    Private Sub MenuItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem23.Click
        Cursor = Cursors.WaitCursor
        Me.ExternalHTMLEditorLaunch()
        Cursor = Cursors.Default
    End Sub
    Private Sub MenuItem98_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem98.Click
        Try
            ' Sends the whole source to the WPF HTML editor and replaces txtSource.Text with
            ' whatever it returns, so the caret position and selection are not kept.
            txtSource.Text = WC_WindowsFormApplication.GetWPFCommandObject().HTMLEditor_EditHTML(txtSource.Text)
        Catch ex As Exception
            Dim objApplicationError As New IG_Error
            objApplicationError.ErrorDate = Date.Now.ToString
            objApplicationError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objApplicationError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objApplicationError.StackTrace = ex.StackTrace
            objApplicationError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objApplicationError.InnerException = ex.InnerException.ToString
            End If
            objApplicationError.FormName = Me.Name
            objApplicationError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub MenuItem59_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem59.Click
        ' q holds one double-quote character for wrapping attribute values. The resulting text is
        ' a uc1:WebContentList element with id set to the generated ID, runat "server",
        ' ContentType empty, Format "1" and ShowDate "True", followed by its closing tag.
        Dim strControlName As String = "WebContentList"
        Dim q As String = """"
        Dim strdescription As String = "<uc1:" + strControlName + " id=" + q + GetWebControlID(strControlName) + q + " runat=" + q + "server" + q + " ContentType=" + q + q + " Format=" + q + "1" + q + " ShowDate=" + q + "True" + q + " ></uc1:" + strControlName + ">"

        ' Assigning SelectedText replaces the current selection, or inserts at the caret when
        ' nothing is selected.
        Me.txtSource.SelectedText = strdescription
        InsertWebControlTagPageDeclarationIfNecessary(strControlName, mstr_WebsiteRootFolder & "/WCControls/WCWebContent/WebContentList.ascx")
    End Sub
    ''' <summary>
    ''' The rotator dialog builds its tag from the ID supplied here. The declaration call sits
    ''' outside the If, so it runs even when the dialog is cancelled and no tag was inserted.
    ''' </summary>
    Private Sub MenuItem66_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem66.Click
        Dim strControlName As String = "ContentRotator"
        Dim frmContentRotator As New frmWebContentRotatorDialog
        frmContentRotator.ControlID = GetWebControlID(strControlName)
        If frmContentRotator.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.txtSource.SelectedText = frmContentRotator.HTMLTag


        End If
        InsertWebControlTagPageDeclarationIfNecessary(strControlName, mstr_WebsiteRootFolder & "/WCControls/WCWebContent/ContentRotator.ascx")
    End Sub

    ''' <summary>
    ''' All five web input handlers share frmWebInputTagDialogPicker. Only the WebInputControlType
    ''' value, the control name passed to GetWebControlID and the .ascx path change. As with the
    ''' rotator, the declaration call runs whether or not the dialog returned OK.
    ''' </summary>
    Private Sub mnuInsertWebInputTextBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsertWebInputTextBox.Click
        Dim strControlName As String = "WebInputTextBox"
        Dim frmTextBoxTagDialogPicker As New frmWebInputTagDialogPicker
        frmTextBoxTagDialogPicker.WebInputControlType = frmWebInputTagDialogPicker.WebInputControlTypeEnum.TextBox
        frmTextBoxTagDialogPicker.WebInputControlID = GetWebControlID(strControlName)
        If frmTextBoxTagDialogPicker.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.txtSource.SelectedText = frmTextBoxTagDialogPicker.WebInputHTMLTag

        End If
        InsertWebControlTagPageDeclarationIfNecessary(strControlName, mstr_WebsiteRootFolder & "/WCControls/WCWebInput/WebInputTextBox.ascx")
    End Sub
    Private Sub mnuInsertWebInputCheckBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsertWebInputCheckBox.Click
        Dim strControlName As String = "WebInputCheckBox"
        Dim frmCheckBoxTagDialogPicker As New frmWebInputTagDialogPicker
        frmCheckBoxTagDialogPicker.WebInputControlType = frmWebInputTagDialogPicker.WebInputControlTypeEnum.CheckBox
        frmCheckBoxTagDialogPicker.WebInputControlID = GetWebControlID(strControlName)
        If frmCheckBoxTagDialogPicker.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.txtSource.SelectedText = frmCheckBoxTagDialogPicker.WebInputHTMLTag

        End If
        InsertWebControlTagPageDeclarationIfNecessary(strControlName, mstr_WebsiteRootFolder & "/WCControls/WCWebInput/WebInputCheckBox.ascx")
    End Sub
    Private Sub mnuInsertWebInputDropDownList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsertWebInputDropDownList.Click
        Dim strControlName As String = "WebInputDropDownList"
        Dim frmDropDownListTagDialogPicker As New frmWebInputTagDialogPicker
        frmDropDownListTagDialogPicker.WebInputControlType = frmWebInputTagDialogPicker.WebInputControlTypeEnum.DropDownList
        frmDropDownListTagDialogPicker.WebInputControlID = GetWebControlID(strControlName)
        If frmDropDownListTagDialogPicker.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.txtSource.SelectedText = frmDropDownListTagDialogPicker.WebInputHTMLTag

        End If
        InsertWebControlTagPageDeclarationIfNecessary(strControlName, mstr_WebsiteRootFolder & "/WCControls/WCWebInput/WebInputDropDownList.ascx")
    End Sub
    ''' <summary>
    ''' The control name is "WebInputRadioButton" although the dialog type is RadioButtonList; that
    ''' same name is used for the ID and the .ascx file.
    ''' </summary>
    Private Sub mnuInsertWebInputRadioButtonList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsertWebInputRadioButtonList.Click
        Dim strControlName As String = "WebInputRadioButton"
        Dim frmRadioButtonTagDialogPicker As New frmWebInputTagDialogPicker
        frmRadioButtonTagDialogPicker.WebInputControlType = frmWebInputTagDialogPicker.WebInputControlTypeEnum.RadioButtonList
        frmRadioButtonTagDialogPicker.WebInputControlID = GetWebControlID(strControlName)
        If frmRadioButtonTagDialogPicker.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.txtSource.SelectedText = frmRadioButtonTagDialogPicker.WebInputHTMLTag

        End If
        InsertWebControlTagPageDeclarationIfNecessary(strControlName, mstr_WebsiteRootFolder & "/WCControls/WCWebInput/WebInputRadioButton.ascx")
    End Sub
    Private Sub mnuInsertWebInputSubmitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsertWebInputSubmitButton.Click
        Dim strControlName As String = "WebInputSubmit"
        Dim frmSubmitButtonTagDialogPicker As New frmWebInputTagDialogPicker
        frmSubmitButtonTagDialogPicker.WebInputControlType = frmWebInputTagDialogPicker.WebInputControlTypeEnum.SubmitButton
        frmSubmitButtonTagDialogPicker.WebInputControlID = GetWebControlID(strControlName)
        If frmSubmitButtonTagDialogPicker.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.txtSource.SelectedText = frmSubmitButtonTagDialogPicker.WebInputHTMLTag

        End If
        InsertWebControlTagPageDeclarationIfNecessary(strControlName, mstr_WebsiteRootFolder & "/WCControls/WCWebInput/WebInputSubmit.ascx")
    End Sub

    ''' <summary>
    ''' Inserts a WebMenu tag with Orientation Horizontal, StaticMode False, RootMenuIDToExpand 0
    ''' and ShowOnlyRootMenuItems False.
    ''' </summary>
    Private Sub MenuItem52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem52.Click
        Dim strControlName As String = "WebMenu"
        Dim q As String = """"
        Dim strdescription As String = "<uc1:" + strControlName + " id=" + q + GetWebControlID(strControlName) + q + " runat=" + q + "server" + q + " Orientation=" + q + "Horizontal" + q + " StaticMode=" + q + "False" + q + " RootMenuIDToExpand=" + q + "0" + q + " ShowOnlyRootMenuItems=" + q + "False" + q + " ></uc1:" + strControlName + ">"

        Me.txtSource.SelectedText = strdescription

        InsertWebControlTagPageDeclarationIfNecessary(strControlName, mstr_WebsiteRootFolder & "/WCControls/WCWebContent/WebMenu.ascx")
    End Sub
    ''' <summary>
    ''' Five handlers insert the same EventCalendarSmall control. This one sets only id and runat,
    ''' while the next four each add one flag set to True: CommunityEvent, OrganizationalEvent,
    ''' MembersOnlyEvent or InternalEvent. All register the same .ascx path.
    ''' </summary>
    Private Sub MenuItem53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem53.Click
        Dim strControlName As String = "EventCalendarSmall"

        Dim q As String = """"
        ' & and + are mixed here; with only String operands both concatenate, giving the same
        ' text.
        Dim strdescription As String = "<uc1:" & strControlName & " id=" + q + GetWebControlID(strControlName) + q + " runat=" + q + "server" + q + "></uc1:" & strControlName & ">"

        Me.txtSource.SelectedText = strdescription
        InsertWebControlTagPageDeclarationIfNecessary(strControlName, mstr_WebsiteRootFolder & "/WCControls/WCEvents/EventCalendarSmall.ascx")
    End Sub
    Private Sub MenuItem54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem54.Click
        Dim strControlName As String = "EventCalendarSmall"

        Dim q As String = """"
        Dim strdescription As String = "<uc1:" & strControlName & " id=" + q + GetWebControlID(strControlName) + q + " runat=" + q + "server" + q + " CommunityEvent=" + q + "True" + q + " ></uc1:" & strControlName & ">"

        Me.txtSource.SelectedText = strdescription
        InsertWebControlTagPageDeclarationIfNecessary(strControlName, mstr_WebsiteRootFolder & "/WCControls/WCEvents/EventCalendarSmall.ascx")
    End Sub
    Private Sub MenuItem55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem55.Click
        Dim strControlName As String = "EventCalendarSmall"

        Dim q As String = """"
        Dim strdescription As String = "<uc1:" & strControlName & " id=" + q + GetWebControlID(strControlName) + q + " runat=" + q + "server" + q + " OrganizationalEvent=" + q + "True" + q + " ></uc1:" & strControlName & ">"

        Me.txtSource.SelectedText = strdescription

        InsertWebControlTagPageDeclarationIfNecessary(strControlName, mstr_WebsiteRootFolder & "/WCControls/WCEvents/EventCalendarSmall.ascx")
    End Sub
    Private Sub MenuItem56_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem56.Click
        Dim strControlName As String = "EventCalendarSmall"

        Dim q As String = """"
        Dim strdescription As String = "<uc1:" & strControlName & " id=" + q + GetWebControlID(strControlName) + q + " runat=" + q + "server" + q + " MembersOnlyEvent=" + q + "True" + q + " ></uc1:" & strControlName & ">"

        Me.txtSource.SelectedText = strdescription
        InsertWebControlTagPageDeclarationIfNecessary(strControlName, mstr_WebsiteRootFolder & "/WCControls/WCEvents/EventCalendarSmall.ascx")
    End Sub
    Private Sub MenuItem57_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem57.Click
        Dim strControlName As String = "EventCalendarSmall"

        Dim q As String = """"
        Dim strdescription As String = "<uc1:" & strControlName & " id=" + q + GetWebControlID(strControlName) + q + " runat=" + q + "server" + q + " InternalEvent=" + q + "True" + q + " ></uc1:" & strControlName & ">"

        Me.txtSource.SelectedText = strdescription
        InsertWebControlTagPageDeclarationIfNecessary(strControlName, mstr_WebsiteRootFolder & "/WCControls/WCEvents/EventCalendarSmall.ascx")
    End Sub

    ''' <summary>
    ''' Inserts a Banner tag with its AdKeyword attribute empty.
    ''' </summary>
    Private Sub MenuItem58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem58.Click
        Dim strControlName As String = "Banner"
        Dim q As String = """"
        Dim strdescription As String = "<uc1:" + strControlName + " id=" + q + GetWebControlID(strControlName) + q + " runat=" + q + "server" + q + " AdKeyword=" + q + q + " ></uc1:" + strControlName + ">"

        Me.txtSource.SelectedText = strdescription
        InsertWebControlTagPageDeclarationIfNecessary(strControlName, mstr_WebsiteRootFolder & "/WCControls/WCBanners/Banner.ascx")
    End Sub
    Private Sub MenuItem49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem49.Click

        Me.txtSource.SelectedText = "<BR>"
    End Sub
    Private Sub MenuItem50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem50.Click

        Me.txtSource.SelectedText = "<BR><BR>"
    End Sub
    ''' <summary>
    ''' Generic control picker. The ID comes from the dialog's selected control name, the dialog
    ''' builds the tag with that ID, and its URL becomes the declaration path. Cancelling inserts
    ''' and registers nothing; there is no Try/Catch here.
    ''' </summary>
    Private Sub MenuItem91_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem91.Click
        Cursor = Cursors.WaitCursor
        Dim dialog As New frmWebControlTagDialog
        Dim strControlID As String
        Dim strWebControlTagv As String
        If dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            strControlID = GetWebControlID(dialog.SelectedControlName)
            strWebControlTagv = dialog.GetHTMLTag(strControlID)
            Me.txtSource.SelectedText = strWebControlTagv
            InsertWebControlTagPageDeclarationIfNecessary(dialog.SelectedControlName, dialog.URL)
        End If
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Edits an existing control tag. The dialog gets the whole source, then the old tag it reports
    ''' is swapped for the new one.
    ''' </summary>
    Private Sub MenuItem93_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem93.Click
        Cursor = Cursors.WaitCursor
        Try
            Dim objEditWebControlTagDialog As New frmWebControlTagEditor
            objEditWebControlTagDialog.ASPXHTML = Me.txtSource.Text
            If objEditWebControlTagDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                'REPLACE  WEBCONTROL TAG IN  ASPX CONTENT
                If Me.txtSource.Text.Contains(objEditWebControlTagDialog.OldWebControlTag) Then
                    ' String.Replace changes every occurrence of the old tag, not just the first,
                    ' and its matching is ordinal and case-sensitive, as is Contains above. An
                    ' empty OldWebControlTag passes Contains but makes Replace throw, which is
                    ' logged below.
                    Me.txtSource.Text = Me.txtSource.Text.Replace(objEditWebControlTagDialog.OldWebControlTag, objEditWebControlTagDialog.NewWebControlTag)
                Else
                    ' When the old tag is not found, the user may insert the new tag at the caret
                    ' instead; No leaves the source unchanged.
                    Dim resdialog As DialogResult = MessageBox.Show("Cannot find the HTML Tag " & objEditWebControlTagDialog.OldWebControlTag & ".  Would you like to insert the new HTML tag at the cursor location anyway?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If resdialog = Windows.Forms.DialogResult.Yes Then
                        Me.txtSource.SelectedText = objEditWebControlTagDialog.NewWebControlTag
                    End If
                End If
            End If

        Catch ex As Exception
            Dim objApplicationError As New IG_Error
            objApplicationError.ErrorDate = Date.Now.ToString
            objApplicationError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objApplicationError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objApplicationError.StackTrace = ex.StackTrace
            objApplicationError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objApplicationError.InnerException = ex.InnerException.ToString
            End If
            objApplicationError.FormName = Me.Name
            objApplicationError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Cursor = Cursors.Default
    End Sub

End Class
