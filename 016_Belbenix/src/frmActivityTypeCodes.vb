' Maintains the MemberActivityType code list. The grid shows the rows loaded through daCodes, and
' clicking a row copies its values into the edit fields and check boxes. Save and Delete pass
' those field values to IG_MemberActivityType, show the string it returns, then reload the grid
' from the database. txtCodeOLD is the shared state that decides between insert and update: it is
' blank after New and holds the selected code after a load or a grid click. The three flag check
' boxes are kept so that at most one is checked.
Imports System.Data.SqlClient
Imports BelreNo

Public Class frmActivityTypeCodes

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Cursor = Cursors.WaitCursor
        Dim Setup As New FormSetUp
        Setup.ApplyDefaults(Me)
        LoadCodes()
        dgCodes.CurrentRowIndex = 0
        Cursor = Cursors.Default

    End Sub

    Private Sub frmAffCodes_close(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed

        ' Releases the form's resources once it has closed, so opening the screen again needs a
        ' new instance.
        Me.Dispose()

    End Sub

    Private Sub LoadCodes()

        Try

            ' Clearing first stops a reload after Save, Delete or Cancel from adding the fetched
            ' rows to the ones already held.
            dsCodes.Clear()
            ' The column order here fixes the grid indexes used below and in dgCodes_click: 0 is
            ' the code, 1 the description, 2 to 4 the add, drop and change flags, and 5 the ID.
            daCodes.SelectCommand.CommandText = "Select ActivityType, Descr, AddCode, DropCode, ChangeCode, ActivityTypeID From MemberActivityType Order By ActivityType ASC"
            daCodes.Fill(dsCodes)

            dgCodes.DataMember = dsCodes.Tables(0).TableName
            ' Row 0 is selected, so after every reload the fields show the first code in
            ' alphabetical order. The reads below need at least one row; with none, the read
            ' throws and the exception is passed on to the caller.
            dgCodes.CurrentRowIndex = 0

            txtCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
            txtDescr.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString
            ' Copying the code into txtCodeOLD marks the fields as an existing row, so SaveCode
            ' takes the update branch.
            txtCodeOLD.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
            ' The flags are set in add, drop, change order, and each CheckedChanged handler clears
            ' the other two. A row with several flags set therefore shows only the last one: with
            ' AddCode 1 and ChangeCode 1, only the change box stays checked.
            chkAddCode.Checked = CBool(dgCodes.Item(dgCodes.CurrentRowIndex, 2))
            chkDropCode.Checked = CBool(dgCodes.Item(dgCodes.CurrentRowIndex, 3))
            chkChangeCode.Checked = CBool(dgCodes.Item(dgCodes.CurrentRowIndex, 4))
            txtActivityTypeID.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 5).ToString

        Catch ex As Exception

            Throw ex

        End Try

    End Sub

    Private Sub NewCode()

        ' Blanking txtCodeOLD and the ID puts the form in insert mode for the next save.
        txtCode.Text = ""
        txtDescr.Text = ""
        txtCodeOLD.Text = ""
        chkAddCode.Checked = False
        chkDropCode.Checked = False
        chkChangeCode.Checked = False
        txtActivityTypeID.Text = ""

    End Sub

    Private Function SaveCode() As String

        Try

            ' An empty txtCodeOLD means the fields came from New rather than from a grid row, so
            ' the code is inserted; otherwise the existing row is updated.
            If txtCodeOLD.Text = "" Then

                Dim act As New IG_MemberActivityType

                act.Code = txtCode.Text
                act.Descr = txtDescr.Text
                act.CodeOLD = txtCodeOLD.Text

                ' Each check box is stored as 1 when checked and 0 when not.
                If chkAddCode.Checked Then
                    act.AddCode = 1
                Else
                    act.AddCode = 0
                End If

                If chkDropCode.Checked Then
                    act.DropCode = 1
                Else
                    act.DropCode = 0
                End If

                If chkChangeCode.Checked Then
                    act.ChangeCode = 1
                Else
                    act.ChangeCode = 0
                End If

                Return act.InsertCode()

            Else

                Dim act As New IG_MemberActivityType

                act.Code = txtCode.Text
                act.Descr = txtDescr.Text
                act.CodeOLD = txtCodeOLD.Text

                If chkAddCode.Checked Then
                    act.AddCode = 1
                Else
                    act.AddCode = 0
                End If

                If chkDropCode.Checked Then
                    act.DropCode = 1
                Else
                    act.DropCode = 0
                End If

                If chkChangeCode.Checked Then
                    act.ChangeCode = 1
                Else
                    act.ChangeCode = 0
                End If

                ' The ID comes from the selected grid row. CInt throws on an empty or non-numeric
                ' value, and that exception lands in the Catch below.
                act.CodeID = CInt(txtActivityTypeID.Text)

                Return act.UpdateCode()

            End If

        Catch ex As Exception

            ' A failure is recorded with the time, user, database, stack trace and form name. Its
            ' message is then returned in place of a result, so the caller's message box shows the
            ' error text.
            Dim myError As New IG_Error

            myError.ErrorDate = Date.Now.ToString
            myError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            myError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            myError.StackTrace = ex.StackTrace
            myError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                myError.InnerException = ex.InnerException.ToString
            End If
            myError.FormName = Name
            myError.RecordError()

            Return ex.Message

        End Try

    End Function

    Private Function DeleteCode() As String

        Try

            ' Only the code and description are set before the delete call; the flags and ID in
            ' the fields are not passed.
            Dim act As New IG_MemberActivityType

            act.Code = txtCode.Text
            act.Descr = txtDescr.Text

            Return act.DeleteCode()

        Catch ex As Exception

            ' Logs the failure the same way as SaveCode and returns the message string for
            ' display.
            Dim myError As New IG_Error

            myError.ErrorDate = Date.Now.ToString
            myError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            myError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            myError.StackTrace = ex.StackTrace
            myError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                myError.InnerException = ex.InnerException.ToString
            End If
            myError.FormName = Name
            myError.RecordError()

            Return ex.Message

        End Try

    End Function

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        Cursor = Cursors.WaitCursor
        ' Discards edits by reloading from the database, which also reselects the first row.
        LoadCodes()
        Cursor = Cursors.Default

    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click

        Cursor = Cursors.WaitCursor
        NewCode()
        Cursor = Cursors.Default

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        Cursor = Cursors.WaitCursor

        ' The DialogResult is compared by its name, so only Yes goes on; No leaves the fields and
        ' grid untouched.
        If MessageBox.Show("Are you sure you want to save this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then

            MessageBox.Show(SaveCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Reloading shows the saved state and moves the selection back to row 0.
            LoadCodes()

        End If

        Cursor = Cursors.Default

    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click

        Cursor = Cursors.WaitCursor

        If MessageBox.Show("Deleting this code will also delete all history associated with this code.  Are you sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then

            ' The returned string is shown whether it is a result or an error message, and the
            ' list is then reloaded.
            MessageBox.Show(DeleteCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            LoadCodes()

        End If

        Cursor = Cursors.Default

    End Sub

    Private Sub dgCodes_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgCodes.Click

        ' Uses the same column indexes as LoadCodes and also sets txtCodeOLD, so a save after
        ' clicking a row updates that row.
        txtCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
        txtDescr.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString
        txtCodeOLD.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
        chkAddCode.Checked = CBool(dgCodes.Item(dgCodes.CurrentRowIndex, 2))
        chkDropCode.Checked = CBool(dgCodes.Item(dgCodes.CurrentRowIndex, 3))
        chkChangeCode.Checked = CBool(dgCodes.Item(dgCodes.CurrentRowIndex, 4))
        txtActivityTypeID.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 5).ToString

    End Sub

    Private Sub chkAddCode_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAddCode.CheckedChanged

        ' Only checking a box clears the others; unchecking leaves them alone, so either no flag
        ' or one flag is set. The cleared boxes raise their own CheckedChanged, but because
        ' Checked is now false those handlers do nothing.
        If chkAddCode.Checked = True Then
            chkDropCode.Checked = False
            chkChangeCode.Checked = False
        End If

    End Sub

    Private Sub chkDropCode_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDropCode.CheckedChanged

        If chkDropCode.Checked = True Then
            chkAddCode.Checked = False
            chkChangeCode.Checked = False
        End If

    End Sub

    Private Sub chkChangeCode_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkChangeCode.CheckedChanged

        If chkChangeCode.Checked = True Then
            chkAddCode.Checked = False
            chkDropCode.Checked = False
        End If

    End Sub

    Private Sub cmdExcelExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExcelExport.Click

        Dim excel As New IG_ExcelExport
        ' Exports the rows last loaded into dsCodes, so unsaved edits in the fields are not
        ' included.
        excel.CreateExcelFile(dsCodes, dsCodes.Tables(0).TableName)
        excel = Nothing

    End Sub


End Class
