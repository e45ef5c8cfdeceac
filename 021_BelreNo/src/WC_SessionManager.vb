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
    ''' Records one activity of the session, dated now.
    ''' </summary>
    Public Sub AddSessionTrackingData(ByVal SessionID As Integer, ByVal ActivityType As String, ByVal ReportPath As String, ByVal ActivityName As String, ByVal ModuleName As String)
        Dim obj As New WelviNo.WC_Session_Activity With {.SessionID = SessionID, .ActivityDate = Date.Now, .ActivityType = ActivityType, .ReportPath = ReportPath, .ActivityName = ActivityName, .ModuleName = ModuleName}
        Dim objActivityManager As New WC_Session_ActivityManager With {.ConnectionString = Me.ConnectionString}
        objActivityManager.Insert(obj)
    End Sub

    ''' <summary>
    ''' Records that the session opened a report (type "Report", the file's name and path).
    ''' </summary>
    Public Sub AddReportSessionTrackingData(ByVal SessionID As Integer, ByVal ReportFileName As String, ByVal ReportFullPath As String)
        AddSessionTrackingData(SessionID, WC_Session.ActivityType.Report.ToString, ReportFullPath, ReportFileName, "")
    End Sub

End Class
