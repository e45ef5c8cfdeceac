' Links between event items and an event's promotion codes are read by item ID or by promotion
' code. They are rewritten as a whole set for one event promotion code. Lists of IDs become
' parameterised IN lists through InList.
Imports System.Data.SqlClient
Imports WelviNo

''' <summary>
''' Which event items (prices) a promotion code of an event applies to (EventPricePromoCode
''' table).
''' </summary>
Public Class WC_EventPricePromoCodeManager
    Inherits WC_DataManagerBase

    Public Function GetEventPricePromoCodeByEventPriceID(ByVal EventPriceID As Integer) As List(Of WC_EventPricePromoCode)
        Return GetEventPricePromoCodeByEventPriceIDs(New List(Of Integer) From {EventPriceID})
    End Function

    Public Function GetEventPricePromoCodeByEventPriceIDs(ByVal EventPriceIDs As List(Of Integer)) As List(Of WC_EventPricePromoCode)
        ' An empty or missing list returns an empty list without querying, since IN () would not
        ' be valid SQL.
        If EventPriceIDs Is Nothing OrElse EventPriceIDs.Count = 0 Then Return New List(Of WC_EventPricePromoCode)
        Dim prms As New List(Of SqlParameter)
        ' prms goes to InList and then to the query, so the placeholders and their values travel
        ' together.
        Dim strSQL As String = "SELECT * FROM EventPricePromoCode WHERE EventPriceID IN (" & WC_ManagerDataAccess.InList(EventPriceIDs, "ID", prms) & ")"
        Return WC_ManagerDataAccess.GetList(Of WC_EventPricePromoCode)(Me, strSQL, prms)
    End Function

    Public Function GetEventPricePromoCodeByPromoCodeID(ByVal PromoCodeID As Integer) As List(Of WC_EventPricePromoCode)
        ' The join runs through EventPromoCode, so the item links of every event that the code is
        ' linked to come back together.
        Dim strSQL As String = "SELECT EventPricePromoCode.* FROM EventPricePromoCode INNER JOIN EventPromoCode ON EventPromoCode.EventPromoCodeID = EventPricePromoCode.EventPromoCodeID WHERE EventPromoCode.PromoCodeID = @PromoCodeID"
        Return WC_ManagerDataAccess.GetList(Of WC_EventPricePromoCode)(Me, strSQL, {WC_ManagerDataAccess.P("@PromoCodeID", PromoCodeID)})
    End Function

    ''' <summary>
    ''' Makes the event's promotion code apply to exactly these items: links to other items are
    ''' removed and missing ones added (enabled).
    ''' </summary>
    Public Sub SetEventPriceToEventPromoCodeAssociations(ByVal EventPromoCodeID As Integer, ByVal EventPriceIDs As List(Of Integer))
        ' Nothing counts as an empty list, and Distinct keeps one insert per item.
        Dim lstIDs As List(Of Integer) = If(EventPriceIDs, New List(Of Integer)).Distinct.ToList
        Dim prms As New List(Of SqlParameter) From {WC_ManagerDataAccess.P("@EventPromoCodeID", EventPromoCodeID)}
        Dim strDelete As String = "DELETE FROM EventPricePromoCode WHERE EventPromoCodeID = @EventPromoCodeID"
        ' With no items the NOT IN clause is left off, and every link of the code is deleted. For
        ' example, with links to items 5 and 7 and a request for 7 and 9, item 5 is deleted, item
        ' 7 is kept with its Enabled value, and item 9 is added.
        If lstIDs.Count > 0 Then strDelete &= " AND EventPriceID NOT IN (" & WC_ManagerDataAccess.InList(lstIDs, "ID", prms) & ")"
        WC_ManagerDataAccess.ExecuteNonQuery(Me, strDelete, prms)
        For Each intEventPriceID As Integer In lstIDs
            ' The IF NOT EXISTS guard skips items that are already linked, so kept links are not
            ' duplicated.
            WC_ManagerDataAccess.ExecuteNonQuery(Me, "IF NOT EXISTS (SELECT 1 FROM EventPricePromoCode WHERE EventPromoCodeID = @EventPromoCodeID AND EventPriceID = @EventPriceID) INSERT INTO EventPricePromoCode (EventPriceID, EventPromoCodeID, Enabled) VALUES (@EventPriceID, @EventPromoCodeID, 1)", {WC_ManagerDataAccess.P("@EventPromoCodeID", EventPromoCodeID), WC_ManagerDataAccess.P("@EventPriceID", intEventPriceID)})
        Next
    End Sub

    Public Sub Delete(ByVal obj As WC_EventPricePromoCode)
        WC_ManagerDataAccess.DeleteByKey(Me, "EventPricePromoCode", "EventPricePromoCodeID", obj.EventPricePromoCodeID)
    End Sub

End Class
