' Stores one ProjectTemplate row's fields in private variables, writes them to the ProjectTemplate
' table with SQL built by string concatenation, and turns a project type's template rows into
' tasks for a real project. String properties keep their values already wrapped in single quotes
' with embedded quotes doubled, so the insert and update statements splice them in as literals,
' while numbers go in through ToString. Insert, update and delete share SqlCommand1 and
' SqlConnection1. Each of them closes any open connection, reopens it, executes and closes again
' in Finally, and reports failure by returning the exception message rather than throwing. The
' task-building and lookup methods read through IG_Data instead and rethrow errors. Callers set
' the properties first, including TemplateID for update and delete, and then call the method.
Imports System.Data.SqlClient

Public Class IG_ProjectTemplate
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    ''' <summary>
    ''' Lets a designer container own this component. After the parameterless constructor has set
    ''' everything up, the instance is added to Container, so disposing the container also disposes
    ''' it.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    ''' <summary>
    ''' Runs InitializeComponent, which switches the current thread's culture to en-US and copies
    ''' the application-wide connection string into SqlConnection1. The culture change affects
    ''' Decimal and Date ToString for everything later on that thread, including the numbers and
    ''' dates concatenated into SQL here. The connection string is copied once, so later changes to
    ''' it do not reach an existing instance.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only an explicit Dispose (disposing True) touches the designer component list; a
        ' finalizer call goes straight to the base class. The list is disposed only if the
        ' designer created one.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' Both objects are created in InitializeComponent, with SqlCommand1 bound to SqlConnection1.
    ''' Every data method here reuses this single command and connection, so the CommandText set by
    ''' one call is replaced by the next.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim AppReader As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString

    End Sub
#End Region
    'Class variables
    Private mint_TemplateID As Integer = 0
    ''' <summary>
    ''' String fields start as two single quotes, which is the SQL literal for an empty string, so
    ''' an unset string property still produces valid SQL when concatenated into INSERT or UPDATE.
    ''' Integers and decimals start at 0.
    ''' </summary>
    Private mstr_ProjectType As String = "''"
    Private mint_ProjectTypeID As Integer = 0
    ''' <summary>
    ''' Integer flags such as MustConfirm, GlobalTask, IsPublic and MileStone are stored as plain
    ''' numbers. The code here compares only MustConfirm and MileStone against 1.
    ''' </summary>
    Private mint_MustConfirm As Integer = 0
    Private mstr_Priority As String = "''"
    Private mint_DateDueDays As Integer = 0
    Private mint_ReminderDateDays As Integer = 0
    Private mstr_Descr As String = "''"
    Private mstr_TaskType As String = "''"
    Private mint_GlobalTask As Integer = 0
    Private mint_IsPublic As Integer = 0
    Private mint_AssignedTo As Integer = 0
    Private mint_AssignedBy As Integer = 0
    Private mstr_Notes As String = "''"
    Private mdec_Hours As Decimal = 0.0
    Private mdec_HoursProjected As Decimal = 0.0
    Private mdec_Budget As Decimal = 0.0
    Private mdec_Actual As Decimal = 0.0
    Private mint_MileStone As Integer = 0
    ''' <summary>
    ''' A value of 0 means the template has no parent. The task-building queries select top-level
    ''' milestones with ParentTaskTemplateID = 0, and they find children by matching this column to
    ''' a parent's TemplateID.
    ''' </summary>
    Private mint_ParentTaskTemplateID As Integer = 0
    ''' <summary>
    ''' Offset in days from the parent task's due date. CreateTasksForProjectType uses it for child
    ''' tasks instead of DateDueDays.
    ''' </summary>
    Private mint_DaysDueFromParentTaskClosed As Integer = 0
    Private mstr_NotifyEmail As String = "''"


