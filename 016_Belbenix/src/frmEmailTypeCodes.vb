' Loads the whole EmailAddressType table into one DataTable bound to an editable grid, and writes
' the grid's edits back with commands that a SqlCommandBuilder derives from the same SELECT. Load
' fills the table. Save and Delete both go through SaveCodes, which commits pending edits, stamps
' dates where the columns exist, runs the adapter update and reloads on success so the grid shows
' the stored rows.
Imports System.Data.SqlClient
Imports BelreNo

''' <summary>
''' Code table EmailAddressType: the codes are edited in the grid; Save writes added, changed and deleted rows
''' back (keyed by EmailAddressTypeID), Delete removes the selected codes.
''' </summary>
Public Class frmEmailTypeCodes
    Inherits WC_WindowsForm

    ''' <summary>
    ''' SqlCommandBuilder builds its INSERT, UPDATE and DELETE from this SELECT, so it must keep
    ''' returning the key column EmailAddressTypeID or updates and deletes cannot be generated.
    ''' </summary>
    Private Const mstr_Select As String = "SELECT EmailAddressTypeID, [Name], [Description] FROM [EmailAddressType] ORDER BY [Name]"
    Private mtbl_Codes As New DataTable("EmailAddressType")

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fs As New FormSetUp
        fs.ApplyDefaults(Me)
        dgCodes.ReadOnly = False
        dgCodes.AllowUserToAddRows = True
        LoadCodes()
    End Sub

    Private Sub LoadCodes()
        Try
            ' Clearing first keeps a reload, as after each save, from appending a second copy of
            ' every row.
            mtbl_Codes.Clear()
            Using da As New SqlDataAdapter(mstr_Select, WC_ApplicationManager.ApplicationInstance.ConnectionString)
                da.Fill(mtbl_Codes)
            End Using
            dgCodes.DataSource = mtbl_Codes
            ' The key column is locked after each bind, so grid edits touch only Name and
            ' Description.
            dgCodes.Columns("EmailAddressTypeID").ReadOnly = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Function SaveCodes() As Boolean
        dgCodes.EndEdit()
        ' Commits the grid's current row edit to the DataTable so its RowState is Added or
        ' Modified before the loop and the update read it.
        Me.BindingContext(mtbl_Codes).EndCurrentEdit()
        For Each row As DataRow In mtbl_Codes.Rows
            ' Rows are stamped only when the loaded table has these columns; the check keeps the
            ' assignment from throwing on a table without them.
            If row.RowState = DataRowState.Added AndAlso mtbl_Codes.Columns.Contains("DateCreated") Then row("DateCreated") = Date.Now
            If (row.RowState = DataRowState.Added OrElse row.RowState = DataRowState.Modified) AndAlso mtbl_Codes.Columns.Contains("DateChanged") Then row("DateChanged") = Date.Now
        Next
        Try
            Using cn As New SqlConnection(WC_ApplicationManager.ApplicationInstance.ConnectionString)
                Using da As New SqlDataAdapter(mstr_Select, cn)
                    Using cb As New SqlCommandBuilder(da)
                        da.Update(mtbl_Codes)
                    End Using
                End Using
            End Using
            LoadCodes()
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' On failure, rows the adapter has not yet written stay pending, so another Save
            ' retries them.
            Return False
        End Try
    End Function

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If SaveCodes() Then MessageBox.Show("Codes Saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If dgCodes.SelectedRows.Count = 0 Then Exit Sub
        If MessageBox.Show("Delete the selected codes?", "Question", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        For Each gridRow As DataGridViewRow In dgCodes.SelectedRows
            ' Removing a bound row deletes its DataRow, which SaveCodes then sends as a DELETE;
            ' the grid's empty new-row placeholder cannot be removed, so it is skipped.
            If Not gridRow.IsNewRow Then dgCodes.Rows.Remove(gridRow)
        Next
        SaveCodes()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
