' Stores, lists and prunes the contacts attached to an event, keyed by EventSignUpNotificationID.
' Inserts and updates write only the listed columns, and the created and changed stamps are set
' first.
Imports System.Data.SqlClient
Imports WelviNo

''' <summary>
''' The people told of each new sign-up to an event (EventSignUpNotifications table).
''' </summary>
Public Class WC_EventSignUpNotificationManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' The key is not in this list. Insert receives the new key back and sets it on the object, and
    ''' Update uses it in its WHERE clause.
    ''' </summary>
    Private Shared ReadOnly mstr_Columns As String() = {"EventID", "FirstName", "LastName", "Email", "UserNum", "DateCreated", "DateChanged"}

    Public Sub Insert(ByVal obj As WC_EventSignUpNotification)
        WC_ManagerDataAccess.StampCreated(obj)
        obj.EventSignUpNotificationID = WC_ManagerDataAccess.InsertObject(Me, "EventSignUpNotifications", obj, mstr_Columns)
    End Sub

    Public Sub Update(ByVal obj As WC_EventSignUpNotification)
        WC_ManagerDataAccess.StampChanged(obj)
        WC_ManagerDataAccess.UpdateObject(Me, "EventSignUpNotifications", "EventSignUpNotificationID", obj, mstr_Columns)
    End Sub

    Public Function GetEventSignUpNotificationsForEventID(ByVal EventID As Integer) As List(Of WC_EventSignUpNotification)
        Return WC_ManagerDataAccess.GetList(Of WC_EventSignUpNotification)(Me, "SELECT * FROM EventSignUpNotifications WHERE EventID = @EventID ORDER BY EventSignUpNotificationID", {WC_ManagerDataAccess.P("@EventID", EventID)})
    End Function

    ''' <summary>
    ''' Deletes the event's notifications whose IDs are not in the list (all of them for an empty
    ''' list).
    ''' </summary>
    Public Sub DeleteEventSignUpNotificationsNotSpecifiedForEvent(ByVal EventID As Integer, ByVal IDsToRetain As List(Of Integer))
        Dim prms As New List(Of SqlParameter) From {WC_ManagerDataAccess.P("@EventID", EventID)}
        Dim strSQL As String = "DELETE FROM EventSignUpNotifications WHERE EventID = @EventID"
        ' For IDs {3, 7}, only the event's other rows are deleted. An empty or Nothing list
        ' deletes all of the event's rows.
        If IDsToRetain IsNot Nothing AndAlso IDsToRetain.Count > 0 Then strSQL &= " AND EventSignUpNotificationID NOT IN (" & WC_ManagerDataAccess.InList(IDsToRetain, "ID", prms) & ")"
        WC_ManagerDataAccess.ExecuteNonQuery(Me, strSQL, prms)
    End Sub

End Class
