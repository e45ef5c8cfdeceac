Imports Xceed.Grid
Imports BelreNo
Imports ElsaRo

''' <summary>
''' Search screen: Preview fills the grid from a date range and keyword, and Select opens the chosen
''' rows in the article editor.
''' </summary>
Public Class frmArticlesBrowser
    Inherits WC_WindowsForm
    '**************************************************************************
    'Function: frm_Browser_Load
    'Parameters: none
    'Returns: none
    'Description: Initialize the datagrid
    'Called By: enterprise
    'Calls: GetSetUp
    'Date: 7/23/02
    '**************************************************************************
    Private Sub frm_Browser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.GetSetup()

    End Sub


    '**************************************************************************
    'Function: GetSetup
    'Parameters: none
    'Returns: none
    'Description: Initialize the form
    'Called By: Frm_Browser_Load
    'Date: 11/12/04
    '**************************************************************************
    Private Sub GetSetup()
        Dim mySetup As FormSetUp

        mySetup = New FormSetUp
        mySetup.ApplyDefaults(Me)

        ' Focus starts in the keyword box, and Enter triggers Preview because it is the form's
        ' AcceptButton.
        Me.txtSearch.Focus()

    End Sub


    '*****************************************************************************
    'Sub: GetArticlesQLText
    'Parameters: none
    'Description: Build Sql Select Statement for NewsArticles
    'Returns: none
    'Date: 03/6/12
    '*****************************************************************************
    Friend Function GetArticlesQLText() As String
        Dim iQuotes As Integer = 0
        Dim sDate As String = ""
        Dim sFilter As String = ""
        Dim sAnd As String = ""
        Dim sStartDate As String
        Dim sEndDate As String
        '-- Put the quotes in
        sStartDate = "'" & Me.dteStartDate.Value.ToShortDateString & "'"
        ' Only the date part is kept, in the current culture's short format, so the end bound is
        ' midnight and articles timed later that day fall outside the range.
        sEndDate = "'" & Me.dteEndDate.Value.ToShortDateString & "'"

        'make a date clause
        sDate = " ArticleDate Between " & sStartDate & " AND " & sEndDate
        'Make a filter
        If Trim(Me.txtSearch.Text) <> "" Then
            ' Quotes are doubled so a keyword like O'Brien stays inside the literal. Spaces around
            ' the keyword are kept and become part of the match.
            sFilter = " ShortDescr LIKE '%" & Replace(Me.txtSearch.Text, "'", "''") & "%'"
        End If

        'Make and clause ?
        If sFilter <> "" And sDate <> "" Then
            ' sDate is never empty, so AND appears only when a keyword was given.
            sAnd = " AND "
        End If
        'return the sql text
        Return "Select * from NewsArticles Where " & sDate & sAnd & sFilter + " Order By ArticleDate Desc"

    End Function

    '*****************************************************************************
    'Sub: GetArticles
    'Parameters: none
    'Description: Call the above sql text function then fill the articles table.
    'Returns: none
    'Date/Programmer: 03/6/12
    '*****************************************************************************
    Friend Sub GetArticles()

        ' The table is cleared first because Fill adds rows, and old results would otherwise stay
        ' in the grid.
        Try
            '-- first clear the table
            Me.DsArticles1.Tables(0).Clear()
            '-- set the sql text
            Me.daArticles.SelectCommand.CommandText = Me.GetArticlesQLText()
            '-- then refill
            Me.daArticles.Fill(Me.DsArticles1)

        Catch ex As Exception
            ' Reporting is left to the caller; cmdSelect_Click logs and shows it.
            Throw ex
        End Try


    End Sub

    '*****************************************************************************
    'Sub: cmdSelect
    'Parameters: none
    'Description: Collect all the selected Article ids and use a where clause
    'Returns: none
    'Date/Programmer: 03/6/12
    '*****************************************************************************
    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click

        Me.Cursor = Cursors.WaitCursor
        Try

            ' If nothing has been previewed yet, the search runs first.
            If Me.DsArticles1.Tables(0).Rows.Count <= 0 Then
                Me.GetArticles()
            End If
            Dim s As String = ""
            Dim dgRow As Xceed.Grid.DataRow

            '-- loop through datagrid
            For Each dgRow In Me.dgArticles.DataRows
                'If row is selected
                If dgRow.IsSelected Then
                    'get the article id
                    If s = "" Then
                        ' Selected IDs are joined in grid order, e.g. 12,45,7 gives "IN
                        ' (12,45,7)".
                        s = dgRow.Cells("ArticleID").Value.ToString
                    Else
                        s &= "," & dgRow.Cells("ArticleID").Value.ToString
                    End If
                End If
            Next

            ' With no row selected, no editor window opens.
            If s <> "" Then

                Dim fdm As New frmArticlesMain
                fdm.WindowState = FormWindowState.Maximized
                fdm.MdiParent = Me.ParentForm
                fdm.txtSQLText.Text = "Select * From NewsArticles Where ArticleID in (" & s & ")"
                fdm.ShowInSelvaTix()

            End If

        Catch ex As Exception
            Dim error_ As New IG_Error
            error_.ErrorDate = Date.Now.ToString
            error_.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            error_.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            error_.StackTrace = ex.StackTrace
            error_.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                error_.InnerException = ex.InnerException.ToString()
            End If
            error_.FormName = Me.Name
            error_.RecordError()
            MessageBox.Show(ex.Message + vbCr + vbCr + ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' This runs after the catch, so the cursor is reset after an error too.
        Me.Cursor = Cursors.Default

    End Sub


    '*****************************************************************************
    'Sub: cmdPreview_Click
    'Parameters: none
    'Description: Get the articles
    'Returns: none
    'Date/Programmer: 03/6/12
    '*****************************************************************************
    Private Sub cmdPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPreview.Click

        Me.Cursor = Cursors.WaitCursor
        Me.GetArticles()
        Me.Cursor = Cursors.Default
    End Sub

End Class
