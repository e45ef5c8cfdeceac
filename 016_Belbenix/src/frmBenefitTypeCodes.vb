' Maintains the rows of the BenefitType table from a single form, where a grid lists every row by
' name and the edit controls hold the row being worked on. LoadCodes refills the dataset and
' copies the first row into the controls, and a grid click copies the clicked row the same way.
' The Id label is the shared state that picks the path: "0" means a new row to insert, and any
' other value names the row to update or delete. Save and Delete each ask for confirmation, show
' the message returned, then reload so the grid and controls match the table again.
Imports WC_Shared
Imports WelviNo
Imports System.Data.SqlClient
Imports BelreNo

Public Class frmBenefitTypeCodes
    Inherits WC_WindowsForm

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.Cursor = Cursors.WaitCursor
        Dim fs As New FormSetUp()
        fs.ApplyDefaults(Me)
        LoadCodes()
        dgCodes.CurrentRowIndex() = 0
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub frmAffCodes_close(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        MyBase.Dispose()
    End Sub
    Private Sub LoadCodes()
        Try
            dsCodes.Clear()
            ' The column list fixes the positions 0 to 3 as Name, Value, IsEventBenefit, Id. Both
            ' LoadCodes and dgCodes_click read cells by these positions, so reordering the list
            ' changes what lands in each control.
            daCodes.SelectCommand.CommandText = "Select Name, Value, IsEventBenefit, Id From BenefitType Order By Name ASC"
            daCodes.Fill(dsCodes)
            dgCodes.DataMember = dsCodes.Tables(0).TableName
            dgCodes.CurrentRowIndex() = 0
            ' With no rows the controls are reset to a blank new code, so a Save from this state
            ' inserts.
            If dsCodes.Tables(0).Rows.Count > 0 Then
                txtName.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
                ' The value cell passes through its string form and CDbl, so a stored 12.5 shows
                ' as 12.5 in the numeric control.
                numValue.Value = CDbl(dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString)
                chkEvent.Checked = CBool(dgCodes.Item(dgCodes.CurrentRowIndex, 2))
                lblId.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 3).ToString
            Else
                NewCode()
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Setting the Id label back to "0" is what marks the next save as an insert rather than an
    ''' update.
    ''' </summary>
    Private Sub NewCode()
        txtName.Text = ""
        numValue.Value = 0
        chkEvent.Checked = False
        lblId.Text = "0"
    End Sub
    Private Function SaveCode() As String
        Try
            Dim data As New WC_Data(WC_ApplicationManager.ApplicationInstance.ConnectionString)
            Dim sqlInsert As String = ""

            ' An Id of "0" inserts a new row and leaves the Id to the database; any other Id
            ' updates that row. The checkbox is written as 1 or 0 through Convert.ToInt32, so
            ' checked gives 1.
            If lblId.Text = "0" Then
                sqlInsert = "Insert Into BenefitType(Name, Value, IsEventBenefit)Values(" + WC_Data.GetStringSQLValue(txtName.Text) + ", " + Me.numValue.Value.ToString + ", " + Convert.ToInt32(Me.chkEvent.Checked).ToString + ")"
                data.ExecuteInsertCommand(sqlInsert, Nothing, Nothing)
            Else
                sqlInsert = "Update BenefitType Set Name = " + WC_Data.GetStringSQLValue(txtName.Text) + ", Value = " + Me.numValue.Value.ToString + ", IsEventBenefit = " + Convert.ToInt32(Me.chkEvent.Checked).ToString + " Where Id = " + lblId.Text
                data.ExecuteUpdateCommand(sqlInsert, Nothing, Nothing)
            End If
            Return "Benefit Type Saved."
        Catch ex As Exception
            ' On failure the error details are gathered into an IG_Error with the time, user,
            ' database, stack trace, message and form name, and RecordError is called. The
            ' exception message is then returned, so cmdSave_Click shows it in place of the
            ' success text.
            Dim objError As New IG_Error
            objError.ErrorDate = DateTime.Now.ToString()
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objError.InnerException = ex.InnerException.ToString()
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            Return ex.Message
        End Try
    End Function
    Private Function DeleteCode() As String
        Try
            Dim data As New WC_Data(WC_ApplicationManager.ApplicationInstance.ConnectionString)
            Dim sqlDelete As String = ""
            ' Only a row that already exists, meaning its Id is not "0", is deleted, and the text
            ' returned here is what cmdDelete_Click displays.
            If lblId.Text <> "0" Then
                sqlDelete = "Delete from BenefitType Where Id = " + lblId.Text
                data.ExecuteDeleteCommand(sqlDelete, Nothing, Nothing)
                Return "Benefit Type Deleted."
            End If
        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = DateTime.Now.ToString()
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objError.InnerException = ex.InnerException.ToString()
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            Return ex.Message
        End Try
    End Function
#Region "DataGrid Buttons"
    ''' <summary>
    ''' Cancel discards unsaved edits by reloading from the table, which also moves the selection
    ''' back to the first row.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        LoadCodes()
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub cmdNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        NewCode()
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' The DialogResult is compared through its string form, so only the Yes button leads to a
        ' save.
        If MessageBox.Show("Are you sure you want to save this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            MessageBox.Show(SaveCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The reload runs whether the save succeeded or returned an error message, so the
            ' controls end up showing what the table holds.
            LoadCodes()
        End If
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        If MessageBox.Show("Deleting this code will also delete all history associated with this code.  Are you sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            MessageBox.Show(DeleteCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            LoadCodes()
        End If
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' The current row is read by column position, using the same layout as LoadCodes. Here the
    ''' value cell goes straight to CDbl without the ToString step.
    ''' </summary>
    Private Sub dgCodes_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgCodes.Click
        txtName.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
        numValue.Value = CDbl(dgCodes.Item(dgCodes.CurrentRowIndex, 1))
        chkEvent.Checked = CBool(dgCodes.Item(dgCodes.CurrentRowIndex, 2))
        lblId.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 3).ToString
    End Sub

    Private Sub cmdExcelExport_Click(sender As Object, e As EventArgs) Handles cmdExcelExport.Click
        Dim objExcel As New IG_ExcelExport
        ' The export takes what dsCodes holds, which is the rows from the last LoadCodes, not any
        ' unsaved edits in the controls.
        objExcel.CreateExcelFile(dsCodes, dsCodes.Tables(0).TableName)
        objExcel = Nothing
    End Sub
#End Region
End Class