#Region "Properties"

    ''' <summary>
    ''' Like the other string properties, the getter returns the stored SQL literal, quotes
    ''' included, not the text that was assigned.
    ''' </summary>
    Public Property NotifyEmail() As String
        Get
            Return mstr_NotifyEmail
        End Get
        Set(ByVal Value As String)
            ' Uses the String.Replace instance method, so assigning Nothing raises
            ' NullReferenceException here; the other string setters call the Visual Basic Replace
            ' function instead.
            mstr_NotifyEmail = "'" & Value.Replace("'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' Setting this to 1 while ParentTaskTemplateID is above 0 is accepted here, but it makes
    ''' InsertProjectTemplate and UpdateProjectTemplate throw.
    ''' </summary>
    Public Property MileStone() As Integer
        Get
            Return mint_MileStone
        End Get
        Set(ByVal Value As Integer)
            mint_MileStone = Value
        End Set
    End Property

    Public Property ParentTaskTemplateID() As Integer
        Get
            Return mint_ParentTaskTemplateID
        End Get
        Set(ByVal Value As Integer)
            mint_ParentTaskTemplateID = Value
        End Set
    End Property

    Public Property DaysDueFromParentTaskClosed() As Integer
        Get
            Return mint_DaysDueFromParentTaskClosed
        End Get
        Set(ByVal Value As Integer)
            mint_DaysDueFromParentTaskClosed = Value
        End Set
    End Property

    ''' <summary>
    ''' Property TemplateID
    ''' </summary>
    ''' <value>Read/Write - 12</value>
    ''' <returns>None</returns>
    ''' <remarks>The TemplateID.</remarks>
    Public Property TemplateID() As Integer
        Get
            ' 0 means unset, and DeleteProjectTemplate refuses to run while it is 0.
            ' InsertProjectTemplate ignores it: the INSERT leaves the TemplateID column out and
            ' reads the new value back from @@identity.
            Return mint_TemplateID
        End Get
        Set(ByVal Value As Integer)
            mint_TemplateID = Value
        End Set
    End Property

    ''' <summary>
    ''' Property ProjectType
    ''' </summary>
    ''' <value>Read/Write - 12</value>
    ''' <returns>None</returns>
    ''' <remarks>The ProjectType.</remarks>
    Public Property ProjectType() As String
        Get
            Return mstr_ProjectType
        End Get
        Set(ByVal Value As String)
            ' Wraps the value in single quotes and doubles any quote inside it. For example, it's
            ' is stored as 'it''s', which SQL Server reads back as it's.
            mstr_ProjectType = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' Property TaskType
    ''' </summary>
    ''' <value>Read/Write - 12</value>
    ''' <returns>None</returns>
    ''' <remarks>The TaskType.</remarks>
    Public Property TaskType() As String
        Get
            Return mstr_TaskType
        End Get
        Set(ByVal Value As String)
            mstr_TaskType = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' Property ProjectTypeID
    ''' </summary>
    ''' <value>Read/Write - 4</value>
    ''' <returns>None</returns>
    ''' <remarks>The ProjectTypeID.</remarks>
    Public Property ProjectTypeID() As Integer
        Get
            Return mint_ProjectTypeID
        End Get
        Set(ByVal Value As Integer)
            mint_ProjectTypeID = Value
        End Set
    End Property

    ''' <summary>
    ''' Property MustConfirm
    ''' </summary>
    ''' <value>Read/Write - 4</value>
    ''' <returns>None</returns>
    ''' <remarks>The MustConfirm.</remarks>
    Public Property MustConfirm() As Integer
        Get
            Return mint_MustConfirm
        End Get
        Set(ByVal Value As Integer)
            mint_MustConfirm = Value
        End Set
    End Property

    ''' <summary>
    ''' Property Priority
    ''' </summary>
    ''' <value>Read/Write - 12</value>
    ''' <returns>None</returns>
    ''' <remarks>The Priority.</remarks>
    Public Property Priority() As String
        Get
            Return mstr_Priority
        End Get
        Set(ByVal Value As String)
            mstr_Priority = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' Property DateDueDays
    ''' </summary>
    ''' <value>Read/Write - 4</value>
    ''' <returns>None</returns>
    ''' <remarks>The DateDueDays.</remarks>
    Public Property DateDueDays() As Integer
        Get
            Return mint_DateDueDays
        End Get
        Set(ByVal Value As Integer)
            mint_DateDueDays = Value
        End Set
    End Property

    ''' <summary>
    ''' Property ReminderDateDays
    ''' </summary>
    ''' <value>Read/Write - 4</value>
    ''' <returns>None</returns>
    ''' <remarks>The ReminderDateDays.</remarks>
    Public Property ReminderDateDays() As Integer
        Get
            Return mint_ReminderDateDays
        End Get
        Set(ByVal Value As Integer)
            mint_ReminderDateDays = Value
        End Set
    End Property

    ''' <summary>
    ''' Property Descr
    ''' </summary>
    ''' <value>Read/Write - 12</value>
    ''' <returns>None</returns>
    ''' <remarks>The Descr.</remarks>
    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal Value As String)
            mstr_Descr = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' Property Notes
    ''' </summary>
    ''' <value>Read/Write - 12</value>
    ''' <returns>None</returns>
    ''' <remarks>The Notes.</remarks>
    Public Property Notes() As String
        Get
            Return mstr_Notes
        End Get
        Set(ByVal Value As String)
            mstr_Notes = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property


    Public Property GlobalTask() As Integer
        Get
            Return mint_GlobalTask
        End Get
        Set(ByVal Value As Integer)
            mint_GlobalTask = Value
        End Set
    End Property

    ''' <summary>
    ''' Property IsPublic
    ''' </summary>
    ''' <value>Read/Write - 4</value>
    ''' <returns>None</returns>
    ''' <remarks>The IsPublic.</remarks>
    Public Property IsPublic() As Integer
        Get
            Return mint_IsPublic
        End Get
        Set(ByVal Value As Integer)
            mint_IsPublic = Value
        End Set
    End Property

    ''' <summary>
    ''' Property AssignedTo
    ''' </summary>
    ''' <value>Read/Write - 4</value>
    ''' <returns>None</returns>
    ''' <remarks>The AssignedTo.</remarks>
    Public Property AssignedTo() As Integer
        Get
            Return mint_AssignedTo
        End Get
        Set(ByVal Value As Integer)
            mint_AssignedTo = Value
        End Set
    End Property

    ''' <summary>
    ''' Property AssignedBy
    ''' </summary>
    ''' <value>Read/Write - 4</value>
    ''' <returns>None</returns>
    ''' <remarks>The AssignedBy.</remarks>
    Public Property AssignedBy() As Integer
        Get
            Return mint_AssignedBy
        End Get
        Set(ByVal Value As Integer)
            mint_AssignedBy = Value
        End Set
    End Property

    ''' <summary>
    ''' Property Hours
    ''' </summary>
    ''' <value>Read/Write - 5</value>
    ''' <returns>None</returns>
    ''' <remarks>The Hours.</remarks>
    Public Property Hours() As Decimal
        Get
            Return mdec_Hours
        End Get
        Set(ByVal Value As Decimal)
            mdec_Hours = Value
        End Set
    End Property

    ''' <summary>
    ''' Property HoursProjected
    ''' </summary>
    ''' <value>Read/Write - 5</value>
    ''' <returns>None</returns>
    ''' <remarks>The HoursProjected.</remarks>
    Public Property HoursProjected() As Decimal
        Get
            Return mdec_HoursProjected
        End Get
        Set(ByVal Value As Decimal)
            mdec_HoursProjected = Value
        End Set
    End Property

    ''' <summary>
    ''' Property Budget
    ''' </summary>
    ''' <value>Read/Write - 5</value>
    ''' <returns>None</returns>
    ''' <remarks>The Budget.</remarks>
    Public Property Budget() As Decimal
        Get
            Return mdec_Budget
        End Get
        Set(ByVal Value As Decimal)
            mdec_Budget = Value
        End Set
    End Property

    ''' <summary>
    ''' Property Actual
    ''' </summary>
    ''' <value>Read/Write - 5</value>
    ''' <returns>None</returns>
    ''' <remarks>The Actual.</remarks>
    Public Property Actual() As Decimal
        Get
            Return mdec_Actual
        End Get
        Set(ByVal Value As Decimal)
            mdec_Actual = Value
        End Set
    End Property

