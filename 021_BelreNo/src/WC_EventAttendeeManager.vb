' Event attendees are read through one private query helper. It runs a single-ID SQL statement and
' then, as the two Include flags say, attaches each attendee's event and sign-up through the event
' and sign-up managers, which are given this manager's connection string. Inserts and updates
' write the fixed column list and can take a caller's connection and transaction.
Imports System.Data.SqlClient
Imports WelviNo

''' <summary>
''' Reads and writes event attendees (EventAttendees table). The Include flags attach each
''' attendee's event or sign-up when it is read.
''' </summary>
Public Class WC_EventAttendeeManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' These are the columns that Insert and Update write. AttendeeID is not among them because
    ''' Insert gets it back and Update uses it as the key.
    ''' </summary>
    Private Shared ReadOnly mstr_Columns As String() = {"EventSignUpID", "ProfileID", "EventID", "OrgName", "Prefix", "FName", "MI", "LName", "Suffix", "Title", "Email", "Phone", "Address1", "Address2", "City", "State", "Zip", "ZipExt", "Attended", "Custom1", "Custom2", "Custom3", "Custom4", "Custom5", "Notes", "DateCreated", "DateChanged", "ChangedBy", "SurveyResponseID", "NameForBadge", "AttendeeHeaderId"}

    Public Property IncludeEventInDataMapping As Boolean = False
    Public Property IncludeEventSignUpInDataMapping As Boolean = False

    Public Sub Insert(ByVal obj As WC_EventAttendee, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        ' The stamp is set before InsertObject runs, so whatever StampCreated puts on obj is in
        ' place when its columns are written. The returned ID then goes into AttendeeID.
        WC_ManagerDataAccess.StampCreated(obj)
        obj.AttendeeID = WC_ManagerDataAccess.InsertObject(Me, "EventAttendees", obj, mstr_Columns, TransactionConnection, TransactionObject)
    End Sub

    Public Sub Update(ByVal obj As WC_EventAttendee, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        WC_ManagerDataAccess.StampChanged(obj)
        ' The row is found by AttendeeID, so obj must carry the ID from an earlier insert or read.
        WC_ManagerDataAccess.UpdateObject(Me, "EventAttendees", "AttendeeID", obj, mstr_Columns, TransactionConnection, TransactionObject)
    End Sub

    ''' <summary>
    ''' The attendee; Nothing when there is none with that ID.
    ''' </summary>
    Public Function GetEventAttendee(ByVal AttendeeID As Integer) As WC_EventAttendee
        Return GetAttendees("SELECT * FROM EventAttendees WHERE AttendeeID = @ID", AttendeeID).FirstOrDefault
    End Function

    Public Function GetEventAttendeesForEventID(ByVal EventID As Integer) As List(Of WC_EventAttendee)
        ' AttendeeID breaks ties between equal names, so the order is the same on each call.
        Return GetAttendees("SELECT * FROM EventAttendees WHERE EventID = @ID ORDER BY LName, FName, AttendeeID", EventID)
    End Function

    Public Function GetEventAttendeesForEventSignUpID(ByVal EventSignUpID As Integer) As List(Of WC_EventAttendee)
        Return GetAttendees("SELECT * FROM EventAttendees WHERE EventSignUpID = @ID ORDER BY AttendeeID", EventSignUpID)
    End Function

    Public Function GetEventAttendeesForEventFlaggedAsAttended(ByVal EventID As Integer) As List(Of WC_EventAttendee)
        Return GetAttendees("SELECT * FROM EventAttendees WHERE EventID = @ID AND Attended = 1 ORDER BY LName, FName, AttendeeID", EventID)
    End Function

    Private Function GetAttendees(ByVal SQL As String, ByVal ID As Integer) As List(Of WC_EventAttendee)
        ' The query binds its one value as @ID, which is why every caller's SQL names that
        ' parameter.
        Dim lst As List(Of WC_EventAttendee) = WC_ManagerDataAccess.GetList(Of WC_EventAttendee)(Me, SQL, {WC_ManagerDataAccess.P("@ID", ID)})
        If IncludeEventInDataMapping AndAlso lst.Count > 0 Then
            Dim objEventManager As New WC_EventManager With {.ConnectionString = Me.ConnectionString}
            Dim dicEvents As New Dictionary(Of Integer, WC_Event)
            For Each obj As WC_EventAttendee In lst
                ' Events are cached by EventID: ten attendees of one event cost one GetEvent call
                ' and share the same WC_Event object.
                If Not dicEvents.ContainsKey(obj.EventID) Then dicEvents(obj.EventID) = objEventManager.GetEvent(obj.EventID)
                obj.Event = dicEvents(obj.EventID)
            Next
        End If
        If IncludeEventSignUpInDataMapping AndAlso lst.Count > 0 Then
            Dim objSignUpManager As New WC_EventSignUpManager With {.ConnectionString = Me.ConnectionString}
            For Each obj As WC_EventAttendee In lst
                ' Sign-ups are not cached, so each attendee with a sign-up costs one
                ' GetEventSignUp call. An EventSignUpID of 0 or less leaves EventSignUp unset.
                If obj.EventSignUpID > 0 Then obj.EventSignUp = objSignUpManager.GetEventSignUp(obj.EventSignUpID)
            Next
        End If
        Return lst
    End Function

End Class
