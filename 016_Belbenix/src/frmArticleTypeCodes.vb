' Maintains the list of article type codes through a grid and three textboxes. LoadCodes fills the
' dataset from the ArticleType table and copies the selected row into the code, description and
' old-code boxes, and clicking a row copies that row the same way. Save and Delete ask the user to
' confirm, pass the textbox values to an IG_ArticleType object, show the string it returns, and
' then reload the grid. Errors in either call are logged through IG_Error, and their message is
' shown to the user instead of being raised.
#Region " Imports... "
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports BelreNo
#End Region

Public Class frmArticleTypeCodes
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Applies the shared form defaults and then loads the codes, with the wait cursor showing
    ''' while the database is read.
    ''' </summary>
    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor

        'add theme info
        Dim objFormSetUp As New FormSetUp
        objFormSetUp.ApplyDefaults(Me)


        LoadCodes()
        dgCodes.CurrentRowIndex = 0

        Me.Cursor = Cursors.Default

    End Sub
    Private Sub frmAffCodes_close(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles MyBase.Closed
        MyBase.Dispose()

    End Sub
    ''' <summary>
    ''' Rebuilds the grid and selects the first row, copying column 0 (ArticleType) and column 1
    ''' (ArticleTypeDescr) into the textboxes.
    ''' </summary>
    Private Sub LoadCodes()

        Try
            ' Clearing first stops Fill from adding a second copy of the rows on each reload.
            dsCodes.Clear()
            daCodes.SelectCommand.CommandText = "Select ArticleType, ArticleTypeDescr From ArticleType Order By ArticleType ASC"
            daCodes.Fill(dsCodes)

            dgCodes.DataMember = dsCodes.Tables(0).TableName
            dgCodes.CurrentRowIndex = 0
            txtCode.Text = dgCodes(dgCodes.CurrentRowIndex, 0).ToString
            txtDescr.Text = dgCodes(dgCodes.CurrentRowIndex, 1).ToString
            ' txtCodeOLD keeps the code as it was loaded, so a save is given both the edited code
            ' and the code it replaced.
            txtCodeOLD.Text = dgCodes(dgCodes.CurrentRowIndex, 0).ToString

        Catch ex As Exception
            Throw ex
        End Try

    End Sub
    ''' <summary>
    ''' Clears the old code as well as the inputs, so the next save carries a blank CodeOLD instead
    ''' of the code of the last selected row.
    ''' </summary>
    Private Sub NewCode()
        txtCode.Text = ""
        txtDescr.Text = ""
        txtCodeOLD.Text = ""
    End Sub
    ''' <summary>
    ''' Returns the text shown to the user: the result of InsertCode, or the exception message after
    ''' it has been logged.
    ''' </summary>
    Private Function SaveCode() As String
        Try
            Dim objCourse As New Belbenix.IG_ArticleType
            objCourse.Code = txtCode.Text
            objCourse.Descr = txtDescr.Text
            objCourse.CodeOLD = txtCodeOLD.Text
            Return objCourse.InsertCode

        Catch ex As Exception

            Dim iG As IG_Error = New IG_Error
            iG.ErrorDate = Date.Now.ToString
            iG.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            iG.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            iG.StackTrace = ex.StackTrace
            iG.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then iG.InnerException = ex.InnerException.ToString
            iG.FormName = Me.Name
            iG.RecordError()


            Return ex.Message
        End Try
    End Function
    ''' <summary>
    ''' Sends only the code and description, so whatever is in txtCode when this runs decides the
    ''' code passed, even if it was edited after selection.
    ''' </summary>
    Private Function DeleteCode() As String
        Try
            Dim objCourse As New Belbenix.IG_ArticleType
            objCourse.Code = txtCode.Text
            objCourse.Descr = txtDescr.Text
            Return objCourse.DeleteCode

        Catch ex As Exception

            Dim iG As IG_Error = New IG_Error
            iG.ErrorDate = Date.Now.ToString
            iG.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            iG.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            iG.StackTrace = ex.StackTrace
            iG.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then iG.InnerException = ex.InnerException.ToString
            iG.FormName = Me.Name
            iG.RecordError()

            Return ex.Message
        End Try
    End Function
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

        Dim strYesNo As String
        ' DialogResult.Yes converts to the string "Yes", so this text comparison checks which
        ' button was pressed.
        strYesNo = MessageBox.Show("Are you sure you want to save this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString
        If strYesNo = "Yes" Then

            ' The reload runs whether the save succeeded or failed, so textbox edits are discarded
            ' and the selection returns to the first row.
            MessageBox.Show(SaveCode, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            LoadCodes()
        End If

        Me.Cursor = Cursors.Default


    End Sub
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Me.Cursor = Cursors.WaitCursor

        Dim strYesNo As String
        strYesNo = MessageBox.Show("Deleting this code will also delete all history associated with this code.  Are you sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString
        If strYesNo = "Yes" Then
            MessageBox.Show(DeleteCode, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            LoadCodes()
        End If
        Me.Cursor = Cursors.Default


    End Sub
    Private Sub dgCodes_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgCodes.Click

        txtCode.Text = dgCodes(dgCodes.CurrentRowIndex, 0).ToString
        txtDescr.Text = dgCodes(dgCodes.CurrentRowIndex, 1).ToString
        txtCodeOLD.Text = dgCodes(dgCodes.CurrentRowIndex, 0).ToString

    End Sub

    ''' <summary>
    ''' Exports the dataset as last loaded, so unsaved textbox edits are not included.
    ''' </summary>
    Private Sub cmdExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelExport.Click
        Dim objExcelExport As New IG_ExcelExport

        objExcelExport.CreateExcelFile(dsCodes, dsCodes.Tables(0).TableName)

        objExcelExport = Nothing
    End Sub


End Class
