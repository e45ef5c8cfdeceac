' Maintains the payment source code list in a grid with text boxes for editing. LoadCodes fills
' dsCodes from the PaymentSource table and copies the first row into the text boxes, and a grid
' click copies the clicked row the same way. Save and delete send the text box values through
' IG_PaymentSource, show its returned message, and then reload, which moves the selection back to
' the first row. txtCodeOLD keeps the code as it was loaded, so the save can be given both the
' original and the edited code.
Imports System.Data.SqlClient
Imports BelreNo
Public Class frmPaymentSourceCodes
    Inherits WC_WindowsForm

    Private Sub frmAffCodes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The wait cursor is reset only if the defaults and the load finish, because an exception
        ' from LoadCodes leaves this handler before that line.
        Me.Cursor = Cursors.WaitCursor

        Dim fs As New FormSetUp
        fs.ApplyDefaults(Me)
        Call LoadCodes()
        dgCodes.CurrentRowIndex = 0

        Me.Cursor = Cursors.Default
    End Sub
    Private Sub frmAffCodes_close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Closed
        MyBase.Dispose()
    End Sub

    Private Sub LoadCodes()
        Try
            dsCodes.Clear()
            ' The query is fixed, so each call rereads the whole table after Clear has removed the
            ' previous rows.
            daCodes.SelectCommand.CommandText = "Select PaymentSource, Descr From PaymentSource Order By PaymentSource ASC"
            daCodes.Fill(dsCodes)
            dgCodes.DataMember = dsCodes.Tables(0).TableName
            dgCodes.CurrentRowIndex = 0

            ' The first row is put into the edit boxes, and txtCodeOLD keeps a second copy of its
            ' code that later edits to txtCode do not change.
            txtCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
            txtDescr.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString
            txtCodeOLD.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Clearing txtCodeOLD marks the next save as a new entry, which has no original code.
    ''' </summary>
    Private Sub NewCode()
        txtCode.Text = ""
        txtDescr.Text = ""
        txtCodeOLD.Text = ""
    End Sub
    Private Function SaveCode() As String
        Try
            Dim iPaymentSource As New IG_PaymentSource
            iPaymentSource.Code = txtCode.Text
            iPaymentSource.Descr = txtDescr.Text
            ' For a row picked from the grid this is the code as it was loaded, and after NewCode
            ' it is empty.
            iPaymentSource.CodeOLD = txtCodeOLD.Text
            SaveCode = iPaymentSource.InsertCode()
        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = Date.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If
            err.FormName = Me.Name
            err.RecordError()

            SaveCode = ex.Message
        End Try
    End Function
    Private Function DeleteCode() As String
        Try
            Dim iPaymentSource As New IG_PaymentSource

            ' Only the code and description are sent, so an edited txtCode, not the original in
            ' txtCodeOLD, names the row to delete.
            iPaymentSource.Code = txtCode.Text
            iPaymentSource.Descr = txtDescr.Text
            DeleteCode = iPaymentSource.DeleteCode()
        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = Date.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If
            err.FormName = Me.Name
            err.RecordError()

            DeleteCode = ex.Message
        End Try
    End Function

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Cursor = Cursors.WaitCursor
        Call LoadCodes()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Me.Cursor = Cursors.WaitCursor
        Call NewCode()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor
        ' The dialog result is compared by its name, and the wait cursor stays on while the
        ' question is open.
        If MessageBox.Show("Are you sure you want to save this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            MessageBox.Show(SaveCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Call LoadCodes()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Me.Cursor = Cursors.WaitCursor
        If MessageBox.Show("Deleting this code will also delete all history associated with this code.  Are you sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            MessageBox.Show(DeleteCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Call LoadCodes()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub dgCodes_click(ByVal sender As Object, ByVal e As EventArgs) Handles dgCodes.Click
        txtCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
        txtDescr.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString
        ' This does the same copy as in LoadCodes, so a later save treats the clicked row as an
        ' edit of its current code.
        txtCodeOLD.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
    End Sub

    Private Sub cmdExcelExport_Click(sender As Object, e As EventArgs) Handles cmdExcelExport.Click
        Dim excel As New IG_ExcelExport()
        ' The export takes the rows loaded into dsCodes, so unsaved text box edits are not
        ' included.
        Call excel.CreateExcelFile(dsCodes, dsCodes.Tables(0).TableName)
        excel = Nothing
    End Sub
End Class
