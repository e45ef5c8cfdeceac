' Lets the user browse, search, edit, save, run and open for design the metadata of report files,
' held in a dsReportMeta dataset that an IG_ReportMeta object builds or reads from an XML file. On
' load the form checks that XML file: it offers to build it when missing, or to rebuild it when it
' is more than 60 days old; otherwise it loads it as is. Every load or rebuild goes through
' BindReportsMetaData, which starts BackgroundWorker1. DoWork stores the dataset in
' mobj_ReportsMeta, progress events update lblStatus, and RunWorkerCompleted binds a copy of that
' dataset to DsReportMetaBindingSource. Search, save, run and edit all work from that binding
' source's current row or filter.
Imports Xceed.Grid
Imports System.Xml
Imports System.ComponentModel
Imports BelreNo

Public Class frmReportExplorer
    Inherits WC_WindowsForm


    ''' <summary>
    ''' Declared WithEvents so BuildMetaDataForReportEventHandler can handle its
    ''' BuildingMetaDataForReport event; it also supplies the XML path used both on load and on
    ''' save.
    ''' </summary>
    Private WithEvents mobj_ReportMeta As New IG_ReportMeta
    ''' <summary>
    ''' Written by DoWork and read by RunWorkerCompleted; the two handlers share the dataset only
    ''' through this field.
    ''' </summary>
    Private mobj_ReportsMeta As dsReportMeta

    ''' <summary>
    ''' Fills the search field list before anything else, then picks one of three paths from the
    ''' state of the metadata XML file.
    ''' </summary>
    Private Sub frmReportExplorer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim objFormSetUp As New FormSetUp
            objFormSetUp.ApplyDefaults(Me)

            GetSearchFields()
            GetMenuTitles()

            ' At index 0 the search adds no Custom clause, so all reports are searched whether
            ' custom or not.
            ddReportClass.SelectedIndex = 0

            ' The three branches are: the file is missing, the file is older than 60 days, or the
            ' file is recent enough to load without a rebuild.
            Dim strFileInfo As New System.IO.FileInfo(mobj_ReportMeta.ReportsMetaXMLFilePath)
            If strFileInfo.Exists = False Then
                lblLastUpdated.Text += ":  Never)"
                Application.DoEvents()

                Dim dg As DialogResult
                dg = MessageBox.Show("The reports meta data file has not yet been created.  Would you like to build it now?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If dg = DialogResult.Yes Then
                    Dim objProgressBar As New IG_ProgressBar
                    objProgressBar.ShowProgressBar()
                    ' BindReportsMetaData only starts the worker and returns, so the date, the
                    ' status reset and the progress bar close that follow run as soon as the
                    ' rebuild has started.
                    BindReportsMetaData(True)

                    lblLastUpdated.Text += ":  " & Now.ToShortDateString & ")"

                    lblStatus.Text = ""

                    objProgressBar.CloseProgressBar()
                End If

            Else


                ' Today() has no time part, while LastWriteTime has one. A file written 61 days
                ' ago gives a date before today, so the user is prompted. A file written exactly
                ' 60 days ago at 10:00 gives today at 10:00, which is not before today's midnight,
                ' so no prompt appears.
                If strFileInfo.LastWriteTime.AddDays(60) < Today() Then
                    Application.DoEvents()
                    Dim dg As DialogResult
                    dg = MessageBox.Show("The reports meta data file has not yet been updated since " & strFileInfo.LastWriteTime.ToShortDateString & ".  Would you like to update it now?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If dg = DialogResult.Yes Then

                        Dim objProgressBar As New IG_ProgressBar
                        objProgressBar.ShowProgressBar()

                        BindReportsMetaData(True)

                        lblLastUpdated.Text += ":  " & Now.ToShortDateString & ")"

                        lblStatus.Text = ""

                        objProgressBar.CloseProgressBar()

                    Else

                        ' Declining the update still loads the existing file, because False tells
                        ' the worker not to force a refresh.
                        BindReportsMetaData(False)

                        lblLastUpdated.Text += ":  " & strFileInfo.LastWriteTime.ToShortDateString & ")"

                    End If

                Else 'No need to regen new meta data

                    Application.DoEvents()
                    BindReportsMetaData(False)

                    lblLastUpdated.Text += ":  " & strFileInfo.LastWriteTime.ToShortDateString & ")"


                End If


            End If

        Catch ex As Exception

            ' Each handler on the form uses this same error pattern. It records the time, user,
            ' catalog, stack, message, any inner exception and the form name through IG_Error,
            ' then shows the message.
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

        End Try
    End Sub

    Private Sub frmReportExplorer_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        Try


        Catch ex As Exception

            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

        End Try

    End Sub

    Private Sub GetMenuTitles()


    End Sub

    ''' <summary>
    ''' Each row is a display name and a field name. The field name goes straight into the binding
    ''' source filter, so it must match a column of the report metadata table.
    ''' </summary>
    Private Sub GetSearchFields()
        Try

            ' Clearing the dataset first means a second call cannot add duplicate entries to the
            ' list.
            dsSearchFields.Clear()
            dsSearchFields.Tables(0).Rows.Add("Keywords", "Keywords")
            dsSearchFields.Tables(0).Rows.Add("Comments", "Comments")
            dsSearchFields.Tables(0).Rows.Add("Menu Title", "Title")
            dsSearchFields.Tables(0).Rows.Add("File Name", "FileName")
            dsSearchFields.Tables(0).Rows.Add("File Path", "FilePath")
            dsSearchFields.Tables(0).Rows.Add("Parameters", "Parameters")
            dsSearchFields.Tables(0).Rows.Add("Sort By", "SortBy")
            dsSearchFields.Tables(0).Rows.Add("Group By", "GroupBy")
            dsSearchFields.Tables(0).Rows.Add("Record Selection", "RecordSelectionFormula")
            dsSearchFields.Tables(0).Rows.Add("Group Selection", "GroupSelectionFormula")
            dsSearchFields.Tables(0).Rows.Add("Database Tables", "SourceDataTables")
            dsSearchFields.Tables(0).Rows.Add("SQL Statement", "SQL")

            ddSearchField.DataSource = dsSearchFields.Tables(0)
            ddSearchField.DisplayMember = "DisplayName"
            ddSearchField.ValueMember = "FieldName"

        Catch ex As Exception
            ' Failures here go up to the load handler's catch, which records them.
            Throw ex
        End Try
    End Sub

    Private Sub lnkRebuildMeta_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkRebuildMeta.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        ' The link stays disabled until RunWorkerCompleted turns it back on, because only one
        ' worker run can be active at a time.
        lnkRebuildMeta.Enabled = False

        Try


            ' True forces DoWork to regenerate the metadata rather than read the saved file.
            BackgroundWorker1.RunWorkerAsync(True)

        Catch ex As Exception

            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

        End Try
        ' The cursor is reset at once because RunWorkerAsync returns before the work is done.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub lnkCancel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' Only asks the worker to cancel when a run is active, then makes the rebuild link usable
        ' again.
        If BackgroundWorker1.IsBusy Then BackgroundWorker1.CancelAsync()


        lnkRebuildMeta.Enabled = True
    End Sub


    ''' <summary>
    ''' ForceRefresh becomes the worker argument, which DoWork reads back with CBool. RunWorkerAsync
    ''' throws InvalidOperationException if the worker is already busy.
    ''' </summary>
    Public Sub BindReportsMetaData(ByVal ForceRefresh As Boolean)

        BackgroundWorker1.RunWorkerAsync(ForceRefresh)

    End Sub


    ''' <summary>
    ''' When IG_ReportMeta raises this event while DoWork is running, ReportProgress passes the
    ''' report name to the UI thread as UserState. The percentage is always 0 because only the name
    ''' is shown.
    ''' </summary>
    Public Sub BuildMetaDataForReportEventHandler(ByVal ReportName As String) Handles mobj_ReportMeta.BuildingMetaDataForReport

        Try

            BackgroundWorker1.ReportProgress(0, ReportName)

        Catch ex As Exception

            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

        End Try


    End Sub

    ''' <summary>
    ''' Runs on a worker thread. The result goes into the shared field instead of e.Result, so
    ''' RunWorkerCompleted must read it from there.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Try

            mobj_ReportsMeta = New Belbenix.dsReportMeta
            mobj_ReportsMeta = mobj_ReportMeta.GetReportsMetaDataSet(CBool(e.Argument))

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub BackgroundWorker1_ProgressReported(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged

        ' UserState is the report name passed in by BuildMetaDataForReportEventHandler.
        lblStatus.Text = "Building meta information for " & e.UserState.ToString
        Application.DoEvents()

    End Sub


    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted

        ' Binding a copy means edits in the grid and the later save work on this copy, not on
        ' mobj_ReportsMeta. Rows are sorted by file name.
        Dim objDS As dsReportMeta = mobj_ReportsMeta.Copy
        DsReportMetaBindingSource.DataSource = objDS
        DsReportMetaBindingSource.DataMember = objDS.Tables(0).TableName
        DsReportMetaBindingSource.Sort = "FileName"
        lblStatus.Text = ""

        ' Turns the rebuild link back on after it was disabled when the rebuild started.
        lnkRebuildMeta.Enabled = True


    End Sub

    ''' <summary>
    ''' Saves the current row after the user confirms. The summary goes to the report file and then
    ''' the whole bound dataset is written to the metadata XML file.
    ''' </summary>
    Private Sub lnkSave_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSave.LinkClicked

        Me.Cursor = Cursors.WaitCursor
        Try

            Dim dg As DialogResult
            dg = MessageBox.Show("Are you sure you want to save the changes to this reports meta information?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If dg = DialogResult.Yes Then


                'Mark the data row as updated
                Dim objDR As dsReportMeta.ReportMetaRow = CType(DsReportMetaBindingSource.Current, DataRowView).Row
                ' DateChanged is set before EndEdit so that the timestamp is committed along with
                ' the user's pending edits.
                objDR("DateChanged") = Date.Now()
                DsReportMetaBindingSource.EndEdit()

                ' Passes the trimmed path from the text box together with the edited row.
                mobj_ReportMeta.SaveReportSummaryInformation(txtFilePath.Text.Trim, objDR)

                'Save dataset changes to xml file
                Dim objDsReportMeta As dsReportMeta = DsReportMetaBindingSource.DataSource
                ' Every row of the bound copy is written, not just the current one. Because this
                ' rewrites the file that the load handler checks, it also restarts the 60-day age
                ' count.
                objDsReportMeta.WriteXml(mobj_ReportMeta.ReportsMetaXMLFilePath)

            End If
        Catch ex As Exception

            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

        End Try

        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' An empty search box removes the filter whatever report class is selected. Otherwise it
    ''' builds a LIKE filter on the chosen column, with an optional Custom clause.
    ''' </summary>
    Private Sub lnkSearch_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSearch.LinkClicked
        Me.Cursor = Cursors.WaitCursor

        Try

            If txtSearch.Text = "" Then
                DsReportMetaBindingSource.Filter = ""
            Else
                Dim strAdditional As String = ""
                ' Index 1 keeps only custom reports and index 2 keeps only non-custom ones; any
                ' other index adds no clause.
                If ddReportClass.SelectedIndex = 1 Then strAdditional = " AND Custom = 1 "
                If ddReportClass.SelectedIndex = 2 Then strAdditional = " AND Custom = 0 "

                ' Single quotes are doubled so the filter text stays one literal. For example,
                ' field Keywords, text O'Brien and class index 1 give: Keywords LIKE '*O''Brien*'
                ' AND Custom = 1.
                DsReportMetaBindingSource.Filter = CType(ddSearchField.SelectedItem, System.Data.DataRowView).Item("FieldName").ToString & " LIKE '*" & txtSearch.Text.Trim.Replace("'", "''") & "*' " & strAdditional

            End If

        Catch ex As Exception

            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

        End Try

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Empties the search box and removes the filter, so every row in the bound copy shows again.
    ''' </summary>
    Private Sub lnkClear_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkClear.LinkClicked
        Try
            txtSearch.Text = ""
            DsReportMetaBindingSource.Filter = ""

        Catch ex As Exception

            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

        End Try
    End Sub

    ''' <summary>
    ''' Runs whatever path is in the file path text box; all the other viewer arguments are fixed
    ''' values.
    ''' </summary>
    Private Sub lnkRunReport_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkRunReport.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim strFileName As String = txtFilePath.Text
            WC_WindowsFormApplication.GetWPFCommandObject().Report_ViewReport(strFileName, "", False, 0, False, False, True)

        Catch ex As Exception

            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

        End Try


        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the report at the path in the file path text box in the report designer.
    ''' </summary>
    Private Sub lnkEdit_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkEdit.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        Try
            WC_WindowsFormApplication.GetWPFCommandObject().Report_ReportDesignerEditReport(txtFilePath.Text)

        Catch ex As Exception

            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

        End Try


        Me.Cursor = Cursors.Default
    End Sub

End Class
