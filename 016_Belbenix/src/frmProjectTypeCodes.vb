' Maintains the ProjectType code table: the rows are loaded into a grid, the selected row is
' mirrored into edit boxes, and those boxes are passed to IG_ProjectType to insert, update or
' delete a code. txtCodeoLD holds the code as it was when the row was loaded. An empty txtCodeoLD
' marks a new record, so SaveCode inserts; otherwise it updates and passes the old code along. A
' confirmed save or delete is followed by LoadCodes, which refills the grid and resets the boxes
' to the first row.
Option Strict Off
Option Explicit On

Imports BelreNo

Public Class frmProjectTypeCodes

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        Dim oForm As New FormSetUp
        oForm.ApplyDefaults(Me)

        LoadCodes()
        dgCodes.CurrentRowIndex = 0
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub frmAffCodes_close(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        MyBase.Dispose()

    End Sub
    Private Sub LoadCodes()
        Try

            ' Clearing first stops Fill from appending a second copy of the rows to the existing
            ' table on each reload.
            dsCodes.Clear()

            daCodes.SelectCommand.CommandText = "Select ProjectType, Descr " & _
                                                "   From ProjectType " & _
                                                "  Order By ProjectType ASC"

            daCodes.Fill(dsCodes)

            dgCodes.DataMember = dsCodes.Tables(0).TableName
            dgCodes.CurrentRowIndex = 0
            ' On an empty table this read of row 0 fails, and the catch block rethrows the
            ' exception to the caller, which can be the Load, Cancel, Save or Delete handler.
            txtCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
            txtDescr.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString
            ' Keeping the loaded code here lets SaveCode tell an update from an insert, even when
            ' the user has edited txtCode to rename the code.
            txtCodeoLD.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub NewCode()

        txtCode.Text = ""
        txtDescr.Text = ""
        ' Emptying txtCodeoLD is what makes the next save take the insert branch.
        txtCodeoLD.Text = ""

    End Sub
    Private Function SaveCode() As String
        Try
            ' Example: after New, txtCodeoLD is "" and InsertCode runs; after a grid click on code
            ' "A", txtCodeoLD is "A" and UpdateCode runs with CodeOLD "A".
            If txtCodeoLD.Text = "" Then
                Dim ocode As New IG_ProjectType
                ocode.Code = txtCode.Text
                ocode.Descr = txtDescr.Text
                ocode.CodeOLD = txtCodeoLD.Text

                Return ocode.InsertCode
            Else
                Dim ocode As New IG_ProjectType
                ocode.Code = txtCode.Text
                ocode.Descr = txtDescr.Text
                ocode.CodeOLD = txtCodeoLD.Text

                Return ocode.UpdateCode
            End If

        Catch ex As Exception
            ' Failures are written to the error log with the user, database and form name, and are
            ' not rethrown.
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            ' Returning the message lets the Save handler show an error in the same message box it
            ' uses for the result text from IG_ProjectType.
            Return (ex.Message)
        End Try
    End Function
    Private Function DeleteCode() As String
        Try

            Dim ocode As New IG_ProjectType
            ' The target is whatever txtCode holds now, so an edit to the box after selecting a
            ' row changes which code is deleted.
            ocode.Code = txtCode.Text
            ocode.Descr = txtDescr.Text

            Return ocode.DeleteCode

        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            Return (ex.Message)
        End Try
    End Function

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Cursor = Cursors.WaitCursor

        LoadCodes()

        Me.Cursor = Cursors.Default

    End Sub
    Private Sub cmdNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Me.Cursor = Cursors.WaitCursor

        NewCode()

        Me.Cursor = Cursors.Default
    End Sub
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor

        ' The DialogResult is compared by its name, so only the Yes button proceeds.
        If MessageBox.Show("Are you sure you want to save this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            MessageBox.Show(SaveCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The reload overwrites the edit boxes with the first row, so the saved row is not
            ' left selected.
            LoadCodes()
        End If

        Me.Cursor = Cursors.Default

    End Sub
    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Me.Cursor = Cursors.WaitCursor

        If MessageBox.Show("Deleting this code will also delete all history associated with this code.  Are you sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            MessageBox.Show(DeleteCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            LoadCodes()
        End If

        Me.Cursor = Cursors.Default

    End Sub
    Private Sub dgCodes_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgCodes.Click

        ' Any unsaved edits in the boxes are overwritten by the clicked row.
        txtCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
        txtDescr.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString
        txtCodeoLD.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
    End Sub
    Private Sub cmdExcelExport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdExcelExport.Click
        Dim ed As New IG_ExcelExport
        ' The export uses the table as last loaded, so unsaved text in the edit boxes is not
        ' included.
        ed.CreateExcelFile(dsCodes, dsCodes.Tables(0).TableName)

        ed = Nothing
    End Sub

End Class
