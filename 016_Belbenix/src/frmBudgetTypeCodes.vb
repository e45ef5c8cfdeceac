''' <summary>
''' A Windows Forms screen for maintaining budget type codes. It fills a grid from the BudgetType
''' table and copies the selected row into three text boxes for code, description and ID. New clears
''' the boxes, Save inserts or updates from them, Delete removes by ID, and Cancel reloads. After a
''' confirmed save or delete the grid is reloaded, which puts the first row back into the boxes. The
''' text boxes are the state shared between grid clicks and the save and delete helpers.
''' </summary>
Public Class frmBudgetTypeCodes
    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Cursor = Cursors.WaitCursor

        Dim objFormSetUp As New FormSetUp
        objFormSetUp.ApplyDefaults(Me)

        LoadCodes()

        dgCodes.CurrentRowIndex = 0

        Cursor = Cursors.Default
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Cursor = Cursors.WaitCursor

        NewCode()

        Cursor = Cursors.Default
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Cursor = Cursors.WaitCursor

        ' Only a Yes answer, matched by the dialog result's name, saves. SaveCode returns a
        ' message string that is shown whether the save worked or failed.
        If MessageBox.Show("Are you sure you want to save this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk).ToString = "Yes" Then
            MessageBox.Show(SaveCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Reloading brings the saved change into the grid and resets the boxes to the first
            ' row.
            LoadCodes()
        End If

        Cursor = Cursors.Default
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Cursor = Cursors.WaitCursor

        If MessageBox.Show("Deleting this code will also delete all history associated with this code.  Are you sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk).ToString = "Yes" Then
            MessageBox.Show(DeleteCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            LoadCodes()
        End If

        Cursor = Cursors.Default
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Cursor = Cursors.WaitCursor

        LoadCodes()

        Cursor = Cursors.Default
    End Sub
    Private Sub NewCode()
        ' Clearing txtID is what makes the next save an insert rather than an update.
        txtCode.Text = ""
        txtDescr.Text = ""
        txtID.Text = ""
    End Sub
    Private Sub LoadCodes()
        Try
            ' Emptying the dataset first keeps repeated Fill calls from piling rows on top of
            ' earlier ones.
            dsCodes.Clear()
            Me.daCodes.SelectCommand.CommandText = "Select BudgetType, Descr, BudgetTypeID From BudgetType Order By BudgetType ASC"
            Me.daCodes.Fill(dsCodes)
            Me.dgCodes.DataMember = dsCodes.Tables(0).TableName()
            Me.dgCodes.CurrentRowIndex = 0

            If dsCodes.Tables(0).Rows.Count > 0 Then
                ' Grid columns 0, 1 and 2 follow the select list order: code, description, then
                ' ID.
                txtCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
                txtDescr.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString
                txtID.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 2).ToString
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Function SaveCode() As String
        Try
            Dim objBudgetType As New IG_BudgetType

            ' The change stamp and user are set on both paths, while DateCreated is set only for
            ' inserts.
            objBudgetType.DateChanged = Date.Now.ToString
            objBudgetType.ChangedBy = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username

            ' A blank or whitespace-only ID means the code has no database row yet, so it is
            ' inserted.
            If txtID.Text.Trim = "" Then

                objBudgetType.BudgetType = txtCode.Text
                objBudgetType.Descr = txtDescr.Text
                objBudgetType.DateCreated = Date.Now.ToString

                Return objBudgetType.InsertBudgetType

            Else
                objBudgetType.BudgetType = txtCode.Text
                objBudgetType.Descr = txtDescr.Text
                ' CInt throws on non-numeric text, and that error is logged and returned as the
                ' message below.
                objBudgetType.BudgetTypeID = CInt(txtID.Text)

                Return objBudgetType.UpdateBudgetType

            End If

        Catch Ex As Exception
            ' A failure is written to the error log with the date, user, database, stack trace,
            ' message, inner exception and form name. The exception's message is then returned, so
            ' the caller shows it instead of the exception propagating.
            Dim objIntacct_Error_Log As New IG_Error
            objIntacct_Error_Log.ErrorDate = Date.Now.ToString
            objIntacct_Error_Log.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objIntacct_Error_Log.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objIntacct_Error_Log.StackTrace = Ex.StackTrace
            objIntacct_Error_Log.ErrorMessage = Ex.Message
            If Ex.InnerException IsNot Nothing Then
                objIntacct_Error_Log.InnerException = Ex.InnerException.ToString
            End If
            objIntacct_Error_Log.FormName = Me.Name
            objIntacct_Error_Log.RecordError()

            Return Ex.Message
        End Try
    End Function

    Private Function DeleteCode() As String
        Try
            Dim objBudgetType As New IG_BudgetType
            ' After New the ID box is blank, so CInt fails here and that error is logged and
            ' returned rather than anything being deleted.
            objBudgetType.BudgetTypeID = CInt(txtID.Text)

            Return objBudgetType.DeleteBudgetType

        Catch Ex As Exception

            Dim objIntacct_Error_Log As New IG_Error
            objIntacct_Error_Log.ErrorDate = Date.Now.ToString
            objIntacct_Error_Log.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            objIntacct_Error_Log.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objIntacct_Error_Log.StackTrace = Ex.StackTrace
            objIntacct_Error_Log.ErrorMessage = Ex.Message
            If Ex.InnerException IsNot Nothing Then
                objIntacct_Error_Log.InnerException = Ex.InnerException.ToString
            End If
            objIntacct_Error_Log.FormName = Me.Name
            objIntacct_Error_Log.RecordError()

            Return Ex.Message
        End Try
    End Function


    Private Sub dgCodes_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgCodes.Click
        'Display clicked records details
        txtCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
        txtDescr.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString
        txtID.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 2).ToString
    End Sub


End Class
