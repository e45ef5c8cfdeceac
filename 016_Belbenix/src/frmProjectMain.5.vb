' Lets the user pick someone in a dialog, assigns every selected task row in the grid to that
' person, and then reloads the project's child records. Any failure is recorded as an error entry
' and shown in a message box.
Imports BelreNo

Partial Public Class frmProjectMain
    Inherits WC_WindowsForm

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click

        Dim oSelectUsers As New frmUserSelector

        ' If the dialog is cancelled, nothing happens and the wait cursor is never set.
        If oSelectUsers.ShowDialog = DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor

            Try
                Dim oTaskList As New ArrayList
                Dim oRow As Xceed.Grid.DataRow

                For Each oRow In dgTasks.DataRows
                    If oRow.IsSelected Then
                        ' Converts each selected row's TaskId cell to Integer. A value that cannot
                        ' be converted throws and ends up in the Catch block.
                        oTaskList.Add(CInt(DirectCast(oRow, Xceed.Grid.CellRow).Cells("TaskId").Value))
                    End If
                Next

                Dim oTasks As New IG_Task
                oTasks.AssignTaskToUser(oSelectUsers.SelectedUserNum, oTaskList)

                ' Reloads the records so the grid shows the new assignments before the
                ' confirmation message appears.
                GetProjectChildRecords()
                MessageBox.Show("Changes Saved.")

            Catch ex As Exception
                Dim oErr As New IG_Error
                oErr.ErrorDate = Date.Now.ToString
                oErr.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                oErr.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                oErr.StackTrace = ex.StackTrace
                oErr.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then
                    oErr.InnerException = ex.InnerException.ToString
                End If
                oErr.FormName = Me.Name
                oErr.RecordError()
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try

            ' Runs after both the success path and the error path, because the Catch block handles
            ' any Exception.
            Me.Cursor = Cursors.Default
        End If

    End Sub

End Class
