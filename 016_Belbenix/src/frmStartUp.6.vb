#Region "Imports"

Imports BelreNo

#End Region

Partial Public Class frmStartUp
    Inherits WC_WindowsForm

#Region "MyTasks"

    '   Overview : Adjust the dates of WL_TASKS records.  
    '  Called By : MenuItem26.Click
    '    Calls : 
    'Parameters : sender, e
    '   Returns : None.
    '     Note : 
    ' 
    '**********************************************************************************************
    Private Sub MenuItem26_Click(sender As System.Object, e As System.EventArgs) Handles MenuItem26.Click
        ' Collects the IDs of the selected grid rows into the dialog before it is shown. With no
        ' rows selected, the dialog receives no IDs.
        Dim vfrm_DueDateAdjustment As frmTasksChangeDueDateDialog
        Dim vrow_Row As Xceed.Grid.DataRow
        Dim vint_TaskID As Integer

        Me.Cursor = Cursors.WaitCursor

        Try
            vfrm_DueDateAdjustment = New frmTasksChangeDueDateDialog
            For Each vrow_Row In dgTasks.DataRows
                If vrow_Row.IsSelected = True Then
                    ' A TaskId cell holding Nothing or DBNull makes CInt throw. That skips the
                    ' dialog entirely and goes straight to the Catch.
                    vint_TaskID = CInt(vrow_Row.Cells("TaskId").Value)
                    vfrm_DueDateAdjustment.AddTaskID(vint_TaskID)
                End If
            Next

            ' The grid is reloaded and the confirmation shown only on OK. Cancelling leaves the
            ' list as it was.
            If vfrm_DueDateAdjustment.ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.GetTasks()
                MessageBox.Show("Changes Saved.")
            End If

        Catch vex_Ex As Exception
            Dim vobj_ErrorLog As New IG_Error
            ' The error date is stored as text in the current culture's format.
            vobj_ErrorLog.ErrorDate = Date.Now.ToString
            vobj_ErrorLog.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            vobj_ErrorLog.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            vobj_ErrorLog.StackTrace = vex_Ex.StackTrace
            vobj_ErrorLog.ErrorMessage = vex_Ex.Message
            If Not vex_Ex.InnerException Is Nothing Then
                vobj_ErrorLog.InnerException = vex_Ex.InnerException.ToString()
            End If
            vobj_ErrorLog.FormName = Me.Name
            vobj_ErrorLog.RecordError()

            MessageBox.Show(vex_Ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

        ' Reached after success and after a logged error alike, because the Catch shows the
        ' message without rethrowing.
        Me.Cursor = Cursors.Default
    End Sub

    '   Overview : Close WL_TASKS records.  This just sets the closed date to today's date
    '  Called By : MenuItem27_Click
    '    Calls : 
    'Parameters : sender, e
    '   Returns : None.
    '     Note : 
    ' 
    '**********************************************************************************************
    Private Sub MenuItem27_Click(sender As System.Object, e As System.EventArgs) Handles MenuItem27.Click
        Dim vrow_Row As Xceed.Grid.DataRow
        Dim vint_TaskID As Integer
        Dim varray_tasks As ArrayList
        Dim vobj_Task As IG_Task

        Me.Cursor = Cursors.WaitCursor

        Try
            'get all the tasks selected by checking the checkboxes
            varray_tasks = New ArrayList
            For Each vrow_Row In dgTasks.DataRows
                If vrow_Row.IsSelected = True Then
                    ' A TaskId cell that CInt cannot convert throws here, before FlagTasksAsClosed
                    ' is called, so none of the selected tasks is sent.
                    vint_TaskID = CInt(vrow_Row.Cells("TaskId").Value)
                    varray_tasks.Add(vint_TaskID)
                End If
            Next
            'call the flag tasks as closed routine with today's date
            vobj_Task = New IG_Task
            ' Date.Now carries the current time of day as well as the date. With no rows selected,
            ' the list is empty and is still passed on.
            vobj_Task.FlagTasksAsClosed(Date.Now, varray_tasks)
            'refresh the grid
            Me.GetTasks()
            MessageBox.Show("Changes Saved.")

        Catch vex_Ex As Exception
            Dim vobj_ErrorLog As New IG_Error
            vobj_ErrorLog.ErrorDate = Date.Now.ToString
            vobj_ErrorLog.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            vobj_ErrorLog.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            vobj_ErrorLog.StackTrace = vex_Ex.StackTrace
            vobj_ErrorLog.ErrorMessage = vex_Ex.Message
            If Not vex_Ex.InnerException Is Nothing Then
                vobj_ErrorLog.InnerException = vex_Ex.InnerException.ToString()
            End If
            vobj_ErrorLog.FormName = Me.Name
            vobj_ErrorLog.RecordError()

            MessageBox.Show(vex_Ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    '   Overview : Re Assign the users on the WL_TASKS records.  
    '  Called By : MenuItem28_Click
    '    Calls : 
    'Parameters : sender, e
    '   Returns : None.
    '     Note : 
    ' 
    '**********************************************************************************************
    Private Sub MenuItem28_Click(sender As System.Object, e As System.EventArgs) Handles MenuItem28.Click
        Dim vfrm_UserSelector As frmUserSelector
        Dim varray_tasks As ArrayList
        Dim vrow_Row As Xceed.Grid.DataRow
        Dim vint_TaskID As Integer
        Dim vobj_Task As IG_Task

        ' The user is chosen first. Cancelling the selector leaves every task untouched and never
        ' shows the wait cursor.
        vfrm_UserSelector = New frmUserSelector
        'get the user number selected
        'call re assign user function with the tasks array and new user number
        'refresh the grids
        If vfrm_UserSelector.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            Try
                'get all the tasks selected by checking the checkboxes
                varray_tasks = New ArrayList
                ' Selection is read after the selector closes, so it reflects the grid at that
                ' moment rather than when the menu was opened.
                For Each vrow_Row In dgTasks.DataRows
                    If vrow_Row.IsSelected = True Then
                        vint_TaskID = CInt(vrow_Row.Cells("TaskId").Value)
                        varray_tasks.Add(vint_TaskID)
                    End If
                Next
                vobj_Task = New IG_Task
                ' SelectedUserNum is read from the selector after it has closed. A bad TaskId cell
                ' above throws before this call, so no task is reassigned.
                vobj_Task.AssignTaskToUser(vfrm_UserSelector.SelectedUserNum, varray_tasks)
                'refresh the grid
                Me.GetTasks()
                MessageBox.Show("Changes Saved.")

            Catch vex_Ex As Exception
                Dim vobj_ErrorLog As New IG_Error
                vobj_ErrorLog.ErrorDate = Date.Now.ToString
                vobj_ErrorLog.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                vobj_ErrorLog.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                vobj_ErrorLog.StackTrace = vex_Ex.StackTrace
                vobj_ErrorLog.ErrorMessage = vex_Ex.Message
                If Not vex_Ex.InnerException Is Nothing Then
                    vobj_ErrorLog.InnerException = vex_Ex.InnerException.ToString()
                End If
                vobj_ErrorLog.FormName = Me.Name
                vobj_ErrorLog.RecordError()

                MessageBox.Show(vex_Ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try
            Me.Cursor = Cursors.Default
        End If
    End Sub

    '   Overview : Refresh the MyTasks grid  
    '  Called By : cmdMyTasksRefresh_Click
    '    Calls : getTasks
    'Parameters : sender, e
    '   Returns : None.
    '     Note : the name MyTasks really refers to personal tasks but I am leaving that name since techincally
    '          every user will have their own personal task list even though they may not be allowed to see
    '          everyone's...  The intent is that this page will show you just your tasks
    Private Sub cmdMyTasksRefresh_Click(sender As System.Object, e As System.EventArgs) Handles cmdMyTasksRefresh.Click
        Me.Cursor = Cursors.WaitCursor

        Me.GetTasks()

        Me.Cursor = Cursors.Default
    End Sub

    '   Overview : Enable/Disable the date range fields for our top MyTasks grid.   
    '  Called By : chkMyTasksLimitDateRange_CheckedChanged
    '    Calls : 
    'Parameters : sender, e
    '   Returns : None.
    '     Note : 
    ' 
    '**********************************************************************************************
    Private Sub chkMyTasksLimitDateRange_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkMyTasksLimitDateRange.CheckedChanged
        ' Only the enabled state changes here. The picked dates keep their values while the range
        ' is switched off.
        If chkMyTasksLimitDateRange.Checked = False Then
            Me.dteMyTasksEndDate.Enabled = False
            Me.dteMyTasksStartDate.Enabled = False
            Me.Label5.Enabled = False
            Me.Label6.Enabled = False

        Else
            Me.dteMyTasksEndDate.Enabled = True
            Me.dteMyTasksStartDate.Enabled = True
            Me.Label5.Enabled = True
            Me.Label6.Enabled = True
        End If
    End Sub
#End Region

End Class
