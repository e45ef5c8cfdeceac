' Lets the user review and export profile-change transactions, either the pending changes since
' the last export batch or the transactions of an earlier batch picked from a list. A search loads
' data from the web API client into dgData, and the changes search also fills dgValidationIssues.
' In changes mode the grid is bound through a BindingSource and BindingList that wrap
' _listTransactionsForExport, so header-click sorting and row exclusion act on the same list that
' the Export button sends back to the API. In historical mode, Export instead writes the visible
' grid to a tab-separated file, and either grid can also be written to a CSV file from its menu.
Imports System.ComponentModel
Imports System.IO
Imports System.Reflection
Imports BelreNo
Imports TeltaTia
Imports SyvaLio

Public Class frmHBAExport

    ''' <summary>
    ''' Loaded profile search results.
    ''' </summary>
    Dim _loadedHbaProfiles As New List(Of Vertical.HBA.WC_HbaSearchResult)
    Private _webApiClient As New WebAPIClient
    ''' <summary>
    ''' Custom format with a 12-hour clock and AM/PM marker; the "/" takes the current culture's
    ''' date separator.
    ''' </summary>
    Private _dateFormat As String = "yyyy/MM/dd hh:mm tt"
    ''' <summary>
    ''' Columns are auto-sized only on the first changes search, so widths the user sets later
    ''' survive new searches.
    ''' </summary>
    Private _dgAutosizedBefore As Boolean = False
    ''' <summary>
    ''' Matched against column header text, not property names, by both file exports; it is filled
    ''' in Me_Load, before any export can run.
    ''' </summary>
    Private _exportExcludeColumnHeaders As List(Of String) = Nothing
    ''' <summary>
    ''' The list that sorting reorders, row exclusion shrinks, and the Export button sends; the
    ''' BindingList and BindingSource below wrap this same list.
    ''' </summary>
    Private _listTransactionsForExport As List(Of TeltaTia.Vertical.HBA.WC_HbaBelbetoExport)
    Private _bListTransactionsForExport As BindingList(Of TeltaTia.Vertical.HBA.WC_HbaBelbetoExport)
    Private _bSourceTransactionsForExport As BindingSource
    ''' <summary>
    ''' Remembers the last header-click sort so a second click on the same column can reverse it and
    ''' the old column's glyph can be cleared.
    ''' </summary>
    Private _oldSortedColumn As DataGridViewColumn = Nothing
    Private _oldSortOrder As SortOrder = SortOrder.None
    ''' <summary>
    ''' Reset by every search so the exclusion warning is asked again before the first exclusion
    ''' after new data is loaded.
    ''' </summary>
    Private _excludeTransactionsWarningShown As Boolean = False

    ''' <summary>
    ''' The last batch date and the batch list come from the API when the form loads; DisplayMember
    ''' and ValueMember make the drop-down show each batch's name and return its Id.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetLastBatchDate()
        ddBatch.DataSource = _webApiClient.HbaProfile.GetAllBelbetoBatches()
        ddBatch.DisplayMember = "DisplayName"
        ddBatch.ValueMember = "Id"
        _exportExcludeColumnHeaders = New List(Of String) From {
            "ProfileId", "RelatedProfileId",
            "SpikeProfileId", "OrgInd",
            "ChangedDate"
        }
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' Resetting here means each newly loaded data set needs fresh confirmation before rows can
        ' be excluded.
        _excludeTransactionsWarningShown = False
        Me.Cursor = Cursors.WaitCursor

        Try
            If rdoChangesSinceLastBatch.Checked Then
                ' Changes search: the grid is bound through BindingList and BindingSource over
                ' results.Results, so removing or reordering grid rows changes the list that is
                ' later exported.
                Dim results As Vertical.HBA.WC_HbaBelbetoExportResult = _webApiClient.HbaProfile.GetBelbetoProfileChanges()
                dgData.AutoGenerateColumns = True
                _listTransactionsForExport = results.Results
                _bListTransactionsForExport =
                    New BindingList(Of TeltaTia.Vertical.HBA.WC_HbaBelbetoExport)(_listTransactionsForExport)
                _bSourceTransactionsForExport = New BindingSource(_bListTransactionsForExport, Nothing)
                dgData.DataSource = _bSourceTransactionsForExport
                ' The validation grid keeps its designed columns;
                ' dgValidationIssues_CellContentClick relies on the profile id being in its third
                ' column.
                dgValidationIssues.AutoGenerateColumns = False
                dgValidationIssues.DataSource = results.ValidationIssues

                If Not _dgAutosizedBefore Then
                    _dgAutosizedBefore = True
                    If dgData.ColumnCount > 0 Then
                        For Each col As DataGridViewColumn In dgData.Columns
                            ' Turning off automatic sizing and then resizing once gives a fitted
                            ' starting width that the user can still drag.
                            col.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                            col.Resizable = DataGridViewTriState.True
                        Next
                        dgData.AutoResizeColumns()
                        dgData.AutoResizeRowHeadersWidth(DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders)
                    End If
                    If dgValidationIssues.ColumnCount > 0 Then
                        dgValidationIssues.AutoResizeColumns()
                    End If
                End If

                For Each col As DataGridViewColumn In dgData.Columns
                    ' Sort order itself is applied in SortButton_ColumnHeaderMouseClick, which
                    ' reorders the underlying list.
                    col.SortMode = DataGridViewColumnSortMode.Automatic
                Next
            Else
                ' Historical search binds the API list directly and leaves
                ' _listTransactionsForExport untouched; with no batch selected the grid is
                ' emptied.
                If ddBatch.SelectedValue IsNot Nothing Then
                    Dim searchResults As List(Of TeltaTia.Vertical.HBA.WC_HbaBelbetoExport) =
                        _webApiClient.HbaProfile.GetExportedBelbetoChangesByBatchId(CInt(ddBatch.SelectedValue))
                    dgData.AutoGenerateColumns = True
                    dgData.DataSource = searchResults
                Else
                    dgData.DataSource = Nothing
                End If
            End If

            For Each col As DataGridViewColumn In dgData.Columns
                ' Underscores in headers become spaces, for example "Batch_Date" shows as "Batch
                ' Date", so any exclusion by header text must use the spaced form.
                col.HeaderText = col.HeaderText.Replace("_", " ")
            Next
            ' ProfileId is not hidden, which keeps the profile click-through in
            ' dgData_CellContentClick usable, but it is still dropped from exports by
            ' _exportExcludeColumnHeaders.
            Dim columnsToHide = New String(3) {
                "RelatedProfileId",
                "SpikeProfileId",
                "OrgInd",
                "ChangedDate"
            }
            For Each colName In columnsToHide
                If dgData.Columns.Contains(colName) Then dgData.Columns(colName).Visible = False
            Next

        Catch ex As Exception
            ' Any API or binding failure is shown as a message; the cursor reset after the Try
            ' still runs.
            MessageBox.Show(ex.Message)
        End Try

        Me.Cursor = Cursors.Default
    End Sub



    Private Sub dgData_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) _
        Handles dgData.DataBindingComplete
        ' Sets row numbers
        Try
            ' Row headers show 1-based numbers; the empty Catch keeps a numbering failure from
            ' interrupting binding.
            For Each dgr As DataGridViewRow In dgData.Rows
                dgr.HeaderCell.Value = (dgr.Index + 1).ToString()
            Next
        Catch
        End Try
    End Sub

    Private Sub SortButton_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) _
        Handles dgData.ColumnHeaderMouseClick
        If e.ColumnIndex < 0 OrElse e.ColumnIndex > dgData.Columns.Count Then Exit Sub
        ' Only the changes-search list can be sorted here, since sorting acts on
        ' _listTransactionsForExport rather than on the grid.
        If _listTransactionsForExport Is Nothing Then Exit Sub

        Dim column As DataGridViewColumn = dgData.Columns(e.ColumnIndex)
        If column Is Nothing Then Exit Sub

        ' Toggle rule: a click on the column last sorted ascending gives descending, and any other
        ' click gives ascending; for example, clicking one column twice sorts it ascending and
        ' then descending.
        Dim newSortOrder As SortOrder
        Dim oldColumn As DataGridViewColumn = _oldSortedColumn
        If oldColumn IsNot Nothing Then
            If oldColumn.Index = column.Index AndAlso _oldSortOrder = SortOrder.Ascending Then
                newSortOrder = SortOrder.Descending
            Else
                newSortOrder = SortOrder.Ascending
            End If
        Else
            newSortOrder = SortOrder.Ascending
        End If

        Dim prop As PropertyInfo = GetType(Vertical.HBA.WC_HbaBelbetoExport).GetProperty(column.DataPropertyName)

        _listTransactionsForExport.Sort(Function(x As Vertical.HBA.WC_HbaBelbetoExport,
                                                 y As Vertical.HBA.WC_HbaBelbetoExport)
                                            ' Int32 properties compare numerically; every other
                                            ' type is read as a String, with Nothing treated as
                                            ' empty, so missing values sort first in ascending
                                            ' order.
                                            If prop.PropertyType.Name = GetType(Integer).Name Then
                                                Dim a As Integer = prop.GetValue(x, Nothing)
                                                Dim b As Integer = prop.GetValue(y, Nothing)
                                                If newSortOrder = SortOrder.Ascending Then
                                                    Return a.CompareTo(b)
                                                Else
                                                    Return b.CompareTo(a)
                                                End If
                                            Else
                                                Dim a As String = prop.GetValue(x, Nothing)
                                                Dim b As String = prop.GetValue(y, Nothing)
                                                a = If(a Is Nothing, "", a)
                                                b = If(b Is Nothing, "", b)
                                                If newSortOrder = SortOrder.Ascending Then
                                                    Return a.CompareTo(b)
                                                Else
                                                    Return b.CompareTo(a)
                                                End If
                                            End If
                                        End Function)

        If newSortOrder = SortOrder.Ascending Then
            column.HeaderCell.SortGlyphDirection = SortOrder.Ascending
        Else
            column.HeaderCell.SortGlyphDirection = SortOrder.Descending
        End If

        If oldColumn IsNot Nothing AndAlso oldColumn.Index <> column.Index Then
            oldColumn.HeaderCell.SortGlyphDirection = SortOrder.None
        End If
        ' List.Sort reorders the items in place without raising list-change events, so the grid is
        ' repainted explicitly to show the new order.
        dgData.Refresh()

        _oldSortedColumn = column
        _oldSortOrder = newSortOrder
    End Sub

    Private Sub dgData_SelectionChanged() Handles dgData.SelectionChanged
        EnableDisableExcludeBtn()
    End Sub

    Private Sub EnableDisableExcludeBtn()
        ' The button is enabled when rows are selected in changes mode, or whenever any cell is
        ' selected.
        btnExcludeSelectedTransactions.Enabled =
            (rdoChangesSinceLastBatch.Checked AndAlso
            (dgData.SelectedRows IsNot Nothing AndAlso dgData.SelectedRows.Count > 0)) OrElse
                (dgData.SelectedCells IsNot Nothing AndAlso dgData.SelectedCells.Count > 0)
    End Sub

    Private Sub btnExcludeSelectedTransactions_Click() Handles btnExcludeSelectedTransactions.Click
        ' The warning dialog appears once per loaded data set; any answer other than Yes cancels
        ' the exclusion and leaves the flag unset.
        If Not _excludeTransactionsWarningShown Then
            Dim warning As New frmHbaExcludeTransactionWarning()
            warning.StartPosition = FormStartPosition.CenterParent
            Dim warningResponse As System.Windows.Forms.DialogResult = warning.ShowDialog(Me)
            If warningResponse <> Windows.Forms.DialogResult.Yes Then Return
            _excludeTransactionsWarningShown = True
        End If

        ' With full rows selected they are removed directly; in changes mode the BindingSource
        ' passes each removal to the wrapped list, so excluded transactions are not exported.
        If dgData.SelectedRows IsNot Nothing AndAlso dgData.SelectedRows.Count > 0 Then
            For Each row As DataGridViewRow In dgData.SelectedRows
                dgData.Rows.Remove(row)
            Next

        ElseIf dgData.SelectedCells IsNot Nothing AndAlso dgData.SelectedCells.Count > 0 Then
            ' With only cells selected, each owning row is collected once, so three selected cells
            ' in one row remove that row a single time.
            Dim rowsToRemove As New List(Of DataGridViewRow)
            For Each cell As DataGridViewCell In dgData.SelectedCells
                If Not rowsToRemove.Contains(cell.OwningRow) Then rowsToRemove.Add(cell.OwningRow)
            Next
            For Each row As DataGridViewRow In rowsToRemove
                dgData.Rows.Remove(row)
            Next
        End If
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If rdoChangesSinceLastBatch.Checked Then
                ' The changes export needs a prior search; an empty or unloaded list stops here
                ' with a prompt.
                If _listTransactionsForExport Is Nothing OrElse Not _listTransactionsForExport.Any() Then
                    Me.Cursor = Cursors.Default
                    MessageBox.Show("Please click ""Search"" to load transactions to export")
                    Return
                End If
                ' Disabled before the API call so a second click cannot send the same transactions
                ' again while the call is running.
                btnExport.Enabled = False
                Dim message As String = _webApiClient.HbaProfile.ExplicitExportBelbetoProfileChanges(_listTransactionsForExport)
                MessageBox.Show(message)
            Else
                Me.ExportGridView()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub dgData_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
        Handles dgData.CellContentClick

        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
            ' Header text is compared trimmed and in lower case, so a click on the "ProfileId"
            ' column opens that profile.
            If dgData.Columns(e.ColumnIndex).HeaderText.ToLower.Trim = "profileid" Then
                Dim clickedProfileId As Integer = 0
                Dim OBJcell As DataGridViewCell = dgData.Rows(e.RowIndex).Cells(e.ColumnIndex)
                ' TryParse leaves 0 when the value is not a number, which falls through to the "no
                ' profile" message, as does an id of 0 or less.
                Integer.TryParse(OBJcell.Value.ToString, clickedProfileId)
                If clickedProfileId > 0 Then
                    WC_WindowsFormApplication.GetWPFCommandObject.Profile_ViewProfile(clickedProfileId)
                Else
                    MessageBox.Show("There is no profile associated with this validation issue.")
                End If
            End If
        End If
    End Sub

    Private Sub dgValidationIssues_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) _
        Handles dgValidationIssues.CellContentClick
        ' Column index 2 is the profile id column of the designed validation grid.
        If e.RowIndex >= 0 AndAlso e.ColumnIndex = 2 Then
            ' Profile Column clicked
            Dim ClickedProfileId As Integer = 0
            Dim cell As DataGridViewCell = dgValidationIssues.Rows(e.RowIndex).Cells(e.ColumnIndex)
            Integer.TryParse(cell.Value.ToString, ClickedProfileId)
            If ClickedProfileId > 0 Then
                WC_WindowsFormApplication.GetWPFCommandObject.Profile_ViewProfile(ClickedProfileId)
            Else
                MessageBox.Show("There is no profile associated with this validation issue.")
            End If
        End If
    End Sub

    Private Sub GetLastBatchDate()
        Dim lastBatch As Vertical.HBA.WC_HbaBelbetoBatch = _webApiClient.HbaProfile.GetLastBelbetoBatch()
        ' With no previous batch, the label shows 1 January 1900 in _dateFormat, for example
        ' "1900/01/01 12:00 AM" under a culture that uses "/".
        If lastBatch Is Nothing Then
            lblLastExportBatchDate.Text = New Date(1900, 1, 1).ToString(_dateFormat)
            Exit Sub
        End If
        lblLastExportBatchDate.Text = lastBatch.BatchDate.ToString(_dateFormat)
    End Sub

    Private Sub SetSearchType()
        ' Setting the other radio button raises its CheckedChanged event and re-enters this
        ' method, which then finds the same state and stops changing it.
        If rdoHistoricalBatch.Checked Then
            rdoChangesSinceLastBatch.Checked = False
            ' Historical searches never fill the validation grid, so it is cleared to avoid
            ' showing issues left from an earlier changes search.
            dgValidationIssues.DataSource = Nothing
            lblLastExportBatchDate.Visible = False
            ddBatch.Visible = True
        Else
            rdoChangesSinceLastBatch.Checked = True
            lblLastExportBatchDate.Visible = True
            ddBatch.Visible = False
        End If
    End Sub

    Private Sub rdoHistoricalBatch_CheckedChanged(sender As Object, e As EventArgs) _
        Handles rdoHistoricalBatch.CheckedChanged
        SetSearchType()
        EnableDisableExcludeBtn()
    End Sub

    Private Sub rdoChangesSinceLastBatch_CheckedChanged(sender As Object, e As EventArgs) _
        Handles rdoChangesSinceLastBatch.CheckedChanged
        SetSearchType()
        EnableDisableExcludeBtn()
    End Sub

    Private Sub ExportGridView()
        ' This method exports the data in the grid view to file in a tab-separated format.
        Dim headers As String() = dgData.Columns.Cast(Of DataGridViewColumn)() _
            .Select(Function(header) header.HeaderText) _
            .Where(Function(x) Not _exportExcludeColumnHeaders.Contains(x)).ToArray()
        ' Rows come from the grid as displayed, in their sorted order and without excluded rows or
        ' the new-row placeholder, with cells dropped by the same header rule as the headers.
        Dim fields As IEnumerable(Of String()) = dgData.Rows.Cast(Of DataGridViewRow)().
            Where(Function(row) Not row.IsNewRow).
            Select(
                Function(row)
                    ' A cell with no value is written as a pair of quote characters; all other
                    ' cells pass through WC_CSV.CSVSafeString.
                    Return Array.ConvertAll(row.Cells.Cast(Of DataGridViewCell)() _
                            .Where(Function(x) Not _exportExcludeColumnHeaders.Contains(dgData.Columns(x.ColumnIndex).HeaderText)) _
                            .ToArray, Function(c) If(c.Value IsNot Nothing, WC_CSV.CSVSafeString(c.Value.ToString, False), """"))
                End Function)
        ' A fixed file name in the temp folder, so each export overwrites the previous one.
        Dim filePath As String = Path.GetTempPath & "\nabh_export.txt"

        Using file As New System.IO.StreamWriter(filePath)
            file.WriteLine(String.Join(vbTab, headers))
            For Each line As String() In fields
                file.WriteLine(String.Join(vbTab, line))
            Next
        End Using
        ' The file is handed to the shell to open in the program associated with the .txt
        ' extension.
        Process.Start(filePath)
    End Sub

    ''' <summary>
    ''' When isBelbetoExportGrid is False, every column is written.
    ''' </summary>
    Private Sub ExportDataGridViewToCsv(ByVal dg As DataGridView, ByVal isBelbetoExportGrid As Boolean)
        ' This method exports the data in the grid view to file in a CSV format.
        Dim headers As String() = dg.Columns.Cast(Of DataGridViewColumn)() _
            .Select(Function(header) header.HeaderText) _
            .Where(Function(x) isBelbetoExportGrid = False OrElse Not _exportExcludeColumnHeaders.Contains(x)) _
           .ToArray()
        ' Each remaining cell becomes a field, with an empty field for Nothing; the dgData export
        ' leaves out the header-excluded columns, while the dgValidationIssues export writes every
        ' column.
        Dim fields As IEnumerable(Of String()) = dg.Rows.Cast(Of DataGridViewRow)().
            Where(Function(row) Not row.IsNewRow).
            Select(
                Function(row)
                    Return (
                        row.Cells.Cast(Of DataGridViewCell)() _
                            .Where(Function(x) isBelbetoExportGrid = False OrElse Not _exportExcludeColumnHeaders.Contains(dg.Columns(x.ColumnIndex).HeaderText)) _
                            .ToArray() _
                            ).Select(Function(c) If(c.Value IsNot Nothing, WC_CSV.CSVSafeString(c.Value.ToString), "")).ToArray()
                End Function)
        ' DateTime.Now.Ticks makes the name unique for each export, so earlier CSV files are kept
        ' rather than overwritten.
        Dim filePath As String = $"{Path.GetTempPath}\belbeto_export_{DateTime.Now.Ticks}.csv"
        Using file As New System.IO.StreamWriter(filePath)
            file.WriteLine(String.Join(",", headers))
            For Each line As String() In fields
                file.WriteLine(String.Join(",", line))
            Next
        End Using
        Process.Start(filePath)
    End Sub

    Private Sub tsmiExportGridMenuItemExportToCsv_Click(sender As Object, e As EventArgs) _
        Handles tsmiExportGridMenuItemExportToCsv.Click
        Me.ExportDataGridViewToCsv(dgData, True)
    End Sub

    Private Sub tsmiValidationGridMenuItemExportToCsv_Click(sender As Object, e As EventArgs) _
        Handles tsmiValidationGridMenuItemExportToCsv.Click
        Me.ExportDataGridViewToCsv(dgValidationIssues, False)
    End Sub
End Class
