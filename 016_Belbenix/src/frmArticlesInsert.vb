''' <summary>
''' Form for entering a news article. On load it applies shared form defaults and fills the
''' article-type dropdown from the ArticleType table, using the form's shared connection and
''' command. On save it checks that both descriptions are filled in and copies the controls into an
''' IG_Article. It then inserts the article, passes its ArticleID to
''' SocialMedia_PostNewsArticleIfNecessary, and clears the description boxes for the next entry.
''' </summary>
Public Class frmArticlesInsert
    Inherits WC_WindowsForm

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetSetUp()

    End Sub
    Private Sub frmMain_Close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Closed
        MyBase.Dispose()

    End Sub
    Friend Sub GetSetUp()
        Dim setupClass As New FormSetUp
        setupClass.ApplyDefaults(Me)
        GetArticleTypes()

    End Sub
    Private Sub GetArticleTypes()
        Dim dr As SqlClient.SqlDataReader
        Try
            ' Each row's first column is added as text, so the dropdown lists type names in
            ' ascending order; Items is never cleared, so a second call would append the names
            ' again.
            SqlCommand1.CommandText = "Select ArticleType From ArticleType Order BY ArticleType ASC"
            SqlConnection1.Open()
            dr = SqlCommand1.ExecuteReader
            Do While dr.Read = True
                ddArticleType.Items.Add(dr(0).ToString)
            Loop
            dr.Close()
        Catch ex As Exception

            Throw ex
        Finally
            ' Closing in Finally runs whether reading succeeded or threw, so the shared connection
            ' is closed before any later Open on it.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub
  
    Private Sub cmdDone_Click(sender As Object, e As EventArgs) Handles cmdDone.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        ' The DialogResult is compared by its name, so only the Yes button continues; any other
        ' answer skips straight to restoring the cursor.
        If MessageBox.Show("Are you sure you want to save this News Article?", "Message", _
                           MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            Try
                ' Each blank check resets the wait cursor itself before leaving, because Exit Sub
                ' skips the reset at the end.
                If txtShortDescr.Text.Trim = "" Then
                    MessageBox.Show("Short Description may not be blank")
                    Me.Cursor = Windows.Forms.Cursors.Default
                    Exit Sub
                End If
                If txtLongDescr.Text.Trim = "" Then
                    MessageBox.Show("Long Description may not be blank")
                    Me.Cursor = Windows.Forms.Cursors.Default
                    Exit Sub
                End If
                Dim IG_AObject1 As New IG_Article

                IG_AObject1.ArticleDate = dteArticleDate.Value.ToShortDateString
                IG_AObject1.ArticleType = ddArticleType.Text
                IG_AObject1.DateChanged = DateTime.Now.ToString
                IG_AObject1.DateCreated = DateTime.Now.ToString
                IG_AObject1.ShortDescription = txtShortDescr.Text
                IG_AObject1.LongDescription = txtLongDescr.Text
                IG_AObject1.StartDate = dteStartDate.Value.ToShortDateString
                IG_AObject1.EndDate = dteEndDate.Value.ToShortDateString
                IG_AObject1.Headline = chkHeadline.Checked


                IG_AObject1.InsertArticle()
                ' ArticleID is read only after InsertArticle has run.
                WC_WindowsFormApplication.GetWPFCommandObject.SocialMedia_PostNewsArticleIfNecessary(IG_AObject1.ArticleID)
                MessageBox.Show("Article Saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ClearForm()

            Catch ex As Exception
                Throw ex
            End Try
        End If
        Me.Cursor = Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Article type, the dates and the headline flag keep their values for the next article.
    ''' </summary>
    Private Sub ClearForm()
        txtShortDescr.Text = ""
        txtLongDescr.Text = ""
    End Sub
End Class
