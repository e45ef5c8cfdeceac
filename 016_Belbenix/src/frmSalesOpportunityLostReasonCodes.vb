' Maintains the lookup list of reasons a sales opportunity was lost, showing them in a grid with
' text boxes for editing. LoadCodes fills the dataset and copies the grid's current row into the
' text boxes, and a grid click does the same for the chosen row. Save and Delete hand the text box
' values to IG_SalesOpportunityLostReason and show the text it returns. They then reload the grid.
' txtCodeOLD carries the code as it was when selected, alongside the possibly edited txtCode.
Imports System.Data.SqlClient
Imports BelreNo
Imports WelviNo

Public Class frmSalesOpportunityLostReasonCodes
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Form defaults are applied before the data load, so LoadCodes fills controls that already
    ''' have their shared setup.
    ''' </summary>
    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        Dim objFormSetUp As New FormSetUp

        objFormSetUp.ApplyDefaults(Me)

        Call LoadCodes()

        dgCodes.CurrentRowIndex = 0

        Me.Cursor = Cursors.Default
    End Sub
    Private Sub frmAffCodes_close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        MyBase.Dispose()
    End Sub
    Private Sub LoadCodes()
        Try

            dsCodes.Clear()
            ' Ordering by LostReason makes row 0, which gets selected afterwards, the lowest code.
            daCodes.SelectCommand.CommandText = "Select LostReason, Descr From SalesOpportunityLostReason Order By LostReason ASC"

            daCodes.Fill(dsCodes)
            dgCodes.DataMember = dsCodes.Tables(0).TableName
            dgCodes.CurrentRowIndex = 0
            txtCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
            txtDescr.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString
            ' This keeps the code as loaded, so that if the user retypes txtCode, SaveCode can
            ' still pass the prior value as CodeOLD.
            txtCodeOLD.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub NewCode()
        txtCode.Text = ""
        txtDescr.Text = ""
        ' With txtCodeOLD cleared, the next save sends an empty CodeOLD instead of the previously
        ' selected code.
        txtCodeOLD.Text = ""
    End Sub
    ''' <summary>
    ''' Returns text for the caller to display. On success this is the data layer's InsertCode
    ''' result. On failure the exception is recorded through IG_Error and its message is returned,
    ''' so nothing is rethrown to the button handler.
    ''' </summary>
    Private Function SaveCode() As String
        Try
            Dim objData As New IG_SalesOpportunityLostReason

            objData.Code = Me.txtCode.Text
            objData.Descr = Me.txtDescr.Text
            objData.CodeOLD = Me.txtCodeOLD.Text

            Return objData.InsertCode
        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            ' The inner exception is stored only when one exists, so a missing inner exception
            ' leaves that field unset.
            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            Return ex.Message
        End Try
    End Function
    ''' <summary>
    ''' Only Code and Descr are sent, with no CodeOLD, so the delete targets whatever is typed in
    ''' txtCode, even if it was edited after selecting a row.
    ''' </summary>
    Private Function DeleteCode() As String
        Try
            Dim objData As New IG_SalesOpportunityLostReason

            objData.Code = Me.txtCode.Text
            objData.Descr = Me.txtDescr.Text

            Return objData.DeleteCode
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

        Call NewCode()

        Me.Cursor = Cursors.Default
    End Sub
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor

        ' The DialogResult is compared by its name, so only a Yes answer saves; No keeps the
        ' unsaved edits in the text boxes.
        If MessageBox.Show("Are you sure you want to save this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            MessageBox.Show(SaveCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Reloading refreshes the grid and resets the text boxes to the first row.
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
    Private Sub dgCodes_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgCodes.Click
        ' Column 0 is LostReason and column 1 is Descr, matching the column order in LoadCodes'
        ' query.
        txtCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
        txtDescr.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString
        txtCodeOLD.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
    End Sub
    Private Sub cmdExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelExport.Click
        Dim objExcel As New IG_ExcelExport

        ' The export uses the dataset as last loaded, not a fresh query.
        objExcel.CreateExcelFile(dsCodes, dsCodes.Tables(0).TableName)

        objExcel = Nothing
    End Sub

End Class
