' Handles the template editor's menu commands for its source text, plus the prompt shown when the
' HTML file changes on disk. Most handlers read or rewrite txtSource, the shared editing buffer.
' They insert web control tags at the caret, swap tags, change case, undo, redo and find. The
' flags mbol_IntialWebFileLoading and mbol_LocalFileHasChanges work together so that text set
' during the initial load is not counted as a local edit. In many handlers a failure becomes an
' IG_Error record plus an error message box instead of propagating.
Imports BelreNo
Imports System.Collections
Imports System.IO
Imports System.Web.HttpUtility
Imports ElsaRo

Partial Public Class frmTemplateManager
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Signature used to pass new HTML text onto the text box's UI thread;
    ''' FileSystemWatcher1_Changed wraps HandleSetHTML in it.
    ''' </summary>
    Public Delegate Sub SetHTMLDelegate(ByVal HTML As String)

    ''' <summary>
    ''' Runs when the watched HTML file changes on disk. The user is asked first, and on Yes the
    ''' whole file at e.FullPath replaces the target text box's contents. File watcher events can
    ''' arrive on a worker thread, so the text box is set directly only when InvokeRequired is
    ''' False.
    ''' </summary>
    Private Sub FileSystemWatcher1_Changed(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs)
        Try
            Dim objResult As System.Windows.Forms.DialogResult = MessageBox.Show("The HTML was modified outside of SyvaTix.  Would you like to load the changed HTML?", "Message", MessageBoxButtons.YesNo)
            If objResult = Windows.Forms.DialogResult.Yes Then
                Dim myString As String
                myString = My.Computer.FileSystem.ReadAllText(e.FullPath)
                If mobj_TextBoxToReceiveHTML.InvokeRequired Then
                    Dim obj_SetHTMLDelegate As New SetHTMLDelegate(AddressOf HandleSetHTML)
                    ' Invoke runs HandleSetHTML on the text box's own thread and waits until it
                    ' finishes.
                    mobj_TextBoxToReceiveHTML.Invoke(obj_SetHTMLDelegate, myString)
                Else
                    mobj_TextBoxToReceiveHTML.Text = myString
                End If
            End If
        Catch ex As Exception
            ' Any failure is packed into an IG_Error with the current user, catalog, stack trace,
            ' inner exception text and form name, then recorded and shown; the same block recurs
            ' in the other handlers below.
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If (ex.InnerException IsNot Nothing) Then
                objError.InnerException = ex.InnerException.ToString()
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#Region "txtSource_TextChanged"

    Private Sub txtSource_TextChanged(sender As Object, e As System.EventArgs) Handles txtSource.TextChanged
        ' While the initial web file load is running, text changes come from the load itself, so
        ' the dirty flag is cleared rather than set; after that, every edit marks the file as
        ' changed.
        If mbol_IntialWebFileLoading = False Then
            mbol_LocalFileHasChanges = True
        Else
            mbol_LocalFileHasChanges = False
        End If
    End Sub

#End Region
#Region "MenuItem66_Click"

    ''' <summary>
    ''' Inserts a ContentRotator tag in place of any selection, using the ID that GetWebControlID
    ''' produces for that control name.
    ''' </summary>
    Private Sub MenuItem66_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem66.Click, MenuItem108.Click

        Dim strControlName As String = "ContentRotator"
        Dim objContentRotatorDialog As New frmWebContentRotatorDialog
        objContentRotatorDialog.ControlID = GetWebControlID(strControlName)
        If objContentRotatorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtSource.SelectedText = objContentRotatorDialog.HTMLTag
        End If

        ' This call is made whether or not the dialog returned OK; the path passed is
        ' ContentRotator.ascx under mstr_WebsiteRootFolder.
        InsertWebControlTagPageDeclarationIfNecessary(strControlName, mstr_WebsiteRootFolder & "/WCControls/WCWebContent/ContentRotator.ascx")

    End Sub

#End Region
#Region "MenuItem82_Click"

    Private Sub MenuItem82_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem82.Click, MenuItem134.Click
        Try
            ' The wait cursor is reset to the default only after ShowInSelvaTix returns without
            ' throwing.
            Me.Cursor = Cursors.WaitCursor
            Dim objWebControlProperties As New frmWebControlPropeties
            objWebControlProperties.ShowInSelvaTix()
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If (ex.InnerException IsNot Nothing) Then
                objError.InnerException = ex.InnerException.ToString()
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region
#Region "MenuItem85_Click"

    Private Sub MenuItem85_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem85.Click, MenuItem141.Click
        txtSource.Undo()
    End Sub

#End Region
#Region "MenuItem86_Click"

    Private Sub MenuItem86_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem86.Click, MenuItem142.Click
        ' Undo and Redo act on txtSource's own history; the paired menu items share these
        ' handlers.
        txtSource.Redo()
    End Sub

