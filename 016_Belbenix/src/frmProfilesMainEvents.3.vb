Imports Belbenix.ExceptionMgr
Imports System.Data.SqlClient

Partial Public Class frmProfilesMainEvents

    Inherits WC_WindowsForm

#Region "Event Attendence Grid"
    ''' <summary>
    ''' With no argument the query has no date condition. Any argument is spliced into the SQL as
    ''' written.
    ''' </summary>
    Private Sub GetAttendance(Optional ByVal strAttendanceDateRange As String = "")
        Try
            '******************************************************************************
            '-- Get Profile's Event Attendance.            
            '******************************************************************************
            'Declare local objects.
            Dim drowAttendee As DataRow

            'Clear the dsProfileEventAttendees dataset.
            'Note: Because the 'EventPrice' and 'PriceType' column are in the table definition twice,
            'The underlying dataset gets confused. To make sure we have the proper column we need to
            'clear the table out and then access it by using the string column name.
            DsProfileEventAttendees1.Tables("EventAttendees").Clear()

            'Set the select command for the daEventAttendees dataadapter and have it fill the 
            'dsProfileEventAttendees dataset.
            If strAttendanceDateRange = "" Then
                ' Each attendee row comes back once for every matching EventPriceCreditType row,
                ' so the count and the credit sum include every copy.
                daEventAttendees.SelectCommand.CommandText = "SELECT EventAttendees.*, EventList.EventName, EventList.EventDate, ISNULL(EventPriceCreditType.Credits, 0) As CEUCount, ISNULL(CE_CreditType.CECreditType, '') As CEUCreditType, ISNULL(EventList.Instructor, '') AS Instructor, ISNULL(EventList.CourseNum, '') AS CourseNum " &
                                        "FROM EventAttendees INNER JOIN EventList ON EventAttendees.EventID = EventList.EventId Inner Join EventSignUps on EventAttendees.EventSignUpID = EventSignUps.EventSignUpID " &
                                            "Left Outer Join EventPriceCreditType on EventSignUps.EventPriceID = EventPriceCreditType.EventPriceID " &
                                            "Left Outer Join CE_CreditType On EventPriceCreditType.CECreditTypeID = CE_CreditType.CECreditTypeID " &
                                        "WHERE EventAttendees.ProfileID = " & mint_ProfileID.ToString() & " AND (ISNULL(EventPriceCreditType.CECreditTypeID,0) = 0 OR ISNULL(CE_CreditType.CECreditTypeID,0) <> 0) " &
                                        "Order By EventDate DESC"
            Else
                daEventAttendees.SelectCommand.CommandText = "SELECT EventAttendees.*, EventList.EventName, EventList.EventDate, ISNULL(EventPriceCreditType.Credits, 0) As CEUCount, ISNULL(CE_CreditType.CECreditType, '') As CEUCreditType, ISNULL(EventList.Instructor, '') AS Instructor, ISNULL(EventList.CourseNum, '') AS CourseNum " &
                                        "FROM EventAttendees INNER JOIN EventList ON EventAttendees.EventID = EventList.EventId Inner Join EventSignUps on EventAttendees.EventSignUpID = EventSignUps.EventSignUpID " &
                                            "Left Outer Join EventPriceCreditType on EventSignUps.EventPriceID = EventPriceCreditType.EventPriceID " &
                                            "Left Outer Join CE_CreditType On EventPriceCreditType.CECreditTypeID = CE_CreditType.CECreditTypeID " &
                                        "WHERE EventAttendees.ProfileID = " & mint_ProfileID.ToString() & " And EventDate Between " & strAttendanceDateRange & " AND " &
                                        "(ISNULL(EventPriceCreditType.CECreditTypeID,0) = 0 OR ISNULL(CE_CreditType.CECreditTypeID,0) <> 0) " &
                                        "Order By EventDate DESC"
            End If
            ' Fill adds to whatever is already in the table, which is why the table is cleared
            ' first. Without that, rows from earlier loads would be mixed in.
            daEventAttendees.Fill(DsProfileEventAttendees1, "EventAttendees")

            'Loop through every row in the EventAttendees table and set the CEUCount to 0 and CEUCreditType to blank
            'if the attendee did not attend the event. Default Xceed calculation of 0 would still be displayed as 3 
            'depending on the column orientation.
            For Each drowAttendee In DsProfileEventAttendees1.Tables("EventAttendees").Rows
                ' CBool fails on DBNull, so Attended must never be null in these rows.
                If Not CBool(drowAttendee.Item("Attended")) Then
                    drowAttendee.BeginEdit()
                    drowAttendee.Item("CEUCount") = 0
                    drowAttendee.Item("CEUCreditType") = ""
                    drowAttendee.EndEdit()
                End If
            Next

        Catch ex As Exception
            Throw ex
        End Try
    End Sub 'GetAttendance'

    ''' <summary>
    ''' Only rows with Attended true are counted. For example, rows attended at 1.5 and 2 credits
    ''' plus one row not attended give a count of 2 and a total of 3.5.
    ''' </summary>
    Private Sub GetAttendanceCount(ByVal dt As DataTable)
        Try
            '******************************************************************************
            '-- Get Profile's Event Attendance Count.   
            '-- Events that were not attended are left out of the count and sum.
            '******************************************************************************
            'Declare local objects.
            Dim drowAttendee As DataRow
            Dim intNumberOfAttendance As Integer = 0
            Dim strCEUCreditType As String = ""
            Dim dblCEUCount As Double = 0.0

            'Loop through every row in table passed by user of this funciton to see how many times they signed
            'up for an event.
            For Each drowAttendee In dt.Rows
                If CBool(drowAttendee.Item("Attended")) Then
                    intNumberOfAttendance += 1
                    dblCEUCount += CDbl(drowAttendee.Item("CEUCount"))
                End If
            Next
            ' The total is formatted with the current culture.
            txtCEUCount.Text = dblCEUCount.ToString
            txtEventAttendance.Text = intNumberOfAttendance.ToString
        Catch ex As Exception
            Throw ex
        End Try
    End Sub 'GetAttendanceCount'

