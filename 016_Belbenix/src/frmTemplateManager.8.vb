' Event handlers on the template manager form that edit web menus and web content, insert
' server-control tags into the source editor, and act on files in the web file tree. Tag-inserting
' handlers build a `<uc1:...>` tag, put it at the caret in txtSource, and then pass the control
' name and its .ascx path under mstr_WebsiteRootFolder to
' InsertWebControlTagPageDeclarationIfNecessary. Menu and file handlers read the selection from
' dgWebMenu, tvWebMenu or tvWebFiles, call the IG_ data classes, and reload the affected view.
' Most handlers catch every exception, record it through IG_Error and show the message, so the
' cursor reset after the Try block still runs. ExternalHTMLEditorLaunch stores the target text box
' in mobj_TextBoxToReceiveHTML, which HandleSetHTML later writes to.
Imports System.IO
Imports Belbenix.DataTypeConversions
Imports System.Text
Imports Belbenix.Web_Control_Library

Partial Public Class frmTemplateManager
    Inherits WC_WindowsForm

#Region "Web Menu Functions"

    ''' <summary>
    ''' Sends the HTML of each selected web menu row that has a content record through the HTML
    ''' editor and saves it back. Rows are handled one at a time, so selecting three linked rows
    ''' opens the editor three times and shows three confirmations.
    ''' </summary>
    Private Sub MenuItem40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem40.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            Dim blnContentFound As Boolean = False

            Dim drdr As Xceed.Grid.DataRow
            ' Every data row is visited and only the selected ones are acted on, so selection
            ' order does not matter; rows follow grid order.
            For Each drdr In dgWebMenu.DataRows
                If drdr.IsSelected = True Then
                    ' A ContentID of zero or less marks a menu item with no web content; a null
                    ' cell value makes CInt throw, which lands in the Catch below.
                    If CInt(CType(drdr, Xceed.Grid.CellRow).Cells("ContentID").Value) > 0 Then
                        blnContentFound = True
                        Dim objWebContent As New IG_WebContent
                        objWebContent.ContentID = CType(drdr, Xceed.Grid.CellRow).Cells("ContentID").Value
                        ' Loads the stored HTML for the content ID, opens it in the editor, and
                        ' takes whatever the editor returns as the new HTML before saving.
                        objWebContent.HTML = WC_WindowsFormApplication.GetWPFCommandObject().HTMLEditor_EditHTML(objWebContent.GetHTMLForWebContent(CType(drdr, Xceed.Grid.CellRow).Cells("ContentID").Value))
                        objWebContent.UpdateWebContentHTML()
                        MessageBox.Show("Web Content HTML Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            Next

            ' Only the Else branch does work: the notice appears when no selected row had a
            ' positive ContentID, including when nothing is selected.
            If blnContentFound = True Then

            Else
                MessageBox.Show("There is no associated web content record for this menu item's navigate URL property.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            ' Each handler that catches here records the error date, user, database, stack trace,
            ' message, inner exception and form name, then shows the message, so the failure does
            ' not leave the form.
            Dim objError As New IG_Error
            objError.ErrorDate = System.DateTime.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Reached on both success and handled failure, because the Catch does not rethrow.
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens the menu item editor for each selected row with a positive MenuID, one modal dialog
    ''' per row.
    ''' </summary>
    Private Sub MenuItem42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem42.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            Dim drdr As Xceed.Grid.DataRow
            For Each drdr In dgWebMenu.DataRows
                If drdr.IsSelected = True Then
                    If CInt(CType(drdr, Xceed.Grid.CellRow).Cells("MenuID").Value) > 0 Then
                        Dim frmWebMenuItemEditor As New frmWebMenuItemEditor
                        frmWebMenuItemEditor.WebMenuEditMode = frmWebMenuItemEditor.WebMenuItemEditModeEnum.EditWebMenuItem
                        frmWebMenuItemEditor.WebMenuID = CType(drdr, Xceed.Grid.CellRow).Cells("MenuID").Value
                        frmWebMenuItemEditor.ShowDialog()
                        ' The grid is reloaded only when the editor returns OK, so a cancelled
                        ' edit leaves dgWebMenu as it was.
                        If frmWebMenuItemEditor.DialogResult = Windows.Forms.DialogResult.OK Then
                            GetWebMenu(False)
                            MessageBox.Show("Menu item changes saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                End If
            Next

        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = System.DateTime.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens the web content browser as a modal dialog; nothing is read back from it after it
    ''' closes.
    ''' </summary>
    Private Sub MenuItem43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem43.Click

        Dim frmWebContentBrowser As New frmWebContentBrowser
        frmWebContentBrowser.DialogMode = True
        frmWebContentBrowser.ShowDialog()

    End Sub

    ''' <summary>
    ''' Does the same as the handler above for a different menu item: a modal web content browser
    ''' with no result read back.
    ''' </summary>
    Private Sub MenuItem45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem45.Click

        Dim frmWebContentBrowser As New frmWebContentBrowser
        frmWebContentBrowser.DialogMode = True
        frmWebContentBrowser.ShowDialog()

    End Sub

#End Region


    ''' <summary>
    ''' Asks the tag picker dialog for a text box input tag and inserts the tag it returns at the
    ''' caret in txtSource.
    ''' </summary>
    Private Sub mnuInsertWebInputTextBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuInsertWebInputTextBox.Click, MenuItem111.Click

        ' Insert the web control declaration
        Dim strWebControlName As String = "WebInputTextBox"

        Dim frmWebInputTagDialogPicker As New frmWebInputTagDialogPicker
        frmWebInputTagDialogPicker.WebInputControlType = frmWebInputTagDialogPicker.WebInputControlTypeEnum.TextBox
        ' GetWebControlID is given the control name so the dialog starts with an ID for this
        ' control type.
        frmWebInputTagDialogPicker.WebInputControlID = GetWebControlID(strWebControlName)
        If frmWebInputTagDialogPicker.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Assigning SelectedText replaces any selected text in the editor, or inserts at the
            ' caret when nothing is selected.
            txtSource.SelectedText = frmWebInputTagDialogPicker.WebInputHTMLTag
        End If
        ' Runs even when the dialog is cancelled, so the page registration for the control can be
        ' added with no tag inserted.
        InsertWebControlTagPageDeclarationIfNecessary(strWebControlName, mstr_WebsiteRootFolder & "/WCControls/WCWebInput/WebInputTextBox.ascx")

    End Sub

    ''' <summary>
    ''' Follows the same picker-then-register steps as the text box handler, with the CheckBox
    ''' control type and its .ascx path.
    ''' </summary>
    Private Sub mnuInsertWebInputCheckBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuInsertWebInputCheckBox.Click, MenuItem112.Click

        ' Insert the web control declaration
        Dim strWebControlName As String = "WebInputCheckBox"

        Dim frmWebInputTagDialogPicker As New frmWebInputTagDialogPicker
        frmWebInputTagDialogPicker.WebInputControlType = frmWebInputTagDialogPicker.WebInputControlTypeEnum.CheckBox
        frmWebInputTagDialogPicker.WebInputControlID = GetWebControlID(strWebControlName)
        If frmWebInputTagDialogPicker.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtSource.SelectedText = frmWebInputTagDialogPicker.WebInputHTMLTag
        End If
        InsertWebControlTagPageDeclarationIfNecessary(strWebControlName, mstr_WebsiteRootFolder & "/WCControls/WCWebInput/WebInputCheckBox.ascx")

    End Sub

    ''' <summary>
    ''' Follows the same picker-then-register steps, with the DropDownList control type and its
    ''' .ascx path.
    ''' </summary>
    Private Sub mnuInsertWebInputDropDownList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuInsertWebInputDropDownList.Click, MenuItem113.Click

        ' Insert the web control declaration
        Dim strWebControlName As String = "WebInputDropDownList"

        Dim frmWebInputTagDialogPicker As New frmWebInputTagDialogPicker
        frmWebInputTagDialogPicker.WebInputControlType = frmWebInputTagDialogPicker.WebInputControlTypeEnum.DropDownList
        frmWebInputTagDialogPicker.WebInputControlID = GetWebControlID(strWebControlName)
        If frmWebInputTagDialogPicker.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtSource.SelectedText = frmWebInputTagDialogPicker.WebInputHTMLTag
        End If
        InsertWebControlTagPageDeclarationIfNecessary(strWebControlName, mstr_WebsiteRootFolder & "/WCControls/WCWebInput/WebInputDropDownList.ascx")

    End Sub

    ''' <summary>
    ''' Follows the same picker-then-register steps for a radio button list; the name passed on and
    ''' the .ascx file are both WebInputRadioButton.
    ''' </summary>
    Private Sub mnuInsertWebInputRadioButtonList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuInsertWebInputRadioButtonList.Click, MenuItem114.Click

        ' Insert the web control declaration
        Dim strWebControlName As String = "WebInputRadioButton"

        Dim frmWebInputTagDialogPicker As New frmWebInputTagDialogPicker
        frmWebInputTagDialogPicker.WebInputControlType = frmWebInputTagDialogPicker.WebInputControlTypeEnum.RadioButtonList
        frmWebInputTagDialogPicker.WebInputControlID = GetWebControlID(strWebControlName)
        If frmWebInputTagDialogPicker.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtSource.SelectedText = frmWebInputTagDialogPicker.WebInputHTMLTag
        End If
        InsertWebControlTagPageDeclarationIfNecessary(strWebControlName, mstr_WebsiteRootFolder & "/WCControls/WCWebInput/WebInputRadioButton.ascx")

    End Sub

    ''' <summary>
    ''' Follows the same picker-then-register steps for a submit button, registering
    ''' WebInputSubmit.ascx.
    ''' </summary>
    Private Sub mnuInsertWebInputSubmitButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuInsertWebInputSubmitButton.Click, MenuItem115.Click

        ' Insert the web control declaration
        Dim strWebControlName As String = "WebInputSubmit"

        Dim frmWebInputTagDialogPicker As New frmWebInputTagDialogPicker
        frmWebInputTagDialogPicker.WebInputControlType = frmWebInputTagDialogPicker.WebInputControlTypeEnum.SubmitButton
        frmWebInputTagDialogPicker.WebInputControlID = GetWebControlID(strWebControlName)
        If frmWebInputTagDialogPicker.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtSource.SelectedText = frmWebInputTagDialogPicker.WebInputHTMLTag
        End If
        InsertWebControlTagPageDeclarationIfNecessary(strWebControlName, mstr_WebsiteRootFolder & "/WCControls/WCWebInput/WebInputSubmit.ascx")

    End Sub

    ''' <summary>
    ''' Puts a single line break tag at the caret; two menu items share this handler.
    ''' </summary>
    Private Sub MenuItem49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem49.Click, MenuItem129.Click

        txtSource.SelectedText = "<BR>"

    End Sub

    ''' <summary>
    ''' Puts two line break tags at the caret.
    ''' </summary>
    Private Sub MenuItem50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem50.Click, MenuItem130.Click

        txtSource.SelectedText = "<BR><BR>"

    End Sub

    ''' <summary>
    ''' Builds a DirectorySearch tag and registers DirectorySearch.ascx; no Handles clause is
    ''' attached here, so it runs only if wired up elsewhere.
    ''' </summary>
    Private Sub MenuItem52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim strWebControlName As String = "DirectorySearch"
        Dim strQ As String = Chr(34)
        Dim strTagText As String
        ' Chr(34) is the double-quote character. With an ID of X the result is
        ' <uc1:DirectorySearch id="X" runat="server"></uc1:DirectorySearch>.
        strTagText = "<uc1:" & strWebControlName & " id=" & strQ & GetWebControlID(strWebControlName) & strQ & " runat=" & strQ & "server" & strQ & "></uc1:" & strWebControlName & ">"
        txtSource.SelectedText = strTagText
        InsertWebControlTagPageDeclarationIfNecessary(strWebControlName, mstr_WebsiteRootFolder & "/WCControls/WCDirectory/DirectorySearch.ascx")

    End Sub

    ''' <summary>
    ''' Inserts an EventCalendarSmall tag with no filter attribute; the handlers that follow differ
    ''' only in the one event attribute they set to True.
    ''' </summary>
    Private Sub MenuItem53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem53.Click, MenuItem120.Click

        Dim strWebControlName As String = "EventCalendarSmall"
        Dim strQ As String = Chr(34)
        Dim strTagText As String
        strTagText = "<uc1:" & strWebControlName & " id=" & strQ & GetWebControlID(strWebControlName) & strQ & " runat=" & strQ & "server" & strQ & "></uc1:" & strWebControlName & ">"
        txtSource.SelectedText = strTagText
        InsertWebControlTagPageDeclarationIfNecessary(strWebControlName, mstr_WebsiteRootFolder & "/WCControls/WCEvents/EventCalendarSmall.ascx")

    End Sub

    ''' <summary>
    ''' Same calendar tag with CommunityEvent="True".
    ''' </summary>
    Private Sub MenuItem54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem54.Click, MenuItem121.Click

        Dim strWebControlName As String = "EventCalendarSmall"
        Dim strQ As String = Chr(34)
        Dim strTagText As String
        ' With an ID of X this gives <uc1:EventCalendarSmall id="X" runat="server"
        ' CommunityEvent="True" ></uc1:EventCalendarSmall>.
        strTagText = "<uc1:" & strWebControlName & " id=" & strQ & GetWebControlID(strWebControlName) & strQ & " runat=" & strQ & "server" & strQ & " CommunityEvent=" & strQ & "True" & strQ & " ></uc1:" & strWebControlName & ">"
        txtSource.SelectedText = strTagText
        InsertWebControlTagPageDeclarationIfNecessary(strWebControlName, mstr_WebsiteRootFolder & "/WCControls/WCEvents/EventCalendarSmall.ascx")

    End Sub

    ''' <summary>
    ''' Same calendar tag with OrganizationalEvent="True".
    ''' </summary>
    Private Sub MenuItem55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem55.Click, MenuItem122.Click

        Dim strWebControlName As String = "EventCalendarSmall"
        Dim strQ As String = Chr(34)
        Dim strTagText As String
        strTagText = "<uc1:" & strWebControlName & " id=" & strQ & GetWebControlID(strWebControlName) & strQ & " runat=" & strQ & "server" & strQ & " OrganizationalEvent=" & strQ & "True" & strQ & " ></uc1:" & strWebControlName & ">"
        txtSource.SelectedText = strTagText
        InsertWebControlTagPageDeclarationIfNecessary(strWebControlName, mstr_WebsiteRootFolder & "/WCControls/WCEvents/EventCalendarSmall.ascx")

    End Sub

    ''' <summary>
    ''' Same calendar tag with MembersOnlyEvent="True".
    ''' </summary>
    Private Sub MenuItem56_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem56.Click, MenuItem123.Click

        Dim strWebControlName As String = "EventCalendarSmall"
        Dim strQ As String = Chr(34)
        Dim strTagText As String
        strTagText = "<uc1:" & strWebControlName & " id=" & strQ & GetWebControlID(strWebControlName) & strQ & " runat=" & strQ & "server" & strQ & " MembersOnlyEvent=" & strQ & "True" & strQ & " ></uc1:" & strWebControlName & ">"
        txtSource.SelectedText = strTagText
        InsertWebControlTagPageDeclarationIfNecessary(strWebControlName, mstr_WebsiteRootFolder & "/WCControls/WCEvents/EventCalendarSmall.ascx")

    End Sub

    ''' <summary>
    ''' Inserts a WebContentList tag with an empty ContentType, Format 1 and ShowDate True, and
    ''' registers WebContentList.ascx.
    ''' </summary>
    Private Sub MenuItem59_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem59.Click, MenuItem107.Click

        Dim strWebControlName As String = "WebContentList"
        Dim strQ As String = Chr(34)
        Dim strTagText As String
        ' No space is added between the Format value's closing quote and ShowDate, so the text
        ' reads Format="1"ShowDate="True".
        strTagText = "<uc1:" & strWebControlName & " id=" & strQ & GetWebControlID(strWebControlName) & strQ & " runat=" & strQ & "server" & strQ & " ContentType=" & strQ & strQ & " Format=" & strQ & "1" & strQ & "ShowDate=" & strQ & "True" & strQ & " ></uc1:" & strWebControlName & ">"
        txtSource.SelectedText = strTagText
        InsertWebControlTagPageDeclarationIfNecessary(strWebControlName, mstr_WebsiteRootFolder & "/WCControls/WCWebContent/WebContentList.ascx")

    End Sub

    ' WebMenu
    Private Sub MenuItem52_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem52.Click, MenuItem117.Click

        ' The WebMenu tag starts out horizontal, not static, expanding root menu 0 and showing
        ' every level; the menu's designer can edit these attributes afterward.
        Dim strWebControlName As String = "WebMenu"
        Dim strQ As String = Chr(34)
        Dim strTagText As String
        ' The line continuations join into one tag string; as in the content list tag,
        ' ShowOnlyRootMenuItems follows the previous closing quote with no space.
        strTagText = "<uc1:" & strWebControlName & " id=" & strQ & GetWebControlID(strWebControlName) & strQ & " runat=" & strQ & "server" & strQ & _
            " Orientation=" & strQ & "Horizontal" & strQ & " StaticMode=" & strQ & "False" & strQ & " RootMenuIDToExpand=" & strQ & "0" & strQ & "ShowOnlyRootMenuItems=" & strQ & "False" & strQ & " ></uc1:" & _
            strWebControlName & ">"
        txtSource.SelectedText = strTagText
        InsertWebControlTagPageDeclarationIfNecessary(strWebControlName, mstr_WebsiteRootFolder & "/WCControls/WCWebContent/WebMenu.ascx")

    End Sub

    ''' <summary>
    ''' Inserts a Banner tag with an empty AdKeyword attribute and registers Banner.ascx under the
    ''' WCBanners folder.
    ''' </summary>
    Private Sub MenuItem58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem58.Click, MenuItem125.Click

        Dim strWebControlName As String = "Banner"
        Dim strQ As String = Chr(34)
        Dim strTagText As String
        strTagText = "<uc1:" & strWebControlName & " id=" & strQ & GetWebControlID(strWebControlName) & strQ & " runat=" & strQ & "server" & strQ & " AdKeyword=" & strQ & strQ & " ></uc1:" & strWebControlName & ">"
        txtSource.SelectedText = strTagText
        InsertWebControlTagPageDeclarationIfNecessary(strWebControlName, mstr_WebsiteRootFolder & "/WCControls/WCBanners/Banner.ascx")

    End Sub

    ''' <summary>
    ''' Same calendar tag with InternalEvent="True".
    ''' </summary>
    Private Sub MenuItem57_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem57.Click, MenuItem124.Click

        Dim strWebControlName As String = "EventCalendarSmall"
        Dim strQ As String = Chr(34)
        Dim strTagText As String
        strTagText = "<uc1:" & strWebControlName & " id=" & strQ & GetWebControlID(strWebControlName) & strQ & " runat=" & strQ & "server" & strQ & " InternalEvent=" & strQ & "True" & strQ & " ></uc1:" & strWebControlName & ">"
        txtSource.SelectedText = strTagText
        InsertWebControlTagPageDeclarationIfNecessary(strWebControlName, mstr_WebsiteRootFolder & "/WCControls/WCEvents/EventCalendarSmall.ascx")

    End Sub

    ''' <summary>
    ''' Opens the selected web file tree node in the shell's default handler, after converting its
    ''' tree path to a URL.
    ''' </summary>
    Private Sub MenuItem61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem61.Click

        Me.Cursor = Cursors.WaitCursor
        Try
            If Not tvWebFiles.SelectedNode Is Nothing Then
                ' With no node selected nothing happens. FullPath joins node texts with the tree's
                ' PathSeparator, and ConvertFTPPathToURL receives it unchanged.
                System.Diagnostics.Process.Start(ConvertFTPPathToURL(tvWebFiles.SelectedNode.FullPath))
            End If
        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = System.DateTime.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens the file currently loaded in the editor as a URL.
    ''' </summary>
    Private Sub MenuItem68_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem68.Click, MenuItem100.Click

        Me.Cursor = Cursors.WaitCursor
        Try

            ' "[NONE]" and blank both mean no file is loaded, so no browser is opened.
            If lblCurrentFile.Text.Trim <> "[NONE]" And lblCurrentFile.Text.Trim <> "" Then
                Dim strWebMenuPath As String
                strWebMenuPath = lblFTPRoot.Text & "/" & lblCurrentDirectory.Text & "/" & lblCurrentFile.Text

                System.Diagnostics.Process.Start(ConvertFTPPathToURL(strWebMenuPath))
            End If
        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = System.DateTime.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Deletes the selected web file after confirmation, then reloads its parent folder's listing.
    ''' </summary>
    Private Sub MenuItem71_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem71.Click

        Me.Cursor = Cursors.WaitCursor
        ' The wait cursor is already showing while the confirmation is open; it is reset after the
        ' If block whatever the user answers.
        Dim msgResult As DialogResult = MessageBox.Show("Are you sure you want to delete this web file?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If msgResult = Windows.Forms.DialogResult.Yes Then
            Try
                Dim objParentNode As TreeNode
                ' For a root node Parent is Nothing, and the FullPath call below throws; the Catch
                ' records and shows that error.
                objParentNode = tvWebFiles.SelectedNode.Parent
                DeleteWebFile(objParentNode.FullPath.Replace("\", "/"), tvWebFiles.SelectedNode)
                ' Reloading only the parent node refreshes the listing without rebuilding the
                ' whole tree; the backslash-to-slash replacement turns the tree path into the
                ' slash form both calls take.
                GetWebFilesInDirectoryNode(objParentNode.FullPath.Replace("\", "/"), objParentNode)
            Catch ex As Exception
                Dim objError As New IG_Error
                objError.ErrorDate = System.DateTime.Now.ToString
                objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
                objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
                objError.StackTrace = ex.StackTrace
                objError.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then
                    objError.InnerException = ex.InnerException.ToString
                End If
                objError.FormName = Me.Name
                objError.RecordError()
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Deletes the selected web folder and its contents after confirmation, then reloads the
    ''' parent's listing.
    ''' </summary>
    Private Sub MenuItem73_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem73.Click

        Me.Cursor = Cursors.WaitCursor
        Try

            ' A node whose text has an extension is treated as a file and rejected. The exception
            ' goes to the outer Catch, so the rejection is also recorded as an error.
            If Path.GetExtension(tvWebFiles.SelectedNode.Text) <> "" Then
                Throw New Exception("Please select a valid directory to delete")
            End If
            Dim msgResult As DialogResult = MessageBox.Show("Deleting this web folder will also delete any sub-folders and sub-files.  Are you sure you want to delete this web folder?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If msgResult = Windows.Forms.DialogResult.Yes Then
                Try

                    Dim objParentNode As TreeNode
                    objParentNode = tvWebFiles.SelectedNode.Parent
                    ' The parent path is passed along with the node, in the same slash form used
                    ' for file deletion.
                    DeleteWebFolder(objParentNode.FullPath.Replace("\", "/"), tvWebFiles.SelectedNode)
                    GetWebFilesInDirectoryNode(objParentNode.FullPath.Replace("\", "/"), objParentNode)
                Catch ex As Exception
                    ' A failure in the delete or reload is only shown here, not recorded through
                    ' IG_Error like the outer Catch.
                    MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Catch ex As Exception
            ' Records validation failures from the extension check as well as unexpected errors.
            Dim objError As New IG_Error
            objError.ErrorDate = System.DateTime.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Adding a folder is always refused: the Throw runs every time, so the click only records and
    ''' shows the refusal message.
    ''' </summary>
    Private Sub MenuItem70_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem70.Click

        Me.Cursor = Cursors.WaitCursor
        Try
            Throw New Exception("You cannot add a new folder")
        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = System.DateTime.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Creates new web content from editor HTML and points the selected web menu item's navigate
    ''' URL at it.
    ''' </summary>
    Private Sub MenuItem74_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem74.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            Dim frmWebContentInsert As New frmWebContentInsert
            ' The editor is opened with no starting HTML, and what it returns fills the insert
            ' dialog's HTML box before the dialog is shown.
            frmWebContentInsert.txtHTML.Text = WC_WindowsFormApplication.GetWPFCommandObject().HTMLEditor_EditHTML()
            frmWebContentInsert.CallingForm = Me
            frmWebContentInsert.DialogMode = True
            frmWebContentInsert.ShowDialog()
            ' ContentID is read after the modal dialog closes; a value above zero means a record
            ' was created, otherwise nothing else changes.
            If frmWebContentInsert.ContentID > 0 Then

                Dim objWebMenu As New IG_WebMenu
                Dim objWebContent As New IG_WebContent
                Dim strWebContentNavigateURL As String
                strWebContentNavigateURL = objWebContent.GetWebContentURL(frmWebContentInsert.ContentID)
                Dim intWebMenuID As Integer = 0
                ' The selected tree node's Tag holds the menu ID. With no selection, ID 0 is
                ' passed to UpdateWebMenuNavigateURL.
                If Not tvWebMenu.SelectedNode Is Nothing Then
                    intWebMenuID = CType(tvWebMenu.SelectedNode.Tag, Integer)
                End If
                ' The content URL is fetched for the new ContentID and written to the menu item,
                ' with an empty string for the third argument.
                objWebMenu.UpdateWebMenuNavigateURL(intWebMenuID, strWebContentNavigateURL, "")
                ' The menu, image and content lists are reloaded so the new record and link appear
                ' in the form.
                GetWebMenu(False)
                GetImagesToInsert()
                GetWebContentRecordsToInsert()

            End If
        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = System.DateTime.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Writes the web menu as XML to a temp file and opens it in the default program for .xml
    ''' files.
    ''' </summary>
    Private Sub MenuItem77_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem77.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            Dim objWebMenu As New IG_WebMenu
            ' The file name is fixed, so each run overwrites the previous export in the temp
            ' folder.
            Dim strPath As String = System.IO.Path.GetTempPath() & "\WebMenuGoogleSiteMap.xml"
            Dim strXML As String = ""
            strXML = objWebMenu.GetWebMenuAsXML
            ' Append is False, so the file holds only this export.
            My.Computer.FileSystem.WriteAllText(strPath, strXML, False)
            ' Process.Start with a document path opens it with the program the shell associates
            ' with .xml.
            System.Diagnostics.Process.Start(strPath)

        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = System.DateTime.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Reloads the web menu behind a progress bar, passing True to GetWebMenu where the other
    ''' handlers pass False.
    ''' </summary>
    Private Sub MenuItem80_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem80.Click

        Dim frmPB As New IG_ProgressBar
        frmPB.ShowProgressBar()

        Try

            Me.GetWebMenu(True)
        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = System.DateTime.Now.ToString
            objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Placed after the Try block so the progress bar closes even when the reload fails, since
        ' the Catch does not rethrow.
        frmPB.CloseProgressBar()

    End Sub

    ''' <summary>
    ''' Launches the external editor with a wait cursor; exceptions rethrown by
    ''' ExternalHTMLEditorLaunch are not caught here.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        Me.Cursor = Cursors.WaitCursor
        ExternalHTMLEditorLaunch()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Saves txtSource to a temp .aspx file, opens it in the program associated with .aspx, and
    ''' watches that file so edits can come back to the form.
    ''' </summary>
    Private Sub ExternalHTMLEditorLaunch()
        Try

            Dim rtb As RichTextBox = txtSource
            Dim blnAppend As Boolean = False
            Dim strText As String = ""

            ' GetTempFileName creates an empty uniquely named .tmp file and returns its path. Only
            ' the new path with .aspx is written below, so the .tmp file is left as it is.
            Dim strFilePath As String = IO.Path.GetTempFileName
            ' Every occurrence of the extension text in the path is replaced, for example
            ' C:\T\tmp1A2.tmp becomes C:\T\tmp1A2.aspx.
            strFilePath = strFilePath.Replace(IO.Path.GetExtension(strFilePath), ".aspx")
            Dim strFilePathDirectoryName As String
            strFilePathDirectoryName = IO.Path.GetDirectoryName(strFilePath)
            strText = rtb.Text.Trim
            ' The text is trimmed and written as UTF-8, replacing any earlier content because
            ' append is False.
            My.Computer.FileSystem.WriteAllText(strFilePath, strText, blnAppend, System.Text.Encoding.UTF8)
            ' The file is opened with the shell association, and the source text is also passed as
            ' the argument string.
            System.Diagnostics.Process.Start(strFilePath, strText)

            ' Stored so HandleSetHTML knows which text box receives the edited HTML; it must be
            ' set before that method runs.
            mobj_TextBoxToReceiveHTML = rtb

            ' The watcher watches only this file name in its folder, so other temp files do not
            ' raise events.
            Dim objFSW As New IO.FileSystemWatcher(strFilePathDirectoryName, IO.Path.GetFileName(strFilePath))

            ' Add event handlers.
            objFSW.EnableRaisingEvents = True
            ' Changed, Created and Deleted all go to FileSystemWatcher1_Changed, which must tell
            ' these cases apart if it needs to.
            AddHandler objFSW.Changed, AddressOf FileSystemWatcher1_Changed
            AddHandler objFSW.Created, AddressOf FileSystemWatcher1_Changed
            AddHandler objFSW.Deleted, AddressOf FileSystemWatcher1_Changed

        Catch ex As Exception
            ' Rethrown to the caller, so errors here are not recorded by this method.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the whole text of the box stored by ExternalHTMLEditorLaunch with the given HTML.
    ''' </summary>
    Private Sub HandleSetHTML(ByVal HTML As String)
        Try
            ' If ExternalHTMLEditorLaunch never ran, the field is Nothing and this line throws,
            ' and the exception is rethrown to the caller.
            mobj_TextBoxToReceiveHTML.Text = HTML

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
