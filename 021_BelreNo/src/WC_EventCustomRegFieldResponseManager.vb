Imports System.Data.SqlClient
Imports WelviNo

''' <summary>
''' Answers to an event's custom registration fields (EventCustomRegFieldResponses table), given
''' for a sign-up (AttendeeID 0) or for one attendee. A field's Visible value says who answers it:
''' 1 the sign-up, 2 each attendee, 3 both.
''' </summary>
Public Class WC_EventCustomRegFieldResponseManager
    Inherits WC_DataManagerBase

    Private Shared ReadOnly mstr_Columns As String() = {"EventCustomRegFieldID", "EventID", "ProfileID", "SignUpID", "AttendeeID", "Response", "DateCreated", "DateChanged", "ChangedBy", "EventCustomRegFieldAvailValuesID"}

    ''' <summary>
    ''' Attaches each response's field (CustomField) when it is read.
    ''' </summary>
    Public Property IncludeEventCustomRegFieldInDataMapping As Boolean = False

    ''' <summary>
    ''' Attaches each response's field choices (AvailableValues) when it is read.
    ''' </summary>
    Public Property IncludeCustomRegFieldAvailValuesInDataMapping As Boolean = False

    Public Sub Insert(ByVal obj As WC_EventCustomRegFieldResponse)
        WC_ManagerDataAccess.StampCreated(obj)
        obj.ResponseID = WC_ManagerDataAccess.InsertObject(Me, "EventCustomRegFieldResponses", obj, mstr_Columns)
    End Sub

    Public Sub Update(ByVal obj As WC_EventCustomRegFieldResponse)
        WC_ManagerDataAccess.StampChanged(obj)
        WC_ManagerDataAccess.UpdateObject(Me, "EventCustomRegFieldResponses", "ResponseID", obj, mstr_Columns)
    End Sub

    ''' <summary>
    ''' True when the response's field is asked of sign-ups (Visible 1 or 3) for this event item:
    ''' a field of the item's event that is for all items (EventPriceID 0) or for this item.
    ''' </summary>
    Public Function EventSignupCanHaveResponse(ByVal Response As WC_EventCustomRegFieldResponse, ByVal EventPriceID As Integer) As Boolean
        Return FieldIsAskedFor(Response.EventCustomRegFieldID, EventPriceID, "1,3")
    End Function

    ''' <summary>
    ''' True when the response's field is asked of attendees (Visible 2 or 3) for this event item.
    ''' </summary>
    Public Function EventAttendeeCanHaveResponse(ByVal Response As WC_EventCustomRegFieldResponse, ByVal EventPriceID As Integer) As Boolean
        Return FieldIsAskedFor(Response.EventCustomRegFieldID, EventPriceID, "2,3")
    End Function

    Private Function FieldIsAskedFor(ByVal EventCustomRegFieldID As Integer, ByVal EventPriceID As Integer, ByVal VisibleValues As String) As Boolean
        If EventPriceID <= 0 OrElse EventCustomRegFieldID <= 0 Then Return False
        Dim strSQL As String = "SELECT COUNT(*) FROM EventCustomRegField WHERE ID = @FieldID AND Visible IN (" & VisibleValues & ") AND (EventPriceID = 0 OR EventPriceID = @EventPriceID) AND EventID = (SELECT TOP 1 EventPrice.EventID FROM EventPrice WHERE EventPrice.EventPriceID = @EventPriceID)"
        Dim obj As Object = WC_ManagerDataAccess.ExecuteScalar(Me, strSQL, {WC_ManagerDataAccess.P("@FieldID", EventCustomRegFieldID), WC_ManagerDataAccess.P("@EventPriceID", EventPriceID)})
        Return obj IsNot Nothing AndAlso CInt(obj) > 0
    End Function

    ''' <summary>
    ''' Every field that the sign-up's event item asks of the sign-up, in display order, each with
    ''' the sign-up's answer when it gave one (an unanswered field has ResponseID 0).
    ''' </summary>
    Public Function GetAllCustomRegFieldsAndAnyResponsesForEventSignUpID(ByVal EventSignUpID As Integer) As List(Of WC_EventCustomRegFieldResponse)
        Dim strSQL As String = "SELECT ISNULL(r.ResponseID, 0) AS ResponseID, f.ID AS EventCustomRegFieldID, f.EventID, s.ProfileID, s.EventSignUpID AS SignUpID, 0 AS AttendeeID, " &
                               "r.Response, r.DateCreated, r.DateChanged, r.ChangedBy, r.EventCustomRegFieldAvailValuesID, f.FieldName " &
                               "FROM EventSignUps s " &
                               "INNER JOIN EventCustomRegField f ON f.EventID = s.EventID AND f.Visible IN (1,3) AND (f.EventPriceID = 0 OR f.EventPriceID = s.EventPriceID) " &
                               "LEFT OUTER JOIN EventCustomRegFieldResponses r ON r.EventCustomRegFieldID = f.ID AND r.SignUpID = s.EventSignUpID AND ISNULL(r.AttendeeID, 0) = 0 " &
                               "WHERE s.EventSignUpID = @EventSignUpID ORDER BY f.DisplayOrder, f.ID"
        Return MapFields(WC_ManagerDataAccess.GetList(Of WC_EventCustomRegFieldResponse)(Me, strSQL, {WC_ManagerDataAccess.P("@EventSignUpID", EventSignUpID)}))
    End Function

    Public Function GetEventCustomRegFieldResponsesForAttendeeID(ByVal AttendeeID As Integer) As List(Of WC_EventCustomRegFieldResponse)
        Dim strSQL As String = "SELECT r.*, f.FieldName FROM EventCustomRegFieldResponses r LEFT OUTER JOIN EventCustomRegField f ON f.ID = r.EventCustomRegFieldID WHERE r.AttendeeID = @AttendeeID ORDER BY f.DisplayOrder, r.ResponseID"
        Return MapFields(WC_ManagerDataAccess.GetList(Of WC_EventCustomRegFieldResponse)(Me, strSQL, {WC_ManagerDataAccess.P("@AttendeeID", AttendeeID)}))
    End Function

    Private Function MapFields(ByVal Responses As List(Of WC_EventCustomRegFieldResponse)) As List(Of WC_EventCustomRegFieldResponse)
        If IncludeEventCustomRegFieldInDataMapping Then
            Dim objFieldManager As New WC_EventCustomRegFieldManager With {.ConnectionString = Me.ConnectionString}
            For Each obj As WC_EventCustomRegFieldResponse In Responses
                obj.CustomField = objFieldManager.GetEventCustomRegField(obj.EventCustomRegFieldID)
            Next
        End If
        If IncludeCustomRegFieldAvailValuesInDataMapping Then
            Dim objValueManager As New WC_EventCustomRegFieldAvailValueManager With {.ConnectionString = Me.ConnectionString}
            For Each obj As WC_EventCustomRegFieldResponse In Responses
                obj.AvailableValues = objValueManager.GetEventCustomRegFieldAvailValuesListFromCustomRegFieldID(obj.EventCustomRegFieldID)
            Next
        End If
        Return Responses
    End Function

End Class
