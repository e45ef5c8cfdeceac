' Lists and downloads report files from a remote folder through one FileSystemClient, whose local
' root is set from WebRootLocalPath in Load. Get List shows the folder's .rpt files, all checked.
' Download copies each checked file into the Reports folder under StartupPath, then rebuilds the
' report meta data once and closes. Both actions send exceptions through RecordError, which logs
' them and shows the message.
Imports BelreNo

''' <summary>
''' Downloads the latest report files (.rpt) from a folder of the web site's file system (through the web
''' API's FileSystemClient, as frmReportsUpload uploads custom reports) into the program's Reports folder,
''' then rebuilds the reports' meta data (IG_ReportMeta) so the menus show the new ones.
''' </summary>
Public Class frmReportDownload
    Inherits WC_WindowsForm

    ''' <summary>
    ''' One client per form; Load must set its root before the list or download handlers use it.
    ''' </summary>
    Private _apiFileSystemClient As New SyvaLio.FileSystem.FileSystemClient

    Private Sub frmReportDownload_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        _apiFileSystemClient.SetLocalPathCALLANIXRoot(WC_ApplicationManager.ApplicationInstance.WebRootLocalPath)
    End Sub

    Private Sub cmdGetList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetList.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            lstReports.Items.Clear()
            For Each item As TeltaTia.File.WC_FileSystemItem In _apiFileSystemClient.GetCALLANIXFileSystemItems(txtRemoteFolder.Text.Trim)
                ' Directories are skipped and the extension is compared in lower case: "Sales.RPT"
                ' passes, while "sales.rpt.bak" has the extension ".bak" and is left out.
                If Not item.IsDirectory AndAlso IO.Path.GetExtension(item.ItemName).ToLower = ".rpt" Then
                    lstReports.Items.Add(item.ItemName, True)
                End If
            Next
            ' Also reached when the folder holds only subfolders or other file types.
            If lstReports.Items.Count = 0 Then
                MessageBox.Show("There are no reports in that folder.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            RecordError(ex)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDownload.Click
        If lstReports.CheckedItems.Count = 0 Then
            MessageBox.Show("Please check 1 or more reports to download.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim str_ReportsPath As String = Application.StartupPath & "\Reports"
            ' CreateDirectory does nothing when the folder already exists, so repeat downloads do
            ' not fail here.
            IO.Directory.CreateDirectory(str_ReportsPath)
            For Each str_Report As String In lstReports.CheckedItems
                ' The folder box is read again here, so editing it after listing changes where the
                ' files are fetched from; each file keeps its remote name locally.
                _apiFileSystemClient.DownloadCALLANIXFile(txtRemoteFolder.Text.Trim & "\" & str_Report, str_ReportsPath & "\" & str_Report)
            Next
            Dim objReportMeta As New IG_ReportMeta
            ' Runs only after every download has finished, so the rebuild sees all the new files.
            objReportMeta.GetReportsMetaDataSet(True)
            MessageBox.Show(lstReports.CheckedItems.Count.ToString & " report(s) downloaded.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        Catch ex As Exception
            ' A failure partway leaves the files already downloaded in place, skips the rebuild
            ' and keeps the form open.
            RecordError(ex)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub RecordError(ByVal ex As Exception)
        Dim ierr As New IG_Error
        ierr.ErrorDate = DateTime.Now.ToString
        ierr.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
        ierr.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
        ierr.StackTrace = ex.StackTrace
        ierr.ErrorMessage = ex.Message
        If ex.InnerException IsNot Nothing Then ierr.InnerException = ex.InnerException.ToString
        ierr.FormName = Me.Name
        ierr.RecordError()
        MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

End Class
