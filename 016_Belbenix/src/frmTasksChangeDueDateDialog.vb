' A modal dialog applies one chosen due date to the task IDs that the caller adds through
' AddTaskID before ShowDialog. On update it passes the date picker value and the whole list to
' IG_Task in one call, then returns OK so the caller reloads.
Imports TelviTo
Imports BelreNo
Imports TeltaTia

Public Class frmTasksChangeDueDateDialog
    Inherits WC_WindowsForm

    Private mary_TaskIDs As New ArrayList

    Public Sub AddTaskID(ByVal TaskID As Integer)
        mary_TaskIDs.Add(TaskID)
    End Sub


    Private Sub frmTasksChangeDueDateDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim FS As New FormSetUp
        FS.ApplyDefaults(Me)
    End Sub

    ''' <summary>
    ''' change the due dates of the selected tasks
    ''' </summary>
    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Try
            'change due dates
            If Me.mary_TaskIDs.Count > 0 Then
                Dim lobj_Task As New IG_Task
                ' The update is skipped when no IDs were added, yet the dialog still returns OK.
                lobj_Task.UpdateTaskDateDue(Me.dteDateDue.Value, mary_TaskIDs)
            End If

            ' If the update throws, this line is skipped, so the dialog stays open after the
            ' error.
            Me.DialogResult = Windows.Forms.DialogResult.OK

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

    End Sub
End Class
