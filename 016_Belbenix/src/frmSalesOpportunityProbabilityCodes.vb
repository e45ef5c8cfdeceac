' A form for keeping the list of sales opportunity probability codes. It fills dsCodes from the
' SalesOpportunityProbability table through daCodes and shows it in dgCodes. The selected row is
' copied into txtCode, txtDescr and txtCodeOLD, and txtCodeOLD keeps the code as it was loaded.
' Save and Delete first ask for confirmation, then hand the text box values to
' IG_SalesOpportunityProbability and show the string it returns. Both then call LoadCodes again,
' so the grid and text boxes show the table as it now stands.
Imports BelreNo

Public Class frmSalesOpportunityProbabilityCodes

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor

        Dim setup As New FormSetUp()
        setup.ApplyDefaults(Me)

        '------------------------------------------------------------------------
        'Load the current Probability Codes and Descriptions into the datagrid
        '------------------------------------------------------------------------
        LoadCodes()

        '------------------------------------------------------------------------
        'Select the first record
        '------------------------------------------------------------------------
        dgCodes.CurrentRowIndex = 0

        '------------------------------------------------------------------------
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Disposes the form as soon as it has closed.
    ''' </summary>
    Private Sub frmAffCodes_close(sender As Object, e As EventArgs) Handles MyBase.Closed
        MyBase.Dispose()
    End Sub

    Private Sub LoadCodes()
        Try
            ' Clear the dataset in order to receive the new data.
            dsCodes.Clear()
            ' Sorting by Probability ascending puts the lowest probability in row 0, which becomes
            ' the selected row after every load.
            daCodes.SelectCommand.CommandText = "Select Probability, Descr From SalesOpportunityProbability Order By Probability ASC"
            daCodes.Fill(dsCodes)
            'Set the datagrid's data member to the loaded table
            dgCodes.DataMember = dsCodes.Tables(0).TableName

            ' If the table has no rows, reading row 0 below throws, and the Catch passes the
            ' exception on to whichever handler called LoadCodes.
            dgCodes.CurrentRowIndex = 0

            txtCode.Text = dgCodes(dgCodes.CurrentRowIndex, 0).ToString()
            txtDescr.Text = dgCodes(dgCodes.CurrentRowIndex, 1).ToString()
            ' txtCodeOLD is not changed when the user edits txtCode, so SaveCode can send both the
            ' edited code and the code the row had when it was loaded.
            txtCodeOLD.Text = dgCodes(dgCodes.CurrentRowIndex, 0).ToString()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Clears the original code as well, so a save after New sends no earlier code as CodeOLD.
    ''' </summary>
    Private Sub NewCode()
        txtCode.Text = ""
        txtDescr.Text = ""
        txtCodeOLD.Text = ""
    End Sub

    ''' <summary>
    ''' Returns the text from InsertCode to show to the user. On an exception it logs the details
    ''' through IG_Error and returns the exception message, so the caller always has something to
    ''' display.
    ''' </summary>
    Private Function SaveCode() As String
        Try

            Dim codes As New IG_SalesOpportunityProbability

            codes.Code = txtCode.Text
            codes.Descr = txtDescr.Text
            codes.CodeOLD = txtCodeOLD.Text

            Return codes.InsertCode

        Catch ex As Exception
            Dim iError As New IG_Error
            iError.ErrorDate = DateTime.Now.ToString
            iError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            iError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            iError.StackTrace = ex.StackTrace
            iError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                iError.InnerException = ex.InnerException.ToString()
            End If
            iError.FormName = Me.Name
            iError.RecordError()
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Only Code and Descr are set, and not CodeOLD, so the delete acts on whatever is typed in
    ''' txtCode at that moment, even if it was edited after the row was selected.
    ''' </summary>
    Private Function DeleteCode() As String
        Try
            Dim codes As New IG_SalesOpportunityProbability
            codes.Code = txtCode.Text
            codes.Descr = txtDescr.Text
            Return codes.DeleteCode()
        Catch ex As Exception
            Dim iError As New IG_Error
            iError.ErrorDate = DateTime.Now.ToString
            iError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            iError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            iError.StackTrace = ex.StackTrace
            iError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                iError.InnerException = ex.InnerException.ToString()
            End If
            iError.FormName = Me.Name
            iError.RecordError()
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
        ' Save goes ahead only when the dialog result's text is "Yes". The cursor is reset on both
        ' paths.
        If MessageBox.Show("Are you sure you want to save this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            MessageBox.Show(SaveCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Reloading also sets the text boxes back to row 0, so the row that was just saved is
            ' no longer the one selected.
            LoadCodes()
        End If
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Me.Cursor = Cursors.WaitCursor
        If MessageBox.Show("Deleting this code will also delete all history associated with this code.  Are you sure you want to delete this code?", _
                            "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            MessageBox.Show(DeleteCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            LoadCodes()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub dgCodes_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgCodes.Click
        ' Column 0 is Probability and column 1 is Descr, as set by the select statement in
        ' LoadCodes.
        txtCode.Text = dgCodes(dgCodes.CurrentRowIndex, 0).ToString()
        txtDescr.Text = dgCodes(dgCodes.CurrentRowIndex, 1).ToString()
        txtCodeOLD.Text = dgCodes(dgCodes.CurrentRowIndex, 0).ToString()
    End Sub

    Private Sub cmdExcelExport_Click(sender As Object, e As EventArgs) Handles cmdExcelExport.Click
        Dim hccCreditCodes As New IG_ExcelExport
        ' Exports the rows already held in dsCodes, without querying again, so the export matches
        ' the last load.
        hccCreditCodes.CreateExcelFile(dsCodes, dsCodes.Tables(0).TableName)
        hccCreditCodes = Nothing

    End Sub
End Class
