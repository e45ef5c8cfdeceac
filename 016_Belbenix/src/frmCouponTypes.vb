' Maintains the coupon type records behind this window: a grid lists every row of the CouponType
' table, and editors below it show the selected row. frm_Load and GetCouponTypes fill the grid,
' and each change of grid selection copies that row into the editors through GetSelectedData. New,
' Save and Delete work on the editors, not on the grid. txtID is the shared state linking them:
' "0" means the editors describe an unsaved record, and any other number is the key of an existing
' row. Failures in each handler are logged through IG_Error and shown to the user in a message
' box.
Imports BelreNo

Public Class frmCouponTypes
    Inherits WC_WindowsForm

#Region " Declares and Objects "

    Dim mobj_DataGrid As Xceed.Grid.GridControl = dgCodes 'Private Grid object for this form.

#End Region


#Region "Constructor"
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
#End Region


#Region " Events "

    ''' <summary>
    ''' Runs when the form first loads, and again after every successful save. It applies the shared
    ''' form defaults and then reloads the grid from the database.
    ''' </summary>
    Private Sub frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim objSetUp As New FormSetUp
            objSetUp.ApplyDefaults(Me)
            GetCouponTypes()
        Catch ex As Exception
            ' Builds an error record from the exception, the current user and the database name,
            ' stores it, and then shows the message. The other handlers repeat the same block, so
            ' any change to the logging fields belongs in all of them.
            Dim ObjError As New IG_Error
            ObjError.ErrorDate = Date.Now.ToString
            ObjError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ObjError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ObjError.StackTrace = ex.StackTrace
            ObjError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then ObjError.InnerException = ex.InnerException.ToString
            ObjError.FormName = Me.Name
            ObjError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the grid's data with a fresh read from the database. Any exception is rethrown, so
    ''' the calling handler's catch block logs and reports it.
    ''' </summary>
    Private Sub GetCouponTypes()
        Try
            ' The table is cleared before Fill so that a reload replaces the rows instead of
            ' adding duplicates next to the old ones.
            DsCouponTypes1.Tables(0).Clear()
            Dim dt As New DataTable
            Dim ObjData As New IG_Data("")
            ' The rows come back sorted by the CouponType code in ascending order, so the first
            ' grid row is the lowest code.
            ObjData.GetDataAdapter("Select * From CouponType Order By CouponType ASC", Nothing, Nothing, CommandType.Text, Nothing).Fill(DsCouponTypes1.Tables(0))
            ObjData.Dispose()
            ' If the table is empty, no row is selected and the editors keep whatever they showed
            ' before.
            If DsCouponTypes1.Tables(0).Rows.Count > 0 Then
                dgCodes.DataRows(0).IsSelected = True
            End If
        Catch exp As Exception
            Throw exp
        End Try
    End Sub
    ''' <summary>
    ''' Copies the selected grid row into the editors. If no row is selected, nothing changes. If
    ''' several rows are selected, each one overwrites the editors in turn, so the last selected row
    ''' in grid order is the one left showing.
    ''' </summary>
    Private Sub GetSelectedData()
        Try
            For Each row As Xceed.Grid.DataRow In dgCodes.DataRows
                If row.IsSelected Then
                    txtID.Text = row.Cells("CouponTypeID").Value.ToString
                    txtCode.Text = row.Cells("CouponType").Value.ToString
                    txtDescr.Text = row.Cells("Description").Value.ToString
                    ' CBool and CInt throw on a DBNull cell, and ToString throws on a cell whose
                    ' value is Nothing. Such a failure stops the copy partway, leaving the editors
                    ' holding a mix of old and new values, and is then logged by the handler
                    ' below.
                    ChkMembersOnly.Checked = CBool(row.Cells("MembersOnly").Value)
                    ChkActive.Checked = CBool(row.Cells("Active").Value)
                    chkShowInDirectory.Checked = CBool(row.Cells("ShowInDirectory").Value)
                    TxtAdminEmailAdd.Text = row.Cells("AdminEmailAdd").Value.ToString
                    TxtOrglogo.Text = row.Cells("OrgLogo").Value.ToString
                    TxtDirectoryIcon.Text = row.Cells("DirectoryIcon").Value.ToString
                    Txttemplatename.Text = row.Cells("TemplateName").Value.ToString
                    TxtComments.Text = row.Cells("Comments").Value.ToString
                    numMaxCoupons.Value = CInt(row.Cells("MaxCouponsPerProfile").Value)
                End If
            Next

        Catch ex As Exception
            Dim ObjError As New IG_Error
            ObjError.ErrorDate = Date.Now.ToString
            ObjError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ObjError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ObjError.StackTrace = ex.StackTrace
            ObjError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then ObjError.InnerException = ex.InnerException.ToString
            ObjError.FormName = Me.Name
            ObjError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Keeps the editors in step with the grid by refreshing them on each change of selection.
    ''' </summary>
    Private Sub dgCodes_RowChanged(sender As Object, e As EventArgs) Handles dgCodes.SelectedRowsChanged
        Try
            GetSelectedData()
        Catch ex As Exception
            Dim ObjError As New IG_Error
            ObjError.ErrorDate = Date.Now.ToString
            ObjError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ObjError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ObjError.StackTrace = ex.StackTrace
            ObjError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then ObjError.InnerException = ex.InnerException.ToString
            ObjError.FormName = Me.Name
            ObjError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the editors for a new entry. Setting txtID to "0" is what makes cmdSave insert a
    ''' record rather than update one.
    ''' </summary>
    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        Cursor = Cursors.WaitCursor
        Try
            txtID.Text = "0"
            txtCode.Text = ""
            txtDescr.Text = ""
            ' Unchecking all three boxes means a new type starts out inactive unless the user
            ' checks Active before saving.
            ChkMembersOnly.Checked = False
            ChkActive.Checked = False
            chkShowInDirectory.Checked = False
            TxtAdminEmailAdd.Text = ""
            TxtOrglogo.Text = ""
            TxtDirectoryIcon.Text = ""
            Txttemplatename.Text = ""
            ' numMaxCoupons is not reset here, so a new record starts with the count from the row
            ' shown last.
            TxtComments.Text = ""
        Catch ex As Exception
            Dim ObjError As New IG_Error
            ObjError.ErrorDate = Date.Now.ToString
            ObjError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ObjError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ObjError.StackTrace = ex.StackTrace
            ObjError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then ObjError.InnerException = ex.InnerException.ToString
            ObjError.FormName = Me.Name
            ObjError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Deletes the record whose key is in txtID. The wait cursor is set before the confirmation
    ''' prompt, and it is restored even when the user answers No.
    ''' </summary>
    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        Cursor = Cursors.WaitCursor
        Dim response As New DialogResult
        response = MessageBox.Show("Are you sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If response = Windows.Forms.DialogResult.Yes Then
            Try
                Dim Entity As New IG_CouponType
                ' CInt throws on text that is not a number. The exception is caught below, so
                ' nothing is deleted.
                Entity.CouponTypeID = CInt(txtID.Text)
                Entity.DeleteCouponType()
                MessageBox.Show("Coupon Type Deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Reloads the grid and then reads the selection again, so the editors no longer
                ' show the deleted row.
                GetCouponTypes()
                GetSelectedData()
            Catch ex As Exception
                Dim ObjError As New IG_Error
                ObjError.ErrorDate = Date.Now.ToString
                ObjError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                ObjError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                ObjError.StackTrace = ex.StackTrace
                ObjError.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then ObjError.InnerException = ex.InnerException.ToString
                ObjError.FormName = Me.Name
                ObjError.RecordError()
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Writes the editors back to the database. txtID decides between insert and update, and all
    ''' text fields are trimmed before they are stored.
    ''' </summary>
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Cursor = Cursors.WaitCursor
        Dim response As New DialogResult
        response = MessageBox.Show("Are you sure you want to save your changes?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If response = Windows.Forms.DialogResult.Yes Then
            Try
                Dim Entity As New IG_CouponType
                ' Insert path: CouponTypeID is left unset, and the key is expected to come from
                ' the insert itself.
                If txtID.Text = "0" Then 'Adding new 
                    Entity.CouponType = txtCode.Text.Trim
                    Entity.Description = txtDescr.Text.Trim
                    ' In Visual Basic, CInt of a Boolean gives -1 for True and 0 for False. A
                    ' checked box is therefore stored as -1, not 1.
                    Entity.MembersOnly = CInt(ChkMembersOnly.Checked)
                    Entity.Active = CInt(ChkActive.Checked)
                    Entity.ShowInDirectory = CInt(chkShowInDirectory.Checked)
                    Entity.AdminEmailAdd = TxtAdminEmailAdd.Text.Trim
                    Entity.OrgLogo = TxtOrglogo.Text.Trim
                    Entity.DirectoryIcon = TxtDirectoryIcon.Text.Trim
                    Entity.TemplateName = Txttemplatename.Text.Trim
                    Entity.Comments = TxtComments.Text.Trim
                    ' CInt rounds the Decimal value of the spin box, so 2.5 becomes 2 and 3.5
                    ' becomes 4 under banker's rounding.
                    Entity.MaxCouponsPerProfile = CInt(numMaxCoupons.Value)
                    Entity.InsertCouponType()
                Else
                    ' Update path: the same fields are copied as in the insert branch, plus the
                    ' key parsed from txtID. Any new field must be added to both branches.
                    Entity.CouponTypeID = CInt(txtID.Text)
                    Entity.CouponType = txtCode.Text.Trim
                    Entity.Description = txtDescr.Text.Trim
                    Entity.MembersOnly = CInt(ChkMembersOnly.Checked)
                    Entity.Active = CInt(ChkActive.Checked)
                    Entity.ShowInDirectory = CInt(chkShowInDirectory.Checked)
                    Entity.AdminEmailAdd = TxtAdminEmailAdd.Text.Trim
                    Entity.OrgLogo = TxtOrglogo.Text.Trim
                    Entity.DirectoryIcon = TxtDirectoryIcon.Text.Trim
                    Entity.TemplateName = Txttemplatename.Text.Trim
                    Entity.Comments = TxtComments.Text.Trim
                    Entity.MaxCouponsPerProfile = CInt(numMaxCoupons.Value)
                    Entity.UpdateCouponType()
                End If
                MessageBox.Show("Coupon Type Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Calling the load handler reapplies the form defaults and refills the grid. Its
                ' own catch reports any reload failure, and the grid then selects its first row
                ' rather than the record just saved.
                frm_Load(sender, e)
            Catch ex As Exception
                Dim ObjError As New IG_Error
                ObjError.ErrorDate = Date.Now.ToString
                ObjError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                ObjError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                ObjError.StackTrace = ex.StackTrace
                ObjError.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then ObjError.InnerException = ex.InnerException.ToString
                ObjError.FormName = Me.Name
                ObjError.RecordError()
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Closes the window. The cursor is reset after Close returns, and any exception raised while
    ''' closing is logged like the other handlers.
    ''' </summary>
    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Cursor = Cursors.WaitCursor
        Try
            Me.Close()
        Catch ex As Exception
            Dim ObjError As New IG_Error
            ObjError.ErrorDate = Date.Now.ToString
            ObjError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ObjError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ObjError.StackTrace = ex.StackTrace
            ObjError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then ObjError.InnerException = ex.InnerException.ToString
            ObjError.FormName = Me.Name
            ObjError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Cursor = Cursors.Default
    End Sub

#End Region

End Class
