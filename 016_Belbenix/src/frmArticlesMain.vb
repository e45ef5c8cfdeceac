' The SQL text in the hidden txtSQLText serves as the load query and as the select from which
' SqlCommandBuilder derives the save commands. For saving to work, that select must return
' ArticleID. Load hides the box and fills the grid; Save commits edits, writes the changes and
' reloads.
Imports System.Data.SqlClient
Imports BelreNo

''' <summary>
''' Edits the news articles that txtSQLText selects (the articles browser sets it): the rows are edited
''' in the grid and Save writes them back to NewsArticles, keyed by ArticleID.
''' </summary>
Public Class frmArticlesMain
    Inherits WC_WindowsForm

    Private mtbl_Articles As New DataTable("NewsArticles")

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fs As New FormSetUp
        fs.ApplyDefaults(Me)
        txtSQLText.Visible = False
        dgArticles.ReadOnly = False
        GetArticles()
    End Sub

    Private Sub GetArticles()
        ' With no SQL text nothing is loaded, and the grid stays unbound.
        If txtSQLText.Text.Trim = "" Then Exit Sub
        Try
            ' A fresh table on each load drops any edits not yet saved and rebinds the grid.
            mtbl_Articles = New DataTable("NewsArticles")
            Using da As New SqlDataAdapter(txtSQLText.Text, WC_ApplicationManager.ApplicationInstance.ConnectionString)
                da.Fill(mtbl_Articles)
            End Using
            dgArticles.DataSource = mtbl_Articles
            ' The query may leave out ArticleID, so the lock is applied only when the column is
            ' present.
            If mtbl_Articles.Columns.Contains("ArticleID") Then dgArticles.Columns("ArticleID").ReadOnly = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        dgArticles.EndEdit()
        ' Commits the edit in progress so that it is included in the update.
        Me.BindingContext(mtbl_Articles).EndCurrentEdit()
        Try
            Using cn As New SqlConnection(WC_ApplicationManager.ApplicationInstance.ConnectionString)
                Using da As New SqlDataAdapter(txtSQLText.Text, cn)
                    Using cb As New SqlCommandBuilder(da)
                        da.Update(mtbl_Articles)
                    End Using
                End Using
            End Using
            ' Reloads with the same SQL to show what was saved.
            GetArticles()
            MessageBox.Show("Articles Saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
