''' <summary>
''' Fills a typed dataset with the WebServiceExternalUsers table, ordered by Username, when the form
''' loads. The user edits or deletes rows through a binding source, and Save writes all changes back
''' through a table adapter. Each database step creates an IG_Data object for its connection and
''' disposes it afterwards.
''' </summary>
Public Class frmWebServiceAccess

    Private Sub frmWebServiceAccess_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim formObj As New FormSetUp()
            formObj.ApplyDefaults(Me)

            Dim IGD As New IG_Data("")
            IGD.GetDataAdapter("Select * From WebServiceExternalUsers Order By Username", Nothing, Nothing, CommandType.Text, Nothing).Fill(DsWebServiceExternalUsers.WebServiceExternalUsers)
            IGD.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Commits any edit still pending in the current row, so Update sees it as a change.
            WebServiceExternalUsersBindingSource.EndEdit()
            Dim IGD As New IG_Data("")
            ' The adapter borrows the IG_Data connection before Update sends the inserts, updates
            ' and deletes.
            WebServiceExternalUsersTableAdapter.Connection = IGD.Connection
            WebServiceExternalUsersTableAdapter.Update(DsWebServiceExternalUsers.WebServiceExternalUsers)
            IGD.Dispose()
            MessageBox.Show("External Web Service Users Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            Me.Cursor = Cursors.WaitCursor
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub DeleteSelectRowsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteSelectRowsToolStripMenuItem.Click
        ' Removes the row at the current position, so the next Save sends its delete.
        WebServiceExternalUsersBindingSource.RemoveAt(WebServiceExternalUsersBindingSource.Position)
        WebServiceExternalUsersBindingSource.EndEdit()
    End Sub
End Class
