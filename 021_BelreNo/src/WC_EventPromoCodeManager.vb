' Event-to-promotion-code links are read by lists of link, event or code IDs through one private
' IN-list query. A link can also be looked up as a single pair, inserted, or deleted by key.
Imports System.Data.SqlClient
Imports WelviNo

''' <summary>
''' Links between events and promotion codes (EventPromoCode table).
''' </summary>
Public Class WC_EventPromoCodeManager
    Inherits WC_DataManagerBase

    Public Function GetEventPromoCodeList(ByVal EventPromoCodeIDs As List(Of Integer)) As List(Of WC_EventPromoCode)
        Return GetWhereIn("EventPromoCodeID", EventPromoCodeIDs)
    End Function

    Public Function GetEventPromoCodesByEventIDs(ByVal EventIDs As List(Of Integer)) As List(Of WC_EventPromoCode)
        Return GetWhereIn("EventID", EventIDs)
    End Function

    Public Function GetEventPromoCodesByPromoCodeID(ByVal PromoCodeID As Integer) As List(Of WC_EventPromoCode)
        ' A single code is wrapped in a one-item list so that it can share GetWhereIn.
        Return GetWhereIn("PromoCodeID", New List(Of Integer) From {PromoCodeID})
    End Function

    ''' <summary>
    ''' The link of the event to the code; Nothing when they are not linked.
    ''' </summary>
    Public Function GetEventPromoCodeByEventIDAndPromoCodeID(ByVal EventID As Integer, ByVal PromoCodeID As Integer) As WC_EventPromoCode
        ' If several rows match the pair, FirstOrDefault takes the first one returned, in no set
        ' order.
        Return WC_ManagerDataAccess.GetList(Of WC_EventPromoCode)(Me, "SELECT * FROM EventPromoCode WHERE EventID = @EventID AND PromoCodeID = @PromoCodeID", {WC_ManagerDataAccess.P("@EventID", EventID), WC_ManagerDataAccess.P("@PromoCodeID", PromoCodeID)}).FirstOrDefault
    End Function

    ''' <summary>
    ''' Links the code to the event and returns the new link.
    ''' </summary>
    Public Function AssociateEventToPromoCode(ByVal EventID As Integer, ByVal PromoCodeID As Integer) As WC_EventPromoCode
        Dim obj As New WC_EventPromoCode With {.EventID = EventID, .PromoCodeID = PromoCodeID}
        ' Only EventID and PromoCodeID are written, and no lookup is made first.
        ' GetEventPromoCodeByEventIDAndPromoCodeID can check for an existing link.
        obj.EventPromoCodeID = WC_ManagerDataAccess.InsertObject(Me, "EventPromoCode", obj, {"EventID", "PromoCodeID"})
        Return obj
    End Function

    Public Sub Delete(ByVal obj As WC_EventPromoCode)
        WC_ManagerDataAccess.DeleteByKey(Me, "EventPromoCode", "EventPromoCodeID", obj.EventPromoCodeID)
    End Sub

    Private Function GetWhereIn(ByVal ColumnName As String, ByVal IDs As List(Of Integer)) As List(Of WC_EventPromoCode)
        ' An empty or missing list returns an empty list with no query.
        If IDs Is Nothing OrElse IDs.Count = 0 Then Return New List(Of WC_EventPromoCode)
        Dim prms As New List(Of SqlParameter)
        ' ColumnName is put into the SQL text as given. The three callers above pass fixed column
        ' names.
        Dim strSQL As String = "SELECT * FROM EventPromoCode WHERE " & ColumnName & " IN (" & WC_ManagerDataAccess.InList(IDs, "ID", prms) & ")"
        Return WC_ManagerDataAccess.GetList(Of WC_EventPromoCode)(Me, strSQL, prms)
    End Function

End Class
