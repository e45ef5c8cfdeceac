''' <summary>
''' Holds a cron-style schedule as seven separate string fields, each behind a property whose setter
''' stores the raw text and passes its own name to the inherited OnPropertyChanged.
''' CronScheduleAsString rebuilds the whole expression from the properties on every read, so nothing
''' is cached.
''' </summary>
Public Class WC_CronSchedule
    Inherits WC_DataStructureBase

#Region " Private Member Variables "

    ''' <summary>
    ''' With these defaults a new instance renders as "* * * ? * ? *": an asterisk in every field
    ''' except day of month and day of week, which both start as "?".
    ''' </summary>
    Private mstr_Seconds As String = "*"
    Private mstr_Minutes As String = "*"
    Private mstr_Hours As String = "*"
    Private mstr_DayofMonth As String = "?"
    Private mstr_Month As String = "*"
    Private mstr_DayofWeek As String = "?"
    Private mstr_Year As String = "*"

#End Region

#Region " Public Structures / Enumerations "

#End Region

#Region " Public Properties "

    Public ReadOnly Property CronScheduleAsString As String
        Get
            ' Fields join in a fixed order with single spaces between them. VB's & treats Nothing
            ' as empty, so setting Hours to Nothing yields "* *  ? * ? *" with a doubled space.
            Return Seconds & " " & Minutes & " " & Hours & " " & DayofMonth & " " & Month & " " & DayofWeek & " " & Year
        End Get
    End Property

    Public Property Seconds As String
        Get
            Return mstr_Seconds
        End Get
        Set(value As String)
            ' The value is stored unchecked; text that contains spaces would shift the field
            ' positions in CronScheduleAsString.
            mstr_Seconds = value
            ' Only this property's name is reported, not CronScheduleAsString, even though that
            ' value also changes.
            OnPropertyChanged("Seconds")
        End Set
    End Property

    Public Property Minutes As String
        Get
            Return mstr_Minutes
        End Get
        Set(value As String)
            mstr_Minutes = value
            OnPropertyChanged("Minutes")
        End Set
    End Property

    Public Property Hours As String
        Get
            Return mstr_Hours
        End Get
        Set(value As String)
            mstr_Hours = value
            OnPropertyChanged("Hours")
        End Set
    End Property

    Public Property DayofMonth As String
        Get
            Return mstr_DayofMonth
        End Get
        Set(value As String)
            mstr_DayofMonth = value
            OnPropertyChanged("DayofMonth")
        End Set
    End Property

    Public Property Month As String
        Get
            Return mstr_Month
        End Get
        Set(value As String)
            mstr_Month = value
            OnPropertyChanged("Month")
        End Set
    End Property

    Public Property DayofWeek As String
        Get
            Return mstr_DayofWeek
        End Get
        Set(value As String)
            mstr_DayofWeek = value
            OnPropertyChanged("DayofWeek")
        End Set
    End Property

    Public Property Year As String
        Get
            Return mstr_Year
        End Get
        Set(value As String)
            mstr_Year = value
            OnPropertyChanged("Year")
        End Set
    End Property

#End Region

End Class
