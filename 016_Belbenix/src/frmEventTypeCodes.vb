' Maintains event type codes. It fills a dataset from the EventTypes table (EventType, Descr,
' IsPublic) and shows it in a grid. The selected row's values are copied into edit controls, and
' those controls are what IG_EventType receives for a save or delete. txtCodeOLD keeps the code as
' it was loaded and is passed to the save as CodeOLD. After every confirmed save or delete the
' grid is reloaded, and the text returned by the operation, or the error message, is shown in a
' message box.
Imports System.Data.SqlClient
Imports BelreNo
Public Class frmEventTypeCodes
    Inherits Belbenix.WC_WindowsForm

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
 
    End Sub

#End Region

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        Dim FSU As New FormSetUp()
        FSU.ApplyDefaults(Me)

        LoadCodes()
        dgCodes.CurrentRowIndex = 0
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub frmAffCodes_close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        MyBase.Dispose()
    End Sub
    Private Sub LoadCodes()
        Try
            ' Clearing first stops repeated reloads from adding rows onto those already in the
            ' dataset.
            dsCodes.Clear()
            daCodes.SelectCommand.CommandText = "Select EventType, Descr, IsPublic From EventTypes Order By EventType ASC"
            daCodes.Fill(dsCodes)
            dgCodes.DataMember = dsCodes.Tables(0).TableName

            ' Copies the first row into the edit controls, so after any reload the form shows row
            ' 0, not the row that was selected before.
            dgCodes.CurrentRowIndex = 0
            txtCode.Text = CStr(dgCodes.Item(dgCodes.CurrentRowIndex, 0))
            txtDescr.Text = CStr(dgCodes.Item(dgCodes.CurrentRowIndex, 1))
            chkPublic.Checked = CBool(dgCodes.Item(dgCodes.CurrentRowIndex, 2))
            ' The untouched copy of the loaded code goes here, so it stays known even after
            ' txtCode is edited.
            txtCodeOLD.Text = CStr(dgCodes.Item(dgCodes.CurrentRowIndex, 0))


        Catch sqlex As Exception
            Throw sqlex
        End Try
    End Sub

    ''' <summary>
    ''' Blanking txtCodeOLD too means the next save receives an empty CodeOLD instead of the code
    ''' last selected in the grid.
    ''' </summary>
    Private Sub NewCode()
        txtCode.Text = ""
        txtDescr.Text = ""
        chkPublic.Checked = False
        txtCodeOLD.Text = ""
    End Sub

    Private Function SaveCode() As String
        Try
            Dim newcode As New IG_EventType
            newcode.Code = txtCode.Text
            newcode.Descr = txtDescr.Text
            ' CInt of a Boolean in Visual Basic gives -1 for True and 0 for False, so a checked
            ' box sends -1.
            newcode.IsPublic = CInt(chkPublic.Checked)
            newcode.CodeOLD = txtCodeOLD.Text
            ' The string returned here is what cmdSave_Click shows to the user.
            Return newcode.InsertCode
        Catch ex As Exception
            ' A failure is recorded with the user, database, stack trace, inner exception and form
            ' name. Its message is then returned in place of a result, so the caller shows it the
            ' same way.
            Dim e As New IG_Error
            e.ErrorDate = Date.Now.ToString
            e.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            e.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            e.StackTrace = ex.StackTrace
            e.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                e.InnerException = ex.InnerException.ToString()
            End If
            e.FormName = Me.Name
            e.RecordError()
            Return ex.Message
        End Try


    End Function

    Private Function DeleteCode() As String
        Try
            Dim newcode As New IG_EventType
            ' The delete is keyed by the current txtCode text, not txtCodeOLD, so editing the code
            ' box before deleting changes which code is sent.
            newcode.Code = txtCode.Text
            newcode.Descr = txtDescr.Text
            Return newcode.DeleteCode

        Catch ex As Exception

            Dim e As New IG_Error
            e.ErrorDate = Date.Now.ToString
            e.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            e.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            e.StackTrace = ex.StackTrace
            e.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                e.InnerException = ex.InnerException.ToString()
            End If
            e.FormName = Me.Name
            e.RecordError()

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
        ' The confirmation is tested by comparing the DialogResult's text with "Yes".
        If MessageBox.Show("Are you sure you want to save this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString() = "Yes" Then
            MessageBox.Show(SaveCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            LoadCodes()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Me.Cursor = Cursors.WaitCursor
        If MessageBox.Show("Deleting this code will also delete all history associated with this code.  Are you sure you want to delete this code?", "Message", _
        MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString() = "Yes" Then
            MessageBox.Show(DeleteCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            LoadCodes()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub dgCodes_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgCodes.Click
        ' Same copy as in LoadCodes, but using ToString for the text fields; IsPublic still goes
        ' through CBool.
        txtCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString()
        txtDescr.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString()
        chkPublic.Checked = CBool(dgCodes.Item(dgCodes.CurrentRowIndex, 2))
        txtCodeOLD.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString()
    End Sub

    Private Sub cmdExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelExport.Click
        Dim excelExportCreator As New IG_ExcelExport()
        ' Exports the dataset as last loaded, so unsaved edits in the text boxes are not included.
        excelExportCreator.CreateExcelFile(dsCodes, dsCodes.Tables(0).TableName)
        excelExportCreator = Nothing
    End Sub

End Class
