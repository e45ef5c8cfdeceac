Partial Public Class frmPostTransactions

    ''' <summary>
    ''' "Refresh Summary Journal Entries" (on both grids' menus): rebuilds the journal-entry summary from
    ''' the transactions now in the grid, after rows were removed or accounts changed.
    ''' </summary>
    Private Sub RefreshSummaryJournalEntries_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem3.Click, MenuItem4.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            FormatGrid()
            CheckForBlankAccounts()
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
