' Lists the application files of a chosen release channel and downloads them all into a folder.
' The drop-down index picks the channel both when GetFiles fills _files and binds it to the grid,
' and when the update button downloads each entry of that same list, highlighting its grid row by
' position. Every target path passes through GetSavePath, which keeps files inside the chosen
' folder.
Imports System.Windows.Forms
Imports TeltaTia.Update
Imports SyvaLio.Update

Public Class frmApplicationFileUpdate

    Private _webApiClient = New ApplicationFileUpdateClient()

    Private _files = New List(Of WC_EvratorApplicationFileDto)

    Private Sub frmApplicationFileUpdate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim setUp As New FormSetUp
            setUp.ApplyDefaults(Me)
            ' GetFiles reads this index, so it must be set before the list is loaded.
            ddFileVersion.SelectedIndex = 0
            GetFiles()
            txtFolder.Text = System.IO.Path.GetTempPath

        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub GetFiles()
        ' Indexes 0, 1 and 2 map to release, beta and alpha; any other index keeps the previous
        ' list.
        Select Case ddFileVersion.SelectedIndex
            Case 0
                _files = _webApiClient.GetReleaseApplicationFiles
            Case 1
                _files = _webApiClient.GetBetaApplicationFiles
            Case 2
                _files = _webApiClient.GetAlphaApplicationFiles
        End Select
        dgFiles.DataSource = _files
    End Sub

    Private Sub btnChangeFolder_Click(sender As Object, e As EventArgs) Handles btnChangeFolder.Click
        Dim result As DialogResult = FolderBrowserDialog1.ShowDialog()

        If result = Windows.Forms.DialogResult.OK Then
            txtFolder.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim cnt As Integer = 0
            ' Grid row cnt is assumed to match the same position in _files, since the grid is
            ' bound to that list; the first failed download ends the loop and skips the remaining
            ' files.
            For Each row In _files
                dgFiles.ClearSelection()
                dgFiles.Rows(cnt).Selected = True

                Dim saveAs = GetSavePath(txtFolder.Text, row.FileName)
                Select Case ddFileVersion.SelectedIndex
                    Case 0
                        _webApiClient.DownloadReleaseApplicationFile(row.UrlRouteSafeFileName, saveAs)
                    Case 1
                        _webApiClient.DownloadBetaApplicationFile(row.UrlRouteSafeFileName, saveAs)
                    Case 2
                        _webApiClient.DownloadAlphaApplicationFile(row.UrlRouteSafeFileName, saveAs)
                End Select
                cnt += 1
            Next
            MessageBox.Show("Download Complete.", "Message", MessageBoxButtons.OK)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Resolves fileName under folder and throws if the result lies outside it. Example: folder
    ''' C:\Temp with ..\x.dll resolves to C:\x.dll, which lacks the prefix C:\Temp\ and is refused.
    ''' The added trailing separator keeps a sibling such as C:\TempX from passing the prefix test,
    ''' and an empty folder resolves against the current directory.
    ''' </summary>
    Private Shared Function GetSavePath(folder As String, fileName As String) As String
        Dim baseFull = System.IO.Path.GetFullPath(If(String.IsNullOrEmpty(folder), ".", folder))
        If Not baseFull.EndsWith(System.IO.Path.DirectorySeparatorChar.ToString()) Then
            baseFull &= System.IO.Path.DirectorySeparatorChar
        End If
        Dim full = System.IO.Path.GetFullPath(System.IO.Path.Combine(baseFull, fileName))
        If Not full.StartsWith(baseFull, StringComparison.OrdinalIgnoreCase) Then
            Throw New InvalidOperationException("Invalid file name: " & fileName)
        End If
        Return full
    End Function

    ''' <summary>
    ''' Reloading on each channel change keeps _files matching the channel the update button
    ''' downloads from.
    ''' </summary>
    Private Sub ddFileVersion_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddFileVersion.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            GetFiles()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
End Class
