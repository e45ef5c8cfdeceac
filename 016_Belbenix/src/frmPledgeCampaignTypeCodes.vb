''' <summary>
''' Maintains the list of pledge campaign type codes in a grid with a code and description editor.
''' LoadCodes fills dsCodes from the PledgeCampaignType table and copies the selected row into
''' txtCode, txtDescr and txtCodeOLD, which a grid click also does. Save and Delete read those text
''' boxes into an IG_PledgeCampaignType object, show the returned string or the exception message,
''' then reload the grid, leaving the editor on the first row. txtCodeOLD keeps the code as loaded,
''' so saving passes both the edited and the original code.
''' </summary>
Public Class frmPledgeCampaignTypeCodes
    Inherits WC_WindowsForm

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' The shared form defaults are applied before the grid is filled, and the wait cursor shows
    ''' during the query.
    ''' </summary>
    Private Sub frm_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Dim frmset As New FormSetUp
        frmset.ApplyDefaults(Me)
        LoadCodes()
        dgCodes.CurrentRowIndex = 0
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub frmAffCodes_close(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Me.Dispose()
    End Sub

    Private Sub LoadCodes()
        Try
            ' Clearing first keeps Fill from appending to rows loaded by an earlier call.
            dsCodes.Clear()
            daCodes.SelectCommand.CommandText = "Select PledgeCampaignType, Descr From PledgeCampaignType Order By PledgeCampaignType ASC"
            daCodes.Fill(dsCodes)
            ' Columns are read by position below: index 0 is PledgeCampaignType and 1 is Descr,
            ' matching the select list order.
            dgCodes.DataMember = dsCodes.Tables(0).TableName
            dgCodes.CurrentRowIndex = 0
            txtCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
            txtDescr.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString
            ' txtCodeOLD holds the loaded code unchanged while txtCode is edited.
            txtCodeOLD.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
        Catch Ex As Exception
            Throw Ex
        End Try
    End Sub

    ''' <summary>
    ''' Blanking txtCodeOLD means a save after New passes an empty original code alongside the new
    ''' one.
    ''' </summary>
    Private Sub NewCode()
        txtCode.Text = ""
        txtDescr.Text = ""
        txtCodeOLD.Text = ""
    End Sub

    ''' <summary>
    ''' Returns InsertCode's result for display; on failure it logs the error with user, catalog and
    ''' form name and returns the exception message, so the caller always gets a string.
    ''' </summary>
    Private Function SaveCode() As String
        Try
            Dim Codes As New IG_PledgeCampaignType
            Codes.Code = txtCode.Text
            Codes.Descr = txtDescr.Text
            Codes.CodeOLD = txtCodeOLD.Text
            Return (Codes.InsertCode)
        Catch Ex As Exception
            Dim ErrorMsg As New IG_Error
            ErrorMsg.ErrorDate = Date.Now.ToString
            ErrorMsg.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            ErrorMsg.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ErrorMsg.StackTrace = Ex.StackTrace
            ErrorMsg.ErrorMessage = Ex.Message
            If Ex.InnerException IsNot Nothing Then ErrorMsg.InnerException = Ex.InnerException.ToString
            ErrorMsg.FormName = Me.Name
            ErrorMsg.RecordError()
            Return (Ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Only code and description are passed, so the record is picked by the current txtCode text,
    ''' not by txtCodeOLD.
    ''' </summary>
    Private Function DeleteCode() As String
        Try
            Dim Codes As New IG_PledgeCampaignType
            Codes.Code = txtCode.Text
            Codes.Descr = txtDescr.Text
            Return (Codes.DeleteCode)
        Catch ex As Exception
            Dim ErrorMsg As New IG_Error
            ErrorMsg.ErrorDate = Date.Now.ToString
            ErrorMsg.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            ErrorMsg.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ErrorMsg.StackTrace = ex.StackTrace
            ErrorMsg.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then ErrorMsg.InnerException = ex.InnerException.ToString
            ErrorMsg.FormName = Me.Name
            ErrorMsg.RecordError()
            Return (ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Cancel drops edits by reloading from the database, which also moves the editor back to the
    ''' first row.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Cursor = Cursors.WaitCursor
        LoadCodes()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdNew_Click(sender As Object, e As System.EventArgs) Handles cmdNew.Click
        Me.Cursor = Cursors.WaitCursor
        NewCode()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As System.EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor
        ' The dialog result is compared by its name, so only the Yes button goes on.
        Dim ans As String = MessageBox.Show("Are you sure you want to save this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString
        If ans = "Yes" Then
            ' SaveCode runs inside this call; the reload afterwards refreshes the grid whether or
            ' not it succeeded.
            MessageBox.Show(SaveCode, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            LoadCodes()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ans As String = MessageBox.Show("Deleting this code will also delete all history associated with this code.  Are you sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString
        If ans = "Yes" Then
            MessageBox.Show(DeleteCode, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            LoadCodes()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Sets txtCodeOLD along with the editor fields, so a later save knows which code it started
    ''' from.
    ''' </summary>
    Private Sub dgCodes_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgCodes.Click
        txtCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
        txtDescr.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString
        txtCodeOLD.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
    End Sub

    Private Sub cmdExcelExport_Click(sender As Object, e As EventArgs) Handles cmdExcelExport.Click
        Dim excelExport As New IG_ExcelExport()
        ' Exports the table LoadCodes filled, so the file holds the last reload, not unsaved text
        ' box edits.
        excelExport.CreateExcelFile(dsCodes, dsCodes.Tables(0).TableName)
        excelExport = Nothing
    End Sub
End Class
