Imports System.Drawing.Imaging

''' <summary>
''' The main window's quick task bar (My Navigation) and its screen shot command.
''' </summary>
Partial Public Class frmMain

    ''' <summary>
    ''' Fills the quick task bar with one button per quick task (IG_QuickTask.GetAllQuickTasks); a click
    ''' runs the task (IG_QuickTask.ExecuteQuickTask). Safe to call from a worker thread.
    ''' </summary>
    Private Sub GetCommonTaskItems()
        If toolstripCommonTasks.InvokeRequired Then
            toolstripCommonTasks.Invoke(New GetCommonTaskItemsDelegate(AddressOf GetCommonTaskItems))
            Exit Sub
        End If
        toolstripCommonTasks.Items.Clear()
        Dim objQuickTask As New IG_QuickTask
        For Each sQuickTaskName As String In objQuickTask.GetAllQuickTasks()
            Dim item As New ToolStripButton(sQuickTaskName)
            AddHandler item.Click, AddressOf CommonTaskItem_Click
            toolstripCommonTasks.Items.Add(item)
        Next
    End Sub

    Private Sub CommonTaskItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim objQuickTask As New IG_QuickTask
        objQuickTask.ExecuteQuickTask(CType(sender, ToolStripItem).Text, Me)
    End Sub

    ''' <summary>
    ''' Saves a picture of the screen the main window is on to the desktop (PNG, named by date and time)
    ''' and, when asked, tells the user where it is.
    ''' </summary>
    Private Sub GetScreenShot(ByVal ShowMessage As Boolean)
        Dim bounds As Rectangle = Screen.FromControl(Me).Bounds
        Using bmp As New Bitmap(bounds.Width, bounds.Height)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.CopyFromScreen(bounds.Location, Point.Empty, bounds.Size)
            End Using
            Dim str_File As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Desktop), "ScreenShot " & DateTime.Now.ToString("yyyy-MM-dd HHmmss") & ".png")
            bmp.Save(str_File, ImageFormat.Png)
            If ShowMessage Then
                MessageBox.Show("The screen shot was saved to " & str_File, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End Using
    End Sub

End Class
