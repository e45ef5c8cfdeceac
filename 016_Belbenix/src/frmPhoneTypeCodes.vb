' Maintains the PhoneType code table: the grid shows every row, and the text boxes hold the code
' being edited. The hidden txtCodeOLD box keeps the code of the row last loaded or clicked. An
' empty txtCodeOLD makes a save an insert, and a filled one makes it an update or a delete of that
' row. Save and Delete ask for confirmation, show whatever message the data call returns, then
' reload the grid. Failures in save and delete are written to the error log and returned as that
' message.
#Region " Imports "

Imports System
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Windows.Forms
Imports BelreNo

#End Region

Public Class frmPhoneTypeCodes
    Inherits WC_WindowsForm

#Region " Event Handlers "

    ''' <summary>
    ''' Applies the shared form defaults before the codes are loaded, then puts the grid on its
    ''' first row.
    ''' </summary>
    Private Sub frmAffCodes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Dim FORMS As New FormSetUp
        FORMS.ApplyDefaults(Me)
        LoadCodes()
        dgCodes.CurrentRowIndex = 0
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub frmAffCodes_close(sender As Object, e As EventArgs) Handles MyBase.Closed
        MyBase.Dispose()
    End Sub

#End Region

#Region " Functions "

    Private Sub LoadCodes()

        Try
            ' The dataset is cleared first so that reloads after a save, delete or cancel replace
            ' the old rows instead of adding to them.
            dsCodes.Clear()
            daCodes.SelectCommand.CommandText = "Select PhoneType, PhoneTypeDescr From PhoneType Order By PhoneType ASC"
            daCodes.Fill(dsCodes)

            ' Binds the grid to the table that Fill created, looked up by its actual name.
            dgCodes.DataMember = dsCodes.Tables(0).TableName
            dgCodes.CurrentRowIndex = 0

            ' Column 0 is PhoneType and column 1 is PhoneTypeDescr, in the order of the SELECT.
            ' Copying the code into txtCodeOLD as well makes the next save an update of this row.
            txtCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
            txtDescr.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString
            txtCodeOLD.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
        Catch ex As Exception
            ' Errors here go back to the event handler that called LoadCodes.
            Throw ex
        End Try

    End Sub

    Private Sub NewCode()
        ' Clearing txtCodeOLD is what turns the next save into an insert.
        txtCode.Text = ""
        txtDescr.Text = ""
        txtCodeOLD.Text = ""
    End Sub

    Private Function SaveCode() As String
        Try
            ' Example: after clicking row "H" and editing the code to "HM", CodeOLD is "H" and
            ' Code is "HM", so UpdateCode receives both the old key and the new one. After New,
            ' CodeOLD is empty and InsertCode runs.
            If txtCodeOLD.Text.Trim = "" Then
                Dim IG_Phone As New IG_PhoneType
                IG_Phone.Code = txtCode.Text
                IG_Phone.Descr = txtDescr.Text
                IG_Phone.CodeOLD = txtCodeOLD.Text
                Return IG_Phone.InsertCode()
            Else
                Dim IG_Phone As New IG_PhoneType
                IG_Phone.Code = txtCode.Text
                IG_Phone.Descr = txtDescr.Text
                IG_Phone.CodeOLD = txtCodeOLD.Text
                Return IG_Phone.UpdateCode()
            End If
        Catch ex As Exception
            ' Logs the failure with the user, database, stack trace and form name. The exception
            ' text is returned so the caller shows it in the same box as a success message.
            Dim IGError As New IG_Error
            IGError.ErrorDate = Date.Now.ToString
            IGError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            IGError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            IGError.StackTrace = ex.StackTrace
            IGError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                IGError.InnerException = ex.InnerException.ToString
            End If
            IGError.FormName = Me.Name
            IGError.RecordError()

            Return ex.Message
        End Try

    End Function

    Private Function DeleteCode() As String
        Try
            Dim IG_Phone As New IG_PhoneType
            ' CodeOLD names the row last loaded or clicked, even if the code box has since been
            ' edited.
            IG_Phone.CodeOLD = txtCodeOLD.Text
            IG_Phone.Code = txtCode.Text
            IG_Phone.Descr = txtDescr.Text

            Return IG_Phone.DeleteCode()
        Catch ex As Exception
            Dim IGError As New IG_Error
            IGError.ErrorDate = Date.Now.ToString
            IGError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            IGError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            IGError.StackTrace = ex.StackTrace
            IGError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                IGError.InnerException = ex.InnerException.ToString
            End If
            IGError.FormName = Me.Name
            IGError.RecordError()

            Return ex.Message
        End Try
    End Function

#End Region

#Region " Windows/Web Form Designer Generated Code "

    ''' <summary>
    ''' Cancel discards unsaved edits by reloading the rows from the database.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Cursor = Cursors.WaitCursor
        LoadCodes()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Me.Cursor = Cursors.WaitCursor
        NewCode()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor

        ' The dialog result is compared by its enum name, "Yes".
        If MessageBox.Show("Are you sure you want to save this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            ' After the message, LoadCodes refreshes the grid and resets the text boxes to the
            ' first row.
            MessageBox.Show(SaveCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            LoadCodes()
        End If

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Me.Cursor = Cursors.WaitCursor

        If MessageBox.Show("Deleting this code will also delete all history associated with this code.  Are you sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            MessageBox.Show(DeleteCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            LoadCodes()
        End If

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub dgCodes_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgCodes.Click
        ' Uses the same column mapping as LoadCodes. The new txtCodeOLD value decides the row that
        ' Save or Delete will act on.
        txtCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
        txtDescr.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString
        txtCodeOLD.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
    End Sub

    Private Sub cmdExcelExport_Click(sender As System.Object, e As System.EventArgs) Handles cmdExcelExport.Click

        Dim ExcelExport As New IG_ExcelExport
        ' Exports the dataset as last loaded, so edits still in the text boxes are not part of the
        ' file.
        ExcelExport.CreateExcelFile(dsCodes, dsCodes.Tables(0).TableName)
        ExcelExport = Nothing

    End Sub

#End Region

End Class
