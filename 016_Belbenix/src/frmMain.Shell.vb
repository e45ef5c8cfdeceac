Imports System.ComponentModel

''' <summary>
''' The main window's own events: loading the My Navigation bar on BackgroundWorker1, closing only when no
''' background process is running (the window is a tab of the WPF shell, see ShowInSelvaTix), and collapsing/expanding the My Navigation panel.
''' </summary>
Partial Public Class frmMain

    Private mint_NavigationExpandedWidth As Integer = 0

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim objWebUtilities As New IG_WebUtilities
        mstr_WebsiteRootFolder = objWebUtilities.GetWebsiteRootFolder()

        ' The quick task bar is filled on the worker; GetCommonTaskItems hands itself back to the UI thread.
        mint_BackgroundProcessId = IG_BackgroundProcess.BackgroundProcessAdd("Loading My Navigation")
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        GetCommonTaskItems()
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        IG_BackgroundProcess.BackgroundProcessRemove(mint_BackgroundProcessId)
        If e.Error IsNot Nothing Then
            MessageBox.Show("Error loading My Navigation" & vbNewLine & vbNewLine & e.Error.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing
        ' Background processes started from this window (My Navigation loading among them) must finish first.
        If IG_BackgroundProcess.BackgroundProcessIsRunning() Then
            MessageBox.Show("A background process is running.  Please wait for it to complete before closing." & vbNewLine & IG_BackgroundProcess.GetBackgroundProcessesRunningNames(), "Closing notification", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Cancel = True
        End If
    End Sub

    Private Sub frmMain_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        ' Detach the quick task buttons that GetCommonTaskItems joined to this window.
        For Each item As ToolStripItem In toolstripCommonTasks.Items
            RemoveHandler item.Click, AddressOf CommonTaskItem_Click
        Next
    End Sub

    ''' <summary>
    ''' "&lt;&lt;" shrinks the My Navigation panel to its vertical caption; "&gt;&gt;" restores it.
    ''' </summary>
    Private Sub cmdMyNavigationView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMyNavigationView.Click
        Dim bol_Collapse As Boolean = (cmdMyNavigationView.Text = "<<")
        If bol_Collapse Then
            mint_NavigationExpandedWidth = pnlCommonTasks.Width
            pnlCommonTasks.Width = picboxMyNavigationVert.Right + cmdMyNavigationView.Width + 4
            cmdMyNavigationView.Text = ">>"
        Else
            pnlCommonTasks.Width = mint_NavigationExpandedWidth
            cmdMyNavigationView.Text = "<<"
        End If
        picboxMyNavigationVert.Visible = bol_Collapse
        picboxMyNavigationHor.Visible = Not bol_Collapse
        lnkRefreshMyNavigation.Visible = Not bol_Collapse
        SplitContainer1.Visible = Not bol_Collapse
    End Sub

    Private Sub OnlinePaymentHoldingTankToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OnlinePaymentHoldingTankToolStripMenuItem.Click
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmPaymentsHT, False, "", "")
    End Sub

    Private Sub ImportProfileDataFromExcelToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImportProfileDataFromExcelToolStripMenuItem.Click
        WC_WindowsFormApplication.GetWPFApplicationHelperObject().AddWorkspaceTab(New frmExcelImport, False, "", "")
    End Sub

End Class
