''' <summary>
''' Maintains the list of sales opportunity source codes, shown in a grid with edit boxes for the
''' selected row. LoadCodes refills dsCodes from the SalesOpportunitySource table and copies the
''' first row into txtCode, txtDescr and txtCodeOLD. Clicking the grid copies the current row into
''' those boxes the same way. Save and delete ask for Yes/No confirmation, then hand the box values
''' to IG_SalesdOpportunitySource, show the message it returns and reload the grid. Errors in save
''' or delete are logged through IG_Error, and their message is shown instead.
''' </summary>
Public Class frmSalesOpportunitySourceCodes

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor
        Dim frmSetup As FormSetUp
        frmSetup = New FormSetUp()

        frmSetup.ApplyDefaults(Me)
        'Populate dataset by calling LoadCodes routine
        LoadCodes()
        'Set the current record to the first record
        dgCodes.CurrentRowIndex = 0
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub frmAffCodes_close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        Dispose()

    End Sub

    Private Sub LoadCodes()

        'Fills dataset with all defined source codes
        Try
            ' Clearing before Fill keeps repeated loads (after cancel, save or delete) from
            ' appending duplicate rows to the table.
            dsCodes.Clear()
            daCodes.SelectCommand.CommandText = "Select Source, Descr From SalesOpportunitySource Order By Source ASC"
            daCodes.Fill(dsCodes)
            dgCodes.DataMember = dsCodes.Tables(0).TableName
            dgCodes.CurrentRowIndex = 0
            ' Columns follow the select list, so 0 is Source and 1 is Descr. txtCodeOLD receives
            ' the same code and keeps it as it was loaded while txtCode is edited.
            txtCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
            txtDescr.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString
            txtCodeOLD.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
        Catch ex As Exception
            ' Failures go back to the caller; none of the handlers that call LoadCodes catch them.
            Throw ex

        End Try
    End Sub

    Private Sub NewCode()

        txtCode.Text = ""
        txtDescr.Text = ""
        ' Blanking txtCodeOLD means the next save passes an empty prior code with the new values.
        txtCodeOLD.Text = ""

    End Sub

    Private Function SaveCode() As String

        Try
            Dim codes As IG_SalesdOpportunitySource = New IG_SalesdOpportunitySource
            codes.Code = txtCode.Text
            codes.Descr = txtDescr.Text
            codes.CodeOLD = txtCodeOLD.Text
            ' The returned string is what cmdSave_Click displays. On an exception the Catch
            ' returns ex.Message instead, so the caller always gets text to show.
            Return codes.InsertCode()

        Catch ex As Exception
            ' Records the time, user, database, stack trace, message, inner exception and form
            ' name, then logs them with RecordError before returning the message.
            Dim err As IG_Error = New IG_Error()
            err.ErrorDate = Date.Now.ToString()
            err.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                err.InnerException = ex.InnerException.ToString()
            End If
            err.FormName = Me.Name
            err.RecordError()
            Return ex.Message
        End Try

    End Function

    Private Function DeleteCode() As String

        Try
            Dim codes As IG_SalesdOpportunitySource = New IG_SalesdOpportunitySource
            ' Only Code and Descr are passed, so the code deleted is whatever txtCode holds at the
            ' moment, including unsaved edits.
            codes.Code = txtCode.Text
            codes.Descr = txtDescr.Text
            Return codes.DeleteCode()
        Catch ex As Exception
            Dim err As IG_Error = New IG_Error()
            err.ErrorDate = Date.Now.ToString()
            err.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                err.InnerException = ex.InnerException.ToString()
            End If
            err.FormName = Me.Name
            err.RecordError()
            Return ex.Message
        End Try

    End Function

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        Me.Cursor = Cursors.WaitCursor
        ' Cancel discards edits by reloading from the database, which also moves the selection
        ' back to the first row.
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

        Dim response As String = MessageBox.Show("Are you sure you want to save this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString
        ' DialogResult.Yes.ToString gives "Yes", so this matches only the Yes button.
        If response = "Yes" Then
            'get results of SaveCode and display
            MessageBox.Show(SaveCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            'Repopulate the dataset
            LoadCodes()
        End If
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click

        Me.Cursor = Cursors.WaitCursor

        Dim response As String = MessageBox.Show("Deleting this code will also delete all history associated with this code.  Are you sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString
        ' LoadCodes runs even if DeleteCode returned an error message, so the boxes are reset to
        ' the first row in either case.
        If response = "Yes" Then
            'get results of DeleteCode and display
            MessageBox.Show(DeleteCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            'Repopulate the dataset
            LoadCodes()
        End If
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub dgCodes_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgCodes.Click
        ' Uses the row the grid made current on the click, the same column mapping as LoadCodes.
        txtCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
        txtDescr.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString
        txtCodeOLD.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
    End Sub

    Private Sub cmdExcelExport_Click(sender As Object, e As EventArgs) Handles cmdExcelExport.Click
        Dim ExcelObj As IG_ExcelExport = New IG_ExcelExport
        ' Exports the first table of dsCodes as last loaded, so unsaved edits in the boxes are not
        ' included.
        ExcelObj.CreateExcelFile(dsCodes, dsCodes.Tables(0).TableName)
        ExcelObj = Nothing
    End Sub
End Class
