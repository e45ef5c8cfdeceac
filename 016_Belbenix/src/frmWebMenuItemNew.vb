' Provides a dialog that adds a web menu item and can also publish a new ASPX page for it. On
' load, GetSetUp fills the lookup lists and calls GetDefaultTemplatePage, which reads the parent
' menu's stored URL, normalizes it and finds a Template.aspx through the file system client. It
' also sets mstr_FullPath, mstr_URLPath and mbol_UseFullPath, which txtMenuText_leave and
' SaveNewASPXPage read later. On save, cmdSave_Click checks that the destination folder exists,
' downloads the template, inserts the menu record and, if a template is set, creates or picks a
' content record. It then fills the template placeholders in GetFinalHTML and uploads the page.
' ConvertWebURLToRelativeFTPFolder and GetApiFilePath turn web URLs into the folder paths the
' client accepts, and GetApiFilePath also sets the upload target in mstr_fullWebServerPath.
Imports BelreNo
Imports System.IO
Imports SyvaLio.FileSystem
Imports TeltaTia.File
Imports TeltaTia.Response

''' <summary>
''' Shown as a modal dialog: callers set ParentMenuID, and optionally WebMenuID, before it loads.
''' DialogResult becomes OK only after a save finishes every step, and Cancel when the user cancels.
''' </summary>
Public Class frmWebMenuItemNew
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Id of the record being edited. GetParentMenuItems leaves this id out of the parent list, and
    ''' LoadWebMenuItem reads the row with this id; for a new item it stays 0 unless the caller sets
    ''' WebMenuID.
    ''' </summary>
    Private mint_WebMenuID As Integer = 0
    ''' <summary>
    ''' Parent chosen by the caller; 0 means a root item. It decides which template is looked up,
    ''' which parent is preselected and which sort index is proposed.
    ''' </summary>
    Private mint_ParentMenuID As Integer = 0
    ''' <summary>
    ''' Web root read in GetSetUp; for a root item it is the base of the fixed template path.
    ''' </summary>
    Private mstr_WebRoot As String = ""
    Private mstr_FTPRoot As String = ""
    ''' <summary>
    ''' Prefix that both Convert functions put in front of every path they build. GetSetUp must set
    ''' it before they run; it comes from the second settings group when FTPRoot2 is not blank.
    ''' </summary>
    Private mstr_FTPPathFromRootToCALLANIXFolder As String = ""
    ''' <summary>
    ''' Temp copy of the template last downloaded; each GetTemplatePageHTML call writes it again.
    ''' </summary>
    Private mstr_LocalTempFileName As String = ""
    Private mstr_WebsiteRootFolder As String = ""
    ''' <summary>
    ''' Set False when the parent URL is a site-relative page outside /external/, and True for a
    ''' path under /external/. It keeps its default True for a root item or a URL kept as stored.
    ''' txtMenuText_leave picks how to build the new page's URL from this flag.
    ''' </summary>
    Private mbol_UseFullPath As Boolean = True
    ''' <summary>
    ''' Base for the new page's URL. When mbol_UseFullPath is False it holds the parent page path
    ''' including its file name; otherwise it holds the parent folder rebuilt from the API path.
    ''' </summary>
    Private mstr_URLPath As String = ""
    ''' <summary>
    ''' Page URL whose folder SaveNewASPXPage uploads into: first the normalized parent URL, then
    ''' whatever txtNavigateURL_Leave derives from the Navigate URL box.
    ''' </summary>
    Private mstr_FullPath As String = ""
    ''' <summary>
    ''' Absolute upload destination. Only GetApiFilePath writes it, and only with isUpload True, so
    ''' SaveNewASPXPage makes that call before it uploads.
    ''' </summary>
    Private mstr_fullWebServerPath As String = ""

    'API Client for CALLANIX file operations
    Private _apiFileSystemClient As FileSystemClient = New FileSystemClient()

    ''' <summary>
    ''' Read by GetParentMenuItems during load, so it must be set before the form is shown to affect
    ''' the parent list.
    ''' </summary>
    Public Property WebMenuID() As Integer
        Get
            Return mint_WebMenuID
        End Get
        Set(value As Integer)
            mint_WebMenuID = value
        End Set
    End Property

    ''' <summary>
    ''' Load reads this through GetSetUp, so setting it after the form is shown changes neither the
    ''' template nor the preselected parent.
    ''' </summary>
    Public Property ParentMenuID() As Integer
        Get
            Return mint_ParentMenuID
        End Get
        Set(value As Integer)
            mint_ParentMenuID = value
        End Set
    End Property

    ''' <summary>
    ''' Runs the whole setup chain. Any exception from it, including a missing template, ends here,
    ''' and the form stays open with whatever lists were already filled.
    ''' </summary>
    Private Sub frmMenuItemEditor_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            GetSetUp()
            txtMenuText.Focus()
        Catch ex As Exception
            ' Records the failure through IG_Error with the current user, database, stack trace
            ' and any inner exception, then shows only the message. The same block recurs in the
            ' other event handlers.
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub

    ''' <summary>
    ''' The Try block is empty, so activating the form runs nothing.
    ''' </summary>
    Private Sub frmMenuItemEditor_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try

        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub

    ''' <summary>
    ''' Order matters here. The FTP path to the CALLANIX folder must be set before
    ''' GetDefaultTemplatePage, which converts URLs with it. The parent list must be filled before
    ''' GetNewMenuSetUp selects the parent in it. ParentMenuID must be set before the form loads.
    ''' </summary>
    Private Sub GetSetUp()
        Try
            Dim objFormSetUp As New FormSetUp
            objFormSetUp.ApplyDefaults(Me)

            mstr_WebRoot = WC_ApplicationManager.ApplicationInstance.WebRoot
            ' A non-blank FTPRoot2 selects the second FTP settings group. GetDefaultTemplatePage
            ' and GetTemplatePageHTML make the same test, so all three pick the same group.
            If WC_ApplicationManager.ApplicationInstance.FTPRoot2.Trim <> "" Then
                mstr_FTPRoot = WC_ApplicationManager.ApplicationInstance.FTPRoot2
                mstr_FTPPathFromRootToCALLANIXFolder = WC_ApplicationManager.ApplicationInstance.FTPPathFromRootToCALLANIXFolder2
            Else
                mstr_FTPRoot = WC_ApplicationManager.ApplicationInstance.FTPRoot
                mstr_FTPPathFromRootToCALLANIXFolder = WC_ApplicationManager.ApplicationInstance.FTPpathFromRootToCALLANIXFolder
            End If

            Dim objWebUtilities As New IG_WebUtilities
            mstr_WebsiteRootFolder = objWebUtilities.GetWebsiteRootFolder

            GetParentMenuItems()
            ' Binding ddWebContentType inside GetContentTypes can raise its SelectedValueChanged,
            ' which loads the content records for the first type.
            GetContentTypes()
            GetWebContentImages()
            GetDefaultTemplatePage(mint_ParentMenuID)
            GetNewMenuSetUp()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' For a root item the result is the fixed WCPages template under WebRoot. Otherwise it reads
    ''' the parent's NavigateURL and searches the parent's folder for Template.aspx. If none is
    ''' found, it searches the folder just below the "external" segment. If neither has one it
    ''' throws, and the message reaches the user through the Load handler.
    ''' </summary>
    Private Sub GetDefaultTemplatePage(ParentMenuID As Integer)
        Dim strPagePath As String = ""
        Dim strParentPagePath As String = ""
        Dim strFolder As String = ""

        Try
            If ParentMenuID > 0 Then
                Dim objData As New IG_Data
                ' The scalar is turned to text, and an empty result skips all the URL handling
                ' below. Lowercasing the URL lets the lower-case Contains and StartsWith checks
                ' that follow match however it was stored.
                Dim strValue As String = objData.ExecuteScalarCommand("Select NavigateURL From WebMenu Where MenuID = " & ParentMenuID.ToString, IG_Data.ExpectedType.StringType).ToString
                objData.Dispose()
                If strValue <> "" Then
                    strValue = strValue.ToLower()

                    ' Paths already under /callanix/external but outside wcpages, and the /callanix index
                    ' page, are kept as stored.
                    If strValue.Contains("/callanix/external") And Not strValue.Contains("/wcpages") Then
                        '*****************************************************************************
                        '*****DO NOTHING SINCE THIS PATH IS CORRECT**********************************
                        '*****************************************************************************
                    ElseIf strValue.Contains("/callanix/index.aspx") Then
                        '*****************************************************************************
                        '*****DO NOTHING SINCE THIS PATH IS CORRECT**********************************
                        '*****************************************************************************
                    Else
                        ' A site-relative path outside /external/ is treated as a wcpages page.
                        ' Example: "/events/events_main.aspx" is kept in mstr_URLPath and becomes
                        ' "/callanix/external/wcpages/events/events_main.aspx".
                        If strValue.StartsWith("/") Then
                            ' A path that already contains /external/ but not /callanix/external
                            ' stays a full path, and only the /callanix root is added below.
                            If Not strValue.Contains("/external/") Then
                                mbol_UseFullPath = False

                                '*******************************************************************
                                '*****SET THE URL PATH FOR ANY ASPX FILES THAT WILL NEED TO BE COPIED
                                mstr_URLPath = strValue

                                '*******************************************************************
                                strValue = "/external/wcpages" & strValue
                            Else
                                mbol_UseFullPath = True
                            End If
                            ' Example: "/external/news/list.aspx" becomes
                            ' "/callanix/external/news/list.aspx"; a path already starting with
                            ' /callanix is left alone.
                            If Not strValue.StartsWith("/callanix") Then strValue = "/callanix" & strValue
                        End If
                    End If
                    strValue = strValue.Replace("\", "/")
                    strValue = strValue.Replace(":/", "://")
                    strValue = strValue.Replace(":///", "://")

                    ' mstr_FullPath starts as the parent's page URL and stays so until the
                    ' Navigate URL box is left with text in it.
                    mstr_FullPath = strValue
                    txtParentMenuUrl.Text = strValue

                    ' Example, with an FTP prefix that contains no "callanix": the path above becomes
                    ' the folder "/callanix/external/wcpages/events/" plus the prefix, lowercased.
                    ' GetApiFilePath then reduces it to "/external/wcpages/events/".
                    strParentPagePath = ConvertWebURLToRelativeFTPFolder(strValue).ToLower
                End If

                ' When the parent has no stored URL, strParentPagePath is still "" here, so both
                ' template searches below run on an empty folder path.
                strParentPagePath = GetApiFilePath(strParentPagePath)

                '*******************************************************************************************
                'SEARCH FOR A TEMPLATE.ASPX PAGE IN THE SAME DIRECTORY THE PARENT MENU ITEM IS LOCATED IN
                'THIS STRING IS USED TO TAKE THE LEADING PATH AND USES THAT AS A BASIS TO
                'SEARCH FOR A TEMPLATE

                'PARENT MENU IS IN CALLANIX://EXTERNAL/WCPAGES/EVENTS/EVENTS MAIN.ASPX
                'TEMP WILL = CALLANIX://EXTERNAL/WCPAGES/EVENTS/TEMPLATE.ASPX

                '*******************************************************************************************
                Dim ftpURLPath As String = ""
                Dim ftpRoot As String = ""
                If WC_ApplicationManager.ApplicationInstance.FTPRoot2.Trim <> "" Then
                    ftpRoot = WC_ApplicationManager.ApplicationInstance.FTPRoot2
                    ftpURLPath = WC_ApplicationManager.ApplicationInstance.FTPPathFromRootToCALLANIXFolder2
                Else
                    ftpRoot = WC_ApplicationManager.ApplicationInstance.FTPRoot.Trim
                    ftpURLPath = WC_ApplicationManager.ApplicationInstance.FTPpathFromRootToCALLANIXFolder
                End If
                '*******************************************************************************************

                '*******************************************************************************************
                'CLEAN UP THE URL WHEN spcified as a full path
                '*******************************************************************************************
                If mbol_UseFullPath Then
                    ' Rebuilds mstr_URLPath from the API path without empty segments or the first
                    ' element. Example: "/external/wcpages/events/" splits into "", external,
                    ' wcpages, events and "", which gives "/external/wcpages/events".
                    Dim s() As String
                    Dim strTempPath As String = ""
                    s = strParentPagePath.Split("/"c)

                    For i As Integer = 1 To s.Length - 1
                        If s(i).ToString <> "" Then
                            strTempPath = strTempPath + "/" + s(i).ToString
                        End If
                    Next
                    mstr_URLPath = strTempPath
                End If
                '*******************************************************************************************
                Dim bolFilesFound As Boolean = False
                ' First search: the parent's own folder.
                bolFilesFound = LocalTemplateFound(strParentPagePath)

                Dim strTempUrlPath As String = ""
                ' Found in the parent's folder: the template folder is that folder without empty
                ' segments and without a trailing slash.
                If bolFilesFound Then
                    Dim a() As String
                    a = strParentPagePath.Split("/"c)
                    For i As Integer = 1 To a.Length - 1
                        If a(i).ToString <> "" Then
                            strTempUrlPath = strTempUrlPath + "/" + a(i).ToString
                        End If
                    Next
                Else
                    ' Fallback: keeps the path up to the first segment containing "external" plus
                    ' the one segment after it. Example: "/external/wcpages/events/" gives
                    ' "/external/wcpages".
                    Dim a() As String
                    a = strParentPagePath.Split("/"c)
                    For i As Integer = 0 To a.Length - 1
                        If a(i).ToString <> "" Then
                            If Not a(i).ToLower().Contains("external") Then
                                strTempUrlPath = strTempUrlPath + "/" + a(i).ToString
                            Else
                                strTempUrlPath = strTempUrlPath + "/" + a(i).ToString + "/" + a(i + 1)
                                Exit For
                            End If
                        End If
                    Next
                    ' Second search, in the shortened folder.
                    bolFilesFound = LocalTemplateFound(strTempUrlPath)

                    ' Builds the same shortened path again, starting at element 1; this matches
                    ' the first pass whenever the path begins with "/", since element 0 is then
                    ' empty.
                    If bolFilesFound Then
                        strTempUrlPath = ""
                        Dim b() As String
                        b = strParentPagePath.Split("/"c)
                        For i As Integer = 1 To b.Length - 1
                            If b(i).ToString <> "" Then
                                If Not b(i).ToLower().Contains("external") Then
                                    strTempUrlPath = strTempUrlPath + "/" + b(i).ToString
                                Else
                                    strTempUrlPath = strTempUrlPath + "/" + b(i).ToString + "/" + b(i + 1)
                                    Exit For
                                End If
                            End If
                        Next
                    Else
                        ' Reached only when neither folder has Template.aspx; the message is shown
                        ' by the Load handler's catch.
                        Throw New Exception("A template page cannot be found.  Please contact BelbeNix Support.")
                    End If
                End If

                ' Example: "/external/wcpages" becomes "/external/wcpages/Template.aspx", which is
                ' lowercased when it is written to the text box.
                strPagePath = strTempUrlPath & "/Template.aspx"
            Else
                ' Root items always use the template at the top of WCPages under the web root.
                strPagePath = mstr_WebRoot & "/CALLANIX/External/WCPages/Template.ASPX"
            End If

            ' Setting the text raises txtTemplatePage_TextChanged, which enables
            ' grpWebControlSettings for a non-blank path; that group decides whether a save also
            ' generates a page.
            txtTemplatePage.Text = strPagePath.ToLower

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Lists the folder through the file system client and returns True as soon as an item is named
    ''' template.aspx. The check ignores case and surrounding spaces and does not look at whether
    ''' the item is a folder. An empty listing gives False, and client exceptions pass to the
    ''' caller.
    ''' </summary>
    Private Function LocalTemplateFound(strFolderPath As String) As Boolean
        '*******************************************************************************************
        'SEARCH FOR LOCAL FILES IF THE FUNCTION RETURNS TRUE
        '*******************************************************************************************
        Dim bolFilesFound As Boolean = False

        Try

            strFolderPath = GetApiFilePath(strFolderPath)

            Dim fileSystemItems As List(Of WC_FileSystemItem) = _apiFileSystemClient.GetCALLANIXFileSystemItems(strFolderPath)

            For Each fsi As WC_FileSystemItem In fileSystemItems
                If fsi.ItemName.ToString.ToLower.Trim = "template.aspx" Then
                    bolFilesFound = True
                    Exit For
                End If
            Next

        Catch ex As Exception
            Throw ex
        End Try

        Return bolFilesFound

    End Function

    ''' <summary>
    ''' Must run after GetParentMenuItems so the parent id can be found in the list. When setting
    ''' SelectedValue changes the selection, ddParentMenu_SelectedIndexChanged rewrites
    ''' txtParentMenuUrl with the parent's stored NavigateUrl, which replaces the normalized URL
    ''' that GetDefaultTemplatePage wrote.
    ''' </summary>
    Private Sub GetNewMenuSetUp()
        Try
            Dim objMenu As New IG_WebMenu
            If mint_ParentMenuID <> 0 Then
                ddParentMenu.SelectedValue = mint_ParentMenuID
            End If
            txtMenuText.Text = ""
            txtNavigateURL.Text = ""
            txtImageURL.Text = ""
            txtSeperatorImageURL.Text = ""
            txtPopOutImageURL.Text = ""
            ' The sort index proposed for the chosen parent is shown as text; cmdSave_Click saves
            ' the trimmed text as typed.
            txtSortIndex.Text = objMenu.GetNextMenuItemSortIndex(mint_ParentMenuID).ToString
            rdoSameWindow.Checked = True
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Copies the row for mint_WebMenuID into the controls. The query asks for the top row only, so
    ''' the loop body runs once or, if there is no such row, not at all. A target of "_BLANK" in any
    ''' case selects the new-window option.
    ''' </summary>
    Private Sub LoadWebMenuItem()
        Try
            Dim objData As New IG_Data
            objData.OpenDataReader("Select top 1 * From WebMenu Where MenuID = " & mint_WebMenuID.ToString)
            While (objData.DataReader.Read())
                txtMenuID.Text = mint_WebMenuID.ToString
                txtMenuText.Text = objData.DataReader("MenuText").ToString
                ddParentMenu.SelectedValue = CType(objData.DataReader("ParentMenuID"), Integer)
                txtNavigateURL.Text = objData.DataReader("NavigateURL").ToString
                txtImageURL.Text = objData.DataReader("ImageURL").ToString
                txtSeperatorImageURL.Text = objData.DataReader("SeperatorImageURL").ToString
                txtPopOutImageURL.Text = objData.DataReader("PopOutImageURL").ToString
                txtSortIndex.Text = objData.DataReader("SortIndex").ToString
                ddContentType.SelectedValue = CType(objData.DataReader("AutoCreateSubMenusFromContentTypeID"), Integer)
                If objData.DataReader("Hide") Then
                    chkHide.Checked = True
                Else
                    chkHide.Checked = False
                End If
                If objData.DataReader("NavigateURLTarget").ToString.ToUpper.Equals("_BLANK") Then
                    rdoNewWindow.Checked = True
                Else
                    rdoSameWindow.Checked = True
                End If
            End While
            objData.CloseDataReader()

            objData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the parent list with a first row that stands for a root item (MenuID 0 and an empty
    ''' URL), followed by every other menu ordered by SortIndex. The menu being edited is left out
    ''' so it cannot become its own parent.
    ''' </summary>
    Private Sub GetParentMenuItems()
        Try
            dsParentMenus.Tables(0).Rows.Clear()
            Dim objData As New IG_Data
            Dim dr As DataRow
            dr = dsParentMenus.Tables(0).NewRow
            dr("MenuText") = "No Parent Menu (This is a root menu)"
            dr("MenuID") = 0
            dr("NavigateUrl") = ""
            dsParentMenus.Tables(0).Rows.Add(dr)
            objData.GetDataAdapter("Select MenuText, MenuID, NavigateUrl From WebMenu Where MenuID <> " & mint_WebMenuID.ToString & " Order By SortIndex ASC").Fill(dsParentMenus.Tables(0))
            objData.Dispose()
            ' Index 0 is the root row, so a new item defaults to root until GetNewMenuSetUp
            ' selects the caller's parent.
            If dsParentMenus.Tables(0).Rows.Count > 0 Then ddParentMenu.SelectedIndex = 0
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Fills three data sets with the same image list. Each set starts with a blank row whose
    ''' ContentID is 0, and each row is copied separately so each set holds its own rows.
    ''' </summary>
    Private Sub GetWebContentImages()
        Try
            Dim objWebContent As New IG_WebContent
            Dim dr1 As DataRow = dsWebContentImages1.Tables(0).NewRow
            Dim dr2 As DataRow = dsWebContentImages2.Tables(0).NewRow
            Dim dr3 As DataRow = dsWebContentImages3.Tables(0).NewRow

            dr1("Title") = ""
            dr1("URL") = ""
            dr1("ContentID") = 0

            dr2("Title") = ""
            dr2("URL") = ""
            dr2("ContentID") = 0

            dr3("Title") = ""
            dr3("URL") = ""
            dr3("ContentID") = 0

            dsWebContentImages1.Tables(0).Rows.Add(dr1)
            dsWebContentImages2.Tables(0).Rows.Add(dr2)
            dsWebContentImages3.Tables(0).Rows.Add(dr3)

            Dim dr As DataRow
            For Each dr In objWebContent.GetWebContentImages.Rows
                Dim drImage1 As DataRow = dsWebContentImages1.Tables(0).NewRow
                drImage1("Title") = dr("Title").ToString
                drImage1("URL") = dr("URL").ToString
                drImage1("ContentID") = CType(dr("ContentID"), Integer)
                dsWebContentImages1.Tables(0).Rows.Add(drImage1)

                Dim drImage2 As DataRow = dsWebContentImages2.Tables(0).NewRow
                drImage2("Title") = dr("Title").ToString
                drImage2("URL") = dr("URL").ToString
                drImage2("ContentID") = CType(dr("ContentID"), Integer)
                dsWebContentImages2.Tables(0).Rows.Add(drImage2)

                Dim drImage3 As DataRow = dsWebContentImages3.Tables(0).NewRow
                drImage3("Title") = dr("Title").ToString
                drImage3("URL") = dr("URL").ToString
                drImage3("ContentID") = CType(dr("ContentID"), Integer)
                dsWebContentImages3.Tables(0).Rows.Add(drImage3)
            Next

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Clears the records list and adds a "None" row with ContentID 0, then appends the content
    ''' records of the given type that are not images. Choosing "None" passes 0 to GetFinalHTML,
    ''' which then leaves the ContentID placeholder unchanged.
    ''' </summary>
    Private Sub GetWebContentRecordsThatARENOTImages(ContentTypeID As Integer)
        Try
            dsWebContentRecords.Tables(0).Rows.Clear()

            Dim objWebContent As New IG_WebContent
            Dim dr1 As DataRow = dsWebContentRecords.Tables(0).NewRow
            dr1("Title") = "None"
            dr1("URL") = ""
            dr1("ContentID") = 0
            dsWebContentRecords.Tables(0).Rows.Add(dr1)

            Dim dr As DataRow
            For Each dr In objWebContent.GetWebContentRecordsThatAreNotImages(ContentTypeID).Rows
                Dim drImage1 As DataRow = dsWebContentRecords.Tables(0).NewRow
                drImage1("Title") = dr("Title").ToString
                drImage1("URL") = dr("URL").ToString
                drImage1("ContentID") = CType(dr("ContentID"), Integer)
                dsWebContentRecords.Tables(0).Rows.Add(drImage1)
            Next

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Both type tables are filled from one query, but only dsContentType gets the "None" row with
    ''' id 0. So ddContentType defaults to 0, which saves AutoCreateSubMenusFromContentTypeID as 0,
    ''' while ddWebContentType starts on the first real type.
    ''' </summary>
    Private Sub GetContentTypes()
        Try
            dsContentType.Tables(0).Rows.Clear()

            Dim objData As New IG_Data
            Dim dr As DataRow = dsContentType.Tables(0).NewRow
            dr("ContentType") = "None"
            dr("ContentTypeID") = 0
            dsContentType.Tables(0).Rows.Add(dr)

            Dim strSQL As String
            strSQL = "Select ContentType, ContentTypeID From WebContentType Order By ContentType ASC"
            objData.GetDataAdapter(strSQL).Fill(dsContentType.Tables(0))
            ' A second adapter fills the second table, so the two lists hold separate rows.
            objData.GetDataAdapter(strSQL).Fill(dsContentType2.Tables(0))
            objData.Dispose()

            ddContentType.DataSource = dsContentType.Tables(0)
            ddWebContentType.DataSource = dsContentType2.Tables(0)
            If dsContentType.Tables(0).Rows.Count > 0 Then ddContentType.SelectedIndex = 0
            If dsContentType2.Tables(0).Rows.Count > 0 Then ddWebContentType.SelectedIndex = 0
            ddContentType.DisplayMember = "ContentType"
            ddContentType.ValueMember = "ContentTypeID"
            ddWebContentType.DisplayMember = "ContentType"
            ddWebContentType.ValueMember = "ContentTypeID"
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Only sets the dialog result; nothing is written.
    ''' </summary>
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' The order is: confirm, check the folder, download the template, insert the menu, then pick
    ''' or create content, build the HTML and upload. The menu record and any new content record are
    ''' already saved before the upload, so a later failure leaves them in place. Any exception is
    ''' recorded and shown, and the dialog stays open.
    ''' </summary>
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim objResult As DialogResult
            objResult = MessageBox.Show("Are you sure you want to save this menu item?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If objResult = DialogResult.Yes Then
                ' The check uses the parent URL box and the new page name. Example:
                ' "/callanix/external/wcpages/events/events_main.aspx" with "summer_camp.aspx"
                ' tests for an "events" folder inside "wcpages".
                If DestinationFolderExists(txtParentMenuUrl.Text) Then

                    '******************************************************************************************************
                    'GET THE TEMPLATE HTML FROM THE TEMPLATE PAGE ID IN THE TEXT BOX
                    '******************************************************************************************************
                    Dim strTemplateHTML As String = ""
                    If txtTemplatePage.Text.Trim <> "" Then
                        ' The template is downloaded before the insert, so a failed download stops
                        ' the save before anything is written.
                        strTemplateHTML = GetTemplatePageHTML(txtTemplatePage.Text.Trim)
                    End If
                    '******************************************************************************************************

                    '******************************************************************************************************
                    'INSERT INTO DATABASE
                    '******************************************************************************************************
                    Dim objMenu As New IG_WebMenu
                    ' The "None" row in ddContentType gives 0 here.
                    objMenu.AutoCreateSubMenusFromContentTypeID = CInt(ddContentType.SelectedValue)
                    If chkHide.Checked Then
                        objMenu.Hide = 1
                    Else
                        objMenu.Hide = 0
                    End If
                    objMenu.MenuText = txtMenuText.Text.Trim
                    objMenu.ParentMenuID = CInt(ddParentMenu.SelectedValue)
                    objMenu.SortIndex = txtSortIndex.Text.Trim
                    objMenu.NavigateURL = txtNavigateURL.Text.Trim
                    objMenu.ImageURL = txtImageURL.Text.Trim
                    objMenu.SeperatorImageURL = txtSeperatorImageURL.Text.Trim
                    objMenu.PopOutImageURL = txtPopOutImageURL.Text.Trim
                    objMenu.AdvancedCMS = 0
                    If rdoNewWindow.Checked Then
                        objMenu.NavigateURLTarget = "_BLANK"
                    Else
                        objMenu.NavigateURLTarget = ""
                    End If
                    ' GetFinalHTML below reads objMenu.MenuID after this insert and replaces
                    ' MenuID placeholders only when that value is above 0.
                    objMenu.InsertWebMenu()
                    '******************************************************************************************************

                    If txtTemplatePage.Text.Trim <> "" And grpWebControlSettings.Enabled Then

                        '******************************************************************************************************
                        'GET THE FINAL HTML
                        '******************************************************************************************************
                        Dim intWebContentID As Integer
                        ' Existing content takes its id from the picker, and "None" gives 0. New
                        ' content first inserts a record built from the page fields and then uses
                        ' its ContentID.
                        If rdoExistingContent.Checked Then
                            intWebContentID = ddWebContent.SelectedValue
                        Else
                            Dim objWebContent As New IG_WebContent
                            objWebContent.ContentFormat = "HTML"
                            objWebContent.ContentTitle = txtPageTitle.Text.Trim
                            objWebContent.ContentTypeID = CInt(ddWebContentType.SelectedValue)
                            objWebContent.HTML = txtDefaultWebContentHTMLText.Text.Trim
                            objWebContent.MenuText = txtMenuText.Text.Trim
                            objWebContent.MetaDescription = txtMetaDescription.Text.Trim
                            objWebContent.MetaKeywords = txtMetaKeywords.Text.Trim
                            objWebContent.PageTitle = txtPageTitle.Text.Trim
                            objWebContent.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                            objWebContent.DateCreated = Date.Now.ToString
                            objWebContent.DateChanged = Date.Now.ToString
                            objWebContent.InsertWebContent()
                            intWebContentID = objWebContent.ContentID
                        End If

                        ' The ad keyword is read from the text box at save time, so any edit made
                        ' after txtMenuText_leave set it is kept.
                        Dim strFinalHTML As String = GetFinalHTML(strTemplateHTML, intWebContentID, txtAdKeyword.Text.Trim, objMenu.MenuID, objMenu.ParentMenuID)
                        '******************************************************************************************************

                        '******************************************************************************************************
                        'CREATE AND SAVE THE NEW ASPX PAGE TO THE SERVER
                        '******************************************************************************************************
                        SaveNewASPXPage(strFinalHTML, txtNewASPXPageName.Text.Trim)
                        '******************************************************************************************************

                        'OPEN THE FORM TO EDIT THE WEB CONTENT
                        If chkOpenWebContentrecordForEditing.Checked And rdoNewContent.Checked Then
                            ' Opens modally, and only for content created by this save.
                            Dim Form As New frmWebContentMain
                            Form.AddContentID(intWebContentID)
                            Form.DialogMode = True
                            Form.ShowDialog()
                        End If

                    End If

                    ' Closes the dialog only after every step above has succeeded.
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                Else
                    ' Thrown inside the Try, so it is recorded and shown by the Catch below like
                    ' any other failure.
                    Throw New Exception("Save failed.  The destination folder indicated in the URL does not exist.  Please either create the folder and try again or indicate a different folder in the URL.")
                End If
            End If
        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
        ' Runs on success and on a handled error alike, because the Catch does not rethrow.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds the web path of the new page from the given URL's folder segments and the new page
    ''' name. It adds the /external/wcpages and /callanix roots when they are missing and turns the
    ''' result into an FTP folder. It then lists that folder's parent and returns True when it
    ''' contains a directory with the folder's name.
    ''' </summary>
    Private Function DestinationFolderExists(URL As String) As Boolean
        Dim bolFolderExists As Boolean = False
        Try
            Dim arr() As String
            Dim i As Integer
            Dim strFileName As String
            Dim strFtpStartingPath As String
            Dim strAbsoluteFTPFolderPath As String

            Dim strFullWebPath As String = ""
            Dim strWebPath As String = ""
            If URL.Contains("http") Then
                URL = URL.Replace("http://", "").Replace("https://", "").ToLower
                arr = URL.Split("/"c)
                For i = 1 To arr.Length - 1
                    ' Segments containing ".aspx" are dropped, so only folders remain before the
                    ' new page name is added.
                    If arr(i).ToString <> "" And Not arr(i).ToString.ToLower.Contains(".aspx") Then
                        strFullWebPath = strFullWebPath & "/" & arr(i).ToString
                    End If
                Next
            Else
                arr = URL.Split("/"c)
                For i = 0 To arr.Length - 1
                    If arr(i).ToString <> "" And Not arr(i).ToString.ToLower.Contains(".aspx") Then
                        strFullWebPath = strFullWebPath & "/" & arr(i).ToString
                    End If
                Next
            End If
            ' Adding the page name gives ConvertWebURLToRelativeFTPFolder a file name to strip, so
            ' its result ends with the folder followed by "/".
            strWebPath = strFullWebPath & "/" & txtNewASPXPageName.Text.Trim

            If Not strWebPath.ToLower.Contains("/external/") Then
                strWebPath = "/external/wcpages" & strWebPath
            End If
            If Not strWebPath.ToLower.StartsWith("/callanix") Then
                strWebPath = "/callanix" & strWebPath
            End If

            strFullWebPath = strWebPath.ToLower

            '******************************************************************************************************
            'INDICATE THE FTP FULL PATH FROM THE HOME DIRECTORY OF THE FTP USER ACCESSING THE BELBENIX FOLDER
            '******************************************************************************************************
            strFtpStartingPath = ConvertWebURLToRelativeFTPFolder(strFullWebPath)

            '******************************************************************************************************
            'SPLIT THE PATH INTO THE PARENT FOLDER AND THE TARGET FOLDER NAME
            '******************************************************************************************************
            strAbsoluteFTPFolderPath = ""
            strFileName = ""
            Dim dtParent As New DataTable
            ' Example with an empty FTP prefix: "/CALLANIX/EXTERNAL/WCPAGES/EVENTS/" splits into "",
            ' CALLANIX, EXTERNAL, WCPAGES, EVENTS and "". The parent becomes "/CALLANIX/EXTERNAL/WCPAGES/"
            ' and the folder sought is EVENTS, the second to last element.
            Dim ar() As String = strFtpStartingPath.Split("/")
            For i = 0 To ar.Count - 3
                strAbsoluteFTPFolderPath = strAbsoluteFTPFolderPath + ar(i).ToString + "/"
            Next
            strFileName = (ar(ar.Count - 2)).ToString

            'Get the files at the provided path.
            strAbsoluteFTPFolderPath = GetApiFilePath(strAbsoluteFTPFolderPath)
            ' The parent folder is listed because the target folder is found by name among its
            ' children.
            Dim fileSystemItems As List(Of WC_FileSystemItem) = _apiFileSystemClient.GetCALLANIXFileSystemItems(strAbsoluteFTPFolderPath)

            For Each fsi As WC_FileSystemItem In fileSystemItems
                ' Only folders count; both names are lowercased because the FTP path comes back
                ' upper-cased from the "/" branch of the converter.
                If fsi.IsDirectory And fsi.ItemName.ToString.ToLower = strFileName.ToLower Then
                    bolFolderExists = True
                    Exit For
                End If
            Next fsi
            '******************************************************************************************************
        Catch ex As Exception
            Throw ex
        End Try

        Return bolFolderExists
    End Function

    ''' <summary>
    ''' Scans every row and keeps the value from the last row whose display text matches, ignoring
    ''' case and surrounding spaces; it returns "" when no row matches or the table is empty.
    ''' </summary>
    Private Function GetValueField(DataTable As DataTable, DisplayValue As String, DisplayField As String, ValueField As String) As String
        GetValueField = ""
        Try
            Dim dr As DataRow
            For Each dr In DataTable.Rows
                If dr(DisplayField).ToString.Trim.ToUpper = DisplayValue.Trim.ToUpper Then
                    GetValueField = dr(ValueField).ToString
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Returns the URL as given, so the Leave handlers that call it only trim their text.
    ''' </summary>
    Private Function AddHTTPIfNecessary(URL As String) As String
        AddHTTPIfNecessary = URL
    End Function

    ''' <summary>
    ''' These checks are case-sensitive. Example: "/events/summer_camp.aspx" becomes
    ''' "/callanix/external/wcpages/events/summer_camp.aspx" in mstr_FullPath, the source SaveNewASPXPage
    ''' uses.
    ''' </summary>
    Private Sub txtNavigateURL_Leave(sender As Object, e As EventArgs) Handles txtNavigateURL.Leave
        ' With a blank box mstr_FullPath keeps its earlier value, so the page goes to the parent
        ' URL's folder.
        If txtNavigateURL.Text.Trim <> "" Then
            txtNavigateURL.Text = AddHTTPIfNecessary(txtNavigateURL.Text.Trim)
            mstr_FullPath = txtNavigateURL.Text
            If Not mstr_FullPath.Contains("/external/") Then
                mstr_FullPath = "/external/wcpages" & mstr_FullPath
            End If
            If Not mstr_FullPath.StartsWith("/callanix") Then
                mstr_FullPath = "/callanix" & mstr_FullPath
            End If
        End If
    End Sub

    ''' <summary>
    ''' This handler and the two after it only trim the image URLs, through AddHTTPIfNecessary.
    ''' </summary>
    Private Sub txtSeperatorImageURL_Leave(sender As Object, e As EventArgs) Handles txtSeperatorImageURL.Leave
        If txtSeperatorImageURL.Text.Trim <> "" Then
            txtSeperatorImageURL.Text = AddHTTPIfNecessary(txtSeperatorImageURL.Text.Trim)
        End If
    End Sub

    Private Sub txtImageURL_Leave(sender As Object, e As EventArgs) Handles txtImageURL.Leave
        If txtImageURL.Text.Trim <> "" Then
            txtImageURL.Text = AddHTTPIfNecessary(txtImageURL.Text.Trim)
        End If
    End Sub

    Private Sub txtPopOutImageURL_Leave(sender As Object, e As EventArgs) Handles txtPopOutImageURL.Leave
        If txtPopOutImageURL.Text.Trim <> "" Then
            txtPopOutImageURL.Text = AddHTTPIfNecessary(txtPopOutImageURL.Text.Trim)
        End If
    End Sub

    ''' <summary>
    ''' The picker opens in page-link mode, while the three image buttons below set ShowImageURL to
    ''' True. The text box changes only when the picker returns OK.
    ''' </summary>
    Private Sub cmdLookUpNavigateURL_Click(sender As Object, e As EventArgs) Handles cmdLookUpNavigateURL.Click
        Try
            Dim objForm As New frmURLDialogPicker
            objForm.ShowImageURL = False
            objForm.ShowDialog()

            If objForm.DialogResult = Windows.Forms.DialogResult.OK Then
                txtNavigateURL.Text = objForm.URL.Trim
            End If
        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub

    Private Sub cmdLookUpImageURL_Click(sender As Object, e As EventArgs) Handles cmdLookUpImageURL.Click
        Try
            Dim objForm As New frmURLDialogPicker
            objForm.ShowImageURL = True
            objForm.ShowDialog()

            If objForm.DialogResult = Windows.Forms.DialogResult.OK Then
                txtImageURL.Text = objForm.URL.Trim
            End If
        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub

    Private Sub cmdLookUpPopOutImageURL_Click(sender As Object, e As EventArgs) Handles cmdLookUpPopOutImageURL.Click
        Try
            Dim objForm As New frmURLDialogPicker
            objForm.ShowImageURL = True
            objForm.ShowDialog()

            If objForm.DialogResult = Windows.Forms.DialogResult.OK Then
                txtPopOutImageURL.Text = objForm.URL.Trim
            End If
        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub

    Private Sub cmdLookUpSeperatorImageURL_Click(sender As Object, e As EventArgs) Handles cmdLookUpSeperatorImageURL.Click
        Try
            Dim objForm As New frmURLDialogPicker
            objForm.ShowImageURL = True
            objForm.ShowDialog()

            If objForm.DialogResult = Windows.Forms.DialogResult.OK Then
                txtSeperatorImageURL.Text = objForm.URL.Trim
            End If
        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub

    ''' <summary>
    ''' Downloads the template through the file system client into the temp folder under its own
    ''' file name and returns the file's text. Any failure is recorded here and thrown again with
    ''' the URL in the message, so the caller's handler records it a second time.
    ''' </summary>
    Private Function GetTemplatePageHTML(URL As String) As String
        Dim strHTML As String = ""
        Try
            Dim strURL As String = URL
            Dim dwReserved As Integer = 0
            Dim strLocalSaveFile As String = ""
            Dim strFileName As String = Path.GetFileName(URL)
            ' The folder from ConvertWebURLToRelativeFTPFolder and the file name taken from the
            ' URL are joined again at the download step.
            Dim strRelativeFilePath As String = ConvertWebURLToRelativeFTPFolder(strURL)

            '*****************************************************************************************************************************
            'NOW DOWNLOAD THE FILE AND SAVE IT LOCALLY
            '*****************************************************************************************************************************
            Dim strFTPPath As String = ""

            If strURL <> "" Then
                If Not strURL.ToUpper.Contains(WC_ApplicationManager.ApplicationInstance.WebRoot.ToUpper) Then
                    strURL = WC_ApplicationManager.ApplicationInstance.WebRoot & strURL
                End If

                If Not strURL.ToUpper.Trim.StartsWith("HTTP://") And Not strURL.ToUpper.Trim.StartsWith("HTTPS://") Then strURL = "http://" & strURL
            End If

            If strURL.ToUpper.StartsWith("HTTP:///") Then strURL = strURL.ToUpper.Replace("HTTP:///", "HTTP://")

            strURL = strURL.ToLower

            Dim strFTPURLPath As String = ""
            Dim ftpRoot As String = ""
            If WC_ApplicationManager.ApplicationInstance.FTPRoot2.Trim <> "" Then
                ftpRoot = WC_ApplicationManager.ApplicationInstance.FTPRoot2
                strFTPURLPath = WC_ApplicationManager.ApplicationInstance.FTPPathFromRootToCALLANIXFolder2
            Else
                ftpRoot = WC_ApplicationManager.ApplicationInstance.FTPRoot.Trim
                strFTPURLPath = WC_ApplicationManager.ApplicationInstance.FTPpathFromRootToCALLANIXFolder
            End If

            If strFTPURLPath.Trim = "" Then
                strFTPPath = strRelativeFilePath
            Else
                strFTPPath = "/" & WC_ApplicationManager.ApplicationInstance.FTPPathFromRootToCALLANIXFolder2 & strRelativeFilePath
            End If

            ' Each download writes over the temp copy, and templates with the same file name share
            ' one temp path.
            mstr_LocalTempFileName = Path.GetTempPath & "\" & strFileName

            'Get the file if it exists and save it to the temp file variable.
            Dim sourceFile As Object = GetApiFilePath(strRelativeFilePath & "/" & strFileName)
            _apiFileSystemClient.DownloadCALLANIXFile(sourceFile, mstr_LocalTempFileName)

            strHTML = My.Computer.FileSystem.ReadAllText(mstr_LocalTempFileName)

        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            Throw New Exception("Error trying to get the template page at " & URL & "." & vbCrLf & vbCrLf & ex.Message)
        End Try

        Return strHTML
    End Function

    ''' <summary>
    ''' Turns a web URL into a folder path under the FTP path to the CALLANIX folder. The result is
    ''' upper-cased on the "/" branch and lower-cased on the host branch, so callers either compare
    ''' without case or lower it. An empty URL gives "" with no prefix.
    ''' </summary>
    Private Function ConvertWebURLToRelativeFTPFolder(URL As String) As String
        Dim strLocalPath As String = ""

        Try
            If URL.Trim <> "" Then
                '*****************************************************************************************************************************************
                'REMOVE THE WEB ROOT FROM PATH
                strLocalPath = URL.ToUpper.Trim.Replace(WC_ApplicationManager.ApplicationInstance.WebRoot.Trim.ToUpper, "")
                strLocalPath = strLocalPath.Replace("\", "/")
                '*****************************************************************************************************************************************

                '*****************************************************************************************************************************************
                'REMOVE OFF THE FILE NAME
                If strLocalPath.ToLower.Contains(".aspx") Then
                    ' Replace removes the upper-cased file name wherever that text occurs in the
                    ' path.
                    Dim strFileName As String = Path.GetFileName(strLocalPath).ToUpper.Trim
                    strLocalPath = strLocalPath.Replace(strFileName, "")
                End If
                '****************************************************************************************************************************************

                '****************************************************************************************************************************************
                'IF PARTIAL PATH IS GIVEN IN THE INDEX PAGE THEN ADD THE REST OF IT
                If Not strLocalPath.StartsWith("/") Then
                    If strLocalPath.ToLower.Contains("http://") Then strLocalPath = strLocalPath.ToLower.Replace("http://", "")
                    Dim i As Integer = 0
                    Dim arr() As String = strLocalPath.Split("/"c)
                    strLocalPath = ""
                    For i = 1 To arr.Length - 1
                        strLocalPath = strLocalPath & "/" & arr(i).ToString
                    Next
                    If Not strLocalPath.ToLower.Contains("/external/") Then strLocalPath = "/external/wcpages" & strLocalPath
                    If Not strLocalPath.ToLower.StartsWith("/callanix") Then strLocalPath = "/callanix" & strLocalPath
                End If
                '****************************************************************************************************************************************
                strLocalPath = mstr_FTPPathFromRootToCALLANIXFolder & strLocalPath
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return strLocalPath
    End Function

    ''' <summary>
    ''' Like ConvertWebURLToRelativeFTPFolder, but keeps the file name and does no host or /callanix
    ''' handling.
    ''' </summary>
    Private Function ConvertWebURLToRelativeFTPFile(URL As String) As String
        Dim strLocalPath As String = ""

        Try
            If URL.Trim <> "" Then
                '*****************************************************************************************************************************************
                'REMOVE THE WEB ROOT FROM PATH
                strLocalPath = URL.ToUpper.Trim.Replace(WC_ApplicationManager.ApplicationInstance.WebRoot.Trim.ToUpper, "")
                strLocalPath = strLocalPath.Replace("\", "/")
                '*****************************************************************************************************************************************

                strLocalPath = mstr_FTPPathFromRootToCALLANIXFolder & strLocalPath
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return strLocalPath
    End Function

    Private Sub ConnectToFTP()
        Try
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Splits the template on single spaces into tokens. Each token that equals a NAME="0"
    ''' placeholder, ignoring case and spaces around it, is replaced throughout the text together
    ''' with its leading space. A placeholder touching other text, such as ContentID="0"/&gt;, is
    ''' not a token of its own and stays as it is. Example: ContentID="0" with content 42 becomes
    ''' ContentID="42".
    ''' </summary>
    Private Function GetFinalHTML(TemplateHTML As String, NewContentID As Integer, AdKeyword As String, MenuID As Integer, ParentMenuID As Integer) As String
        Dim strFinalHTML As String = TemplateHTML
        Try
            Dim strItem As String
            Dim q As String = """" 'QUOTE
            Dim strEmpty As String = q & "0" & q
            Dim arrLines() As String = TemplateHTML.Trim.Split(" ")
            For Each strLine As String In arrLines
                strItem = strLine
                ' A zero id or an empty keyword leaves the matching placeholder unchanged.
                If NewContentID > 0 Then
                    If strItem.ToUpper.Trim = "CONTENTID=" & strEmpty Then
                        ' Replace matches the token as written in the template and changes every
                        ' copy at once, so later identical tokens find nothing left to change.
                        strFinalHTML = strFinalHTML.Replace(" " & strItem, " ContentID=" & q & NewContentID.ToString & q)
                    End If
                End If
                If AdKeyword.Trim <> String.Empty Then
                    If strItem.ToUpper.Trim = "ADKEYWORD=" & strEmpty Then
                        strFinalHTML = strFinalHTML.Replace(" " & strItem, " AdKeyword=" & q & AdKeyword.Trim & q)
                    End If
                End If
                If MenuID > 0 Then
                    If strItem.ToUpper.Trim = "MENUID=" & strEmpty Then
                        strFinalHTML = strFinalHTML.Replace(" " & strItem, " MenuID=" & q & MenuID.ToString & q)
                    End If
                End If
                ' Depends on ParentMenuID but writes MenuID. The preview passes MenuID 0, so with
                ' parent 5 it shows LevelModeBaseMenuID="0" plus one attribute for each ticked
                ' level option.
                If ParentMenuID > 0 Then
                    If strItem.ToUpper.Trim = "LEVELMODEBASEMENUID=" & strEmpty Then
                        Dim strNewLine As String = "  LevelModeBaseMenuID=" & q & MenuID.ToString & q
                        If chkShowParentMenu.Checked Then strNewLine = strNewLine & " LevelModeShowParentMenu=" & q & "True" & q
                        If chkShowParentMenuPeers.Checked Then strNewLine = strNewLine & " LevelModeShowParentMenuPeers=" & q & "True" & q
                        If chkShowBaseMenu.Checked Then strNewLine = strNewLine & " LevelModeShowBaseMenu=" & q & "True" & q
                        If chkShowBaseMenuPeers.Checked Then strNewLine = strNewLine & " LevelModeShowBaseMenuPeers=" & q & "True" & q
                        If chkShowChildMenu.Checked Then strNewLine = strNewLine & " LevelModeShowChildMenuItems=" & q & "True" & q
                        If chkShowChildMenuChildren.Checked Then strNewLine = strNewLine & " LevelModeShowChildMenuChildMenuItems=" & q & "True" & q
                        strFinalHTML = strFinalHTML.Replace(" " & strItem, strNewLine)
                    End If
                End If
            Next

            ' A MasterPageFile attribute, found without regard to case, selects code-behind style
            ' title and meta assignments. Otherwise plain title and meta tags are replaced. Both
            ' kinds of match are exact and case-sensitive, quotes and spacing included.
            If strFinalHTML.ToUpper.Contains("MASTERPAGEFILE=" & q) Then
                strFinalHTML = strFinalHTML.Replace("Page.Header.Title = " & q & "0" & q, "Page.Header.Title = " & q & txtPageTitle.Text.Trim & q)
                strFinalHTML = strFinalHTML.Replace("metaKeywords.Content = " & q & "0" & q, "metaKeywords.Content = " & q & txtMetaKeywords.Text.Trim & q)
                strFinalHTML = strFinalHTML.Replace("metaDescr.Content = " & q & "0" & q, "metaDescr.Content = " & q & txtMetaDescription.Text.Trim & q)

                strFinalHTML = strFinalHTML.Replace("objMeta.SetTitle(" & q & "0" & q & ", Me.Page)", "objMeta.SetTitle(" & q & txtPageTitle.Text.Trim & q & ", Me.Page)")
                strFinalHTML = strFinalHTML.Replace("objMeta.AddMetaTagContent(" & q & "keywords" & q & ", " & q & "0" & q & ", Me.Page)", "objMeta.AddMetaTagContent(" & q & "keywords" & q & ", " & q & txtMetaKeywords.Text.Trim & q & ", Me.Page)")
                strFinalHTML = strFinalHTML.Replace("objMeta.AddMetaTagContent(" & q & "description" & q & ", " & q & "0" & q & ", Me.Page)", "objMeta.AddMetaTagContent(" & q & "description" & q & ", " & q & txtMetaDescription.Text.Trim & q & ", Me.Page)")
            Else
                ' The plain-page title placeholder includes the quotes, as in <title>"0"</title>,
                ' and the result has none.
                Dim strTitleA As String = "<title>" & q & "0" & q & "</title>"
                Dim strTitleB As String = "<title>" & txtPageTitle.Text.Trim & "</title>"
                Dim strDescriptionA As String = "<meta name=" & q & "description" & q & " content=" & q & "0" & q & "/>"
                Dim strDescriptionB As String = "<meta name=" & q & "description" & q & " content=" & q & txtMetaDescription.Text.Trim & q & "/>"
                Dim strKeywordsA As String = "<meta name=" & q & "keywords" & q & " content=" & q & "0" & q & "/>"
                Dim strKeywordsB As String = "<meta name=" & q & "keywords" & q & " content=" & q & txtMetaKeywords.Text.Trim & q & "/>"
                strFinalHTML = strFinalHTML.Replace(strTitleA, strTitleB)
                strFinalHTML = strFinalHTML.Replace(strDescriptionA, strDescriptionB)
                strFinalHTML = strFinalHTML.Replace(strKeywordsA, strKeywordsB)
            End If


        Catch ex As Exception
            Throw ex
        End Try

        Return strFinalHTML
    End Function

    ''' <summary>
    ''' Writes the HTML to a temp file named after the page, overwriting any earlier file of that
    ''' name. It builds the destination folder from mstr_FullPath the same way
    ''' DestinationFolderExists builds it from the URL it is given. It then has GetApiFilePath set
    ''' the upload target and uploads the file.
    ''' </summary>
    Private Sub SaveNewASPXPage(HTML As String, FileName As String)
        Try
            Dim strSourceFile As String = Path.GetTempPath & "\" & FileName
            My.Computer.FileSystem.WriteAllText(strSourceFile, HTML, False)

            '***************************************************************************************
            'GET THE FTPRoot PATH
            '***************************************************************************************
            Dim arr() As String
            Dim i As Integer
            Dim strWebPath As String = ""
            Dim strFtpStartingPath As String

            ' The folder check in cmdSave_Click runs on txtParentMenuUrl, while this method builds
            ' from mstr_FullPath. Example: mstr_FullPath
            ' "/callanix/external/wcpages/events/events_main.aspx" gives the folder ".../events",
            ' and the new page name is added after it.
            Dim strFullWebPath As String = mstr_FullPath
            If strFullWebPath.Contains("http") Then
                strFullWebPath = strFullWebPath.Replace("http://", "").Replace("https://", "").ToLower
                arr = strFullWebPath.Split("/"c)
                For i = 1 To arr.Length - 1
                    If arr(i).ToString <> "" And Not arr(i).ToString.ToLower.Contains(".aspx") Then
                        strWebPath = strWebPath & "/" & arr(i).ToString
                    End If
                Next
            Else
                arr = strFullWebPath.Split("/"c)
                For i = 0 To arr.Length - 1
                    If arr(i).ToString <> "" And Not arr(i).ToString.ToLower.Contains(".aspx") Then
                        strWebPath = strWebPath & "/" & arr(i).ToString
                    End If
                Next
            End If
            strWebPath = strWebPath & "/" & txtNewASPXPageName.Text.Trim

            If Not strWebPath.ToLower.Contains("/external/") Then
                strWebPath = "/external/wcpages" & strWebPath
            End If
            If Not strWebPath.ToLower.StartsWith("/callanix") Then
                strWebPath = "/callanix" & strWebPath
            End If

            strFullWebPath = strWebPath.ToLower
            '******************************************************************************************************
            'INDICATE THE FTP FULL PATH FROM THE HOME DIRECTORY OF THE FTP USER ACCESSING THE BELBENIX FOLDER
            '******************************************************************************************************
            strFtpStartingPath = ConvertWebURLToRelativeFTPFolder(strFullWebPath)

            'Resolve the upload path; this also sets the full web server path for the upload.
            strFtpStartingPath = GetApiFilePath(strFtpStartingPath, True) + Path.GetFileName(strSourceFile)

            '***************************************************************************************

            'Upload the file to the web server path.
            Dim objApiResponse As ApiResponse = _apiFileSystemClient.UploadCALLANIXFile(strSourceFile, mstr_fullWebServerPath)

            ' A failed upload becomes an exception carrying the API's message and is shown by the
            ' save handler.
            If objApiResponse.Error Then
                Throw New Exception(objApiResponse.Message)
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Shows the raw template text so it can be checked before saving.
    ''' </summary>
    Private Sub cmdgetTemplatePage_Click(sender As Object, e As EventArgs) Handles cmdgetTemplatePage.Click

        Me.Cursor = Cursors.WaitCursor
        Try
            If txtTemplatePage.Text.Trim <> "" Then
                txtTemplateHTML.Text = GetTemplatePageHTML(txtTemplatePage.Text.Trim)
            Else
                MessageBox.Show("Please enter the URL of a valid template page.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            End If
        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Each time the menu text box loses focus, the ad keyword, page title, page name and content
    ''' title are overwritten from the menu text. Example: "Summer Camp" gives the page name
    ''' "Summer_Camp.aspx".
    ''' </summary>
    Private Sub txtMenuText_leave(sender As Object, e As EventArgs) Handles txtMenuText.Leave
        Me.Cursor = Cursors.WaitCursor
        Try

            txtAdKeyword.Text = txtMenuText.Text.Trim
            txtPageTitle.Text = txtMenuText.Text.Trim
            txtNewASPXPageName.Text = txtMenuText.Text.Trim.Replace(" ", "_") & ".aspx"
            txtDefaultWebContentTitle.Text = txtMenuText.Text.Trim

            Dim strNewPageFullPath As String = ""

            ' Full-path mode puts the page in the parent folder, for example
            ' "/external/wcpages/events/Summer_Camp.aspx". For a root item mstr_URLPath is empty,
            ' which gives "/Summer_Camp.aspx".
            If mbol_UseFullPath Then
                strNewPageFullPath = mstr_URLPath & "/" & txtNewASPXPageName.Text.Trim
            Else
                Dim arr() As String
                Dim i As Integer
                Dim strParentPath As String = ""
                arr = mstr_URLPath.Split("/"c)
                ' Stopping at Length - 2 drops the parent page's file name. Example:
                ' "/events/events_main.aspx" gives "/events", and then "/events/Summer_Camp.aspx".
                For i = 0 To arr.Length - 2
                    If arr(i).ToString <> "" Then
                        strParentPath = strParentPath & "/" & arr(i).ToString
                    End If
                Next
                strNewPageFullPath = strParentPath & "/" & txtNewASPXPageName.Text.Trim
            End If

            ' Setting Text from code does not raise txtNavigateURL's Leave, so mstr_FullPath keeps
            ' its earlier value until the user leaves that box.
            txtNavigateURL.Text = strNewPageFullPath.ToLower

            '*******************************************************************************************************
            'SET THE DEFAULT AD_KEYWORD AS WELL
            'GET THE FIRST PORTION OF THE URL
            If txtNavigateURL.Text.ToUpper.Contains("/CALLANIX/") Then
                ' IndexOf is zero-based and Mid is one-based, so adding 6 starts just after
                ' "/CALLANIX/". The keyword is "L" plus the number of "/" left. Example:
                ' "/callanix/external/wcpages/events/summer_camp.aspx" gives "L3Summer_Camp". Without
                ' "/CALLANIX/" the keyword stays the plain menu text set above.
                Dim intFirstIndexOfCALLANIX As Integer = txtNavigateURL.Text.ToUpper.Trim.IndexOf("/CALLANIX/")
                Dim strRelativePath As String = Mid(txtNavigateURL.Text.Trim, intFirstIndexOfCALLANIX + 6)
                Dim intCounter As Integer = 0
                For Each c As Char In strRelativePath.ToCharArray
                    If c.ToString = "/" Then intCounter = intCounter + 1
                Next
                txtAdKeyword.Text = "L" & intCounter.ToString & txtMenuText.Text.Trim.Replace(" ", "_")
            End If
            '*******************************************************************************************************

        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Adds ".aspx" only when the name has no extension at all, so "camp" becomes "camp.aspx" and
    ''' "camp.htm" is kept. It then swaps the old file name in the Navigate URL for the new one, and
    ''' every occurrence of that text is replaced.
    ''' </summary>
    Private Sub txtNewASPXPageName_Leave(sender As Object, e As EventArgs) Handles txtNewASPXPageName.Leave
        Dim strFileName = txtNewASPXPageName.Text.Trim
        If strFileName <> "" Then
            If Path.GetExtension(strFileName) = "" Then
                strFileName = strFileName & ".aspx"
                txtNewASPXPageName.Text = strFileName
            End If
        End If

        If txtNewASPXPageName.Text.Trim <> "" Then
            If txtNavigateURL.Text.Trim <> "" Then
                txtNavigateURL.Text = txtNavigateURL.Text.Replace(Path.GetFileName(txtNavigateURL.Text.Trim), txtNewASPXPageName.Text.Trim)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads the records list for the chosen type whenever the selection changes, including while
    ''' the list is being bound.
    ''' </summary>
    Private Sub ddWebContentType_SelectedValueChanged(sender As Object, e As EventArgs) Handles ddWebContentType.SelectedValueChanged
        Try
            If ddWebContentType.SelectedItem IsNot Nothing Then
                Dim drv As DataRowView = ddWebContentType.SelectedItem
                Dim intContentTypeID As Integer = CType(drv("ContentTypeID"), Integer)
                GetWebContentRecordsThatARENOTImages(intContentTypeID)
            End If

        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub

    ''' <summary>
    ''' The two option handlers set each other's Checked and choose the same visibility for each
    ''' state, so the chain of events stops. Existing content shows the picker, and new content
    ''' shows the title, HTML and open-for-editing fields.
    ''' </summary>
    Private Sub rdoExistingContent_CheckedChanged(sender As Object, e As EventArgs) Handles rdoExistingContent.CheckedChanged
        If rdoExistingContent.Checked Then
            rdoNewContent.Checked = False
            lblWebContent.Visible = True
            ddWebContent.Visible = True
            lblDefaultWebContentTitle.Visible = False
            txtDefaultWebContentTitle.Visible = False
            lblDefaultWebContentHTMLText.Visible = False
            txtDefaultWebContentHTMLText.Visible = False
            chkOpenWebContentrecordForEditing.Visible = False
        Else
            rdoExistingContent.Checked = False
            lblWebContent.Visible = False
            ddWebContent.Visible = False
            lblDefaultWebContentTitle.Visible = True
            txtDefaultWebContentTitle.Visible = True
            lblDefaultWebContentHTMLText.Visible = True
            txtDefaultWebContentHTMLText.Visible = True
            chkOpenWebContentrecordForEditing.Visible = True
        End If
    End Sub


    Private Sub rdoNewBlankContent_CheckedChanged(sender As Object, e As EventArgs) Handles rdoNewContent.CheckedChanged
        If rdoNewContent.Checked Then
            rdoExistingContent.Checked = False
            lblWebContent.Visible = False
            ddWebContent.Visible = False
            lblDefaultWebContentTitle.Visible = True
            txtDefaultWebContentTitle.Visible = True
            lblDefaultWebContentHTMLText.Visible = True
            txtDefaultWebContentHTMLText.Visible = True
            chkOpenWebContentrecordForEditing.Visible = True
        Else
            rdoExistingContent.Checked = True
            lblWebContent.Visible = True
            ddWebContent.Visible = True
            lblDefaultWebContentTitle.Visible = False
            txtDefaultWebContentTitle.Visible = False
            lblDefaultWebContentHTMLText.Visible = False
            txtDefaultWebContentHTMLText.Visible = False
            chkOpenWebContentrecordForEditing.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Previews with MenuID 0, so MenuID placeholders keep "0". The content id is filled only for
    ''' existing content, and the parent comes from ParentMenuID rather than the dropdown.
    ''' </summary>
    Private Sub cmdGetProposedHTML_Click(sender As Object, e As EventArgs) Handles cmdGetProposedHTML.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If txtTemplatePage.Text.Trim <> "" Then
                Dim strTemplateHTML As String = GetTemplatePageHTML(txtTemplatePage.Text.Trim)
                Dim intWebContentID As Integer = 0
                If rdoExistingContent.Checked Then
                    intWebContentID = ddWebContent.SelectedValue
                End If
                Dim strFinalHTML As String = GetFinalHTML(strTemplateHTML, intWebContentID, txtAdKeyword.Text.Trim, 0, mint_ParentMenuID)
                txtProposedHTML.Text = strFinalHTML

            Else
                MessageBox.Show("Please enter the URL of a valid template page.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            End If

        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' The page-building settings, and with them page generation on save, are available only while
    ''' a template path is set.
    ''' </summary>
    Private Sub txtTemplatePage_TextChanged(sender As Object, e As EventArgs) Handles txtTemplatePage.TextChanged
        If txtTemplatePage.Text.Trim = "" Then
            grpWebControlSettings.Enabled = False
        Else
            grpWebControlSettings.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Reduces a path to the part the file system API expects. It keeps everything from the
    ''' separator after the first "callanix" onward. When no "callanix" occurs, it keeps everything after the
    ''' database name (InitialCatalog). The search runs on a lowercased, trimmed copy, but the slice
    ''' is taken from filePath, so a sliced result keeps the caller's case. Example:
    ''' "/ftp/callanix/external/wcpages/events/" gives "/external/wcpages/events/". With isUpload it also
    ''' sets mstr_fullWebServerPath, which is the path SaveNewASPXPage uploads to.
    ''' </summary>
    Private Function GetApiFilePath(filePath As String, Optional isUpload As Boolean = False)
        ' Searches run on this lowercased, trimmed copy. When neither branch slices filePath, this
        ' copy is what is returned.
        Dim apiPath As String = filePath.ToLower.Trim

        ' "callanix" is matched anywhere in the text, not only as a whole folder name, and IndexOf
        ' takes the first match.
        If apiPath.Contains("callanix") Then
            'To reduce the risk of partial directories in filesystem.name (like site.project.callanix and site.project.files.callanix),
            'accept in the path anything after any callanix.
            Dim callanixPathBegin As Integer = apiPath.IndexOf("callanix") + 4
            If callanixPathBegin > 0 Then
                ' A start at or past the end of filePath leaves the lowercased copy unchanged.
                If callanixPathBegin < filePath.Length Then
                    apiPath = Mid(filePath, callanixPathBegin)
                End If
            End If
        ElseIf apiPath.Contains(WC_ApplicationManager.ApplicationInstance.InitialCatalog.ToLower.Trim) Then
            Dim pathBegin As Integer

            pathBegin = apiPath.IndexOf(WC_ApplicationManager.ApplicationInstance.InitialCatalog.ToLower.Trim)
            ' Mid is one-based, so the index plus the name's length plus 1 begins at the separator
            ' right after the name. Example: with "sitedb" at index 5 of
            ' "/ftp/sitedb/external/x/", the start is 12 and the result is "/external/x/".
            Dim dbLength As Integer = WC_ApplicationManager.ApplicationInstance.InitialCatalog.ToLower.Trim.Length + 1
            pathBegin = pathBegin + dbLength
            If pathBegin > 0 Then
                If pathBegin < filePath.Length Then
                    apiPath = Mid(filePath, pathBegin)
                End If
            End If
        End If

        'Upload file requires the full CALLANIX file path, otherwise just return the truncated.
        If isUpload Then
            ' The upload target must be rooted at /callanix under WebRootLocalPath. Example:
            ' "/external/wcpages/events/" becomes "/callanix/external/wcpages/events/".
            If Not apiPath.StartsWith("/callanix") Then
                apiPath = "/callanix" & apiPath
            End If

            If Not apiPath.StartsWith("/") Then
                apiPath = "/" & apiPath
            End If

            ' Backslashes become forward slashes before the path is joined to WebRootLocalPath.
            mstr_fullWebServerPath = WC_ApplicationManager.ApplicationInstance.WebRootLocalPath + apiPath.Replace("\", "/")
        End If

        Return apiPath
    End Function

    ''' <summary>
    ''' Shows the selected parent's stored URL, or "" for the root row; only data-bound rows are
    ''' handled.
    ''' </summary>
    Private Sub ddParentMenu_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddParentMenu.SelectedIndexChanged
        If ddParentMenu.SelectedItem IsNot Nothing Then
            If TypeOf ddParentMenu.SelectedItem Is System.Data.DataRowView Then
                Dim drv As DataRowView = ddParentMenu.SelectedItem
                txtParentMenuUrl.Text = drv("NavigateUrl").ToString
            End If
        End If
    End Sub
End Class
