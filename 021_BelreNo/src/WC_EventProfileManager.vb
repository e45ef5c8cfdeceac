' Builds one list of a profile's event activity, combining its attendee records and sign-up
' records with each event's name, date, invoice number and paid status. A SQL batch in an XML
' literal gets the profile ID filled in and runs through the data layer's reader. Each row is then
' mapped by column position into a summary object.
Imports WelviNo

Public Class WC_EventProfileManager
    Inherits WC_DataManagerBase

    Public Function GetEventProfileSummaries(ByVal ProfileID As Integer)
        Dim lst As New List(Of WC_ProfileEventSummary)
        ' Both halves of the UNION ALL keep the same column order. Attendee rows always report
        ' HasAttendees false. Sign-up rows always report Attended false, and set HasAttendees when
        ' any attendee under that sign-up attended. InvoiceNum falls back to 0 when no invoice
        ' line matches. Paid is true when the adjusted amount due is 0 or no invoice line exists,
        ' because comparing NULL is never true.
        Dim xml As XElement = <xml>
Declare @ProfileID as int = [[profileid]];
Select 
Type = 'Attendee'
, Id = EventAttendees.AttendeeId
, EventId = EventAttendees.EventID
, EventName = EventList.EventName
, Eventdate = EventList.EventDate
, Attended = cast(EventAttendees.Attended as bit)
, HasAttendees = cast(0 as bit)
, InvoiceNum = ISNULL((Select top 1 Invoice_InvoiceNum From Invoice_View Where InvoiceLineItem_EventSIgnUpID = EventAttendees.EventSignUpID), 0)
, Paid = cast(CASE WHEN (Select top 1 AdjustedAmountDue From Invoice_View Where InvoiceLineItem_EventSIgnUpID = EventAttendees.EventSignUpID) != 0 THEN 0 ELSE 1 End as bit)
From EventList Inner Join EventAttendees On EventList.EventID = EventAttendees.EventID
Where EventAttendees.ProfileID = @ProfileID

UNION ALL

Select 
Type = 'Sign Up'
, Id = EventSignUps.EventSignUpID
, EventId = EventSignUps.EventID
, EventName = EventList.EventName
, Eventdate = EventList.EventDate
, Attended = cast(0 as bit)
, HasAttendees = cast(CASE WHEN ISNULL((Select COUNT(*) From EventAttendees Where EventAttendees.Attended = 1 And EventAttendees.EventSignUpID = EventSignUps.EventSignUpID), 0) > 0 THEN 1 ELSE 0 END as bit)
, InvoiceNum = ISNULL((Select top 1 Invoice_InvoiceNum From Invoice_View Where InvoiceLineItem_EventSIgnUpID = EventSignUps.EventSignUpID), 0)
, Paid = cast(CASE  WHEN (Select top 1 AdjustedAmountDue From Invoice_View Where InvoiceLineItem_EventSIgnUpID = EventSignUps.EventSignUpID) != 0 THEN 0 ELSE 1 End as bit)
From EventList Inner Join EventSignUps On EventList.EventID = EventSignUps.EventID
Where EventSignUps.ProfileID = @ProfileID
                   </xml>
        ' The placeholder becomes the integer's text, so 42 yields "Declare @ProfileID as int =
        ' 42;".
        Dim sql As String = xml.Value.Replace("[[profileid]]", ProfileID.ToString())
        Dim wcData As WC_Data = InitializeDataAccessLayer()
        wcData.OpenDataReader(sql, CommandType.Text, Nothing)

        ' The reader's ordinals 0 to 8 follow the select list, so reordering the query's columns
        ' means changing these indexes.
        Do While wcData.DataReader.Read
            Dim item As New WC_ProfileEventSummary
            item.Type = wcData.DataReader.GetString(0)
            item.Id = wcData.DataReader.GetInt32(1)
            item.EventId = wcData.DataReader.GetInt32(2)
            item.EventName = wcData.DataReader.GetString(3)
            ' CStr formats the date with the current culture's settings.
            item.EventDate = CStr(wcData.DataReader.GetDateTime(4))
            item.Attended = wcData.DataReader.GetBoolean(5)
            item.HasAttendees = wcData.DataReader.GetBoolean(6)
            item.InvoiceNum = wcData.DataReader.GetInt32(7)
            item.Paid = wcData.DataReader.GetBoolean(8)
            lst.Add(item)
        Loop
        wcData.DataReader.Close()

        Return lst

    End Function
End Class
