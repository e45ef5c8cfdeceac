' Event handlers for a task-editing form: they open the task's URL or a linked web-content
' document, add, edit and delete time entries for the current task, refill the parent-task list
' when the project changes, and stamp request and response dates. The current task is found by
' taking the BindingContext position of the "Tasks" binding on DsTasks1 and using it as an index
' into DsTasks1.Tables(0).Rows. Every handler catches its exceptions, saves them through IG_Error
' together with the user, catalog and form name, and then shows the message. After a time entry
' changes, GetUserTaskTime runs and then GetTasks(0), so both grids reload.
Imports Belbenix.IG_Tasks
Imports BelreNo

Partial Public Class frmTasksMain
    Inherits WC_WindowsForm

    Private Sub lnkURL_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkURL.LinkClicked
        Try
            If txtURL.Text.Trim <> "" Then
                ' The trimmed text goes to the shell, which opens it with whatever handler is
                ' registered for that URL or path. Blank or whitespace-only text is skipped, so
                ' nothing is launched.
                System.Diagnostics.Process.Start(txtURL.Text.Trim)
            End If
        Catch ex As Exception
            ' This is the error-recording pattern repeated in each handler. ErrorDate is stored as
            ' a string in the current culture's format. The full inner exception text is recorded
            ' only when an inner exception exists.
            Dim err As New IG_Error
            err.ErrorDate = System.DateTime.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub MenuItem4_Click(sender As Object, e As EventArgs) Handles MenuItem4.Click
        Try
            ' UpdateTaskTable runs before the current row's TaskID is read and before the dialog
            ' opens.
            UpdateTaskTable()
            Dim frmEdit As New frmTaskUserTime
            frmEdit.EditMode = frmTaskUserTime.TaskUserTimeEditMode.Insert
            ' The binding position is used directly as a row index into the table. It therefore
            ' selects the bound task only while the binding's view keeps the same row order as
            ' Tables(0).
            frmEdit.TaskID = CInt(DsTasks1.Tables(0).Rows(BindingContext(DsTasks1, "Tasks").Position)("TaskID"))

            ' Only an OK result shows the confirmation and reloads the data. Cancelling leaves
            ' both grids as they were.
            If frmEdit.ShowDialog = DialogResult.OK Then
                MessageBox.Show("Task Hours Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' Time entries reload first and the task list second, so the task grid is rebuilt
                ' after the hours change.
                GetUserTaskTime()
                GetTasks(0)
            End If
        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = System.DateTime.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub MenuItem3_Click(sender As Object, e As EventArgs) Handles MenuItem3.Click
        Try
            UpdateTaskTable()
            ' The loop edits the first selected row it finds and then leaves through Exit For, so
            ' with several rows selected only one is edited. With none selected, nothing happens
            ' beyond the earlier UpdateTaskTable call.
            For Each currentRow As Xceed.Grid.DataRow In dgTasksUserTime.DataRows
                If CType(currentRow, Xceed.Grid.Row).IsSelected Then
                    Dim frmEdit As New frmTaskUserTime
                    frmEdit.EditMode = frmTaskUserTime.TaskUserTimeEditMode.Update
                    frmEdit.TaskID = CInt(DsTasks1.Tables(0).Rows(BindingContext(DsTasks1, "Tasks").Position)("TaskID"))
                    ' The grid's "ID" cell identifies the time entry to edit. If that cell is
                    ' empty, CInt throws and the catch block below handles it.
                    frmEdit.ID = CInt(CType(currentRow, Xceed.Grid.CellRow).Cells("ID").Value)

                    If frmEdit.ShowDialog = DialogResult.OK Then
                        MessageBox.Show("Task Hours Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        GetUserTaskTime()
                        GetTasks(0)
                    End If
                    Exit For
                End If
            Next

        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = System.DateTime.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub MenuItem5_Click(sender As Object, e As EventArgs) Handles MenuItem5.Click
        Try
            ' Deletion asks for no confirmation and does not call UpdateTaskTable first. As with
            ' editing, only the first selected row is processed.
            For Each currentRow As Xceed.Grid.DataRow In dgTasksUserTime.DataRows
                If CType(currentRow, Xceed.Grid.Row).IsSelected Then
                    Dim tasksUserTime As New IG_TasksUserTime
                    tasksUserTime.ID = CInt(CType(currentRow, Xceed.Grid.CellRow).Cells("ID").Value)
                    ' The entry is addressed by its own ID together with the TaskID of the current
                    ' task row.
                    tasksUserTime.TaskID = CInt(DsTasks1.Tables(0).Rows(BindingContext(DsTasks1, "Tasks").Position)("TaskID"))
                    tasksUserTime.DeleteTasksUserTime()
                    MessageBox.Show("Task Hours Deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    GetUserTaskTime()
                    GetTasks(0)
                    Exit For
                End If
            Next

        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = System.DateTime.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ddProject_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddProject.SelectedIndexChanged
        Try
            ' While the list is being rebound, SelectedItem can be Nothing, so the parent-task
            ' list is left untouched.
            If Not ddProject.SelectedItem Is Nothing Then
                Dim t As New IG_Task
                ' The selected item is cast to DataRowView, so this requires ddProject to be bound
                ' to a DataTable or DataView that has a "ProjectID" column. The parent-task list
                ' is then filled from GetMilestoneTasks for that project.
                ddParentTask.DataSource = t.GetMilestoneTasks(CType(CType(ddProject.SelectedItem, DataRowView)("ProjectID"), Integer), True)
                ddParentTask.DisplayMember = "Descr"
                ddParentTask.ValueMember = "TaskID"
            End If

        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = System.DateTime.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub lnkInitialRequest_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkInitialRequest.LinkClicked
        Try
            ' Both the date control and the underlying DataRow are set, so the row holds the new
            ' value even if the binding has not pushed the control's value.
            dteInitialRequest.Value = Date.Now
            DsTasks1.Tables(0).Rows(BindingContext(DsTasks1, "Tasks").Position)("InitialRequest") = Date.Now
        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = System.DateTime.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub lnkFirstResponse_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkFirstResponse.LinkClicked
        Try
            ' Same pattern as the initial-request link, applied to the "FirstResponse" column.
            dteFirstResponse.Value = Date.Now
            DsTasks1.Tables(0).Rows(BindingContext(DsTasks1, "Tasks").Position)("FirstResponse") = Date.Now
        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = System.DateTime.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try


    End Sub
    Private Sub lnkOpenFile_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkOpenFile.LinkClicked

        ' The wait cursor and progress bar are set before the Try block. Finally closes the
        ' progress bar on every path, and the cursor reset after End Try is reached because the
        ' Catch block handles the exception.
        Me.Cursor = Cursors.WaitCursor
        Dim progressBar As New Belbenix.IG_ProgressBar
        progressBar.ShowProgressBar()

        Try
            ' Only text containing "contentid=", in any letter case, is handled. Any other URL
            ' does nothing.
            If txtURL.Text.ToLower.Contains("contentid=") Then
                Dim llis As New IG_WebContent

                Dim contentID As String = ""
                ' The text is split on '=' and the last piece is taken as the content ID. For
                ' example, "...?contentid=42" gives "42". A non-numeric piece makes CType throw,
                ' and the Catch block handles it.
                Dim splitFilePath As String() = txtURL.Text.Split("="c)
                contentID = splitFilePath(splitFilePath.Length - 1).ToString

                ' The user's role ID is passed along with the content ID to open the document.
                llis.OpenWebContentDocumentLocally(CType(contentID, Integer), WC_ApplicationManager.ApplicationInstance.WC_UserRoleID)

            End If

        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = System.DateTime.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            progressBar.CloseProgressBar()
        End Try

        Me.Cursor = Cursors.Default

    End Sub
    Private Sub lnkAddWebContentDocument_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAddWebContentDocument.LinkClicked

    End Sub
End Class
