' Maintains listing categories and their subcategories. Category rows are read from
' ListingCategory into a grid, and each row's StandardCategoryID is turned into a display name
' using a standard-category table that must be loaded first. Clicking a row copies its columns
' into edit fields and loads that category's subcategories from ListingSubCategory. The save and
' delete buttons build IG_Category or IG_SubCategory objects from those fields, choose update or
' insert by whether the hidden ID box holds text, clear the URL and directory-page caches for the
' category, and then reload. Save and delete failures are recorded through IG_Error and shown to
' the user as the returned message.
Imports BelreNo

Public Class frmCategoryCodes
    Inherits WC_WindowsForm
    ''' <summary>
    ''' Lookup table for standard category names, empty until LoadStandardCategories replaces it;
    ''' LoadCodes reads it to fill the added StandardCategory column.
    ''' </summary>
    Private mdt_StandardCategories As New DataTable


    ''' <summary>
    ''' The order matters: the connection string is set before any adapter runs, and standard
    ''' categories load before LoadCodes because LoadCodes looks names up in them and sets the
    ''' dropdown's SelectedValue.
    ''' </summary>
    Private Sub frmCodes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
            Dim fs As New FormSetUp
            fs.ApplyDefaults(Me)
            Me.LoadStandardCategories()

            Me.LoadCodes()

            Dim objWCFeatures As New WC_ProductLicenseManager
            ' The entity-category tab and its control are created only here, so both fields stay
            ' Nothing when the license lacks entity management.
            If objWCFeatures.HasEntityManagement Then
                entityCategoryTab = New TabPage
                entityCategoryTab.Text = "Entity Categories"
                entityCategoriesControl = New ucEntityCategories
                entityCategoryTab.Controls.Add(entityCategoriesControl)
                entityCategoriesControl.Dock = DockStyle.Fill
                TabControl1.Controls.Add(entityCategoryTab)
            End If
        Finally
            ' Restores the cursor even when a load step throws, since the exception still leaves
            ' this handler.
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub frmAffCodes_close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Disposes the form as soon as it has closed, so the instance must not be shown again.
        MyBase.Dispose()
    End Sub
    Private Sub LoadCodes()
        Try
            ' Empties the dataset so each reload starts from no rows; the added StandardCategory
            ' column survives Clear, which is why the next check is needed.
            dsCodes.Clear()
            Me.daCodes.SelectCommand.CommandText = "Select Category, Descr, Keywords, SICCode, NAICSCode, OtherCode1, OtherCode2, CategoryID, redirectToURL, Expires, DateExpires, StandardCategoryID From ListingCategory Order By Category ASC"
            Me.daCodes.Fill(Me.dsCodes)
            ' Adding the column a second time on a reload would throw a duplicate-name error, so
            ' it is added only on the first load.
            If dsCodes.Tables(0).Columns.Item("StandardCategory") Is Nothing Then
                Dim dc As New DataColumn("StandardCategory", GetType(String))
                dsCodes.Tables(0).Columns.Add(dc)
            End If
            For Each dr As DataRow In dsCodes.Tables(0).Rows
                ' CInt throws on DBNull, so every row needs a non-null StandardCategoryID. For
                ' example, an ID of 0 shows "None", while an ID of 3 takes the name from the
                ' lookup row whose ID is 3.
                If CInt(dr.Item("StandardCategoryID")) = 0 Then
                    dr.Item("StandardCategory") = "None"
                Else
                    ' This is a linear scan per category row; an ID with no match in the lookup
                    ' leaves the StandardCategory cell empty.
                    For Each drStandardCategory As DataRow In mdt_StandardCategories.Rows
                        If CInt(dr.Item("StandardCategoryID")) = CInt(drStandardCategory.Item("StandardCategoryID")) Then
                            dr.Item("StandardCategory") = drStandardCategory.Item("StandardCategory")
                        End If
                    Next
                End If

            Next
            dgCodes.DataMember = dsCodes.Tables(0).TableName
            If dsCodes.Tables(0).Rows.Count > 0 Then
                dgCodes.CurrentRowIndex = 0
                ' The grid column indexes follow the SELECT order above, from 0 Category through
                ' 11 StandardCategoryID, so reordering the query shifts every index used here and
                ' in dgCodes_click.
                txtCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
                txtDescr.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString
                txtKeywords.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 2).ToString
                txtSICCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 3).ToString
                txtNAICSCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 4).ToString
                txtOtherCode1.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 5).ToString
                txtOtherCode2.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 6).ToString
                txtCategoryID.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 7).ToString
                lblCategoryName.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString

                txtURL.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 8).ToString
                chkExpires.Checked = CBool(dgCodes.Item(dgCodes.CurrentRowIndex, 9))
                dteDateExpires.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 10).ToString
                ddStandardCategory.SelectedValue = CInt(dgCodes.Item(dgCodes.CurrentRowIndex, 11))
                Me.LoadSubCategoryCodes()
            End If
            ' Runs whether or not rows exist, so the edit fields end up cleared and txtCategoryID
            ' is empty. A save right after a reload therefore inserts a new category, while the
            ' subcategory grid still shows the first row's subcategories.
            Me.NewCode()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' The returned table is both the dropdown source and the lookup table, so names in the grid
    ''' and in the dropdown come from the same rows.
    ''' </summary>
    Private Sub LoadStandardCategories()
        Try
            Dim ds As New DataSet
            ds = WC_ApplicationManager.ApplicationInstance.WCInternalService.GetStandardCategories("evrator_request")
            ddStandardCategory.DataSource = ds.Tables(0)
            ddStandardCategory.DisplayMember = "StandardCategory"
            ' With StandardCategoryID as the value member, SelectedValue yields the ID that
            ' SaveCode converts with CInt.
            ddStandardCategory.ValueMember = "StandardCategoryID"
            mdt_StandardCategories = ds.Tables(0)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub NewCode()
        txtCode.Text = ""
        txtDescr.Text = ""
        txtKeywords.Text = ""
        txtSICCode.Text = ""
        txtNAICSCode.Text = ""
        txtOtherCode1.Text = ""
        txtOtherCode2.Text = ""
        txtCategoryID.Text = ""
        lblCategoryName.Text = ""
        ' Needs at least one standard category in the dropdown, because selecting index 0 of an
        ' empty list throws. NewCode leaves both date pickers and the subcategory grid untouched.
        ddStandardCategory.SelectedIndex = 0
        txtURL.Text = ""
        chkExpires.Checked = False
        Me.NewSubCategoryCode()
    End Sub
    ''' <summary>
    ''' Returns the message produced by UpdateCode or InsertCode, or the exception message after
    ''' logging it, so the caller always has text to display.
    ''' </summary>
    Private Function SaveCode() As String
        Try
            Dim result As String
            Dim intCategoryID As Integer = 0
            Dim ErrumsgLEobj As String = ""
            Dim categoryName As String

            ' Text in txtCategoryID, such as "42", means update category 42; empty or
            ' whitespace-only text means insert.
            If Trim(txtCategoryID.Text) <> "" Then
                Dim objCode As New IG_Category
                With objCode
                    .Code = txtCode.Text
                    .Descr = txtDescr.Text
                    .Keywords = txtKeywords.Text
                    .SICCode = txtSICCode.Text
                    .NAICSCode = txtNAICSCode.Text
                    .OtherCode1 = txtOtherCode1.Text
                    .OtherCode2 = txtOtherCode2.Text
                    .URL = txtURL.Text
                    .Expires = chkExpires.Checked
                    ' The expiry date is sent as a culture-formatted short date string, even when
                    ' Expires is unchecked.
                    .DateExpires = dteDateExpires.Value.ToShortDateString
                    .StandardCategoryID = CInt(ddStandardCategory.SelectedValue)
                End With
                ' The name comes from the grid row, not txtCode, so URL cache entries under the
                ' old name are removed even when the user has renamed the category.
                categoryName = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
                WC_SystemURLCacheManager.RemoveCategoryURLs(categoryName)
                intCategoryID = CInt(txtCategoryID.Text)
                ErrumsgLEobj = objCode.UpdateCode(intCategoryID)
                objCode = Nothing

            Else
                Dim objCode As New IG_Category
                With objCode
                    .Code = txtCode.Text
                    .Descr = txtDescr.Text
                    .Keywords = txtKeywords.Text
                    .SICCode = txtSICCode.Text
                    .NAICSCode = txtNAICSCode.Text
                    .OtherCode1 = txtOtherCode1.Text
                    .OtherCode2 = txtOtherCode2.Text
                    .URL = txtURL.Text
                    .Expires = chkExpires.Checked
                    .DateExpires = dteDateExpires.Value.ToShortDateString
                    .StandardCategoryID = CInt(ddStandardCategory.SelectedValue)
                End With
                ErrumsgLEobj = objCode.InsertCode()
                ' The new ID is read back from the object after the insert; if it is still 0 or
                ' less, the directory cache clear below is skipped.
                intCategoryID = objCode.CategoryID
                objCode = Nothing
            End If
            If (intCategoryID > 0) Then
                Dim directoryManager As New WC_DirectoryManager()
                directoryManager.ClearDirectoryPagesCacheFireAndForget(0, intCategoryID, 0)
            End If
            result = ErrumsgLEobj
            Return result
        Catch ex As Exception
            ' Records the user, database, stack trace, message, inner exception and form name,
            ' then returns the message so the save button shows it as a normal result.
            Dim objError As New IG_Error
            objError.ErrorDate = DateTime.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not (ex.InnerException Is Nothing) Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            Return ex.Message
        End Try
    End Function
    ''' <summary>
    ''' Clears both caches before the record is deleted, using the grid row's name and the ID from
    ''' txtCategoryID.
    ''' </summary>
    Private Function DeleteCode() As String
        Try
            Dim strResult As String
            Dim objCode As New IG_Category
            Dim categoryName As String = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
            WC_SystemURLCacheManager.RemoveCategoryURLs(categoryName)
            ' After a reload txtCategoryID is empty, so CInt throws here; the failure is logged
            ' and its message returned until the user clicks a row.
            Dim intCategoryID As Integer = CInt(txtCategoryID.Text)
            If (intCategoryID > 0) Then
                Dim directoryManager As New WC_DirectoryManager()
                directoryManager.ClearDirectoryPagesCacheFireAndForget(0, intCategoryID, 0)
            End If
            strResult = objCode.DeleteCode(intCategoryID)
            Return strResult
        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = DateTime.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not (ex.InnerException Is Nothing) Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            Return ex.Message
        End Try
    End Function
    ''' <summary>
    ''' Reloads from the database and discards any unsaved edits in the category fields.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Cursor = Cursors.WaitCursor
        Me.LoadCodes()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Me.Cursor = Cursors.WaitCursor
        Me.NewCode()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor
        ' MessageBox returns DialogResult.Yes, whose string form is "Yes", so the action runs only
        ' on that answer.
        If MessageBox.Show("Are you sure you want to save this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            MessageBox.Show(SaveCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Reloading also clears the edit fields through NewCode.
            Me.LoadCodes()
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Me.Cursor = Cursors.WaitCursor
        If MessageBox.Show("Deleting this code will also delete all history associated with this code.  Are you sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            MessageBox.Show(Me.DeleteCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.LoadCodes()
        End If
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Copies the clicked row into the edit fields using the same column indexes as LoadCodes, then
    ''' loads that category's subcategories.
    ''' </summary>
    Private Sub dgCodes_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgCodes.Click
        txtCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
        txtDescr.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString
        txtKeywords.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 2).ToString
        txtSICCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 3).ToString
        txtNAICSCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 4).ToString
        txtOtherCode1.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 5).ToString
        txtOtherCode2.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 6).ToString
        txtCategoryID.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 7).ToString
        lblCategoryName.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString

        txtURL.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 8).ToString
        chkExpires.Checked = CBool(dgCodes.Item(dgCodes.CurrentRowIndex, 9))
        ' The date picker takes the cell's string through implicit conversion, which relies on
        ' Option Strict being off.
        dteDateExpires.Value = dgCodes.Item(dgCodes.CurrentRowIndex, 10).ToString
        ddStandardCategory.SelectedValue = CInt(dgCodes.Item(dgCodes.CurrentRowIndex, 11))

        Me.LoadSubCategoryCodes()
    End Sub

    ' Sub Category Code
    Private Sub LoadSubCategoryCodes()
        ' Clears the subcategory fields and dataset first, so an empty txtCategoryID leaves both
        ' the grid and the fields blank.
        Try
            Me.NewSubCategoryCode()
            Me.DsSubCategories1.Clear()
            If txtCategoryID.Text <> "" Then
                Me.daSubCategories.SelectCommand.CommandText = "Select SUbCategory, Descr, Keywords, SubCategoryID, RedirectToURL, Expires, DateExpires From ListingSubCategory Where CategoryID = @CategoryID Order By SubCategory ASC"
                ' Parameters are cleared before each call; otherwise a second call would add
                ' another @CategoryID to the reused command.
                Me.daSubCategories.SelectCommand.Parameters.Clear()
                ' The category ID is passed as the text box string, not as an integer.
                Me.daSubCategories.SelectCommand.Parameters.AddWithValue("@CategoryID", txtCategoryID.Text)
                Me.daSubCategories.Fill(Me.DsSubCategories1)
                If Me.DsSubCategories1.Tables(0).Rows.Count > 0 Then
                    dgSubCategoryCodes.CurrentRowIndex = 0
                    txtSubCategory.Text = dgSubCategoryCodes.Item(dgSubCategoryCodes.CurrentRowIndex, 0).ToString
                    txtSubCategoryDescr.Text = dgSubCategoryCodes.Item(dgSubCategoryCodes.CurrentRowIndex, 1).ToString
                    txtSubCategoryKeywords.Text = dgSubCategoryCodes.Item(dgSubCategoryCodes.CurrentRowIndex, 2).ToString
                    txtSubCategoryID.Text = dgSubCategoryCodes.Item(dgSubCategoryCodes.CurrentRowIndex, 3).ToString
                    txtURLSub.Text = dgSubCategoryCodes.Item(dgSubCategoryCodes.CurrentRowIndex, 5).ToString
                    chkExpiresSub.Checked = CBool(dgSubCategoryCodes.Item(dgSubCategoryCodes.CurrentRowIndex, 6))
                    dteDateExpiresSub.Value = dgSubCategoryCodes.Item(dgSubCategoryCodes.CurrentRowIndex, 7).ToString
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Only the subcategory edit fields are cleared; the subcategory grid and its date picker keep
    ''' their current contents.
    ''' </summary>
    Private Sub NewSubCategoryCode()
        txtSubCategory.Text = ""
        txtSubCategoryDescr.Text = ""
        txtSubCategoryKeywords.Text = ""
        txtSubCategoryID.Text = ""
        txtURLSub.Text = ""
        chkExpiresSub.Checked = False
    End Sub
    ''' <summary>
    ''' Works like SaveCode: a filled txtSubCategoryID means update and an empty one means insert,
    ''' and errors are logged and their message returned.
    ''' </summary>
    Private Function SaveSubCategoryCode() As String
        Try
            Dim result As String
            Dim ErrumsgLEobj As String = ""
            Dim intSubCategoryID As Integer = 0
            Dim intCategoryID As Integer = 0

            If Trim(txtSubCategoryID.Text) <> "" Then
                Dim objCode As New IG_SubCategory
                With objCode
                    .Code = txtSubCategory.Text
                    .Descr = txtSubCategoryDescr.Text
                    ' The parent ID comes from txtCategoryID, so with no category selected CInt
                    ' throws and the caught message is returned.
                    .CategoryID = CInt(txtCategoryID.Text)
                    .Keywords = txtSubCategoryKeywords.Text
                    .URL = txtURLSub.Text
                    .Expires = chkExpiresSub.Checked
                    .DateExpires = dteDateExpiresSub.Value.ToShortDateString
                End With
                intSubCategoryID = CInt(txtSubCategoryID.Text)
                intCategoryID = objCode.CategoryID
                ErrumsgLEobj = objCode.UpdateCode(intSubCategoryID)
                objCode = Nothing
            Else
                Dim objCode As New IG_SubCategory
                With objCode
                    .Code = txtSubCategory.Text
                    .Descr = txtSubCategoryDescr.Text
                    .CategoryID = CInt(txtCategoryID.Text)
                    .Keywords = txtSubCategoryKeywords.Text
                    .URL = txtURLSub.Text
                    .Expires = chkExpiresSub.Checked
                    .DateExpires = dteDateExpiresSub.Value.ToShortDateString
                End With
                ErrumsgLEobj = objCode.InsertCode()
                intSubCategoryID = objCode.SubCategoryID
                intCategoryID = objCode.CategoryID
                objCode = Nothing
            End If
            ' Clears the directory pages of the parent category, since its subcategories changed.
            If (intCategoryID > 0) Then
                Dim directoryManager As New WC_DirectoryManager()
                directoryManager.ClearDirectoryPagesCacheFireAndForget(0, intCategoryID, 0)
            End If
            result = ErrumsgLEobj
            Return result
        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = DateTime.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not (ex.InnerException Is Nothing) Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            Return ex.Message
        End Try
    End Function
    ''' <summary>
    ''' Both IDs must parse from the text boxes; an empty one throws before any cache clear or
    ''' delete, and the message is returned.
    ''' </summary>
    Private Function DeleteSubCategoryCode() As String
        Try
            Dim objCode As New IG_SubCategory
            Dim ErrumsgLEobj As String = ""
            Dim intCategoryID As Integer = CInt(txtCategoryID.Text)
            Dim intSubCategoryID As Integer = CInt(txtSubCategoryID.Text)
            If (intCategoryID > 0) Then
                Dim directoryManager As New WC_DirectoryManager()
                directoryManager.ClearDirectoryPagesCacheFireAndForget(0, intCategoryID, 0)
            End If
            ErrumsgLEobj = objCode.DeleteCode(intSubCategoryID)
            objCode = Nothing
            Return ErrumsgLEobj
        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = DateTime.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not (ex.InnerException Is Nothing) Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            Return ex.Message
        End Try
    End Function
    ''' <summary>
    ''' Reloads the current category's subcategories and discards unsaved subcategory edits.
    ''' </summary>
    Private Sub cmdCancelSubCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubCancel.Click
        Me.Cursor = Cursors.WaitCursor
        Me.LoadSubCategoryCodes()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub cmdNewSubCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubNew.Click
        Me.Cursor = Cursors.WaitCursor
        Me.NewSubCategoryCode()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub cmdSaveSubCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubSave.Click
        Me.Cursor = Cursors.WaitCursor
        If MessageBox.Show("Are you sure you want to save this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            MessageBox.Show(Me.SaveSubCategoryCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Reloads only the subcategories, so the category grid and fields stay as they are.
            Me.LoadSubCategoryCodes()
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub cmdDeleteSubCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubDelete.Click
        Me.Cursor = Cursors.WaitCursor
        If MessageBox.Show("Deleting this code will also delete all history associated with this code.  Are you sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            MessageBox.Show(Me.DeleteSubCategoryCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Unlike the save button, this reloads the whole category list, which ends by clearing
            ' the category fields through NewCode.
            Me.LoadCodes()
        End If
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Copies the clicked subcategory row into its edit fields; the indexes here must match the
    ''' subcategory grid's columns.
    ''' </summary>
    Private Sub dgSubCategoryCodes_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgSubCategoryCodes.Click
        txtSubCategory.Text = dgSubCategoryCodes.Item(dgSubCategoryCodes.CurrentRowIndex, 0).ToString
        txtSubCategoryDescr.Text = dgSubCategoryCodes.Item(dgSubCategoryCodes.CurrentRowIndex, 1).ToString
        txtSubCategoryKeywords.Text = dgSubCategoryCodes.Item(dgSubCategoryCodes.CurrentRowIndex, 2).ToString
        txtSubCategoryID.Text = dgSubCategoryCodes.Item(dgSubCategoryCodes.CurrentRowIndex, 3).ToString
        txtURLSub.Text = dgSubCategoryCodes.Item(dgSubCategoryCodes.CurrentRowIndex, 5).ToString
        chkExpiresSub.Checked = CBool(dgSubCategoryCodes.Item(dgSubCategoryCodes.CurrentRowIndex, 6))
        dteDateExpiresSub.Value = dgSubCategoryCodes.Item(dgSubCategoryCodes.CurrentRowIndex, 7).ToString
    End Sub

    ''' <summary>
    ''' Opens the search page with the system's default handler for the address.
    ''' </summary>
    Private Sub hypNAICSSearch_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles hypNAICSSearch.LinkClicked
        Try
            Process.Start("http://www.naics.com/search.htm")
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Exports the category table as it is loaded, including the added StandardCategory column.
    ''' </summary>
    Private Sub cmdExcelExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExcelExport.Click
        Dim objExcelExport As New IG_ExcelExport
        objExcelExport.CreateExcelFile(Me.dsCodes, Me.dsCodes.Tables(0).TableName)
        objExcelExport = Nothing
    End Sub

    ''' <summary>
    ''' LoadStandardCategories runs only at form load, so edits made in this modal dialog reach the
    ''' dropdown and grid names only after the form is reopened.
    ''' </summary>
    Private Sub lnkStandardCategories_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkStandardCategories.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        Dim objfrmSC As New frmStandardCategories
        objfrmSC.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Although named like a link handler, this runs on tab changes and refreshes the entity
    ''' control only when its tab, which exists only under the license check, is the selected one.
    ''' </summary>
    Private Sub lnkStandardCategories_LinkClicked(sender As Object, e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If entityCategoryTab IsNot Nothing AndAlso TabControl1.SelectedIndex = TabControl1.Controls.IndexOf(entityCategoryTab) Then
            entityCategoriesControl.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Clears the directory page cache for all categories, not just the selected one.
    ''' </summary>
    Private Sub lnkClearDirCache_LinkClicked(ByVal sender As System.Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkClearDirCache.LinkClicked
        Dim directoryManager As New WC_DirectoryManager()
        directoryManager.ClearAllDirectoryPagesCacheFireAndForget()
    End Sub

    ''' <summary>
    ''' Set only in the load handler when entity management is licensed; the tab-change handler
    ''' tests it for Nothing before using the control.
    ''' </summary>
    Private entityCategoryTab As TabPage = Nothing
    Private entityCategoriesControl As ucEntityCategories = Nothing
End Class
