Imports Belbenix.Belbenix_Setup

Public Class frmMailMergeDownload

    Private Sub frmReportDownload_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetSetUp()
    End Sub

    ''' <summary>
    ''' Disposed when closed, so a new instance is needed each time it is shown.
    ''' </summary>
    Private Sub frmReportDownload_Close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Closed
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Shared form defaults are applied before the file list is loaded.
    ''' </summary>
    Private Sub GetSetUp()
        Dim ofs As New FormSetUp()
        ofs.ApplyDefaults(Me)
        GetFiles()
    End Sub

    Private Sub GetFiles()
        Try
        Catch ex As Exception
            Throw (ex)
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDownload.Click
        If MessageBox.Show("Are you sure you want to download these reports?  Based on your internet connection speed this may take a while", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
