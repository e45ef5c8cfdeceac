' Builds a URL for the caller from one of three sources. The first is a tree of web content
' records from the database. The second is a file tree of the site that loads lazily. The third is
' a set of fixed site pages and directory listings chosen with radio buttons and category
' drop-downs. Every source writes into txtURL, whose TextChanged handler lower-cases the text and
' can cut it down to a root-relative path. Accept copies that text into URL, wrapping it in an
' anchor tag when chkReturnAsHREF is checked, and closes with OK. Load fills the content tree and
' categories and reads the file roots; the file tree is built only on the first switch to the "Web
' Site Page URL" tab. Helper methods rethrow to the handler that called them, and that handler
' records the error through IG_Error.
Imports System.IO
Imports BelreNo
Public Class frmURLDialogPicker
    Inherits WC_WindowsForm

#Region "Variables And Constants"
    ''' <summary>
    ''' Value handed back to the caller. Only the URL setter and cmdAccept_Click write it, and the
    ''' form never copies it into txtURL, so setting URL before showing the dialog does not pre-fill
    ''' the box.
    ''' </summary>
    Private mstr_URL As String = ""
    ''' <summary>
    ''' Read only by GetWebContent during Load. ShowAllURLS takes precedence over it; with both
    ''' false, the content tree lists every format except 'Image'.
    ''' </summary>
    Private mbol_ShowImageURLs As Boolean = False
    ''' <summary>
    ''' When True, GetWebContent drops the ContentFormat filter entirely, whatever ShowImageURL
    ''' says.
    ''' </summary>
    Private mbol_ShowAllURLS As Boolean = False
    ''' <summary>
    ''' Folder segment placed between WebRoot and "/WCPages/..." in every fixed-page URL the radio
    ''' handlers build. It comes from IG_WebUtilities in GetSetUp.
    ''' </summary>
    Private mstr_WebRoot As String = ""
    ''' <summary>
    ''' Chosen in GetSetUp together with the next field, always from the same setting pair.
    ''' ConvertFTPPathToURL strips this text out of tree paths.
    ''' </summary>
    Private mstr_FTPRoot As String = ""
    ''' <summary>
    ''' Serves as the text of the file tree's root node, so every FullPath in that tree starts with
    ''' it. ConvertFTPPathToURL then removes it to reach the part from the CALLANIX folder on.
    ''' </summary>
    Private mstr_FTPPathFromRootToCALLANIXFolder As String = ""
    Private mstr_WebsiteRootFolder As String = ""

    ''' <summary>
    ''' Lists folder contents for the file tree. Load sets its local root before any listing is
    ''' requested.
    ''' </summary>
    Private _apiFileSystemClient As New SyvaLio.FileSystem.FileSystemClient
    ''' <summary>
    ''' Set only after the first file listing succeeds. If GetWebFilesList throws, the flag stays
    ''' False and the next visit to the tab tries again; after a success, later visits keep the tree
    ''' as the user left it.
    ''' </summary>
    Private mbol_IntialFTPConnectionMade As Boolean = False
#End Region

#Region "Public Properties"
    Public Property URL() As String
        Get
            Return mstr_URL
        End Get
        Set(ByVal Value As String)
            mstr_URL = Value
        End Set
    End Property
    ''' <summary>
    ''' Must be set before the form loads, because GetWebContent reads it only once, during Load.
    ''' </summary>
    Public Property ShowImageURL() As Boolean
        Get
            Return mbol_ShowImageURLs
        End Get
        Set(ByVal Value As Boolean)
            mbol_ShowImageURLs = Value
        End Set
    End Property
    ''' <summary>
    ''' Must be set before the form loads; it overrides ShowImageURL when True.
    ''' </summary>
    Public Property ShowAllURLS() As Boolean
        Get
            Return mbol_ShowAllURLS
        End Get
        Set(ByVal Value As Boolean)
            mbol_ShowAllURLS = Value
        End Set
    End Property
#End Region

