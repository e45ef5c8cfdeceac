' Maintains the list of project status codes: the grid shows the ProjectStatus rows, and three
' text boxes hold the code, description and ID of the selected row for editing. LoadCodes refills
' the grid and copies its first row into the boxes, while a click on the grid copies the current
' row instead. New blanks the boxes. Save then inserts when the ID box is empty and otherwise
' updates the row with that ID, and Delete removes the row whose ID is in the box. Save and Delete
' each show the text returned by the data object or the exception message, then reload the list.
Imports System
Imports System.Data.SqlClient

Public Class frmProjectStatusCodes

    Private Sub frmProjectStatusCodes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        Dim objFormSetUp As New FormSetUp
        objFormSetUp.ApplyDefaults(Me)
        LoadCodes()

        Cursor = Cursors.Default
    End Sub


    Private Sub LoadCodes()
        Try
            dsCodes.Clear()
            ' The order of this select list (code, description, ID) is what the column indexes 0,
            ' 1 and 2 used in the grid reads below depend on.
            daCodes.SelectCommand.CommandText = "Select ProjectStatus, Descr, ProjectStatusID From ProjectStatus Order By ProjectStatusID ASC"
            daCodes.Fill(dsCodes)

            dgCodes.DataMember = dsCodes.Tables(0).TableName
            ' When the table is empty, the text boxes keep whatever they held before the reload.
            If dsCodes.Tables(0).Rows.Count > 0 Then
                dgCodes.CurrentRowIndex = 0
                txtCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
                txtDescr.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString
                txtID.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 2).ToString
            End If
        Catch ex As System.Exception
            ' Errors go on to the caller, and the handlers that call LoadCodes do not catch them.
            Throw ex
        End Try
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Cursor = Cursors.WaitCursor
        NewCode()

        Cursor = Cursors.Default
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Cursor = Cursors.WaitCursor
        ' The DialogResult is compared by its name, so "Yes" matches DialogResult.Yes.
        If MessageBox.Show("Are you sure you want to save this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString() = "Yes" Then
            ' SaveCode runs only after confirmation, and the box shows its returned string, either
            ' the result text or an exception message.
            MessageBox.Show(SaveCode, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            LoadCodes()
        End If

        Cursor = Cursors.Default
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Cursor = Cursors.WaitCursor
        If MessageBox.Show("Deleting this code will also delete all history associated with this code.  Are you sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString() = "Yes" Then
            MessageBox.Show(DeleteCode, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            LoadCodes()
        End If

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Cancel drops unsaved edits by reloading from the database, which selects the first row
    ''' again.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Cursor = Cursors.WaitCursor
        LoadCodes()

        Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Clearing the ID is what makes the next Save insert a new row rather than update one.
    ''' </summary>
    Private Sub NewCode()
        txtCode.Text = ""
        txtDescr.Text = ""
        txtID.Text = ""
    End Sub

    Private Function SaveCode() As String
        Dim strResult As String
        Try
            Dim objProjectStatus As New IG_ProjectStatus
            objProjectStatus.DateChanged = Date.Now.ToString
            objProjectStatus.ChangedBy = Global.BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objProjectStatus.ProjectStatus = txtCode.Text
            objProjectStatus.Descr = txtDescr.Text
            ' Trim makes a blank ID such as " " count as empty, so Save inserts. Any other text
            ' must pass CInt, and a non-numeric ID throws into the catch below.
            If txtID.Text.Trim = "" Then
                objProjectStatus.DateCreated = Date.Now.ToString
                strResult = objProjectStatus.InsertProjectStatus
            Else
                objProjectStatus.ProjectStatusID = CInt(txtID.Text)
                strResult = objProjectStatus.UpdateProjectStatus
            End If
        Catch ex As System.Exception
            ' The failure is recorded with the user, database, stack trace and form name, and the
            ' message becomes the returned result so the caller still has text to show.
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = Global.BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = Global.BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            strResult = ex.Message
        End Try

        Return strResult
    End Function

    Private Function DeleteCode() As String
        Dim strResult As String
        Try
            Dim objProjectStatus As New IG_ProjectStatus
            ' After New the ID box is empty, so CInt("") throws, and the error is logged and shown
            ' instead of a row being deleted.
            objProjectStatus.ProjectStatusID = CInt(txtID.Text)
            strResult = objProjectStatus.DeleteProjectStatus
        Catch ex As System.Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = Global.BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = Global.BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            strResult = ex.Message
        End Try

        Return strResult
    End Function

    Private Sub dgCodes_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgCodes.Click
        ' A negative index means there is no current row, so the boxes are left unchanged.
        If dgCodes.CurrentRowIndex < 0 Then Exit Sub
        txtCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
        txtDescr.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString
        txtID.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 2).ToString
    End Sub
End Class
