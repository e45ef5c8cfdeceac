Imports System.Collections.ObjectModel
Imports WelviNo

''' <summary>
''' The pick lists of a time field: clock times a quarter hour apart and AM/PM.
''' </summary>
Public Class WC_TimeBuilder

    Private Sub New()
    End Sub

    ''' <summary>
    ''' "12:00", "12:15" ... "11:45" (twelve-hour clock); name and value are the same text.
    ''' </summary>
    Public Shared Function GetTimeCollection() As Collection(Of WC_NameValue)
        Dim col As New Collection(Of WC_NameValue)
        For Each intHour As Integer In {12, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11}
            For intMinute As Integer = 0 To 45 Step 15
                Dim strTime As String = intHour.ToString & ":" & intMinute.ToString("00")
                col.Add(New WC_NameValue(strTime, strTime))
            Next
        Next
        Return col
    End Function

    Public Shared Function GetAMPMCollection() As Collection(Of WC_NameValue)
        Dim col As New Collection(Of WC_NameValue)
        col.Add(New WC_NameValue("AM", "AM"))
        col.Add(New WC_NameValue("PM", "PM"))
        Return col
    End Function

End Class
