' Shows the mail merge templates stored under the remote MailMerge folder and copies them into the
' program's own MailMerge folder. GetFiles runs on load, points the client at the web root path
' and lists only files, not directories. The download button then reads names back from that list,
' so only what was listed is fetched.
Imports Belbenix.Belbenix_Setup
Imports BelreNo

''' <summary>
''' Lists the mail merge templates kept in the MailMerge folder of the web site's file system (through the web API's
''' FileSystemClient, as frmReportDownload does for reports) and downloads them into the program's MailMerge folder,
''' beside the merge data files that frmMailMerge writes.
''' </summary>
Public Class frmMailMergeDownload

    Private Const RemoteTemplatesFolder As String = "MailMerge"

    ''' <summary>
    ''' One client is kept for the form's life, so the root set in GetFiles still applies when
    ''' cmdDownload_Click downloads.
    ''' </summary>
    Private _apiFileSystemClient As New SyvaLio.FileSystem.FileSystemClient

    Private Sub frmReportDownload_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetSetUp()
    End Sub

    Private Sub frmReportDownload_Close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Closed
        Me.Dispose()
    End Sub

    Private Sub GetSetUp()
        Dim ofs As New FormSetUp()
        ofs.ApplyDefaults(Me)
        GetFiles()
    End Sub

    Private Sub GetFiles()
        Try
            _apiFileSystemClient.SetLocalPathCALLANIXRoot(WC_ApplicationManager.ApplicationInstance.WebRootLocalPath)
            lstFiles.Items.Clear()
            For Each item As TeltaTia.File.WC_FileSystemItem In _apiFileSystemClient.GetCALLANIXFileSystemItems(RemoteTemplatesFolder)
                If Not item.IsDirectory Then lstFiles.Items.Add(item.ItemName)
            Next
            lblCount.Text = lstFiles.Items.Count.ToString
        Catch ex As Exception
            Throw (ex)
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDownload.Click
        ' The dialog result's text is compared with "Yes", so any other answer downloads nothing.
        If MessageBox.Show("Are you sure you want to download these reports?  Based on your internet connection speed this may take a while", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            Me.Cursor = Cursors.WaitCursor
            Dim str_TemplatesPath As String = Application.StartupPath & "\MailMerge"
            IO.Directory.CreateDirectory(str_TemplatesPath)
            ' Sized to the file count so the bar is full after the last download.
            ProgressBar1.Maximum = lstFiles.Items.Count
            ProgressBar1.Value = 0
            For Each str_File As String In lstFiles.Items
                ' Each file keeps its remote name and overwrites any local copy of that name in
                ' the destination folder.
                _apiFileSystemClient.DownloadCALLANIXFile(RemoteTemplatesFolder & "\" & str_File, str_TemplatesPath & "\" & str_File)
                ProgressBar1.Value += 1
            Next
            Me.Cursor = Cursors.Default
            MessageBox.Show(lstFiles.Items.Count.ToString & " template(s) downloaded to " & str_TemplatesPath, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
