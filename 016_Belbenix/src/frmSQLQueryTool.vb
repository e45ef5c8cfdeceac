' Runs a SQL query typed by the user against a SQL Server connection and shows the rows in a grid,
' which can then be exported to Excel. A Run click validates the text, clears the grid and starts
' the background worker. DoWork validates again and fills the shared field mobj_DT through the
' data adapter. RunWorkerCompleted then binds that table to the grid or shows the error.
Imports System.Data.SqlClient
Partial Public Class frmSQLQueryTool

    ''' <summary>
    ''' Result table shared by the worker and the UI thread; DoWork replaces it before each fill.
    ''' </summary>
    Dim mobj_DT As New DataTable


    Private Sub frmSQLQueryTool_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim AppSetup As New FormSetUp
        AppSetup.ApplyDefaults(Me)
        AppSetup = Nothing

        'Remove save grid state option
        Dim mitem As MenuItem
        ' Items are matched by their displayed text, so renaming either entry would leave it
        ' visible.
        For Each mitem In ContextMenu1.MenuItems
            If mitem.Text = "Save Grid State" Then
                mitem.Visible = False
            End If
            If mitem.Text = "Restore Default Grid On Next Open" Then
                mitem.Visible = False
            End If
        Next
    End Sub
    Private Sub frmSQLQueryTool_close(sender As Object, e As EventArgs) Handles Me.Closed
        MyBase.Dispose()


    End Sub

    Private Sub cmdRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRun.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            'clear grid
            dgResults.DataSource = Nothing
            ' Dropping the old table before starting the worker means no stale results are rebound
            ' if validation fails.
            mobj_DT = Nothing

            'Check Valid query
            If IsValidSQL() Then
                ProgressBar1.Visible = True
                ' Returns at once, so the Finally below runs before the query does. A second click
                ' while the worker is busy makes RunWorkerAsync throw.
                BackgroundWorker1.RunWorkerAsync()
            Else
                ProgressBar1.Visible = False
            End If

        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Function IsValidSQL() As Boolean
        Dim boReturn As Boolean = False
        Dim valQueryCheck As New IG_SQLValidator
        boReturn = valQueryCheck.IsValidSQL(txtSQL.Text)
        Return boReturn
    End Function

    Private Sub cmdExcelExport_Click(sender As Object, e As EventArgs) Handles cmdExcelExport.Click
        Me.Cursor = Cursors.WaitCursor
        Dim mobj_Excel As New IG_ExcelExport
        mobj_Excel.CreateExcelFileFromXceedGrid(dgResults)
        mobj_Excel = Nothing
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Try
            mobj_DT = New DataTable
            If IsValidSQL() Then
                daSQL.SelectCommand.CommandText = txtSQL.Text
                ' A timeout of zero lets the command wait with no limit, so long queries are not
                ' cut off.
                daSQL.SelectCommand.CommandTimeout = 0
                daSQL.Fill(mobj_DT)

            End If


        Catch ex As Exception
            ' Rethrown errors reach RunWorkerCompleted as e.Error instead of ending the
            ' application.
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message)
            Me.Cursor = Cursors.Default
            ProgressBar1.Visible = False
        Else
            ' Binding happens here, on the UI thread, after the worker has finished.
            If mobj_DT IsNot Nothing Then dgResults.DataSource = mobj_DT
        End If

        ProgressBar1.Visible = False
        Application.DoEvents()
    End Sub
End Class
