' Opens child windows and web pages from the main window's menu and shows quick-entry tasks. Form
' items create a child form, maximize it, attach it to this window as an MDI child, and call
' ShowInSelvaTix. Web items build a URL from a root held on the shared WC_ApplicationManager
' instance and hand it to the shell. Each handler sets the wait cursor first and restores the
' default cursor last. Failures in the guarded handlers are logged through IG_Error and then shown
' in a message box.
Imports BelreNo
Imports WelviNo
Imports TelviTo
Imports VelvoLin
Imports TeltaTia
Imports Telerik.Windows.Controls
Imports paypal_base.PayPal_Base

Partial Public Class frmMain
    Inherits WC_WindowsForm

#Region "MODULE LEVEL DELEGATES AND HANDLERS"

#End Region

#Region "PRIVATE METHODS"

    ''' <summary>
    ''' View entered quick task in a tab
    ''' </summary>
    Private Sub ViewQuickTask()
        Me.Cursor = Cursors.WaitCursor

        Try
            ' Blank or all-space input skips parsing and falls straight through to resetting the
            ' prompt text.
            If txtQuickTaskId.Text.Trim <> "" Then
                Dim task As New IG_Task
                Dim myid As String
                ' Each comma-separated piece is handled on its own, so "12, abc, 7" adds tasks 12
                ' and 7 and skips "abc".
                For Each myid In IG_ArrayListHelper.ConvertCommaSeperatedStringToArrayList(txtQuickTaskId.Text.Trim, False)
                    ' IsNumeric also accepts decimals, which CInt rounds (banker's rounding), so
                    ' "3.5" opens task 4. A value too large for Integer passes IsNumeric, but CInt
                    ' then throws OverflowException. That jumps to the Catch, so later IDs are not
                    ' added and the prompt is not restored.
                    If IsNumeric(myid.Trim) Then
                        task.AddTaskToTaskMainForm(CInt(myid.Trim), True)
                    End If
                Next
            End If
            ' Restoring the prompt is harmless on the next call, because "Enter Task ID" fails
            ' IsNumeric and adds nothing.
            txtQuickTaskId.Text = "Enter Task ID"
        Catch ex As Exception
            Dim myError As New IG_Error
            ' The timestamp is stored as local time, formatted as text under the current culture.
            myError.ErrorDate = Date.Now.ToString
            myError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            myError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            myError.StackTrace = ex.StackTrace
            myError.ErrorMessage = ex.Message
            ' InnerException is filled only when one exists, so the logged field stays unset
            ' otherwise.
            If ex.InnerException IsNot Nothing Then
                myError.InnerException = ex.InnerException.ToString
            End If
            ' The form name tells the log which window raised the error.
            myError.FormName = Me.Name
            myError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' This line sits after the Try block, so the cursor is restored both on success and after
        ' a handled error.
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "MENU ITEM CLICKS"

    Private Sub AdCampaignAgreementClassesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdCampaignAgreementClassesToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        Dim myform As New frmAdAgreementClass
        ' The window state is set before the form is shown, so it opens maximized rather than
        ' resizing afterwards.
        myform.WindowState = FormWindowState.Maximized
        ' Setting MdiParent requires this form to be an MDI container; WinForms throws otherwise.
        myform.MdiParent = Me
        myform.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub AdCampaignPhasesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdCampaignPhasesToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        Dim myform As New frmAdCampaignPhase
        myform.WindowState = FormWindowState.Maximized
        myform.MdiParent = Me
        myform.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ToolStripMenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem16.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The page path is joined to WebRoot by plain concatenation, so the root's trailing
            ' character decides whether the URL has a doubled or missing slash.
            Dim url As String = WC_ApplicationManager.ApplicationInstance.WebRoot + "/External/WCPages/WCAdCampaign/AdCampaignDashboard.aspx"
            ' Handing a URL to Process.Start opens it with the system's default handler for that
            ' scheme.
            Process.Start(url)
        Catch ex As Exception
            Dim myError As New IG_Error
            myError.ErrorDate = Date.Now.ToString
            myError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            myError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            myError.StackTrace = ex.StackTrace
            myError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                myError.InnerException = ex.InnerException.ToString
            End If
            myError.FormName = Me.Name
            myError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ToolStripMenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem17.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' This page is built on the SSL_HTTPS_URL root rather than WebRoot.
            Dim url As String = WC_ApplicationManager.ApplicationInstance.SSL_HTTPS_URL + "/external/wcpages/wcadcampaign/adcampaignorders.aspx"
            ' The whole URL is lowercased and trimmed, including the configured root, before it is
            ' launched.
            Process.Start(url.ToLower.Trim)
        Catch ex As Exception
            Dim myError As New IG_Error
            myError.ErrorDate = Date.Now.ToString
            myError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            myError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            myError.StackTrace = ex.StackTrace
            myError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                myError.InnerException = ex.InnerException.ToString
            End If
            myError.FormName = Me.Name
            myError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ToolStripMenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem18.Click
        Me.Cursor = Cursors.WaitCursor
        Dim myform As New frmPaymentBrowser
        myform.WindowState = FormWindowState.Maximized
        myform.MdiParent = Me
        myform.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub UserSubDepartmentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserSubDepartmentsToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        Dim myform As New frmSubDepartmentCodes
        myform.WindowState = FormWindowState.Maximized
        myform.MdiParent = Me
        myform.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub AdUnitTypesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdUnitTypesToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        Dim myform As New frmAdUnitType
        myform.WindowState = FormWindowState.Maximized
        myform.MdiParent = Me
        myform.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub AssignAvailableAdUnitTypesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AssignAvailableAdUnitTypesToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        Dim myform As New frmAdUnitTypeAvailability
        myform.WindowState = FormWindowState.Maximized
        myform.MdiParent = Me
        myform.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ToolStripMenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem19.Click
        Me.Cursor = Cursors.WaitCursor
        ' frmWPFHost displays whatever WPF control is assigned to WPFUserControl. Its Text becomes
        ' the child window's caption.
        Dim myform As New frmWPFHost
        myform.Text = "Job Scheduler"
        myform.WPFUserControl = New Jobs
        myform.WindowState = FormWindowState.Maximized
        myform.MdiParent = Me
        myform.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub TwitterSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TwitterSettingsToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor
        Dim myform As New frmWPFHost
        myform.Text = "Twitter Settings"
        ' Each click creates a new control instance, so settings windows opened earlier are not
        ' reused.
        myform.WPFUserControl = New TwitterSettings
        myform.WindowState = FormWindowState.Maximized
        myform.MdiParent = Me
        myform.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "COMMON TASK ITEMS"

    ''' <summary>
    ''' Matches a parameterless Sub with no return value, such as one passed to Control.Invoke.
    ''' </summary>
    Private Delegate Sub GetCommonTaskItemsDelegate()

#End Region

End Class
