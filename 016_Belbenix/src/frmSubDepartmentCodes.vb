' Maintains sub-department records through a grid and an edit panel. On load it binds the
' department dropdown, then fills the grid from the SubDepartment table and copies the first row
' into the edit fields. Grid clicks copy the current row into those fields, and New clears them.
' Save and Delete ask for confirmation, hand the field values to IG_SubDepartment, show the
' resulting message and reload the grid. The edit fields are the shared state: txtID decides
' whether Save updates or inserts, and Delete reads only that ID.
Imports BelreNo

Public Class frmSubDepartmentCodes

    Private Sub frmSubDepartmentCodes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim oFormSetup As New FormSetUp
            oFormSetup.ApplyDefaults(Me)

            ' Departments are bound first so the dropdown already has DepartmentID as its
            ' ValueMember when LoadCodes assigns SelectedValue from the first row.
            GetDepartments()

            LoadCodes()

            Me.Cursor = Cursors.Default

        Catch ex As Exception
            Dim oError As New IG_Error
            oError.ErrorDate = System.DateTime.Now.ToString
            oError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oError.StackTrace = ex.StackTrace
            oError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                oError.InnerException = ex.InnerException.ToString
            End If
            oError.FormName = Me.Name
            oError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Reloads every sub-department into dsCodes and selects the first row; called after load,
    ''' save, delete and cancel.
    ''' </summary>
    Private Sub LoadCodes()
        Try
            ' Clearing first keeps each reload from adding rows next to the ones from the previous
            ' fill.
            Me.dsCodes.Clear()
            ' The column order here fixes the grid indexes read elsewhere: 0 is SubDepartmentID, 1
            ' SubDepartment, 2 Descr, 3 DepartmentID.
            daCodes.SelectCommand.CommandText = "Select SubDepartmentID, SubDepartment, Descr, DepartmentID From SubDepartment Order By SubDepartmentID ASC"
            daCodes.Fill(Me.dsCodes)
            Me.dgCodes.DataMember = Me.dsCodes.Tables(0).TableName
            ' With no rows the edit fields are left as they were.
            If Me.dsCodes.Tables(0).Rows.Count > 0 Then
                Me.dgCodes.CurrentRowIndex = 0
                Me.txtID.Text = Me.dgCodes(Me.dgCodes.CurrentRowIndex, 0).ToString
                ' The dropdown selects the department whose DepartmentID matches column 3 of the
                ' row.
                Me.ddDepartment.SelectedValue = Me.dgCodes(Me.dgCodes.CurrentRowIndex, 3).ToString
                Me.txtCode.Text = Me.dgCodes(Me.dgCodes.CurrentRowIndex, 1).ToString
                Me.txtDescr.Text = Me.dgCodes(Me.dgCodes.CurrentRowIndex, 2).ToString

            End If
        Catch ex As Exception
            ' Errors go back to the caller, which in the Load handler records and shows them.
            Throw ex
        End Try
    End Sub
    Private Sub GetDepartments()
        Try
            Dim oDepartments As New IG_Department
            Dim dDepartments As DataTable
            dDepartments = oDepartments.GetDepartments(False)
            Me.ddDepartment.DataSource = dDepartments
            ' The dropdown shows the department code but yields DepartmentID, which SaveCode
            ' converts with CInt.
            Me.ddDepartment.DisplayMember = "DepartmentCode"
            Me.ddDepartment.ValueMember = "DepartmentID"
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Me.Cursor = Cursors.WaitCursor
        NewCode()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Resets the fields so the next Save inserts, since an empty txtID selects the insert branch.
    ''' </summary>
    Private Sub NewCode()
        Me.txtCode.Text = ""
        Me.txtDescr.Text = ""
        Me.txtID.Text = ""
        Me.ddDepartment.SelectedIndex = 0
    End Sub
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor

        ' The confirmation is checked by comparing the DialogResult text with "Yes".
        If MessageBox.Show("Are you sure you want to save this record?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            ' SaveCode returns either the success text or the exception message, so one message
            ' box covers both outcomes.
            MessageBox.Show(SaveCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            LoadCodes()
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Private Function SaveCode() As String
        Try
            Dim oSubDepartments As New IG_SubDepartment
            oSubDepartments.DepartmentID = CInt(ddDepartment.SelectedValue)
            oSubDepartments.SubDepartment = Me.txtCode.Text
            oSubDepartments.Descr = Me.txtDescr.Text
            ' Example: txtID "" or "0" inserts a new row; txtID "12" updates sub-department 12
            ' with the chosen department, code and description.
            If Me.txtID.Text <> "" And Me.txtID.Text <> "0" Then
                oSubDepartments.SubDepartmentID = CInt(Me.txtID.Text)
                oSubDepartments.UpdateSubDepartment()
            Else
                oSubDepartments.InsertSubDepartment()
            End If
            oSubDepartments = Nothing
            Return "Record Saved."
        Catch ex As Exception
            ' Failures are logged with user, database and form name, and the message is returned
            ' instead of thrown so the caller can display it.
            Dim oError As New IG_Error
            oError.ErrorDate = System.DateTime.Now.ToString
            oError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oError.StackTrace = ex.StackTrace
            oError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                oError.InnerException = ex.InnerException.ToString
            End If
            oError.FormName = Me.Name
            oError.RecordError()
            Return ex.Message
        End Try
    End Function
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Cursor = Cursors.WaitCursor
        ' Discards unsaved edits by reloading, which puts the first row back into the fields.
        LoadCodes()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Me.Cursor = Cursors.WaitCursor
        If MessageBox.Show("Are you sure you want to delete this record?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            MessageBox.Show(DeleteCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            LoadCodes()
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Private Function DeleteCode() As String
        Try
            Dim oSubDepartments As New IG_SubDepartment
            ' Only the ID is needed to delete; the other fields are ignored.
            oSubDepartments.SubDepartmentID = CInt(Me.txtID.Text)
            oSubDepartments.DeleteSubDepartment()
            oSubDepartments = Nothing
            Return "Record Deleted."
        Catch ex As Exception
            Dim oError As New IG_Error
            oError.ErrorDate = System.DateTime.Now.ToString
            oError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oError.StackTrace = ex.StackTrace
            oError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                oError.InnerException = ex.InnerException.ToString
            End If
            oError.FormName = Me.Name
            oError.RecordError()
            Return ex.Message
        End Try
    End Function
    Private Sub frmSubDepartmentCodes_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        MyBase.Dispose()
    End Sub
    Private Sub dgCodes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgCodes.Click
        ' Copies the grid's current row into the edit fields using the column indexes set by the
        ' SELECT in LoadCodes.
        Me.txtID.Text = Me.dgCodes(Me.dgCodes.CurrentRowIndex, 0).ToString
        Me.ddDepartment.SelectedValue = Me.dgCodes(Me.dgCodes.CurrentRowIndex, 3).ToString
        Me.txtCode.Text = Me.dgCodes(Me.dgCodes.CurrentRowIndex, 1).ToString
        Me.txtDescr.Text = Me.dgCodes(Me.dgCodes.CurrentRowIndex, 2).ToString
    End Sub
End Class
