''' <summary>
''' Windows form for keeping the task templates of each project type. Loading fills the project
''' type, task type and user pick lists, then fills the grid with templates for the selected project
''' type and copies the selected row's record into the edit controls. Picking a grid row reloads
''' those controls, and changing the project type clears the form and refills the grid. Save updates
''' when txtTemplateID holds text and inserts when it is empty; Save, Delete and Cancel all refill
''' the grid afterwards. mbol_InitialLoadDone keeps the row and type change handlers idle while the
''' grid is being refilled.
''' </summary>
Public Class frmProjectTemplate

    ''' <summary>
    ''' Only GetProjectTemplates sets this flag: False during the refill, True after. It starts
    ''' False, so change events raised while GetSetUp binds the lists, before the first refill, do
    ''' nothing.
    ''' </summary>
    Dim mbol_InitialLoadDone As Boolean = False

    Private Sub frmProjectTemplate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetSetUp()
    End Sub

    Private Sub frmProjectTemplate_Close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed

    End Sub

    ''' <summary>
    ''' The order matters: project types must be loaded before GetProjectTemplates reads
    ''' ddProjectType.SelectedValue, and users must be loaded before the two user lists can be given
    ''' a selected value.
    ''' </summary>
    Private Sub GetSetUp()
        Dim lobj_FS As New FormSetUp
        lobj_FS.ApplyDefaults(Me)

        Call GetProjectTypes()
        Call GetTaskTypes()
        Call GetProjectTemplates()
        Call GetUsers()
        ' Both user lists default to the current application user; a record loaded by
        ' GetCurrentRecord replaces these values.
        ddAssignedTo.SelectedValue = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserNum
        ddAssignedBy.SelectedValue = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserNum

        ' GetProjectTemplates has already called GetCurrentRecord, so when rows exist the detail
        ' controls are loaded a second time here.
        If DsProjectTemplate1.Tables(0).Rows.Count > 0 Then
            GetCurrentRecord()
        End If

        Call SetHelpProvider()

    End Sub

    Private Sub SetHelpProvider()
        HelpProvider1.HelpNamespace = IG_HelpProvider.HelpProviderNamespace
    End Sub

    Private Sub GetProjectTypes()
        Try
            DsProjectTypes1.Clear()
            daProjectTypes.SelectCommand.CommandText = "Select ProjectType, ProjectTypeID From ProjectType Order By ProjectType ASC"
            daProjectTypes.Fill(DsProjectTypes1)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Friend Sub GetUsers()
        Try

            DsUserPickList1.Clear()
            DsUserPickList2.Clear()

            ' Each pick list gets its own row with UserNum 0 and the name "None", added before
            ' Fill appends the active users. This makes 0 a selectable value in both lists.
            Dim ldr_User1 As DataRow = DsUserPickList1.Tables(0).NewRow
            Dim ldr_User2 As DataRow = DsUserPickList2.Tables(0).NewRow
            ldr_User1("UserNum") = 0
            ldr_User1("UserName") = "None"
            ldr_User2("UserNum") = 0
            ldr_User2("UserName") = "None"
            DsUserPickList1.Tables(0).Rows.Add(ldr_User1)
            DsUserPickList2.Tables(0).Rows.Add(ldr_User2)
            ldr_User1 = Nothing
            ldr_User2 = Nothing
            daUserPickList.SelectCommand.CommandText = "Select UserName, UserNum From Users Where Inactive = 0 Order by Username ASC"
            ' The same query fills two separate datasets, so each list is built from its own copy
            ' of the user rows.
            daUserPickList.Fill(DsUserPickList1)
            daUserPickList.Fill(DsUserPickList2)

        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub

    Private Sub GetTaskTypes()
        Try
            ' Task types are appended to ddTaskType.Items without clearing the list first. A
            ' second call would add the names again, but only GetSetUp calls this method.
            SqlCommand1.CommandText = "Select TaskType From TaskType Order By TaskType ASC "

            SqlConnection1.Open()
            Dim ldr_Data As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader
            Do While ldr_Data.Read
                ddTaskType.Items.Add(ldr_Data(0).ToString)
            Loop

        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub

    Private Sub GetProjectTemplates()

        Try

            mbol_InitialLoadDone = False

            ' first get currently selected templateid

            Dim lint_TemplateID As Integer = 0
            If txtTemplateID.Text.Trim <> "" Then
                ' The text converts to Integer implicitly, so non-numeric text in txtTemplateID
                ' throws here.
                lint_TemplateID = txtTemplateID.Text.Trim
            End If

            ' Clearing first stops rows from earlier fills from piling up in the dataset.
            DsProjectTemplate1.Clear()

            daProjectTemplate.SelectCommand.CommandText = "Select * From ProjectTemplate INNER JOIN  ProjectType ON ProjectTemplate.ProjectTypeID = ProjectType.ProjectTypeID Where ProjectTemplate.ProjectTypeID = @ProjectTypeID"
            daProjectTemplate.SelectCommand.Parameters.Clear()
            ' The grid shows only templates of the selected type. CInt turns a Nothing
            ' SelectedValue into 0, which matches no type, so the grid ends up empty.
            daProjectTemplate.SelectCommand.Parameters.AddWithValue("@ProjectTypeID", CInt(ddProjectType.SelectedValue))
            daProjectTemplate.Fill(DsProjectTemplate1)

            ' set selected row back to lint_TemplateID
            If lint_TemplateID > 0 Then
                ' Example: TemplateID 12 was shown before the refill, so the row with ID 12 is
                ' selected and every other row is deselected. When the ID is 0 this loop is
                ' skipped and the grid keeps whatever selection the refill left.
                For Each ldr_Row As Xceed.Grid.DataRow In Me.dgProjectTasks.DataRows
                    If CInt(ldr_Row.Cells("TemplateID").Value) = lint_TemplateID Then
                        ldr_Row.IsSelected = True
                    Else
                        ldr_Row.IsSelected = False
                    End If
                Next
            End If


            ' Set True only after the refill and reselection, so their SelectedRowsChanged events
            ' do not each reload the record. The explicit call below then loads it once.
            mbol_InitialLoadDone = True

            Call GetCurrentRecord()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Reads the TemplateID of the selected grid row, rebuilds the parent task list for the current
    ''' project type, then copies that template's database record into the edit controls.
    ''' </summary>
    Private Sub GetCurrentRecord()

        Try
            ' get value of templateid 


            Dim lobj_Data As New IG_Data("")

            Dim lobj_IG_ProjectTemplate As New IG_ProjectTemplate

            Dim lint_TemplateID As Integer = 0


            ' If several rows are selected, the last one in grid order wins. If none is selected
            ' the ID stays 0, the query returns nothing, and the controls keep their previous
            ' values.
            For Each ldr_DR As Xceed.Grid.DataRow In Me.dgProjectTasks.DataRows
                If ldr_DR.IsSelected Then
                    lint_TemplateID = CInt(ldr_DR.Cells("TemplateID").Value)
                End If
            Next


            ' Rebuilt on every call, so the parent choices always belong to the project type
            ' currently selected.
            ddParentTask.DataSource = lobj_IG_ProjectTemplate.GetMileStoneTasksForProjectType(CInt(ddProjectType.SelectedValue), True)
            ddParentTask.DisplayMember = "Descr"
            ddParentTask.ValueMember = "TemplateID"

            lobj_Data.OpenDataReader("Select * From ProjectTemplate Where TemplateID = " + lint_TemplateID.ToString)

            Do While lobj_Data.DataReader.Read
                txtTemplateID.Text = lobj_Data.DataReader("TemplateID").ToString
                ddPriority.Text = lobj_Data.DataReader("Priority").ToString
                ddTaskType.Text = lobj_Data.DataReader("TaskType").ToString
                txtDateDueDays.Text = lobj_Data.DataReader("dateDueDays").ToString
                txtReminderDateDays.Text = lobj_Data.DataReader("ReminderDateDays").ToString
                txtDescr.Text = lobj_Data.DataReader("Descr").ToString
                ' CBool needs a value here, so these bit columns, like Milestone and
                ' ParentTasktemplateID below, must not be NULL for the record to load.
                chkGlobal.Checked = CBool(lobj_Data.DataReader("GlobalTask"))
                chkPublic.Checked = CBool(lobj_Data.DataReader("IsPublic"))
                chkMustConfirm.Checked = CBool(lobj_Data.DataReader("MustConfirm"))
                txtNotes.Text = lobj_Data.DataReader("Notes").ToString
                ddAssignedTo.SelectedValue = lobj_Data.DataReader("AssignedTo").ToString
                ddAssignedBy.SelectedValue = lobj_Data.DataReader("AssignedBy").ToString
                txtHours.Text = lobj_Data.DataReader("Hours").ToString
                txtHoursProjected.Text = lobj_Data.DataReader("HoursProjected").ToString
                txtBudget.Text = lobj_Data.DataReader("Budget").ToString
                txtActual.Text = lobj_Data.DataReader("Actual").ToString

                If CBool(lobj_Data.DataReader("Milestone")) Then
                    chkMilestone.Checked = True
                Else
                    chkMilestone.Checked = False
                End If

                ' Selection is by value, so it works only if the parent ID is one of the
                ' TemplateID values just bound to ddParentTask.
                ddParentTask.SelectedValue = CInt(lobj_Data.DataReader("ParentTasktemplateID"))

                txtDaysDueFromParentTaskClosed.Text = lobj_Data.DataReader("DaysDueFromParentTaskClosed").ToString

                txtNotifyEmail.Text = lobj_Data.DataReader("NotifyEmail").ToString


            Loop

            ' Both the reader and the data object are released here on the normal path. An
            ' exception skips these two calls and is rethrown.
            lobj_Data.CloseDataReader()
            lobj_Data.Dispose()

        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click

        ' Emptying txtTemplateID is what makes the next Save take the insert path. Fields this
        ' method does not reset keep the previous record's values and are saved with the new one.
        ClearFormForNewInsert()

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        ' Cancel throws away edits by refilling the grid, selecting the row whose ID is still in
        ' txtTemplateID, and reloading that record from the database.
        GetProjectTemplates()


    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click

        ' DialogResult.Yes converted to a string is "Yes", so only the Yes button goes on.
        If MessageBox.Show("Are you sure you want to delete this Project Template Task?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question).ToString = "Yes" Then
            Dim lobj_IG_ProjectTemplate As New IG_ProjectTemplate

            ' CInt throws if txtTemplateID is empty, for example after New has cleared the form.
            lobj_IG_ProjectTemplate.TemplateID = CInt(txtTemplateID.Text)
            ' The text returned by DeleteProjectTemplate is shown as the message. The deleted ID
            ' stays in txtTemplateID, so the refill below finds no row to reselect.
            MessageBox.Show(lobj_IG_ProjectTemplate.DeleteProjectTemplate, "Message",
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
            GetProjectTemplates()

        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If MessageBox.Show("Are you sure you want to save this Project Template Task?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question).ToString = "Yes" Then
            ' Text in txtTemplateID means an existing record to update. An empty box means a new
            ' record to insert.
            If Trim(txtTemplateID.Text) <> "" Then
                Dim lobj_IG_ProjectTemplate As New IG_ProjectTemplate
                lobj_IG_ProjectTemplate.DateDueDays = txtDateDueDays.Text
                lobj_IG_ProjectTemplate.Descr = txtDescr.Text
                If chkMustConfirm.Checked Then
                    lobj_IG_ProjectTemplate.MustConfirm = 1
                Else
                    lobj_IG_ProjectTemplate.MustConfirm = 0
                End If

                lobj_IG_ProjectTemplate.Priority = ddPriority.Text
                lobj_IG_ProjectTemplate.ProjectType = ddProjectType.Text
                lobj_IG_ProjectTemplate.ProjectTypeID = ddProjectType.SelectedValue
                lobj_IG_ProjectTemplate.ReminderDateDays = txtReminderDateDays.Text
                lobj_IG_ProjectTemplate.TaskType = ddTaskType.Text
                lobj_IG_ProjectTemplate.TemplateID = CInt(txtTemplateID.Text)
                lobj_IG_ProjectTemplate.AssignedBy = ddAssignedBy.SelectedValue
                lobj_IG_ProjectTemplate.AssignedTo = ddAssignedTo.SelectedValue
                lobj_IG_ProjectTemplate.Notes = txtNotes.Text

                If chkGlobal.Checked Then
                    lobj_IG_ProjectTemplate.GlobalTask = 1
                Else
                    lobj_IG_ProjectTemplate.GlobalTask = 0
                End If

                If chkPublic.Checked Then
                    lobj_IG_ProjectTemplate.IsPublic = 1
                Else
                    lobj_IG_ProjectTemplate.IsPublic = 0
                End If

                lobj_IG_ProjectTemplate.Hours = txtHours.Text
                lobj_IG_ProjectTemplate.HoursProjected = txtHoursProjected.Text
                lobj_IG_ProjectTemplate.Budget = txtBudget.Text
                lobj_IG_ProjectTemplate.Actual = txtActual.Text

                If chkMilestone.Checked Then
                    lobj_IG_ProjectTemplate.MileStone = 1
                Else
                    lobj_IG_ProjectTemplate.MileStone = 0

                End If

                ' The parent ID comes from the DataRowView behind the selected parent item. With
                ' no parent selected, SelectedItem is Nothing and this line throws.
                lobj_IG_ProjectTemplate.ParentTaskTemplateID = CType(ddParentTask.SelectedItem, DataRowView)("TemplateID")
                lobj_IG_ProjectTemplate.DaysDueFromParentTaskClosed = txtDaysDueFromParentTaskClosed.Text
                lobj_IG_ProjectTemplate.NotifyEmail = txtNotifyEmail.Text.Trim

                ' The text returned by UpdateProjectTemplate is shown as the message.
                MessageBox.Show(lobj_IG_ProjectTemplate.UpdateProjectTemplate, "Message",
                    MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' create new record


                Dim lobj_IG_ProjectTemplate As New IG_ProjectTemplate
                lobj_IG_ProjectTemplate.DateDueDays = txtDateDueDays.Text
                lobj_IG_ProjectTemplate.Descr = txtDescr.Text
                If chkMustConfirm.Checked Then
                    lobj_IG_ProjectTemplate.MustConfirm = 1
                Else
                    lobj_IG_ProjectTemplate.MustConfirm = 0
                End If

                lobj_IG_ProjectTemplate.Priority = ddPriority.Text
                lobj_IG_ProjectTemplate.ProjectType = ddProjectType.Text
                lobj_IG_ProjectTemplate.ProjectTypeID = ddProjectType.SelectedValue
                lobj_IG_ProjectTemplate.ReminderDateDays = txtReminderDateDays.Text
                lobj_IG_ProjectTemplate.TaskType = ddTaskType.Text
                lobj_IG_ProjectTemplate.AssignedBy = ddAssignedBy.SelectedValue
                lobj_IG_ProjectTemplate.AssignedTo = ddAssignedTo.SelectedValue
                lobj_IG_ProjectTemplate.Notes = txtNotes.Text


                If chkGlobal.Checked Then
                    lobj_IG_ProjectTemplate.GlobalTask = 1
                Else
                    lobj_IG_ProjectTemplate.GlobalTask = 0
                End If

                If chkPublic.Checked Then
                    lobj_IG_ProjectTemplate.IsPublic = 1
                Else
                    lobj_IG_ProjectTemplate.IsPublic = 0
                End If

                lobj_IG_ProjectTemplate.Hours = txtHours.Text
                lobj_IG_ProjectTemplate.HoursProjected = txtHoursProjected.Text
                lobj_IG_ProjectTemplate.Budget = txtBudget.Text
                lobj_IG_ProjectTemplate.Actual = txtActual.Text

                If chkMilestone.Checked Then
                    lobj_IG_ProjectTemplate.MileStone = 1
                Else
                    lobj_IG_ProjectTemplate.MileStone = 0

                End If

                ' Same parent lookup as in the update branch, so a parent must be selected here
                ' too.
                lobj_IG_ProjectTemplate.ParentTaskTemplateID = CType(ddParentTask.SelectedItem, DataRowView)("TemplateID")
                lobj_IG_ProjectTemplate.DaysDueFromParentTaskClosed = txtDaysDueFromParentTaskClosed.Text
                lobj_IG_ProjectTemplate.NotifyEmail = txtNotifyEmail.Text.Trim


                ' The text returned by InsertProjectTemplate is shown as the message.
                MessageBox.Show(lobj_IG_ProjectTemplate.InsertProjectTemplate, "Message",
                        MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
            ' Refills the grid so the change shows. After an insert txtTemplateID is still empty,
            ' so no row is reselected by ID.
            GetProjectTemplates()

        End If
    End Sub


    Private Sub dgProjectTasks_SelectedRowsChanged(ByVal sender As System.Object, ByVal ne As System.EventArgs) Handles dgProjectTasks.SelectedRowsChanged
        ' call getcurrent record whenever a different row is selected
        If mbol_InitialLoadDone Then
            ' GetCurrentRecord is skipped when the refilled table has no rows.
            If DsProjectTemplate1.Tables(0).Rows.Count > 0 Then
                Call GetCurrentRecord()
            End If
        End If
    End Sub

    Private Sub ddProjectType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddProjectType.SelectedIndexChanged
        If mbol_InitialLoadDone Then
            ' Clearing first empties txtTemplateID, so the refill does not try to reselect an ID
            ' from the previous project type.
            ClearFormForNewInsert()
            GetProjectTemplates()
        End If
    End Sub

    ''' <summary>
    ''' Resets only these six fields, with the day counts set to "0". Check boxes, pick lists,
    ''' hours, budget, notify email and parent task keep their current values.
    ''' </summary>
    Private Sub ClearFormForNewInsert()

        txtDateDueDays.Text = "0"
        txtReminderDateDays.Text = "0"
        txtDescr.Text = ""
        txtTemplateID.Text = ""
        txtNotes.Text = ""
        txtDaysDueFromParentTaskClosed.Text = "0"

    End Sub


End Class
