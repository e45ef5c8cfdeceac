' Provides a maintenance form for department codes: a grid lists the rows, and three text boxes
' hold the selected ID, code and description. On load, a shared code-table helper is bound to the
' grid, the text boxes and the Department table's field names, and it is reused afterwards to
' reload the grid. New, Save and Delete work only through the ID text box: the value "0" marks an
' unsaved record, and any other value picks the row to update or delete. Each handler catches its
' own exceptions, records them through IG_Error and shows the message, so a failure leaves the
' form open.
Imports BelreNo

Public Class frmDepartmentCodes

    ''' <summary>
    ''' Created with the form and configured once in frm_Load; cmdDelete_Click and cmdSave_Click
    ''' later call FillCodeDataTable on this instance and rely on that earlier configuration.
    ''' </summary>
    Private mobj_CodeTableHelper As New IG_CodeTableHelper

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            With mobj_CodeTableHelper
                .DataGrid = dgCodes
                .FieldName_Code = "DepartmentCode"
                .FieldName_Descr = "DepartmentDescr"
                .FieldName_ID = "DepartmentID"
                .Form = Me
                .TableName = "Department"
                .TextBox_Code = txtCode
                .TextBox_Descr = txtDescr
                .TextBox_ID = txtID
                ' ApplySetup runs last, after the grid, the three text boxes, the three field
                ' names, the form and the table name have all been assigned.
                .ApplySetup()
            End With
        Catch ex As Exception
            ' The error record gathers the time, the current user, the catalog name, the stack
            ' trace, the message and the form name before RecordError is called. The exception is
            ' not rethrown, so the form stays open after a failure.
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            ' The inner exception is copied only when one exists; otherwise that property is left
            ' unset.
            If Not ex.InnerException Is Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' "0" is the marker that cmdSave_Click tests for. For example, after New, typing code
            ' HR and saving goes down the insert branch, which never sets DepartmentID.
            txtID.Text = "0"
            txtCode.Text = ""
            txtDescr.Text = ""
        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' The cursor is reset after the Try block; since the Catch swallows the exception, this
        ' line runs whether or not an error occurred.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Me.Cursor = Cursors.WaitCursor
        Dim dlgRes As New DialogResult
        ' The wait cursor is already showing while this question is open; answering No skips all
        ' work and goes straight to the cursor reset.
        dlgRes = MessageBox.Show("Are you sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If dlgRes = Windows.Forms.DialogResult.Yes Then
            Try
                Dim objDepartment As New IG_Department
                ' CInt fails on text that is not a whole number, and that failure is handled by
                ' the Catch below like any other error.
                objDepartment.DepartmentID = CInt(txtID.Text)
                objDepartment.DeleteDepartment()
                MessageBox.Show("Department Deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The grid's bound DataTable is emptied in place before the helper refills it.
                CType(dgCodes.DataSource, DataTable).Clear()
                mobj_CodeTableHelper.FillCodeDataTable()
            Catch ex As Exception
                Dim objError As New IG_Error
                objError.ErrorDate = Date.Now.ToString
                objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                objError.StackTrace = ex.StackTrace
                objError.ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then objError.InnerException = ex.InnerException.ToString
                objError.FormName = Me.Name
                objError.RecordError()

                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor
        Dim dlgRes As New DialogResult
        dlgRes = MessageBox.Show("Are you sure you want to save your changes?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If dlgRes = Windows.Forms.DialogResult.Yes Then
            Try
                Dim objDepartment As New IG_Department
                ' The test is an exact string comparison, and only the insert branch sets
                ' DateCreated. Both dates there come from two separate Date.Now calls.
                If txtID.Text = "0" Then
                    objDepartment.DepartmentCode = txtCode.Text.Trim
                    objDepartment.DepartmentDescr = txtDescr.Text.Trim
                    objDepartment.DateChanged = Date.Now.ToString
                    objDepartment.DateCreated = Date.Now.ToString
                    objDepartment.InsertDepartment()
                Else
                    ' Update keeps the existing ID and refreshes only DateChanged, leaving
                    ' DateCreated as stored.
                    objDepartment.DepartmentID = CInt(txtID.Text.Trim)
                    objDepartment.DepartmentCode = txtCode.Text.Trim
                    objDepartment.DepartmentDescr = txtDescr.Text.Trim
                    objDepartment.DateChanged = Date.Now.ToString
                    objDepartment.UpdateDepartment()
                End If
                MessageBox.Show("Department Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' After a save, the helper refills the grid without the Clear step that
                ' cmdDelete_Click performs first.
                mobj_CodeTableHelper.FillCodeDataTable()
            Catch ex As Exception
                Dim objError As New IG_Error
                objError.ErrorDate = Date.Now.ToString
                objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                objError.StackTrace = ex.StackTrace
                objError.ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then objError.InnerException = ex.InnerException.ToString
                objError.FormName = Me.Name
                objError.RecordError()

                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Close is inside the Try, so any exception raised while the form closes is recorded
            ' and shown in the same way as in the other handlers.
            Me.Close()
        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then objError.InnerException = ex.InnerException.ToString
            objError.FormName = Me.Name
            objError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

End Class
