' Persists a task row to a Tasks table through hand-built SQL text and runs batch updates on
' existing tasks. Each string property setter wraps its value in single quotes and doubles any
' embedded quote, so the private fields already hold SQL literals that InsertTask splices directly
' into its INSERT statement. InsertTask gets the new key from IG_Data, then writes audit records
' through IG_Audit, and logs a time entry through IG_TasksUserTime when hours were given. An
' optional transaction and connection are passed on to all three. The other methods build one
' UPDATE or DELETE statement each, or open the tasks form on a given task.
Imports System.Threading
Imports BelreNo

''' <summary>
''' Business Object for Belbenix_Internet Task Table
''' </summary>
Public Class IG_Task
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    ''' <summary>
    ''' Chains to the parameterless constructor, then registers the instance with the designer
    ''' container so that disposing the container also disposes this component.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        Me.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)

    End Sub

    ''' <summary>
    ''' Both connections get the application-wide connection string right after InitializeComponent
    ''' creates them, so every instance talks to the same database.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()
        ' Without this assignment the connections would have no target, and any later Open or data
        ' call through SqlConnection1 would fail.
        Me.SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection2.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only the designer container is disposed explicitly; the base class then finishes
        ' disposal for both the managed and unmanaged paths.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' SqlCommand1 is wired to SqlConnection1 and SqlCommand2 to SqlConnection2 in
    ''' InitializeComponent; DeleteTask and ExtendTaskDateDueForEntireProject run their SQL on the
    ''' first pair.
    ''' </summary>
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlConnection2 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlCommand2 As System.Data.SqlClient.SqlCommand

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        'Set Local Culture
        Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlConnection2 = New System.Data.SqlClient.SqlConnection()
        Me.SqlCommand2 = New System.Data.SqlClient.SqlCommand()
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'SqlConnection2
        '
        Me.SqlConnection2.FireInfoMessageEventOnUserErrors = False
        '
        'SqlCommand2
        '
        Me.SqlCommand2.Connection = Me.SqlConnection2

    End Sub

#End Region

#Region " Private Variables "
    ''' <summary>
    ''' Integer and decimal fields are written into the SQL as bare numbers, while string fields
    ''' hold complete quoted literals, which is why the defaults here are the two-character empty
    ''' SQL literal rather than an empty string.
    ''' </summary>
    Private mintUserNum As Integer = 0
    Private mstrDescr As String = "''"
    Private mintTaskID As Integer = 0
    Private mstrPriority As String = "''"
    Private mintMustConfirm As Integer = 0
    Private mintConfirmed As Integer = 0
    ''' <summary>
    ''' Unlike most string fields, this one and the other date fields with no initializer hold
    ''' whatever the matching setter last stored; InsertTask concatenates them as they are.
    ''' </summary>
    Private mstrConfirmedDate As String
    Private mintConfirmedBy As Integer = 0
    Private mstrTaskType As String = "''"
    Private mstrChangedBy As String = "''"
    Private mintReminderFlag As Integer = 0
    Private mintStarted As Integer = 0
    Private mstrDateStarted As String
    Private mintStartedBy As Integer = 0
    Private mstrDateClosed As String
    Private mintClosedBy As Integer = 0
    Private mstrNotes As String = "''"
    Private mintProjectID As Integer = 0
    ''' <summary>
    ''' Hours above zero makes InsertTask add a time entry for the new task.
    ''' </summary>
    Private mdecHours As Decimal = 0
    Private mintIsPublic As Integer = 0
    ''' <summary>
    ''' DateTime.Now.ToString() follows the current thread culture. InitializeComponent sets that
    ''' culture to en-US for the whole thread, so dates formatted on this thread after that use
    ''' en-US ordering. The value is captured once, when the instance is created, not at insert
    ''' time.
    ''' </summary>
    Private mstrDateCreated As String = "'" & DateTime.Now.ToString() & "'"
    Private mstrDateChanged As String = "'" & DateTime.Now.ToString() & "'"
    Private mstrReminderDate As String = "''"
    Private mstrDateDue As String = "''"
    Private mintClosed As Integer = 0
    Private mintGlobalTask As Integer = 0
    Private mintProfileID As Integer = 0
    Private mintContactID As Integer = 0
    Private mintAssignedBy As Integer = 0
    Private mstrDateAssigned As String
    Private mdecHoursProjected As Decimal = 0
    Private mstrNotifyWhenComplete As String = "''"
    Private mint_Budget As Decimal = 0
    Private mint_Actual As Decimal = 0
    Private mint_CreateContactRecordOnClose As Integer = 0
    Private mstr_PublicNotes As String = "''"
    Private mstr_URL As String = "''"
    Private mint_ParentTaskID As Integer = 0
    ''' <summary>
    ''' OriginalDateDue, EstimatedStartDate, FirstResponse and InitialRequest default to the
    ''' creation time in quoted form, so an insert that never sets them still sends a date literal.
    ''' </summary>
    Private mstr_OriginalDateDue As String = "'" & DateTime.Now.ToString() & "'"
    Private mstr_EstimatedStartDate As String = "'" & DateTime.Now.ToString() & "'"
    Private mint_DaysDueFromParentTaskClosed As Integer = 0
    Private mint_Milestone As Integer = 0
    Private mstr_FirstResponse As String = "'" & DateTime.Now.ToString() & "'"
    Private mstr_InitialRequest As String = "'" & DateTime.Now.ToString() & "'"
    Private mint_TaskIsError As Integer = 0
    Private mint_PhoneCall As Integer = 0
    Private mint_DidNotRespond As Integer = 0
    Private mint_FirstTimeResolution As Integer = 0
    Private mint_HowTo As Integer = 0
    Private mint_Technical As Integer = 0

    Private mint_ContactProfileID As Integer = 0