#Region "Load Form"
    ''' <summary>
    ''' Sets the client's local root first, so the client is ready before any tree work, then loads
    ''' the rest of the setup. A failure anywhere in GetSetUp or its helpers ends up in this Catch.
    ''' </summary>
    Private Sub frmURLDialogPicker_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            _apiFileSystemClient.SetLocalPathCALLANIXRoot(WC_ApplicationManager.ApplicationInstance.WebRootLocalPath)
           
            GetSetUp()
        Catch ex As Exception
            ' Records the failure with user, database, form name, stack trace and any inner
            ' exception, then shows the message. The form stays open with whatever was loaded
            ' before the failure.
            Dim err As New IG_Error()
            err.ErrorDate = DateTime.Now.ToString()
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If (ex.InnerException IsNot Nothing) Then
                err.InnerException = ex.InnerException.ToString()
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Get SetUp"
    ''' <summary>
    ''' Runs once from Load. Categories are loaded after the content tree; the FTP settings are read
    ''' last, and they are needed only later, when the file tab is first opened or a file node is
    ''' selected.
    ''' </summary>
    Private Sub GetSetUp()
        Try
            Dim fs As New FormSetUp
            ' Applies the shared form defaults before any data is bound to the controls.
            fs.ApplyDefaults(Me)

            Dim igWebUtil As New IG_WebUtilities
            ' Must be read before any radio or drop-down handler builds a fixed-page URL.
            ' GetCategorys, called next, can already raise ddCategory_SelectedIndexChanged, which
            ' reads this value.
            mstr_WebsiteRootFolder = igWebUtil.GetWebsiteRootFolder

            'Load categoryies
            GetWebContent()
            GetCategorys()

            mstr_WebRoot = WC_ApplicationManager.ApplicationInstance.WebRoot
            ' A non-blank second FTP root takes precedence, and root and folder path are then both
            ' taken from the second pair. Mixing the pairs would break the prefix stripping in
            ' ConvertFTPPathToURL.
            If WC_ApplicationManager.ApplicationInstance.FTPRoot2.Trim <> "" Then
                mstr_FTPRoot = WC_ApplicationManager.ApplicationInstance.FTPRoot2
                mstr_FTPPathFromRootToCALLANIXFolder = WC_ApplicationManager.ApplicationInstance.FTPPathFromRootToCALLANIXFolder2
            Else
                mstr_FTPRoot = WC_ApplicationManager.ApplicationInstance.FTPRoot
                mstr_FTPPathFromRootToCALLANIXFolder = WC_ApplicationManager.ApplicationInstance.FTPpathFromRootToCALLANIXFolder
            End If

        Catch ex As Exception
            ' Passes the failure up to the Load handler, which records it and shows it.
            Throw ex
        End Try
    End Sub
#End Region

#Region "TabControl Events"
    ''' <summary>
    ''' Shows a wait cursor while the first file listing runs. The cursor is reset after End Try, so
    ''' it also returns to normal when the listing fails.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor
        Try

            If mbol_IntialFTPConnectionMade = False Then
                ' The tab is identified by its caption text, so renaming that tab stops the file
                ' tree from ever loading.
                If TabControl1.SelectedTab.Text = "Web Site Page URL" Then
                    GetWebFilesList(mstr_FTPPathFromRootToCALLANIXFolder)
                    mbol_IntialFTPConnectionMade = True
                End If
            End If

        Catch ex As Exception
            Dim err As New IG_Error()
            err.ErrorDate = DateTime.Now.ToString()
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If (ex.InnerException IsNot Nothing) Then
                err.InnerException = ex.InnerException.ToString()
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Load Web Content Tree"

    ''' <summary>
    ''' Reloads the content rows and rebuilds the content tree from them. PopulateWebContentTreeView
    ''' depends on the row order this query sets.
    ''' </summary>
    Private Sub GetWebContent()
        Dim mIGData As IG_Data

        Try
            ' Clearing first means a reload replaces the rows instead of adding duplicates to the
            ' ones already held.
            DsWebContentSelect1.Clear()

            ' Constraint checks are turned off so that rows from this query, which adds the
            ' computed name columns, cannot make Fill fail on the typed dataset's constraints.
            DsWebContentSelect1.EnforceConstraints = False


            mIGData = New IG_Data("")
            Dim cmdText As String = ""

            ' The three queries differ only in the ContentFormat filter: none, 'Image' only, or
            ' everything except 'Image'. Each keeps an item when Expires = 0, or when Expires = 1
            ' and DateExpires is on or after tomorrow. So an item expiring today is left out, and
            ' one expiring tomorrow is kept. The date goes into the query as the local short-date
            ' text. Sorting by ContentType and then ContentDate descending groups the items by
            ' type, with the newest first.
            If mbol_ShowAllURLS = True Then
                cmdText = "SELECT ISNULL((SELECT  ReportName FROM Profile WHERE  (ProfileId = WebContent.ProfileID)), '') AS ProfileName, " & _
                "ISNULL((SELECT  UserName FROM Users WHERE  (UserNum = WebContent.ApprovedBy)), '') AS ApprovedByName, " & _
                "ISNULL((Select ContentType From WebContentType Where WebContentType.ContentTypeID = WebContent.ContentTypeID), '') as ContentType, " & _
                "ContentID, ContentTitle, ContentDescr, ContentFormat, FileType, ContentTypeID, HTML, ReferralType, ProfileID, Expires, DateExpires, Approved, ApprovedBy, ApprovedDate, RestrictForMembersOnly, RestrictForAffiliations, MenuText, MetaKeywords, MetaDescription, PageTitle FROM WebContent " & _
                "Where (Expires = 0 or (Expires = 1 and DateExpires >= '" & (Date.Today.AddDays(1)).ToShortDateString & "')) " & _
                "ORDER BY ContentType ASC, ContentDate Desc"
            Else
                If mbol_ShowImageURLs = True Then
                    cmdText = "SELECT ISNULL((SELECT  ReportName FROM Profile WHERE  (ProfileId = WebContent.ProfileID)), '') AS ProfileName, " & _
                    "ISNULL((SELECT  UserName FROM Users WHERE  (UserNum = WebContent.ApprovedBy)), '') AS ApprovedByName, " & _
                    "ISNULL((Select ContentType From WebContentType Where WebContentType.ContentTypeID = WebContent.ContentTypeID), '') as ContentType, " & _
                    "ContentID, ContentTitle, ContentDescr, ContentFormat, FileType, ContentTypeID, HTML, ReferralType, ProfileID, Expires, DateExpires, Approved, ApprovedBy, ApprovedDate, RestrictForMembersOnly, RestrictForAffiliations, MenuText, MetaKeywords, MetaDescription, PageTitle FROM WebContent " & _
                    "Where ContentFormat = 'Image' AND (Expires = 0 or (Expires = 1 and DateExpires >= '" & (Date.Today.AddDays(1)).ToShortDateString & "')) " & _
                    "ORDER BY ContentType ASC, ContentDate Desc"
                Else
                    cmdText = "SELECT ISNULL((SELECT  ReportName FROM Profile WHERE  (ProfileId = WebContent.ProfileID)), '') AS ProfileName, " & _
                    "ISNULL((SELECT  UserName FROM Users WHERE  (UserNum = WebContent.ApprovedBy)), '') AS ApprovedByName, " & _
                    "ISNULL((Select ContentType From WebContentType Where WebContentType.ContentTypeID = WebContent.ContentTypeID), '') as ContentType, " & _
                    "ContentID, ContentTitle, ContentDescr, ContentFormat, FileType, ContentTypeID, HTML, ReferralType, ProfileID, Expires, DateExpires, Approved, ApprovedBy, ApprovedDate, RestrictForMembersOnly, RestrictForAffiliations, MenuText, MetaKeywords, MetaDescription, PageTitle FROM WebContent " & _
                    "Where ContentFormat <> 'Image' AND (Expires = 0 or (Expires = 1 and DateExpires >= '" & (Date.Today.AddDays(1)).ToShortDateString & "')) " & _
                    "ORDER BY ContentType ASC, ContentDate Desc"
                End If
            End If


            ' The command is plain text with no parameters. The adapter fills table 0, which is
            ' the table PopulateWebContentTreeView and tvWebContent_AfterSelect read.
            mIGData.GetDataAdapter(cmdText, Nothing, Nothing, CommandType.Text, Nothing).Fill(DsWebContentSelect1.Tables(0))
            mIGData.Dispose()

            'fill tree
            PopulateWebContentTreeView()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region "GetCatoegorys "

    ''' <summary>
    ''' Fills the category drop-down, then loads the subcategories of the first category so that
    ''' both lists show matching data.
    ''' </summary>
    Private Sub GetCategorys()
        Dim mIGData As IG_Data
        Try
            mIGData = New IG_Data("")

            ' Clears table 0 first so the drop-down shows only this query's rows.
            DsCategoryPickList1.Tables(0).Clear()
            mIGData.GetDataAdapter("Select Category, CategoryID From ListingCategory order By Category ASC", Nothing, Nothing, CommandType.Text, Nothing).Fill(DsCategoryPickList1.Tables(0))
            mIGData.Dispose()

            ' With no categories, nothing is selected and the subcategory list is left as it was.
            If DsCategoryPickList1.Tables(0).Rows.Count > 0 Then
                ddCategory.SelectedIndex = 0
                If Not ddCategory.SelectedValue Is Nothing Then
                    ' Called directly because setting SelectedIndex to 0 raises no change event
                    ' when the index is already 0. Without this call, the subcategories would not
                    ' load in that case.
                    GetSubCategorys(CInt(ddCategory.SelectedValue))
                End If
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub
    ''' <summary>
    ''' Replaces the subcategory list with the subcategories of one category, in alphabetical order.
    ''' The integer id is placed directly into the query text.
    ''' </summary>
    Private Sub GetSubCategorys(ByVal CategoryID As Integer)
        Dim mIGData As IG_Data
        Try
            mIGData = New IG_Data("")

            DsSubCategoryPickList1.Tables(0).Clear()
            mIGData.GetDataAdapter("Select SubCategory, SubCategoryID From ListingSubCategory Where CategoryID = " & CategoryID.ToString & " Order By SubCategory ASC", Nothing, Nothing, CommandType.Text, Nothing).Fill(DsSubCategoryPickList1.Tables(0))
            mIGData.Dispose()

            ' When the category has no subcategories, the drop-down is left without a selection.
            ' The subcategory radio handler checks SelectedValue for Nothing before building a
            ' URL.
            If DsSubCategoryPickList1.Tables(0).Rows.Count > 0 Then
                ddSubCategory.SelectedIndex = 0
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region "Populate Web Content Tree View"
    ''' <summary>
    ''' Builds a two-level tree. Top nodes are content types, with Tag 0. Their children are content
    ''' items, with Tag set to the ContentID, and tvWebContent_AfterSelect matches that Tag back to
    ''' a row.
    ''' </summary>
    Private Sub PopulateWebContentTreeView()
        Try
            'Clear the tree view
            tvWebContent.Nodes.Clear()

            ' Holds the upper-cased type names that already have a top node, so types that differ
            ' only in case share one node.
            Dim CategoryArrayList As New ArrayList
            Dim ModuleSettings As New IG_Settings
            ModuleSettings.GetSettingsData()

            ' The approval setting is read once for the whole fill. When it is off, unapproved
            ' items appear without the suffix.
            Dim bol_RequireApproval As Boolean = CBool(ModuleSettings.GetSettingsValue("WebContent_requireApproval"))


            For Each DataRowAttendeeSearch As DataRow In DsWebContentSelect1.Tables(0).Rows
                Dim str_ContentType As String = DataRowAttendeeSearch("ContentType").ToString.Trim
                Dim str_ContentTitle As String = DataRowAttendeeSearch("ContentTitle").ToString.Trim
                Dim str_ContentFormat As String = DataRowAttendeeSearch("ContentFormat").ToString.Trim
                Dim str_FileType As String = DataRowAttendeeSearch("FileType").ToString.Trim
                ' CInt here, and on Approved below, assumes numeric, non-null columns. A failed
                ' conversion goes up to the caller's handler.
                Dim int_ContentID As Integer = CInt(DataRowAttendeeSearch("ContentID"))

                Dim bol_Approved As Boolean = True
                ' An Approved value of 0 means unapproved; any other number counts as approved.
                If CInt(DataRowAttendeeSearch("Approved")) = 0 Then
                    bol_Approved = False
                End If


                ''Format tree view nodes - load tree view 
                'top level nodes are the content types 
                If CategoryArrayList.IndexOf(str_ContentType.ToUpper) < 0 Then
                    ' Because of the query order, top nodes appear in ContentType order. A row
                    ' with no matching type gets a node with empty text, because of the ISNULL in
                    ' the query.
                    Dim ParentNode As New System.Windows.Forms.TreeNode(str_ContentType)
                    ' Tag 0 lets the select handler tell a type node from an item. A type node
                    ' finds no content row unless some item has ContentID 0.
                    ParentNode.Tag = 0
                    ParentNode.ImageIndex = 0
                    ParentNode.SelectedImageIndex = 1
                    tvWebContent.Nodes.Add(ParentNode)
                    CategoryArrayList.Add(str_ContentType.ToUpper)
                End If

                'Now add the web content to the content type nodes
                For Each node As TreeNode In tvWebContent.Nodes
                    If node.Text.Trim.ToUpper = str_ContentType.ToUpper Then
                        Dim ChildNode As New TreeNode
                        ' The suffix is added only when the setting demands approval and this row
                        ' is unapproved. The title text then differs from the stored ContentTitle.
                        If bol_RequireApproval And bol_Approved = False Then
                            ChildNode.Text = str_ContentTitle & " (approval required)"
                        Else
                            ChildNode.Text = str_ContentTitle
                        End If

                        ChildNode.Tag = int_ContentID

                        'Set Tree View Image Index
                        SetImageIndexes(str_ContentFormat, str_FileType, ChildNode)

                        node.Nodes.Add(ChildNode)
                    End If
                Next
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region

#Region "Set Image Indexes for Web Content Tree View"
    ''' <summary>
    ''' Chooses the icon index for a content item from its format, ignoring case and spaces.
    ''' Documents are told apart by a file type with a leading dot, such as ".PDF". Unknown formats
    ''' and unknown document types both get index 8. Any error is swallowed, so the node keeps
    ''' whatever image it already had and the tree fill carries on.
    ''' </summary>
    Private Sub SetImageIndexes(ByVal ContentFormat As String, ByVal FileType As String, ByVal Node As TreeNode)
        Try

            Dim str_ContentFormat As String = ContentFormat.Trim.ToUpper
            Select Case str_ContentFormat
                Case "HTML"
                    Node.ImageIndex = 10
                    Node.SelectedImageIndex = 10
                Case "REPORT"
                    Node.ImageIndex = 16
                    Node.SelectedImageIndex = 16
                Case "DOCUMENT"
                    Select Case FileType.Trim.ToUpper
                        Case ".XLS"
                            Node.ImageIndex = 13
                            Node.SelectedImageIndex = 13
                        Case ".DOC"
                            Node.ImageIndex = 15
                            Node.SelectedImageIndex = 15
                        Case ".PDF"
                            Node.ImageIndex = 14
                            Node.SelectedImageIndex = 14
                        Case Else
                            Node.ImageIndex = 8
                            Node.SelectedImageIndex = 8
                    End Select
                Case "MEDIA"
                    Node.ImageIndex = 7
                    Node.SelectedImageIndex = 7
                Case "RSS"
                    Node.ImageIndex = 12
                    Node.SelectedImageIndex = 12
                Case "IMAGE"
                    Node.ImageIndex = 9
                    Node.SelectedImageIndex = 9
                Case Else
                    Node.ImageIndex = 8
                    Node.SelectedImageIndex = 8
            End Select
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Web Content Treeview Events"
    ''' <summary>
    ''' Looks up the row whose ContentID equals the selected node's Tag and writes that item's URL
    ''' into the box. Clearing the box first means a type node, which matches no row, leaves it
    ''' empty. Writing the box raises txtURL_TextChanged, which lower-cases the text.
    ''' </summary>
    Private Sub tvWebContent_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvWebContent.AfterSelect
        Try

            txtURL.Text = ""
            Dim _igWebContent As New IG_WebContent
            'Find Web Content record
            For Each DataRowAttendeeSearch As DataRow In DsWebContentSelect1.Tables(0).Rows
                If CInt(DataRowAttendeeSearch("ContentID")) = CInt(tvWebContent.SelectedNode.Tag) Then
                    ' IG_WebContent builds the URL from the ContentID alone; the other fields of
                    ' the row are not passed.
                    txtURL.Text = _igWebContent.GetWebContentImageURL(CInt(DataRowAttendeeSearch("ContentID")))
                    Exit For
                End If
            Next

        Catch ex As Exception
            Dim err As New IG_Error()
            err.ErrorDate = DateTime.Now.ToString()
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If (ex.InnerException IsNot Nothing) Then
                err.InnerException = ex.InnerException.ToString()
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Only top-level type nodes switch to the open image 1, and only when the event reports
    ''' TreeViewAction.Expand. Child items keep the icons set by SetImageIndexes.
    ''' </summary>
    Private Sub tvWebContent_AfterExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvWebContent.AfterExpand
        Try
            If e.Node.Parent Is Nothing Then
                If e.Action = TreeViewAction.Expand Then
                    e.Node.ImageIndex = 1
                    e.Node.SelectedImageIndex = 1
                End If
            End If
        Catch ex As Exception
            ' Errors in this handler are recorded but no message box is shown.
            Dim err As New IG_Error()
            err.ErrorDate = DateTime.Now.ToString()
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If (ex.InnerException IsNot Nothing) Then
                err.InnerException = ex.InnerException.ToString()
            End If
            err.FormName = Me.Name
            err.RecordError()
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the expand handler: a collapsed top-level node goes back to the closed image 0.
    ''' Errors are recorded but not shown.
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
            Dim err As New IG_Error()
            err.ErrorDate = DateTime.Now.ToString()
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If (ex.InnerException IsNot Nothing) Then
                err.InnerException = ex.InnerException.ToString()
            End If
            err.FormName = Me.Name
            err.RecordError()
        End Try
    End Sub

#End Region

#Region "Web File Tree View Events"
    ''' <summary>
    ''' The root node text is the FTP path from root to the CALLANIX folder. Every FullPath in this tree
    ''' therefore begins with it, and ConvertFTPPathToURL strips it again.
    ''' </summary>
    Private Sub GetWebFilesList(ByVal IntialDirectory As String)
        Try
            ' Clears the tree so a rebuild does not keep nodes from an earlier listing.
            tvWebFiles.Nodes.Clear()
            'Create the initial CALLANIX direcotry which is the only folder we want to show at first
            Dim RootNode As New TreeNode(IntialDirectory)
            tvWebFiles.Nodes.Add(RootNode)


            ' Only the root's direct children are listed now. Deeper folders are listed when they
            ' are expanded.
            GetWebFilesInDirectoryNode(IntialDirectory, RootNode)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Lists one folder and adds its items under the given node. The path passed in is a tree
    ''' FullPath, which joins node texts with the tree's path separator.
    ''' </summary>
    Private Sub GetWebFilesInDirectoryNode(ByVal FTPChangeDirectoryTo As String, ByVal TreeNode As TreeNode)
        Try
            ' Removes the empty placeholder child and any old children before the fresh listing is
            ' added.
            TreeNode.Nodes.Clear()

            Dim _child As TreeNode
            For Each fileSystemItem As TeltaTia.File.WC_FileSystemItem In _apiFileSystemClient.GetCALLANIXFileSystemItems(FTPChangeDirectoryTo)

                If (fileSystemItem.IsDirectory) Then
                    ' Folder names are upper-cased so that AddWebDirectoryNode can compare them
                    ' with "CALLANIX" and "EXTERNAL". File names are lower-cased below, so both
                    ' cases can appear within one FullPath.
                    _child = New TreeNode(fileSystemItem.ItemName.ToString().ToUpper())
                    _child.ImageIndex = 0
                    _child.SelectedImageIndex = 1
                    AddWebDirectoryNode(_child, TreeNode)
                Else
                    ' The extension is read from the upper-cased name, so ".aspx" and ".ASPX" get
                    ' the same icon: 2 for pages, 3 for controls and 4 for anything else.
                    Dim _ext As String = Path.GetExtension(fileSystemItem.ItemName.ToString().ToUpper().Trim())
                    _child = New TreeNode(fileSystemItem.ItemName.ToString().ToLower())
                    Select Case _ext
                        Case ".ASPX"
                            _child.ImageIndex = 2
                            _child.SelectedImageIndex = 2
                        Case ".ASCX"
                            _child.ImageIndex = 3
                            _child.SelectedImageIndex = 3
                        Case Else
                            _child.ImageIndex = 4
                            _child.SelectedImageIndex = 4
                    End Select
                    AddWebDirectoryNode(_child, TreeNode)
                End If
            Next fileSystemItem

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Decides whether an item is shown, judging only by whether its node text has an extension and
    ''' not by IsDirectory. A folder named like "v1.2" takes the file branch, and a file with no
    ''' extension takes the folder branch.
    ''' </summary>
    Private Sub AddWebDirectoryNode(ByVal ChildNode As TreeNode, ByVal ParentNode As TreeNode)
        Try

            'Add directory node to the tree view if it does not already exist
            Dim _treeStr As String = Path.GetExtension(ChildNode.Text).Trim.ToUpper
            If _treeStr <> "" Then
                ' Files lying directly in the root node's folder are never shown. Exit Try skips
                ' the rest, so the node is simply not added.
                If ParentNode Is tvWebFiles.Nodes(0) Then
                    'do not show files not located in a sub directory
                    Exit Try
                End If
                Select Case _treeStr
                    ' Source, configuration, style, project and binary files are skipped. The
                    ' comparison is with the upper-cased extension, so the case on disk does not
                    ' matter.
                    Case ".VB", ".CONFIG", ".CSS", ".ASAX", ".MASTER", ".SCC", ".VBPROJ", ".SLN", ".SLO", ".SUO", ".DLL", ".XSD", ".XSS"
                        'Do Not Show This File
                    Case Else
                        ParentNode.Nodes.Add(ChildNode)
                        ' Each added file becomes the selected node, which raises
                        ' tvWebFiles_AfterSelect. After a listing, txtURL therefore holds the URL
                        ' of the last file added.
                        tvWebFiles.SelectedNode = ChildNode
                End Select
            Else
                Dim _str As String = ParentNode.Text.ToUpper.Trim
                ' Folder levels are told apart by node text, not by position. Under the starting
                ' folder only CALLANIX is kept, under any node named CALLANIX only EXTERNAL is kept, and
                ' deeper down every folder is kept.
                If _str = tvWebFiles.Nodes(0).Text.ToUpper.Trim Then
                    'Only show the CALLANIX directory
                    If ChildNode.Text.ToUpper.Trim = "CALLANIX" Then
                       
                        'Make sure plus sign shows up next to directory 
                        ChildNode.Nodes.Add("")

                        ' The folder is added with its placeholder child already in place. That
                        ' placeholder is what lets the user expand it and trigger the lazy
                        ' listing.
                        ParentNode.Nodes.Add(ChildNode)
                    Else
                        'do not show this folder
                    End If
                ElseIf _str = "CALLANIX" Then
                    'Only Show The External Folder In The CALLANIX Root Directory
                    If ChildNode.Text.ToUpper.Trim = "EXTERNAL" Then

                        'Make sure plus sign shows up next to directory 
                        ChildNode.Nodes.Add("")
                        ' EXTERNAL is the only folder shown under any node named CALLANIX. Its
                        ' placeholder lets it expand like the others.
                        ParentNode.Nodes.Add(ChildNode)
                    Else
                        'do not show this folder
                    End If
                Else
                    ' Below EXTERNAL every folder is kept. The empty child shows the expand glyph
                    ' until tvWebFiles_AfterExpand replaces it with the real listing.
                    ParentNode.Nodes.Add(ChildNode)
                    ChildNode.Nodes.Add("")
                End If

            End If


        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Each expand lists the folder again, so reopening a folder shows its current contents. The
    ''' node is selected first, because the listing call below reads SelectedNode for both the path
    ''' and the parent.
    ''' </summary>
    Private Sub tvWebFiles_AfterExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvWebFiles.AfterExpand
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Selecting the node raises tvWebFiles_AfterSelect, so the box first shows the
            ' folder's URL. Any file added by the listing then takes its place.
            e.Node.TreeView.SelectedNode = e.Node
            e.Node.Nodes.Clear()
            GetWebFilesInDirectoryNode(tvWebFiles.SelectedNode.FullPath, tvWebFiles.SelectedNode)
        Catch ex As Exception
            Dim err As New IG_Error()
            err.ErrorDate = DateTime.Now.ToString()
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If (ex.InnerException IsNot Nothing) Then
                err.InnerException = ex.InnerException.ToString()
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The path is upper-cased so that it matches the upper-cased roots that ConvertFTPPathToURL
    ''' removes with Replace.
    ''' </summary>
    Private Sub tvWebFiles_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvWebFiles.AfterSelect
        Try
            txtURL.Text = ""
            txtURL.Text = ConvertFTPPathToURL(e.Node.FullPath.ToUpper.Trim)
        Catch ex As Exception
            Dim err As New IG_Error()
            err.ErrorDate = DateTime.Now.ToString()
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If (ex.InnerException IsNot Nothing) Then
                err.InnerException = ex.InnerException.ToString()
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Turns a file-tree path into a site URL. For example, take folder "/www" and path
    ''' "/WWW/CALLANIX/EXTERNAL/PAGE.ASPX". Stripping "/WWW" leaves "/CALLANIX/EXTERNAL/PAGE.ASPX". With
    ''' WebRoot "site/" this becomes "site//CALLANIX/EXTERNAL/PAGE.ASPX", then
    ''' "site/CALLANIX/EXTERNAL/PAGE.ASPX", and finally "site/callanix/external/page.aspx".
    ''' </summary>
    Private Function ConvertFTPPathToURL(ByVal FTPPath As String) As String
        ' An empty path skips the conversion and returns an empty string.
        Dim _URL As String = ""
        Try

            'Get rid of the root of the FTP path
            If FTPPath.Trim <> "" Then
                ' Replace removes every occurrence of the root text, not just a leading one,
                ' comparing the upper-cased forms of both strings.
                _URL = FTPPath.ToUpper.Trim.Replace(mstr_FTPRoot.ToUpper.Trim, "")

                'now get rid of any subfolder before the CALLANIX folders
                If mstr_FTPPathFromRootToCALLANIXFolder.Trim <> "" Then
                    ' A folder path of just "/" cannot be removed with Replace, because that would
                    ' delete every slash. Only the tripled slash that the root leaves is collapsed
                    ' instead.
                    If mstr_FTPPathFromRootToCALLANIXFolder = "/" Then
                        _URL = _URL.Replace("///", "/")
                    Else
                        _URL = _URL.ToUpper.Trim.Replace(mstr_FTPPathFromRootToCALLANIXFolder.ToUpper.Trim, "")
                    End If
                   
                End If
                'Replace the backslash with forward slash
                _URL = _URL.Replace("\", "/")
                ' and add to the web root
                _URL = WC_ApplicationManager.ApplicationInstance.WebRoot + _URL

                ' This runs before the final ToLower, so it matches the upper-case "CALLANIX" from the
                ' tree path. It removes the doubled slash left when WebRoot ends with "/" and the
                ' remainder starts with one.
                _URL = _URL.Replace("//CALLANIX", "/CALLANIX")
            End If

            ' Lower-cases the whole URL, including the WebRoot part.
            _URL = _URL.ToLower
        Catch ex As Exception
            Throw ex
        End Try
        Return _URL
    End Function

#End Region

#Region "Show Web Pages Pannel"

    ''' <summary>
    ''' Builds the subcategory listing URL when this option becomes checked. The handler also runs
    ''' on uncheck, which the Checked test ignores. Title and AdKeyword both carry the subcategory
    ''' text unencoded. For example, WebRoot "site", folder "/x", subcategory 7 "Food" under
    ''' category 3 gives
    ''' "site/x/WCPages/WCDirectory/Directory.aspx?SubCategoryID=7&amp;CategoryID=3&amp;Title=Food&amp;AdKeyword=Food",
    ''' which is then lower-cased.
    ''' </summary>
    Private Sub rdoSubCategoryDirectoryListing_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoSubCategoryDirectoryListing.CheckedChanged
        Try
            ' Only the subcategory value is checked for Nothing; the category value is used as it
            ' stands.
            If Not ddSubCategory.SelectedValue Is Nothing Then
                If rdoSubCategoryDirectoryListing.Checked = True Then
                    txtURL.Text = WC_ApplicationManager.ApplicationInstance.WebRoot & mstr_WebsiteRootFolder & "/WCPages/WCDirectory/Directory.aspx?SubCategoryID=" & ddSubCategory.SelectedValue.ToString & "&CategoryID=" & ddCategory.SelectedValue.ToString & "&Title=" & ddSubCategory.Text & "&AdKeyword=" & ddSubCategory.Text
                End If
            End If
        Catch ex As Exception
            Dim err As New IG_Error()
            err.ErrorDate = DateTime.Now.ToString()
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If (ex.InnerException IsNot Nothing) Then
                err.InnerException = ex.InnerException.ToString()
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the fixed coupon list page URL; it has no query string, so no drop-down value is
    ''' needed.
    ''' </summary>
    Private Sub rdoCouponList_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoCouponList.CheckedChanged
        Try
            If rdoCouponList.Checked = True Then
                txtURL.Text = WC_ApplicationManager.ApplicationInstance.WebRoot & mstr_WebsiteRootFolder & "/WCPages/WCCoupons/CouponList.aspx"
            End If
        Catch ex As Exception
            Dim err As New IG_Error()
            err.ErrorDate = DateTime.Now.ToString()
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If (ex.InnerException IsNot Nothing) Then
                err.InnerException = ex.InnerException.ToString()
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The events start page with no flag. The three calendar options below use the same page, each
    ''' with its own query flag.
    ''' </summary>
    Private Sub rdoEventsStartPage_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoEventsStartPage.CheckedChanged
        Try
            If rdoEventsStartPage.Checked = True Then
                txtURL.Text = WC_ApplicationManager.ApplicationInstance.WebRoot & mstr_WebsiteRootFolder & "/WCPages/WCEvents/EventsStartPage.aspx"
            End If
        Catch ex As Exception
            Dim err As New IG_Error()
            err.ErrorDate = DateTime.Now.ToString()
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If (ex.InnerException IsNot Nothing) Then
                err.InnerException = ex.InnerException.ToString()
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the category listing URL from the selected category's id and text. Title and
    ''' AdKeyword both repeat the category text.
    ''' </summary>
    Private Sub rdoCategoryDirectoryListing_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoCategoryDirectoryListing.CheckedChanged
        Try
            If rdoCategoryDirectoryListing.Checked = True Then
                txtURL.Text = WC_ApplicationManager.ApplicationInstance.WebRoot & mstr_WebsiteRootFolder & "/WCPages/WCDirectory/Directory.aspx?CategoryID=" & ddCategory.SelectedValue.ToString & "&Title=" & ddCategory.Text & "&AdKeyword=" & ddCategory.Text
            End If
        Catch ex As Exception
            Dim err As New IG_Error()
            err.ErrorDate = DateTime.Now.ToString()
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If (ex.InnerException IsNot Nothing) Then
                err.InnerException = ex.InnerException.ToString()
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Portal start page. Unlike the other options, this handler has no Try block, so nothing is
    ''' recorded through IG_Error here.
    ''' </summary>
    Private Sub rdoPortalLogin_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoPortalLogin.CheckedChanged
        If rdoPortalLogin.Checked = True Then
            txtURL.Text = WC_ApplicationManager.ApplicationInstance.WebRoot & mstr_WebsiteRootFolder & "/WCPages/WCPortal/PortalStartPage.aspx"
        End If
    End Sub

    ''' <summary>
    ''' Same events page as the plain start option, with CE=True added.
    ''' </summary>
    Private Sub rdoCommunityCalendarStartPage_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoCommunityCalendarStartPage.CheckedChanged
        Try
            If rdoCommunityCalendarStartPage.Checked = True Then
                txtURL.Text = WC_ApplicationManager.ApplicationInstance.WebRoot & mstr_WebsiteRootFolder & "/WCPages/WCEvents/EventsStartPage.aspx?CE=True"
            End If
        Catch ex As Exception
            Dim err As New IG_Error()
            err.ErrorDate = DateTime.Now.ToString()
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If (ex.InnerException IsNot Nothing) Then
                err.InnerException = ex.InnerException.ToString()
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same events page, with IN=True added.
    ''' </summary>
    Private Sub rdoInternalCalendarStartPage_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoInternalCalendarStartPage.CheckedChanged
        Try
            If rdoInternalCalendarStartPage.Checked = True Then
                txtURL.Text = WC_ApplicationManager.ApplicationInstance.WebRoot & mstr_WebsiteRootFolder & "/WCPages/WCEvents/EventsStartPage.aspx?IN=True"
            End If
        Catch ex As Exception
            Dim err As New IG_Error()
            err.ErrorDate = DateTime.Now.ToString()
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If (ex.InnerException IsNot Nothing) Then
                err.InnerException = ex.InnerException.ToString()
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same events page, with MO=True added.
    ''' </summary>
    Private Sub rdoMembersOnlyCalendarStartPage_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoMembersOnlyCalendarStartPage.CheckedChanged
        Try
            If rdoMembersOnlyCalendarStartPage.Checked = True Then
                txtURL.Text = WC_ApplicationManager.ApplicationInstance.WebRoot & mstr_WebsiteRootFolder & "/WCPages/WCEvents/EventsStartPage.aspx?MO=True"
            End If
        Catch ex As Exception
            Dim err As New IG_Error()
            err.ErrorDate = DateTime.Now.ToString()
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If (ex.InnerException IsNot Nothing) Then
                err.InnerException = ex.InnerException.ToString()
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the directory search page URL, which needs no category.
    ''' </summary>
    Private Sub rdoDirectorySearchPage_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoDirectorySearchPage.CheckedChanged
        Try
            If rdoDirectorySearchPage.Checked = True Then
                txtURL.Text = WC_ApplicationManager.ApplicationInstance.WebRoot & mstr_WebsiteRootFolder & "/WCPages/WCDirectory/DirectoryStartPage.aspx"
            End If
        Catch ex As Exception
            Dim err As New IG_Error()
            err.ErrorDate = DateTime.Now.ToString()
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If (ex.InnerException IsNot Nothing) Then
                err.InnerException = ex.InnerException.ToString()
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' A new category reloads the subcategory list first, which can select its first entry and
    ''' raise ddSubCategory_SelectedIndexChanged. The category URL is rebuilt only when the category
    ''' listing option is the one checked.
    ''' </summary>
    Private Sub ddCategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddCategory.SelectedIndexChanged
        Try
            If Not ddCategory.SelectedValue Is Nothing Then
                ' This also runs when GetCategorys sets the first index during Load, so the
                ' subcategories are loaded twice then.
                GetSubCategorys(CInt(ddCategory.SelectedValue))

                If rdoCategoryDirectoryListing.Checked = True Then
                    txtURL.Text = WC_ApplicationManager.ApplicationInstance.WebRoot & mstr_WebsiteRootFolder & "/WCPages/WCDirectory/Directory.aspx?CategoryID=" & ddCategory.SelectedValue.ToString & "&Title=" & ddCategory.Text & "&AdKeyword=" & ddCategory.Text
                End If
            End If
        Catch ex As Exception
            Dim err As New IG_Error()
            err.ErrorDate = DateTime.Now.ToString()
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If (ex.InnerException IsNot Nothing) Then
                err.InnerException = ex.InnerException.ToString()
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the subcategory listing URL in step with the drop-down. It does nothing unless that
    ''' option is checked.
    ''' </summary>
    Private Sub ddSubCategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddSubCategory.SelectedIndexChanged
        Try
            ' The guard looks at the category value, while the subcategory value is used directly.
            ' An empty subcategory list therefore makes the handler fail, and the error is
            ' recorded.
            If rdoSubCategoryDirectoryListing.Checked = True Then
                If Not ddCategory.SelectedValue Is Nothing Then
                    txtURL.Text = WC_ApplicationManager.ApplicationInstance.WebRoot & mstr_WebsiteRootFolder & "/WCPages/WCDirectory/Directory.aspx?SubCategoryID=" & ddSubCategory.SelectedValue.ToString & "&CategoryID=" & ddCategory.SelectedValue.ToString & "&Title=" & ddSubCategory.Text & "&AdKeyword=" & ddSubCategory.Text
                End If
            End If
        Catch ex As Exception
            Dim err As New IG_Error()
            err.ErrorDate = DateTime.Now.ToString()
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If (ex.InnerException IsNot Nothing) Then
                err.InnerException = ex.InnerException.ToString()
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub txtURL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtURL.TextChanged
        Try
            ' Assigning txtURL.Text here raises this handler again. On the second pass "/callanix/" is
            ' found at index 0, so Mid(text, 1) returns the same text and the lower-cased text
            ' does not change, which ends the repeat.
            Dim indexInt As Integer = txtURL.Text.ToUpper.IndexOf("/CALLANIX/")
            ' Text without "/callanix/", such as the fixed WCPages URLs, keeps its full WebRoot
            ' prefix even when the root-relative box is checked.
            If indexInt >= 0 Then
                If chkRootRelative.Checked = True Then
                    ' Mid is 1-based, hence indexInt + 1. For "site/callanix/x.aspx" the index is 4,
                    ' and Mid(text, 5) keeps "/callanix/x.aspx".
                    txtURL.Text = Mid(txtURL.Text, indexInt + 1)
                End If
            End If
            ' Runs after every change, including text the user types. Once the handler finishes,
            ' the box holds lower-case text.
            txtURL.Text = txtURL.Text.ToLower
        Catch ex As Exception
            Dim err As New IG_Error()
            err.ErrorDate = DateTime.Now.ToString()
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If (ex.InnerException IsNot Nothing) Then
                err.InnerException = ex.InnerException.ToString()
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Command Buttons"
    ''' <summary>
    ''' Setting DialogResult closes a modal form. URL keeps whatever value it had before.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Closes with OK only when the box is non-blank and, in anchor mode, display text is present.
    ''' Otherwise a message is shown and the form stays open.
    ''' </summary>
    Private Sub cmdAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAccept.Click
        Try
            If txtURL.Text.Trim = "" Then
                MessageBox.Show("Please select a valid URL.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Exit Try leaves the handler without setting DialogResult, so the dialog stays
                ' open for another choice.
                Exit Try
            End If

            If chkReturnAsHREF.Checked = True Then
                Dim _str As String = Chr(34).ToString
                If txtDisplayText.Text.Trim = "" Then
                    ' This Throw is caught by the handler's own Catch. A missing display text is
                    ' therefore recorded as an error and shown, and the dialog stays open.
                    Throw New Exception("Please enter a valid display text")
                End If
                ' Chr(34) is the double quote. For example, "/callanix/external/a.aspx" with text "Join
                ' Us" becomes <a href="/callanix/external/a.aspx">join us</a> after the ToLower below.
                mstr_URL = "<a href=" & _str & txtURL.Text.Trim & _str & ">" & txtDisplayText.Text.Trim & "</a>"
            Else
                ' In plain mode the display text is ignored.
                mstr_URL = txtURL.Text.Trim
            End If

            ' Lower-cases the whole result, including the display text inside an anchor tag.
            mstr_URL = mstr_URL.ToLower

            ' Setting OK here is what tells the caller that URL holds a new value.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Dim err As New IG_Error()
            err.ErrorDate = DateTime.Now.ToString()
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If (ex.InnerException IsNot Nothing) Then
                err.InnerException = ex.InnerException.ToString()
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

End Class
