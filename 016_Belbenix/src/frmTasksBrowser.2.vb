' Context-menu handlers for the task grid act on the rows of dgTasks that are selected, and each
' reads the TaskId cell of those rows. Recording hours opens one time-entry dialog per selected
' task. Changing due dates, closing and reassigning first gather all selected IDs, then apply them
' in one call to a dialog or to IG_Task. After a saved change the grid is reloaded through
' GetTasks. Each handler catches any exception, logs it through IG_Error with user, database and
' form details, and then shows the message.
Imports Belbenix.Screen_Layouts
Imports BelreNo
Imports Xceed.Grid
Imports Belbenix.Grid_System
Imports Belbenix.ApplicationCode_SharedByApps
Imports TelviTo
Imports TeltaTia

Partial Public Class frmTasksBrowser
    Inherits WC_WindowsForm

    ''' <summary>
    ''' User wants to record time for the selected task.
    ''' </summary>
    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        Try
            'Record Hours for selected task 
            Dim dr As Xceed.Grid.DataRow
            Dim frm As frmTaskUserTime

            ' Each selected row gets its own modal dialog in turn, so selecting three tasks opens
            ' three time-entry forms one after another, and cancelling one simply moves on to the
            ' next.
            For Each dr In Me.dgTasks.DataRows
                If dr.IsSelected = True Then
                    frm = New frmTaskUserTime
                    frm.EditMode = frmTaskUserTime.TaskUserTimeEditMode.Insert
                    ' The TaskId cell value goes through CInt, so a value that cannot convert
                    ' throws and leaves the loop for the Catch block below.
                    frm.TaskID = CInt(DirectCast(dr, CellRow).Cells("TaskId").Value)
                    ' Only an OK result produces the confirmation, and the grid is not reloaded
                    ' after recording time.
                    If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                        MessageBox.Show("Task Hours Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            Next
        Catch ex As Exception
            ' The IG_Error record is stored with RecordError before the message box appears, so
            ' the log entry exists however the user dismisses the error.
            Dim bc As New IG_Error
            bc.ErrorDate = Date.Now.ToString
            bc.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            bc.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            bc.StackTrace = ex.StackTrace
            bc.ErrorMessage = ex.Message
            ' InnerException is copied only when one exists, which keeps the logging code itself
            ' from failing on a null reference.
            If ex.InnerException IsNot Nothing Then
                bc.InnerException = ex.InnerException.ToString
            End If
            bc.FormName = Me.Name
            bc.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' change the due date for the selected tasks.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        ' The wait cursor is reset after the Try block rather than in a Finally, and it is still
        ' restored because the Catch handles every exception.
        Me.Cursor = Cursors.WaitCursor
        Try
            'Change Due Date for selected tasks
            Dim dr As Xceed.Grid.DataRow
            ' One dialog receives every selected ID through AddTaskID, and all IDs must be added
            ' before ShowDialog because its update button applies one date to the whole list.
            Dim frm As New frmTasksChangeDueDateDialog
            For Each dr In Me.dgTasks.DataRows
                If dr.IsSelected = True Then
                    frm.AddTaskID(CInt(DirectCast(dr, CellRow).Cells("TaskId").Value))
                End If
            Next
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The grid is reloaded only when the dialog returns OK, so the new due dates
                ' appear only after a saved update.
                Me.GetTasks()
                MessageBox.Show("Changes Saved.")
            End If
        Catch ex As Exception
            Dim bc As New IG_Error
            bc.ErrorDate = Date.Now.ToString
            bc.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            bc.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            bc.StackTrace = ex.StackTrace
            bc.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                bc.InnerException = ex.InnerException.ToString
            End If
            bc.FormName = Me.Name
            bc.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' close the selected tasks
    ''' </summary>
    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            'Close the selected tasks
            Dim dr As Xceed.Grid.DataRow
            ' IDs are gathered into an ArrayList of Integers, which is the form the IG_Task batch
            ' calls here receive.
            Dim lary_taskIDs As New ArrayList
            For Each dr In Me.dgTasks.DataRows
                If dr.IsSelected = True Then
                    lary_taskIDs.Add(CInt(DirectCast(dr, CellRow).Cells("TaskId").Value))
                End If
            Next

            Dim lobj_Task As New IG_Task
            ' All selected tasks are closed in one call with the same current timestamp and no
            ' confirmation prompt, and the call is made even when no rows are selected.
            lobj_Task.FlagTasksAsClosed(Date.Now, lary_taskIDs)
            Me.GetTasks()
            MessageBox.Show("Changes Saved.")
        Catch ex As Exception
            Dim bc As New IG_Error
            bc.ErrorDate = Date.Now.ToString
            bc.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            bc.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            bc.StackTrace = ex.StackTrace
            bc.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                bc.InnerException = ex.InnerException.ToString
            End If
            bc.FormName = Me.Name
            bc.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' assign the selected tasks to a user
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        ' The user is chosen first, and cancelling the selector skips all work, so the wait cursor
        ' only appears once a user has been picked.
        Dim frmSelect As New frmUserSelector
        If frmSelect.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor

            Try
                'Assign the selected tasks to a user
                Dim dr As Xceed.Grid.DataRow
                Dim lary_taskIDs As New ArrayList
                For Each dr In Me.dgTasks.DataRows
                    If dr.IsSelected = True Then
                        lary_taskIDs.Add(CInt(DirectCast(dr, CellRow).Cells("TaskId").Value))
                    End If
                Next
                Dim lobj_Task As New IG_Task
                ' The SelectedUserNum from the selector is applied to every collected task in a
                ' single call.
                lobj_Task.AssignTaskToUser(frmSelect.SelectedUserNum, lary_taskIDs)

                Me.GetTasks()
                MessageBox.Show("Changes Saved.")
            Catch ex As Exception
                Dim bc As New IG_Error
                bc.ErrorDate = Date.Now.ToString
                bc.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                bc.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                bc.StackTrace = ex.StackTrace
                bc.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then
                    bc.InnerException = ex.InnerException.ToString
                End If
                bc.FormName = Me.Name
                bc.RecordError()

                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try

            Me.Cursor = Cursors.Default
        End If
    End Sub
End Class
