' Shows users from the Users table in dgUsers. GetUsers re-queries on Load, on Refresh and
' whenever Show Inactive is toggled, so the grid follows the checkbox. New opens frmUserInsert
' under this form's MDI parent.
Imports BelreNo

''' <summary>
''' The list of the program's users (Users); New User opens frmUserInsert, which reloads this list
''' (GetUsers) when it closes.
''' </summary>
Public Class frmUsers
    Inherits WC_WindowsForm

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fs As New FormSetUp
        fs.ApplyDefaults(Me)
        GetUsers()
    End Sub

    Public Sub GetUsers()
        Try
            Dim dt As New DataTable
            ' One query serves both modes. When @ShowInactive is 1 the first test admits every
            ' row; when it is 0 only users whose Inactive is 0 or NULL pass.
            Using da As New SqlClient.SqlDataAdapter("SELECT UserNum, UserName, FullName, Email, Role, ISNULL(Inactive, 0) AS Inactive FROM Users WHERE @ShowInactive = 1 OR ISNULL(Inactive, 0) = 0 ORDER BY UserName", WC_ApplicationManager.ApplicationInstance.ConnectionString)
                da.SelectCommand.Parameters.AddWithValue("@ShowInactive", If(chkShowInactive.Checked, 1, 0))
                da.Fill(dt)
            End Using
            dgUsers.DataSource = dt
        Catch ex As Exception
            ' If the query fails, the grid stays bound to its previous table and only the message
            ' is shown.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub chkShowInactive_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkShowInactive.CheckedChanged
        GetUsers()
    End Sub

    Private Sub cmdNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Dim frm As New frmUserInsert
        frm.MdiParent = Me.MdiParent
        frm.ShowInSelvaTix()
    End Sub

    Private Sub cmdRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRefresh.Click
        GetUsers()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
