''' <summary>
''' Holds summary statistics for one named element (count, distinct count, sum, standard deviation
''' and average) over a start and end date, plus a time period type and month, day and year values
''' that build a readable period label. Each setter raises its own change notification. The period
''' setters also signal TimePeriodDisplayName, because that label is recomputed from them on every
''' read. The statistics are stored as given; nothing here calculates them from data.
''' </summary>
Public Class WC_SummaryDataElement
    Inherits WC_DataStructureBase
    Private mstr_ID As String = ""
    Private mstr_Name As String = ""
    Private mstr_DisplayName As String = ""
    Private mdbl_Value_Count as Integer = 0
    Private mdbl_Value_DistinctCount as Integer = 0
    Private mdbl_Value_Sum As Double = 0
    Private mdbl_Value_StandardDeviation As Double = 0
    Private mdbl_Value_Average As Double = 0
    ''' <summary>
    ''' Both dates default to the moment of construction, including the time of day, and no check
    ''' keeps StartDate before EndDate.
    ''' </summary>
    Private mdte_StartDate As Date = Now
    Private mdte_EndDate As Date = Now

    ''' <summary>
    ''' None is the field's initial value; the chosen member decides which value fields
    ''' TimePeriodDisplayName reads.
    ''' </summary>
    Enum TimePeriodTypeEnum
        None
        Day
        Month
        Quarter
        Year
    End Enum
    Private mobj_TimePeriodType As TimePeriodTypeEnum = TimePeriodTypeEnum.None
    ''' <summary>
    ''' Stored as Double although they hold calendar parts; TimePeriodDisplayName range-checks or
    ''' matches them before use.
    ''' </summary>
    Private mdbl_TimePeriodValue_Month As Double = 0
    Private mdbl_TimePeriodValue_Day As Double = 0
    Private mdbl_TimePeriodValue_Year As Double = 0

    ''' <summary>Unique identifier for this object.  Can be an empty string</summary>
    Public Property ID As String
        Get
            ' The getter never returns an empty ID: a null or empty value is replaced with a new
            ' GUID and stored, so repeated reads agree. Setting the ID to an empty string makes
            ' the next read generate a fresh one.
            If String.IsNullOrEmpty(mstr_ID) Then mstr_ID = System.Guid.NewGuid.ToString
            Return mstr_ID
        End Get
        Set(value As String)
            mstr_ID = value
            OnPropertyChanged("ID")
        End Set
    End Property

    Public Property Name As String
        Get
            Return mstr_Name
        End Get
        Set(value As String)
            mstr_Name = value
            OnPropertyChanged("Name")
        End Set
    End Property
    Public Property DisplayName As String
        Get
            Return mstr_DisplayName
        End Get
        Set(value As String)
            mstr_DisplayName = value
            OnPropertyChanged("DisplayName")
        End Set
    End Property
    Public Property Value_Count As Integer
        Get
            Return mdbl_Value_Count
        End Get
        Set(value As Integer)
            mdbl_Value_Count = value
            OnPropertyChanged("Value_Count")
        End Set
    End Property
    Public Property Value_DistinctCount As Integer
        Get
            Return mdbl_Value_DistinctCount
        End Get
        Set(value As Integer)
            mdbl_Value_DistinctCount = value
            OnPropertyChanged("Value_DistinctCount")
        End Set
    End Property
    Public Property Value_Sum As Double
        Get
            Return mdbl_Value_Sum
        End Get
        Set(value As Double)
            mdbl_Value_Sum = value
            OnPropertyChanged("Value_Sum")
        End Set
    End Property
    Public Property Value_StandardDeviation As Double
        Get
            Return mdbl_Value_StandardDeviation
        End Get
        Set(value As Double)
            mdbl_Value_StandardDeviation = value
            OnPropertyChanged("Value_StandardDeviation")
        End Set
    End Property
    Public Property Value_Average As Double
        Get
            Return mdbl_Value_Average
        End Get
        Set(value As Double)
            mdbl_Value_Average = value
            OnPropertyChanged("Value_Average")
        End Set
    End Property
    Public Property StartDate As Date
        Get
            Return mdte_StartDate
        End Get
        Set(value As Date)
            mdte_StartDate = value
            OnPropertyChanged("StartDate")
        End Set
    End Property
    Public Property EndDate As Date
        Get
            Return mdte_EndDate
        End Get
        Set(value As Date)
            mdte_EndDate = value
            OnPropertyChanged("EndDate")
        End Set
    End Property
    Public Property TimePeriodType As TimePeriodTypeEnum
        Get
            Return mobj_TimePeriodType
        End Get
        Set(value As TimePeriodTypeEnum)
            mobj_TimePeriodType = value
            OnPropertyChanged("TimePeriodType")
            OnPropertyChanged("TimePeriodDisplayName")
        End Set
    End Property
    ''' <summary>
    ''' Returns the enum member's name as text; unlike TimePeriodDisplayName, it ignores the value
    ''' fields.
    ''' </summary>
    Public ReadOnly Property TimePeriodTypeDisplayName As String
        Get
            Dim rVal As String
            Select Case TimePeriodType
                Case TimePeriodTypeEnum.Day
                    rVal = "Day"
                Case TimePeriodTypeEnum.Month
                    rVal = "Month"
                Case TimePeriodTypeEnum.None
                    rVal = "None"
                Case TimePeriodTypeEnum.Quarter
                    rVal = "Quarter"
                Case TimePeriodTypeEnum.Year
                    rVal = "Year"
            End Select
            Return rVal
        End Get
    End Property
    Public Property TimePeriodValue_Month As Double
        Get
            Return mdbl_TimePeriodValue_Month
        End Get
        Set(value As Double)
            mdbl_TimePeriodValue_Month = value
            OnPropertyChanged("TimePeriodValue_Month")
            ' The period label depends on this value, so its change is signalled too; the day and
            ' year setters below do the same.
            OnPropertyChanged("TimePeriodDisplayName")
        End Set
    End Property
    Public Property TimePeriodValue_Day As Double
        Get
            Return mdbl_TimePeriodValue_Day
        End Get
        Set(value As Double)
            mdbl_TimePeriodValue_Day = value
            OnPropertyChanged("TimePeriodValue_Day")
            OnPropertyChanged("TimePeriodDisplayName")
        End Set
    End Property
    Public Property TimePeriodValue_Year As Double
        Get
            Return mdbl_TimePeriodValue_Year
        End Get
        Set(value As Double)
            mdbl_TimePeriodValue_Year = value
            OnPropertyChanged("TimePeriodValue_Year")
            OnPropertyChanged("TimePeriodDisplayName")
        End Set
    End Property
    Public ReadOnly Property TimePeriodDisplayName As String
        Get
            Dim rVal As String
            Select Case TimePeriodType
                Case TimePeriodTypeEnum.Day
                    ' Accepts 1 to 31 without checking the month. A fractional value such as 2.5
                    ' passes and prints as "2.5", while 0 or 32 give "Unknown".
                    If TimePeriodValue_Day < 1 Or TimePeriodValue_Day > 31 Then
                        rVal = "Unknown"
                    Else
                        rVal = TimePeriodValue_Day.ToString
                    End If
                Case TimePeriodTypeEnum.Month
                    ' The range test runs on the Double, and CInt then rounds ties to the nearest
                    ' even integer. For example, 12.4 passes and becomes 12, 2.5 becomes 2, and
                    ' 0.6 fails the test and gives "Unknown".
                    If TimePeriodValue_Month < 1 Or TimePeriodValue_Month > 12 Then
                        rVal = "Unknown"
                    Else
                        ' MonthName with True gives the abbreviated month name in the current
                        ' culture, so month 3 with year value Y reads "Mar Y" in English; the year
                        ' is not range-checked.
                        rVal = MonthName(CInt(TimePeriodValue_Month), True) & " " & TimePeriodValue_Year.ToString
                    End If
                Case TimePeriodTypeEnum.None
                    rVal = "None"
                Case TimePeriodTypeEnum.Quarter
                    ' Matching on a Double is exact, so only whole months 1 to 12 map to a
                    ' quarter: 5 gives "Q2" followed by the year. A value of 2.5 or 0 throws,
                    ' rather than returning "Unknown" as the Day and Month branches do.
                    Select Case TimePeriodValue_Month
                        Case 1, 2, 3
                            rVal = "Q1 " & TimePeriodValue_Year.ToString
                        Case 4, 5, 6
                            rVal = "Q2 " & TimePeriodValue_Year.ToString
                        Case 7, 8, 9
                            rVal = "Q3 " & TimePeriodValue_Year.ToString
                        Case 10, 11, 12
                            rVal = "Q4 " & TimePeriodValue_Year.ToString
                        Case Else
                            Throw New Exception("TimePeriodValue_Month must be between 1-12")
                    End Select
                Case TimePeriodTypeEnum.Year
                    ' The year is printed with Double.ToString, so no range or format is applied.
                    rVal = TimePeriodValue_Year.ToString
            End Select
            Return rVal
        End Get
    End Property

End Class
