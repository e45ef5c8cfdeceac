''' <summary>
''' Builds per-user appointment statistics and scheduler task lists by filling DataTables that the
''' caller passes in, using T-SQL held in XML literals. Task-type name lists are filled with
''' defaults when read while empty, and they drive the filters. FillAppointments counts and matches
''' sales only for AppointmentTaskTypes. FillAllUsersSchedulerTasks accepts both appointment and
''' non-appointment types and flags rows of the second kind. Each fill creates its own WC_Data
''' object, expands placeholder tokens in the query text with String.Replace, runs the text through
''' a data adapter and disposes the data object in a Finally block.
''' </summary>
Public Class WC_DMSAppointmentManager

    ''' <summary>
    ''' Backing table for AppointmentsTable and AppointmentsView; the setter replaces it as a whole,
    ''' so the view property then returns the new table's own DefaultView.
    ''' </summary>
    Private mobj_Appointments As New DataTable("Appointments")

    Private mlst_AppointmentTaskTypes As New List(Of String)

    Private mlst_NonAppointmentTaskTypes As New List(Of String)

    Private mlst_DepartmentIDs As New List(Of Integer)

    Private mlst_SubDepartmentIDs As New List(Of Integer)


    ''' <summary>
    ''' When the list is empty, the getter adds one default ID, so a read never returns an empty
    ''' list. The default lands in whatever list object the setter last stored. The setter needs a
    ''' list that is not Nothing, because the getter reads Count without a check.
    ''' </summary>
    Public Property DepartmentIDs As List(Of Integer)
        Get
            If mlst_DepartmentIDs.Count = 0 Then
                mlst_DepartmentIDs.Add(7)
            End If
            Return mlst_DepartmentIDs
        End Get
        Set(ByVal value As List(Of Integer))
            mlst_DepartmentIDs = value
        End Set
    End Property

    ''' <summary>
    ''' Same lazy-default pattern as DepartmentIDs, here adding three IDs to the stored list on the
    ''' first read while it is empty.
    ''' </summary>
    Public Property SubDepartmentIDs As List(Of Integer)
        Get
            If mlst_SubDepartmentIDs.Count = 0 Then
                mlst_SubDepartmentIDs.Add(2)
                mlst_SubDepartmentIDs.Add(3)
                mlst_SubDepartmentIDs.Add(7)
            End If
            Return mlst_SubDepartmentIDs
        End Get
        Set(ByVal value As List(Of Integer))
            mlst_SubDepartmentIDs = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to three type names; both fill methods read this property, so an empty list
    ''' assigned here is refilled with these names before any query uses it, and an IN filter built
    ''' from it is never empty.
    ''' </summary>
    Public Property AppointmentTaskTypes As List(Of String)
        Get
            If mlst_AppointmentTaskTypes.Count = 0 Then
                mlst_AppointmentTaskTypes.Add("WebAdv_AptAtChamber")
                mlst_AppointmentTaskTypes.Add("WebAdv_AptAtBusiness")
                mlst_AppointmentTaskTypes.Add("WebAdv_PhoneConsult")
            End If
            Return mlst_AppointmentTaskTypes
        End Get
        Set(ByVal value As List(Of String))
            mlst_AppointmentTaskTypes = value
        End Set
    End Property

    ''' <summary>
    ''' Types listed here pass the scheduler's task filter and also set IsNonAppointment to 1 on
    ''' their rows; the two defaults are added on a read while the list is empty.
    ''' </summary>
    Public Property NonAppointmentTaskTypes As List(Of String)
        Get
            If mlst_NonAppointmentTaskTypes.Count = 0 Then
                mlst_NonAppointmentTaskTypes.Add("WebAdv_NonSalesApt")
                mlst_NonAppointmentTaskTypes.Add("WebAdv_NonCampaignActivity")
            End If
            Return mlst_NonAppointmentTaskTypes
        End Get
        Set(ByVal value As List(Of String))
            mlst_NonAppointmentTaskTypes = value
        End Set
    End Property

    Public Property AppointmentsTable As DataTable
        Get
            Return mobj_Appointments
        End Get
        Set(ByVal value As DataTable)
            mobj_Appointments = value
        End Set
    End Property

    ''' <summary>
    ''' Views the table currently held in mobj_Appointments; after AppointmentsTable is reassigned,
    ''' this returns the new table's view, not the old one.
    ''' </summary>
    Public ReadOnly Property AppointmentsView As DataView
        Get
            Return mobj_Appointments.DefaultView
        End Get
    End Property

    ''' <summary>
    ''' Appends one row per user that matches the department/subdepartment filter in the query, or
    ''' only the given user when UserNum is above zero. DataAdapter.Fill adds result columns by name
    ''' when Table lacks them and adds rows to any already present.
    ''' </summary>
    Public Sub FillAppointments(ByVal Table As DataTable, ByVal UserNum As Integer)
        Dim dta As WC_Data
        Dim strSQL As String
        Dim elmRoot As XElement

        dta = New WC_Data("")

        Try
            ' The statement runs more than a dozen correlated subqueries for each user row, so it
            ' gets a 120-second command timeout instead of the default.
            dta.SetCommandTimeout(120)
            dta.ValidateSQLExpression = False

            ' For UserNum 42 this becomes " AND Users.Usernum = 42" and replaces [[UserNumWhere]];
            ' for zero or less the token becomes empty text and no per-user restriction applies.
            Dim strUserNumWhere As String = ""
            If UserNum > 0 Then
                strUserNumWhere = " AND Users.Usernum = " & UserNum.ToString
            End If

            ' XElement.Value returns the text content, and '~' is written wherever SQL needs '<'
            ' because a raw '<' would be read as markup. @Today is midnight of the current date
            ' (CONVERT style 101 keeps only the date). The week runs from the first to the last
            ' day by DATEPART(DW), which follows the server's DATEFIRST; with Sunday first and
            ' today a Wednesday (DW 4), start is today−3 and end today+3. Appointment counts use
            ' creation dates, sales use tasks' due dates plus invoice apply dates, and the final
            ' select returns 0 revenue per appointment when the count is zero. Ordering is by ASF,
            ' with missing ASF sorted as 'zz'.
            elmRoot = <xml>

                Declare @Today as DateTime
                Declare @Year as int
                Declare @Month as int 
                Declare @YearPrevious as int
                Declare @MonthPrevious as int 
                Declare @WeekStartDate DateTime
                Declare @WeekEndDate DateTime

                Set @Today = Cast(CONVERT(VARCHAR(10),GETDATE(),101) as DateTime)
                Set @Year = Year(@Today)
                Set @Month = Month(@Today)
                Set @YearPrevious = Year(DateAdd(month, -1, @Today))
                Set @MonthPrevious = Month(DateAdd(month, -1, @Today))
                Set @WeekStartDate = @Today - (DATEPART(DW,  @Today) - 1) 
                Set @WeekEndDate = @Today + (7 - DATEPART(DW,  @Today))

                ; with tmp_Data as (
                Select UserNum, FullName 

                , AppointmentsSet_Today = ISNULL((Select Count(*) From Tasks Where Tasks.AssignedBy = Users.UserNum and Tasks.DateCreated >= @Today And Tasks.DateCreated ~ DateAdd(day, 1, @Today)  [[TaskTypeWhere]]), 0)
                , AppointmentsSet_ThisWeek = ISNULL((Select Count(*) From Tasks Where Tasks.AssignedBy = Users.UserNum and Tasks.DateCreated >= @WeekStartDate And Tasks.DateCreated ~ DateAdd(day, 1, @WeekEndDate)  [[TaskTypeWhere]]), 0)

                , AppointmentsSet_CurrentMonth = ISNULL((Select Count(*) From Tasks Where Tasks.AssignedBy = Users.UserNum and Year(Tasks.DateCreated) = @Year And Month(Tasks.DateCreated) = @Month [[TaskTypeWhere]]), 0)
                , AssociatedSales_CurrentMonth = ISNULL((Select Sum(AdjustedLineItemAmount) From Invoice_View Where  Invoice_ProfileID in (Select Tasks.ProfileID From Tasks Where AssignedBy = Users.UserNum and Year(Tasks.DateDue) = @Year And Month(Tasks.DateDue) = @Month [[TaskTypeWhere]])  And Year(InvoiceLineItem_ApplyDate) = @Year and Month(InvoiceLineItem_ApplyDate) = @Month), 0)
                , AppointmentQuota_CurrentMonth = ISNULL((Select sum(Budget.Quota) From Budget Where Budget.BudgetTypeID = 30 and Budget.usernum = Users.Usernum and Budget.Year = @Year and Budget.Month = @Month ), 0)


                , AppointmentsSet_PreviousMonth = ISNULL((Select Count(*) From Tasks Where Tasks.AssignedBy = Users.UserNum and Year(Tasks.DateCreated) = @YearPrevious And Month(Tasks.DateCreated) = @MonthPrevious [[TaskTypeWhere]]), 0)
                , AssociatedSales_PreviousMonth = ISNULL((Select Sum(AdjustedLineItemAmount) From Invoice_View Where  Invoice_ProfileID in (Select Tasks.ProfileID From Tasks Where AssignedBy = Users.UserNum and Year(Tasks.DateDue) = @YearPrevious And Month(Tasks.DateDue) = @MonthPrevious [[TaskTypeWhere]])  And Year(InvoiceLineItem_ApplyDate) = @YearPrevious and Month(InvoiceLineItem_ApplyDate) = @MonthPrevious), 0)
                , AppointmentQuota_PreviousMonth = ISNULL((Select sum(Budget.Quota) From Budget Where Budget.BudgetTypeID = 30 and Budget.usernum = Users.Usernum and Budget.Year = @YearPrevious and Budget.Month = @MonthPrevious ), 0)



                , AppointmentsSet_CurrentYear = ISNULL((Select Count(*) From Tasks Where Tasks.AssignedBy = Users.UserNum and Year(Tasks.DateCreated) = @Year  [[TaskTypeWhere]]), 0)
                , AssociatedSales_CurrentYear = ISNULL((Select Sum(AdjustedLineItemAmount) From Invoice_View Where  Invoice_ProfileID in (Select Tasks.ProfileID From Tasks Where Tasks.AssignedBy = Users.UserNum and Year(Tasks.DateDue) = @Year [[TaskTypeWhere]])  And Year(InvoiceLineItem_ApplyDate) = @Year ), 0)
                , AppointmentQuota_CurrentYear = ISNULL((Select sum(Budget.Quota) From Budget Where Budget.BudgetTypeID = 30 and Budget.usernum = Users.Usernum and Budget.Year = @Year ), 0)

                , ASF = ISNULL(Profile.ASF, 'zz')
                , Email = ISNULL(Profile.Email, 'LinkProfileToUserRecord@company.example') 
                From Users Left Outer Join Profile On Users.ProfileID = Profile.ProfileID 
                Where DepartmentID = 7 and SubDepartmentID in(2,3) [[UserNumWhere]]

                )

                Select 
                RevenuePerAppointment_CurrentMonth = CASE WHEN AppointmentsSet_CurrentMonth = 0 then 0 ELSE AssociatedSales_CurrentMonth/AppointmentsSet_CurrentMonth END
                , RevenuePerAppointment_PreviousMonth = CASE WHEN AppointmentsSet_PreviousMonth = 0 then 0 ELSE AssociatedSales_PreviousMonth/AppointmentsSet_PreviousMonth END
                , RevenuePerAppointment_CurrentYear = CASE WHEN AppointmentsSet_CurrentYear = 0 then 0 ELSE AssociatedSales_CurrentYear/AppointmentsSet_CurrentYear END
                , tmp_Data.*

                From tmp_Data

                Order By ASF

            </xml>


            ' The '~' swap runs first, so the real '<' comparisons are restored before the WHERE
            ' fragments go in. [[TaskTypeWhere]] appears in every task subquery, so all counts and
            ' sales share the same type filter. The helper's True flag is the same one this code
            ' uses for text values, while False is used for integer IDs.
            strSQL = elmRoot.Value.Replace("~", "<").Replace("[[UserNumWhere]]", strUserNumWhere).Replace("[[TaskTypeWhere]]", " And Tasks.TaskType in (" & WC_ListHelper.ConvertListToCommaSeperatedString(AppointmentTaskTypes, True) & ")")
            Dim adp As SqlClient.SqlDataAdapter

            ' No parameters are passed; all filter values are already embedded in strSQL by the
            ' replacements above.
            adp = dta.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing)
            adp.Fill(Table)
        Catch ex As Exception
            Throw ex
        Finally
            ' Runs on both success and failure, so the WC_Data object created for this call is
            ' always released.
            dta.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Loads open tasks of appointment or non-appointment types whose due date falls in whole
    ''' calendar months spanning StartDate to EndDate. For example, a start on day 10 of month 3 and
    ''' an end on day 5 of month 4 of the same year widen to day 1 of month 3 through the last day
    ''' of month 4.
    ''' </summary>
    Public Sub FillAllUsersSchedulerTasks(ByVal Table As DataTable, ByVal UserNum As Integer, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim dta As WC_Data
        Dim strSQL As String
        Dim elmRoot As XElement
        dta = New WC_Data("")

       

        Try


            Dim datMonthBegin As DateTime = New DateTime(StartDate.Year, StartDate.Month, 1)
            ' DaysInMonth supplies the last day of EndDate's month, including the leap-year
            ' February length.
            Dim datMonthEnd As DateTime = New DateTime(EndDate.Year, EndDate.Month, Date.DaysInMonth(EndDate.Year, EndDate.Month))
            Dim strUserNumWhere As String = ""
            ' This filters on the task's own user column, whereas FillAppointments counts tasks by
            ' the user in AssignedBy.
            If UserNum > 0 Then
                strUserNumWhere = " AND Tasks_Usernum = " & UserNum.ToString
            End If

            'Get the Appointment Task types
            Dim arlNonSalesTasks As ArrayList
            ' Reading the two properties applies their defaults, so the combined list always holds
            ' at least the five default names when both lists start empty.
            arlNonSalesTasks = New ArrayList
            For Each strTaskType As String In AppointmentTaskTypes
                arlNonSalesTasks.Add(strTaskType)
            Next

            For Each strTaskType As String In NonAppointmentTaskTypes
                arlNonSalesTasks.Add(strTaskType)
            Next
            ' The end time adds 60 × HoursProjected minutes to the due date, so 1.5 hours gives a
            ' 90-minute slot. Time strings come from style 109 ("…hh:mi:ss:mmmAM"): RIGHT 14 keeps
            ' the time part, STUFF turns ":mmm" into a space, and the '0' prefix with RIGHT 11
            ' pads the hour, so " 2:30:00:000PM" becomes "02:30:00 PM". Tasks_Subject joins text
            ' with '+', so under SQL Server's default null-concatenation setting any NULL part
            ' makes the whole subject NULL. The casts cut the description at 254 characters and
            ' the notes at 500.
            elmRoot = <xml>

                With tmp_Data as (
                Select Tasks_TaskID, Tasks_Descr, Tasks_PublicNotes, Profile_View_MC_ReportName, Profile_View_Profile_ReportName, Profile_View_Profile_WorkPhone, Profile_View_Profile_Address1, Profile_View_Profile_Address2, Profile_View_Profile_City, Profile_View_Profile_State
                , Tasks_DateDue as StartDateTime
                , DateAdd(mi, 60 * Tasks_HoursProjected, Tasks_DateDue) as EndDateTime
                , CASE WHEN Tasks_TaskType in ([[NonAppointmentTaskTypes]]) THEN 1 ELSE 0 END as IsNonAppointment
                , Tasks_HoursProjected 
                , RIGHT('0' + LTRIM(STUFF(RIGHT(CONVERT(CHAR(26), Tasks_DateDue, 109), 14),9, 4, ' ')),11) as StartTimeString
                , RIGHT('0' + LTRIM(STUFF(RIGHT(CONVERT(CHAR(26), DateAdd(mi, 60 * Tasks_HoursProjected, Tasks_DateDue), 109), 14),9, 4, ' ')),11) as EndTimeString
                , CONVERT(VARCHAR(25), Tasks_DateDue, 22) as StartDateTimeString
                , CONVERT(VARCHAR(25), DateAdd(mi, 60 * Tasks_HoursProjected, Tasks_DateDue), 22)  as EndDateTimeString
                , Tasks_TaskType
                , TaskFullName = ISNULL((Select top 1 FullName From Users Where Users.UserNum = Tasks_UserNum), '')

                From Task_View
 
                 [[TaskWhere]] [[DateWhere]]


                )

                Select 
                Tasks_Subject = TaskFullName + ' - ' + ltrim(rtrim(Profile_View_MC_ReportName + ' ' + profile_View_Profile_ReportName + ' ' + profile_View_Profile_WorkPhone + ' ' + ltrim(rtrim(profile_View_Profile_Address1 + ' ' + profile_View_Profile_Address2)) + ' ' + profile_View_Profile_City + ' ' + profile_View_Profile_State + ' ' + cast(Tasks_Descr as nvarchar(254)) + '  ' + StartTimeString + ' ' + EndTimeString +  ' '  + Tasks_TaskType + '  ' + cast(Tasks_PublicNotes as nvarchar(500)))) 
                , tmp_Data.* From tmp_Data


            </xml>

            Dim strNotesWhere As String = ""


            ' The date bounds are inserted as quoted ToShortDateString text, which follows the
            ' current culture, so the database must read that date order the same way. The upper
            ' bound is the day after the month's last day, taken as exclusive, so tasks due at any
            ' time on that last day are included.
            strSQL = elmRoot.Value.Replace("[[TaskWhere]]", "Where Tasks_Closed = 0 " & strUserNumWhere & " And Tasks_TaskType in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(arlNonSalesTasks, True) & ")").Replace("[[DateWhere]]", " And Tasks_DateDue >= '" & datMonthBegin.ToShortDateString & "' AND Tasks_DateDue < dateAdd(day, 1, '" & datMonthEnd.ToShortDateString & "')").Replace("[[Notes]]", strNotesWhere)
            ' [[NonAppointmentTaskTypes]] appears only in the CASE that sets IsNonAppointment, so
            ' this replacement changes which rows are flagged, not which rows are returned.
            strSQL = strSQL.Replace("[[NonAppointmentTaskTypes]]", WC_ListHelper.ConvertListToCommaSeperatedString(Me.NonAppointmentTaskTypes, True))

            Dim adp As SqlClient.SqlDataAdapter
            adp = dta.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing)
            ' Fill appends to Table's existing rows; a caller that reloads for a new date range
            ' must clear the table first to avoid mixing ranges.
            adp.Fill(Table)

        Catch ex As Exception
            Throw ex
        Finally
            dta.Dispose()
        End Try
    End Sub

End Class
