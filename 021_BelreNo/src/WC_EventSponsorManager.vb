' Stores and reads the sponsors of events in EventSponsors through the shared WC_ManagerDataAccess
' helpers, writing the fields named in mstr_Columns. Insert and Update take an optional open
' connection and transaction so they can run inside a caller's unit of work. Deletion works per
' event and keeps only the sponsor IDs the caller still holds.
Imports System.Data.SqlClient
Imports WelviNo

''' <summary>
''' The sponsors shown on an event (EventSponsors table).
''' </summary>
Public Class WC_EventSponsorManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' SponsorID is not in the list because Insert gets it back from InsertObject and Update uses
    ''' it as the key.
    ''' </summary>
    Private Shared ReadOnly mstr_Columns As String() = {"ProfileID", "EventID", "DateCreated", "DateChanged", "SponsorMessage", "SponsorLogoURL", "SponsorWebsite", "SponsorName"}

    Public Sub Insert(ByVal obj As WC_EventSponsor, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        ' This runs before the insert, so whatever it sets on obj is in place when the columns are
        ' written.
        WC_ManagerDataAccess.StampCreated(obj)
        obj.SponsorID = WC_ManagerDataAccess.InsertObject(Me, "EventSponsors", obj, mstr_Columns, TransactionConnection, TransactionObject)
    End Sub

    Public Sub Update(ByVal obj As WC_EventSponsor, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        WC_ManagerDataAccess.StampChanged(obj)
        WC_ManagerDataAccess.UpdateObject(Me, "EventSponsors", "SponsorID", obj, mstr_Columns, TransactionConnection, TransactionObject)
    End Sub

    Public Function GetEventSponsors(ByVal EventID As Integer) As List(Of WC_EventSponsor)
        Return WC_ManagerDataAccess.GetList(Of WC_EventSponsor)(Me, "SELECT * FROM EventSponsors WHERE EventID = @EventID ORDER BY SponsorID", {WC_ManagerDataAccess.P("@EventID", EventID)})
    End Function

    ''' <summary>
    ''' Deletes the event's sponsors whose IDs are not in the list (all of them for an empty list).
    ''' </summary>
    Public Sub DeleteEventSponsorsNotSpecifiedForEvent(ByVal EventID As Integer, ByVal IDsToRetain As List(Of Integer))
        Dim prms As New List(Of SqlParameter) From {WC_ManagerDataAccess.P("@EventID", EventID)}
        Dim strSQL As String = "DELETE FROM EventSponsors WHERE EventID = @EventID"
        ' For EventID 5 and IDsToRetain {3, 8}, every sponsor of event 5 except 3 and 8 is
        ' removed. InList is handed prms, and the same prms goes to ExecuteNonQuery, so anything
        ' it adds is sent with the statement.
        If IDsToRetain IsNot Nothing AndAlso IDsToRetain.Count > 0 Then strSQL &= " AND SponsorID NOT IN (" & WC_ManagerDataAccess.InList(IDsToRetain, "ID", prms) & ")"
        WC_ManagerDataAccess.ExecuteNonQuery(Me, strSQL, prms)
    End Sub

End Class
