' Lets a user search tasks by a date range on a chosen date field, an assigned user, a keyword or
' a comma-separated list of task IDs, shows the matches in an Xceed grid, and opens the chosen
' tasks, their project or their profile in other MDI child forms. On load, GetSetUp fills the
' color legend and the user pick list before any query runs, because the grid's row-adding handler
' takes its colors from legend entries by position. Preview runs the text from GetTaskSQLText
' through GetTasks into DsTaskSelector1. Select and the context-menu items then take task IDs
' either from the grid's selected rows or from the whole result. GetTasks, cmdSelect_Click and
' MenuItem5_Click hand errors to IG_Error.RecordError and show a message, while several other
' methods rethrow.
Imports BelreNo.WC_ApplicationManager

Partial Public Class frmTasksBrowser
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Runs all setup when the form loads; the setup itself lives in the Friend method GetSetUp.
    ''' </summary>
    Private Sub frmTasksBrowser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetSetUp()
    End Sub

    Friend Sub GetSetUp()
        Dim objFormSetUp As New FormSetUp

        objFormSetUp.ApplyDefaults(Me)

        ' The legend must be filled before any rows reach dgTasks, because
        ' GridControl1_AddingDataRow reads legend items 0 and 1 for the overdue and must-confirm
        ' colors.
        GetTaskColors()

        ' Loads the user pick list, including the added All Users entry, which GetTaskSQLText
        ' treats as no user filter.
        GetUsers()

        Dim objDisplay As New XceedGridDisplay
        ' The same nineteen column names are passed again in GetTasks after each fill, so a column
        ' added here must also be added there.
        Dim colListing As New ArrayList

        colListing.Add("TaskId")
        colListing.Add("Descr")
        colListing.Add("DateDue")
        colListing.Add("DateCreated")
        colListing.Add("ProfileName")
        colListing.Add("ProjectName")
        colListing.Add("AssignedByUsername")
        colListing.Add("AssignedToUsername")
        colListing.Add("TaskType")
        colListing.Add("Closed")
        colListing.Add("DateClosed")
        colListing.Add("Started")
        colListing.Add("DateStarted")
        colListing.Add("Confirmed")
        colListing.Add("ConfirmedDate")
        colListing.Add("Hours")
        colListing.Add("HoursProjected")
        colListing.Add("IsPublic")
        colListing.Add("ContactProfileName")

        objDisplay.ShowListingDataColumns(dgTasks, colListing)

        ' Selects the first search field so ddTaskField.Text holds a field name before the first
        ' preview; GetTaskSQLText maps that text to a date column.
        ddTaskField.SelectedIndex = 0

        ToolTip1.SetToolTip(ddTaskField, "Select Task Field to Search By.")
        ToolTip1.SetToolTip(cmdSelect, "Select Tasks That Match Your Critera")
        ToolTip1.SetToolTip(cmdPreview, "Preview Tasks That Match Your Critera.")
        ToolTip1.SetToolTip(ddUser, "Search Tasks by User.")
        ToolTip1.SetToolTip(cmdExcelExport, "This will Export The Results Below Into a Microsoft Excel Spreadsheet on your Computer (You Must have Excel Installed To Use This Feature)")
        ToolTip1.SetToolTip(dteStartDate, "Click Down Arrow to Pick Date From Calendar.")
        ToolTip1.SetToolTip(dteEndDate, "Click Down Arrow to Pick Date From Calendar.")
        ToolTip1.SetToolTip(lstvColorLegend, "Task Colors (Editable By Your Administrator) Help You To Easily IndentifyTypes Of Upcoming Tasks.")
        ToolTip1.SetToolTip(dgTasks, "Right-Click Here to View Details.")
    End Sub

    Friend Sub GetUsers()
        Try
            ' Clearing first keeps repeated calls from stacking duplicate users in the pick list.
            DsUserPickList1.Clear()

            daUserPickList.SelectCommand.CommandText = "Select UserName, UserNum From Users Where Inactive = 0 Order by Username ASC"
            ' The data adapter opens and closes the connection itself when it starts closed; the
            ' Finally block closes it if it was left open.
            daUserPickList.Fill(DsUserPickList1)

            ' The extra row is appended after the sorted names, with column 0 as UserName and
            ' column 1 as UserNum, matching the select order above.
            Dim newRow As DataRow
            newRow = DsUserPickList1.Tables(0).NewRow()
            newRow(0) = "All Users"
            newRow(1) = 0
            DsUserPickList1.Tables(0).Rows.Add(newRow)

            ' Value 0 belongs to the All Users row, so no user filter applies until the user picks
            ' a name.
            Me.ddUser.SelectedValue = 0
        Catch ex As Exception
            Throw ex
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
        End Try
    End Sub

    ''' <summary>
    ''' A non-empty task ID box replaces all other criteria. Otherwise, rows are filtered by the
    ''' chosen date field between the two pickers, plus optional user and keyword conditions that
    ''' are appended as AND clauses.
    ''' </summary>
    Friend Function GetTaskSQLText() As String
        Dim strSQL As String = ""
        Dim strDateField As String = ""

        Dim strUser, strNotes, strKeyword As String
        strUser = "" : strNotes = "" : strKeyword = ""

        'Decide what field to search by:
        Select Case Me.ddTaskField.Text
            ' Maps the display text of the search-field box to the Tasks column used in the date
            ' range.
            Case "Date Due"
                strDateField = "Tasks.DateDue"

            Case "Date Confirmed"
                strDateField = "Tasks.ConfirmedDate"

            Case "Date Started"
                strDateField = "Tasks.DateStarted"

            Case "Date Closed"
                strDateField = "Tasks.DateClosed"
        End Select

        ' Each single quote is doubled so the text stays inside the SQL string literal; for
        ' example, O'Neil becomes O''Neil. A task matches when the text appears anywhere in either
        ' Notes or Descr.
        If Trim(txtKeyword.Text) <> "" Then
            strKeyword = " AND (Tasks.Notes LIKE '%" & Replace(txtKeyword.Text, "'", "''") & "%' OR Tasks.Descr LIKE '%" & Replace(txtKeyword.Text, "'", "''") & "%')"
        End If

        'Assigned To:
        If Me.ddUser.Text <> "All Users" Then
            ' Filters on Tasks.UserNum, which is the assigned-to user joined as Users2, not the
            ' AssignedBy user.
            strUser = " AND Tasks.UserNum = " & Me.ddUser.SelectedValue.ToString
        End If

        'TaskIDs Filter:
        If txtTaskID.Text.Trim <> String.Empty Then
            Dim TaskId As String
            Dim strTaskIDs As String = ""

            ' Entries that are not whole numbers are skipped, so "12, x, 7" yields "12, 7"; only
            ' parsed integers reach the IN list.
            For Each TaskId In txtTaskID.Text.Trim.Split(",".ToCharArray)
                Dim intTaskId As Integer
                If Not Integer.TryParse(TaskId.Trim, intTaskId) Then Continue For
                If strTaskIDs = String.Empty Then
                    strTaskIDs = intTaskId.ToString
                Else
                    strTaskIDs = strTaskIDs & ", " & intTaskId.ToString
                End If
            Next

            ' ID mode uses the same joins as date mode, but its WHERE clause tests only TaskID, so
            ' the dates, user and keyword are ignored.
            strSQL = "Select Tasks.*, TaskType.*, Users1.UserNum as AssignedByUserNum, Users1.Username as AssignedByUsername, Users2.UserNum as AssignedToUserNum, Users2.Username as AssignedToUsername," & _
                     " Profile.ASF as ProfileName, Project.ProjectName, Profile2.ASF as ContactProfileName " & _
                     "From Tasks LEFT OUTER JOIN TaskType ON Tasks.TaskType = TaskType.TaskType LEFT OUTER JOIN Users Users1 ON Tasks.AssignedBy = Users1.UserNum" & _
                     " LEFT OUTER JOIN Users Users2 On Tasks.UserNum = Users2.UserNum" & _
                     " LEFT OUTER JOIN Profile ON Tasks.ProfileID = Profile.ProfileId" & _
                     " LEFT OUTER JOIN Project ON Tasks.ProjectID = Project.ProjectID" & _
                     " Left Outer Join Profile as Profile2 on Tasks.ContactProfileID = Profile2.ProfileID" & _
                     " WHERE (Tasks.TaskID IN (" & strTaskIDs & "))"
        Else
            ' The LEFT OUTER JOINs keep tasks that lack a type, user, profile, project or contact,
            ' and Profile is joined twice under two aliases. Dates are sent as ToShortDateString
            ' text. The end bound is the day after the end picker, tested with a strict less-than,
            ' so the whole end day is included: with equal pickers, every task on that day is
            ' returned, including ones with a time of day.
            strSQL = "Select Tasks.*, TaskType.*, Users1.UserNum as AssignedByUserNum, Users1.Username as AssignedByUsername, Users2.UserNum as AssignedToUserNum, Users2.Username as AssignedToUsername," & _
                   " Profile.ASF as ProfileName, Project.ProjectName, Profile2.ASF as ContactProfileName" & _
                   " From Tasks LEFT OUTER JOIN TaskType ON Tasks.TaskType = TaskType.TaskType LEFT OUTER JOIN Users Users1 ON Tasks.AssignedBy = Users1.UserNum" & _
                   " LEFT OUTER JOIN Users Users2 On Tasks.UserNum = Users2.UserNum" & _
                   " LEFT OUTER JOIN Profile ON Tasks.ProfileID = Profile.ProfileId" & _
                   " LEFT OUTER JOIN Project ON Tasks.ProjectID = Project.ProjectID" & _
                   " Left Outer Join Profile as Profile2 on Tasks.ContactProfileID = Profile2.ProfileID" & _
                   " WHERE " & _
                       strDateField & " >= '" & Me.dteStartDate.Value.ToShortDateString & "' AND " & _
                       strDateField & " < '" & Me.dteEndDate.Value.AddDays(1).ToShortDateString & "' " & _
                       strUser & strKeyword & strNotes

        End If

        Return strSQL

    End Function

    Friend Sub GetTasks()

        Try

            ' Clears the first table before refilling so results don't accumulate. If the fill
            ' then fails, the table stays empty, and a caller's record check reports no results.
            DsTaskSelector1.Tables(0).Clear()

            daTasks.SelectCommand.CommandText = GetTaskSQLText()

            ' Allows the query up to 240 seconds before the command times out.
            daTasks.SelectCommand.CommandTimeout = 240

            daTasks.Fill(DsTaskSelector1)

            ' Passes the column list to the grid display again after each fill, using the same
            ' names as GetSetUp.
            Dim objDisplay As New XceedGridDisplay()
            Dim colListing As New ArrayList

            colListing.Add("TaskId")
            colListing.Add("Descr")
            colListing.Add("DateDue")
            colListing.Add("DateCreated")
            colListing.Add("ProfileName")
            colListing.Add("ProjectName")
            colListing.Add("AssignedByUsername")
            colListing.Add("AssignedToUsername")
            colListing.Add("TaskType")
            colListing.Add("Closed")
            colListing.Add("DateClosed")
            colListing.Add("Started")
            colListing.Add("DateStarted")
            colListing.Add("Confirmed")
            colListing.Add("ConfirmedDate")
            colListing.Add("Hours")
            colListing.Add("HoursProjected")
            colListing.Add("IsPublic")
            colListing.Add("ContactProfileName")
            objDisplay.ShowListingDataColumns(dgTasks, colListing)


        Catch ex As Exception
            ' The exception is logged and shown here, not rethrown, so cmdPreview_Click still goes
            ' on to its record check.
            Dim objError As New IG_Error
            objError.ErrorDate = System.DateTime.Now.ToString
            objError.UserName = ApplicationInstance.WC_Username
            objError.DBName = ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()

            MessageBox.Show(ex.Message & vbCr & vbCr & ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Depends on a prior preview, since the record check and ID list read the filled result, not a
    ''' fresh query.
    ''' </summary>
    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        Me.Cursor = Cursors.WaitCursor

        Try

            ' The form is created before the record check; if the check fails, it is never shown.
            Dim objTasksMain As New frmTasksMain
            Dim objTask As String

            ' CheckIfDatasetHasRecords shows its own message, so this handler only resets the
            ' cursor and leaves.
            If CheckIfDatasetHasRecords() = False Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            ' If any grid data rows are selected, only their IDs are passed; otherwise every ID in
            ' the result is. Each ID string is converted back to Integer.
            For Each objTask In GetTaskIDs(DataGridHasSelectedRows())
                objTasksMain.AddTaskID(CType(objTask, Integer))
            Next

            ' Attaches the new form to this form's ParentForm and maximizes it before
            ' ShowInSelvaTix.
            objTasksMain.MdiParent = Me.ParentForm
            objTasksMain.WindowState = FormWindowState.Maximized
            objTasksMain.ShowInSelvaTix()

        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = System.DateTime.Now.ToString
            objError.UserName = ApplicationInstance.WC_Username
            objError.DBName = ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()

            MessageBox.Show(ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Sits after the Try block, so the cursor resets both on success and after a handled
        ' error.
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub cmdPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPreview.Click

        ' The record check after the search serves only to show the no-results message; the cursor
        ' is reset on both paths.
        Me.Cursor = Cursors.WaitCursor

        GetTasks()

        If CheckIfDatasetHasRecords() = False Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Me.Cursor = Cursors.Default
    End Sub

    Private Function CheckIfDatasetHasRecords() As Boolean

        Try
            ' An empty first table shows an information message and returns False, which stops the
            ' callers before they open anything.
            If DsTaskSelector1.Tables(0).Rows.Count = 0 Then
                MessageBox.Show("Your Selection produces no results.  Please select at least 1 Task before proceeding", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Return False
            End If

            Return True
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    Private Sub cmdExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelExport.Click
        Dim objExcelExport As New IG_ExcelExport

        ' Exports whatever rows the grid currently holds, so a preview must run first to have
        ' results.
        objExcelExport.CreateExcelFileFromXceedGrid(dgTasks)
        objExcelExport = Nothing
    End Sub

    'Takes a bulean field determing whether the datagrid has selected records.  If so, gets all TaskID's
    'From the Xceed Datagrid. If not gets all TaskiD's from the dataset.  Then returns in an array List.

    Public Function GetTaskIDs(ByVal bolDataGridHasSelectedRows As Boolean) As ArrayList
        Try
            ' IDs come back as strings. When nothing is selected, they are read from the "Tasks"
            ' table of DsTasksSelector1; otherwise, only grid rows with IsSelected set count.
            Dim colTaskIDs As New ArrayList
            Dim objRow As DataRow
            Dim objdgTaskRow As Xceed.Grid.DataRow

            If bolDataGridHasSelectedRows = False Then
                For Each objRow In DsTasksSelector1.Tables("Tasks").Rows
                    colTaskIDs.Add(objRow("TaskId").ToString)
                Next
            Else
                For Each objdgTaskRow In dgTasks.DataRows
                    If objdgTaskRow.IsSelected = True Then
                        ' The cell value is turned into a string so both branches fill the list
                        ' with the same type.
                        colTaskIDs.Add(objdgTaskRow.Cells("TaskId").Value.ToString)
                    End If
                Next
            End If

            Return colTaskIDs

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    'This function takes a datarow that has been selected by the user on the Xceed grid and determines if there are any datarows present
    'If there are it returns True
    Public Function DataGridHasSelectedRows() As Boolean
        Dim objSelectedRow As Xceed.Grid.Row
        Dim intSelectedDataRows As Integer

        Try
            intSelectedDataRows = 0

            ' Only Xceed DataRow entries are counted, and other row kinds in SelectedRows are
            ' ignored. A selection with none of them returns False, which makes callers fall back
            ' to all rows or stop.
            For Each objSelectedRow In dgTasks.SelectedRows
                If TypeOf objSelectedRow Is Xceed.Grid.DataRow Then
                    intSelectedDataRows = intSelectedDataRows + 1
                End If
            Next

            If intSelectedDataRows > 0 Then
                Return True

            Else
                Return False
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Builds a Tasks query for the IDs that GetTaskIDs returns. For IDs 5 and 9, the result is
    ''' "Select * From Tasks Where TaskID in  (5, 9)": the first ID opens the parenthesis and each
    ''' later one adds a comma.
    ''' </summary>
    Public Function GetSQLToPassToMainForm() As String
        Dim strEntityId As String
        Dim intEntityIndex As Integer
        Dim strSQL As String

        Try
            strSQL = "Select * From Tasks Where TaskID in "
            intEntityIndex = 0

            For Each strEntityId In GetTaskIDs(DataGridHasSelectedRows)
                intEntityIndex = intEntityIndex + 1
                If intEntityIndex = 1 Then
                    strSQL = strSQL & " (" & strEntityId
                Else
                    strSQL = strSQL & ", " & strEntityId
                End If
            Next

            strSQL = strSQL & ")"

            Return strSQL

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Colors each row as Xceed adds it. Whole-row colors come from the legend entry whose first
    ''' column equals the row's TaskType. Then the Descr cell is colored for unconfirmed
    ''' must-confirm tasks, and the DateDue cell for open overdue tasks, so these cell colors show
    ''' over the row colors.
    ''' </summary>
    Private Sub GridControl1_AddingDataRow(sender As Object, e As Xceed.Grid.AddingDataRowEventArgs) Handles dgTasks.AddingDataRow
        Dim objRow As Xceed.Grid.DataRow
        Dim objLegendRow As ListViewItem

        objRow = e.DataRow

        'First determine color:
        For Each objLegendRow In lstvColorLegend.Items
            ' The loop doesn't stop at a match, so if several legend entries carry the same text,
            ' the last one sets the colors.
            If objLegendRow.SubItems(0).Text = CType(objRow, Xceed.Grid.CellRow).Cells("TaskType").Value.ToString Then
                objRow.BackColor = objLegendRow.SubItems(1).BackColor
                objRow.ForeColor = objLegendRow.SubItems(1).ForeColor
            End If
        Next

        'Next determine if the task must be confirmed:
        If (CBool(CType(objRow, Xceed.Grid.CellRow).Cells("MustConfirm").Value) = True And _
            CBool(CType(objRow, Xceed.Grid.CellRow).Cells("Confirmed").Value) = False) Then
            ' Items(1) is the must-confirm entry, because GetTaskColors adds it second, right
            ' after the overdue entry, from the first Settings row.
            CType(objRow, Xceed.Grid.CellRow).Cells("Descr").BackColor = lstvColorLegend.Items(1).SubItems(1).BackColor
            CType(objRow, Xceed.Grid.CellRow).Cells("Descr").ForeColor = lstvColorLegend.Items(1).SubItems(1).ForeColor
        End If

        'Finally determine if the task is over-due:
        If CType(CType(objRow, Xceed.Grid.CellRow).Cells("DateDue").Value, DateTime) < DateTime.Today.AddDays(1) And _
            CBool(CType(objRow, Xceed.Grid.CellRow).Cells("Closed").Value) = False Then
            ' A task counts as overdue when its due date is before midnight tomorrow (due today or
            ' earlier) and it isn't closed. Items(0) is the overdue legend entry.
            CType(objRow, Xceed.Grid.CellRow).Cells("DateDue").BackColor = lstvColorLegend.Items(0).SubItems(1).BackColor
            CType(objRow, Xceed.Grid.CellRow).Cells("DateDue").ForeColor = lstvColorLegend.Items(0).SubItems(1).ForeColor
        End If

    End Sub

    Private Sub dataRowTemplate1_CellValueChanged(sender As Object, e As EventArgs) Handles dataRowTemplate1.CellValueChanged

    End Sub

    ''' <summary>
    ''' Builds the legend: for each Settings row, an overdue entry and a must-confirm entry, then
    ''' one entry per task type in name order. Column 0 holds the label, and column 1 holds a "-"
    ''' cell carrying the colors that GridControl1_AddingDataRow copies.
    ''' </summary>
    Public Sub GetTaskColors()
        Try
            Me.SqlCommand1.CommandText = "Select * From Settings"

            Me.SqlConnection1.Open()

            ' Setting colors are read as HTML color strings through ColorTranslator.FromHtml,
            ' which accepts forms such as "#FF0000" or a named color.
            Dim drTaskColors As SqlClient.SqlDataReader = Me.SqlCommand1.ExecuteReader

            While drTaskColors.Read

                Dim objTaskOverDueItem As New ListViewItem
                Dim objMustConfirmItem As New ListViewItem

                ' With item style turned off, the colors set on subitem 1 are shown instead of
                ' being overridden by the item's own style.
                objTaskOverDueItem.UseItemStyleForSubItems = False
                objMustConfirmItem.UseItemStyleForSubItems = False

                Dim objTaskOverDueSubItem As New ListViewItem.ListViewSubItem
                Dim objTaskOverDueColorSubItem As New ListViewItem.ListViewSubItem
                Dim objMustConfirmSubItem As New ListViewItem.ListViewSubItem
                Dim objMustConfirmColorSubItem As New ListViewItem.ListViewSubItem

                objTaskOverDueItem.SubItems.Add(objTaskOverDueSubItem)
                objTaskOverDueItem.SubItems.Add(objTaskOverDueColorSubItem)
                objMustConfirmItem.SubItems.Add(objMustConfirmSubItem)
                objMustConfirmItem.SubItems.Add(objMustConfirmColorSubItem)

                objTaskOverDueItem.SubItems(0).Text = "Task Overdue"
                objTaskOverDueItem.SubItems(1).Text = "-"

                objTaskOverDueItem.SubItems(1).ForeColor = ColorTranslator.FromHtml(drTaskColors("TaskOverDueFontColor").ToString)
                objTaskOverDueItem.SubItems(1).BackColor = ColorTranslator.FromHtml(drTaskColors("TaskOverDueBackColor").ToString)

                objMustConfirmItem.SubItems(0).Text = "Task Must Be Confirmed"
                objMustConfirmItem.SubItems(1).Text = "-"

                objMustConfirmItem.SubItems(1).ForeColor = ColorTranslator.FromHtml(drTaskColors("TaskMustConfirmFontColor").ToString)
                objMustConfirmItem.SubItems(1).BackColor = ColorTranslator.FromHtml(drTaskColors("TaskMustConfirmBackColor").ToString)

                lstvColorLegend.Items.Add(objTaskOverDueItem)
                lstvColorLegend.Items.Add(objMustConfirmItem)

            End While

            ' The connection is closed before reopening so the same SqlCommand can run the second
            ' query; a connection allows one open reader at a time by default.
            Me.SqlConnection1.Close()


            Me.SqlCommand1.CommandText = "Select * From TaskType Order BY TaskType ASC"

            Me.SqlConnection1.Open()

            Dim drTaskTypes As SqlClient.SqlDataReader = Me.SqlCommand1.ExecuteReader

            While drTaskTypes.Read

                Dim objNewItem As New ListViewItem

                objNewItem.UseItemStyleForSubItems = False

                Dim objSubItem As New ListViewItem.ListViewSubItem
                Dim objSubItemColor As New ListViewItem.ListViewSubItem

                objNewItem.SubItems.Add(objSubItem)
                objNewItem.SubItems.Add(objSubItemColor)

                objNewItem.SubItems(0).Text = drTaskTypes("TaskType").ToString
                objNewItem.SubItems(1).Text = "-"

                ' A stored value of "Default" leaves the ListView's own color in place instead of
                ' parsing a color string.
                If Not drTaskTypes("FontColor").ToString = "Default" Then objNewItem.SubItems(1).ForeColor = ColorTranslator.FromHtml(drTaskTypes("FontColor").ToString)
                If Not drTaskTypes("BackColor").ToString = "Default" Then objNewItem.SubItems(1).BackColor = ColorTranslator.FromHtml(drTaskTypes("BackColor").ToString)

                lstvColorLegend.Items.Add(objNewItem)

                objNewItem = Nothing
                objSubItem = Nothing
                objSubItemColor = Nothing

            End While

            Me.SqlConnection1.Close()


        Catch ex As Exception
            Throw ex
        Finally
            ' Closes the connection if a read failed after it was opened.
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
        End Try
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' Unlike cmdSelect_Click, this requires a grid selection and never falls back to the whole
        ' result.
        Me.Cursor = Cursors.WaitCursor

        Try

            If DataGridHasSelectedRows() = False Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            Dim objTaskForm As New frmTasksMain
            Dim intRowIndex As Integer = 0
            Dim strSQL As String = ""

            ' Walks the grid rows by index and adds the TaskId of each selected row, converted
            ' with CInt.
            While (intRowIndex <= dgTasks.DataRows.Count - 1)
                If dgTasks.DataRows(intRowIndex).IsSelected Then
                    objTaskForm.AddTaskID(CInt(dgTasks.DataRows(intRowIndex).Cells("TaskId").Value))
                End If
                intRowIndex = intRowIndex + 1
            End While

            ' Uses this form's MdiParent as the new form's parent, not ParentForm as
            ' cmdSelect_Click does.
            objTaskForm.MdiParent = Me.MdiParent
            objTaskForm.WindowState = FormWindowState.Maximized
            objTaskForm.ShowInSelvaTix()

        Catch ex As Exception
            Throw ex
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            If DataGridHasSelectedRows() = False Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            Dim intRowIndex As Integer = 0
            Dim ProjectID As Integer = 0

            ' If several selected tasks have projects, the last one in grid order wins. An empty
            ' value (a null reads as "") or "0" means no project.
            While (intRowIndex <= dgTasks.DataRows.Count - 1)
                If dgTasks.DataRows(intRowIndex).IsSelected Then
                    If dgTasks.DataRows(intRowIndex).Cells("ProjectID").Value.ToString <> "" And dgTasks.DataRows(intRowIndex).Cells("ProjectID").Value.ToString <> "0" Then
                        ProjectID = CType(dgTasks.DataRows(intRowIndex).Cells("ProjectID").Value, Integer)

                    End If
                End If
                intRowIndex = intRowIndex + 1
            End While

            If Not ProjectID = 0 Then
                Dim objProjectForm As New frmProjectMain
                ' Hands the project query to the new form through its txtSQLText box before
                ' showing it.
                objProjectForm.txtSQLText.Text = "Select * From Project Where ProjectID = " & ProjectID.ToString
                objProjectForm.MdiParent = Me.MdiParent
                objProjectForm.WindowState = FormWindowState.Maximized
                objProjectForm.ShowInSelvaTix()
            Else
                MessageBox.Show("There is no Project associated with this task", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Me.Cursor = Cursors.WaitCursor

        Try

            If DataGridHasSelectedRows() = False Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            Dim intRowIndex As Integer = 0
            Dim ProfileID As Integer = 0

            ' As with projects, the last selected row that has a non-empty, non-zero ProfileID
            ' decides which profile opens.
            While (intRowIndex <= dgTasks.DataRows.Count - 1)
                If dgTasks.DataRows(intRowIndex).IsSelected Then
                    If dgTasks.DataRows(intRowIndex).Cells("ProfileID").Value.ToString <> "" And dgTasks.DataRows(intRowIndex).Cells("ProfileID").Value.ToString <> "0" Then
                        ProfileID = CType(dgTasks.DataRows(intRowIndex).Cells("ProfileID").Value, Integer)
                    End If
                End If
                intRowIndex = intRowIndex + 1
            End While

            If Not ProfileID = 0 Then
                Dim objProfileForm As New frmProfilesMain
                ' Hands the profile query to the new form through its txtSQLText box before
                ' showing it.
                objProfileForm.txtSQLText.Text = "Select * From Profile Where ProfileID = " & ProfileID.ToString

                objProfileForm.MdiParent = Me.MdiParent
                objProfileForm.WindowState = FormWindowState.Maximized
                objProfileForm.ShowInSelvaTix()
            Else
                MessageBox.Show("There is no Profile associated with this task", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Selects every data row, so a later Select or context-menu action works on all listed tasks.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        Try
            Dim objDataRow As Xceed.Grid.DataRow

            For Each objDataRow In dgTasks.DataRows
                objDataRow.IsSelected = True
            Next

        Catch ex As Exception
            Dim objError As New IG_Error
            objError.ErrorDate = System.DateTime.Now.ToString
            objError.UserName = ApplicationInstance.WC_Username
            objError.DBName = ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
