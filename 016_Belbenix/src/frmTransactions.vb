' Shows the transactions whose ApplyDate falls within a chosen date range in a grid, with debit
' and credit totals. On load, and each time Refresh is pressed, GetTransactions clears the
' dataset, refills it with a text query built from the two date pickers, and then sums the grid
' rows. A further button sends the grid to an Excel file. Each event handler catches its own
' exceptions, records them through IG_Error and then shows the message.
Imports BelreNo
Imports Xceed.Grid


Public Class frmTransactions

    ''' <summary>
    ''' Form defaults are applied before the first query, so the grid is formatted before it gets
    ''' its data.
    ''' </summary>
    Private Sub frmTransactions_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Dim FormSetUp As New FormSetUp
            FormSetUp.ApplyDefaults(Me)
            GetTransactions()
        Catch ex As Exception
            ' Captures the time, user, database, stack trace, inner exception text and form name,
            ' records them, and then shows the message. The other two handlers repeat the same
            ' steps.
            Dim myError As New IG_Error
            myError.ErrorDate = DateTime.Now.ToString
            myError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            myError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            myError.StackTrace = ex.StackTrace
            myError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                myError.InnerException = ex.InnerException.ToString
            End If
            myError.FormName = Me.Name
            myError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub GetTransactions()
        Try
            ' Clearing first keeps rows from an earlier date range from staying next to the newly
            ' filled ones.
            DsGLTransactions1.Clear()
            Dim da As IG_Data = New IG_Data("")
            ' Adding one day and using "<" takes in the whole end day. For an end date of 3/5, the
            ' test is ApplyDate < 3/6, so rows with any time on 3/5 match. Both dates go into the
            ' SQL text in short date format.
            Dim sqlString As String = "Select * From Transactions Where ApplyDate >= '" & dteStartDate.Value.ToShortDateString & "' AND ApplyDate < '" & dteEndDate.Value.AddDays(1).ToShortDateString & "' Order By Account ASC"
            da.GetDataAdapter(sqlString, Nothing, Nothing, CommandType.Text, Nothing).Fill(DsGLTransactions1.Tables(0))

            'Total up debits and credits
            Dim TotDebits As Double = 0
            Dim TotCredits As Double = 0
            Dim row As Xceed.Grid.DataRow
            ' Totals are summed over the grid's data rows rather than the dataset table. A null
            ' amount would make CDbl throw, and that exception reaches the caller's handler.
            For Each row In dgTransactions.DataRows
                TotDebits = TotDebits + CDbl(row.Cells("DebitAmount").Value)
                TotCredits = TotCredits + CDbl(row.Cells("CreditAmount").Value)
            Next
            ' Shows exactly two decimals, so 1234.5 becomes "1234.50".
            txtDebits.Text = TotDebits.ToString("0.00")
            txtCredits.Text = TotCredits.ToString("0.00")


        Catch ex As Exception
            ' Passes the failure up to Load or Refresh, which record it and show it.
            Throw ex
        End Try
    End Sub

    Private Sub cmdRefresh_Click(sender As Object, e As EventArgs) Handles cmdRefresh.Click
        Cursor = Cursors.WaitCursor
        Try
            GetTransactions()
        Catch ex As Exception
            Dim myError As New IG_Error
            myError.ErrorDate = DateTime.Now.ToString
            myError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            myError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            myError.StackTrace = ex.StackTrace
            myError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                myError.InnerException = ex.InnerException.ToString
            End If
            myError.FormName = Me.Name
            myError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' This line runs after both success and a failure, because the Catch does not rethrow.
        Cursor = Cursors.Default
    End Sub

    Private Sub cmdExcelExport_Click(sender As Object, e As EventArgs) Handles cmdExcelExport.Click
        Cursor = Cursors.WaitCursor
        Try
            Dim ExcelExport As New IG_ExcelExport
            ' Exports the grid as it is currently shown.
            ExcelExport.CreateExcelFileFromXceedGrid(dgTransactions)
        Catch ex As Exception
            Dim myError As New IG_Error
            myError.ErrorDate = DateTime.Now.ToString
            myError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            myError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            myError.StackTrace = ex.StackTrace
            myError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                myError.InnerException = ex.InnerException.ToString
            End If
            myError.FormName = Me.Name
            myError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Cursor = Cursors.Default
    End Sub
End Class
