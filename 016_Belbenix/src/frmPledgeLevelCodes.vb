' Maintains the PledgeLevel table through a grid and three text boxes. LoadCodes fills dsCodes
' with every code, sorted by code, and copies the current grid row into txtCode, txtDescr and
' txtCodeOLD. Clicking the grid repeats that copy for the chosen row. Save and Delete pass the
' text box values to IG_PledgeLevel, show the string it returns, then reload so the grid matches
' the table. txtCodeOLD keeps the code as it was loaded while txtCode may be edited, and New
' clears all three.
Imports Belbenix.IG_ExcelExport
Imports BelreNo
Public Class frmPledgeLevelCodes

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The wait cursor stays up while defaults are applied and the first query runs.
        Me.Cursor = Cursors.WaitCursor
        Dim MyFormSetUp As New FormSetUp
        MyFormSetUp.ApplyDefaults(Me)
        LoadCodes()
        dgCodes.CurrentRowIndex = 0

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub frmAffCodes_close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Disposes the form once it has closed.
        MyBase.Dispose()
    End Sub

    Private Sub LoadCodes()
        Try
            ' Clearing first stops Fill from adding rows on top of those from an earlier load.
            dsCodes.Clear()
            daCodes.SelectCommand.CommandText = "Select PledgeLevel, Descr From PledgeLevel Order By PledgeLevel ASC"
            daCodes.Fill(dsCodes)

            ' Binding to the filled table's name makes the grid show that table.
            dgCodes.DataMember = dsCodes.Tables(0).TableName
            dgCodes.CurrentRowIndex = 0
            txtCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
            txtDescr.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString
            ' The loaded code is kept apart so that a later save still carries the original value
            ' after txtCode is edited.
            txtCodeOLD.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub NewCode()
        ' With txtCodeOLD blank, the next save sends an empty CodeOLD instead of the code of the
        ' row last selected.
        txtCode.Text = ""
        txtDescr.Text = ""
        txtCodeOLD.Text = ""
    End Sub

    Private Function SaveCode() As String
        Try
            Dim MyPledgeLevel As New IG_PledgeLevel
            MyPledgeLevel.Code = txtCode.Text
            MyPledgeLevel.Descr = txtDescr.Text
            MyPledgeLevel.CodeOLD = txtCodeOLD.Text

            ' The returned string is shown to the user as it is, so it serves as the result
            ' message.
            Return MyPledgeLevel.InsertCode()
        Catch ex As Exception
            ' On failure the error details are recorded through IG_Error and the exception message
            ' is returned instead of a result, so the click handlers get a message either way.
            Dim MyError As New IG_Error
            MyError.ErrorDate = System.DateTime.Now.ToString
            MyError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            MyError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            MyError.StackTrace = ex.StackTrace
            MyError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                MyError.InnerException = ex.InnerException.ToString
            End If
            MyError.FormName = Me.Name
            ' Call method to record error
            MyError.RecordError()
            Return ex.Message
        End Try
    End Function

    Private Function DeleteCode() As String
        Try
            Dim MyPledgeLevel As New IG_PledgeLevel
            MyPledgeLevel.Code = txtCode.Text
            ' Only the code and description are passed here, and txtCodeOLD is not used.
            MyPledgeLevel.Descr = txtDescr.Text

            Return MyPledgeLevel.DeleteCode()
        Catch ex As Exception
            Dim MyError As New IG_Error
            MyError.ErrorDate = System.DateTime.Now.ToString
            MyError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            MyError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            MyError.StackTrace = ex.StackTrace
            MyError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                MyError.InnerException = ex.InnerException.ToString
            End If
            MyError.FormName = Me.Name
            ' Call method to record error
            MyError.RecordError()
            Return ex.Message
        End Try
    End Function

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Cursor = Cursors.WaitCursor
        ' Cancel discards unsaved edits by reloading the table and refilling the text boxes from
        ' the first row.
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
        ' Saving happens only when the dialog result's text is "Yes". On No, nothing is saved or
        ' reloaded.
        If System.Windows.Forms.MessageBox.Show("Are you sure you want to save this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            System.Windows.Forms.MessageBox.Show(SaveCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            LoadCodes()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Me.Cursor = Cursors.WaitCursor
        If System.Windows.Forms.MessageBox.Show("Deleting this code will also delete all history associated with this code.  Are you sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            ' The returned message is shown and the grid reloaded even when deletion failed, since
            ' failures also come back as a message.
            System.Windows.Forms.MessageBox.Show(DeleteCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            LoadCodes()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub dgCodes_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgCodes.Click
        ' Columns 0 and 1 are PledgeLevel and Descr, in the order of the select statement in
        ' LoadCodes.
        txtCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
        txtDescr.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString
        txtCodeOLD.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
    End Sub

    Private Sub cmdExcelExport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdExcelExport.Click
        Dim myexcel As New IG_ExcelExport
        ' Exports the rows held in dsCodes, so the file reflects the last load and not unsaved
        ' text box edits.
        myexcel.CreateExcelFile(dsCodes, dsCodes.Tables(0).TableName)
        myexcel = Nothing

    End Sub
End Class
