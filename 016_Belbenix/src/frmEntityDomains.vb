' Lets the user view, add, edit and delete entity domain records, shown in a grid bound to the
' EntityDomains table of DsEntityDomains1. The edit controls are bound to that same table. Load
' runs GetSetUp, which fills the entity, domain-type, setting-batch and web-folder drop-downs
' before loading the records, so that bound SelectedValue values find matching items. Clicking a
' grid row captures its domain in mstr_OriginalDomain, restores the bindings and moves the binding
' position to that row. Choosing New detaches the bindings so that cleared controls do not
' overwrite the current record. Saving inserts or updates through IG_EntityDomains, reloads the
' records and returns to edit mode; when an edit changes the domain text, the domain and URLs of
' matching web-menu rows are rewritten too.
Imports System.Data.SqlClient
Imports BelreNo
Imports SyvaLio.FileSystem
Imports TeltaTia.File

Public Class frmEntityDomains

    Private mstr_LocalTempFileName As String = ""
    Private mbol_LocalFileHasChanges As Boolean = False
    Private mbol_IntialWebFileLoading As Boolean = False
    Private mstr_WebRoot As String = ""
    Private mstr_FTPRoot As String = ""
    ''' <summary>
    ''' Set by GetPathFromRootToEntityPagesFolder from the second FTP settings when FTPRoot2 is not
    ''' blank, otherwise from the primary ones. ConvertWebURLToRelativeFTPFolder puts it in front of
    ''' every folder path it returns.
    ''' </summary>
    Private mstr_FTPPathFromRootToCALLANIXFolder As String = ""
    Private mstr_WebsiteRootFolder As String = ""
    ''' <summary>
    ''' Read as the page URL by CreateWebMenuItem, DoesIndexFileExist and SaveNewASPXPage.
    ''' </summary>
    Private mstr_ActualPath As String = ""
    ''' <summary>
    ''' Domain of the selected grid row, captured before the user edits it. SaveEntityDomain
    ''' compares it with mstr_NewDomain to decide whether web-menu rows need their domain rewritten.
    ''' </summary>
    Private mstr_OriginalDomain As String = ""
    Private mstr_NewDomain As String = ""
    ''' <summary>
    ''' One client instance serves every folder listing and directory creation made by this form.
    ''' </summary>
    Private _apiFileSystemClient As New FileSystemClient

    Private Sub frmEntityDomains_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' GetSetUp catches its own exceptions, so the cursor is always restored on the next line.
        Me.Cursor = Cursors.WaitCursor
        GetSetUp()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Loads lookups first and records last. A failure in the web-folder lookup is caught
    ''' separately and only shown, so the rest of the setup still runs. Any other failure is
    ''' recorded through IG_Error and shown to the user.
    ''' </summary>
    Private Sub GetSetUp()
        Try
            ' The grid's context menu holds the delete command handled by MenuItem1_Click.
            dgEntityDomains.ContextMenu = ContextMenu1
            ' Must be set before any GetCALLANIXFileSystemItems call made by this form.
            _apiFileSystemClient.SetLocalPathCALLANIXRoot(WC_ApplicationManager.ApplicationInstance.WebRootLocalPath)

            Dim oFormSetUp As New FormSetUp
            oFormSetUp.ApplyDefaults(Me)

            Dim objDomain As New IG_EntityDomains
            ' DomainTypeID values 0, 1 and 2 drive which controls
            ' ddDomainType_SelectedIndexChanged enables.
            Dim DomainTypes As DataTable = objDomain.GetDomainTypes

            ddDomainType.DataSource = DomainTypes
            ddDomainType.DisplayMember = "DomainType"
            ddDomainType.ValueMember = "DomainTypeID"

            GetEntities()

            GetSettingBatches()

            GetEntityDomains()

            Try
                GetPathFromRootToEntityPagesFolder()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            If WC_ApplicationManager.ApplicationInstance.CMS2 Then
                chkAdvancedCMS.Visible = True
            Else
                chkAdvancedCMS.Visible = False
            End If

            ' With at least one record loaded, the form starts in edit mode with the selected
            ' row's domain captured. With none, the radio buttons keep their designer state.
            If Me.DsEntityDomains1.Tables("EntityDomains").Rows.Count > 0 Then
                rdoEdit.Checked = True
                SetOriginalDomainValue()
            End If
        Catch ex As Exception
            ' Records the date, user, database, stack trace, message, inner exception and form
            ' name, then shows the message.
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the entity lookup with a fixed first row (EntityID 0, "None"), so selecting index 0
    ''' means no entity. rdoNew_CheckedChanged relies on this when it resets the selection.
    ''' </summary>
    Private Sub GetEntities()
        Try
            Dim dtEntities As New DataTable
            Dim parmEntityID As New DataColumn("EntityID", GetType(Integer))
            Dim parmReportName As New DataColumn("ReportName", GetType(String))

            dtEntities.Columns.Add(parmEntityID)
            dtEntities.Columns.Add(parmReportName)

            Dim row As DataRow = dtEntities.NewRow
            row(0) = 0
            row(1) = "None"
            dtEntities.Rows.Add(row)

            Dim objData = New IG_Data("")

            ' The left outer join keeps entities that have no profile, and these get a null
            ' ReportName.
            Dim strSQL As String = "Select Entity.EntityID, Profile.ReportName from Entity Left Outer Join Profile on Entity.ProfileID = Profile.ProfileID"

            ' Fill appends the query rows after the "None" row, matching the predefined EntityID
            ' and ReportName columns by name.
            objData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(dtEntities)
            objData.Dispose()
            ddEntity.DataSource = dtEntities
            ddEntity.DisplayMember = "ReportName"
            ddEntity.ValueMember = "EntityID"
            ddEntity.SelectedIndex = 0

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub GetSettingBatches()
        Try
            Dim dtSettingBatch As New DataTable
            Dim objData = New IG_Data("")
            ' Name and SortValue strip every "/" while Value keeps the raw batch, so "/shop/" is
            ' shown as "shop" but saved as "/shop/". Blank batches are excluded by the WHERE
            ' clause.
            Dim strSQL As String = "SELECT Distinct REPLACE(SettingBatch, '/','') AS [Name], SettingBatch  AS Value, REPLACE(SettingBatch, '/','') AS SortValue FROM ConfigSettings WHERE SettingBatch <> '' ORDER BY SortValue asc"

            objData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(dtSettingBatch)
            objData.Dispose()

            Dim r1 As DataRow = dtSettingBatch.NewRow
            r1.Item("Name") = "Default"
            r1.Item("Value") = ""
            r1.Item("SortValue") = ""
            ' Inserted after Fill at index 0, so "Default" stays first regardless of the ORDER BY.
            ' Its Value "" matches the ISNULL(SettingBatch, '') that GetEntityDomains returns for
            ' records without a batch.
            dtSettingBatch.Rows.InsertAt(r1, 0)

            ddSettingBatch.DataSource = dtSettingBatch
            ddSettingBatch.DisplayMember = "Name"
            ddSettingBatch.ValueMember = "Value"
            ddSettingBatch.SelectedIndex = 0
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Chooses the FTP settings, then fills the folder drop-down. The table gets a blank first
    ''' route and is bound before the rest are added, because rows added later still show through
    ''' the binding.
    ''' </summary>
    Private Sub GetPathFromRootToEntityPagesFolder()
        Try
            Dim objWUTL As New IG_WebUtilities

            mstr_WebRoot = WC_ApplicationManager.ApplicationInstance.WebRoot

            ' For example, with FTPRoot2 set to "  " the Trim makes it blank, so the primary
            ' FTPRoot and its CALLANIX path are used.
            If WC_ApplicationManager.ApplicationInstance.FTPRoot2.Trim <> "" Then
                mstr_FTPRoot = WC_ApplicationManager.ApplicationInstance.FTPRoot2
                mstr_FTPPathFromRootToCALLANIXFolder = WC_ApplicationManager.ApplicationInstance.FTPPathFromRootToCALLANIXFolder2
            Else
                mstr_FTPRoot = WC_ApplicationManager.ApplicationInstance.FTPRoot
                mstr_FTPPathFromRootToCALLANIXFolder = WC_ApplicationManager.ApplicationInstance.FTPpathFromRootToCALLANIXFolder
            End If

            Dim dtWebFolders As New DataTable
            Dim parmRoute As New DataColumn("Route", GetType(String))

            dtWebFolders.Columns.Add(parmRoute)

            Dim row1 As DataRow = dtWebFolders.NewRow
            row1("Route") = ""
            dtWebFolders.Rows.Add(row1)

            ddPathFromRootToEntityPagesFolder.DataSource = dtWebFolders
            ddPathFromRootToEntityPagesFolder.DisplayMember = "Route"
            ddPathFromRootToEntityPagesFolder.ValueMember = "Route"

            Dim row As DataRow
            Dim clocalDirectoryItems As New DataTable

            ' The listing goes through _apiFileSystemClient, which GetSetUp has already given its
            ' local root.
            Dim webFileSystemItems As List(Of WC_FileSystemItem) = _apiFileSystemClient.GetCALLANIXFileSystemItems("/CALLANIX/External")

            For Each item As WC_FileSystemItem In webFileSystemItems
                If Not item.IsDirectory Then
                    ' ToUpper makes the "WCPAGES" check case-insensitive. Only non-directory items
                    ' whose full path contains it add a route.
                    If item.FullPath.ToUpper.Contains("WCPAGES") Then
                        Dim row1XX As DataRow = dtWebFolders.NewRow
                        row1XX("Route") = "external/" + row("ItemName").ToString.ToLower
                        dtWebFolders.Rows.Add(row1XX)
                    End If

                End If
            Next

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub GetEntityDomains()
        Try
            ' Clear empties every table in the dataset, so the grid and the bound controls lose
            ' their rows until the refill.
            Me.DsEntityDomains1.Clear()

            Dim objData = New IG_Data("")

            ' ISNULL turns a missing AdvancedCMS into 0 and a missing SettingBatch into "". The
            ' joins supply ReportName for display.
            Dim strSQL As String = "Select EntityDomains.EntityDomainID, EntityDomains.EntityID, EntityDomains.Domain, EntityDomains.PathFromRootToEntityPagesFolder, " + _
                                    "EntityDomains.DomainTypeID, EntityDomains.RedirectToDomain, IsNull((EntityDomains.AdvancedCMS), 0) as AdvancedCMS, Profile.ReportName, ISNULL(SettingBatch, '') as SettingBatch from EntityDomains Left Outer Join Entity on EntityDomains.EntityID = Entity.EntityID Left Outer Join Profile on Entity.ProfileID = Profile.ProfileID"

            objData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(DsEntityDomains1.Tables(0))

            objData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Bindings are removed before the controls are cleared; otherwise each cleared value would be
    ''' written into the record currently bound.
    ''' </summary>
    Private Sub rdoNew_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoNew.CheckedChanged
        If rdoNew.Checked Then
            BreakDataBindings()
            txtDomain.Text = ""
            txtEntityDomainID.Text = ""
            ddEntity.SelectedIndex = 0
            ddPathFromRootToEntityPagesFolder.Text = ""
            ' Selecting type 0 raises ddDomainType_SelectedIndexChanged, which disables the
            ' redirect and folder controls.
            ddDomainType.SelectedValue = 0
        End If
    End Sub

    ''' <summary>
    ''' Only these six controls are unbound, so chkAdvancedCMS and ddSettingBatch keep their current
    ''' values in New mode.
    ''' </summary>
    Private Sub BreakDataBindings()
        txtDomain.DataBindings.Clear()
        txtEntityDomainID.DataBindings.Clear()
        ddEntity.DataBindings.Clear()
        ddPathFromRootToEntityPagesFolder.DataBindings.Clear()
        ddDomainType.DataBindings.Clear()
        txtRedirectToDomain.DataBindings.Clear()
    End Sub

    ''' <summary>
    ''' Each binding uses the dataset with the "EntityDomains." member path, so all six share the
    ''' currency manager whose Position ShowEntityForEdit sets. Adding a binding for a property that
    ''' is already bound throws, so callers check txtEntityDomainID.DataBindings.Count first.
    ''' </summary>
    Private Sub ResetDataBindings()
        txtDomain.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsEntityDomains1, "EntityDomains.Domain"))
        txtEntityDomainID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsEntityDomains1, "EntityDomains.EntityDomainID"))
        ddEntity.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsEntityDomains1, "EntityDomains.EntityID"))
        ddPathFromRootToEntityPagesFolder.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsEntityDomains1, "EntityDomains.PathFromRootToEntityPagesFolder"))
        ddDomainType.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.DsEntityDomains1, "EntityDomains.DomainTypeID"))
        txtRedirectToDomain.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DsEntityDomains1, "EntityDomains.RedirectToDomain"))
    End Sub

    ''' <summary>
    ''' After the save, the bindings cleared by New mode are restored and the records reloaded. The
    ''' form then switches to edit mode and recaptures the original domain from the grid selection.
    ''' When SaveEntityDomain returns without saving because the user declined its prompt, these
    ''' steps still run.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            SaveEntityDomain()
            If rdoNew.Checked Then
                If txtEntityDomainID.DataBindings.Count = 0 Then
                    ResetDataBindings()
                End If
            End If
            GetEntityDomains()

            rdoEdit.Checked = True
            SetOriginalDomainValue()

        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Adds the standard virtual URLs for the chosen folder only when none exist yet. The count
    ''' matches standard URLs whose ActualPath contains the folder text, with quotes doubled for the
    ''' SQL literal.
    ''' </summary>
    Private Sub AddStandardVirtualURLs()
        Try
            Dim vtbl As New DataTable
            Dim objData As New IG_Data("")
            Dim Cnt As Integer = 0

            Cnt = CInt(objData.ExecuteScalarCommand("Select count(*) From VirtualURLs Where StandardVirtualURL = 1 And ActualPath Like '%" & (ddPathFromRootToEntityPagesFolder.Text.Trim.ToLower.Replace("'", "''") & "%'"), IG_Data.ExpectedType.NumberType, Nothing, Nothing))
            ' The templates are the standard URLs under external/wcpages. When the chosen folder
            ' is "external/wcpages" itself, these templates match the count above, so Cnt is above
            ' zero and nothing is copied.
            objData.GetDataAdapter("Select * From VirtualURLs Where StandardVirtualURL = 1 And ActualPath Like '%external/wcpages%'", Nothing, Nothing, CommandType.Text, Nothing).Fill(vtbl)
            objData.Dispose()
            If Cnt = 0 Then
                ' Add Standard Virtual URLs
                Dim vobj As New IG_VirtualURLs
                For Each vrow As DataRow In vtbl.Rows
                    vobj.VirtualPath = vrow("VirtualPath").ToString
                    ' For example, "external/wcpages/cart.aspx" with folder "external/shop"
                    ' becomes "external/shop/cart.aspx". Replace is case-sensitive, so only the
                    ' lower-case "external/wcpages" segment is swapped.
                    vobj.ActualPath = vrow("ActualPath").ToString.Replace("external/wcpages", ddPathFromRootToEntityPagesFolder.Text.Trim.ToLower)
                    ' One IG_VirtualURLs object is reused for every template row; each field is
                    ' overwritten before each insert.
                    vobj.EntityID = CInt(ddEntity.SelectedValue)
                    vobj.Issue301Redirect = 0
                    vobj.StandardVirtualURL = CInt(vrow("StandardVirtualURL"))
                    vobj.InsertVirtualURLs()
                Next
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Adds a top-level (ParentMenuID 0, SortIndex 0), visible, non-external "Home" menu item that
    ''' points at mstr_ActualPath for the current domain.
    ''' </summary>
    Private Sub CreateWebMenuItem()
        Dim objWM As New IG_WebMenu
        Dim dt As New DataTable
        Dim objDataRow As DataRow
        Dim intInc As Integer = 1

        ' Any menu text containing "home" in any case counts, including "Homepage". intInc starts
        ' at 1, so two such rows produce "Home3" and none produce "Home".
        For Each objDataRow In GetWebMenuTable().Rows
            If objDataRow.Item("MenuText").ToString.ToLower.Contains("home") Then
                intInc = intInc + 1
            End If
        Next

        Try
            objWM.Hide = 0
            If intInc > 1 Then
                objWM.MenuText = "Home" & (intInc).ToString
            Else
                objWM.MenuText = "Home"
            End If
            objWM.SortIndex = 0
            objWM.ParentMenuID = 0
            objWM.ActualURL = mstr_ActualPath
            objWM.Domain = txtDomain.Text.Trim
            objWM.ExternalLink = 0
            ' Advanced CMS items navigate to the full domain text; other items navigate to "/".
            If chkAdvancedCMS.Checked Then
                objWM.AdvancedCMS = 1
                objWM.NavigateURL = txtDomain.Text.Trim
            Else
                objWM.AdvancedCMS = 0
                objWM.NavigateURL = "/"
            End If
            objWM.InsertWebMenu(Nothing, Nothing)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Returns every WebMenu row. Failures are rethrown to the caller.
    ''' </summary>
    Private Function GetWebMenuTable() As DataTable
        Dim Data As DataTable = New DataTable
        Dim objData As IG_Data
        Dim sSQL As String

        Try
            objData = New IG_Data("")
            sSQL = "Select * From WebMenu"
            objData.GetDataAdapter(sSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(Data)
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

        Return Data

    End Function

    ''' <summary>
    ''' Converts mstr_ActualPath to its FTP folder, lists that folder and returns True at the first
    ''' non-directory item named "index.aspx" in any case.
    ''' </summary>
    Private Function DoesIndexFileExist() As Boolean
        Dim indexFileExists As Boolean = False

        Try
            Dim FTPRelativeFolder As String = ConvertWebURLToRelativeFTPFolder(mstr_ActualPath)
            Dim parentFolderPath As String = ""
            Dim loop1 As Integer = 0
            Dim FTPRelativeFolder_Array() As String
            Dim dt As New DataTable

            FTPRelativeFolder_Array = FTPRelativeFolder.Split("/".ToCharArray)
            For loop1 = 0 To FTPRelativeFolder_Array.Count - 2
                parentFolderPath += FTPRelativeFolder_Array(loop1).ToString + "/"
            Next

            Dim webFileSystemItems As List(Of WC_FileSystemItem) = _apiFileSystemClient.GetCALLANIXFileSystemItems(FTPRelativeFolder)
            For Each item As WC_FileSystemItem In webFileSystemItems
                If Not item.IsDirectory Then
                    If item.ItemName.ToLower = "index.aspx" Then
                        indexFileExists = True
                        Exit For
                    End If
                End If
            Next

        Catch ex As Exception
            Throw ex
        End Try

        Return indexFileExists

    End Function

    ''' <summary>
    ''' Builds a minimal ASP.NET page, with Chr(34) supplying the double quotes, and passes it to
    ''' SaveNewASPXPage as "index.aspx".
    ''' </summary>
    Private Sub UploadIndexFile()
        Dim quot As String = Chr(34)
        Dim indexHTML As String = "<html xmlns=" + quot + "http://www.w3.org/1999/xhtml" + quot + " >" _
                                 + " <head runat=" + quot + "server" + quot + ">" _
                                 + " <title>Index Page</title>" _
                                 + " </head>" _
                                 + " <body>" _
                                 + " <form id=" + quot + "form1" + quot + " runat=" + quot + "server" + quot + ">" _
                                 + " <div>" _
                                 + " Index Page" _
                                 + " </div>" _
                                 + " </form>" _
                                 + " </body>" _
                                 + " </html>"

        Try
            SaveNewASPXPage(indexHTML, "index.aspx")
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Writes the HTML to a file of the given name in the temp folder, replacing any earlier file
    ''' because append is False. It then makes sure the folder for mstr_ActualPath exists.
    ''' </summary>
    Private Sub SaveNewASPXPage(ByVal HTML As String, ByVal FileName As String)
        Try
            Dim tempLocalPath As String = System.IO.Path.GetTempPath + "\" + FileName
            My.Computer.FileSystem.WriteAllText(tempLocalPath, HTML, False)

            Dim pageRoute As String = mstr_ActualPath
            Dim FTPPath As String = ConvertWebURLToRelativeFTPFolder(pageRoute)
            Dim parentFolderPath As String = ""
            Dim folderToDelete As String = ""
            Dim loop1 As Integer = 0
            Dim FTPFolder_Array() As String
            Dim dt As New DataTable
            Dim directoryExists As Boolean = False

            ' A path ending in "/", such as "ROOT/EXTERNAL/WCPAGES/", splits into "ROOT",
            ' "EXTERNAL", "WCPAGES" and "". The loop therefore rebuilds "ROOT/EXTERNAL/WCPAGES/"
            ' as the parent, and the last element taken below is "".
            FTPFolder_Array = FTPPath.Split("/".ToCharArray)
            For loop1 = 0 To FTPFolder_Array.Count - 2
                parentFolderPath += FTPFolder_Array(loop1).ToString + "/"
            Next
            folderToDelete = FTPFolder_Array(FTPFolder_Array.Count - 1).ToString

            Dim webFileSystemItems As List(Of WC_FileSystemItem) = _apiFileSystemClient.GetCALLANIXFileSystemItems(parentFolderPath)
            For Each item As WC_FileSystemItem In webFileSystemItems
                ' Folder names are compared in lower case, so the check ignores case.
                If item.IsDirectory And item.ItemName.ToString.ToLower = folderToDelete.ToLower Then
                    directoryExists = True
                    Exit For
                End If
            Next

            ' When no matching directory is listed, the directory is created at parentFolderPath.
            If Not directoryExists Then
                _apiFileSystemClient.CreateCALLANIXDirectory(parentFolderPath)
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Turns a page URL into a folder path under mstr_FTPPathFromRootToCALLANIXFolder. The result is
    ''' upper case. For "&lt;domain&gt;/external/wcpages/page.aspx", removing the domain gives
    ''' "/EXTERNAL/WCPAGES/PAGE.ASPX", and removing the file name gives "/EXTERNAL/WCPAGES/", which
    ''' is then prefixed. An empty or blank URL returns "".
    ''' </summary>
    Private Function ConvertWebURLToRelativeFTPFolder(ByVal URL As String) As String
        Dim FTPFolder As String = ""

        Try
            If URL.Trim <> "" Then
                ' Replace removes every occurrence of the domain text, not only a leading one.
                FTPFolder = URL.ToUpper.Trim.Replace(txtDomain.Text.Trim.ToUpper, "")
                FTPFolder = FTPFolder.Replace("\", "/")
                ' A path ending in "/" has no file name here, so nothing is removed. Otherwise
                ' every occurrence of the upper-cased file name is removed.
                If System.IO.Path.GetFileName(FTPFolder).ToUpper.Trim <> String.Empty Then
                    FTPFolder = FTPFolder.Replace(System.IO.Path.GetFileName(FTPFolder).ToUpper.Trim, "")
                End If
                FTPFolder = mstr_FTPPathFromRootToCALLANIXFolder + FTPFolder
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return FTPFolder
    End Function

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Try
            ' The folded DialogResult text is compared with "Yes", so only the Yes button deletes.
            If MessageBox.Show("Are you sure you want to delete this Entity Domain?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question).ToString = "Yes" Then
                DeleteEntityDomain()
            End If
        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the edit controls into an IG_EntityDomains object, then inserts it in New mode or
    ''' updates it by ID otherwise. A changed domain also triggers the web-menu update. Exceptions
    ''' go back to cmdSave_Click.
    ''' </summary>
    Private Sub SaveEntityDomain()
        Dim bolContinue As Boolean = True
        Try

            Dim objEntityDomain As New IG_EntityDomains

            mstr_NewDomain = txtDomain.Text.Trim.ToLower.Replace("http://", "")
            mstr_NewDomain = mstr_NewDomain.Replace("https://", "")

            objEntityDomain.Domain = mstr_NewDomain
            objEntityDomain.EntityID = CInt(ddEntity.SelectedValue)
            objEntityDomain.PathFromRootToEntityPagesFolder = ddPathFromRootToEntityPagesFolder.Text.Trim

            ' The ID is read from the selected row view rather than from SelectedValue.
            objEntityDomain.DomainTypeID = CInt(CType(ddDomainType.SelectedItem, System.Data.DataRowView).Item("DomainTypeID"))
            objEntityDomain.RedirectToDomain = txtRedirectToDomain.Text.Trim
            ' The "Default" entry saves its Value "".
            objEntityDomain.SettingBatch = CStr(ddSettingBatch.SelectedValue)

            If chkAdvancedCMS.Checked Then
                objEntityDomain.AdvancedCMS = 1
            Else
                objEntityDomain.AdvancedCMS = 0
            End If

            ' Type 2 is the redirect type. With ARB enabled, answering No leaves bolContinue
            ' False, so nothing is saved and no exception is raised.
            If objEntityDomain.DomainTypeID = 2 Then
                If WC_SystemSettingsManager.GetSystemSettings.ARBEnabled Then
                    Dim response As DialogResult = MessageBox.Show("ARB is activated.  Changes to Webroot or Domain Redirect behavior may break the ARB Silent Post functionality.  You may need to update the Silent Post URL in Authorize.NET.  Do you want to continue?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If response = DialogResult.No Then
                        bolContinue = False
                    End If
                End If
            End If

            If bolContinue Then
                If rdoNew.Checked Then
                    objEntityDomain.InsertEntityDomains()
                Else
                    ' The ID comes from the text box bound to EntityDomainID, so this needs a
                    ' bound, numeric value.
                    objEntityDomain.EntityDomainID = CInt(txtEntityDomainID.Text)
                    objEntityDomain.UpdateEntityDomains()
                    ' mstr_OriginalDomain is trimmed but not lower-cased, so "Shop.com" changed to
                    ' "shop.com" still counts as a change and runs the menu update.
                    If mstr_OriginalDomain <> mstr_NewDomain Then
                        UpdateWebMenuDomains()
                    End If
                End If
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Finds the web-menu rows for the original domain and writes the new domain into each row's
    ''' Domain, ActualURL and NavigateURL.
    ''' </summary>
    Private Sub UpdateWebMenuDomains()
        Dim dtWebMenu As New DataTable
        Dim objWM As New IG_WebMenu


        Dim strActualURL As String = ""
        Dim strNavigateURLToComplete As String = ""


        Try
            dtWebMenu = objWM.GetWebMenuDataTableByDomain(mstr_OriginalDomain.ToLower, True)

            For Each vrow As DataRow In dtWebMenu.Rows
                ' The whole URL is lower-cased before the swap, so "OLD.com/About" becomes
                ' "new.com/about" when the new domain is "new.com".
                strNavigateURLToComplete = vrow("NavigateURL").ToString.ToLower.Replace(mstr_OriginalDomain.ToLower, mstr_NewDomain.ToLower)
                strActualURL = vrow("ActualURL").ToString.ToLower.Replace(mstr_OriginalDomain.ToLower, mstr_NewDomain.ToLower)
                objWM.UpdateMenuItemDomainAndActualURLAndNavigateURL(CInt(vrow("MenuID")), strActualURL, mstr_NewDomain.ToLower, strNavigateURLToComplete)
            Next


        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Deletes only the first selected grid row, first from the database and then from the grid,
    ''' without reloading the dataset.
    ''' </summary>
    Private Sub DeleteEntityDomain()
        Try
            Dim objEntityDomain As New IG_EntityDomains
            Dim objDataRow As Xceed.Grid.DataRow

            For Each objDataRow In dgEntityDomains.DataRows
                If objDataRow.IsSelected Then
                    objEntityDomain.EntityDomainID = CInt(objDataRow.Cells("EntityDomainID").Value)
                    objEntityDomain.DeleteEntityDomains()
                    objDataRow.Remove()
                    Exit For
                End If
            Next

            MessageBox.Show("Entity Domain deleted.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' The original domain is captured before the controls change, and the bindings are restored if
    ''' New mode removed them. The binding position then moves to the clicked row before edit mode
    ''' is set.
    ''' </summary>
    Private Sub dgEntityDomains_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgEntityDomains.MouseClick
        Try
            SetOriginalDomainValue()
            If txtEntityDomainID.DataBindings.Count = 0 Then
                ResetDataBindings()
            End If

            ShowEntityForEdit()

            ' Checking rdoEdit unchecks rdoNew, whose handler does nothing when rdoNew is
            ' unchecked, so the bound values are kept.
            rdoEdit.Checked = True

        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Scans every grid row; the last selected one wins. With no selection, the earlier value is
    ''' kept.
    ''' </summary>
    Private Sub SetOriginalDomainValue()
        Try
            Dim objDataRow As Xceed.Grid.DataRow

            For Each objDataRow In dgEntityDomains.DataRows
                If objDataRow.IsSelected Then
                    mstr_OriginalDomain = objDataRow.Cells("Domain").Value.ToString.Trim
                End If
            Next

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Sets the binding position to the index of the selected grid row, so grid order must match
    ''' the row order of the EntityDomains table.
    ''' </summary>
    Private Sub ShowEntityForEdit()
        Try
            Dim intRow As Integer

            For intRow = 0 To dgEntityDomains.DataRows.Count - 1
                If Me.dgEntityDomains.DataRows(intRow).IsSelected = True Then
                    Me.BindingContext(Me.DsEntityDomains1, "EntityDomains").Position = intRow
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        
    End Sub

    ''' <summary>
    ''' Type 0 disables both the redirect box and the folder list, type 1 enables only the folder
    ''' list, and type 2 enables only the redirect box. Any other ID leaves both as they were. The
    ''' Nothing check skips changes that arrive before a value is selected.
    ''' </summary>
    Private Sub ddDomainType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddDomainType.SelectedIndexChanged
        If ddDomainType.SelectedValue IsNot Nothing Then
            Select Case CInt(CType(ddDomainType.SelectedItem, System.Data.DataRowView).Item("DomainTypeID"))
                Case 0 'None
                    txtRedirectToDomain.Enabled = False
                    ddPathFromRootToEntityPagesFolder.Enabled = False
                Case 1
                    txtRedirectToDomain.Enabled = False
                    ddPathFromRootToEntityPagesFolder.Enabled = True
                Case 2 'Redirect
                    txtRedirectToDomain.Enabled = True
                    ddPathFromRootToEntityPagesFolder.Enabled = False
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Assigning Text raises this event again. The loop ends when GetValidDomain returns the same
    ''' text, because setting an unchanged Text raises no event.
    ''' </summary>
    Private Sub txtDomain_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDomain.TextChanged
        If txtDomain.Text.Trim <> "" Then
            txtDomain.Text = IG_EntityDomains.GetValidDomain(txtDomain.Text)
        End If
    End Sub

    Private Sub txtRedirectToDomain_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRedirectToDomain.Leave
    End Sub

End Class
