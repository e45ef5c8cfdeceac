' A Windows form for keeping the list of user role codes. It loads Role and Descr rows from
' UserRoles into the grid and copies the selected row into the text boxes. Save and delete pass
' those box values to IG_UserRole. txtCodeOLD keeps the code as it was loaded, so a save can get
' both the edited code and the code first selected. After the user confirms a save or delete, the
' returned text is shown and the grid is reloaded. Failures are written through IG_Error and their
' message is shown in its place.
Imports BelreNo
Imports TeltaTia

Public Class frmUserRoleCodes
    Inherits Belbenix.WC_WindowsForm

    ''' <summary>
    ''' Form defaults are applied before the grid is filled, and the wait cursor covers the whole
    ''' load.
    ''' </summary>
    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        Dim fs As New FormSetUp
        fs.ApplyDefaults(Me)

        LoadCodes()
        dgCodes.CurrentRowIndex = 0

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub frmAffCodes_close(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        Dispose()
    End Sub

#Region "Fill Grid & Functions "

    ''' <summary>
    ''' Fills the grid and puts the first row into the edit boxes; any exception goes back to the
    ''' caller.
    ''' </summary>
    Private Sub LoadCodes()
        Try
            ' Fill adds rows to the tables already in the dataset, so clearing first keeps a
            ' reload from piling new rows on top of old ones.
            dsCodes.Clear()

            daCodes.SelectCommand.CommandText = "Select Role, Descr From UserRoles Order By Role ASC"


            daCodes.Fill(dsCodes)
            dgCodes.DataMember = dsCodes.Tables(0).TableName
            dgCodes.CurrentRowIndex = 0
            ' The grid cells are read by column position: 0 is Role and 1 is Descr, in the order
            ' of the SELECT.
            txtCode.Text = dgCodes(dgCodes.CurrentRowIndex, 0).ToString
            txtDescr.Text = dgCodes(dgCodes.CurrentRowIndex, 1).ToString
            ' txtCodeOLD gets the same code as txtCode; it keeps this value while the user edits
            ' txtCode.
            txtCodeOLD.Text = dgCodes(dgCodes.CurrentRowIndex, 0).ToString

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' txtCodeOLD is blanked too, so a save made after New passes an empty CodeOLD.
    ''' </summary>
    Private Sub NewCode()
        txtCode.Text = ""
        txtDescr.Text = ""
        txtCodeOLD.Text = ""
    End Sub

    ''' <summary>
    ''' Returns the text from InsertCode, or the exception message, for cmdSave to show.
    ''' </summary>
    Private Function SaveCode() As String
        Try
            Dim lCode As New IG_UserRole()

            lCode.Code = txtCode.Text
            lCode.Descr = txtDescr.Text
            lCode.CodeOLD = txtCodeOLD.Text

            Return lCode.InsertCode()
        Catch ex As Exception
            Dim lError As New IG_Error()

            ' The caught exception is logged with user, database and form name, and its message is
            ' returned instead of thrown.
            lError.ErrorDate = DateTime.Now.ToString
            lError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lError.StackTrace = ex.StackTrace
            lError.ErrorMessage = ex.Message
            If (ex.InnerException IsNot Nothing) Then
                lError.InnerException = ex.InnerException.ToString
            End If
            lError.FormName = Me.Name
            lError.RecordError()
            Return ex.Message
        End Try

    End Function

    Private Function DeleteCode() As String
        Try
            Dim lCode As New IG_UserRole()

            lCode.Code = txtCode.Text
            lCode.Descr = txtDescr.Text

            ' Deletes by the code now in txtCode, which may differ from txtCodeOLD if the user
            ' edited it.
            Return lCode.DeleteCode()
        Catch ex As Exception
            Dim lError As New IG_Error()

            lError.ErrorDate = DateTime.Now.ToString
            lError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lError.StackTrace = ex.StackTrace
            lError.ErrorMessage = ex.Message
            If (ex.InnerException IsNot Nothing) Then
                lError.InnerException = ex.InnerException.ToString
            End If
            lError.FormName = Me.Name
            lError.RecordError()
            Return ex.Message
        End Try
    End Function

#End Region

#Region "User Clicks Functions "

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Cursor = Cursors.WaitCursor
        ' Cancel throws away edits in the boxes by reloading, which also moves the selection back
        ' to the first row.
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
        ' The DialogResult is compared through its name, so only Yes goes ahead.
        If MessageBox.Show("Are you sure you want to save this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            MessageBox.Show(SaveCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The reload runs after the result message, so the grid shows the change and the boxes
            ' go back to the first row.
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
        ' The boxes copy whichever row is current after the click, the same way LoadCodes does.
        txtCode.Text = dgCodes(dgCodes.CurrentRowIndex, 0).ToString
        txtDescr.Text = dgCodes(dgCodes.CurrentRowIndex, 1).ToString
        txtCodeOLD.Text = dgCodes(dgCodes.CurrentRowIndex, 0).ToString
    End Sub

    'Excel export
    Private Sub cmdExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelExport.Click
        Dim clsExcel As New IG_ExcelExport
        ' The export takes the dataset as loaded, not any unsaved text in the boxes.
        clsExcel.CreateExcelFile(dsCodes, dsCodes.Tables(0).TableName)
        clsExcel = Nothing
    End Sub

#End Region

End Class
