' Template manager form that browses the CALLANIX web folder through a file system client, loads a
' chosen file into a source editor or image box, and offers to save edits on close. On load,
' GetSetUp sets up context menus, picks the FTP root pair, fills the file tree from
' "/callanix/external" and loads images, content records and the web menu. The tree is filled by
' GetWebFilesList, which calls GetWebFilesInDirectoryNode, which passes each entry to
' AddWebDirectoryNode. AddWebDirectoryNode filters entries and gives each folder a blank child so
' it can be expanded. Loading a file downloads it to the temp folder and bolds user control tags
' in its text. Loading, clearing and closing share the form-level temp file name and
' unsaved-changes flag.
Imports System.ComponentModel
Imports System.IO
Imports WC_Shared.Data
Imports BelreNo
Imports Belbenix.DataStructure
Imports WC_Commerce_Library
Imports System.Web
Imports Belbenix.WebAPIClient.WebApi

Partial Public Class frmTemplateManager
    Inherits WC_WindowsForm

    Private Sub frmWebManager_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        GetSetUp()

    End Sub
    Private Sub frmWebManager_Close(sender As Object, e As System.EventArgs) Handles Me.Closed


        Try

        Catch ex As Exception

        End Try


    End Sub
    Private Sub frmWebManagerClosing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing
        ' The prompt appears only when the unsaved-changes flag is set. Cancel keeps the form
        ' open, Yes saves the trimmed source before closing, and No closes without saving.
        If mbol_LocalFileHasChanges = True Then
            Dim dr As DialogResult = MessageBox.Show("Would you like to save your changes?", "Message", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

            If dr = DialogResult.Cancel Then
                e.Cancel = True
            End If
            If dr = DialogResult.Yes Then
                SaveLocalFileAndSendToServer(txtSource.Text.Trim())
            End If
        End If
    End Sub

#Region " Set Up Procedures "
    Private Sub GetSetUp()
        Dim ws As New IG_WebUtilities
        Dim lip As New IG_ProgressBar()
        Dim l_Form_Setup As FormSetUp
        ' The progress bar opens before the Try and closes after it. The Catch logs and shows the
        ' error without rethrowing, so the bar also closes when setup fails.
        lip.ShowProgressBar()
        Try

            _apiFileSystemClient.SetLocalPathCALLANIXRoot(WC_ApplicationManager.ApplicationInstance.WebRootLocalPath)


            Me.tvWebFiles.ContextMenu = Me.ContextMenu1
            Me.txtSource.AllowDrop = True
            Me.txtSource.ContextMenu = Me.ContextMenu7
            Me.tvWebMenu.ContextMenu = Me.ContextMenu4
            Me.picImage.ContextMenu = Me.ContextMenu5
            Me.dgWebMenu.ContextMenu = Me.ContextMenu6

            l_Form_Setup = New FormSetUp
            l_Form_Setup.ApplyDefaults(Me)


            mstr_WebsiteRootFolder = ws.GetWebsiteRootFolder()
            mstr_WebRoot = WC_ApplicationManager.ApplicationInstance.WebRoot

            ' A non-blank FTPRoot2 takes priority. The root and its path to the CALLANIX folder are
            ' always taken from the same numbered pair, so they stay matched.
            If WC_ApplicationManager.ApplicationInstance.FTPRoot2.Trim <> "" Then
                mstr_FTPRoot = WC_ApplicationManager.ApplicationInstance.FTPRoot2
                mstr_FTPPathFromRootToCALLANIXFolder = WC_ApplicationManager.ApplicationInstance.FTPPathFromRootToCALLANIXFolder2
            Else
                mstr_FTPRoot = WC_ApplicationManager.ApplicationInstance.FTPRoot
                mstr_FTPPathFromRootToCALLANIXFolder = WC_ApplicationManager.ApplicationInstance.FTPpathFromRootToCALLANIXFolder
            End If


            ' Filling the tree sets the directory label to the backslash form
            ' "\callanix\external". The label is set back to the slash form at the end of setup.
            GetWebFilesList("/callanix/external")


            GetImagesToInsert()
            GetWebContentRecordsToInsert()
            GetWebMenu(True)


            ' Removes the second tab page. After this, index 1 in LoadWebFile refers to the page
            ' that was originally third.
            Me.TabControl1.TabPages.RemoveAt(1)
            ' When CMS is off, the tree view and grid view tabs are removed.
            If WC_ApplicationManager.ApplicationInstance.CMS = False Then
                Me.TabControl2.TabPages.Remove(tpTreeView)
                Me.TabControl2.TabPages.Remove(tpGridView)
            End If



            Me.lblCurrentDirectory.Text = "/callanix/external"

        Catch ex As Exception
            ' Records the date, user, database, stack trace, message, any inner exception and the
            ' form name before showing the message.
            Dim ewc As New IG_Error
            ewc.ErrorDate = Date.Now.ToString
            ewc.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ewc.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ewc.StackTrace = ex.StackTrace
            ewc.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                ewc.InnerException = ex.InnerException.ToString
            End If
            ewc.FormName = Me.Name
            ewc.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
        lip.CloseProgressBar()

    End Sub
#End Region
#Region " Web File Proceedures "
    Private Sub GetWebFilesList(ByVal IntialDirectory As String)
        Try

            Me.tvWebFiles.Nodes.Clear()
            ' The root node's text must stay the exact directory string, because
            ' AddWebDirectoryNode compares parent text to "/callanix/external".
            Dim ParentNode As New TreeNode(IntialDirectory)
            Me.tvWebFiles.Nodes.Add(ParentNode)

            Me.lblFTPRoot.Text = WC_ApplicationManager.ApplicationInstance.FTPRoot

            ' Only the root's direct children are listed here. Subfolders get a blank placeholder
            ' child instead of their contents.
            GetWebFilesInDirectoryNode(IntialDirectory, ParentNode)
        Catch ex As Exception
            Throw ex

        End Try


    End Sub
    Private Sub GetWebFilesInDirectoryNode(ByVal FTPChangeDirectoryTo As String, ByVal TreeNode As TreeNode)
        Try

            ' Clearing first removes the placeholder child and any earlier listing, so reloading a
            ' folder does not duplicate its entries.
            TreeNode.Nodes.Clear()
            ' The file system client is given backslash paths, for example "/callanix/external" becomes
            ' "\callanix\external".
            FTPChangeDirectoryTo = FTPChangeDirectoryTo.Replace("/", "\")

            Dim WebFileTreeNode As TreeNode

                Dim lWebFiles As List(Of TeltaTia.File.WC_FileSystemItem) = _apiFileSystemClient.GetCALLANIXFileSystemItems(FTPChangeDirectoryTo)
                ' A path with an extension is treated as a file, so the label shows only its
                ' folder. For example, "\callanix\external\index.aspx" shows "\callanix\external".
                If Path.GetExtension(FTPChangeDirectoryTo.ToLower) <> "" Then
                    Me.lblCurrentDirectory.Text = Path.GetDirectoryName(FTPChangeDirectoryTo.ToLower)

                Else
                    Me.lblCurrentDirectory.Text = FTPChangeDirectoryTo.ToLower
                End If

                For Each fsItem In lWebFiles
                If fsItem.IsDirectory = True Then

                    ' Folder names are shown in upper case and file names in lower case. Image
                    ' indexes 0 and 1 give a folder a different icon when it is selected.
                    WebFileTreeNode = New TreeNode(fsItem.ItemName.ToUpper())
                    WebFileTreeNode.ImageIndex = 0
                        WebFileTreeNode.SelectedImageIndex = 1

                        AddWebDirectoryNode(WebFileTreeNode, TreeNode)
                Else
                    ' The upper-cased extension picks the icon: 2 for .aspx, 3 for .ascx, 10 for
                    ' the listed image types and 4 for anything else.
                    Dim FileNamefileExtension As String = Path.GetExtension(fsItem.ItemName.ToUpper.Trim)

                    WebFileTreeNode = New TreeNode(fsItem.ItemName.ToLower())
                    Select Case FileNamefileExtension
                        Case ".ASPX"
                            WebFileTreeNode.ImageIndex = 2
                            WebFileTreeNode.SelectedImageIndex = 2
                        Case ".ASCX"
                            WebFileTreeNode.ImageIndex = 3
                            WebFileTreeNode.SelectedImageIndex = 3
                        Case ".GIF", ".JPEG", ".JPG", ".BMP", ".TIFF", ".PNG"
                            WebFileTreeNode.ImageIndex = 10
                            WebFileTreeNode.SelectedImageIndex = 10
                        Case Else
                            WebFileTreeNode.ImageIndex = 4
                            WebFileTreeNode.SelectedImageIndex = 4

                    End Select
                    AddWebDirectoryNode(WebFileTreeNode, TreeNode)

                End If
                Next


        Catch ex As Exception
            Throw ex
        Finally
        End Try

    End Sub
    Private Sub AddWebDirectoryNode(ByVal ChildNode As TreeNode, ByVal ParentNode As TreeNode)
        Try


            ' Folders and files are told apart only by whether the node text has an extension. A
            ' folder whose name contains a dot goes through the file filter and gets no
            ' placeholder child.
            Dim l_FileExtension As String = Path.GetExtension(ChildNode.Text).Trim.ToUpper()
            If l_FileExtension <> "" Then
                Select Case l_FileExtension
                    ' Source, project, configuration, schema and binary file types are left out of
                    ' the tree.
                    Case ".VB", ".CONFIG", ".ASAX", ".RESX", ".CD", ".SCC", ".VBPROJ", ".SLN", ".SLO", ".SUO", ".DLL", ".XSD", ".XSS", ".ASCX"
                        'Dont show excluded files
                        'Dont Add the node
                    Case Else
                        ParentNode.Nodes.Add(ChildNode)
                        ' Under the root, the selection moves only if a node is already selected.
                        ' In any other folder, each added file becomes selected in turn, so the
                        ' last file added ends up selected.
                        If ParentNode.Text.ToLower.Trim = "/callanix/external" Then
                            If Me.tvWebFiles.SelectedNode Is Nothing = False Then
                                Me.tvWebFiles.SelectedNode = ChildNode
                            End If
                        Else
                            Me.tvWebFiles.SelectedNode = ChildNode
                        End If

                End Select
            Else
                Dim AddNode As Boolean = True
                ' Folders whose names start with APP_ or WCWEBSERVICE are hidden. The check
                ' ignores case and surrounding spaces.
                If ChildNode.Text.Trim.ToUpper.StartsWith("APP_") Then
                    AddNode = False
                End If
                If ChildNode.Text.Trim.ToUpper.StartsWith("WCWEBSERVICE") Then
                    AddNode = False

                End If
                If AddNode = True Then

                    ParentNode.Nodes.Add(ChildNode)
                    ' The empty child gives the folder an expand marker.
                    ' GetWebFilesInDirectoryNode clears it when the folder's contents are loaded.
                    ChildNode.Nodes.Add("")
                End If
            End If
        Catch ex As Exception
            Throw ex
        Finally

        End Try
    End Sub

    Private Sub ClearCurrentTemplateFile()
        Try
            Me.lblCurrentFile.Text = "[none]"
            Me.lblCurrentDirectory.Text = "[none]"


            mstr_LocalTempFileName = ""
            ' With the change flag cleared, closing the form will not prompt to save.
            mbol_LocalFileHasChanges = False
            txtSource.Text = ""
            wbPreview.DocumentText = ""
            Me.txtURL.Text = ""
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub LoadWebFile(ByVal ChangeDirectoryTo As String, ByVal RemoteFileName As String, Optional ByVal QueryString As String = "")

        ' Marks that a load is in progress. The flag is set back to False only after the load
        ' finishes without an exception.
        mbol_IntialWebFileLoading = True
        Try
            ' Watcher events are switched off before the download writes the temp file.
            FileSystemWatcher1.EnableRaisingEvents = False
            Dim RemoteFileNameUpper As String
            ' The local copy is the temp folder plus the bare file name, so files with the same
            ' name from different folders share one temp path.
            mstr_LocalTempFileName = Path.GetTempPath + RemoteFileName
            ' The remote path joins the folder and file name with a backslash, matching the
            ' backslash paths used for listing.
            RemoteFileNameUpper = ChangeDirectoryTo & "\" & RemoteFileName

            _apiFileSystemClient.DownloadCALLANIXFile(RemoteFileNameUpper, mstr_LocalTempFileName)

            ' Image types are shown in the picture box on tab index 1. Any other file is read as
            ' text into the editor on tab 0.
            Select Case Path.GetExtension(mstr_LocalTempFileName).ToUpper().Trim()
                Case ".JPG", ".JPEG", ".GIF", ".TIFF", ".BMP", ".ICO", ".PNG"
                    Me.picImage.Visible = True
                    Me.txtSource.Visible = False
                    Me.picImage.ImageLocation = mstr_LocalTempFileName

                    Me.TabControl1.SelectTab(1)
                Case Else
                    Me.picImage.Visible = False
                    Me.txtSource.Visible = True
                    Dim StringFileContent As String
                    StringFileContent = My.Computer.FileSystem.ReadAllText(mstr_LocalTempFileName)
                    Me.txtSource.Text = StringFileContent


                    ' Highlighting runs after the text is set, because it scans the editor's
                    ' current text.
                    HighlightServerTagsInRichTextBox()
                    Me.TabControl1.SelectTab(0)

            End Select


            Me.lblCurrentDirectory.Text = ChangeDirectoryTo.ToLower
            Me.lblCurrentFile.Text = RemoteFileName.ToLower

            PreviewWebFile(QueryString)

        Catch ex As Exception
            Throw ex
        End Try
        mbol_IntialWebFileLoading = False
    End Sub
    Private Sub HighlightServerTagsInRichTextBox()
        Dim l_StartPosition As Integer = 0
        Dim l_EndPosition As Integer = 0
        Dim cntmem As Integer = 0
        Dim cntCharSeek As Integer = 0
        Dim lvalfound As Boolean = False

        'Style user control tags in bold
        For Each c In txtSource.Text.ToCharArray

            ' Only characters at index 4 and later are checked, so a tag starting in the first
            ' four characters is not bolded.
            If cntCharSeek > 3 Then
                If c = "<" Then
                    ' The search covers only the three characters from the current index, so it
                    ' succeeds only when "<uc" begins exactly at this '<'. Resetting cntmem here
                    ' starts counting the tag's length from the '<'.
                    If txtSource.Find("<uc", cntCharSeek, cntCharSeek + 3, RichTextBoxFinds.None) >= 0 Then

                        l_StartPosition = cntCharSeek
                        lvalfound = True
                        cntmem = 0
                    End If
                End If

                If c.ToString = ">" And lvalfound = True Then
                    l_EndPosition = cntCharSeek

                    txtSource.SelectionStart = l_StartPosition
                    ' cntmem is the distance from the '<' to this '>', so adding one covers both
                    ' brackets. For example, with '<' at 10 and '>' at 18, cntmem is 8 and the
                    ' selection is 9 characters, from 10 to 18.
                    txtSource.SelectionLength = cntmem + 1
                    txtSource.SelectionFont = New Font(txtSource.Font, FontStyle.Bold)
                    lvalfound = False

                End If
            End If
            cntmem += 1
            cntCharSeek += 1

        Next c

        ' Counters and the found flag are reset so the second pass starts fresh from the beginning
        ' of the text.
        l_StartPosition = 0
        l_EndPosition = 0
        cntCharSeek = 0
        cntmem = 0
        lvalfound = False
        'Style user control close tags in bold
        For Each c In txtSource.Text.ToCharArray

            If cntCharSeek > 3 Then
                If c = "<" Then
                    ' The same scan as above, for closing tags: the four-character window matches
                    ' "</uc" only when it starts at this '<'.
                    If txtSource.Find("</uc", cntCharSeek, cntCharSeek + 4, RichTextBoxFinds.None) >= 0 Then

                        l_StartPosition = cntCharSeek
                        lvalfound = True
                        cntmem = 0
                    End If
                End If

                If c.ToString = ">" And lvalfound = True Then
                    l_EndPosition = cntCharSeek

                    txtSource.SelectionStart = l_StartPosition
                    txtSource.SelectionLength = cntmem + 1
                    txtSource.SelectionFont = New Font(txtSource.Font, FontStyle.Bold)
                    lvalfound = False

                End If
            End If
            cntmem += 1
            cntCharSeek += 1

        Next c

    End Sub

    ''' <summary>
    ''' Web files cannot be deleted; always raises an error
    ''' </summary>
    Private Sub DeleteWebFile(ByVal ChangeDirectoryTo As String, ByVal WebFileTreeNode As TreeNode)
        ' The Catch rethrows the same exception, so the caller always receives this message.
        Try
            Throw New Exception("You cannot delete a web file")

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub DeleteWebFolder(ByVal ChangeDirectoryTo As String, ByVal WebFolderTreeNode As TreeNode)
        Try
            ' Folder deletion is refused the same way as file deletion, and the Catch passes the
            ' message on to the caller.
            Throw New Exception("You cannot delete a WC Web Folder")

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub PreviewWebFile(Optional ByVal QueryString As String = "")
    End Sub
#End Region


End Class