#End Region

#Region "Methods"


    ''' <summary>
    ''' Inserts a record into the ProjectTemplate table using the class variable property settings.
    ''' </summary>
    ''' <returns>Success or Failure information.</returns>
    ''' <remarks>Modify as required.</remarks>
    Public Function InsertProjectTemplate() As String

        ' A milestone (MileStone = 1) may not have a parent template, and this is checked before
        ' saving. This case throws, whereas database errors below come back as the returned
        ' string, so callers need to handle both.
        If mint_MileStone = 1 And mint_ParentTaskTemplateID > 0 Then
            Throw New Exception("A template task cannot be a milestone task and have a parent task.")
        End If


        ' Column order here must match the VALUES order below. TemplateID is left out so the
        ' database assigns it. String fields drop in as ready-made quoted literals. Numbers rely
        ' on ToString under the en-US culture set in InitializeComponent, so a decimal such as 2.5
        ' is written with a period.
        Dim sqlToExec As String = " INSERT INTO ProjectTemplate(ProjectType, ProjectTypeID, TaskType, MustConfirm, Priority, DateDueDays, ReminderDateDays, Descr, GlobalTask, IsPublic, AssignedTo, AssignedBy, Notes, Hours, HoursProjected, Budget, Actual, MileStone, ParentTaskTemplateID, DaysDueFromParentTaskClosed, NotifyEmail)" & _
        "Values(" & _
        mstr_ProjectType & ", " & _
        mint_ProjectTypeID & ", " & _
        mstr_TaskType & ", " & _
        mint_MustConfirm & ", " & _
        mstr_Priority & ", " & _
        mint_DateDueDays & ", " & _
        mint_ReminderDateDays & ", " & _
        mstr_Descr & ", " & _
        mint_GlobalTask.ToString & ", " & _
        mint_IsPublic.ToString & ", " & _
        mint_AssignedTo.ToString & ", " & _
        mint_AssignedBy.ToString & ", " & _
        mstr_Notes.ToString & ", " & _
        mdec_Hours.ToString & ", " & _
        mdec_HoursProjected.ToString & ", " & _
        mdec_Budget.ToString & ", " & _
        mdec_Actual.ToString & ", " & _
        mint_MileStone.ToString & ", " & _
        mint_ParentTaskTemplateID.ToString & ", " & _
        mint_DaysDueFromParentTaskClosed.ToString & ", " & _
        mstr_NotifyEmail & ")"

        Try
            ' Closes a connection left open by an earlier call, because Open below throws on a
            ' connection that is already open.
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If

            Me.SqlCommand1.CommandText = sqlToExec
            Me.SqlConnection1.Open()

            Me.SqlCommand1.ExecuteNonQuery()

            Dim strSeqNum As String = ""
            ' Runs on the same open connection right after the insert, so @@identity returns the
            ' identity value just generated in this session. Reusing SqlCommand1 replaces the
            ' INSERT text.
            Me.SqlCommand1.CommandText = "Select @@identity"
            strSeqNum = Me.SqlCommand1.ExecuteScalar().ToString()

            ' If the new row is numbered 42, for example, the caller gets Project Template Saved -
            ' Template ID 42. The new id reaches the caller only inside this text; the TemplateID
            ' property is not updated.
            Return "Project Template Saved - Template ID " & strSeqNum

        Catch ex As Exception
            ' Any failure, including a failed Open, returns the exception message instead of a
            ' success text, so callers must check the string. Finally still closes the connection.
            Return ex.Message.ToString()
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Updates a record in the ProjectTemplate table using the class variable property settings.
    ''' </summary>
    ''' <returns>Success or Failure information.</returns>
    ''' <remarks>Modify as required.</remarks>
    Public Function UpdateProjectTemplate() As String

        ' Applies the same milestone/parent rule as InsertProjectTemplate, checked before any SQL
        ' is built.
        If mint_MileStone = 1 And mint_ParentTaskTemplateID > 0 Then
            Throw New Exception("A template task cannot be a milestone task and have a parent task.")
        End If

        ' Rewrites every column of the row whose TemplateID equals the TemplateID property.
        ' Properties not set since construction therefore overwrite the stored values with 0 or an
        ' empty string, so all of them need to be filled before calling.
        Dim sqlToExec As String = " UPDATE ProjectTemplate Set ProjectType = " & mstr_ProjectType & " , " & _
                                        "ProjectTypeID = " & mint_ProjectTypeID & " , " & _
                                        "TaskType = " & mstr_TaskType & " , " & _
                                        "MustConfirm = " & mint_MustConfirm & " , " & _
                                        "Priority = " & mstr_Priority & " , " & _
                                        "DateDueDays = " & mint_DateDueDays & " , " & _
                                        "ReminderDateDays = " & mint_ReminderDateDays & " , " & _
                                        "Descr = " & mstr_Descr & ", " & _
                                        "GlobalTask = " & mint_GlobalTask.ToString & ", " & _
                                        "IsPublic = " & mint_IsPublic.ToString & ", " & _
                                        "AssignedTo = " & mint_AssignedTo.ToString & ", " & _
                                        "AssignedBy = " & mint_AssignedBy.ToString & ", " & _
                                        "Notes = " & mstr_Notes & ", " & _
                                        "Hours = " & mdec_Hours.ToString & ", " & _
                                        "HoursProjected = " & mdec_HoursProjected.ToString & ", " & _
                                        "Budget = " & mdec_Budget.ToString & ", " & _
                                        "Actual = " & mdec_Actual.ToString & ", " & _
                                        "MileStone = " & mint_MileStone.ToString & ", " & _
                                        "ParentTaskTemplateID = " & mint_ParentTaskTemplateID & ", " & _
                                        "DaysDueFromParentTaskClosed = " & mint_DaysDueFromParentTaskClosed.ToString & ", " & _
                                        "NotifyEmail = " & mstr_NotifyEmail & _
                                        " Where TemplateID = " & mint_TemplateID


        Try
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If

            Me.SqlCommand1.CommandText = sqlToExec
            Me.SqlConnection1.Open()
            Me.SqlCommand1.ExecuteNonQuery()

            ' ExecuteNonQuery's affected-row count is not read. This success text is returned
            ' whenever no exception occurs, even if no row had that TemplateID.
            Return "Project Template Saved - Template ID " & Me.mint_TemplateID.ToString
        Catch ex As Exception
            Return ex.Message.ToString()
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Deletes the current project template.
    ''' </summary>
    ''' <returns>Success or Failure information.</returns>
    ''' <remarks>Modify as required.</remarks>
    Public Function DeleteProjectTemplate() As String

        ' Guards against the default 0 before any SQL runs. It returns a message rather than
        ' throwing, matching the string results below.
        If Me.mint_TemplateID = 0 Then
            Return "Template ID Property Must Be set"
        End If

        ' The statement matches on TemplateID alone; nothing here looks at rows whose
        ' ParentTaskTemplateID points to this template.
        Dim sqlToExec As String = "DELETE FROM ProjectTemplate WHERE TemplateID = " & Me.mint_TemplateID.ToString
        Me.SqlCommand1.CommandText = sqlToExec
        Try
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
            Me.SqlConnection1.Open()
            Me.SqlCommand1.ExecuteNonQuery()
            Return "Project Template Deleted"
        Catch ex As Exception
            Return ex.Message
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Counts ProjectTemplate rows for the given project type through a separate IG_Data instance
    ''' and returns True when there is at least one. Errors are rethrown to the caller rather than
    ''' turned into a message.
    ''' </summary>
    Public Function ProjectTypeHasTemplateTasks(ByVal iProjectTypeID As Integer) As Boolean
        Try
            Dim bReturn As Boolean = False
            Dim ImpData As New IG_Data("")

            ' Count(*) yields 0 rather than no row when nothing matches, so CInt always receives a
            ' number from this query.
            Dim iCount As Integer = CInt(ImpData.ExecuteScalarCommand("Select Count(*) From ProjectTemplate " & _
                                                                    " Where ProjectTypeID = " & iProjectTypeID.ToString _
                                                                 , IG_Data.ExpectedType.NumberType, Nothing, Nothing))

            If iCount > 0 Then
                bReturn = True
            End If

            ImpData.Dispose()

            Return bReturn

        Catch ex As Exception
            Throw ex
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Copies a project type's templates into real tasks for one project in three passes. First
    ''' come the top-level milestones, then each milestone's direct children linked to the task just
    ''' created for it, then the remaining non-milestone templates. A single IG_Task object is
    ''' refilled and inserted for each row. arr_InsertedTasks records the TemplateID of every
    ''' processed row so that later queries and checks skip it.
    ''' </summary>
    Public Function CreateTasksForProjectType(ByVal ProjectStartDate As Date, ByVal iProjectTypeID As Integer, _
                                              ByVal iProfileID As Integer, ByVal iProjectID As Integer) As String
        Try

            ' so we need to do all parent tasks first
            Dim ImpData As New IG_Data("")
            Dim dtParents As New DataTable
            Dim newTask As New IG_Task
            Dim arr_InsertedTasks As New ArrayList
            ' The first pass selects only milestones with no parent. Insert and update in this
            ' class keep milestones from having a parent, so these rows are the roots of the
            ' template tree.
            Dim strsql As String = "Select * From ProjectTemplate " & _
                                   " Where Milestone = 1 and ParentTaskTemplateID = 0 and ProjectTypeID = " & iProjectTypeID.ToString

            ImpData.GetDataAdapter(strsql, Nothing, Nothing, _
               Data.CommandType.Text, Nothing).Fill(dtParents)

            For Each roRow As DataRow In dtParents.Rows

                'So first create the task
                Dim iNewTaskID As Integer = 0
                ' Holds the parent milestone's due date so its children can offset from it in the
                ' inner loop. The initial value is overwritten before any use.
                Dim dateToUseForDueDates As New Date(1900, 1, 1)

                Dim iCurrentTemplateTaskID As Integer = CInt(roRow("TemplateID"))

                newTask.Closed = 0
                newTask.ClosedBy = 0
                ' Fields describing work done (closed, confirmed, started) are reset to 0 and a
                ' fixed date string, because the one IG_Task instance still holds the previous
                ' row's values.
                newTask.DateClosed = "1/1/1900"

                newTask.GlobalTask = CInt(roRow("GlobalTask"))  'GLOBALTASKNO
                ' Any MustConfirm other than 1 in the template, for example 2 or -1, becomes 0 on
                ' the task.
                If CInt(roRow("MustConfirm")) = 1 Then
                    newTask.MustConfirm = 1
                Else
                    newTask.MustConfirm = 0
                End If

                newTask.Confirmed = 0   'final int
                newTask.ConfirmedBy = 0 'final int
                newTask.ConfirmedDate = "1/1/1900"  'final DATETIME
                ' A reminder is set only for a positive ReminderDateDays; 0 or a negative value
                ' clears ReminderFlag. For example, ReminderDateDays 5 gives a reminder five days
                ' after ProjectStartDate, formatted by the en-US culture.
                If CInt(roRow("ReminderDateDays")) > 0 Then
                    newTask.ReminderDate = ProjectStartDate.AddDays(CInt(roRow("ReminderDateDays"))).ToString  ' REMINDERDATE
                    newTask.ReminderFlag = 1 'int
                Else
                    newTask.ReminderDate = "1/1/1900"  ' REMINDERDATE
                    newTask.ReminderFlag = 0    'int
                End If

                ' The parent's due date is ProjectStartDate plus DateDueDays, so DateDueDays 10
                ' gives a date ten days after the start. This value is kept for the children
                ' below.
                dateToUseForDueDates = ProjectStartDate.AddDays(CInt(roRow("DateDueDays")))
                newTask.DateDue = dateToUseForDueDates.ToString  ' DATEDUE
                newTask.Started = 0 'final bool
                newTask.StartedBy = 0   'final int
                newTask.DateStarted = "1/1/1900"    'final DATETIME
                newTask.IsPublic = CInt(roRow("IsPublic"))   ' bool
                newTask.ChangedBy = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username   ' varchar(50)
                newTask.ContactID = 0    ' int
                newTask.Hours = CDec(roRow("Hours"))     ' decimal(18, 2)
                ' Hours is copied into HoursProjected here, but the later HoursProjected
                ' assignment overwrites it with the template's own HoursProjected, and that is the
                ' value saved.
                newTask.HoursProjected = CDec(roRow("Hours"))    ' decimal(18, 2)
                ' ToString on a database null gives an empty string, so missing Notes, Priority,
                ' Descr, TaskType or NotifyEmail become empty text. CInt or CDec on a null column
                ' throws, and the exception is rethrown.
                newTask.Notes = roRow("Notes").ToString  ' varchar(1000)
                newTask.Priority = roRow("Priority").ToString    ' varchar(50)
                newTask.ProfileID = iProfileID   ' int
                newTask.ProjectID = iProjectID   ' int
                newTask.TaskDescription = roRow("Descr").ToString    ' varchar(50)
                newTask.TaskType = roRow("TaskType").ToString    ' varchar(50)
                newTask.AssignedBy = CInt(roRow("AssignedBY"))   ' int
                ' The template's AssignedTo value goes into the task's UserNum.
                newTask.UserNum = CInt(roRow("AssignedTo"))     ' int
                ' DateAssigned is the current time when the task is built, not an offset from the
                ' project start.
                newTask.DateAssigned = System.DateTime.Now.ToString  ' datetime
                newTask.Hours = CDec(roRow("Hours"))     ' decimal(18, 2)
                newTask.HoursProjected = CDec(roRow("HoursProjected"))   ' decimal(18, 2)
                newTask.Budget = CDec(roRow("Budget"))   ' decimal(18, 2)
                newTask.Actual = CDec(roRow("Actual"))   ' decimal(18, 2)
                newTask.Milestone = 1     ' int
                newTask.ParentTaskID = 0
                newTask.DaysDueFromParentTaskClosed = 0
                newTask.NotifyWhenComplete = roRow("NotifyEmail").ToString

                'Ok, task created. The Next step is to create any children of the current template

                If Not arr_InsertedTasks.Contains(CInt(roRow("TemplateID"))) Then
                    ' Inserts only if this TemplateID has not been processed yet.
                    ' ArrayList.Contains compares the boxed integers by value.
                    newTask.InsertTask(Nothing, Nothing)
                End If

                ' The id is added even when the insert was skipped, so the list may hold
                ' duplicates; repeated values do not change the NOT IN lists built from it.
                arr_InsertedTasks.Add(CInt(roRow("TemplateID")))

                ' TaskID is read after InsertTask and becomes the ParentTaskID of every child in
                ' the inner loop.
                iNewTaskID = newTask.TaskID

                Dim dtChildrenOfParentTemplateRec As New DataTable
                ' Selects the direct children of this milestone within the same project type. The
                ' milestone's own TemplateID was just added to arr_InsertedTasks, so the list is
                ' never empty here. The NOT IN clause therefore always applies and excludes
                ' templates already turned into tasks.
                Dim strChildSql As String = "Select * From ProjectTemplate " & _
                                            " Where ParentTaskTemplateID = " & iCurrentTemplateTaskID.ToString _
                                            & " and ProjectTypeID = " & iProjectTypeID.ToString

                Dim strNotIn As String = ""
                If arr_InsertedTasks.Count > 0 Then
                    strNotIn = " And TemplateID Not In (" & ImpData.ConvertArraylistToCommaSeperatedString(arr_InsertedTasks) & ")"
                End If

                strChildSql = strChildSql & strNotIn
                ImpData.GetDataAdapter(strChildSql, Nothing, Nothing, _
                   Data.CommandType.Text, Nothing).Fill(dtChildrenOfParentTemplateRec)

                ' Children get Milestone 0 and a due date offset from the parent's due date. For
                ' example, parent DateDueDays 10 and child DaysDueFromParentTaskClosed 3 give a
                ' due date 13 days after ProjectStartDate. The child's reminder still counts from
                ' ProjectStartDate.
                For Each roChildRow As DataRow In dtChildrenOfParentTemplateRec.Rows
                    'So first create the task

                    newTask.Closed = 0
                    newTask.ClosedBy = 0
                    newTask.DateClosed = "1/1/1900"

                    newTask.GlobalTask = CInt(roChildRow("GlobalTask"))     'GLOBALTASKNO
                    If CInt(roChildRow("MustConfirm")) = 1 Then
                        newTask.MustConfirm = 1
                    Else
                        newTask.MustConfirm = 0
                    End If

                    newTask.Confirmed = 0   'final int
                    newTask.ConfirmedBy = 0 'final int
                    newTask.ConfirmedDate = "1/1/1900"  'final DATETIME
                    If CInt(roChildRow("ReminderDateDays")) > 0 Then
                        newTask.ReminderDate = ProjectStartDate.AddDays(CInt(roChildRow("ReminderDateDays"))).ToString  ' REMINDERDATE
                        newTask.ReminderFlag = 1 'int
                    Else
                        newTask.ReminderDate = "1/1/1900"  ' REMINDERDATE
                        newTask.ReminderFlag = 0    'int
                    End If
                    ' whereas this below is the parent's due date + the child's DaysDueFromParentTaskClosed
                    newTask.DateDue = dateToUseForDueDates.AddDays(CInt(roChildRow("DaysDueFromParentTaskClosed"))).ToString    ' DATEDUE
                    newTask.Started = 0 'final bool
                    newTask.StartedBy = 0   'final int
                    newTask.DateStarted = "1/1/1900"    'final DATETIME
                    newTask.IsPublic = CInt(roChildRow("IsPublic"))  ' bool
                    newTask.ChangedBy = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username   ' varchar(50)
                    newTask.ContactID = 0    ' int
                    newTask.Hours = CDec(roChildRow("Hours"))    ' decimal(18, 2)
                    newTask.HoursProjected = CDec(roChildRow("Hours"))   ' decimal(18, 2)
                    newTask.Notes = roChildRow("Notes").ToString     ' varchar(1000)
                    newTask.Priority = roChildRow("Priority").ToString   ' varchar(50)
                    newTask.ProfileID = iProfileID   ' int
                    newTask.ProjectID = iProjectID   ' int
                    newTask.TaskDescription = roChildRow("Descr").ToString   ' varchar(50)
                    newTask.TaskType = roChildRow("TaskType").ToString   ' varchar(50)
                    newTask.AssignedBy = CInt(roChildRow("AssignedBY"))  ' int
                    newTask.UserNum = CInt(roChildRow("AssignedTo"))        ' int
                    newTask.DateAssigned = System.DateTime.Now.ToString  ' datetime
                    newTask.Hours = CDec(roChildRow("Hours"))    ' decimal(18, 2)
                    newTask.HoursProjected = CDec(roChildRow("HoursProjected"))  ' decimal(18, 2)
                    newTask.Budget = CDec(roChildRow("Budget"))  ' decimal(18, 2)
                    newTask.Actual = CDec(roChildRow("Actual"))  ' decimal(18, 2)
                    newTask.Milestone = 0     ' int
                    ' Links the child to the task created for its parent milestone, not to the
                    ' parent's TemplateID.
                    newTask.ParentTaskID = iNewTaskID
                    newTask.DaysDueFromParentTaskClosed = CInt(roChildRow("DaysDueFromParentTaskClosed"))
                    newTask.NotifyWhenComplete = roChildRow("NotifyEmail").ToString

                    If Not arr_InsertedTasks.Contains(CInt(roChildRow("TemplateID"))) Then
                        newTask.InsertTask(Nothing, Nothing)
                    End If
                    ' Recording the child here keeps it out of the final pass, which would
                    ' otherwise insert it again as a parentless task.
                    arr_InsertedTasks.Add(CInt(roChildRow("TemplateID")))

                Next
            Next

            'now we want to create all tasks that don't have parents and aren't milestones either. so the way to do that is to find all tasks that don't have parents or children AND are not assigned milestones
            Dim strNoParentNoChildOKtaskssql As String = "Select * From ProjectTemplate " & _
                                                         " Where Milestone = 0 and ProjectTypeID = " & iProjectTypeID.ToString

            ' The third pass takes non-milestone templates not yet handled. This includes
            ' templates without a parent and also children whose parent is not a top-level
            ' milestone; both are created with ParentTaskID 0. Milestone templates with a nonzero
            ' ParentTaskTemplateID match neither this query nor the first one.
            Dim strNotIn1 As String = ""
            If arr_InsertedTasks.Count > 0 Then
                ' Skipped when no template produced a task in the first two passes, because NOT IN
                ' with an empty list would not be valid SQL.
                strNotIn1 = " And TemplateID Not In (" & ImpData.ConvertArraylistToCommaSeperatedString(arr_InsertedTasks) & ")"
            End If

            strNoParentNoChildOKtaskssql = strNoParentNoChildOKtaskssql & strNotIn1
            Dim dtNoParentNoChildOKTasks As New DataTable

            ImpData.GetDataAdapter(strNoParentNoChildOKtaskssql, Nothing, Nothing, _
                        Data.CommandType.Text, Nothing).Fill(dtNoParentNoChildOKTasks)

            For Each roRow As DataRow In dtNoParentNoChildOKTasks.Rows
                'So first create the task

                newTask.Closed = 0
                newTask.ClosedBy = 0
                newTask.DateClosed = "1/1/1900"

                newTask.GlobalTask = CInt(roRow("GlobalTask"))  'GLOBALTASKNO
                If CInt(roRow("MustConfirm")) = 1 Then
                    newTask.MustConfirm = 1
                Else
                    newTask.MustConfirm = 0
                End If

                newTask.Confirmed = 0   'final int
                newTask.ConfirmedBy = 0 'final int
                newTask.ConfirmedDate = "1/1/1900"  'final DATETIME
                If CInt(roRow("ReminderDateDays")) > 0 Then
                    newTask.ReminderDate = ProjectStartDate.AddDays(CInt(roRow("ReminderDateDays"))).ToString  ' REMINDERDATE
                    newTask.ReminderFlag = 1 'int
                Else
                    newTask.ReminderDate = "1/1/1900"  ' REMINDERDATE
                    newTask.ReminderFlag = 0    'int
                End If

                ' The due date counts from ProjectStartDate by DateDueDays, as for a milestone.
                ' Any DaysDueFromParentTaskClosed in the row is ignored and saved as 0.
                newTask.DateDue = ProjectStartDate.AddDays(CInt(roRow("DateDueDays"))).ToString  ' DATEDUE
                newTask.Started = 0 'final bool
                newTask.StartedBy = 0   'final int
                newTask.DateStarted = "1/1/1900"    'final DATETIME
                newTask.IsPublic = CInt(roRow("IsPublic"))   ' bool
                newTask.ChangedBy = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username   ' varchar(50)
                newTask.ContactID = 0    ' int
                newTask.Hours = CDec(roRow("Hours"))     ' decimal(18, 2)
                newTask.HoursProjected = CDec(roRow("Hours"))    ' decimal(18, 2)
                newTask.Notes = roRow("Notes").ToString  ' varchar(1000)
                newTask.Priority = roRow("Priority").ToString    ' varchar(50)
                newTask.ProfileID = iProfileID   ' int
                newTask.ProjectID = iProjectID   ' int
                newTask.TaskDescription = roRow("Descr").ToString    ' varchar(50)
                newTask.TaskType = roRow("TaskType").ToString    ' varchar(50)
                newTask.AssignedBy = CInt(roRow("AssignedBY"))   ' int
                newTask.UserNum = CInt(roRow("AssignedTo"))     ' int
                newTask.DateAssigned = System.DateTime.Now.ToString  ' datetime
                newTask.Hours = CDec(roRow("Hours"))     ' decimal(18, 2)
                newTask.HoursProjected = CDec(roRow("HoursProjected"))   ' decimal(18, 2)
                newTask.Budget = CDec(roRow("Budget"))   ' decimal(18, 2)
                newTask.Actual = CDec(roRow("Actual"))   ' decimal(18, 2)
                newTask.Milestone = 0     ' int
                newTask.ParentTaskID = 0
                newTask.DaysDueFromParentTaskClosed = 0
                newTask.NotifyWhenComplete = roRow("NotifyEmail").ToString

                If Not arr_InsertedTasks.Contains(CInt(roRow("TemplateID"))) Then
                    newTask.InsertTask(Nothing, Nothing)
                End If

                arr_InsertedTasks.Add(CInt(roRow("TemplateID")))

            Next
            ' Released after all three passes, which shared this one IG_Data instance.
            ImpData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Returns a two-column table of Descr and TemplateID for the milestone templates of one
    ''' project type, optionally headed by a None row with TemplateID 0.
    ''' </summary>
    Public Function GetMileStoneTasksForProjectType(ByVal iProjectTypeID As Integer, Optional ByVal IncludeBlankRow As Boolean = True) As DataTable

        Dim dt_Return As New DataTable

        Try
            Dim Col_Descr As New DataColumn("Descr", GetType(String))
            Dim Col_TemplateID As New DataColumn("TemplateID", GetType(Integer))
            dt_Return.Columns.Add(Col_Descr)
            dt_Return.Columns.Add(Col_TemplateID)

            ' The None row uses 0, the same value the task-building queries treat as no parent
            ' template. It stays first because Fill appends after existing rows.
            If IncludeBlankRow = True Then
                Dim roRow As DataRow = dt_Return.NewRow
                roRow(0) = "None"
                roRow(1) = 0
                dt_Return.Rows.Add(roRow)
            End If

            'get data to fill datatable
            Dim ImpData As New IG_Data("")
            ' Fill maps the selected columns onto the existing Descr and TemplateID columns by
            ' name, so the selected names must match the columns created above.
            ImpData.GetDataAdapter("Select Descr, TemplateID From ProjectTemplate " & _
                                    "Where MileStone = 1 AND ProjectTypeID = " & iProjectTypeID.ToString _
                                    , Nothing, Nothing, Data.CommandType.Text, Nothing).Fill(dt_Return)

            ImpData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

        ' When no milestones exist, the table holds just the None row, or no rows if
        ' IncludeBlankRow is False.
        Return dt_Return
    End Function

#End Region

End Class
