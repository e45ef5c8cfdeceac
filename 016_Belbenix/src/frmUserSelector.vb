' Loads the active users into ddUser when the dialog opens and preselects SelectedUserNum if the
' caller set it above zero before showing it. OK copies the chosen value back into SelectedUserNum
' and closes with DialogResult.OK, while Cancel closes without changing it.
Imports BelreNo

''' <summary>Picks one active user; SelectedUserNum holds the user's number when the dialog returns OK.</summary>
Public Class frmUserSelector
    Inherits WC_WindowsForm

    Public Property SelectedUserNum As Integer = 0

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fs As New FormSetUp
        fs.ApplyDefaults(Me)
        Dim dt As New DataTable
        ' ISNULL(Inactive, 0) counts a user with no Inactive value as active, and sorting by
        ' UserName fixes the list order.
        Using da As New SqlClient.SqlDataAdapter("SELECT UserNum, UserName FROM Users WHERE ISNULL(Inactive, 0) = 0 ORDER BY UserName", WC_ApplicationManager.ApplicationInstance.ConnectionString)
            da.Fill(dt)
        End Using
        ddUser.DisplayMember = "UserName"
        ddUser.ValueMember = "UserNum"
        ddUser.DataSource = dt
        ' This runs after DataSource is set, because SelectedValue can only match rows that are
        ' already bound.
        If SelectedUserNum > 0 Then ddUser.SelectedValue = SelectedUserNum
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' SelectedValue is Nothing when the list is empty or no row is chosen.
        If ddUser.SelectedValue Is Nothing Then
            MessageBox.Show("Please select a user.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        SelectedUserNum = CInt(ddUser.SelectedValue)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
