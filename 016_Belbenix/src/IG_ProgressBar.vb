''' <summary>
''' Launches the external WC_ProgressBar.exe from the application's startup folder and later
''' terminates it. ShowProgressBar records the started process ID in mint_ProcessID, and
''' CloseProgressBar uses that ID to choose between killing one process and killing every process
''' with that name.
''' </summary>
Public Class IG_ProgressBar
    ''' <summary>
    ''' Zero means no specific process is tracked, which makes CloseProgressBar kill all
    ''' WC_ProgressBar processes.
    ''' </summary>
    Private mint_ProcessID As Integer = 0

    Public Sub New()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub
    Public Sub ShowProgressBar()
        Try
            Dim strFilePath As String = System.Windows.Forms.Application.StartupPath & "\WC_ProgressBar.exe"
            Dim fi As New System.IO.FileInfo(strFilePath)
            ' If the executable is missing, nothing starts and mint_ProcessID keeps its previous
            ' value.
            If fi.Exists Then
                If System.Environment.OSVersion().Platform = PlatformID.Win32Windows Then
                    System.Diagnostics.Process.Start(strFilePath)
                    mint_ProcessID = 0
                Else
                    Dim p As System.Diagnostics.Process
                    p = System.Diagnostics.Process.Start(strFilePath)
                    mint_ProcessID = p.Id
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Public Sub CloseProgressBar()
        Try
            If mint_ProcessID = 0 Then
                Dim p As System.Diagnostics.Process
                Dim arrP() As System.Diagnostics.Process
                arrP = System.Diagnostics.Process.GetProcessesByName("WC_ProgressBar")
                For Each p In arrP
                    p.Kill()
                Next
            Else
                ' If that process has already exited, GetProcessById throws and the exception is
                ' rethrown to the caller.
                Dim p As System.Diagnostics.Process = System.Diagnostics.Process.GetProcessById(mint_ProcessID)
                p.Kill()
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
