' A dialog for choosing a Crystal-style .rpt file, editing its title, subject, author, keywords
' and comments, writing those fields back into the file and then uploading the file through a
' file-system API client. Choosing a file sets the path text box, whose change handler reads the
' file's current metadata into the edit fields. The upload handler validates the path, checks that
' no other process holds the file, saves the edited metadata and only then uploads. The client's
' local root path is set on load, before any upload can run, and the form closes after every
' upload attempt.
Imports BelreNo
Imports System.IO
Imports System.Web.Services.Protocols

Public Class frmReportsUpload
    ''' <summary>
    ''' Shared by the Load handler, which sets its local root path, and the upload handler, which
    ''' sends the file.
    ''' </summary>
    Private _apiFileSystemClient As New SyvaLio.FileSystem.FileSystemClient

    Private Sub frmReportsUpload_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim oApplicationDefaultObj As New FormSetUp
        oApplicationDefaultObj.ApplyDefaults(Me)

        ' WebApiClient is initiated to receive calls from the WC_Server Application.  Set the RootPath to our WC_ApplicationInstance.WEBROOTLOCAL, which is 'the WC_Server application directory (e.g. c:\Belbenix_ASP\WC_Server)
        _apiFileSystemClient.SetLocalPathCALLANIXRoot(WC_ApplicationManager.ApplicationInstance.WebRootLocalPath)

        GetMenuTitles()
    End Sub

    Private Sub frmReportsUpload_Close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed

    End Sub

    Private Sub cmdLookUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLookUp.Click
        OpenFileDialog1.Filter = "Report files (*.rpt)|*.rpt|All files (*.*)|*.*"
        OpenFileDialog1.Multiselect = False
        ' The dialog opens in the Reports\Custom folder beneath the application's startup
        ' directory.
        OpenFileDialog1.InitialDirectory = Application.StartupPath.ToString() + "\Reports\Custom"
        OpenFileDialog1.ShowDialog()
    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        ' Assigning the path raises txtReportPath_TextChanged, which fills the metadata fields
        ' from the chosen file.
        Me.txtReportPath.Text = OpenFileDialog1.FileName
    End Sub

    Private Sub cmdUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpload.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            Dim oSelectedFile As New FileInfo(txtReportPath.Text)

            ' Or evaluates both sides, and Extension comes from the path string, so a missing file
            ' raises no error here. For example, "Sales.RPT" lowercases to ".rpt" and passes. An
            ' empty path makes the FileInfo constructor above throw, so that case goes to the
            ' general Catch instead.
            If Not oSelectedFile.Exists Or (Not oSelectedFile.Extension.ToLower() = ".rpt") Then
                MessageBox.Show("Please select a valid .rpt file", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim sDBname = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            Dim sReportname As String
            sReportname = oSelectedFile.FullName

            Try
                'Fails if the report is still open elsewhere, e.g. in the report designer.
                Dim fs As FileStream = File.Open(sReportname, FileMode.Open, FileAccess.Read, FileShare.None)
                ' The stream is only a probe for an exclusive lock. Closing it at once frees the
                ' file for the metadata save and the upload.
                fs.Close()
            Catch ex As Exception
                MessageBox.Show("The selected .rpt file is in use.  Please close it and retry the upload.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End Try

            ' Metadata is written into the file before the upload so the uploaded copy carries the
            ' edited fields. If this throws, the upload is skipped and the outer Catch logs the
            ' error.
            SaveReportMetaData()

            _apiFileSystemClient.UploadCustomReportFile(sReportname)

            MessageBox.Show("Report uploaded", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch webEx As System.Net.WebException
            ' VB uses the first Catch whose type matches, so network failures are handled here and
            ' every other exception falls through to the general block below.
            Dim err As New IG_Error
            err.ErrorDate = DateTime.Now.ToString()
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = webEx.StackTrace
            err.ErrorMessage = webEx.Message
            If Not webEx.InnerException Is Nothing Then
                err.InnerException = webEx.InnerException.ToString
            End If
            err.FormName = Name
            err.RecordError()
            ' The two CR/LF pairs put a blank line between the fixed text and the exception
            ' message.
            MessageBox.Show("An error occured while trying to upload your report file to the designated web server:  " & Chr(13) & Chr(10) & Chr(13) & Chr(10) & webEx.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = DateTime.Now.ToString()
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If
            err.FormName = Name
            err.RecordError()
            MessageBox.Show("An error occured while trying to upload your report file to the designated web server:  " & Chr(13) & Chr(10) & Chr(13) & Chr(10) & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' Finally also runs on the Exit Sub paths above, so the form closes even after a
            ' failed validation or a locked-file message.
            Me.Close()
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub txtReportPath_TextChanged(sender As Object, e As EventArgs) Handles txtReportPath.TextChanged
        Me.Cursor = Cursors.WaitCursor
        ' Disabling the form blocks user input while DoEvents pumps messages during the load.
        Me.Enabled = False

        Dim oProgress As New IG_ProgressBar
        oProgress.ShowProgressBar()

        Try
            ' A blank or whitespace-only path loads nothing, which leaves the current field values
            ' unchanged.
            If txtReportPath.Text.Trim = "" Then
                'Do Nothing
            Else
                Dim ReportMetaObj As New IG_ReportMeta

                Dim oSelectedFile As New FileInfo(txtReportPath.Text.Trim)
                If oSelectedFile.Exists Then

                    ' Lets the progress bar repaint before the metadata read, which may take a
                    ' moment.
                    Application.DoEvents()
                    ReportMetaObj.AddReportMetaDataRow(oSelectedFile, True)
                    ' Reads the first row of the first table, which AddReportMetaDataRow is
                    ' expected to have just added.
                    Dim ReportMetaRow As dsReportMeta.ReportMetaRow = ReportMetaObj.ReportMetaDataset.Tables(0).Rows(0)

                    txtTitle.Text = ReportMetaRow.Title
                    ddSubject.Text = ReportMetaRow.Subject
                    txtAuthor.Text = ReportMetaRow.Author
                    txtKeywords.Text = ReportMetaRow.Keywords
                    txtComments.Text = ReportMetaRow.Comments
                    Application.DoEvents()
                End If


                ReportMetaObj.Dispose()

            End If
        Catch ex As Exception
            ' Do nothing, just skip metadata load.
        End Try


        ' Every exception is swallowed above, so these lines are reached each time and the form is
        ' always re-enabled.
        Me.Enabled = True
        oProgress.CloseProgressBar()
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub SaveReportMetaData()
        Try
            If txtReportPath.Text.Trim = "" Then
                'Do Nothing
            Else
                Dim ReportMetaObj As New IG_ReportMeta
                Dim oSelectedFile As New FileInfo(txtReportPath.Text.Trim)
                If oSelectedFile.Exists Then

                    'Create New Meta Row
                    Dim rptMetaData As New dsReportMeta.ReportMetaDataTable
                    ' The row is never added to its table; it only carries the field values to
                    ' SaveReportSummaryInformation.
                    Dim rptMetaRow As dsReportMeta.ReportMetaRow = rptMetaData.NewReportMetaRow
                    rptMetaRow.Title = txtTitle.Text
                    rptMetaRow.Subject = ddSubject.Text
                    rptMetaRow.Author = txtAuthor.Text
                    rptMetaRow.Keywords = txtKeywords.Text
                    rptMetaRow.Comments = txtComments.Text

                    ' Writes the untrimmed field values into the report file's own summary
                    ' information.
                    ReportMetaObj.SaveReportSummaryInformation(oSelectedFile.FullName, rptMetaRow)

                    ' Then records the trimmed values in the local reports metadata XML, keyed by
                    ' the file's full path.
                    ReportMetaObj.UpdateLocalReportsMetaXMLRow(oSelectedFile.FullName, txtComments.Text.Trim, txtKeywords.Text.Trim, txtTitle.Text.Trim, txtAuthor.Text.Trim, ddSubject.Text.Trim, True)

                End If

                ReportMetaObj.Dispose()
            End If
        Catch ex As Exception
            ' Passes the failure up to cmdUpload_Click, whose handlers log it and stop the upload.
            Throw ex
        End Try

    End Sub

    Private Sub GetMenuTitles()
    End Sub
End Class
