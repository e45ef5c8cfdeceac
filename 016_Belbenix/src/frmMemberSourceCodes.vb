' Maintains the MemberSource lookup codes through a grid and two edit boxes. LoadCodes fills
' dsCodes from the database and copies the selected row into txtCode and txtDescr. A hidden copy
' of the loaded code in txtCodeOLD decides whether a save inserts or updates. Save and Delete hand
' the edit boxes to IG_MemberSource and show the string it returns. Both then reload the grid,
' which returns the selection to the first row.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Public Class frmMemberSourceCodes : Inherits WC_WindowsForm
  Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Me.Cursor = Cursors.WaitCursor

    Dim o_FormSetUp As FormSetUp = New FormSetUp

    o_FormSetUp.ApplyDefaults(Me)

    'Fill Codes Grid
    LoadCodes()
    dgCodes.CurrentRowIndex() = 0


    Me.Cursor = Cursors.Default

  End Sub
  Private Sub frmAffCodes_close(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
    ' Releases the form's resources once it has closed.
    MyBase.Dispose()
  End Sub
#Region "Functions/Subroutines"
  Private Sub LoadCodes()
    Try

      ' Clearing first stops a reload from adding the rows again after the old ones.
      dsCodes.Clear()
      daCodes.SelectCommand.CommandText = "Select MemberSource, MemberSourceDescr From MemberSource Order By MemberSource ASC"
      daCodes.Fill(dsCodes)

      Me.dgCodes.DataMember() = Me.dsCodes.Tables(0).TableName
      dgCodes.CurrentRowIndex() = 0
      ' The first row is copied into the edit boxes, and its code is kept in txtCodeOLD as the
      ' code the record had when loaded.
      txtCode.Text = dgCodes(dgCodes.CurrentRowIndex, 0).ToString
      txtDescr.Text = dgCodes(dgCodes.CurrentRowIndex, 1).ToString
      txtCodeOLD.Text = dgCodes(dgCodes.CurrentRowIndex, 0).ToString
    Catch ex As Exception
      Throw ex
    End Try

  End Sub
  Private Sub NewCode()
    txtCode.Text = ""
    txtDescr.Text = ""
    ' A blank txtCodeOLD makes the next SaveCode take the insert branch.
    txtCodeOLD.Text = ""

  End Sub
  Private Function SaveCode() As String

    Try

      Dim objCode As IG_MemberSource
      ' If the old code is empty or only spaces, the record is inserted; otherwise it is updated.
      ' CodeOLD is passed along with the possibly edited Code.
      If txtCodeOLD.Text.Trim = "" Then 'New
        objCode = New IG_MemberSource

        objCode.Code = txtCode.Text
        objCode.Descr = txtDescr.Text
        objCode.CodeOLD = txtCodeOLD.Text
        SaveCode = objCode.InsertCode()
      Else
        objCode = New IG_MemberSource

        objCode.Code = txtCode.Text
        objCode.Descr = txtDescr.Text
        objCode.CodeOLD = txtCodeOLD.Text
        SaveCode = objCode.UpdateCode()

      End If

    Catch ex As Exception
      ' Failures are logged with user, database and form name, and the exception text becomes the
      ' return value, so the caller shows it in place of a success message.
      Dim log_Error As New IG_Error
      log_Error.ErrorDate = DateTime.Now.ToString
      log_Error.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
      log_Error.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
      log_Error.StackTrace = ex.StackTrace
      log_Error.ErrorMessage = ex.Message
      If Not ex.InnerException Is Nothing Then
        log_Error.InnerException = ex.InnerException.ToString
      End If

      log_Error.FormName = Me.Name
      log_Error.RecordError()
      SaveCode = ex.Message
    End Try

  End Function
  Private Function DeleteCode() As String
    Try
      ' Only Code and Descr are set here, so the delete uses whatever is currently typed in
      ' txtCode.
      Dim objCode As New IG_MemberSource

      objCode.Code = txtCode.Text
      objCode.Descr = txtDescr.Text
      DeleteCode = objCode.DeleteCode()
    Catch ex As Exception
      Dim log_Error As New IG_Error
      log_Error.ErrorDate = DateTime.Now.ToString
      log_Error.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
      log_Error.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
      log_Error.StackTrace = ex.StackTrace
      log_Error.ErrorMessage = ex.Message
      If Not ex.InnerException Is Nothing Then
        log_Error.InnerException = ex.InnerException.ToString
      End If

      log_Error.FormName = Me.Name
      log_Error.RecordError()
      DeleteCode = ex.Message
    End Try

  End Function
#End Region

#Region "Buttons"
  Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
    Me.Cursor = Cursors.WaitCursor
    ' Cancel drops unsaved edits by reloading the codes from the database.
    LoadCodes()
    Me.Cursor = Cursors.Default
  End Sub
  Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
    Me.Cursor = Cursors.WaitCursor
    NewCode()
    Me.Cursor = Cursors.Default

  End Sub
  Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSave.Click
    Me.Cursor = Cursors.WaitCursor

    ' DialogResult.ToString gives "Yes" or "No", which is compared as text below.
    Dim Answer As String = MessageBox.Show("Are you sure you want to save this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString

    If Answer = "Yes" Then
      ' The message is either the save result or the logged error text. The reload afterwards
      ' resets the selection to row 0.
      MessageBox.Show(SaveCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
      LoadCodes()
    End If

    Me.Cursor = Cursors.Default
  End Sub
  Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDelete.Click
    Me.Cursor = Cursors.WaitCursor

    Dim Answer As String = MessageBox.Show("Deleting this code will also delete all history associated with this code.  Are you sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString

    If Answer = "Yes" Then
      MessageBox.Show(DeleteCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
      LoadCodes()
    End If

    Me.Cursor = Cursors.Default
  End Sub
#End Region

#Region "DataGrid"
  Private Sub dgCodes_click(ByVal sender As Object, ByVal e As EventArgs) Handles dgCodes.Click
    ' Column 0 holds the code and column 1 the description. The code is also kept as the old code
    ' for a later update.
    txtCode.Text = dgCodes(dgCodes.CurrentRowIndex, 0).ToString
    txtDescr.Text = dgCodes(dgCodes.CurrentRowIndex, 1).ToString
    txtCodeOLD.Text = dgCodes(dgCodes.CurrentRowIndex, 0).ToString
  End Sub
#End Region

  Private Sub cmdExcelExport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdExcelExport.Click

    Dim X As New IG_ExcelExport

    ' The whole dataset and the name of its first table are passed to the export.
    X.CreateExcelFile(dsCodes, dsCodes.Tables(0).TableName)


    X = Nothing

  End Sub

End Class
