' Lists unposted adjustments in a date range and passes the rows the user selects to a posting
' form. Preview calls GetAdjustments, which rebuilds the adapter's select text and date parameters
' from the two date pickers and refills the dataset that the grid reads. Select walks the grid's
' rows, joins the column 1 values of the selected ones into a comma-separated list, and opens
' frmPostAdjustments with that list and a query built from it. Both buttons check the where clause
' first, and both log exceptions through IG_Error before showing them.
Imports BelreNo

Public Class frmSelectAdjustments

    Inherits WC_WindowsForm

    Private Sub frmProfilesBrowser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fs As New FormSetUp
        fs.ApplyDefaults(Me)
    End Sub

    Private Sub cmdPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPreview.Click
        Me.Cursor = Cursors.WaitCursor
        ' An empty where clause stops here, and the cursor is reset by hand because Exit Sub skips
        ' the reset below.
        If Me.GetWhereClause = "" Then
            MessageBox.Show("Please select a search criterion", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Me.GetAdjustments()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub frmProfilesBrowser_close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Disposes the form once it has closed, so each use needs a new instance.
        Me.Dispose()
    End Sub

    Friend Sub GetAdjustments()
        Try
            ' Clears the table before Fill so rows from an earlier preview do not stay alongside
            ' the new results.
            Me.DsAdjustmentsAndProfiles1.Tables(0).Clear()
            Me.daAdjustmentsAndProfiles.SelectCommand.CommandText = Me.GetAdjustmentSQLText
            ' Parameters are cleared first because the two Adds below run on every preview and
            ' would otherwise add @StartDate and @EndDate again.
            Me.daAdjustmentsAndProfiles.SelectCommand.Parameters.Clear()
            ' Date drops the time of day. With the where clause's DATEADD, an end date of 5 March
            ' keeps rows before 6 March 00:00, so all of 5 March is included.
            Me.daAdjustmentsAndProfiles.SelectCommand.Parameters.Add("@StartDate", SqlDbType.DateTime).Value = Me.dteStartDate.Value.Date
            Me.daAdjustmentsAndProfiles.SelectCommand.Parameters.Add("@EndDate", SqlDbType.DateTime).Value = Me.dteEndDate.Value.Date
            Me.daAdjustmentsAndProfiles.Fill(Me.DsAdjustmentsAndProfiles1)
        Catch ex As Exception
            ' Records when, who, which database, which form and the exception details, and then
            ' shows the message to the user.
            Dim err As New IG_Error
            err.ErrorDate = Date.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message & ControlChars.Cr & ControlChars.Cr & ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If Me.GetWhereClause = "" Then
                MessageBox.Show("Please select a search criterion", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            Dim adjustmentList As String = ""
            Dim row As Int32 = 0
            Dim i As Int32 = 0
            Dim selectedCount As Int32 = 0
            ' The bound is the row count of the grid's DataSet table. If DataSource is not a
            ' DataSet, the cast throws and the Catch below handles it.
            Do While row < CType(dgResults.DataSource, DataSet).Tables(0).Rows.Count
                If dgResults.IsSelected(row) Then
                    selectedCount += 1
                    ' The first selected ID starts the list and later ones are prefixed with a
                    ' comma. For example, selected rows with IDs 12 and 15 give "12,15".
                    If selectedCount = 1 Then
                        adjustmentList = dgResults.Item(row, 1).ToString
                    Else
                        adjustmentList &= "," & dgResults.Item(row, 1).ToString
                    End If
                    i += 1
                End If
                row += 1
            Loop
            If selectedCount = 0 Then
                MessageBox.Show("Please select at least 1 Adjustment to Post", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Cursor = Cursors.Default
                Exit Sub
            Else
                Dim frmAdjustments As New frmPostAdjustments
                frmAdjustments.MdiParent = Me.MdiParent
                frmAdjustments.WindowState = FormWindowState.Maximized
                ' The ID list goes into an IN clause, and the posting form also receives the IDs
                ' on their own in txtAdjustmentIDs.
                frmAdjustments.txtSQL.Text = "Select * From Adjustments Left Outer Join Profile ON Adjustments.ProfileID = Profile.ProfileID Where Adjustments.AdjustmentID in (" & adjustmentList & ")"
                frmAdjustments.txtAdjustmentIDs.Text = adjustmentList
                frmAdjustments.ShowInSelvaTix()
                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = Date.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message & ControlChars.Cr & ControlChars.Cr & ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Resets the cursor on both the success path and the exception path.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        MessageBox.Show(Me.GetAdjustmentSQLText)
    End Sub

    Private Function GetFromTableClause() As String
        Return " Adjustments Left outer Join Join Profile ON Adjustments.ProfileID = Profile.ProfileID"
    End Function

    Private Function GetWhereClause() As String
        Return Me.GetInvoiceWhereClause
    End Function

    Private Function GetAdjustmentSQLText() As String
        Return "Select * From Adjustments Left Outer Join Profile ON Adjustments.ProfileID = Profile.ProfileID " & Me.GetWhereClause
    End Function

    Private Function GetInvoiceWhereClause() As String
        ' Posted = 0 keeps only unposted adjustments. The end bound is exclusive at midnight of
        ' the day after @EndDate.
        Return " Where (Posted = 0 AND AdjustmentDate >= @StartDate AND AdjustmentDate < DATEADD(day, 1, @EndDate))"
    End Function

End Class