#End Region
#Region "MenuItem87_Click"

    Private Sub MenuItem87_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem87.Click, MenuItem144.Click
        Dim objFindDialog As New frmFindDialog
        ' The find dialog receives the txtSource control itself, and ShowDialog blocks until the
        ' dialog closes.
        objFindDialog.TextBoxObject = txtSource
        objFindDialog.ShowDialog()
    End Sub

#End Region
#Region "MenuItem90_Click"

    ''' <summary>
    ''' Opens the menu find-and-replace dialog scoped to the selected tree node's menu and all of
    ''' its submenus. The node's Tag holds the menu ID and is converted with CInt. If no node is
    ''' selected, nothing happens.
    ''' </summary>
    Private Sub MenuItem90_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem90.Click
        Try
            Dim iIDXhash As Int32
            Dim intSelectedMenuID As Int32
            Dim listSubMenus As ArrayList
            If Not tvWebMenu.SelectedNode Is Nothing Then
                Dim objIgWebMenu As New IG_WebMenu
                intSelectedMenuID = CInt(tvWebMenu.SelectedNode.Tag)
                ' The True argument is passed through to GetAllSubMenuIDs; the ArrayList it
                ' returns is walked below.
                listSubMenus = objIgWebMenu.GetAllSubMenuIDs(intSelectedMenuID, True)
                Dim objFindAndReplace As New frmWebMenuFindAndReplace

                'add the selected menu to the find criteria
                objFindAndReplace.AddMenuID(intSelectedMenuID)
                objFindAndReplace.lblTitle.Text = "Find and replace in:  " & tvWebMenu.SelectedNode.Text
                'add all of the submenus to the find criteria
                For Each iIDXhash In listSubMenus
                    objFindAndReplace.AddMenuID(iIDXhash)
                Next
                objFindAndReplace.ShowDialog()
            End If
        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If (ex.InnerException IsNot Nothing) Then
                objError.InnerException = ex.InnerException.ToString()
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
#End Region
#Region "MenuItem91_Click"

    ''' <summary>
    ''' The control name chosen in the tag dialog drives both the generated ID and the tag text. The
    ''' dialog's URL feeds the page declaration, which is attempted only after OK.
    ''' </summary>
    Private Sub MenuItem91_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem91.Click, MenuItem132.Click

        Me.Cursor = Cursors.WaitCursor

        Dim objControlTagDialog As New frmWebControlTagDialog
        If objControlTagDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim strControlID As String = GetWebControlID(objControlTagDialog.SelectedControlName)
            txtSource.SelectedText = objControlTagDialog.GetHTMLTag(strControlID)

            InsertWebControlTagPageDeclarationIfNecessary(objControlTagDialog.SelectedControlName, objControlTagDialog.URL)
        End If

        Me.Cursor = Cursors.Default

    End Sub

#End Region
#Region "MenuItem93_Click"

    ''' <summary>
    ''' Hands the full source to the tag editor. On OK, String.Replace swaps every occurrence of the
    ''' old tag for the new one. When the old tag is absent, the user may instead insert the new tag
    ''' at the caret, replacing any selection.
    ''' </summary>
    Private Sub MenuItem93_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem93.Click, MenuItem133.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim objASPXHTML As New frmWebControlTagEditor
            objASPXHTML.ASPXHTML = txtSource.Text
            Dim objResult As System.Windows.Forms.DialogResult = objASPXHTML.ShowDialog()
            If objResult = Windows.Forms.DialogResult.OK Then
                If txtSource.Text.Contains(objASPXHTML.OldWebControlTag) = True Then
                    txtSource.Text = txtSource.Text.Replace(objASPXHTML.OldWebControlTag, objASPXHTML.NewWebControlTag)
                Else
                    Dim objResult2 As System.Windows.Forms.DialogResult = MessageBox.Show("Cannot find the HTML Tag " & objASPXHTML.OldWebControlTag & ".  Would you like to insert the new HTML tag at the cursor location anyway?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If objResult2 = Windows.Forms.DialogResult.Yes Then
                        txtSource.SelectedText = objASPXHTML.NewWebControlTag
                    End If
                End If
            End If
        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If (ex.InnerException IsNot Nothing) Then
                objError.InnerException = ex.InnerException.ToString()
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Placed after the Try block, so the default cursor returns after success and after an
        ' error alike.
        Me.Cursor = Cursors.Default

    End Sub

#End Region
#Region "GetSelectedWebControlHTMLTag"

    ''' <summary>
    ''' Finds the web control tag around the caret and opens the tag dialog with its control name
    ''' set for editing. It searches backward from the caret for the last "&lt;UC", then forward
    ''' from there for "&lt;/UC" and the next "&gt;". It compares upper-cased copies, so the match
    ''' ignores case. The positions mix zero-based IndexOf results with one-based Mid arguments.
    ''' </summary>
    Private Function GetSelectedWebControlHTMLTag() As String

        Try
            Dim intCaretSelectionStart As Int32 = txtSource.SelectionStart

            Dim strBeforeCaret As String = Strings.Left(txtSource.Text, intCaretSelectionStart)
            Dim strAfterCaret As String = Mid(txtSource.Text, intCaretSelectionStart)

            ' With text "ab<uc:X></uc:X>cd" and the caret at 5, strBeforeCaret is "ab<uc", so this
            ' is 2. Mid(text, 2) is then "b<uc:X></uc:X>cd", where "</UC" sits at 7, giving an
            ' absolute value of 9.
            Dim intStart_UC_Tag As Int32 = strBeforeCaret.ToUpper.LastIndexOf("<UC")
            ' If no "<UC" precedes the caret, the start is -1 and Mid throws for a start below 1,
            ' so the Catch block reports it.
            Dim intPosition_Of_CLOSING_UC_Tag_Relative_To_Beginning_Of_UC_Tag As Int32 = Mid(txtSource.Text, intStart_UC_Tag).ToUpper.IndexOf("</UC")
            Dim intAbsolute_Position_Of_Closing_UC_Tag As Int32 = intStart_UC_Tag + intPosition_Of_CLOSING_UC_Tag_Relative_To_Beginning_Of_UC_Tag

            Dim intPosition_Of_Right_AngleBracket As Int32 = Mid(txtSource.Text, intAbsolute_Position_Of_Closing_UC_Tag).ToUpper.IndexOf(">")

            Dim strWebControlTag As String = Mid(txtSource.Text, intStart_UC_Tag, intAbsolute_Position_Of_Closing_UC_Tag + intPosition_Of_Right_AngleBracket)

            Dim objIG_WebContent As New IG_WebContent
            Dim objControlTagDialog As New frmWebControlTagDialog
            ' The control name is pulled from the cut tag text by
            ' GetWebControlNameFromFullHTMLTag; the dialog's result is not inspected.
            objControlTagDialog.EditControlName = objIG_WebContent.GetWebControlNameFromFullHTMLTag(strWebControlTag)
            objControlTagDialog.ShowDialog()

        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If (ex.InnerException IsNot Nothing) Then
                objError.InnerException = ex.InnerException.ToString()
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function


#End Region
#Region "MenuItem94_Click"

    Private Sub MenuItem94_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem94.Click, MenuItem146.Click
        ' A selection made only of whitespace counts as none, so the whole text is converted;
        ' selecting two spaces, for example, lowercases the entire document.
        If Not txtSource.SelectedText.Trim = "" Then
            txtSource.SelectedText = txtSource.SelectedText.ToLower
        Else
            txtSource.Text = txtSource.Text.ToLower
        End If
    End Sub

#End Region
#Region "MenuItem95_Click"

    Private Sub MenuItem95_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem95.Click, MenuItem147.Click
        ' Same rule as the lowercase handler above, converting to upper case instead.
        If Not txtSource.SelectedText.Trim = "" Then
            txtSource.SelectedText = txtSource.SelectedText.ToUpper
        Else
            txtSource.Text = txtSource.Text.ToUpper
        End If
    End Sub

#End Region
#Region "MenuItem96_Click"
    Private Sub MenuItem96_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem96.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim objIG_WebMenu As New IG_WebMenu
            ' The sitemap XML is written to a fixed name in the temp folder and overwritten on
            ' each run, because append is False. It is then opened with whatever program the shell
            ' associates with .sitemap.
            Dim strFileName As String = System.IO.Path.GetTempPath & "\web" & ".sitemap"
            Dim myString As String = ""
            myString = objIG_WebMenu.GetWebMenuSiteMapXML()

            My.Computer.FileSystem.WriteAllText(strFileName, myString, False)
            Process.Start(strFileName)

        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If (ex.InnerException IsNot Nothing) Then
                objError.InnerException = ex.InnerException.ToString()
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
#End Region
#Region "MenuItem98_Click"

    Private Sub MenuItem98_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem98.Click, MenuItem103.Click
        Try
            ' The whole source goes through the HTML editor command, and its return value replaces
            ' txtSource.Text in full. When that text differs, txtSource_TextChanged fires and
            ' marks the file as changed.
            txtSource.Text = WC_WindowsFormApplication.GetWPFCommandObject.HTMLEditor_EditHTML(txtSource.Text)

        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If (ex.InnerException IsNot Nothing) Then
                objError.InnerException = ex.InnerException.ToString()
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region


End Class
