Imports System.Threading

Public Class IG_DateHelper
    Public Sub New()
        'Dim to force money style to be in english
        Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

    Public Shared Function GetLastDayOfMonth(ByVal Month As Integer, Year As Integer) As Date
        'Get first day of the specified Month
        Dim dtmLastDay As Date = New Date(Year, Month, 1)
        dtmLastDay = dtmLastDay.AddMonths(1)
        dtmLastDay = dtmLastDay.AddDays(-dtmLastDay.Day) 'Get day before first of next Month, which is the last day of current Month
        Return dtmLastDay
    End Function

End Class
