Imports System.Data.SqlClient

''' <summary>
''' The program sessions of users (WC_Session table) and what they did in them
''' (WC_Session_Activity table).
''' </summary>
Public Class WC_SessionManager
    Inherits WC_DataManagerBase

    Private Shared ReadOnly mstr_Columns As String() = {"UserNum", "StartDate", "EndDate", "ComputerName", "OSVersion", "WPFVersion", "StartFileVersion", "DotNetVersion"}

    ''' <summary>
    ''' The session this program opened last (set by Insert); 0 before any.
    ''' </summary>
    Public Shared Property ActiveSessionID As Integer = 0

    Public Sub Insert(ByVal obj As WelviNo.WC_Session, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction)
        obj.SessionID = WC_ManagerDataAccess.InsertObject(Me, "WC_Session", obj, mstr_Columns, TransactionConnection, TransactionObject)
        ActiveSessionID = obj.SessionID
    End Sub

    Public Sub Update(ByVal obj As WelviNo.WC_Session, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction)
        WC_ManagerDataAccess.UpdateObject(Me, "WC_Session", "SessionID", obj, {"UserNum", "StartDate", "EndDate", "ComputerName", "OSVersion"}, TransactionConnection, TransactionObject)
    End Sub

    Public Sub Delete(ByVal obj As WelviNo.WC_Session, ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction)
        WC_ManagerDataAccess.DeleteByKey(Me, "WC_Session", "SessionID", obj.SessionID, TransactionConnection, TransactionObject)
    End Sub

    ''' <summary>
    ''' Starts the tracking of a new program session (a WC_Session row whose start and end are
    ''' now) and makes it the active session. Returns the new SessionID.
    ''' </summary>
    Public Function InitializeUserSessionTracking(ByVal UserNum As Integer, ByVal MachineName As String, ByVal OSVersion As String, ByVal SelvaTixFileVersion As String, ByVal BelviLinFileVersion As String) As Integer
        Dim dteNow As Date = Date.Now
        Dim obj As New WelviNo.WC_Session With {.UserNum = UserNum, .StartDate = dteNow, .EndDate = dteNow, .ComputerName = If(MachineName, ""),
                                                .OSVersion = If(OSVersion, ""), .WPFVersion = If(SelvaTixFileVersion, ""), .StartFileVersion = If(BelviLinFileVersion, "")}
        Me.Insert(obj, Nothing, Nothing)
        Return obj.SessionID
    End Function

    ''' <summary>
    ''' Records one activity of the session, dated now.
    ''' </summary>
    Public Sub AddSessionTrackingData(ByVal SessionID As Integer, ByVal ActivityType As String, ByVal ModuleName As String, ByVal ActivityName As String, ByVal FunctionName As String)
        AddActivity(New WelviNo.WC_Session_Activity With {.SessionID = SessionID, .ActivityType = ActivityType, .ModuleName = ModuleName, .ActivityName = ActivityName, .FunctionName = FunctionName})
    End Sub

    ''' <summary>
    ''' Records that the session opened a report (type "Report", the file's name and path).
    ''' </summary>
    Public Sub AddReportSessionTrackingData(ByVal SessionID As Integer, ByVal ReportFileName As String, ByVal ReportFullPath As String)
        AddActivity(New WelviNo.WC_Session_Activity With {.SessionID = SessionID, .ActivityType = WC_Session.ActivityType.Report.ToString, .ActivityName = ReportFileName, .ReportPath = ReportFullPath})
    End Sub

    ''' <summary>
    ''' Records that the session opened a form or screen (type "SmartClient", named by the form).
    ''' </summary>
    Public Sub AddUserFormSessionTrackingData(ByVal SessionID As Integer, ByVal FormName As String)
        AddActivity(New WelviNo.WC_Session_Activity With {.SessionID = SessionID, .ActivityType = "SmartClient", .ActivityName = FormName})
    End Sub

    ''' <summary>
    ''' Records that the session opened a task (type "SmartClient", UniqueIDName TaskID): the rows
    ''' GetRecentTaskActivity lists.
    ''' </summary>
    Public Sub AddUserTaskSessionTrackingData(ByVal SessionID As Integer, ByVal ActivityName As String, ByVal TaskID As Integer)
        AddActivity(New WelviNo.WC_Session_Activity With {.SessionID = SessionID, .ActivityType = "SmartClient", .ActivityName = ActivityName, .UniqueIDName = "TaskID", .UniqueIDValue = TaskID.ToString})
    End Sub

    Private Sub AddActivity(ByVal obj As WelviNo.WC_Session_Activity)
        obj.ActivityDate = Date.Now
        If obj.ActivityType Is Nothing Then obj.ActivityType = ""
        If obj.ActivityName Is Nothing Then obj.ActivityName = ""
        If obj.ReportPath Is Nothing Then obj.ReportPath = ""
        If obj.ModuleName Is Nothing Then obj.ModuleName = ""
        If obj.FunctionName Is Nothing Then obj.FunctionName = ""
        If obj.UniqueIDName Is Nothing Then obj.UniqueIDName = ""
        If obj.UniqueIDValue Is Nothing Then obj.UniqueIDValue = ""
        Dim objActivityManager As New WC_Session_ActivityManager With {.ConnectionString = Me.ConnectionString}
        objActivityManager.Insert(obj)
    End Sub

    ''' <summary>
    ''' The profiles the user opened lately (sessions started within 33 days, activities within
    ''' 45 days), newest first: ActivityName (the profile's ReportName), UniqueIDValue (ProfileID),
    ''' ActivityDate (the user's last opening of it).
    ''' </summary>
    Public Function GetRecentProfileActivity(ByVal UserNum As Integer, Optional ByVal ActivityItemsToReturn As Integer = 15) As DataTable
        Return GetRecentActivity(UserNum, ActivityItemsToReturn, "Profile.ReportName", "Inner Join Profile On Profile.ProfileID = WC_Session_Activity.UniqueIDValue", "ProfileID")
    End Function

    ''' <summary>
    ''' The tasks the user opened lately, as GetRecentProfileActivity (ActivityName is the task's
    ''' description).
    ''' </summary>
    Public Function GetRecentTaskActivity(ByVal UserNum As Integer, Optional ByVal ActivityItemsToReturn As Integer = 15) As DataTable
        Return GetRecentActivity(UserNum, ActivityItemsToReturn, "Cast(Tasks.Descr as nvarchar(2000))", "Inner Join Tasks On Tasks.TaskID = WC_Session_Activity.UniqueIDValue", "TaskID")
    End Function

    Private Function GetRecentActivity(ByVal UserNum As Integer, ByVal ActivityItemsToReturn As Integer, ByVal NameColumn As String, ByVal JoinClause As String, ByVal UniqueIDName As String) As DataTable
        Dim strSQL As String = "Select Distinct Top (@Top) " & NameColumn & " as ActivityName, WC_Session_Activity.UniqueIDValue, " &
            "ISNULL((Select Top 1 WC_Session_Activity2.ActivityDate From WC_Session_Activity WC_Session_Activity2 Inner Join WC_Session WC_Session2 ON WC_Session2.SessionID = WC_Session_Activity2.SessionID " &
            "Where WC_Session_Activity2.UniqueIDValue = WC_Session_Activity.UniqueIDValue AND WC_Session_Activity2.UniqueIDName = @UniqueIDName AND WC_Session2.UserNum = @UserNum Order By WC_Session_Activity2.ActivityDate DESC), '1/1/1900') As ActivityDate " &
            "From WC_Session Inner Join WC_Session_Activity ON WC_Session.SessionID = WC_Session_Activity.SessionID " & JoinClause & " " &
            "Where WC_Session.UserNum = @UserNum And WC_Session.StartDate >= DateAdd(Day, -33, GetDate()) And WC_Session_Activity.ActivityDate >= DateAdd(Day, -45, GetDate()) " &
            "And WC_Session_Activity.UniqueIDName = @UniqueIDName Order By ActivityDate DESC"
        Return WC_ManagerDataAccess.GetDataTable(Me, strSQL, {WC_ManagerDataAccess.P("@Top", Math.Max(ActivityItemsToReturn, 0)), WC_ManagerDataAccess.P("@UserNum", UserNum), WC_ManagerDataAccess.P("@UniqueIDName", UniqueIDName)})
    End Function

End Class
