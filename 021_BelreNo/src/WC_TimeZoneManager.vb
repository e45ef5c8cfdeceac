Imports WelviNo

''' <summary>
''' The time zones that associations and scheduled jobs can be set to: the zones of the United
''' States and Canada, numbered by UniqueID. Name is the zone's system time zone ID.
''' </summary>
Public Class WC_TimeZoneManager

    Private Shared ReadOnly mlst_TimeZones As List(Of WC_TimeZone) = BuildTimeZones()

    Private Shared Function BuildTimeZones() As List(Of WC_TimeZone)
        Dim lst As New List(Of WC_TimeZone)
        lst.Add(NewTimeZone(1, "Eastern", "Eastern Standard Time", -5, "Eastern Daylight Time", True, "EDT", "EST"))
        lst.Add(NewTimeZone(2, "Central", "Central Standard Time", -6, "Central Daylight Time", True, "CDT", "CST"))
        lst.Add(NewTimeZone(3, "Mountain", "Mountain Standard Time", -7, "Mountain Daylight Time", True, "MDT", "MST"))
        lst.Add(NewTimeZone(4, "Arizona", "US Mountain Standard Time", -7, "", False, "", "MST"))
        lst.Add(NewTimeZone(5, "Pacific", "Pacific Standard Time", -8, "Pacific Daylight Time", True, "PDT", "PST"))
        lst.Add(NewTimeZone(6, "Alaska", "Alaskan Standard Time", -9, "Alaskan Daylight Time", True, "AKDT", "AKST"))
        lst.Add(NewTimeZone(7, "Hawaii", "Hawaiian Standard Time", -10, "", False, "", "HST"))
        lst.Add(NewTimeZone(8, "Atlantic", "Atlantic Standard Time", -4, "Atlantic Daylight Time", True, "ADT", "AST"))
        lst.Add(NewTimeZone(9, "Newfoundland", "Newfoundland Standard Time", -3.5, "Newfoundland Daylight Time", True, "NDT", "NST"))
        Return lst
    End Function

    Private Shared Function NewTimeZone(ByVal UniqueID As Integer, ByVal ShortName As String, ByVal Name As String, ByVal UTCOffSet As Double, ByVal DaylightSavingsName As String, ByVal UsesDaylightSavings As Boolean, ByVal AbbreviatedDaylightSavingsName As String, ByVal AbbreviatedName As String) As WC_TimeZone
        Return New WC_TimeZone With {.UniqueID = UniqueID, .ShortName = ShortName, .Name = Name, .UTCOffSet = UTCOffSet, .DaylightSavingsName = DaylightSavingsName, .UsesDaylightSavings = UsesDaylightSavings, .AbbreviatedDaylightSavingsName = AbbreviatedDaylightSavingsName, .AbbreviatedName = AbbreviatedName}
    End Function

    Public ReadOnly Property TimeZones As List(Of WC_TimeZone)
        Get
            Return mlst_TimeZones
        End Get
    End Property

    ''' <summary>
    ''' The zone whose standard offset and daylight saving match this machine's; Eastern when none
    ''' does.
    ''' </summary>
    Public ReadOnly Property DefaultTimeZoneID As Integer
        Get
            Dim dblOffset As Double = TimeZoneInfo.Local.BaseUtcOffset.TotalHours
            Dim objZone As WC_TimeZone = mlst_TimeZones.FirstOrDefault(Function(z) z.UTCOffSet = dblOffset AndAlso z.UsesDaylightSavings = TimeZoneInfo.Local.SupportsDaylightSavingTime)
            Return If(objZone Is Nothing, 1, objZone.UniqueID)
        End Get
    End Property

    ''' <summary>
    ''' The system time zone of the zone with that ID; this machine's zone when the ID names none
    ''' or the system does not know the zone.
    ''' </summary>
    Public Function GetTimeZoneInfo(ByVal TimeZoneID As Integer) As TimeZoneInfo
        Dim objZone As WC_TimeZone = mlst_TimeZones.FirstOrDefault(Function(z) z.UniqueID = TimeZoneID)
        If objZone Is Nothing Then Return TimeZoneInfo.Local
        Try
            Return TimeZoneInfo.FindSystemTimeZoneById(objZone.Name)
        Catch ex As TimeZoneNotFoundException
            Return TimeZoneInfo.Local
        Catch ex As InvalidTimeZoneException
            Return TimeZoneInfo.Local
        End Try
    End Function

    ''' <summary>
    ''' The zone with that ID; the default zone when the ID names none.
    ''' </summary>
    Public Function GetTimeZoneOrDefaultTimeZone(ByVal TimeZoneID As Integer) As WC_TimeZone
        Dim objZone As WC_TimeZone = mlst_TimeZones.FirstOrDefault(Function(z) z.UniqueID = TimeZoneID)
        If objZone Is Nothing Then
            Dim intDefault As Integer = DefaultTimeZoneID
            objZone = mlst_TimeZones.First(Function(z) z.UniqueID = intDefault)
        End If
        Return objZone
    End Function

End Class
