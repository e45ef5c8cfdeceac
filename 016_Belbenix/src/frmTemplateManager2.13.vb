' Handles the template manager form's user actions: saving or cancelling an edit, opening HTML
' editors, running two background workers that load web files and URL-picker content, and turning
' a clicked grid row into a display URL and a full page path. Save and cancel share one reset
' sequence that shows TabControl3, clears controls, re-adds tabs, re-shows panels and disables the
' edit panel. Save differs only in calling Save first and confirming afterwards. Each handler with
' a Try block records failures through an IG_Error with the user, database, stack trace and form
' name before showing the message, and both worker completion handlers remove their registered
' background process id whatever the outcome.
Imports BelreNo
Imports BelreNo.WC_Classes
Imports TeltaTia
Imports Newtonsoft.Json
Imports System.ComponentModel

Partial Public Class frmTemplateManager2
    Inherits WC_WindowsForm

#Region " UI Setup"

    ''' <summary>
    ''' Save runs before any reset step, so if it throws, the tabs, panels and controls are left as
    ''' they were and the user can retry after the error is logged and shown.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Save()
            TabControl3.Visible = True
            ClearControls()
            ReAddTabControl2Tabs()
            ReAddTabControl3Tabs()
            ReShowPanels()
            ' Disabling the second panel ends the editing state, and it stays inactive until other
            ' code enables it again.
            SplitContainer1.Panel2.Enabled = False
            MessageBox.Show("Updates saved.", "Saved", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ' InnerException is filled only when one exists; otherwise that field is left unset.
            Dim tmper As New IG_Error
            tmper.ErrorDate = DateTime.Now.ToString
            tmper.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            tmper.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            tmper.StackTrace = ex.StackTrace
            tmper.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then tmper.InnerException = ex.InnerException.ToString
            tmper.FormName = Me.Name
            tmper.RecordError()
            MessageBox.Show(ex.Message, "Message.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        ' The Catch absorbs the exception, so this line runs after both success and a logged
        ' failure and the wait cursor is restored either way.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Performs the same reset sequence as the save handler, but without calling Save and without a
    ''' confirmation message.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            TabControl3.Visible = True
            ClearControls()
            ReAddTabControl2Tabs()
            ReAddTabControl3Tabs()
            ReShowPanels()
            SplitContainer1.Panel2.Enabled = False
        Catch ex As Exception
            Dim tmper As New IG_Error
            tmper.ErrorDate = DateTime.Now.ToString
            tmper.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            tmper.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            tmper.StackTrace = ex.StackTrace
            tmper.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then tmper.InnerException = ex.InnerException.ToString
            tmper.FormName = Me.Name
            tmper.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The form's setup work is done once, when the form first loads.
    ''' </summary>
    Private Sub frmTemplateManager2_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        GetSetUp()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        ExternalHTMLEditorLaunch()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub lnkHTMLEditor_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkHTMLEditor.LinkClicked
        Try
            ' The current source text goes to the editor and its return value replaces txtSource;
            ' if the call throws, the assignment never runs and the old text stays.
            txtSource.Text = WC_WindowsFormApplication.GetWPFCommandObject.HTMLEditor_EditHTML(txtSource.Text)
        Catch ex As Exception
            Dim tmper As New IG_Error
            tmper.ErrorDate = DateTime.Now.ToString
            tmper.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            tmper.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            tmper.StackTrace = ex.StackTrace
            tmper.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then tmper.InnerException = ex.InnerException.ToString
            tmper.FormName = Me.Name
            tmper.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' This runs on the worker's thread, not the UI thread, yet the tree view control is passed
        ' straight to GetWebFilesList.
        GetWebFilesList(tvWebFiles, mstr_FTPPathFromRootToCALLANIXFolder)
    End Sub

    ''' <summary>
    ''' The error case is checked before the cancelled case, so a failed run reports the error even
    ''' if it was also cancelled. A successful run shows no message.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        If Not e.Error Is Nothing Then
            IG_BackgroundProcess.BackgroundProcessRemove(mint_WebFilesBackgroundProcessId)
            MessageBox.Show("Error retrieving web files:  " + e.Error.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            If e.Cancelled Then
                IG_BackgroundProcess.BackgroundProcessRemove(mint_WebFilesBackgroundProcessId)
                MessageBox.Show("Cancelled web file retrieval.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                IG_BackgroundProcess.BackgroundProcessRemove(mint_WebFilesBackgroundProcessId)
            End If
        End If
        IG_BackgroundProcess.BackgroundProcessRemove(mint_WebFilesBackgroundProcessId)
    End Sub

    Private Sub BackgroundWorker2_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        GetWebContentForURLPicker()
    End Sub


    ''' <summary>
    ''' Uses the same completion pattern as the web files worker, with its own process id and
    ''' messages.
    ''' </summary>
    Private Sub BackgroundWorker2_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        If Not e.Error Is Nothing Then
            IG_BackgroundProcess.BackgroundProcessRemove(mint_WebContentBackgroundProcessId)
            MessageBox.Show("Error retrieving web content:  " + e.Error.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            If e.Cancelled Then
                IG_BackgroundProcess.BackgroundProcessRemove(mint_WebContentBackgroundProcessId)
                MessageBox.Show("Cancelled web content retrieval.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                IG_BackgroundProcess.BackgroundProcessRemove(mint_WebContentBackgroundProcessId)
            End If
        End If
        IG_BackgroundProcess.BackgroundProcessRemove(mint_WebContentBackgroundProcessId)
    End Sub


    ''' <summary>
    ''' The current row's column 0 becomes the display URL, and column 1 becomes the full path. Both
    ''' are lowercased, which matters because the Contains checks below are case-sensitive against
    ''' lowercase markers.
    ''' </summary>
    Private Sub dgCodes_Click(ByVal sender As Object, ByVal e As EventArgs) Handles dgCodes.Click
        Try
            txtURL.Text = RemoveDomainAndEntityPathFromURL(dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString.ToLower)
            mstr_ActualURLPath = dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString.ToLower
            ' Each prefix is prepended, so the built path reads domain, then "/callanix", then the
            ' entity pages folder, then the grid value. Example: "x.htm" becomes mstr_Domain &
            ' "/callanix" & mstr_PathFromRootToEntityPagesFolder & "x.htm". Each Contains check skips a
            ' prefix that is already present, so it is never doubled.
            If Not mstr_ActualURLPath.Contains("/external/") Then mstr_ActualURLPath = mstr_PathFromRootToEntityPagesFolder & mstr_ActualURLPath
            If Not mstr_ActualURLPath.Contains("/callanix/") Then mstr_ActualURLPath = "/callanix" & mstr_ActualURLPath
            If Not mstr_ActualURLPath.Contains(mstr_Domain) Then mstr_ActualURLPath = mstr_Domain & mstr_ActualURLPath
        Catch ex As Exception
            Dim tmper As New IG_Error
            tmper.ErrorDate = DateTime.Now.ToString
            tmper.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            tmper.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            tmper.StackTrace = ex.StackTrace
            tmper.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then tmper.InnerException = ex.InnerException.ToString
            tmper.FormName = Me.Name
            tmper.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

#End Region

    Public Delegate Sub SetHTMLDelegate(ByVal HTML As String)

    ''' <summary>
    ''' The explicit values 0 and 1 keep the integer form of each mode fixed if members are
    ''' reordered.
    ''' </summary>
    Private Enum TemplateManagerModeEnum As Integer
        WebMenu = 0
        WebFile = 1
    End Enum

    ''' <summary>
    ''' There are seven edit modes numbered 0 to 6; each member's integer value is fixed explicitly,
    ''' as with the mode enum above.
    ''' </summary>
    Private Enum WebMenuItemEditModeEnum As Integer
        NewHTMLPageWithContent = 0
        EditHTMLPage = 1
        EditAssociatedContentRecords = 2
        NewNavigationLink = 3
        EditNavigationLink = 4
        NewDocument = 5
        EditDocument = 6
    End Enum

End Class
