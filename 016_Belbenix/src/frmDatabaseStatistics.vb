' Shows database and website storage figures on a form. Loading only applies form defaults through
' FormSetUp. The detail link lists user tables and runs sp_MStablespace for each one, appending
' the result rows, converted to two-decimal values, to the first table of dsDBStats. The summary
' link clears that table, reads file sizes from sp_helpfile and from two WCInternalService calls,
' and writes gigabyte totals into labels. Each handler logs a failure through IG_Error with user,
' database and form name, then shows the message.
Imports Xceed.Grid
Imports BelreNo

Public Class frmDatabaseStatistics

    Private Sub frmDatabaseStatistics_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Cursor = Cursors.WaitCursor

            Dim objData As New FormSetUp
            objData.ApplyDefaults(Me)

            Cursor = Cursors.Default

        Catch ex As Exception

            ' Builds the error record from the current user and catalog so RecordError can store
            ' the failure before the user sees the message.
            Dim err As New IG_Error With {
                .ErrorDate = Date.Now.ToString,
                .UserName = WC_ApplicationManager.ApplicationInstance.WC_Username,
                .DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog,
                .StackTrace = ex.StackTrace,
                .ErrorMessage = ex.Message
            }
            If ex.InnerException IsNot Nothing Then err.InnerException = ex.InnerException.ToString
            err.FormName = Name
            err.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub lnkGetDetail_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkGetDetail.LinkClicked

        Me.Cursor = Cursors.WaitCursor
        Try

            Dim conn As New IG_Data("")
            conn.ValidateSQLExpression = False

            Dim tableList As New ArrayList

            ' Only user tables (xtype U) are read, and a fixed list of names is left out. All
            ' names are collected and the reader is closed before any per-table call runs on the
            ' same IG_Data object.
            conn.OpenDataReader("Select sysobjects.name  from sysobjects where sysobjects.xtype in ('U') AND sysobjects.name <> 'sysconstraints' AND sysobjects.name <> 'syssegments' AND sysobjects.name <> 'Dues' AND sysobjects.name <> 'DBUpdates' AND sysobjects.name <> 'Address' AND sysobjects.name <> 'ProfileOrg' AND sysobjects.name <> 'UsersLoggedIn' AND sysobjects.name <> 'ProfileUserCodes' Order by sysobjects.xtype, sysobjects.name asc")
            Do While conn.DataReader.Read
                tableList.Add(conn.DataReader.GetString(0))
            Loop

            conn.CloseDataReader()

            For Each tableName As String In tableList

                ' Single quotes in the name are doubled so it stays one string literal. Fill
                ' appends without clearing, so a second click adds to the rows already in the
                ' table.
                conn.GetDataAdapter("exec sp_MStablespace '" & tableName.Replace("'", "''") & "'").Fill(dsDBStats.Tables(0))
                ' The row just filled is taken to be the last one. Both space columns are divided
                ' by 1024 twice and rounded to two places, so 1572864 becomes 1.5. TableName is
                ' then set from the list entry.
                dsDBStats.Tables(0).Rows(dsDBStats.Tables(0).Rows.Count - 1).BeginEdit()
                dsDBStats.Tables(0).Rows(dsDBStats.Tables(0).Rows.Count - 1).Item("DataSpaceUsed") = Math.Round(CDbl(dsDBStats.Tables(0).Rows(dsDBStats.Tables(0).Rows.Count - 1).Item("DataSpaceUsed")) / 1024 / 1024, 2)
                dsDBStats.Tables(0).Rows(dsDBStats.Tables(0).Rows.Count - 1).Item("IndexSpaceUsed") = Math.Round(CDbl(dsDBStats.Tables(0).Rows(dsDBStats.Tables(0).Rows.Count - 1).Item("IndexSpaceUsed")) / 1024 / 1024, 2)
                dsDBStats.Tables(0).Rows(dsDBStats.Tables(0).Rows.Count - 1).Item("TableName") = tableName
                dsDBStats.Tables(0).Rows(dsDBStats.Tables(0).Rows.Count - 1).EndEdit()
                dgDBStats.Scroll(CType(6, ScrollDirection))
                ' DoEvents lets the form repaint between tables, so rows appear while the loop is
                ' still running.
                Application.DoEvents()

            Next

            conn.Dispose()

        Catch ex As Exception

            Dim err As New IG_Error With {
                .ErrorDate = Date.Now.ToString,
                .UserName = WC_ApplicationManager.ApplicationInstance.WC_Username,
                .DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog,
                .StackTrace = ex.StackTrace,
                .ErrorMessage = ex.Message
            }
            If ex.InnerException IsNot Nothing Then err.InnerException = ex.InnerException.ToString
            err.FormName = Name
            err.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub lnkGetSumary_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkGetSumary.LinkClicked

        Cursor = Cursors.WaitCursor

        Try

            Dim conn As New IG_Data("")
            conn.ValidateSQLExpression = False

            Dim dataFileSize As Double = 0.0
            Dim dbLogFileSize As Double = 0.0
            Dim websiteFileSize As Double = 0.0
            Dim websiteLogFileSize As Double = 0.0

            ' sp_helpfile returns one row per database file, with size as text such as "2097152
            ' KB". The suffix is removed and the number is divided by 1024 twice, giving 2. The
            ' first row goes to the data size. Each later row overwrites the log size, so only the
            ' last of them is kept.
            conn.OpenDataReader("exec sp_helpfile")
            Dim cnt As Integer = 0
            Do While conn.DataReader.Read
                If cnt = 0 Then
                    dataFileSize = CDbl(conn.DataReader.Item("size").ToString.ToUpper.Replace("KB", "")) / 1024 / 1024
                Else
                    dbLogFileSize = CDbl(conn.DataReader.Item("size").ToString.ToUpper.Replace("KB", "")) / 1024 / 1024
                End If
                cnt += 1
            Loop
            conn.CloseDataReader()

            ' Clears any rows left in the table by the detail link.
            dsDBStats.Tables(0).Clear()

            lblDataFileSize.Text = Math.Round(dataFileSize, 2).ToString & " gig"
            lblDatabaseLogFileSize.Text = Math.Round(dbLogFileSize, 2).ToString & " gig"
            lblDatabaseTotalSize.Text = Math.Round(dataFileSize + dbLogFileSize, 2).ToString & " gig"
            Application.DoEvents()

            ' Both website figures come from the internal service with the same argument: one for
            ' the folder without log files and one for the log folder. DoEvents after each label
            ' lets it update before the next call.
            websiteFileSize = WC_ApplicationManager.ApplicationInstance.WCInternalService().GetWebSiteFolderSizeWithoutLogFilesInGigs("evrator_request")
            lblWebsiteSize.Text = Math.Round(websiteFileSize, 2).ToString & " gig"
            Application.DoEvents()

            websiteLogFileSize = WC_ApplicationManager.ApplicationInstance.WCInternalService().GetWebsiteLogFileFolderSizeInGigs("evrator_request")

            lblWebsiteLogFileSize.Text = Math.Round(websiteLogFileSize, 2).ToString & " gig"
            lblWebsiteTotalSize.Text = Math.Round(websiteFileSize + websiteLogFileSize, 2).ToString & " gig"
            Application.DoEvents()

            ' The grand total adds the four unrounded sizes, so it can differ by a hundredth or
            ' two from the sum of the rounded labels.
            lblTotalSize.Text = Math.Round(dataFileSize + dbLogFileSize + websiteFileSize + websiteLogFileSize, 2).ToString & " gig"

        Catch ex As Exception

            Dim err As New IG_Error With {
                .ErrorDate = Date.Now.ToString,
                .UserName = WC_ApplicationManager.ApplicationInstance.WC_Username,
                .DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog,
                .StackTrace = ex.StackTrace,
                .ErrorMessage = ex.Message
            }
            If ex.InnerException IsNot Nothing Then err.InnerException = ex.InnerException.ToString
            err.FormName = Name
            err.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Cursor = Cursors.Default

    End Sub

End Class
