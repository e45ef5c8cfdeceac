' Lets the user edit a local temporary copy of a remote web file in txtSource and upload it back
' through _apiFileSystemClient. It also browses the remote file tree, uploads arbitrary local
' files, turns dragged .ascx nodes into user-control tags with unused IDs, and fills the
' insert-image and insert-content menus from the WebContent table. State shared across handlers
' includes mstr_LocalTempFileName (the file being edited), mbol_LocalFileHasChanges (the
' unsaved-changes prompt) and tvWebFiles.SelectedNode, which MouseDown sets before a drag starts
' and DragDrop reads afterwards. Private helpers rethrow their exceptions to the calling handler.
' Most handlers then record the error through IG_Error and show the message.
Imports System.IO
Imports System.Text
Imports WelviNo
Imports TeltaTia

Partial Public Class frmTemplateManager
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Writes FileText to the temp file, then uploads that file to lblCurrentDirectory plus the
    ''' temp file's own name. When no temp file name is set, it only shows a message and returns
    ''' normally, so callers carry on as if the save succeeded. The sleep blocks the UI thread for
    ''' the whole 2.5 seconds.
    ''' </summary>
    Private Sub SaveLocalFileAndSendToServer(ByVal FileText As String)
        Try
            If mstr_LocalTempFileName.Trim <> "" Then
                'Sleep for 2.5 seconds to allow the open file dailog window to vanish from existance. Prevents an unknown lock the remains while the window is visible.
                Threading.Thread.Sleep(2500)
                'Local File SHOULD no longer be locked
                SaveLocalFile(FileText)
                ' The remote name takes only the file part of the local path. A temp file
                ' "C:\temp\home.aspx" with lblCurrentDirectory "site/callanix" gives
                ' "site/callanix/home.aspx".
                Dim strRemoteFilePath As String = lblCurrentDirectory.Text & "/" & Path.GetFileName(mstr_LocalTempFileName)

                Dim ApiResponse = _apiFileSystemClient.UploadCALLANIXFile(mstr_LocalTempFileName, strRemoteFilePath)

                'Cleanup and Refresh
                mbol_LocalFileHasChanges = False
                ' The flag is reset only after the upload returns. If the write or the upload
                ' throws, the True set by SaveLocalFile remains, and MenuItem1_Click will prompt
                ' again.
                PreviewWebFile("")
            Else
                System.Windows.Forms.MessageBox.Show("There is no currently selected file", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Marks the file as changed before writing, so the flag is True even when the write fails. The
    ''' False argument overwrites the whole file instead of appending to it.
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
    ''' Only the extension decides. "callanix\home.aspx" counts as a file and "callanix\images" as a
    ''' directory. A folder named "v1.2" counts as a file, and an extensionless file counts as a
    ''' directory.
    ''' </summary>
    Public Function NodeIsDirectory(ByVal NodeFullPath As String) As Boolean
        ' Starts as True, so any path without an extension, including one that makes
        ' Path.GetExtension throw, is not reported as a file.
        Dim bolReturn As Boolean = True
        Try
            If Path.GetExtension(NodeFullPath) <> "" Then
                bolReturn = False
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return bolReturn
    End Function


    ''' <summary>
    ''' Makes the expanded node the selected one, then rebuilds its children from the server on
    ''' every expand. Setting SelectedNode raises AfterSelect, which refreshes the upload directory
    ''' box and the info text for that node.
    ''' </summary>
    Private Sub tvWebFiles_AfterExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvWebFiles.AfterExpand
        Me.Cursor = Cursors.WaitCursor
        Try
            ' clear expand node's children
            e.Node.TreeView.SelectedNode = e.Node
            ' The children are removed first so the call below fills an empty list rather than
            ' adding to the old entries.
            e.Node.Nodes.Clear()

            If (tvWebFiles.SelectedNode IsNot Nothing) Then
                GetWebFilesInDirectoryNode(tvWebFiles.SelectedNode.FullPath, tvWebFiles.SelectedNode)
            End If
        Catch ex As Exception
            'Record Error
            Dim Err = New IG_Error
            ' Error logging and display block, repeated in most handlers here: it records time,
            ' user, database, stack trace, message, inner exception and form name, then shows the
            ' message. Exceptions rethrown by the private helpers end up in blocks like this one.
            Err.ErrorDate = DateTime.Now.ToString
            Err.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            Err.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            Err.StackTrace = ex.StackTrace
            Err.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                Err.InnerException = ex.InnerException.ToString()
            End If
            Err.FormName = Me.Name
            Err.RecordError()
            System.Windows.Forms.MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            'End Record Error
        End Try
        ' This line sits after the Try block, so the cursor is reset whether or not an error was
        ' caught.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Loads the selected file from the server into the editor. If there are unsaved changes,
    ''' Cancel aborts, Yes saves and uploads first, and No loads without saving.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGetWebFile.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If mbol_LocalFileHasChanges Then
                Dim result As DialogResult = MessageBox.Show("Would you Like To save your changes?", "Message", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                If result = DialogResult.Cancel Then
                    Exit Sub
                ElseIf result = DialogResult.Yes Then
                    SaveLocalFileAndSendToServer(txtSource.Text.Trim())
                End If
            End If
            ' Uses the same extension rule as NodeIsDirectory, but applied to the node text. A
            ' node without an extension is treated as a folder and refused.
            If Path.GetExtension(tvWebFiles.SelectedNode.Text) <> "" Then
                ' TreeView FullPath uses backslashes, so the parent folder path is converted to
                ' forward slashes. For example, "site\callanix" becomes "site/callanix".
                LoadWebFile((tvWebFiles.SelectedNode.Parent.FullPath).Replace("\", "/"), tvWebFiles.SelectedNode.Text, "")
            Else
                System.Windows.Forms.MessageBox.Show("Please Select a valid file, Not a directory To download", "message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            'Record Error
            Dim Err = New IG_Error
            Err.ErrorDate = DateTime.Now.ToString
            Err.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            Err.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            Err.StackTrace = ex.StackTrace
            Err.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                Err.InnerException = ex.InnerException.ToString()
            End If
            Err.FormName = Me.Name
            Err.RecordError()
            System.Windows.Forms.MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            'End Record Error
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Handles two menu items. The wait cursor is shown only while the external editor launch call
    ''' runs.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click, MenuItem102.Click
        Me.Cursor = Cursors.WaitCursor
        ExternalHTMLEditorLaunch()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Handles two menu items. After confirmation, the trimmed editor text is saved and uploaded,
    ''' and the preview is reloaded completely.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click, MenuItem97.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim result As DialogResult = MessageBox.Show("Are you sure you want To save your changes?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = DialogResult.Yes Then
                ' Trim means leading and trailing whitespace in the editor is not written to the
                ' file.
                SaveLocalFileAndSendToServer(txtSource.Text.Trim)
                MessageBox.Show("Changes Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                wbPreview.Refresh(WebBrowserRefreshOption.Completely)
            End If
        Catch ex As Exception
            'Record Error
            Dim Err = New IG_Error
            Err.ErrorDate = DateTime.Now.ToString
            Err.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            Err.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            Err.StackTrace = ex.StackTrace
            Err.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                Err.InnerException = ex.InnerException.ToString()
            End If
            Err.FormName = Me.Name
            Err.RecordError()
            System.Windows.Forms.MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            'End Record Error
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub TabControl1_SelectTabChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor
        Try
        Catch ex As Exception
            'Record Error
            Dim Err = New IG_Error
            Err.ErrorDate = DateTime.Now.ToString
            Err.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            Err.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            Err.StackTrace = ex.StackTrace
            Err.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                Err.InnerException = ex.InnerException.ToString()
            End If
            Err.FormName = Me.Name
            Err.RecordError()
            System.Windows.Forms.MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            'End Record Error
        End Try
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Selects the node under the mouse for either button, so both the context menu and a drag act
    ''' on the clicked node rather than the previous selection.
    ''' </summary>
    Private Sub tvWebFiles_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles tvWebFiles.MouseDown
        Try
            If tvWebFiles.GetNodeAt(e.X, e.Y) IsNot Nothing Then
                tvWebFiles.SelectedNode = tvWebFiles.GetNodeAt(e.X, e.Y)

                If e.Button = MouseButtons.Right Then
                    ' .ascx controls cannot be fetched through the Get menu item, whatever the
                    ' case of the extension.
                    If Path.GetExtension(tvWebFiles.GetNodeAt(e.X, e.Y).Text).ToUpper.Trim() = ".ASCX" Then
                        mnuGetWebFile.Enabled = False
                    Else
                        mnuGetWebFile.Enabled = True
                    End If

                    ' The test runs on the upper-cased path with forward slashes, so any folder
                    ' below the root named WCControls, in any case, disables New Template Page for
                    ' itself and everything under it. A root node matches only if its own text
                    ' holds "/WCCONTROLS".
                    If tvWebFiles.GetNodeAt(e.X, e.Y).FullPath.Replace("\", "/").ToUpper().IndexOf("/WCCONTROLS") >= 0 Then
                        mnuNewTemplatePage.Enabled = False
                    Else
                        mnuNewTemplatePage.Enabled = True
                    End If
                Else
                End If

                If (e.Button = MouseButtons.Left) Then
                    If Path.GetExtension(tvWebFiles.GetNodeAt(e.X, e.Y).Text).ToUpper.Trim() = ".ASCX" Then
                        ' A control drag starts only when a file is open, meaning lblCurrentFile
                        ' is neither blank nor "[NONE]" in any case.
                        If lblCurrentFile.Text <> "" And lblCurrentFile.Text.ToUpper.Trim <> "[NONE]" Then
                            ' The drag carries a plain string. txtSource_DragEnter accepts it as a
                            ' copy, and txtSource_DragDrop inserts it.
                            tvWebFiles.DoDragDrop(GetWebControlTag(tvWebFiles.SelectedNode.Text), DragDropEffects.Copy)
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            'Record Error
            Dim Err = New IG_Error
            Err.ErrorDate = DateTime.Now.ToString
            Err.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            Err.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            Err.StackTrace = ex.StackTrace
            Err.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                Err.InnerException = ex.InnerException.ToString()
            End If
            Err.FormName = Me.Name
            Err.RecordError()
            System.Windows.Forms.MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            'End Record Error
        End Try
    End Sub

    Private Sub cmdRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdRefresh.Click
        wbPreview.Refresh(WebBrowserRefreshOption.Completely)
    End Sub


    ''' <summary>
    ''' The dialog result is not checked. The text box receives whatever FileName holds once the
    ''' dialog closes.
    ''' </summary>
    Private Sub cmdFileLookUp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdFileLookUp.Click
        OpenFileDialog1.ShowDialog()
        txtLocalFileToUpload.Text = OpenFileDialog1.FileName
    End Sub


    ''' <summary>
    ''' Root nodes are skipped, leaving the upload box and info text unchanged. For a file the
    ''' upload target is its parent folder, and for a folder it is the folder itself.
    ''' </summary>
    Private Sub tvWebFiles_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles tvWebFiles.AfterSelect
        Try
            If e.Node.Parent IsNot Nothing Then
                If Not NodeIsDirectory(e.Node.FullPath) Then
                    ' For example, "site\callanix\home.aspx" puts "site/callanix" in the upload
                    ' box.
                    txtDirectoryToUploadLoadlFileTo.Text = (e.Node.Parent.FullPath).Replace("\", "/")
                Else
                    txtDirectoryToUploadLoadlFileTo.Text = (e.Node.FullPath).Replace("\", "/")

                End If
                txtWebFileInfo.Text = GetWebFileInfoText(e.Node)
            Else
                e.Node.FullPath.Replace("\", "/")
            End If
        Catch ex As Exception
            'Record Error
            Dim Err = New IG_Error
            Err.ErrorDate = DateTime.Now.ToString
            Err.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            Err.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            Err.StackTrace = ex.StackTrace
            Err.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                Err.InnerException = ex.InnerException.ToString()
            End If
            Err.FormName = Me.Name
            Err.RecordError()
            System.Windows.Forms.MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            'End Record Error
        End Try
    End Sub


    ''' <summary>
    ''' The validation failures are thrown as exceptions, so their messages reach the user through
    ''' the error block below and are also recorded.
    ''' </summary>
    Private Sub cmdUploadLoacalFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdUploadLoacalFile.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim result As DialogResult = MessageBox.Show("Are you sure you want to upload this local file?", "message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = DialogResult.Yes Then
                If txtDirectoryToUploadLoadlFileTo.Text.Trim() = "" Then
                    Throw New Exception("Please enter a valid remote directory to upload to.")
                End If
                If txtLocalFileToUpload.Text.Trim() = "" Then
                    Throw New Exception("Please enter a valid local file to upload.")
                End If
                ' The existence check uses the untrimmed text, while the remote name below uses
                ' the trimmed text.
                Dim FileExists As IO.FileInfo = New System.IO.FileInfo(txtLocalFileToUpload.Text)
                If Not FileExists.Exists Then
                    Throw New Exception("Please enter a valid local file to upload.")
                End If
                ' The remote folder comes from lblCurrentDirectory. The directory box above is
                ' only checked for being non-blank.
                Dim strRemoteFilePath As String = lblCurrentDirectory.Text & "/" & Path.GetFileName(txtLocalFileToUpload.Text.Trim)

                _apiFileSystemClient.UploadCALLANIXFile(txtLocalFileToUpload.Text, strRemoteFilePath)

                txtLocalFileToUpload.Text = ""
                System.Windows.Forms.MessageBox.Show("File Uploaded.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' After a successful upload, the selected node's children are reloaded so the new
                ' file can appear in the tree.
                If (tvWebFiles.SelectedNode IsNot Nothing) Then
                    GetWebFilesInDirectoryNode(tvWebFiles.SelectedNode.FullPath, tvWebFiles.SelectedNode)
                End If
            End If
        Catch ex As Exception
            'Record Error
            Dim Err = New IG_Error
            Err.ErrorDate = DateTime.Now.ToString
            Err.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            Err.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            Err.StackTrace = ex.StackTrace
            Err.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                Err.InnerException = ex.InnerException.ToString()
            End If
            Err.FormName = Me.Name
            Err.RecordError()
            System.Windows.Forms.MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            'End Record Error
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Cut is a copy to the clipboard followed by replacing the selection with nothing. Each edit
    ''' handler serves two menu items.
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click, MenuItem136.Click
        ' cut
        System.Windows.Forms.Clipboard.SetText(txtSource.SelectedText)
        txtSource.SelectedText = ""
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click, MenuItem137.Click
        ' copy
        System.Windows.Forms.Clipboard.SetText(txtSource.SelectedText)
    End Sub

    ''' <summary>
    ''' Replaces the current selection, or inserts at the caret when nothing is selected.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click, MenuItem138.Click
        ' paste
        txtSource.SelectedText = System.Windows.Forms.Clipboard.GetText(TextDataFormat.Text)
    End Sub

    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click, MenuItem139.Click
        ' select all
        txtSource.SelectAll()
    End Sub


    ''' <summary>
    ''' Builds an ASP.NET user-control tag from a control file name. The name is upper-cased and its
    ''' extension removed, and an unused numbered ID comes from GetWebControlID.
    ''' </summary>
    Private Function GetWebControlTag(ByVal WebControlFileName As String) As String
        Dim strTag As String = ""
        Try
            'Given a filename, ie:5420 Ascx, this function should return
            '<uc1:ILM_5420 id="ILM_54201" runat="server"></uc1:ILM_5420>
            Dim strControlName As String = WebControlFileName.ToUpper().Replace(Path.GetExtension(WebControlFileName.ToUpper()).ToUpper(), "")
            Dim strQuote As String = """"

            ' For "nav.ascx" with no id="NAV1" in the editor, this gives <uc1:NAV id="NAV1"
            ' runat="server"></uc1:NAV>.
            strTag = "<uc1:" + strControlName + " id=" + strQuote + GetWebControlID(strControlName) + strQuote + " runat=" + strQuote + "server" + strQuote + "></uc1:" + strControlName + ">"
        Catch ex As Exception
            Throw ex
        End Try
        Return strTag
    End Function

    ''' <summary>
    ''' Returns the control name followed by the smallest number from 1 upward whose ID="NameN" does
    ''' not yet occur in the editor text. The search ignores case.
    ''' </summary>
    Private Function GetWebControlID(ByVal ControlName As String) As String
        Dim strControlID As String = ""
        Try
            Dim strControlName As String = ControlName
            Dim strExtension As String = Path.GetExtension(ControlName)
            ' Strips an extension if the caller passes a full file name. GetWebControlTag already
            ' passes a name without .ASCX.
            If strExtension <> String.Empty Then
                strControlName = strControlName.ToUpper().Trim().Replace(strExtension.ToUpper().Trim(), "")
            End If

            Dim strQuote As String = """"
            Dim dblIDSuffix As Integer = 1

            Dim bolFoundID As Boolean = False
            ' Counts up until there is no match. With id="NAV1" and id="NAV2" present, the loop
            ' gives NAV3. With only id="NAV2" present, it gives NAV1. The closing quote in the
            ' search keeps ID="NAV12" from matching NAV1. Only the exact form ID="..." with no
            ' spaces is detected.
            While Not bolFoundID
                If txtSource.Text.Trim.ToUpper.IndexOf("ID=" + strQuote + strControlName.Trim.ToUpper + dblIDSuffix.ToString + strQuote) >= 0 Then
                    dblIDSuffix = dblIDSuffix + 1
                Else
                    bolFoundID = True
                End If
            End While

            strControlID = strControlName + dblIDSuffix.ToString
        Catch ex As Exception
            Throw ex
        End Try
        Return strControlID
    End Function


    ''' <summary>
    ''' Only string data is accepted. Setting the effect to None rejects the drop, so DragDrop is
    ''' not raised for other data.
    ''' </summary>
    Private Sub txtSource_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles txtSource.DragEnter
        If e.Data.GetDataPresent(DataFormats.StringFormat) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Inserts the dragged tag at the editor's current selection or caret, not at the mouse drop
    ''' point. It then asks for the page-level declaration for that control.
    ''' </summary>
    Private Sub txtSource_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles txtSource.DragDrop
        Dim strQuote As String = """"
        ' The control name is the selected tree node, which MouseDown set when the drag began.
        Dim strControlName As String = tvWebFiles.SelectedNode.Text.ToUpper().Trim
        Dim strString_toInsert As String = e.Data.GetData(DataFormats.StringFormat).ToString()

        ' For the WebContent control, the user picks a content record. Cancel, or an ID of 0 or
        ' less, inserts the tag unchanged.
        If strControlName.ToUpper().Trim.Contains("WEBCONTENT.ASCX") Then
            Dim frmContentPicker = New frmWebContentDialogPicker
            frmContentPicker.ShowDialog()
            If frmContentPicker.DialogResult = System.Windows.Forms.DialogResult.OK Then
                If (frmContentPicker.ContentID > 0) Then
                    Dim strControlId As String = "runat=" + strQuote + "server" + strQuote
                    ' The match relies on the lower-case runat="server" produced by
                    ' GetWebControlTag. For content 12 the tag becomes ...runat="server"
                    ' ContentID="12" ></uc1:WEBCONTENT>.
                    strString_toInsert = strString_toInsert.Replace(strControlId, strControlId & " ContentID=" & strQuote & frmContentPicker.ContentID.ToString & strQuote & " ")
                End If
            End If
        End If
        txtSource.SelectedText = strString_toInsert
        ' The declaration call gets the node's path in upper case with the FTP prefix removed.
        ' With prefix "ROOT/WWW", "root\www\callanix\nav.ascx" becomes "/CALLANIX/NAV.ASCX". It runs after
        ' the tag is inserted.
        InsertWebControlTagPageDeclarationIfNecessary(strControlName, (tvWebFiles.SelectedNode.FullPath).Replace("\", "/").ToUpper().Replace(mstr_FTPPathFromRootToCALLANIXFolder.ToUpper(), ""))

    End Sub

    ''' <summary>
    ''' Reloads the children of the selected node from the server.
    ''' </summary>
    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        Try
            GetWebFilesInDirectoryNode(tvWebFiles.SelectedNode.FullPath, tvWebFiles.SelectedNode)
        Catch ex As Exception
            'Record Error
            Dim Err = New IG_Error
            Err.ErrorDate = DateTime.Now.ToString
            Err.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            Err.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            Err.StackTrace = ex.StackTrace
            Err.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                Err.InnerException = ex.InnerException.ToString()
            End If
            Err.FormName = Me.Name
            Err.RecordError()
            System.Windows.Forms.MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            'End Record Error
        End Try
    End Sub

    ''' <summary>
    ''' Saves and uploads the editor text without the confirmation that MenuItem2_Click asks for.
    ''' </summary>
    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            SaveLocalFileAndSendToServer(txtSource.Text.Trim)
        Catch ex As Exception
            'Record Error
            Dim Err = New IG_Error
            Err.ErrorDate = DateTime.Now.ToString
            Err.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            Err.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            Err.StackTrace = ex.StackTrace
            Err.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                Err.InnerException = ex.InnerException.ToString()
            End If
            Err.FormName = Me.Name
            Err.RecordError()
            System.Windows.Forms.MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            'End Record Error
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the temp file in the program the shell associates with its extension.
    ''' </summary>
    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If mstr_LocalTempFileName <> "" Then
                ' Process.Start returns Nothing when no new process is started, such as when an
                ' already running program takes the file. WaitForInputIdle then blocks the form
                ' until the new program is ready for input.
                Dim objProcess As Process = System.Diagnostics.Process.Start(mstr_LocalTempFileName)
                If objProcess IsNot Nothing Then
                    objProcess.WaitForInputIdle()
                End If
            End If
        Catch ex As Exception
            'Record Error
            Dim Err = New IG_Error
            Err.ErrorDate = DateTime.Now.ToString
            Err.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            Err.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            Err.StackTrace = ex.StackTrace
            Err.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                Err.InnerException = ex.InnerException.ToString()
            End If
            Err.FormName = Me.Name
            Err.RecordError()
            System.Windows.Forms.MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            'End Record Error
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Turns a tree node into its web address under WebRoot. With the configured folder prefix
    ''' found in the node path, the part after the prefix and its separator follows WebRoot and a
    ''' "/". Otherwise, the whole node path is appended to WebRoot with no separator added.
    ''' </summary>
    Private Function GetFullHTTPPathOfNode(ByVal node As System.Windows.Forms.TreeNode) As String
        Dim strPath As String = ""
        Try
            If mstr_FTPPathFromRootToCALLANIXFolder.Trim() <> "" Then
                strPath = node.FullPath.ToUpper().Replace("\", "/")

                If strPath.ToUpper().IndexOf(mstr_FTPPathFromRootToCALLANIXFolder.Trim.ToUpper()) >= 0 Then
                    Dim intIndexOfFolder As Integer = mstr_FTPPathFromRootToCALLANIXFolder.Trim.ToUpper().Length
                    ' Position just past the prefix. With prefix "ROOT/WWW" and path
                    ' "ROOT/WWW/CALLANIX/HOME.ASPX", this gives 0 + 8 = 8. Substring(9) then skips the
                    ' separator and yields "CALLANIX/HOME.ASPX". The prefix is matched at its first
                    ' occurrence anywhere in the path.
                    Dim intIndexOfStartOfPathAfterFTPRootFolder As Integer = strPath.ToUpper().IndexOf(mstr_FTPPathFromRootToCALLANIXFolder.Trim.ToUpper()) + intIndexOfFolder
                    strPath = BelreNo.WC_ApplicationManager.ApplicationInstance.WebRoot.Trim.ToUpper() + "/" + strPath.Substring(intIndexOfStartOfPathAfterFTPRootFolder + 1)
                Else
                    ' Prefix configured but not in the path. For a WebRoot of "W" and a node
                    ' "callanix\home.aspx", this gives "WCALLANIX/HOME.ASPX" before lower-casing.
                    strPath = BelreNo.WC_ApplicationManager.ApplicationInstance.WebRoot.Trim.ToUpper.ToUpper.Trim + node.FullPath.ToUpper.Replace("\", "/")
                End If
            Else
                strPath = BelreNo.WC_ApplicationManager.ApplicationInstance.WebRoot.Trim.ToUpper.ToUpper.Trim + node.FullPath.ToUpper.Replace("\", "/")
            End If
            ' The whole result, WebRoot included, is returned in lower case. GetWebFileInfoText
            ' upper-cases it again for display.
            strPath = strPath.ToLower()
        Catch ex As Exception
            Throw ex
        End Try
        Return strPath
    End Function

    ''' <summary>
    ''' Builds the text for txtWebFileInfo. Any exception is swallowed, and the text built up to
    ''' that point, possibly empty, is returned.
    ''' </summary>
    Private Function GetWebFileInfoText(ByVal Node As TreeNode) As String
        Dim strb As New StringBuilder("")
        Try
            Dim intIndexOfCALLANIXFolder As Integer = 0
            ' Only paths containing "/CALLANIX" get info. Non-.ascx files show their web URL, and .ascx
            ' controls list "PropertyName - PropertyType" lines.
            If Node.FullPath.ToUpper.Contains("/CALLANIX") Then
                If Not Path.GetExtension(Node.Text.ToUpper.Trim).ToUpper.Trim = ".ASCX" Then
                    strb.Append("WEB URL:" & ControlChars.NewLine & GetFullHTTPPathOfNode(Node).ToUpper())
                Else
                    intIndexOfCALLANIXFolder = Node.FullPath.ToUpper.IndexOf("/CALLANIX")
                    ' A "/CALLANIX" found at position 0 gives no property list. The lookup key is the
                    ' path from "/CALLANIX" onward, for example "/CALLANIX/CONTROLS/NAV.ASCX".
                    If intIndexOfCALLANIXFolder > 0 Then
                        Dim strMainFolder As String = Node.FullPath.ToUpper.Substring(intIndexOfCALLANIXFolder)
                        ' Only the first table of the returned DataSet is read. Each row supplies
                        ' a PropertyName and a PropertyType.
                        Dim dsProperties As DataSet = BelreNo.WC_ApplicationManager.ApplicationInstance.WCWebControlService().GetWebControlProperties(strMainFolder)

                        If dsProperties.Tables.Count > 0 Then
                            For Each rowProperty As DataRow In dsProperties.Tables(0).Rows
                                ' Newlines go only between entries. Rows (Title, String) and
                                ' (Width, Integer) give "Title - String", a newline, then "Width -
                                ' Integer".
                                If Not strb.Length = 0 Then
                                    strb.Append(ControlChars.NewLine)
                                End If
                                strb.Append(rowProperty("PropertyName").ToString & " - " & rowProperty("PropertyType").ToString)
                            Next
                        End If

                    End If
                End If
            End If
        Catch ex As Exception
        End Try
        Return strb.ToString()
    End Function

    ''' <summary>
    ''' Rebuilds the Insert Image menu with one submenu per content type, each holding that type's
    ''' images. Clearing first means repeated calls do not duplicate entries.
    ''' </summary>
    Private Sub GetImagesToInsert()
        Try
            Me.mnuInsertImage.MenuItems.Clear()
            Dim db As New IG_Data("")
            ' Selects image content that either does not expire or expires later than now. When
            ' the first Settings row requires approval (1), only approved rows qualify. When no
            ' setting is found, it counts as 0 and approval is not needed. Any other setting value
            ' matches neither branch, so no rows come back. Sorting by type name is what lets the
            ' loop group rows by type.
            db.OpenDataReader("Select ContentID, ContentTitle, ISNULL((Select WebContentType.ContentType From WebContentType Where WebContentType.ContentTypeID = WebContent.ContentTypeID), '') as ContentType From WebContent Where ContentFormat = 'IMAGE' AND ((Expires = 0) OR (Expires = 1 And DateExpires > GetDate())) AND (((ISNULL((Select TOP 1 WebContent_RequireApproval From Settings), 0) = 0) or (ISNULL((Select TOP 1 WebContent_RequireApproval From Settings), 0) = 1 and Approved = 1) )) " & _
                             "Order By ISNULL((Select WebContentType.ContentType From WebContentType Where WebContentType.ContentTypeID = WebContent.ContentTypeID), ''), ContentTitle ASC")
            Dim mstr_ContentImageMenu As String = ""
            While db.DataReader.Read()
                ' A new submenu starts whenever the type differs from the previous row's, ignoring
                ' case and surrounding spaces. This gives one submenu per type only because rows
                ' arrive sorted by type.
                If mstr_ContentImageMenu.ToUpper.Trim <> db.DataReader.GetString(2).ToUpper.Trim Then
                    mobj_ContentImageMenuItem = New MenuItem(db.DataReader.GetString(2))
                    Me.mnuInsertImage.MenuItems.Add(mobj_ContentImageMenuItem)
                    mstr_ContentImageMenu = db.DataReader.GetString(2)
                End If

                Dim mobj_item As New MenuItem(db.DataReader.GetString(1))
                ' The ContentID is stored in Tag and read back by InsertMenuItemClick when the
                ' item is clicked.
                mobj_item.Tag = db.DataReader.GetInt32(0)
                AddHandler mobj_item.Click, AddressOf InsertMenuItemClick
                mobj_ContentImageMenuItem.MenuItems.Add(mobj_item)
            End While

            db.CloseDataReader()
            db.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Replaces the editor selection, or inserts at the caret, with the HTML image tag built for
    ''' the ContentID stored in the clicked item's Tag.
    ''' </summary>
    Private Sub InsertMenuItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim strItemText As String = CType(sender, System.Windows.Forms.MenuItem).Text.Trim
            Dim intWebContentID As Integer = CInt(CType(sender, System.Windows.Forms.MenuItem).Tag)
            Dim ImageTag As String = New IG_WebContent().GetWebContentImageHTMLTag(intWebContentID)
            txtSource.SelectedText = ImageTag
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Builds the same grouped menu as GetImagesToInsert, but for non-image content. Items are
    ''' wired to InsertWebContentMenuItemClick.
    ''' </summary>
    Private Sub GetWebContentRecordsToInsert()
        Try
            Me.mnuInsertWebContent.MenuItems.Clear()
            Dim db As New IG_Data("")
            ' Same filters and ordering as the image query, but with ContentFormat <> 'IMAGE'.
            ' Under SQL comparison rules, rows whose ContentFormat is NULL are excluded as well.
            db.OpenDataReader("Select ContentID, ContentTitle, ISNULL((Select WebContentType.ContentType From WebContentType Where WebContentType.ContentTypeID = WebContent.ContentTypeID), '') as ContentType From WebContent Where ContentFormat <> 'IMAGE' AND ((Expires = 0) OR (Expires = 1 And DateExpires > GetDate())) AND (((ISNULL((Select TOP 1 WebContent_RequireApproval From Settings), 0) = 0) or (ISNULL((Select TOP 1 WebContent_RequireApproval From Settings), 0) = 1 and Approved = 1) )) " & _
                             "Order By ISNULL((Select WebContentType.ContentType From WebContentType Where WebContentType.ContentTypeID = WebContent.ContentTypeID), ''), ContentTitle ASC")
            Dim mstr_ContentMenu As String = ""
            While db.DataReader.Read()
                If mstr_ContentMenu.ToUpper.Trim <> db.DataReader.GetString(2).ToUpper.Trim Then
                    mobj_ContentMenuItem = New MenuItem(db.DataReader.GetString(2))
                    Me.mnuInsertWebContent.MenuItems.Add(mobj_ContentMenuItem)
                    mstr_ContentMenu = db.DataReader.GetString(2)
                End If
                Dim mobj_item As New MenuItem(db.DataReader.GetString(1))
                mobj_item.Tag = db.DataReader.GetInt32(0)
                AddHandler mobj_item.Click, AddressOf InsertWebContentMenuItemClick
                mobj_ContentMenuItem.MenuItems.Add(mobj_item)
            End While
            db.CloseDataReader()
            db.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
