' Edits the Banks table in a grid. On load it fills the typed table DsBanks.Banks through an
' IG_Data adapter and writes each row's lookup caption. New appends a blank row, Delete removes
' the row at the binding source position and saves at once, and Save pushes all pending changes
' through BanksTableAdapter. Clicking the lookup column opens the profile browser, writes the
' chosen ProfileID into the row and fills an empty bank name from that profile's ReportName. The
' handlers log failures through IG_Error and show the message, while GetData and SaveData leave
' that to their callers.
Imports BelreNo.WC_ApplicationManager

Public Class frmBanks
    Inherits WC_WindowsForm

    Private Sub frmBanks_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim FS As New FormSetUp
            FS.ApplyDefaults(Me)

            ' GetData rethrows its errors, so a failed fill lands in the catch below, is logged
            ' and shown, and the form still opens with whatever rows were filled.
            GetData()

        Catch ex As Exception
            ' Records the time, current user, catalog, stack trace, message, inner exception text
            ' when there is one, and this form's name; the same block recurs in each handler
            ' below.
            Dim IGError As New IG_Error
            With IGError
                .ErrorDate = Date.Now.ToString
                .UserName = ApplicationInstance.WC_Username
                .DBName = ApplicationInstance.InitialCatalog
                .StackTrace = ex.StackTrace
                .ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then
                    .InnerException = ex.InnerException.ToString
                End If
                .FormName = Me.Name
                .RecordError()
            End With

            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Try
            ' The four columns get explicit values (empty strings and ProfileID 0), so they start
            ' non-null until a profile is picked through the lookup column.
            Dim NewBank As dsBanks.BanksRow = DsBanks.Banks.NewBanksRow
            NewBank.BankName = ""
            NewBank.MDGPBankID = ""
            NewBank.ProfileID = 0
            NewBank.RoutingNumber = ""
            ' The row exists only in the in-memory table; nothing reaches the database until Save,
            ' or a Delete, which also saves.
            DsBanks.Banks.Rows.Add(NewBank)

            ' Rewrites the lookup caption on every grid row so the newly bound row shows it too.
            FormatGridView()
        Catch ex As Exception
            Dim IGError As New IG_Error
            With IGError
                .ErrorDate = Date.Now.ToString
                .UserName = ApplicationInstance.WC_Username
                .DBName = ApplicationInstance.InitialCatalog
                .StackTrace = ex.StackTrace
                .ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then
                    .InnerException = ex.InnerException.ToString
                End If
                .FormName = Me.Name
                .RecordError()
            End With

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Try
            ' The binding source position is used as the row index into DsBanks.Banks. With no
            ' current row the position is -1, the indexer throws, and the catch logs it without
            ' saving. Delete only marks the row, and SaveData then sends that deletion together
            ' with any other pending edits.
            DsBanks.Banks.Rows(BanksBindingSource.Position).Delete()
            SaveData()
        Catch ex As Exception
            Dim IGError As New IG_Error
            With IGError
                .ErrorDate = Date.Now.ToString
                .UserName = ApplicationInstance.WC_Username
                .DBName = ApplicationInstance.InitialCatalog
                .StackTrace = ex.StackTrace
                .ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then
                    .InnerException = ex.InnerException.ToString
                End If
                .FormName = Me.Name
                .RecordError()
            End With

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub FormatGridView()
        Try
            ' Called after the load fill and after each new row, so every row shows the caption.
            For Each Row As DataGridViewRow In dgAccountingPackages.Rows
                FormatGridViewRow(Row)
            Next
        Catch ex As Exception
            Dim IGError As New IG_Error
            With IGError
                .ErrorDate = Date.Now.ToString
                .UserName = ApplicationInstance.WC_Username
                .DBName = ApplicationInstance.InitialCatalog
                .StackTrace = ex.StackTrace
                .ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then
                    .InnerException = ex.InnerException.ToString
                End If
                .FormName = Me.Name
                .RecordError()
            End With

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub FormatGridViewRow(ByVal Row As DataGridViewRow)
        Try
            ' A failure here is caught and logged for this row alone, so FormatGridView carries on
            ' with the next row.
            Row.Cells("ProfileLookup").Value = "Lookup ProfileID"
        Catch ex As Exception
            Dim IGError As New IG_Error
            With IGError
                .ErrorDate = Date.Now.ToString
                .UserName = ApplicationInstance.WC_Username
                .DBName = ApplicationInstance.InitialCatalog
                .StackTrace = ex.StackTrace
                .ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then
                    .InnerException = ex.InnerException.ToString
                End If
                .FormName = Me.Name
                .RecordError()
            End With

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on a single click. The cursor position is converted to grid coordinates and hit-tested,
    ''' and only a click on a data cell in column index 2 opens the lookup. A header click fails the
    ''' Cell test, so a RowIndex of -1 never reaches the Rows indexer.
    ''' </summary>
    Private Sub dgAccountingPackages_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgAccountingPackages.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim dgPt As Point
            dgPt = dgAccountingPackages.PointToClient(Cursor.Position)
            Dim hti As DataGridView.HitTestInfo = dgAccountingPackages.HitTest(dgPt.X, dgPt.Y)
            If hti.Type = DataGridViewHitTestType.Cell And hti.ColumnIndex = 2 Then
                Dim Row As DataGridViewRow = dgAccountingPackages.Rows(hti.RowIndex)

                Dim ProfileForm As New frmProfilesBrowser()
                ProfileForm.IsLookUpForm = True
                ' Only an OK result with at least one returned ID changes the row; if several
                ' profiles come back, the first is used and the rest are ignored.
                If ProfileForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If ProfileForm.ReturnProfileIDs.Count > 0 Then
                        Dim ProfileID As Integer = CInt(ProfileForm.ReturnProfileIDs(0))
                        Row.Cells("ProfileIDDataGridViewTextBoxColumn").Value = ProfileID
                        ' The name is filled from the profile only when blank, as on rows made by
                        ' cmdNew, so a name the user has typed is kept.
                        If Row.Cells("BankNameDataGridViewTextBoxColumn").Value.ToString = "" Then
                            Dim IG_Data As New IG_Data("")
                            ' One scalar query on a fresh IG_Data object reads the profile's
                            ' ReportName as a string, and the object is disposed right after.
                            Row.Cells("BankNameDataGridViewTextBoxColumn").Value = IG_Data.ExecuteScalarCommand("Select ReportName From Profile Where ProfileID = " & ProfileID.ToString, IG_Data.ExpectedType.StringType, Nothing, Nothing)
                            IG_Data.Dispose()
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            Dim IGError As New IG_Error
            With IGError
                .ErrorDate = Date.Now.ToString
                .UserName = ApplicationInstance.WC_Username
                .DBName = ApplicationInstance.InitialCatalog
                .StackTrace = ex.StackTrace
                .ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then
                    .InnerException = ex.InnerException.ToString
                End If
                .FormName = Me.Name
                .RecordError()
            End With

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        ' The cursor is reset after the Try block, so it returns to the default even when the
        ' lookup fails.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' SaveData shows its own confirmation; if it throws, that message is skipped and the
            ' error is logged here instead.
            SaveData()
        Catch ex As Exception
            Dim IGError As New IG_Error
            With IGError
                .ErrorDate = Date.Now.ToString
                .UserName = ApplicationInstance.WC_Username
                .DBName = ApplicationInstance.InitialCatalog
                .StackTrace = ex.StackTrace
                .ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then
                    .InnerException = ex.InnerException.ToString
                End If
                .FormName = Me.Name
                .RecordError()
            End With

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub SaveData()
        ' Commits the edit in progress into the table first; otherwise the last edited cell would
        ' be left out of the Update.
        BanksBindingSource.EndEdit()
        Dim IG_Data As New IG_Data("")
        BanksTableAdapter.Connection = IG_Data.Connection
        ' Update issues insert, update and delete commands for each added, changed or deleted row
        ' in Banks, using the connection just borrowed from IG_Data.
        BanksTableAdapter.Update(DsBanks.Banks)
        IG_Data.Dispose()
        ' Reached only when Update returns without throwing, so the message means the pending rows
        ' were written.
        MessageBox.Show("Banks Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub GetData()
        Try
            Dim IG_Data As New IG_Data("")
            ' Loads every bank row, ordered by BankName, into the typed table. Fill does not clear
            ' the table first, and this method is called only from the Load handler.
            Dim Adp As Data.SqlClient.SqlDataAdapter = IG_Data.GetDataAdapter("Select * From Banks Order By BankName", Nothing, Nothing, CommandType.Text, Nothing)
            Adp.Fill(DsBanks.Banks)
            IG_Data.Dispose()
            FormatGridView()
        Catch ex As Exception
            ' Errors go back to the Load handler, which does the logging and shows the message.
            Throw ex
        End Try
    End Sub

    Private Sub GetDropDownData()
        Try

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
End Class
