' Holds one scheduled job: who owns it, what it runs, how it is delivered and when it runs. The
' kind of work is worked out from which fields are filled. A positive DataQueryID, a non-blank
' ReportPath, or neither (which leaves the SQL text) decide it, and JobClass and JobClassID turn
' that into a label and a WC_JobClass value. Timing comes from Frequency with DayOfWeek,
' DayOfMonth and the date range, or, when Frequency is blank, from the cron parts that
' CronSchedule joins. Most setters pass their own name to OnPropertyChanged, and the Frequency and
' DataQueryID setters also pass the names of properties computed from them.
Imports System.IO

Public Class WC_Job
    Inherits WC_DataStructureBase

#Region "Member Variables"
    Private mint_JobID As Integer = 0
    Private mint_UserNum As Integer = 0
    Private mstr_Title As String = ""
    Private mstr_Description As String = ""
    Private mstr_JobType As String = ""
    Private mstr_DeliveryType As String = ""
    Private mstr_DisplayType As String = ""
    Private mstr_SQL As String = ""
    Private mbol_ValidateSQL As Boolean = False
    Private mstr_Email As String = ""
    Private mstr_URL As String = ""
    ''' <summary>
    ''' A new job is daily by default, so IsFrequencySet and IsDailyJob start True and
    ''' IsAdvancedCronSchedule starts False; clearing Frequency to "" switches the job over to the
    ''' cron parts.
    ''' </summary>
    Private mstr_Frequency As String = "Daily"
    Private mint_DayOfWeek As Integer = 1
    Private mint_DayOfMonth As Integer = 1
    Private mbol_NoEndDate As Boolean = False
    ''' <summary>
    ''' Both dates take the day the instance is created, at midnight, so a fresh job starts and ends
    ''' on the same day until set; changing NoEndDate leaves EndDate's value untouched.
    ''' </summary>
    Private mdte_StartDate As Date = Date.Today
    Private mdte_EndDate As Date = Date.Today
    Private mbol_Inactive As Boolean = False
    Private mbol_ShowSummary As Boolean = False
    ''' <summary>
    ''' Left blank at first so the CronSchedule getter builds it from the seven cron part fields on
    ''' the first read.
    ''' </summary>
    Private mstr_CronSchedule As String = ""
    Private mint_DataQueryID As Integer = 0
    Private mstr_ReportPath As String = ""
    Private mstr_Subject As String = ""
    Private mint_TimeZoneID As Integer = 0
    ''' <summary>
    ''' Created with the instance, so User and ReportParamValues are not Nothing until a caller
    ''' replaces them.
    ''' </summary>
    Private mobj_User As New WC_User
    Private mlst_ReportParamValues As New List(Of WC_Job_ReportParamValue)
    Private mbol_UseRelativeDates As Boolean = False
    ''' <summary>
    ''' The cron parts, in the order CronSchedule joins them: second, minute, hour, day of month,
    ''' month, day of week, year.
    ''' </summary>
    Private mstr_CronSecond As String = ""
    Private mstr_CronMinute As String = ""
    Private mstr_CronHour As String = ""
    Private mstr_CronDayOfMonth As String = ""
    Private mstr_CronMonth As String = ""
    Private mstr_CronDayOfWeek As String = ""
    Private mstr_CronYear As String = ""
#End Region

#Region "Public Properties"
    <WC_DataStructure(True)>
    Public Property JobID As Integer
        Get
            Return mint_JobID
        End Get
        Set(value As Integer)
            mint_JobID = value
            OnPropertyChanged("JobID")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property UserNum As Integer
        Get
            Return mint_UserNum
        End Get
        Set(value As Integer)
            mint_UserNum = value
            OnPropertyChanged("UserNum")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Title As String
        Get
            Return mstr_Title
        End Get
        Set(value As String)
            mstr_Title = value
            OnPropertyChanged("Title")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Description As String
        Get
            Return mstr_Description
        End Get
        Set(value As String)
            mstr_Description = value
            OnPropertyChanged("Description")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property JobType As String
        Get
            Return mstr_JobType
        End Get
        Set(value As String)
            mstr_JobType = value
            OnPropertyChanged("JobType")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DeliveryType As String
        Get
            Return mstr_DeliveryType
        End Get
        Set(value As String)
            mstr_DeliveryType = value
            OnPropertyChanged("DeliveryType")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DisplayType As String
        Get
            Return mstr_DisplayType
        End Get
        Set(value As String)
            mstr_DisplayType = value
            OnPropertyChanged("DisplayType")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property SQL As String
        Get
            Return mstr_SQL
        End Get
        Set(value As String)
            mstr_SQL = value
            OnPropertyChanged("SQL")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ValidateSQL As Boolean
        Get
            Return mbol_ValidateSQL
        End Get
        Set(value As Boolean)
            mbol_ValidateSQL = value
            OnPropertyChanged("ValidateSQL")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Email As String
        Get
            Return mstr_Email
        End Get
        Set(value As String)
            mstr_Email = value
            OnPropertyChanged("Email")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Subject As String
        Get
            Return mstr_Subject
        End Get
        Set(value As String)
            mstr_Subject = value
            OnPropertyChanged("Subject")
        End Set
    End Property

    Public ReadOnly Property DisplaySubject As String
        Get
            ' A subject of only spaces counts as none: Subject "  " with Title " Sales " gives
            ' "Sales", and both results are trimmed.
            If Subject.Trim <> "" Then
                Return Subject.Trim
            Else
                Return Title.Trim()
            End If
        End Get
    End Property

    <WC_DataStructure(True)>
    Public Property URL As String
        Get
            Return mstr_URL
        End Get
        Set(value As String)
            mstr_URL = value
            OnPropertyChanged("URL")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Frequency As String
        Get
            Return mstr_Frequency
        End Get
        Set(value As String)
            mstr_Frequency = value
            ' Besides its own name, the setter passes the names IsDailyJob through
            ' IsFrequencyNotSetOrIsDaily, because their values are computed from Frequency; a new
            ' property read from Frequency that must follow it needs its name added here.
            OnPropertyChanged("Frequency")
            OnPropertyChanged("IsDailyJob")
            OnPropertyChanged("IsWeeklyJob")
            OnPropertyChanged("IsMonthlyJob")
            OnPropertyChanged("IsFrequencySet")
            OnPropertyChanged("IsFrequencyNotSet")
            OnPropertyChanged("IsFrequencyNotSetOrIsDaily")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DayOfWeek As Integer
        Get
            Return mint_DayOfWeek
        End Get
        Set(value As Integer)
            mint_DayOfWeek = value
            OnPropertyChanged("DayOfWeek")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DayOfMonth As Integer
        Get
            Return mint_DayOfMonth
        End Get
        Set(value As Integer)
            mint_DayOfMonth = value
            OnPropertyChanged("DayOfMonth")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property NoEndDate As Boolean
        Get
            Return mbol_NoEndDate
        End Get
        Set(value As Boolean)
            mbol_NoEndDate = value
            OnPropertyChanged("NoEndDate")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property StartDate As Date
        Get
            Return mdte_StartDate
        End Get
        Set(value As Date)
            mdte_StartDate = value
            OnPropertyChanged("StartDate")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property EndDate As Date
        Get
            Return mdte_EndDate
        End Get
        Set(value As Date)
            mdte_EndDate = value
            OnPropertyChanged("EndDate")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property Inactive As Boolean
        Get
            Return mbol_Inactive
        End Get
        Set(value As Boolean)
            mbol_Inactive = value
            OnPropertyChanged("Inactive")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property ShowSummary As Boolean
        Get
            Return mbol_ShowSummary
        End Get
        Set(value As Boolean)
            mbol_ShowSummary = value
            OnPropertyChanged("ShowSummary")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CronSchedule As String
        Get
            ' The getter fills the field from the cron parts only while it is blank or whitespace,
            ' and keeps the joined text, so later changes to CronSecond through CronYear do not
            ' alter a non-blank CronSchedule; setting CronSchedule to "" makes the next read
            ' rebuild it, and the rebuild passes no name to OnPropertyChanged.
            If mstr_CronSchedule.Trim = "" Then
                ' Parts are joined with single spaces and trimmed at the ends only: second "0",
                ' minute "30", hour "8", day of month "*", month "*", day of week "?" and a blank
                ' year give "0 30 8 * * ?"; a blank middle part leaves a double space, and
                ' all-blank parts give "", so the next read tries again.
                mstr_CronSchedule = CronSecond + " " + CronMinute + " " + CronHour + " " + CronDayOfMonth + " " + CronMonth + " " + CronDayOfWeek + " " + CronYear
                mstr_CronSchedule = mstr_CronSchedule.Trim
            End If
            Return mstr_CronSchedule
        End Get
        Set(value As String)
            mstr_CronSchedule = value
            OnPropertyChanged("CronSchedule")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property DataQueryID As Integer
        Get
            Return mint_DataQueryID
        End Get
        Set(value As Integer)
            mint_DataQueryID = value
            OnPropertyChanged("DataQueryID")
            ' HasDataQueryID is computed from DataQueryID, so its name is passed too.
            OnPropertyChanged("HasDataQueryID")
        End Set
    End Property

    Public Property User As WC_User
        Get
            Return mobj_User
        End Get
        Set(value As WC_User)
            mobj_User = value
            OnPropertyChanged("User")
        End Set
    End Property

    Public ReadOnly Property TitleWithJobID As String
        Get
            ' Title "Nightly export" with JobID 42 gives "Nightly export (42)"; a job whose JobID
            ' is still 0 shows "(0)".
            Return Title + " (" + JobID.ToString() + ")"
        End Get
    End Property

    Public ReadOnly Property HasDataQueryID As Boolean
        Get
            ' Zero or a negative ID both count as no query.
            If DataQueryID > 0 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property IsDailyJob As Boolean
        Get
            ' The comparison lowercases and trims, so " Weekly " counts as weekly, while text such
            ' as "hourly" is False for IsDailyJob, IsWeeklyJob and IsMonthlyJob alike.
            If Frequency.ToLower.Trim = "daily" Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property IsWeeklyJob As Boolean
        Get
            If Frequency.ToLower.Trim = "weekly" Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property IsMonthlyJob As Boolean
        Get
            If Frequency.ToLower.Trim = "monthly" Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property IsFrequencySet As Boolean
        Get
            ' Only the three known words count as set; blank or any other text makes
            ' IsFrequencyNotSet True.
            If Frequency.ToLower.Trim = "daily" Or
                Frequency.ToLower.Trim = "weekly" Or
                Frequency.ToLower.Trim = "monthly" Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property IsFrequencyNotSet As Boolean
        Get
            Return Not IsFrequencySet
        End Get
    End Property

    Public ReadOnly Property IsFrequencyNotSetOrIsDaily As Boolean
        Get
            ' Worked cases: "" gives True, "Daily" gives True, "hourly" gives True as an unknown
            ' word, and "Weekly" or "Monthly" give False.
            If IsFrequencyNotSet Or IsDailyJob Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public Property ReportPath As String
        Get
            Return mstr_ReportPath
        End Get
        Set(value As String)
            mstr_ReportPath = value
        End Set
    End Property

    Public ReadOnly Property ReportName As String
        Get
            ' The trimmed path's last segment is returned, so " C:\Reports\Sales " gives "Sales";
            ' a blank path gives "" without calling Path.
            If ReportPath.Trim <> "" Then
                Return System.IO.Path.GetFileName(ReportPath.Trim)
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property IsReport As Boolean
        Get
            ' A path of only spaces trims to "" and counts as no report.
            If String.IsNullOrEmpty(ReportPath.Trim) Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property

    Public ReadOnly Property IsNotReport As Boolean
        Get
            Return Not IsReport
        End Get
    End Property

    Public Property ReportParamValues As List(Of WC_Job_ReportParamValue)
        Get
            Return mlst_ReportParamValues
        End Get
        Set(value As List(Of WC_Job_ReportParamValue))
            mlst_ReportParamValues = value
            OnPropertyChanged("ReportParamValues")
        End Set
    End Property


    ''' <summary> Property to check if the job has Date Report Parameter Values </summary>
    ''' <returns>True if job has Date report parameter values, False if not</returns>
    Public ReadOnly Property HasDateReportParameterValue As Boolean
        Get
            Dim bolHasDateReportParameterValue As Boolean = False
            ' Scans the parameter values in list order and stops at the first whose
            ' ReportParameterValue.ParameterType is the Date type; a String parameter followed by
            ' a Date parameter gives True after two checks, and an empty list gives False.
            Try
                For Each objReportParamValue In ReportParamValues
                    If objReportParamValue.ReportParameterValue.ParameterType Is GetType(Date) Then
                        bolHasDateReportParameterValue = True
                        Exit For
                    End If
                Next

            Catch ex As Exception

            End Try

            Return bolHasDateReportParameterValue
        End Get
    End Property

    Public Property UseRelativeDates As Boolean
        Get
            Return mbol_UseRelativeDates
        End Get
        Set(value As Boolean)
            mbol_UseRelativeDates = value
            OnPropertyChanged("UseRelativeDates")
        End Set
    End Property

    Public ReadOnly Property IsDERT As Boolean
        Get
            ' Uses the same test as HasDataQueryID: a DataQueryID above zero.
            If DataQueryID > 0 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property IsSQLCommand As Boolean
        Get
            ' True only when the job has no data query and no report path, so the SQL text is what
            ' the job runs.
            If Not IsDERT And Not IsReport Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property IsAdvancedCronSchedule As Boolean
        Get
            ' Only a blank or whitespace Frequency counts as advanced, so "hourly" is neither
            ' advanced nor a set frequency.
            If String.IsNullOrEmpty(Frequency.Trim) Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property JobClass As String
        Get
            ' The data query is checked first, so a job with DataQueryID 5 and a ReportPath as
            ' well is labelled "My Saved Query", not a report.
            If IsDERT Then
                Return "My Saved Query"
            ElseIf IsSQLCommand Then
                Return "SQL Command"
            ElseIf IsReport Then
                Return "Standard/Custom Report"
            Else
                Return "System Job"
            End If
        End Get
    End Property

    Public ReadOnly Property JobClassID As Integer
        Get
            ' Checks run in the same order as JobClass, so the label and the ID agree for every
            ' job.
            If IsDERT Then
                Return WC_JobClass.DERT
            ElseIf IsSQLCommand Then
                Return WC_JobClass.SQLCommand
            ElseIf IsReport Then
                Return WC_JobClass.Report
            Else
                Return WC_JobClass.SystemJob
            End If
        End Get
    End Property


    <WC_DataStructure(True)>
    Public Property TimeZoneID As Integer
        Get
            Return mint_TimeZoneID
        End Get
        Set(value As Integer)
            mint_TimeZoneID = value
            OnPropertyChanged("TimeZoneID")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CronSecond As String
        Get
            Return mstr_CronSecond
        End Get
        Set(value As String)
            mstr_CronSecond = value
            OnPropertyChanged("CronSecond")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CronMinute As String
        Get
            Return mstr_CronMinute
        End Get
        Set(value As String)
            mstr_CronMinute = value
            OnPropertyChanged("CronMinute")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CronHour As String
        Get
            Return mstr_CronHour
        End Get
        Set(value As String)
            mstr_CronHour = value
            OnPropertyChanged("CronHour")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CronDayOfMonth As String
        Get
            Return mstr_CronDayOfMonth
        End Get
        Set(value As String)
            mstr_CronDayOfMonth = value
            OnPropertyChanged("CronDayOfMonth")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CronMonth As String
        Get
            Return mstr_CronMonth
        End Get
        Set(value As String)
            mstr_CronMonth = value
            OnPropertyChanged("CronMonth")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CronDayOfWeek As String
        Get
            Return mstr_CronDayOfWeek
        End Get
        Set(value As String)
            mstr_CronDayOfWeek = value
            OnPropertyChanged("CronDayOfWeek")
        End Set
    End Property

    <WC_DataStructure(True)>
    Public Property CronYear As String
        Get
            Return mstr_CronYear
        End Get
        Set(value As String)
            mstr_CronYear = value
            OnPropertyChanged("CronYear")
        End Set
    End Property
#End Region
End Class
