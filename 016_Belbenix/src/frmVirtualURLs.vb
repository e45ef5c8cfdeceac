' A Windows Forms editor for the VirtualURLs table. LoadURLs fills a grid from the table and
' copies the current row into two path text boxes, an entity dropdown and two checkboxes. Edits
' are written back through IG_VirtualURLs as an insert, update or delete, and each save, delete,
' cancel or import then reloads the grid from the database. The StandardVirtualURL flag makes the
' path fields read-only, disables the 301 checkbox and blocks deletion. When the user leaves a
' path box, its text is normalized.
Imports BelreNo

Public Class frmVirtualURLs

    ''' <summary>
    ''' Entities are bound before LoadURLs so that setting ddEntity.SelectedValue from the first row
    ''' has items to match. Any failure is logged through IG_Error and shown to the user, and the
    ''' cursor is reset on both paths.
    ''' </summary>
    Private Sub frmVirtualURLs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim frmSetup As New FormSetUp
            frmSetup.ApplyDefaults(Me)
            LoadEntities()
            LoadURLs()
            dgCodes.CurrentRowIndex = 0
        Catch ex As Exception
            Dim logError As New IG_Error
            logError.ErrorDate = System.DateTime.Now.ToString
            logError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            logError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            logError.StackTrace = ex.StackTrace
            logError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then logError.InnerException = ex.InnerException.ToString
            logError.FormName = Me.Name
            logError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Fills ddEntity from the entity table and rethrows errors so the Load handler records them.
    ''' </summary>
    Private Sub LoadEntities()
        Try
            Dim mDataLayer As New IG_Entity
            Call mDataLayer.DataBindDropDownListToEntityTable(ddEntity)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the grid from the database and shows its first row in the edit controls. Exceptions
    ''' go to the caller.
    ''' </summary>
    Private Sub LoadURLs()

        Try
            ' Clearing first stops Fill from appending a second copy of every row on each reload.
            dsCodes.Clear()
            ' The column order here sets the grid indexes used below and in dgCodes_click: 0
            ' VirtualPath, 1 ActualPath, 2 EntityID, 3 URLID, 4 Issue301Redirect, 5
            ' StandardVirtualURL.
            daCodes.SelectCommand.CommandText = "Select VirtualPath, ActualPath, EntityID, URLID, Issue301Redirect, StandardVirtualURL From VirtualURLs Order By URLID ASC"
            daCodes.Fill(dsCodes)
            dgCodes.DataMember = dsCodes.Tables(0).TableName
            dgCodes.CurrentRowIndex = 0
            ' With an empty table, the edit controls keep whatever values they held before the
            ' reload.
            If dsCodes.Tables(0).Rows.Count > 0 Then
                txtVirtualPath.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
                txtActualPath.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString
                txtID.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 3).ToString
                ddEntity.SelectedValue = CInt(dgCodes.Item(dgCodes.CurrentRowIndex, 2))
                chk301.Checked = CBool(dgCodes.Item(dgCodes.CurrentRowIndex, 4))
                chkStandardVirtualURL.Checked = CBool(dgCodes.Item(dgCodes.CurrentRowIndex, 5))
            End If
            ' Recomputed here because the standard flag may have changed with the newly loaded
            ' row.
            SetControlAccessiblity()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Me.Cursor = Cursors.WaitCursor
        NewURL()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Clearing txtID is what makes the next SaveURLs call insert a new row instead of updating
    ''' one.
    ''' </summary>
    Private Sub NewURL()
        txtVirtualPath.Text = ""
        txtActualPath.Text = ""
        txtID.Text = ""
        ddEntity.SelectedIndex = 0
        chk301.Checked = False
        chkStandardVirtualURL.Checked = False
        SetControlAccessiblity()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor
        Dim response As DialogResult = MessageBox.Show("Are you sure you want to save this virtual url?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
        ' The DialogResult is compared by its enum name, so only the Yes button leads to a save.
        If response.ToString = "Yes" Then
            ' The message box shows whatever SaveURLs returns, either "Saved" or an exception
            ' message. The reload then runs in both cases, so unsaved edits are replaced by the
            ' database values.
            MessageBox.Show(SaveURLs(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            LoadURLs()
        End If
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Copies the edit controls into an IG_VirtualURLs object, mapping each checkbox to 1 or 0.
    ''' Exceptions, including CInt failing on a non-numeric ID, come back as the message text
    ''' instead of propagating.
    ''' </summary>
    Private Function SaveURLs() As String
        Try
            Dim mDataLayer As New IG_VirtualURLs
            mDataLayer.ActualPath = txtActualPath.Text
            mDataLayer.VirtualPath = txtVirtualPath.Text
            mDataLayer.EntityID = CInt(ddEntity.SelectedValue)
            If chk301.Checked Then
                mDataLayer.Issue301Redirect = 1
            Else
                mDataLayer.Issue301Redirect = 0
            End If
            If chkStandardVirtualURL.Checked Then
                mDataLayer.StandardVirtualURL = 1
            Else
                mDataLayer.StandardVirtualURL = 0
            End If
            ' Example: after NewURL, txtID is "", so InsertVirtualURLs runs. After clicking a row
            ' whose URLID is 7, URLID is set to 7 and UpdateVirtualURLs runs.
            If txtID.Text.Trim = "" Then
                mDataLayer.InsertVirtualURLs()
            Else
                mDataLayer.URLID = CInt(txtID.Text)
                mDataLayer.UpdateVirtualURLs()
            End If
            Return "Saved"
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Me.Cursor = Cursors.WaitCursor
        ' The check reads the checkbox, which reflects the row last loaded or clicked.
        If chkStandardVirtualURL.Checked = False Then
            Dim response As DialogResult = MessageBox.Show("Deleting this virtual url will also delete all history associated with this virtual url.  Are you sure you want to delete this virtual url?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
            If response.ToString = "Yes" Then
                MessageBox.Show(DeleteCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                LoadURLs()
            End If
        Else
            MessageBox.Show("You cannot delete a Standard Virtual URL.", "Notice", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Deletes by the URLID in txtID. A blank ID, as after NewURL, makes CInt throw, and its
    ''' message is returned without any delete being attempted.
    ''' </summary>
    Private Function DeleteCode() As String
        Try
            Dim mDataLayer As New IG_VirtualURLs
            mDataLayer.URLID = CInt(txtID.Text)
            mDataLayer.DeleteVirtualURLs()
            Return "Deleted"
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function


    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Cursor = Cursors.WaitCursor
        LoadURLs()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub dgCodes_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgCodes.Click
        ' CurrentRowIndex is negative when the grid has no current row, and the indexed reads
        ' below would fail.
        If dgCodes.CurrentRowIndex < 0 Then Exit Sub
        txtVirtualPath.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
        txtActualPath.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString
        txtID.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 3).ToString
        ddEntity.SelectedValue = CInt(dgCodes.Item(dgCodes.CurrentRowIndex, 2))
        chk301.Checked = CBool(dgCodes.Item(dgCodes.CurrentRowIndex, 4))
        chkStandardVirtualURL.Checked = CBool(dgCodes.Item(dgCodes.CurrentRowIndex, 5))
        SetControlAccessiblity()

    End Sub

    ''' <summary>
    ''' A standard URL keeps its paths and redirect setting fixed in the editor. Only these three
    ''' controls are switched, and the entity dropdown stays editable.
    ''' </summary>
    Private Sub SetControlAccessiblity()
        If chkStandardVirtualURL.Checked = True Then
            txtVirtualPath.ReadOnly = True
            txtActualPath.ReadOnly = True
            chk301.Enabled = False
        Else
            txtVirtualPath.ReadOnly = False
            txtActualPath.ReadOnly = False
            chk301.Enabled = True
        End If
    End Sub

    Private Sub cmdExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelExport.Click
        Dim mExcelExport As New IG_ExcelExport
        ' Exports the dataset as last loaded from the database, not any unsaved values in the edit
        ' controls.
        mExcelExport.CreateExcelFile(dsCodes, dsCodes.Tables(0).TableName)
        mExcelExport = Nothing
    End Sub

    Private Sub lnkImport_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkImport.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim frmImport As New frmVirtualURLImport
            ' ShowDialog blocks until the import form closes, so the reload that follows picks up
            ' any rows it added.
            frmImport.ShowDialog()
            LoadURLs()
        Catch ex As Exception
            Dim logError As New IG_Error
            logError.ErrorDate = System.DateTime.Now.ToString
            logError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            logError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            logError.StackTrace = ex.StackTrace
            logError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then logError.InnerException = ex.InnerException.ToString
            logError.FormName = Me.Name
            logError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub txtVirtualPath_Leave(sender As Object, e As EventArgs) Handles txtVirtualPath.Leave
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim mDataLayer As New IG_VirtualURLs
            ' Trims the input and replaces it with the value returned by GetValidVirtualURL.
            ' Errors are logged and shown in the same way as during Load.
            txtVirtualPath.Text = mDataLayer.GetValidVirtualURL(txtVirtualPath.Text.Trim)
        Catch ex As Exception
            Dim logError As New IG_Error
            logError.ErrorDate = System.DateTime.Now.ToString
            logError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            logError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            logError.StackTrace = ex.StackTrace
            logError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then logError.InnerException = ex.InnerException.ToString
            logError.FormName = Me.Name
            logError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Normalizes the actual path with the same GetValidVirtualURL method. When no 301 redirect is
    ''' set, it then adds a page suffix to paths that have no extension.
    ''' </summary>
    Private Sub txtActualPath_Leave(sender As Object, e As EventArgs) Handles txtActualPath.Leave
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim mDataLayer As New IG_VirtualURLs()
            txtActualPath.Text = mDataLayer.GetValidVirtualURL(txtActualPath.Text.Trim)
            If Not chk301.Checked Then
                ' Example: if normalization yields "/products/", it becomes
                ' "/products/index.aspx". "/products" becomes "/products.aspx", and "/page.htm"
                ' has an extension, so it is left unchanged.
                Dim ext As String = IO.Path.GetExtension(txtActualPath.Text.Trim)
                If ext.Trim = "" Then
                    If txtActualPath.Text.Trim.EndsWith("/") Then
                        txtActualPath.Text = txtActualPath.Text.Trim + "index.aspx"
                    Else
                        txtActualPath.Text = txtActualPath.Text.Trim + ".aspx"
                    End If
                End If
            End If

        Catch ex As Exception
            Dim logError As New IG_Error
            logError.ErrorDate = System.DateTime.Now.ToString
            logError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            logError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            logError.StackTrace = ex.StackTrace
            logError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then logError.InnerException = ex.InnerException.ToString
            logError.FormName = Me.Name
            logError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
End Class
