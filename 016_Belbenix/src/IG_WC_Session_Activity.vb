''' <summary>
''' Maps one WC_Session_Activity row the same way IG_WC_Session maps a session: string properties
''' hold single-quoted, quote-doubled SQL literals, and the insert, update and delete methods splice
''' them into SQL run through a new IG_Data on each call. SessionID ties each row to a WC_Session
''' row. UniqueIDName and UniqueIDValue let a row point at one record, and the profile and task
''' queries match on the names ProfileID and TaskID. The three Get functions read back one user's
''' recent history as DataTables. Each is limited to sessions started in the last 33 days and
''' activities dated in the last 45.
''' </summary>
Public Class IG_WC_Session_Activity
    

    ''' <summary>
    ''' This is the key used by update and delete. InsertWC_Session_Activity does not fill it, so it
    ''' stays 0 unless a caller assigns it.
    ''' </summary>
    Private mint_SessionActivityID As Int32 = 0
    Private mint_SessionID As Int32 = 0
    ''' <summary>
    ''' Each string field starts as a quoted empty literal, so columns the caller never sets still
    ''' receive a valid SQL value.
    ''' </summary>
    Private mstr_ActivityDate As String = "''"
    Private mstr_ActivityType As String = "''"
    Private mstr_ActivityName As String = "''"
    Private mstr_ReportPath As String = "''"
    Private mstr_ModuleName As String = "''"
    Private mstr_FunctionName As String = "''"
    Private mstr_UniqueIDName As String = "''"
    Private mstr_UniqueIDValue As String = "''"


    Public Property SessionActivityID() As Int32
        Get
            Return mint_SessionActivityID
        End Get
        Set
            mint_SessionActivityID = Value
        End Set
    End Property
    Public Property SessionID() As Int32
        Get
            Return mint_SessionID
        End Get
        Set
            mint_SessionID = Value
        End Set
    End Property
    Public Property ActivityDate() As String
        Get
            Return mstr_ActivityDate
        End Get
        Set
            ' The date is kept as quoted text, so its format is whatever the caller's string
            ' holds; with Date.Now.ToString on a thread set by the constructor, it is en-US
            ' month-first text.
            mstr_ActivityDate = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property ActivityType() As String
        Get
            Return mstr_ActivityType
        End Get
        Set
            mstr_ActivityType = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property ActivityName() As String
        Get
            Return mstr_ActivityName
        End Get
        Set
            mstr_ActivityName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property ReportPath() As String
        Get
            Return mstr_ReportPath
        End Get
        Set
            mstr_ReportPath = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property ModuleName() As String
        Get
            Return mstr_ModuleName
        End Get
        Set
            mstr_ModuleName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property FunctionName() As String
        Get
            Return mstr_FunctionName
        End Get
        Set
            mstr_FunctionName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property UniqueIDName() As String
        Get
            Return mstr_UniqueIDName
        End Get
        Set
            ' GetRecentProfileActivity and GetRecentTaskActivity only pick rows whose name is
            ' exactly ProfileID or TaskID, and they join UniqueIDValue to that table's key.
            mstr_UniqueIDName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property UniqueIDValue() As String
        Get
            Return mstr_UniqueIDValue
        End Get
        Set
            mstr_UniqueIDValue = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Sub New()
        ' This forces en-US on the whole calling thread, so date strings built afterwards on it
        ' use month-first text.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub
    Public Sub InsertWC_Session_Activity()
        Try
            Dim lobj_Data As New IG_Data("")
            ' The value ExecuteInsertCommand returns is discarded, so SessionActivityID stays as
            ' it was after the insert. ToString on the already-quoted strings leaves them
            ' unchanged.
            lobj_Data.ExecuteInsertCommand("Insert Into WC_Session_Activity(SessionID, " &
                                      "ActivityDate, " &
                                      "ActivityType, " &
                                      "ActivityName, " &
                                      "ReportPath, " &
                                      "ModuleName, " &
                                      "FunctionName, " &
                                      "UniqueIDName, " &
                                      "UniqueIDValue" &
                                       ")VALUES(" &
                                       mint_SessionID.ToString & ", " &
                                       mstr_ActivityDate & ", " &
                                       mstr_ActivityType & ", " &
                                       mstr_ActivityName & ", " &
                                       mstr_ReportPath & ", " &
                                       mstr_ModuleName & ", " &
                                       mstr_FunctionName & ", " &
                                       mstr_UniqueIDName.ToString & ", " &
                                       mstr_UniqueIDValue.ToString &
                                       ")")
            lobj_Data.Dispose()
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub
    Public Sub UpdateWC_Session_Activity()
        Try
            Dim lobj_Data As New IG_Data("")
            ' This rewrites every column of the row keyed by SessionActivityID; a value of 0
            ' matches only a row with that ID.
            lobj_Data.ExecuteUpdateCommand("Update WC_Session_Activity Set " &
                                            "SessionID = " & mint_SessionID.ToString & " , " &
                                            "ActivityDate = " & mstr_ActivityDate & " , " &
                                            "ActivityType = " & mstr_ActivityType & " , " &
                                            "ActivityName = " & mstr_ActivityName & " , " &
                                            "ReportPath = " & mstr_ReportPath & " , " &
                                            "ModuleName = " & mstr_ModuleName & " , " &
                                            "FunctionName = " & mstr_FunctionName & ", " &
                                            "UniqueIDName = " & mstr_UniqueIDName.ToString & ", " &
                                            "UniqueIDValue = " & mstr_UniqueIDValue.ToString &
                                            " Where SessionActivityID = " & mint_SessionActivityID.ToString)
            lobj_Data.Dispose()
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub
    Public Sub DeleteWC_Session_Activity()
        Try
            Dim lobj_Data As New IG_Data("")
            ' Only the single row keyed by SessionActivityID is deleted, and the parent WC_Session
            ' row is not touched.
            lobj_Data.ExecuteUpdateCommand("Delete From WC_Session_Activity" &
                                           " Where SessionActivityID = " & mint_SessionActivityID.ToString)
            lobj_Data.Dispose()
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Returns up to ActivityItemsToReturn rows of ActivityName, ReportPath and Frequency for one
    ''' user, most frequent first, optionally narrowed to one ActivityType. Errors are rethrown
    ''' rather than turned into an empty table.
    ''' </summary>
    Public Function GetRecentCommonActivity(ByVal UserNum As Int32,
                                            Optional ByVal ActivityItemsToReturn As Int32 = 15,
                                            Optional ActivityType As String = "") As DataTable
        Dim ldt_Data As New DataTable
        Try
            Dim lobj_Data As New IG_Data("")
            Dim lstr_ActivityType As String = ""
            ' The filter is added only when ActivityType has non-space text. Quotes are doubled
            ' here because this value does not pass through a property setter.
            If ActivityType.Trim <> "" Then
                lstr_ActivityType = " AND ActivityType = '" & ActivityType.Replace("'", "''") & "'"
            End If
            ' ActivityItemsToReturn goes straight into TOP, so the default 15 returns at most 15
            ' groups.
            Dim lstr_SQL As String = "Select Top " & ActivityItemsToReturn.ToString & " " &
                                        "ActivityName, " &
                                        "ReportPath, " &
                                        "Count(*) as Frequency " &
                                        "From WC_Session Inner Join WC_Session_Activity " &
                                        "ON WC_Session.SessionID = WC_Session_Activity.SessionID " &
                                        "Where"
            ' The base string ends with Where, so each appended piece brings its own leading space
            ' and, after the first, its own And.
            lstr_SQL &= " WC_Session.UserNum = " & UserNum.ToString
            lstr_SQL &= lstr_ActivityType
            ' Rows are grouped by the ActivityName and ReportPath pair. For example, a form opened
            ' 4 times and a report run twice give Frequency 4 and then 2. The three named entries
            ' are always left out of the counts.
            lstr_SQL &= " And WC_Session.StartDate >= DateAdd(Day, -33, GetDate()) And ActivityDate >= DateAdd(Day, -45, GetDate())" &
                        " And ActivityName <> 'frmStartUp' AND  ActivityName <> 'CustomReport1.rpt' AND  ActivityName <> 'CUSTOM - CustomReport1.rpt' Group By ActivityName, ReportPath Order By Count(*) Desc"
            ' The adapter fills ldt_Data in place, and the same table object is returned after the
            ' Try.
            lobj_Data.GetDataAdapter(lstr_SQL).Fill(ldt_Data)
            lobj_Data.Dispose()
        Catch ex As System.Exception
            Throw ex
        End Try
        Return ldt_Data
    End Function
    ''' <summary>
    ''' Returns up to ActivityItemsToReturn distinct profiles this user recorded activity on, each
    ''' with its profile ReportName, its ID and the user's latest visit date, newest first.
    ''' </summary>
    Public Function GetRecentProfileActivity(ByVal UserNum As Int32, Optional ByVal ActivityItemsToReturn As Int32 = 15) As DataTable
        Dim ldt_Data As New DataTable
        Try
            Dim lobj_Data As New IG_Data("")
            ' @UserNum is declared once because both the outer filter and the correlated subquery
            ' use it. For each UniqueIDValue, the subquery takes this user's latest ActivityDate
            ' across all sessions, with no day window, and falls back to 1/1/1900. That value is
            ' identical for every visit to one profile, so DISTINCT collapses repeated visits into
            ' a single row.
            Dim lstr_SQL As String = "Declare @UserNum as int " &
                                    "Set @UserNum = " & UserNum.ToString & " " &
                                    "Select Distinct Top " & ActivityItemsToReturn.ToString & " " &
                                        "Profile.ReportName as ActivityName, " &
                                        "UniqueIDValue, " &
                                        "ISNULL((Select Top 1 WC_Session_Activity2.ActivityDate From WC_Session_Activity WC_Session_Activity2 Inner Join WC_Session WC_Session2 ON WC_Session2.SessionID = WC_Session_Activity2.SessionID Where WC_Session_Activity2.UniqueIDValue = WC_Session_Activity.UniqueIDValue AND WC_Session2.UserNum = @UserNum Order By WC_Session_Activity2.ActivityDate DESC), '1/1/1900') As ActivityDate " &
                                        "From WC_Session " &
                                        "Inner Join WC_Session_Activity ON WC_Session.SessionID = WC_Session_Activity.SessionID " &
                                        "Inner Join Profile On Profile.profileID = WC_Session_Activity.UniqueIDValue " &
                                        "Where WC_Session.UserNum = @UserNum And WC_Session.StartDate >= DateAdd(Day, -33, GetDate()) And ActivityDate >= DateAdd(Day, -45, GetDate()) " &
                                            "And UniqueIDName = 'ProfileID' Order By Activitydate DESC"

            ' This is switched off on this IG_Data instance before GetDataAdapter builds the
            ' adapter; GetRecentCommonActivity leaves the setting unchanged.
            lobj_Data.ValidateSQLExpression = False
            lobj_Data.GetDataAdapter(lstr_SQL).Fill(ldt_Data)
            lobj_Data.Dispose()
        Catch ex As System.Exception
            Throw ex
        End Try
        Return ldt_Data
    End Function

    ''' <summary>
    ''' Follows the same steps as GetRecentProfileActivity, but matches UniqueIDName TaskID against
    ''' Tasks.TaskID and takes the name from Tasks.Descr.
    ''' </summary>
    Public Function GetRecentTaskActivity(ByVal UserNum As Int32, Optional ByVal ActivityItemsToReturn As Int32 = 15) As DataTable
        Dim ldt_Data As New DataTable
        Try
            Dim lobj_Data As New IG_Data("")
            ' The description is cast to nvarchar(2000), so any longer text is cut at 2000
            ' characters in ActivityName.
            Dim lstr_SQL As String = "Declare @UserNum as int " &
                                    "Set @UserNum = " & UserNum.ToString & " " &
                                    "Select Distinct Top " & ActivityItemsToReturn.ToString & " " &
                                        "Cast(Tasks.Descr as nvarchar(2000)) as ActivityName, " &
                                        "UniqueIDValue, " &
                                        "ISNULL((Select Top 1 WC_Session_Activity2.ActivityDate From WC_Session_Activity WC_Session_Activity2 Inner Join WC_Session WC_Session2 ON WC_Session2.SessionID = WC_Session_Activity2.SessionID Where WC_Session_Activity2.UniqueIDValue = WC_Session_Activity.UniqueIDValue AND WC_Session2.UserNum = @UserNum Order By WC_Session_Activity2.ActivityDate DESC), '1/1/1900') As ActivityDate " &
                                        "From WC_Session " &
                                        "Inner Join WC_Session_Activity ON WC_Session.SessionID = WC_Session_Activity.SessionID " &
                                        "Inner Join Tasks On Tasks.TaskID = WC_Session_Activity.UniqueIDValue " &
                                        "Where WC_Session.UserNum = @UserNum And WC_Session.StartDate >= DateAdd(Day, -33, GetDate()) And ActivityDate >= DateAdd(Day, -45, GetDate()) " &
                                            "And UniqueIDName = 'TaskID' Order By Activitydate DESC"

            ' As in the profile query, this is set before GetDataAdapter so the setting is in
            ' place when the adapter is built.
            lobj_Data.ValidateSQLExpression = False
            lobj_Data.GetDataAdapter(lstr_SQL).Fill(ldt_Data)
            lobj_Data.Dispose()
        Catch ex As System.Exception
            Throw ex
        End Try
        Return ldt_Data
    End Function
    
End Class
