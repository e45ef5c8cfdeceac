' Edits the TaskType lookup table through a grid and a set of edit fields. LoadCodes reads every
' task type into dsCodes, binds the grid and copies the current row into the fields, and a grid
' click does the same copy for the chosen row. New clears the fields. Save and Delete each build
' an IG_TaskType from the fields, ask for confirmation, show the message the call returns and then
' reload. Save and delete failures are logged through IG_Error, and the exception text is shown in
' place of a result.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Public Class frmTaskTypeCodes
    Inherits WC_WindowsForm

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Dim _FormSetUp As New FormSetUp()
        _FormSetUp.ApplyDefaults(Me)

        ' The dropdown is bound before LoadCodes runs, so setting SelectedValue from a row's
        ' CostCenterID can find a matching item.
        Dim cost_centers As New IG_CostCenter
        ddCostCenter.DataSource = cost_centers.GetCostCentersDataTable(False)
        ddCostCenter.DisplayMember = "Title"
        ddCostCenter.ValueMember = "CostCenterID"

        LoadCodes()
        dgCodes.CurrentRowIndex = 0
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Any open form named frmStartUp is closed and replaced by a new maximized one under the same
    ''' MDI parent before this form is disposed.
    ''' </summary>
    Private Sub frmAffCodes_close(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        For Each activeForm As Form In WC_WindowsFormApplication.ApplicationInstance.OpenForms()
            If activeForm.Name = "frmStartUp" Then
                activeForm.Close()
                Dim start As New frmStartUp
                start.MdiParent = Me.MdiParent
                start.WindowState = FormWindowState.Maximized
                start.ShowInSelvaTix()
            End If
        Next
        MyBase.Dispose()
    End Sub
    ''' <summary>
    ''' Reloads from the database and resets the selection to the first row, so Save, Delete and
    ''' Cancel all land back on row 0.
    ''' </summary>
    Private Sub LoadCodes()
        Try
            ' Clearing first keeps repeated reloads from adding the same rows again.
            dsCodes.Clear()
            ' The column order here fixes the grid indices used below and in dgCodes_click: 0
            ' TaskType, 1 Descr, 2 FontColor, 3 BackColor, 4 CostCenterID, 5 Inactive.
            daCodes.SelectCommand.CommandText = "Select TaskType, Descr, FontColor, BackColor, CostCenterID, Inactive From TaskType Order By TaskType ASC"
            daCodes.Fill(dsCodes)
            dgCodes.DataMember = dsCodes.Tables(0).TableName
            dgCodes.CurrentRowIndex = 0
            txtCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
            txtDescr.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString
            ' txtCodeOLD keeps the code as it was loaded and is passed to InsertCode beside the
            ' edited code.
            txtCodeOLD.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
            txtFontColor.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 2).ToString
            txtBackColor.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 3).ToString

            ' CInt and CBool need values in CostCenterID and Inactive. A null in either throws and
            ' reaches the rethrow below.
            ddCostCenter.SelectedValue = CInt(dgCodes(dgCodes.CurrentRowIndex, 4))
            chkInactive.Checked = CBool(dgCodes(dgCodes.CurrentRowIndex, 5))

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' The cost center dropdown is left alone, so a new code starts with whatever center was last
    ''' selected.
    ''' </summary>
    Private Sub NewCode()
        txtCode.Text = ""
        txtDescr.Text = ""
        txtCodeOLD.Text = ""
        txtFontColor.Text = "Default"
        txtBackColor.Text = "Default"

        chkInactive.Checked = False
    End Sub
    ''' <summary>
    ''' Returns the result string from InsertCode, or the exception message on failure, so cmdSave
    ''' always has text to show.
    ''' </summary>
    Private Function SaveCode() As String
        Try
            Dim _Aff As New IG_TaskType()
            _Aff.Code = txtCode.Text
            _Aff.Descr = txtDescr.Text
            _Aff.CodeOLD = txtCodeOLD.Text
            _Aff.FontColor = txtFontColor.Text
            _Aff.BackColor = txtBackColor.Text

            ' CInt of Nothing is 0, so with no dropdown selection the code is saved with
            ' CostCenterID 0.
            _Aff.CostCenterID = CInt(ddCostCenter.SelectedValue)

            If chkInactive.Checked Then _Aff.Inactive = 1 Else _Aff.Inactive = 0

            Return _Aff.InsertCode()
        Catch ex As Exception
            Dim ig_error As New IG_Error
            ig_error.ErrorDate = DateTime.Now.ToString
            ig_error.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            ig_error.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig_error.StackTrace = ex.StackTrace
            ig_error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then ig_error.InnerException = ex.InnerException.ToString
            ig_error.FormName = Me.Name
            ig_error.RecordError()
            Return ex.Message
        End Try
    End Function
    ''' <summary>
    ''' Only Code and Descr are sent, so the delete is keyed on those fields and not on txtCodeOLD.
    ''' </summary>
    Private Function DeleteCode() As String
        Try
            Dim _Aff As New IG_TaskType()
            _Aff.Code = txtCode.Text
            _Aff.Descr = txtDescr.Text
            Return _Aff.DeleteCode()
        Catch ex As Exception
            Dim ig_error As New IG_Error
            ig_error.ErrorDate = DateTime.Now.ToString
            ig_error.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            ig_error.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig_error.StackTrace = ex.StackTrace
            ig_error.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then ig_error.InnerException = ex.InnerException.ToString
            ig_error.FormName = Me.Name
            ig_error.RecordError()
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
        ' The wait cursor stays on while the confirmation is open. Only a "Yes" answer saves and
        ' then reloads the grid.
        If MessageBox.Show("Are you sure you want to save this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            System.Windows.Forms.MessageBox.Show(SaveCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            LoadCodes()
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Me.Cursor = Cursors.WaitCursor
        If MessageBox.Show("Deleting this code will also delete all history associated with this code.  Are you sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            System.Windows.Forms.MessageBox.Show(DeleteCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            LoadCodes()
        End If
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Keep this copy in step with LoadCodes if the query's column order changes.
    ''' </summary>
    Private Sub dgCodes_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgCodes.Click
        txtCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
        txtDescr.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString
        txtCodeOLD.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
        txtFontColor.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 2).ToString
        txtBackColor.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 3).ToString

        ddCostCenter.SelectedValue = CInt(dgCodes(dgCodes.CurrentRowIndex, 4))
        chkInactive.Checked = CBool(dgCodes(dgCodes.CurrentRowIndex, 5))
    End Sub

    Private Sub cmdGetFontColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetFontColor.Click
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            ' ToHtml gives a color name for known colors and hex otherwise. For example, RGB
            ' 18,52,86 becomes "#123456".
            txtFontColor.Text = System.Drawing.ColorTranslator.ToHtml(ColorDialog1.Color)
        End If
    End Sub

    Private Sub cmdGetBackColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetBackColor.Click
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            txtBackColor.Text = System.Drawing.ColorTranslator.ToHtml(ColorDialog1.Color)
        End If
    End Sub

    Private Sub cmdExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelExport.Click
        Dim xcel As New IG_ExcelExport
        ' Exports dsCodes as last loaded, so edits still sitting in the text fields are not
        ' included.
        xcel.CreateExcelFile(dsCodes, dsCodes.Tables(0).TableName)
        xcel = Nothing
    End Sub
End Class
