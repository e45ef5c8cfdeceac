' Draws a Gantt chart of one project's tasks, chosen from a drop-down of projects. Load binds the
' drop-down to the project table, and each selection change passes the selected row's ProjectID to
' GetProjectTaskGanttChart. That method reads the project's rows from Task_View. Chart series 0
' gets a single project bar, and series 1 gets one bar per task that ends on the task's due date.
' Errors in load or selection are logged through IG_Error and shown in a message box, while errors
' inside the chart method are rethrown to the selection handler.
Imports BelreNo

Public Class frmProjectGantt
    Inherits WC_WindowsForm

#Region "Member variables"


#End Region

    Private Sub frmProjectGantt_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Try

            'Set up the form defaults.
            Dim objFormSetup As New FormSetUp
            objFormSetup.ApplyDefaults(Me)

            Dim objProject As New IG_Project
            Dim dtProjects As DataTable = objProject.GetProjectsDataTable(False, False, 0)

            'Set the drop down list
            Me.ddProject.DataSource = dtProjects
            ' The selection handler reads the ProjectID column straight from the selected
            ' DataRowView, and the ProjectName column supplies the visible text.
            Me.ddProject.ValueMember = "ProjectID"
            Me.ddProject.DisplayMember = "ProjectName"

        Catch ex As Exception

            ' Details of the exception, the user and the database are copied into an error record
            ' before it is saved.
            Dim objError As New IG_Error

            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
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

    Private Sub GetProjectTaskGanttChart(ByVal iProjectID As Integer)

        Try

            'Populate the Project data.
            Dim objData As New IG_Data("")
            Dim strSQL As String = "Select * From Task_View where Tasks_ProjectID = " & iProjectID.ToString & "  Order By Tasks_DateDue ASC"

            Dim TaskAL As ArrayList = New ArrayList
            Dim startdateAL As ArrayList = New ArrayList
            Dim enddateAL As ArrayList = New ArrayList
            Dim TaskAL1 As ArrayList = New ArrayList
            Dim startdateAL1 As ArrayList = New ArrayList
            Dim enddateAL1 As ArrayList = New ArrayList

            Dim sChartTitle As String = ""
            Dim bProjectCreated As Boolean = False
            Dim dtProjectStartDate As DateTime
            Dim dtProjectEndDate As DateTime


            objData.OpenDataReader(strSQL)
            While objData.DataReader.Read

                ' The project's name and dates are taken from the first row only. If the project
                ' has no task rows, the title stays empty and both project dates keep their
                ' default DateTime value.
                If bProjectCreated = False Then
                    dtProjectStartDate = CType(objData.DataReader("Project_DateCreated"), Date)
                    dtProjectEndDate = CType(objData.DataReader("Project_DateDue"), Date)
                    sChartTitle = objData.DataReader("Project_ProjectName").ToString
                    bProjectCreated = True
                End If

                Dim iHoursTotal As Double = CType(objData.DataReader("Tasks_HoursProjected"), Double)
                Dim iDays As Double
                ' The bar length in days comes from projected hours: for example, 10 hours gives 2
                ' days, 48 hours gives 48/24+1 = 3 days, and 36 hours gives 2.5 days.
                If iHoursTotal < 24 Then
                    iDays = 2
                Else
                    iDays = (iHoursTotal / 24) + 1

                End If
                ' Converting to a short date string and back drops the time of day, so bars align
                ' to midnight.
                Dim dtTaskStartDate As Date = CType(CType(objData.DataReader("Tasks_DateDue"), Date).ToShortDateString, Date)

                ' The bar begins before the due date: a task due on the 10th with 48 hours begins
                ' on the 7th.
                Dim dtTaskEndDate As Date = dtTaskStartDate.AddDays(-1 * iDays)

                'Add items to the array
                TaskAL.Add("Task " & objData.DataReader("Tasks_TaskID").ToString)
                ' The computed earlier date becomes the bar's first Y value and the due date its
                ' second, despite the variable names.
                startdateAL.Add(dtTaskEndDate)
                enddateAL.Add(dtTaskStartDate)

            End While

            objData.CloseDataReader()
            objData.Dispose()

            'Bind the project series to the chart 
            Me.chartProjectTasksGantt.Titles(0).Text = sChartTitle
            ' Points are appended here without clearing, with the created date and due date as the
            ' bar's two Y values.
            Me.chartProjectTasksGantt.Series(0).Points.AddXY("Project", dtProjectStartDate, dtProjectEndDate)

            'Bind the tasks series to the chart
            Me.chartProjectTasksGantt.Series(1).Points.DataBindXY(TaskAL, startdateAL, enddateAL)


        Catch ex As Exception
            Throw ex
        End Try


    End Sub

    Private Sub ddProject_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ddProject.SelectedIndexChanged

        Me.Cursor = Cursors.WaitCursor

        Try
            ' The check skips the chart when nothing is selected, for example while the list is
            ' empty.
            If Not Me.ddProject.SelectedItem Is Nothing Then
                Me.GetProjectTaskGanttChart(CType(CType(Me.ddProject.SelectedItem, System.Data.DataRowView)("ProjectID"), Integer))
            End If
        Catch ex As Exception

            Dim objError As New IG_Error

            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

        Me.Cursor = Cursors.Default

    End Sub

End Class
