' Windows form for maintaining URL type codes: it loads the URLType table into a grid and copies
' the selected row into edit controls. Save and delete go through IG_URLType, and failures are
' logged with IG_Error. txtID is the shared state that links the steps, because it decides whether
' a save inserts, updates or deletes. After each save or delete, LoadCodes runs again, so the grid
' refreshes and the first row is reselected.
Imports BelreNo.WC_ApplicationManager

Public Class frmURLTypeCodes

    Private Sub frmURLTypeCodes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        Dim oSetUp As New FormSetUp
        ' The FormSetUp defaults are applied before the grid is filled.
        oSetUp.ApplyDefaults(Me)

        LoadCodes()

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub LoadCodes()
        Try
            ' Clearing first stops Fill from adding the same rows again on every reload.
            dsCodes.Clear()

            ' The grid column indices used below depend on this select order: 0 is URLType, 1 is
            ' Descr, 2 is DefaultLogoType and 3 is URLTypeID.
            daCodes.SelectCommand.CommandText = "Select URLType, Descr, DefaultLogoType, URLTypeID From URLType Order By URLType ASC"
            daCodes.Fill(dsCodes)

            dgCodes.DataMember = dsCodes.Tables(0).TableName

            ' On an empty table the edit controls keep whatever values they already held.
            If dsCodes.Tables(0).Rows.Count > 0 Then
                dgCodes.CurrentRowIndex = 0
                txtCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
                txtDescr.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString
                txtID.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 3).ToString
                ' The stored flag converts to Boolean, so 0 becomes False and any nonzero value
                ' becomes True.
                chkDefaultLogo.Checked = CType(dgCodes.Item(dgCodes.CurrentRowIndex, 2), Boolean)
            End If
        Catch ex As Exception
            ' None of the handlers catch this, so a load failure leaves the event handler
            ' unhandled.
            Throw ex
        End Try
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Me.Cursor = Cursors.WaitCursor

        NewCode()

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor

        ' The DialogResult is compared by its name, so only a Yes answer continues.
        If MessageBox.Show("Are you sure you want to save this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            ' SaveCode returns either the data class result text or an error message, and either
            ' one is shown here before the reload.
            MessageBox.Show(SaveCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            LoadCodes()
        End If

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Me.Cursor = Cursors.WaitCursor

        If MessageBox.Show("Deleting this code will also delete all history associated with this code.  " & _
        "Are you sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            ' DeleteCode works the same way: its result or error text is shown, then the grid
            ' reloads.
            MessageBox.Show(DeleteCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            LoadCodes()
        End If

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Cursor = Cursors.WaitCursor

        LoadCodes()

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub NewCode()
        txtCode.Text = ""
        txtDescr.Text = ""
        ' An empty txtID is what makes the next save an insert instead of an update.
        txtID.Text = ""
    End Sub

    Private Function SaveCode() As String
        Try
            Dim oURLType As New IG_URLType
            Dim bDefaultLogoUsed As Boolean = False

            oURLType.DateChanged = Date.Now.ToString
            oURLType.ChangedBy = ApplicationInstance.WC_Username
            oURLType.URLType = txtCode.Text
            oURLType.Descr = txtDescr.Text

            ' The checkbox is stored as 1 or 0, and the existing default is only checked when the
            ' flag is being set.
            If chkDefaultLogo.Checked Then
                oURLType.DefaultLogoType = 1
                bDefaultLogoUsed = oURLType.IsDefaultLogoUsed
            Else
                oURLType.DefaultLogoType = 0
            End If

            If Not bDefaultLogoUsed Then

                ' A blank or whitespace-only ID means insert, and only inserts get a creation
                ' date.
                If txtID.Text.Trim = "" Then
                    oURLType.DateCreated = Date.Now.ToString
                    Return oURLType.InsertURLType
                Else
                    ' Text that is not numeric throws here and ends up in the Catch below.
                    oURLType.URLTypeID = CType(txtID.Text, Integer)
                    Return oURLType.UpdateURLType
                End If
            Else
                ' If IsDefaultLogoUsed reported True, nothing is written and this refusal text is
                ' returned.
                Return "Update not saved.  There is already a URL type that has been flagged as the default logo."
            End If
        Catch ex As Exception
            ' Error details are recorded, and the message is returned so the caller shows it in
            ' the same box as a success result.
            Dim oError As New IG_Error
            oError.ErrorDate = Date.Now.ToString
            oError.UserName = ApplicationInstance.WC_Username
            oError.DBName = ApplicationInstance.InitialCatalog
            oError.StackTrace = ex.StackTrace
            oError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                oError.InnerException = ex.InnerException.ToString
            End If
            oError.FormName = Me.Name
            oError.RecordError()
            Return ex.Message
        End Try
    End Function

    Private Function DeleteCode() As String
        Try
            Dim oURLType As New IG_URLType

            ' If no row is selected the ID text is empty, so this conversion throws and the error
            ' is logged below.
            oURLType.URLTypeID = CType(txtID.Text, Integer)
            Return oURLType.DeleteURLType

        Catch ex As Exception
            Dim oError As New IG_Error
            oError.ErrorDate = Date.Now.ToString
            oError.UserName = ApplicationInstance.WC_Username
            oError.DBName = ApplicationInstance.InitialCatalog
            oError.StackTrace = ex.StackTrace
            oError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                oError.InnerException = ex.InnerException.ToString
            End If
            oError.FormName = Me.Name
            oError.RecordError()
            Return ex.Message
        End Try
    End Function

    Private Sub dgCodes_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgCodes.Click
        ' When no row is current the index is negative, and the controls are left unchanged.
        If dgCodes.CurrentRowIndex < 0 Then Exit Sub
        txtCode.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString
        txtDescr.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString
        txtID.Text = dgCodes.Item(dgCodes.CurrentRowIndex, 3).ToString
        chkDefaultLogo.Checked = CType(dgCodes.Item(dgCodes.CurrentRowIndex, 2), Boolean)
    End Sub

End Class