#End Region


#Region " Properties Surroundings for Security "

    ''' <summary>
    ''' The getter returns the stored SQL literal, quotes included, not the text that was assigned.
    ''' For example, setting O'Neil stores 'O''Neil' with the outer quotes and the doubled inner
    ''' quote.
    ''' </summary>
    Public Property TaskDescription() As String
        Get
            Return mstrDescr
        End Get
        Set(ByVal Value As String)
            ' Every string setter in this region uses the same wrap-and-double pattern, so a value
            ' must be set through its property before InsertTask for it to reach the INSERT as
            ' valid literal text.
            mstrDescr = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' This is the owner of the task; InsertTask also falls back to it as the user for the time
    ''' entry when AssignedBy is zero.
    ''' </summary>
    Property UserNum() As Integer
        Get
            Return mintUserNum
        End Get
        Set(ByVal Value As Integer)
            mintUserNum = Value
        End Set
    End Property

    Public Property Priority() As String
        Get
            Return mstrPriority
        End Get
        Set(ByVal Value As String)
            mstrPriority = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property MustConfirm() As Integer
        Get
            Return mintMustConfirm
        End Get
        Set(ByVal Value As Integer)
            mintMustConfirm = Value
        End Set
    End Property

    Public Property Confirmed() As Integer
        Get
            Return mintConfirmed
        End Get
        Set(ByVal Value As Integer)
            mintConfirmed = Value
        End Set
    End Property

    Public Property ConfirmedBy() As Integer
        Get
            Return mintConfirmedBy
        End Get
        Set(ByVal Value As Integer)
            mintConfirmedBy = Value
        End Set
    End Property

    ''' <summary>
    ''' As with the other string properties, a value read back through the getter is already quoted
    ''' and escaped, so assigning it to another setter would quote it a second time.
    ''' </summary>
    Public Property ConfirmedDate() As String
        Get
            Return mstrConfirmedDate
        End Get
        Set(ByVal Value As String)
            mstrConfirmedDate = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property TaskType() As String
        Get
            Return mstrTaskType
        End Get
        Set(ByVal Value As String)
            mstrTaskType = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property ChangedBy() As String
        Get
            Return mstrChangedBy
        End Get
        Set(ByVal Value As String)
            mstrChangedBy = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property


    ''' <summary>
    ''' An empty value is replaced by the current date and time instead of an empty literal, so a
    ''' task always gets a due date through this setter.
    ''' </summary>
    Public Property DateDue() As String
        Get
            Return mstrDateDue
        End Get
        Set(ByVal Value As String)
            ' Only the exact empty string triggers the default; a value of spaces is quoted and
            ' stored as given.
            If Value = "" Then
                mstrDateDue = "'" & DateTime.Now.ToString() & "'"
            Else
                mstrDateDue = "'" & Replace(Value, "'", "''") & "'"
            End If

        End Set
    End Property
    Public Property ReminderFlag() As Integer
        Get
            Return mintReminderFlag
        End Get
        Set(ByVal Value As Integer)
            mintReminderFlag = Value
        End Set
    End Property


    ''' <summary>
    ''' This uses the same empty-to-now rule as DateDue, so clearing the reminder date stores the
    ''' current time rather than an empty literal.
    ''' </summary>
    Public Property ReminderDate() As String
        Get
            Return mstrReminderDate
        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                mstrReminderDate = "'" & DateTime.Now.ToString() & "'"
            Else
                mstrReminderDate = "'" & Replace(Value, "'", "''") & "'"
            End If

        End Set
    End Property

    ''' <summary>
    ''' InsertTask overwrites this with the key returned by the insert, and DeleteTask refuses to
    ''' run while it is zero.
    ''' </summary>
    Public Property TaskID() As Integer
        Get
            Return mintTaskID
        End Get
        Set(ByVal Value As Integer)
            mintTaskID = Value
        End Set
    End Property

    Public Property Started() As Integer
        Get
            Return mintStarted
        End Get
        Set(ByVal Value As Integer)
            mintStarted = Value
        End Set
    End Property

    Public Property StartedBy() As Integer
        Get
            Return mintStartedBy
        End Get
        Set(ByVal Value As Integer)
            mintStartedBy = Value
        End Set
    End Property

    Public Property DateStarted() As String
        Get
            Return mstrDateStarted

        End Get
        Set(ByVal Value As String)
            mstrDateStarted = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' A value of 1 makes InsertTask date the time entry by DateClosed instead of the creation
    ''' date.
    ''' </summary>
    Public Property Closed() As Integer
        Get
            Return mintClosed
        End Get
        Set(ByVal Value As Integer)
            mintClosed = Value
        End Set
    End Property

    Public Property ClosedBy() As Integer
        Get
            Return mintClosedBy
        End Get
        Set(ByVal Value As Integer)
            mintClosedBy = Value
        End Set
    End Property


    ''' <summary>
    ''' InsertTask strips the quotes off this value to use it as the activity date of the time entry
    ''' when Closed is 1, so it should hold a parseable date in that case.
    ''' </summary>
    Public Property DateClosed() As String
        Get
            Return mstrDateClosed
        End Get
        Set(ByVal Value As String)
            mstrDateClosed = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return mstrNotes
        End Get
        Set(ByVal Value As String)
            mstrNotes = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property GlobalTask() As Integer
        Get
            Return mintGlobalTask
        End Get
        Set(ByVal Value As Integer)
            mintGlobalTask = Value
        End Set
    End Property

    Public Property ProfileID() As Integer
        Get
            Return mintProfileID
        End Get
        Set(ByVal Value As Integer)
            mintProfileID = Value
        End Set
    End Property

    Public Property ContactID() As Integer
        Get
            Return mintContactID
        End Get
        Set(ByVal Value As Integer)
            mintContactID = Value
        End Set
    End Property

    Public Property ProjectID() As Integer
        Get
            Return mintProjectID
        End Get
        Set(ByVal Value As Integer)
            mintProjectID = Value
        End Set
    End Property

    Public Property IsPublic() As Integer
        Get
            Return mintIsPublic
        End Get
        Set(ByVal Value As Integer)
            mintIsPublic = Value
        End Set
    End Property

    Public Property Hours() As Decimal
        Get
            Return mdecHours
        End Get
        Set(ByVal Value As Decimal)
            mdecHours = Value
        End Set
    End Property

    Public Property HoursProjected() As Decimal
        Get
            Return mdecHoursProjected
        End Get
        Set(ByVal Value As Decimal)
            mdecHoursProjected = Value
        End Set
    End Property

    ''' <summary>
    ''' When this is greater than zero, InsertTask records the time entry under this user instead of
    ''' UserNum.
    ''' </summary>
    Public Property AssignedBy() As Integer
        Get
            Return mintAssignedBy
        End Get
        Set(ByVal Value As Integer)
            mintAssignedBy = Value
        End Set
    End Property

    Public Property DateAssigned() As String
        Get
            Return mstrDateAssigned
        End Get
        Set(ByVal Value As String)
            mstrDateAssigned = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property NotifyWhenComplete() As String
        Get
            Return mstrNotifyWhenComplete
        End Get
        Set(ByVal Value As String)
            mstrNotifyWhenComplete = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Budget() As Decimal
        Get
            Return mint_Budget
        End Get
        Set(ByVal Value As Decimal)
            mint_Budget = Value
        End Set
    End Property

    Public Property Actual() As Decimal
        Get
            Return mint_Actual
        End Get
        Set(ByVal Value As Decimal)
            mint_Actual = Value
        End Set
    End Property

    ''' <summary>
    ''' This value is written to the column CreateContactOnClose; the property name and the column
    ''' name differ.
    ''' </summary>
    Public Property CreateContactRecordOnClose() As Integer
        Get
            Return mint_CreateContactRecordOnClose
        End Get
        Set(ByVal Value As Integer)
            mint_CreateContactRecordOnClose = Value
        End Set
    End Property

    Public Property PublicNotes() As String
        Get
            Return mstr_PublicNotes
        End Get
        Set(ByVal Value As String)
            mstr_PublicNotes = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property URL() As String
        Get
            Return mstr_URL
        End Get
        Set(ByVal Value As String)
            mstr_URL = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property ParentTaskID() As Integer
        Get
            Return mint_ParentTaskID
        End Get
        Set(ByVal Value As Integer)
            mint_ParentTaskID = Value
        End Set
    End Property

    Public Property OriginalDateDue() As String
        Get
            Return mstr_OriginalDateDue
        End Get
        Set(ByVal Value As String)
            mstr_OriginalDateDue = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property EstimatedStartDate() As String
        Get
            Return mstr_EstimatedStartDate
        End Get
        Set(ByVal Value As String)
            mstr_EstimatedStartDate = "'" & Replace(Value, "'", "''") & "'"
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

    Public Property Milestone() As Integer
        Get
            Return mint_Milestone
        End Get
        Set(ByVal Value As Integer)
            mint_Milestone = Value
        End Set
    End Property

    Public Property FirstResponse() As String
        Get
            Return mstr_FirstResponse
        End Get
        Set(ByVal Value As String)
            mstr_FirstResponse = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property InitialRequest() As String
        Get
            Return mstr_InitialRequest
        End Get
        Set(ByVal Value As String)
            mstr_InitialRequest = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property TaskIsError As Integer
        Get
            Return mint_TaskIsError
        End Get
        Set(value As Integer)
            mint_TaskIsError = value
        End Set
    End Property

    Public Property PhoneCall As Integer
        Get
            Return mint_PhoneCall
        End Get
        Set(value As Integer)
            mint_PhoneCall = value
        End Set
    End Property

    Public Property DidNotRespond As Integer
        Get
            Return mint_DidNotRespond
        End Get
        Set(value As Integer)
            mint_DidNotRespond = value
        End Set
    End Property

    Public Property FirstTimeResolution As Integer
        Get
            Return mint_FirstTimeResolution
        End Get
        Set(value As Integer)
            mint_FirstTimeResolution = value
        End Set
    End Property

    Public Property HowTo As Integer
        Get
            Return mint_HowTo
        End Get
        Set(value As Integer)
            mint_HowTo = value
        End Set
    End Property

    Public Property Technical As Integer
        Get
            Return mint_Technical
        End Get
        Set(value As Integer)
            mint_Technical = value
        End Set
    End Property

    Public Property ContactProfileID As Integer
        Get
            Return mint_ContactProfileID
        End Get
        Set(value As Integer)
            mint_ContactProfileID = value
        End Set
    End Property


#End Region

#Region " Insert Method "

    ''' <summary>
    ''' Both arguments must be supplied together. When TransactionObject is Nothing, every step runs
    ''' outside a transaction and TransactionConnection is ignored. Otherwise the insert, the audit
    ''' records and the time entry all run on the given connection and transaction, so a rollback by
    ''' the caller undoes them together. Failures are rethrown to the caller.
    ''' </summary>
    Public Function InsertTask(Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing) As String
        Dim objData As New IG_Data("")

        ' The field still equals the empty literal only if DateDue was never set, because the
        ' setter itself replaces an empty value with now. This covers that case so the insert
        ' always has a due date.
        If mstrDateDue = "''" Then
            mstrDateDue = "'" & DateTime.Now.ToString() & "'"
        End If

        ' The column list and the VALUES list are matched by position: the Nth column takes the
        ' Nth value. Adding or reordering a column means changing both lists in step, with a comma
        ' between entries and a matching field.
        Dim strSQL As String = "INSERT INTO Tasks(Descr, UserNum, Priority, MustConfirm, Confirmed, ConfirmedDate, ConfirmedBy, " & _
                        "TaskType, DateCreated, DateChanged, ChangedBy, DateDue, ReminderFlag, Reminder, " & _
                        "Started, DateStarted, StartedBy, " & _
                        "Closed, DateClosed, ClosedBy, " & _
                        "GlobalTask, ContactID, ProfileID, Notes, ProjectID, Hours, IsPublic, AssignedBy, " & _
                        "DateAssigned, HoursProjected, NotifyWhenComplete, " & _
                        "Budget, Actual, CreateContactOnClose, PublicNotes, URL, ParentTaskID, OriginalDateDue, " & _
                        "EstimatedStartDate, DaysDueFromParentTaskClosed, Milestone, FirstResponse, InitialRequest, " & _
                        "TaskIsError, PhoneCall, DidNotRespond, FirstTimeResolution, HowTo, Technical, ContactProfileID)" & _
 "Values(" & mstrDescr & ", " & mintUserNum & ", " & mstrPriority & ", " & mintMustConfirm & ", " & mintConfirmed & ", " & mstrConfirmedDate & ", " & mintConfirmedBy & ", " & _
                    mstrTaskType & ", " & mstrDateCreated & ", " & mstrDateChanged & ", " & mstrChangedBy & ", " & mstrDateDue & ", " & _
                    mintReminderFlag & ", " & mstrReminderDate & ", " & _
                    mintStarted & ", " & mstrDateStarted & ", " & _
                    mintStartedBy & ", " & mintClosed & ", " & _
                    mstrDateClosed & ", " & mintClosedBy & ", " & _
                    mintGlobalTask & ", " & mintContactID & ", " & mintProfileID & ", " & mstrNotes & ", " & mintProjectID & ", " & mdecHours & ", " & mintIsPublic & ", " & mintAssignedBy & ", " & _
                    mstrDateAssigned & ", " & mdecHoursProjected & ", " & mstrNotifyWhenComplete & ", " & _
                    mint_Budget & ", " & mint_Actual & ", " & mint_CreateContactRecordOnClose.ToString() & ", " & mstr_PublicNotes & ", " & mstr_URL & ", " & mint_ParentTaskID.ToString() & ", " & mstr_OriginalDateDue & ", " & _
                    mstr_EstimatedStartDate & ", " & mint_DaysDueFromParentTaskClosed.ToString() & ", " & mint_Milestone.ToString() & ", " & mstr_FirstResponse & ", " & mstr_InitialRequest & ", " & _
                    mint_TaskIsError.ToString() & ", " & mint_PhoneCall.ToString() & ", " & mint_DidNotRespond.ToString() & ", " & mint_FirstTimeResolution.ToString() & ", " & mint_HowTo.ToString() & ", " & mint_Technical.ToString() & ", " & mint_ContactProfileID.ToString() & ")"


        Try
            Me.SqlCommand1.CommandText = strSQL
            If TransactionObject Is Nothing Then
                ' The value returned by ExecuteInsertCommand becomes the task ID. The audit and
                ' time-entry steps below depend on it, so they must stay after this call.
                mintTaskID = objData.ExecuteInsertCommand(strSQL, Nothing, Nothing)
            Else
                mintTaskID = objData.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
            End If

            ' Without a transaction the audit runs on its own with the False flag and no
            ' connection. With one, it passes True plus the caller's connection and transaction so
            ' the audit rows commit or roll back with the task.
            If TransactionObject Is Nothing Then
                Dim objAudit As New IG_Audit
                If (objAudit.AuditTask()) Then
                    objAudit.CreateAuditRecordsForInsert("TaskID", mintTaskID, "Tasks", WC_ApplicationManager.ApplicationInstance.WC_UserNum, "", False, Nothing, Nothing)
                End If
            Else
                Dim objAudit As New IG_Audit
                If (objAudit.AuditTask()) Then
                    objAudit.CreateAuditRecordsForInsert("TaskID", mintTaskID, "Tasks", WC_ApplicationManager.ApplicationInstance.WC_UserNum, "", True, TransactionConnection, TransactionObject)
                End If
            End If

            ' The time entry is written only for a positive Hours value, so zero or negative hours
            ' produce a task with no time entry.
            If mdecHours > 0.0 Then
                Dim obj As New IG_TasksUserTime
                obj.DateCreated = DateTime.Now
                If mintClosed = 1 Then
                    ' The stored date is a quoted SQL literal, so its quotes are removed before it
                    ' is handed to the time entry as a plain value. For example, '3/4/2020
                    ' 10:00:00 AM' becomes 3/4/2020 10:00:00 AM.
                    obj.ActivityDate = mstrDateClosed.Replace("'", "")
                Else
                    obj.ActivityDate = mstrDateCreated.Replace("'", "")
                End If

                obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                obj.DateChanged = mstrDateCreated.Replace("'", "")
                ' mstrDescr holds the quoted, quote-doubled form built by the TaskDescription
                ' setter; it goes through IG_Data.ConvertSQLReadyTextToStandard before being
                ' stored on the time entry.
                obj.Descr = objData.ConvertSQLReadyTextToStandard(mstrDescr)
                obj.Hours = mdecHours
                obj.TaskID = mintTaskID
                ' The time is charged to the assigner when one is set. For example, with
                ' AssignedBy 0 and UserNum 7 the entry goes to user 7, but with AssignedBy 12 it
                ' goes to user 12.
                If mintAssignedBy > 0 Then
                    obj.Usernum = mintAssignedBy
                Else
                    obj.Usernum = mintUserNum
                End If
                ' Both append flags are switched off, so logging this initial time does not copy
                ' the description into the task's notes.
                obj.AppendDescriptionToInternalNotes = False
                obj.AppendDescriptionToExternalNotes = False

                If TransactionObject IsNot Nothing Then
                    obj.InsertTasksUserTime(TransactionConnection, TransactionObject)
                Else
                    obj.InsertTasksUserTime(Nothing, Nothing)
                End If

            End If

            objData.Dispose()
            ' The caller gets a message that embeds the new key, for example "Task Saved (Task ID
            ' 42)", and the key is also left in TaskID.
            Return "Task Saved (Task ID " & mintTaskID.ToString() & ")"
        Catch e As Exception
            Throw e
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try

    End Function
#End Region

#Region " Delete Method "
    ''' <summary>
    ''' Failures do not throw; the exception message is returned in place of "Task Deleted", so
    ''' callers must compare the returned text to learn the outcome.
    ''' </summary>
    Public Function DeleteTask() As String

        ' A zero ID means no task has been loaded or inserted, so the method returns a message
        ' without auditing or deleting anything.
        If mintTaskID = 0 Then
            Return "Task ID Property Must Be set"
        End If

        ' Audit records are written before the rows are removed, outside any transaction, so they
        ' exist even if the delete below then fails.
        Dim objAudit As New IG_Audit
        If (objAudit.AuditTask()) Then
            objAudit.CreateAuditRecordsForDelete("TaskID", mintTaskID, "Tasks", WC_ApplicationManager.ApplicationInstance.WC_UserNum, "", False, Nothing, Nothing)
        End If

        Dim strDeleteSQL As String = " DELETE FROM Tasks WHERE TaskID = " & mintTaskID.ToString()

        Dim strTaskUserTimeSQL As String = " DELETE FROM TasksUserTime WHERE TaskID = " & mintTaskID.ToString()

        ' Both DELETE statements go to the server as one batch on a single round trip, with the
        ' TasksUserTime rows for the task removed ahead of the task row.
        Me.SqlCommand1.CommandText = strTaskUserTimeSQL & strDeleteSQL

        Try
            ' An already open connection is closed first so that the Open call below does not
            ' throw on a connection left open by earlier use.
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If

            Me.SqlConnection1.Open()

            Me.SqlCommand1.ExecuteNonQuery()

            Return "Task Deleted"
        Catch e As Exception
            Return e.Message
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try
    End Function

#End Region

    ''' <summary>
    ''' This shifts the due date of every open task (Closed = 0) in the project; closed tasks keep
    ''' their dates. It relies on SQL Server treating an integer added to a datetime as a number of
    ''' days, so iDaysToExtend 5 moves each date five days later and a negative value moves it
    ''' earlier. Errors come back as the returned message rather than as an exception.
    ''' </summary>
    Public Function ExtendTaskDateDueForEntireProject(ByVal iProjectID As Integer, ByVal iDaysToExtend As Integer) As String

        Try


            SqlCommand1.CommandText = "Update Tasks Set DateDue = DateDue + " & iDaysToExtend.ToString() & " WHERE Closed = 0 AND ProjectID = " & iProjectID.ToString()
            Me.SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            SqlConnection1.Close()
            Return "Task Date Due fields extended " & iDaysToExtend.ToString() & " days"
        Catch e As Exception
            Return e.Message
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' When the tasks form is already open, the task is added to it and the form is maximized,
    ''' focused and reloaded with that ID. Otherwise a new form is created as a maximized child of
    ''' the main form, given the ID and shown through ShowInSelvaTix. SetAsCurrentRecordInDataset is
    ''' not read in either branch.
    ''' </summary>
    Public Sub AddTaskToTaskMainForm(ByVal intTaskID As Integer, ByVal SetAsCurrentRecordInDataset As Boolean)
        Try

            If WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmTasksMain") IsNot Nothing Then
                Dim frm As frmTasksMain = CType(WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmTasksMain"), Belbenix.frmTasksMain)
                frm.AddTaskID(intTaskID)
                frm.WindowState = FormWindowState.Maximized
                frm.Activate()
                frm.GetTasks(intTaskID)
            Else
                Dim TasksMenuItem As New frmTasksMain
                ' The parent is found by name among the open forms, so a main form named frmMain
                ' must already be open for the new form to become its MDI child.
                TasksMenuItem.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
                TasksMenuItem.WindowState = FormWindowState.Maximized
                TasksMenuItem.AddTaskID(intTaskID)
                TasksMenuItem.ShowInSelvaTix()
            End If

        Catch e As Exception
            Throw e
        End Try


    End Sub


    ''' <summary>
    ''' The resulting table feeds a selector of milestone tasks in one project, with Descr as the
    ''' text and TaskID as the key.
    ''' </summary>
    Public Function GetMilestoneTasks(ByVal iProjectID As Integer, Optional IncludeBlankRow As Boolean = True) As DataTable
        Dim dtMilestoneTasks As New DataTable
        Try

            ' The columns are created before Fill so that the adapter maps the query's Descr and
            ' TaskID by name into these existing columns instead of adding new ones.
            Dim dcDescr As New DataColumn("Descr", GetType(String))
            Dim dcTaskID As New DataColumn("TaskID", GetType(Integer))
            dtMilestoneTasks.Columns.Add(dcDescr)
            dtMilestoneTasks.Columns.Add(dcTaskID)

            ' The placeholder row is added before Fill, and Fill appends after existing rows, so
            ' "None" with ID 0 stays first ahead of the milestone rows ordered by DateDue.
            If IncludeBlankRow Then
                Dim drNone As DataRow = dtMilestoneTasks.NewRow()
                drNone(0) = "None"
                drNone(1) = 0
                dtMilestoneTasks.Rows.Add(drNone)
            End If

            Dim objData As New IG_Data("")

            Dim adapTasks As SqlClient.SqlDataAdapter = objData.GetDataAdapter("Select Descr, TaskID from Tasks Where ProjectID = " & iProjectID.ToString() & " AND Milestone = 1 Order By DateDue ASC", Nothing, Nothing, CommandType.Text, Nothing)
            adapTasks.Fill(dtMilestoneTasks)
            objData.Dispose()
        Catch e As Exception
            Throw e
        End Try
        Return dtMilestoneTasks
    End Function

    ''' <summary>
    ''' This sets the same due date on every task whose ID is in aryTaskIDs and stamps DateChanged
    ''' with the server time and ChangedBy with the current user name.
    ''' </summary>
    Public Sub UpdateTaskDateDue(ByVal NewDateDue As DateTime, ByVal aryTaskIDs As ArrayList)
        Try
            Dim objData As New IG_Data("")
            ' ToShortDateString keeps only the date part in the current thread culture, so the
            ' time of day is dropped and the stored due date falls at midnight.
            Dim strSQL As String = "Update Tasks Set DateDue = '" & NewDateDue.ToShortDateString() & "', DateChanged = GetDate(), ChangedBy = '" & Replace(WC_ApplicationManager.ApplicationInstance.WC_Username(), "'", "''") & "' Where TaskID in (" & objData.ConvertArraylistToCommaSeperatedString(aryTaskIDs) & ")"
            objData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            objData.Dispose()
        Catch e As Exception
            Throw e
        End Try
    End Sub

    ''' <summary>
    ''' All listed tasks are marked closed in one statement, with ClosedDate written through its
    ''' full ToString form (date and time) and ClosedBy set to the current user number.
    ''' </summary>
    Public Sub FlagTasksAsClosed(ByVal ClosedDate As Date, ByVal aryTaskIDs As ArrayList)
        Try
            Dim objData As New IG_Data("")
            Dim strSQL As String = "Update Tasks Set Closed = 1, DateClosed = '" & ClosedDate.ToString() & "', ClosedBy = " & WC_ApplicationManager.ApplicationInstance.WC_UserNum().ToString() & ", DateChanged = GetDate(), ChangedBy = '" & Replace(WC_ApplicationManager.ApplicationInstance.WC_Username(), "'", "''") & "' Where TaskID in (" & objData.ConvertArraylistToCommaSeperatedString(aryTaskIDs) & ")"
            objData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            objData.Dispose()
        Catch e As Exception
            Throw e
        End Try
    End Sub

    ''' <summary>
    ''' This reassigns every listed task to one user in a single statement. The user number is sent
    ''' as a quoted literal and the change is stamped like the other batch updates.
    ''' </summary>
    Public Sub AssignTaskToUser(ByVal UserNum As Integer, ByVal aryTaskIDs As ArrayList)
        Try
            Dim objData As New IG_Data("")
            Dim strSQL As String = "Update Tasks Set UserNum = '" & UserNum.ToString() & "', DateChanged = GetDate(), ChangedBy = '" & Replace(WC_ApplicationManager.ApplicationInstance.WC_Username(), "'", "''") & "' Where TaskID in (" & objData.ConvertArraylistToCommaSeperatedString(aryTaskIDs) & ")"
            objData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            objData.Dispose()
        Catch e As Exception
            Throw e
        End Try
    End Sub


End Class
