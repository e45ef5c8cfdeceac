' Checks WC_SessionManager's session tracking against WC_Session, WC_Session_Activity and Tasks
' tables rebuilt before each test. A test opens sessions with InitializeUserSessionTracking, which
' returns the new session's ID, and then records activities against that ID. The first test reads
' GetRecentTaskActivity back as a DataTable. The help test instead queries WC_Session_Activity
' directly to see which columns were written.
Imports System.Data.SqlClient
Imports BelreNo
Imports Xunit

Namespace BelreNoTests

    ''' <summary>
    ''' Session tracking of the WPF client through WC_SessionManager (WC_Session and
    ''' WC_Session_Activity tables), against the SQL Server stand-in: the dashboard's recent task
    ''' list is built from the task openings recorded in the user's sessions.
    ''' </summary>
    Public Class WC_SessionManagerTests
        Implements IClassFixture(Of SqlServerFixture)

        Private ReadOnly mstr_ConnectionString As String

        ''' <summary>
        ''' This runs before every test, so each test starts with empty session tables, fresh
        ''' identity counters, and tasks 11 and 12 for task activities to refer to.
        ''' </summary>
        Public Sub New(fixture As SqlServerFixture)
            mstr_ConnectionString = fixture.ConnectionString
            Using cn As New SqlConnection(fixture.ConnectionString)
                cn.Open()
                ' Each test starts from empty session tables with the columns the manager writes.
                For Each sql As String In New String() {
                    "Drop Table WC_Session",
                    "Drop Table WC_Session_Activity",
                    "Drop Table Tasks",
                    "Create Table WC_Session (SessionID int IDENTITY(1,1) NOT NULL PRIMARY KEY, UserNum int, StartDate datetime, EndDate datetime, ComputerName nvarchar(100), OSVersion nvarchar(100), WPFVersion nvarchar(50), StartFileVersion nvarchar(50), DotNetVersion nvarchar(50))",
                    "Create Table WC_Session_Activity (SessionActivityID int IDENTITY(1,1) NOT NULL PRIMARY KEY, SessionID int, ActivityDate datetime, ActivityType nvarchar(50), ActivityName nvarchar(200), ReportPath nvarchar(200), ModuleName nvarchar(100), FunctionName nvarchar(100), UniqueIDName nvarchar(50), UniqueIDValue nvarchar(50), ActivityEndDate datetime)",
                    "Create Table Tasks (TaskID int, Descr nvarchar(max))",
                    "Insert Into Tasks (TaskID, Descr) Values (11, 'Call the new member')",
                    "Insert Into Tasks (TaskID, Descr) Values (12, 'Renew the sponsorship')"}
                    Using cmd As New SqlCommand(sql, cn)
                        cmd.ExecuteNonQuery()
                    End Using
                Next
            End Using
        End Sub

        <Fact>
        Public Sub Recent_task_activity_lists_the_tasks_the_user_opened_in_own_sessions_only()
            Dim objManager As New WC_SessionManager With {.ConnectionString = mstr_ConnectionString}
            ' Users 5 and 6 each get a session; two distinct positive IDs show that the new
            ' identity value is what gets returned.
            Dim intSession As Integer = objManager.InitializeUserSessionTracking(5, "PC-5", "Windows", "3.1.0.0", "2.0.0.0")
            Dim intOtherSession As Integer = objManager.InitializeUserSessionTracking(6, "PC-6", "Windows", "3.1.0.0", "2.0.0.0")
            Assert.True(intSession > 0)
            Assert.NotEqual(intSession, intOtherSession)

            objManager.AddUserTaskSessionTrackingData(intSession, "Task editor", 11)
            ' A form opening is recorded in the same session but is not a task, so it must not
            ' show in the recent task list.
            objManager.AddUserFormSessionTrackingData(intSession, "frmInvoiceBrowser")
            ' This task is opened in user 6's session, which the list for user 5 must leave out.
            objManager.AddUserTaskSessionTrackingData(intOtherSession, "Task editor", 12)

            Dim dt As DataTable = objManager.GetRecentTaskActivity(5, 30)
            Assert.Equal(1, dt.Rows.Count)
            ' The activity name comes from the Tasks description of task 11, not from the 'Task
            ' editor' text passed in, and the task ID is read back as text.
            Assert.Equal("Call the new member", dt.Rows(0)("ActivityName").ToString)
            Assert.Equal("11", dt.Rows(0)("UniqueIDValue").ToString)
        End Sub

        <Fact>
        Public Sub A_help_menu_activity_is_stored_with_its_module_and_name()
            Dim objManager As New WC_SessionManager With {.ConnectionString = mstr_ConnectionString}
            Dim intSession As Integer = objManager.InitializeUserSessionTracking(5, "PC-5", "Windows", "3.1.0.0", "2.0.0.0")
            ' Stores a Help activity. The assertions below tie the second argument to
            ' ActivityType, the third to ModuleName and the fourth to ActivityName.
            objManager.AddSessionTrackingData(intSession, "Help", "ucMainMenu", "Profiles Help Menu Item", "")
            Using cn As New SqlConnection(mstr_ConnectionString)
                cn.Open()
                Using cmd As New SqlCommand("Select ActivityType, ModuleName, ActivityName From WC_Session_Activity Where SessionID = @SessionID", cn)
                    cmd.Parameters.AddWithValue("@SessionID", intSession)
                    Using dr As SqlDataReader = cmd.ExecuteReader()
                        ' Only the first row is checked; this session has a single activity, so it
                        ' is the one just written.
                        Assert.True(dr.Read())
                        Assert.Equal("Help", dr.GetString(0))
                        Assert.Equal("ucMainMenu", dr.GetString(1))
                        Assert.Equal("Profiles Help Menu Item", dr.GetString(2))
                    End Using
                End Using
            End Using
        End Sub

    End Class

End Namespace