#End Region 'Event Attendence Grid

    Private Sub cmdExcelEvents_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExcelEvents.Click
        Dim ieeExcel As New IG_ExcelExport

        ' This exports the sign-up grid as it is shown, which is separate from the attendance
        ' table.
        ieeExcel.CreateExcelFileFromXceedGrid(dgEventSignUps)
        ieeExcel = Nothing
    End Sub

    Private Sub cmdExcelAttendee_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExcelAttendee.Click
        Dim ieeExcel As New IG_ExcelExport

        ' This exports every loaded row, including events not attended, with their credits set to
        ' 0.
        ieeExcel.CreateExcelFile(DsProfileEventAttendees1, "EventAttendees")
        ieeExcel = Nothing
    End Sub

    Private Sub cmdRefreshEventAttendance_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRefreshEventAttendance.Click
        Dim strEventAttendanceDateRange As String
        If chkAttendanceDateFilter.Checked = True Then
            If dteEventStartDate IsNot Nothing And dteEventEndDate IsNot Nothing Then
                ' When this check fails, nothing is reloaded, so the grid and totals keep showing
                ' the previous results.
                If dteEventStartDate.Value < dteEventEndDate.Value.AddDays(1) Then
                    'Pass the dates as parameters rather than as text in the query.
                    With daEventAttendees.SelectCommand.Parameters
                        .Clear()
                        .AddWithValue("@AttendanceStartDate", dteEventStartDate.Value.Date)
                        ' Adding a day and taking the date keeps the whole end day in range. For
                        ' example, picking 3/1 to 3/5 queries from 3/1 00:00 through 3/6 00:00.
                        .AddWithValue("@AttendanceEndDate", dteEventEndDate.Value.AddDays(1).Date)
                    End With
                    ' This text is placed straight after BETWEEN in the query, so it must be two
                    ' operands joined by And. Here it names the two parameters added just above,
                    ' and those must already be in SelectCommand.Parameters when Fill runs.
                    strEventAttendanceDateRange = "@AttendanceStartDate And @AttendanceEndDate"
                    GetAttendance(strEventAttendanceDateRange)
                    GetAttendanceCount(DsProfileEventAttendees1.Tables("EventAttendees"))
                End If
            End If
        Else
            GetAttendance()
            GetAttendanceCount(DsProfileEventAttendees1.Tables("EventAttendees"))
        End If
    End Sub

    ''' <summary>
    ''' This only enables or disables the pickers. The data is not reloaded until Refresh is
    ''' clicked.
    ''' </summary>
    Private Sub chkAttendanceDateFilter_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAttendanceDateFilter.CheckedChanged
        If chkAttendanceDateFilter.Checked = True Then
            dteEventStartDate.Enabled = True
            dteEventEndDate.Enabled = True
        Else
            dteEventStartDate.Enabled = False
            dteEventEndDate.Enabled = False
        End If

    End Sub

End Class
