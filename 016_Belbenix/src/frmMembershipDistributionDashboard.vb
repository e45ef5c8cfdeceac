' Builds a membership and billing dashboard. It reads optional band thresholds and labels from
' dashboard settings, runs a batch of database counts and invoice-aging totals on a background
' worker, and binds the results to three chart series and a set of currency labels. Control goes
' from the Load handler, which applies settings and starts BackgroundWorker1, to
' PopulateDashboards on the worker thread, which fills the class-level fields and ArrayLists, and
' then to RunWorkerCompleted on the UI thread, which copies those same fields into controls. The
' fields are the only channel between the two phases, so PopulateDashboards must finish before the
' completed handler reads them. Each clickable aging label fetches the matching invoice numbers
' and opens the invoice form filtered to them, or reports that none qualify.
Imports BelreNo


Public Class frmMembershipDistributionDashboard
    Inherits WC_WindowsForm


#Region "Class Varibles"
    ''' <summary>
    ''' Setting ID the caller assigns through DashboardSettingID before the form loads. The Load
    ''' handler reads saved settings only when this is above zero, so the default 0 keeps every
    ''' threshold, label and the title at their initial values.
    ''' </summary>
    Private mint_DashboardSettingID As Integer = 0
    ''' <summary>
    ''' Title shown on both the form caption and lblTitle. A saved setting replaces it when a
    ''' setting ID is present.
    ''' </summary>
    Private mstr_Title As String = "Membership Executive Dashboard"
    ''' <summary>
    ''' Sum of YearlyAmount over active billings whose revenue item has DuesType 1. It is filled on
    ''' the worker thread, shown as currency, and added to the non-dues total for the combined
    ''' figure.
    ''' </summary>
    Private mdbl_TotalActiveDuesBillings As Double = 0
    ''' <summary>
    ''' Same sum as the dues total but for revenue items with DuesType 0.
    ''' </summary>
    Private mdbl_TotalActiveNonDuesBillings As Double = 0
    ''' <summary>
    ''' Result of the SQL division of summed YearlyAmount by row count over all active billings,
    ''' whatever their DuesType.
    ''' </summary>
    Private mdbl_AverageAnnualBillingAmount As Double = 0
    ''' <summary>
    ''' Count of profiles flagged as members and not inactive, with no employee filter. Profiles
    ''' whose EmployeesFT fits no band are left out of the six band counts, so this total can exceed
    ''' their sum.
    ''' </summary>
    Private mint_TotalMembers As Integer = 0
    ''' <summary>
    ''' Past-due buckets for dues invoices, each written once per PopulateDashboards run by its own
    ''' IG_Invoice total method and shown unchanged by the completed handler.
    ''' </summary>
    Private mdbl_DuesPastDueCurrent As Double = 0
    Private mdbl_DuesPastDue30 As Double = 0
    Private mdbl_DuesPastDue60 As Double = 0
    Private mdbl_DuesPastDue90 As Double = 0
    Private mdbl_DuesPastDue120 As Double = 0
    ''' <summary>
    ''' The same five aging buckets, but for non-dues revenue items.
    ''' </summary>
    Private mdbl_NonDuesPastDueCurrent As Double = 0
    Private mdbl_NonDuesPastDue30 As Double = 0
    Private mdbl_NonDuesPastDue60 As Double = 0
    Private mdbl_NonDuesPastDue90 As Double = 0
    Private mdbl_NonDuesPastDue120 As Double = 0
    ''' <summary>
    ''' Totals for dues invoices coming due within 7, 14, 30 and 60 days, read from the IG_Invoice
    ''' future-due methods.
    ''' </summary>
    Private mdbl_DuesUpcoming7 As Double = 0
    Private mdbl_DuesUpcoming14 As Double = 0
    Private mdbl_DuesUpcoming30 As Double = 0
    Private mdbl_DuesUpcoming60 As Double = 0
    ''' <summary>
    ''' Non-dues counterparts of the upcoming totals above.
    ''' </summary>
    Private mdbl_NonDuesUpcoming7 As Double = 0
    Private mdbl_NonDuesUpcoming14 As Double = 0
    Private mdbl_NonDuesUpcoming30 As Double = 0
    Private mdbl_NonDuesUpcoming60 As Double = 0
    ''' <summary>
    ''' Category labels for the membership distribution chart. Index i here pairs with index i in
    ''' mary_YValues, so both lists must be appended in lockstep or the chart points would mismatch.
    ''' </summary>
    Private mary_XValues As New ArrayList()
    ''' <summary>
    ''' Member counts per band, bound with mary_XValues as the X and Y of the first series of
    ''' chartMembershipDistribution.
    ''' </summary>
    Private mary_YValues As New ArrayList()
    ''' <summary>
    ''' Month labels and counts for series 0 of chartJoinsDrops, one entry per pass of the 13-month
    ''' loop.
    ''' </summary>
    Private mary_XValues2 As New ArrayList()
    Private mary_YValues2 As New ArrayList()
    ''' <summary>
    ''' Month labels and counts for series 1 of chartJoinsDrops. The X entries are the same month
    ''' labels as mary_XValues2, so both series share their categories.
    ''' </summary>
    Private mary_XValues3 As New ArrayList()
    Private mary_YValues3 As New ArrayList()
    ''' <summary>
    ''' Inclusive upper bounds of the first five employee-count bands. A band covers counts above
    ''' the previous bound up to and including its own, so the values must rise from Value1 to
    ''' Value5 or some bands can match nothing. With the defaults, 25 employees falls in band 1 and
    ''' 26 falls in band 2.
    ''' </summary>
    Private mint_Value1 As Integer = 25
    Private mint_Value2 As Integer = 50
    Private mint_Value3 As Integer = 100
    Private mint_Value4 As Integer = 150
    Private mint_Value5 As Integer = 200
    ''' <summary>
    ''' Display names for the six bands. Label6 names the open-ended band above mint_Value5. The
    ''' default texts match only the default bounds.
    ''' </summary>
    Private mstr_Label1 As String = "25 Employees Or Less"
    Private mstr_Label2 As String = "26 To 50 Employees"
    Private mstr_Label3 As String = "51 To 100 Employees"
    Private mstr_Label4 As String = "101 To 150 Employees"
    Private mstr_Label5 As String = "151 To 200 Employees"
    Private mstr_Label6 As String = "201 Employees Or More"
    ''' <summary>
    ''' Per-band member counts from PopulateDashboards, copied into mary_YValues in reverse band
    ''' order.
    ''' </summary>
    Private mint_Count1 As Integer = 0
    Private mint_Count2 As Integer = 0
    Private mint_Count3 As Integer = 0
    Private mint_Count4 As Integer = 0
    Private mint_Count5 As Integer = 0
    Private mint_Count6 As Integer = 0
#End Region

#Region "Initialization"
    ''' <summary>
    ''' Has to be set before the form is shown, since the Load handler reads it once to decide
    ''' whether saved settings replace the defaults.
    ''' </summary>
    Public Property DashboardSettingID As Integer
        Get
            Return mint_DashboardSettingID
        End Get
        Set(value As Integer)
            mint_DashboardSettingID = value
        End Set
    End Property
    ''' <summary>
    ''' Runs on the UI thread when the form first loads. It applies shared form defaults, optionally
    ''' replaces the title and band settings, shows the loading indicators and starts the background
    ''' load. Any exception here is recorded through IG_Error and shown in a message box rather than
    ''' propagated.
    ''' </summary>
    Private Sub frmExecutiveSummaryDashboard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim ll_FormSetup As New FormSetUp()
            ll_FormSetup.ApplyDefaults(Me)

            ' Used only to read setting values by key name, expected type and setting ID.
            Dim ll_DashboardSetting As New IG_DashboardSettings()

            ' Without a positive ID the field defaults stay. With one, every value below is
            ' overwritten, so each key needs a stored value that CInt or ToString can convert, or
            ' the Catch block reports the failure and the worker never starts.
            If mint_DashboardSettingID > 0 Then
                mstr_Title = ll_DashboardSetting.GetDashboardSettingValue("MembershipDistributionByEmployeeCountDashboardTitle", IG_Data.ExpectedType.StringType, DashboardSettingID).ToString()
                ' Group values come back as numbers and are narrowed with CInt, which rounds
                ' fractions to the nearest even integer at .5; for example, 25.5 becomes 26 and
                ' 24.5 becomes 24.
                mint_Value1 = CInt(ll_DashboardSetting.GetDashboardSettingValue("MembershipDistributionByEmployeeCountGroup1Value", IG_Data.ExpectedType.NumberType, DashboardSettingID))
                mint_Value2 = CInt(ll_DashboardSetting.GetDashboardSettingValue("MembershipDistributionByEmployeeCountGroup2Value", IG_Data.ExpectedType.NumberType, DashboardSettingID))
                mint_Value3 = CInt(ll_DashboardSetting.GetDashboardSettingValue("MembershipDistributionByEmployeeCountGroup3Value", IG_Data.ExpectedType.NumberType, DashboardSettingID))
                mint_Value4 = CInt(ll_DashboardSetting.GetDashboardSettingValue("MembershipDistributionByEmployeeCountGroup4Value", IG_Data.ExpectedType.NumberType, DashboardSettingID))
                mint_Value5 = CInt(ll_DashboardSetting.GetDashboardSettingValue("MembershipDistributionByEmployeeCountGroup5Value", IG_Data.ExpectedType.NumberType, DashboardSettingID))
                mstr_Label1 = ll_DashboardSetting.GetDashboardSettingValue("MembershipDistributionByEmployeeCountGroup1Label", IG_Data.ExpectedType.StringType, DashboardSettingID).ToString()
                mstr_Label2 = ll_DashboardSetting.GetDashboardSettingValue("MembershipDistributionByEmployeeCountGroup2Label", IG_Data.ExpectedType.StringType, DashboardSettingID).ToString()
                mstr_Label3 = ll_DashboardSetting.GetDashboardSettingValue("MembershipDistributionByEmployeeCountGroup3Label", IG_Data.ExpectedType.StringType, DashboardSettingID).ToString()
                mstr_Label4 = ll_DashboardSetting.GetDashboardSettingValue("MembershipDistributionByEmployeeCountGroup4Label", IG_Data.ExpectedType.StringType, DashboardSettingID).ToString()
                mstr_Label5 = ll_DashboardSetting.GetDashboardSettingValue("MembershipDistributionByEmployeeCountGroup5Label", IG_Data.ExpectedType.StringType, DashboardSettingID).ToString()
                ' The sixth label is read from the key ending in OthersLabel, because the last
                ' band has no upper bound value of its own.
                mstr_Label6 = ll_DashboardSetting.GetDashboardSettingValue("MembershipDistributionByEmployeeCountGroupOthersLabel", IG_Data.ExpectedType.StringType, DashboardSettingID).ToString()
            End If

            ' The title is applied after the settings block, so a saved title overrides the
            ' default one.
            Me.Text = mstr_Title
            lblTitle.Text = mstr_Title
            ' The loading label and progress bar stay visible until RunWorkerCompleted hides them.
            lblLoading.Visible = True
            ProgressBar1.Enabled = True
            ProgressBar1.Visible = True
            ' Raises DoWork on a thread-pool thread and returns at once, so the form can paint
            ' while the queries run. The thresholds read above must already be in place, because
            ' PopulateDashboards builds its SQL from them.
            BackgroundWorker1.RunWorkerAsync()
        Catch ex As Exception
            ' this code block will generally be the same throughout the application, using subs isn't an option because logged in
            Dim ll_Error As IG_Error = New IG_Error()
            ' Collects the failure context into the IG_Error before RecordError writes it. The
            ' date is stored as local time converted to text in the current culture.
            ll_Error.ErrorDate = System.DateTime.Now.ToString()
            ll_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            ll_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            ll_Error.StackTrace = ex.StackTrace
            ll_Error.ErrorMessage = ex.Message
            ' The inner exception text is copied only when one exists, since calling ToString on
            ' Nothing would throw inside the handler itself.
            If Not ex.InnerException Is Nothing Then
                ll_Error.InnerException = ex.InnerException.ToString()
            End If
            ll_Error.FormName = Name
            ' call error record again to write error
            ll_Error.RecordError()
            ' The user sees only the top-level message. The stack trace and inner detail go to the
            ' recorded error.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Called from DoWork on the worker thread. It gathers every dashboard figure into fields and
    ''' touches no controls, because controls are updated later on the UI thread in
    ''' RunWorkerCompleted. All queries run one after another over a single IG_Data instance.
    ''' </summary>
    Public Sub PopulateDashboards()
        Try
            ' Clearing first keeps a repeated call from appending a second set of points to each
            ' chart list.
            mary_XValues.Clear()
            mary_YValues.Clear()
            mary_XValues2.Clear()
            mary_YValues2.Clear()
            mary_XValues3.Clear()
            mary_YValues3.Clear()

            ' All scalar queries below reuse this one IG_Data instance.
            Dim ll_db As New IG_Data("")
            ' Band 1 counts active members with EmployeesFT at or below mint_Value1. The bound is
            ' concatenated as an Integer's text, so only digits and a possible minus sign enter
            ' the SQL. Rows whose EmployeesFT is NULL match no band, because SQL comparisons with
            ' NULL are never true.
            mint_Count1 = CInt(ll_db.ExecuteScalarCommand("Select Count(*) FROM Profile WHERE Profile.Member = 1 AND Profile.Inactive = 0 AND EmployeesFT <= " & mint_Value1.ToString(), IG_Data.ExpectedType.NumberType, Nothing, Nothing))
            ' Bands 2 to 5 use a half-open range, above the previous bound and at or below the
            ' next, so neighbouring bands never count the same profile. With the defaults, a
            ' profile with 50 employees lands in band 2 and one with 51 lands in band 3.
            mint_Count2 = CInt(ll_db.ExecuteScalarCommand("Select Count(*) FROM Profile WHERE Profile.Member = 1 AND Profile.Inactive = 0 AND EmployeesFT > " & mint_Value1.ToString() & " AND EmployeesFT <= " & mint_Value2.ToString(), IG_Data.ExpectedType.NumberType, Nothing, Nothing))
            mint_Count3 = CInt(ll_db.ExecuteScalarCommand("Select Count(*) FROM Profile WHERE Profile.Member = 1 AND Profile.Inactive = 0 AND EmployeesFT > " & mint_Value2.ToString() & " AND EmployeesFT <= " & mint_Value3.ToString(), IG_Data.ExpectedType.NumberType, Nothing, Nothing))
            mint_Count4 = CInt(ll_db.ExecuteScalarCommand("Select Count(*) FROM Profile WHERE Profile.Member = 1 AND Profile.Inactive = 0 AND EmployeesFT > " & mint_Value3.ToString() & " AND EmployeesFT <= " & mint_Value4.ToString(), IG_Data.ExpectedType.NumberType, Nothing, Nothing))
            mint_Count5 = CInt(ll_db.ExecuteScalarCommand("Select Count(*) FROM Profile WHERE Profile.Member = 1 AND Profile.Inactive = 0 AND EmployeesFT > " & mint_Value4.ToString() & " AND EmployeesFT <= " & mint_Value5.ToString(), IG_Data.ExpectedType.NumberType, Nothing, Nothing))
            ' Band 6 has no upper bound and takes every count above mint_Value5.
            mint_Count6 = CInt(ll_db.ExecuteScalarCommand("Select Count(*) FROM Profile WHERE Profile.Member = 1 AND Profile.Inactive = 0 AND EmployeesFT > " & mint_Value5.ToString(), IG_Data.ExpectedType.NumberType, Nothing, Nothing))
            ' Counted on its own rather than summed from the bands, so it includes members that
            ' the band filters miss.
            mint_TotalMembers = CInt(ll_db.ExecuteScalarCommand("Select Count(*) FROM Profile WHERE Profile.Member = 1 AND Profile.Inactive = 0", IG_Data.ExpectedType.NumberType, Nothing, Nothing))

            ' Points are appended from the largest band down to the smallest. As a result, the
            ' chart's first category is mstr_Label6 and its last is mstr_Label1.
            mary_XValues.Add(mstr_Label6)
            mary_YValues.Add(mint_Count6)
            mary_XValues.Add(mstr_Label5)
            mary_YValues.Add(mint_Count5)
            mary_XValues.Add(mstr_Label4)
            mary_YValues.Add(mint_Count4)
            mary_XValues.Add(mstr_Label3)
            mary_YValues.Add(mint_Count3)
            mary_XValues.Add(mstr_Label2)
            mary_YValues.Add(mint_Count2)
            mary_XValues.Add(mstr_Label1)
            mary_YValues.Add(mint_Count1)


            'DuesJoins/Drops for 12 months
            Dim ll_DropsSQL As String = "Select Count(*) as Count From MemberActivity Inner Join MemberActivityType ON MemberActivity.ActivityTypeID = MemberActivityType.ActivityTypeID Where " &
                                        " MemberActivity.ActivityDate >= DATEADD(year, -1, GetDate()) AND " &
                                        " MemberActivityType.AddCode = 1 and Month(MemberActivity.ActivityDate)  = "

            ' Both query prefixes end with an equals sign so that a month number can be appended
            ' on each pass. ll_DropsSQL filters on AddCode = 1 and feeds series 0; ll_JoinsSQL
            ' filters on DropCode = 1 and feeds series 1. Both are limited to activity dated
            ' within one year before the server's current time.
            Dim ll_JoinsSQL As String = "Select Count(*) as Count From MemberActivity Inner Join MemberActivityType ON MemberActivity.ActivityTypeID = MemberActivityType.ActivityTypeID Where " &
                                        " MemberActivity.ActivityDate >= DATEADD(year, -1, GetDate()) AND " &
                                        " MemberActivityType.DropCode = 1 and Month(MemberActivity.ActivityDate)  = "

            ' ll_Count gets no explicit initial value; a VB local Integer starts at 0, so the loop
            ' begins from zero.
            Dim ll_Month As Integer
            Dim ll_MonthName As String
            Dim ll_Year As Integer
            Dim ll_Count As Integer

            ' Starts 13 months back. For example, when today falls in March, the first label is
            ' February of the previous year, and the 13 passes end at February of the current
            ' year.
            ll_Month = Date.Today.AddMonths(-13).Month
            ll_Year = Date.Today.AddMonths(-13).Year

            ' Runs exactly 13 passes. Each adds one label to both X lists and one count to each Y
            ' list, so the two series stay the same length.
            While ll_Count < 13
                ' MonthName with True gives the abbreviated month name for the current culture,
                ' followed by the tracked year.
                ll_MonthName = MonthName(ll_Month, True) & " " & ll_Year.ToString()

                mary_XValues2.Add(ll_MonthName)
                ' Only the month number is appended to the query. The year shown in the label is
                ' not part of the filter, which relies on the one-year date window in the prefix
                ' instead.
                mary_YValues2.Add(CInt(ll_db.ExecuteScalarCommand(ll_DropsSQL & ll_Month.ToString(), IG_Data.ExpectedType.NumberType, Nothing, Nothing)))
                mary_XValues3.Add(ll_MonthName)
                mary_YValues3.Add(CInt(ll_db.ExecuteScalarCommand(ll_JoinsSQL & ll_Month.ToString(), IG_Data.ExpectedType.NumberType, Nothing, Nothing)))

                ' Manual rollover: after month 12 the month resets to 1 and the year advances,
                ' which keeps the labels in calendar order across the year boundary.
                If ll_Month = 12 Then
                    ll_Month = 1
                    ll_Year += 1
                Else
                    ll_Month += 1
                End If

                ll_Count += 1
            End While

            ' IG_Invoice supplies the aging and coming-due totals across all profiles, split by
            ' dues or non-dues revenue items.
            Dim ll_Invoice As New IG_Invoice()

            ' The dues and non-dues totals differ only in the DuesType flag, 1 or 0. A billing
            ' whose revenue item has any other DuesType value appears in neither total, but it
            ' still counts in the average below.
            mdbl_TotalActiveDuesBillings = CDbl(ll_db.ExecuteScalarCommand("Select Sum(Billing.YearlyAmount) From Billing Inner Join RevenueItems On Billing.ItemNum = RevenueItems.ItemNum Where Billing.Inactive = 0 AND RevenueItems.DuesType = 1", IG_Data.ExpectedType.NumberType, Nothing, Nothing))
            mdbl_TotalActiveNonDuesBillings = CDbl(ll_db.ExecuteScalarCommand("Select Sum(Billing.YearlyAmount) From Billing Inner Join RevenueItems On Billing.ItemNum = RevenueItems.ItemNum Where Billing.Inactive = 0 AND RevenueItems.DuesType = 0", IG_Data.ExpectedType.NumberType, Nothing, Nothing))
            ' The average divides the summed YearlyAmount by the number of joined active billing
            ' rows, so it mixes dues and non-dues items.
            mdbl_AverageAnnualBillingAmount = CDbl(ll_db.ExecuteScalarCommand("Select Sum(Billing.YearlyAmount)/Count(*) From Billing Inner Join RevenueItems On Billing.ItemNum = RevenueItems.ItemNum Where Billing.Inactive = 0", IG_Data.ExpectedType.NumberType, Nothing, Nothing))

            ' Past-due buckets come from separate IG_Invoice calls, one per age band and revenue
            ' type, ten in all across the two blocks.
            mdbl_DuesPastDueCurrent = ll_Invoice.GetTotalCurrentPastDueInvoiceAmount_AllProfiles(IG_Invoice.AgingRevenueType.DuesRevenueItems)
            mdbl_DuesPastDue30 = ll_Invoice.GetTotal30DaysPastDueInvoiceAmount_AllProfiles(IG_Invoice.AgingRevenueType.DuesRevenueItems)
            mdbl_DuesPastDue60 = ll_Invoice.GetTotal60DaysPastDueInvoiceAmount_AllProfiles(IG_Invoice.AgingRevenueType.DuesRevenueItems)
            mdbl_DuesPastDue90 = ll_Invoice.GetTotal90DaysPastDueInvoiceAmount_AllProfiles(IG_Invoice.AgingRevenueType.DuesRevenueItems)
            mdbl_DuesPastDue120 = ll_Invoice.GetTotal120DaysPastDueInvoiceAmount_AllProfiles(IG_Invoice.AgingRevenueType.DuesRevenueItems)

            mdbl_NonDuesPastDueCurrent = ll_Invoice.GetTotalCurrentPastDueInvoiceAmount_AllProfiles(IG_Invoice.AgingRevenueType.NonDuesRevenueItems)
            mdbl_NonDuesPastDue30 = ll_Invoice.GetTotal30DaysPastDueInvoiceAmount_AllProfiles(IG_Invoice.AgingRevenueType.NonDuesRevenueItems)
            mdbl_NonDuesPastDue60 = ll_Invoice.GetTotal60DaysPastDueInvoiceAmount_AllProfiles(IG_Invoice.AgingRevenueType.NonDuesRevenueItems)
            mdbl_NonDuesPastDue90 = ll_Invoice.GetTotal90DaysPastDueInvoiceAmount_AllProfiles(IG_Invoice.AgingRevenueType.NonDuesRevenueItems)
            mdbl_NonDuesPastDue120 = ll_Invoice.GetTotal120DaysPastDueInvoiceAmount_AllProfiles(IG_Invoice.AgingRevenueType.NonDuesRevenueItems)

            ' Coming-due totals follow the same pattern for 7, 14, 30 and 60 days, with eight
            ' calls across both revenue types.
            mdbl_DuesUpcoming7 = ll_Invoice.GetTotal7DaysInFutureInvoicesComingDueInvoiceAmount_AllProfiles(IG_Invoice.AgingRevenueType.DuesRevenueItems)
            mdbl_DuesUpcoming14 = ll_Invoice.GetTotal14DaysInFutureInvoicesComingDueInvoiceAmount_AllProfiles(IG_Invoice.AgingRevenueType.DuesRevenueItems)
            mdbl_DuesUpcoming30 = ll_Invoice.GetTotal30DaysInFutureInvoicesComingDueInvoiceAmount_AllProfiles(IG_Invoice.AgingRevenueType.DuesRevenueItems)
            mdbl_DuesUpcoming60 = ll_Invoice.GetTotal60DaysInFutureInvoicesComingDueInvoiceAmount_AllProfiles(IG_Invoice.AgingRevenueType.DuesRevenueItems)

            mdbl_NonDuesUpcoming7 = ll_Invoice.GetTotal7DaysInFutureInvoicesComingDueInvoiceAmount_AllProfiles(IG_Invoice.AgingRevenueType.NonDuesRevenueItems)
            mdbl_NonDuesUpcoming14 = ll_Invoice.GetTotal14DaysInFutureInvoicesComingDueInvoiceAmount_AllProfiles(IG_Invoice.AgingRevenueType.NonDuesRevenueItems)
            mdbl_NonDuesUpcoming30 = ll_Invoice.GetTotal30DaysInFutureInvoicesComingDueInvoiceAmount_AllProfiles(IG_Invoice.AgingRevenueType.NonDuesRevenueItems)
            mdbl_NonDuesUpcoming60 = ll_Invoice.GetTotal60DaysInFutureInvoicesComingDueInvoiceAmount_AllProfiles(IG_Invoice.AgingRevenueType.NonDuesRevenueItems)
        Catch ex As Exception
            ' Any failure propagates to the caller. When the caller is DoWork, the
            ' BackgroundWorker takes the exception over.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Turns a full English month name into a short form followed by a space and the year. Matching
    ''' ignores surrounding spaces and letter case, so " june " becomes "Jun" plus the year.
    ''' </summary>
    Private Function GetShortMonthName(MonthName As String, Year As Integer) As String
        Dim ls_MonthShortName As String = ""

        Try
            ' Trim and ToUpper normalise the input so that the Select Case can compare it against
            ' upper-case literals. A Nothing argument throws here and is rethrown.
            Dim ls_MonthName As String = MonthName.Trim().ToUpper()

            Select Case ls_MonthName
                Case "JANUARY"
                    ls_MonthShortName = "Jan"
                Case "FEBRUARY"
                    ls_MonthShortName = "Feb"
                Case "MARCH"
                    ls_MonthShortName = "Mar"
                Case "APRIL"
                    ls_MonthShortName = "Apr"
                Case "MAY"
                    ls_MonthShortName = "May"
                Case "JUNE"
                    ls_MonthShortName = "Jun"
                ' July keeps four letters, unlike the three-letter forms returned for the other
                ' months.
                Case "JULY"
                    ls_MonthShortName = "July"
                Case "AUGUST"
                    ls_MonthShortName = "Aug"
                Case "SEPTEMBER"
                    ls_MonthShortName = "Sep"
                Case "OCTOBER"
                    ls_MonthShortName = "Oct"
                Case "NOVEMBER"
                    ls_MonthShortName = "Nov"
                Case "DECEMBER"
                    ls_MonthShortName = "Dec"
                ' Any name outside the twelve cases yields the text "9" before the year.
                Case Else
                    ls_MonthShortName = "9"
            End Select

            ' The year is appended in every case, including unmatched names.
            ls_MonthShortName += " " + Year.ToString()
        Catch ex As Exception
            Throw ex
        End Try

        Return ls_MonthShortName
    End Function

    ''' <summary>
    ''' Runs on a worker thread. An exception rethrown here is caught by the BackgroundWorker and
    ''' handed to RunWorkerCompleted through e.Error, rather than being raised on the UI thread.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Try
            PopulateDashboards()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Raised on the UI thread after DoWork finishes, so it may update controls from the fields
    ''' that PopulateDashboards filled. It binds the charts first, then fills the labels, then hides
    ''' the loading indicators.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Try
            ' DataBindXY pairs the two ArrayLists by index into chart points and replaces the
            ' series' existing points.
            chartMembershipDistribution.Series(0).Points.DataBindXY(mary_XValues, mary_YValues)
            lblTotalMembers.Text = mint_TotalMembers.ToString()

            ' Series 0 takes the AddCode counts and series 1 the DropCode counts, both over the
            ' same 13 month labels.
            chartJoinsDrops.Series(0).Points.DataBindXY(mary_XValues2, mary_YValues2)
            chartJoinsDrops.Series(1).Points.DataBindXY(mary_XValues3, mary_YValues3)

            ' Format "c" renders each amount as currency in the current culture; for example,
            ' 1234.5 shows as $1,234.50 under en-US.
            lblTotalActiveDuesBillings.Text = mdbl_TotalActiveDuesBillings.ToString("c")
            lblTotalActiveNonDuesBillings.Text = mdbl_TotalActiveNonDuesBillings.ToString("c")
            ' The combined total is not queried. It is computed here as the sum of the dues and
            ' non-dues totals.
            lblTotalActiveBillings.Text = (mdbl_TotalActiveDuesBillings + mdbl_TotalActiveNonDuesBillings).ToString("c")
            lblAvergaeAnnualBillingAmount.Text = mdbl_AverageAnnualBillingAmount.ToString("c")


            ' Each aging field goes to its own label with the same currency format.
            lblDuesCurrent.Text = mdbl_DuesPastDueCurrent.ToString("c")
            lblDues30.Text = mdbl_DuesPastDue30.ToString("c")
            lblDues60.Text = mdbl_DuesPastDue60.ToString("c")
            lblDues90.Text = mdbl_DuesPastDue90.ToString("c")
            lblDues120.Text = mdbl_DuesPastDue120.ToString("c")

            lblNonDuesCurrent.Text = mdbl_NonDuesPastDueCurrent.ToString("c")
            lblNonDues30.Text = mdbl_NonDuesPastDue30.ToString("c")
            lblNonDues60.Text = mdbl_NonDuesPastDue60.ToString("c")
            lblNonDues90.Text = mdbl_NonDuesPastDue90.ToString("c")
            lblNonDues120.Text = mdbl_NonDuesPastDue120.ToString("c")

            lblDuesUpcoming7.Text = mdbl_DuesUpcoming7.ToString("c")
            lblDuesUpcoming14.Text = mdbl_DuesUpcoming14.ToString("c")
            lblDuesUpcoming30.Text = mdbl_DuesUpcoming30.ToString("c")
            lblDuesUpcoming60.Text = mdbl_DuesUpcoming60.ToString("c")

            lblNonDuesUpcoming7.Text = mdbl_NonDuesUpcoming7.ToString("c")
            lblNonDuesUpcoming14.Text = mdbl_NonDuesUpcoming14.ToString("c")
            lblNonDuesUpcoming30.Text = mdbl_NonDuesUpcoming30.ToString("c")
            lblNonDuesUpcoming60.Text = mdbl_NonDuesUpcoming60.ToString("c")

            ' The indicators are hidden last, so they stay visible until every control above has
            ' been filled. An exception above leaves them showing.
            lblLoading.Visible = False
            ProgressBar1.Enabled = False
            ProgressBar1.Visible = False
        Catch ex As Exception
            ' Exceptions raised while binding leave this event handler and surface on the UI
            ' thread.
            Throw ex
        End Try
    End Sub

#Region "Labels Click"


    ''' <summary>
    ''' Opens the invoice list for dues items in the Current past-due period. It collects the
    ''' matching invoice numbers from IG_Invoice, joins them with commas, and hands them to
    ''' frmInvoicesMain as an IN filter. The seventeen handlers below follow the same steps and
    ''' differ only in the period and revenue type they pass.
    ''' </summary>
    Private Sub Label22_Click(sender As Object, e As EventArgs) Handles Label22.Click
        ' The wait cursor is set before the query. It is restored after the Try block, which is
        ' reached both on success and after an error is reported, because the Catch does not
        ' rethrow.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            Dim ll_Invoice As New IG_Invoice()
            Dim ls_Invoices As String = ""

            ' The first number starts the list and each later one is prefixed by a comma; for
            ' example, 101 then 105 gives "101,105", with no leading or trailing comma.
            For Each invoiceNumber As Integer In ll_Invoice.GetPastDueInvoiceNumbers_AllProfiles(IG_Invoice.PastDuePeriod.Current, IG_Invoice.AgingRevenueType.DuesRevenueItems)
                If ls_Invoices = "" Then
                    ls_Invoices = invoiceNumber.ToString()
                Else
                    ls_Invoices += "," & invoiceNumber.ToString()
                End If
            Next

            ' An empty list means no invoice matched. In that case a message is shown instead of
            ' opening the form with an empty IN list.
            If ls_Invoices.Trim() <> "" Then
                ' The invoice form opens maximised as an MDI child of the open form registered as
                ' frmMain, in invoice edit mode.
                Dim ll_MainForm As New frmInvoicesMain()
                ll_MainForm.WindowState = FormWindowState.Maximized
                ll_MainForm.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
                ll_MainForm.InvoicesEditMode = frmInvoicesMain.EnumInvoicesEditMode.EditInvoice
                ' The numbers are integers, so the text placed in the IN list holds only digits,
                ' minus signs and commas.
                ll_MainForm.txtSQLText.Text = "Select * From Invoice Where InvoiceNum in (" & ls_Invoices & ")"
                ll_MainForm.ShowInSelvaTix()
            Else
                ' Informational rather than an error, since an empty result is a normal outcome.
                MessageBox.Show("There are no invoices that meet this criteria.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' this code block will generally be the same throughout the application, using subs isn't an option because logged in
            Dim ll_Error As IG_Error = New IG_Error()
            ll_Error.ErrorDate = System.DateTime.Now.ToString()
            ll_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            ll_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            ll_Error.StackTrace = ex.StackTrace
            ll_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ll_Error.InnerException = ex.InnerException.ToString()
            End If
            ll_Error.FormName = Name
            ' call error record again to write error
            ll_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens dues invoices in the Thirty past-due period, following the same collect, join and open
    ''' flow as Label22_Click.
    ''' </summary>
    Private Sub Label21_Click(sender As Object, e As EventArgs) Handles Label21.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            Dim ll_Invoice As New IG_Invoice()
            Dim ls_Invoices As String = ""

            ' Only the period argument differs from the Current dues handler; the revenue type
            ' stays dues.
            For Each invoiceNumber As Integer In ll_Invoice.GetPastDueInvoiceNumbers_AllProfiles(IG_Invoice.PastDuePeriod.Thirty, IG_Invoice.AgingRevenueType.DuesRevenueItems)
                If ls_Invoices = "" Then
                    ls_Invoices = invoiceNumber.ToString()
                Else
                    ls_Invoices += "," & invoiceNumber.ToString()
                End If
            Next

            ' The form opens only when at least one number was collected.
            If ls_Invoices.Trim() <> "" Then
                Dim ll_MainForm As New frmInvoicesMain()
                ll_MainForm.WindowState = FormWindowState.Maximized
                ll_MainForm.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
                ll_MainForm.InvoicesEditMode = frmInvoicesMain.EnumInvoicesEditMode.EditInvoice
                ll_MainForm.txtSQLText.Text = "Select * From Invoice Where InvoiceNum in (" & ls_Invoices & ")"
                ll_MainForm.ShowInSelvaTix()
            Else
                MessageBox.Show("There are no invoices that meet this criteria.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' this code block will generally be the same throughout the application, using subs isn't an option because logged in
            Dim ll_Error As IG_Error = New IG_Error()
            ' Same error record as in the Load handler, tagged with this form's Name so the source
            ' can be found.
            ll_Error.ErrorDate = System.DateTime.Now.ToString()
            ll_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            ll_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            ll_Error.StackTrace = ex.StackTrace
            ll_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ll_Error.InnerException = ex.InnerException.ToString()
            End If
            ll_Error.FormName = Name
            ' call error record again to write error
            ll_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens dues invoices in the Sixty past-due period, following the same flow as the other aging
    ''' handlers.
    ''' </summary>
    Private Sub Label20_Click(sender As Object, e As EventArgs) Handles Label20.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            Dim ll_Invoice As New IG_Invoice()
            Dim ls_Invoices As String = ""

            ' Sixty is passed with dues revenue items; each number is appended as it is read from
            ' the returned sequence.
            For Each invoiceNumber As Integer In ll_Invoice.GetPastDueInvoiceNumbers_AllProfiles(IG_Invoice.PastDuePeriod.Sixty, IG_Invoice.AgingRevenueType.DuesRevenueItems)
                If ls_Invoices = "" Then
                    ls_Invoices = invoiceNumber.ToString()
                Else
                    ls_Invoices += "," & invoiceNumber.ToString()
                End If
            Next

            If ls_Invoices.Trim() <> "" Then
                Dim ll_MainForm As New frmInvoicesMain()
                ll_MainForm.WindowState = FormWindowState.Maximized
                ll_MainForm.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
                ll_MainForm.InvoicesEditMode = frmInvoicesMain.EnumInvoicesEditMode.EditInvoice
                ' The SQL text is set before the form is shown, so the form sees the filter when
                ' it opens.
                ll_MainForm.txtSQLText.Text = "Select * From Invoice Where InvoiceNum in (" & ls_Invoices & ")"
                ll_MainForm.ShowInSelvaTix()
            Else
                MessageBox.Show("There are no invoices that meet this criteria.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' this code block will generally be the same throughout the application, using subs isn't an option because logged in
            Dim ll_Error As IG_Error = New IG_Error()
            ll_Error.ErrorDate = System.DateTime.Now.ToString()
            ll_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            ll_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            ll_Error.StackTrace = ex.StackTrace
            ll_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ll_Error.InnerException = ex.InnerException.ToString()
            End If
            ll_Error.FormName = Name
            ' call error record again to write error
            ll_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens dues invoices in the Ninety past-due period, following the same flow as the other
    ''' aging handlers.
    ''' </summary>
    Private Sub Label19_Click(sender As Object, e As EventArgs) Handles Label19.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            Dim ll_Invoice As New IG_Invoice()
            Dim ls_Invoices As String = ""

            ' Ninety with dues revenue items; the list order follows the order in which IG_Invoice
            ' returns the numbers.
            For Each invoiceNumber As Integer In ll_Invoice.GetPastDueInvoiceNumbers_AllProfiles(IG_Invoice.PastDuePeriod.Ninety, IG_Invoice.AgingRevenueType.DuesRevenueItems)
                If ls_Invoices = "" Then
                    ls_Invoices = invoiceNumber.ToString()
                Else
                    ls_Invoices += "," & invoiceNumber.ToString()
                End If
            Next

            If ls_Invoices.Trim() <> "" Then
                Dim ll_MainForm As New frmInvoicesMain()
                ll_MainForm.WindowState = FormWindowState.Maximized
                ll_MainForm.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
                ll_MainForm.InvoicesEditMode = frmInvoicesMain.EnumInvoicesEditMode.EditInvoice
                ll_MainForm.txtSQLText.Text = "Select * From Invoice Where InvoiceNum in (" & ls_Invoices & ")"
                ll_MainForm.ShowInSelvaTix()
            Else
                MessageBox.Show("There are no invoices that meet this criteria.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' this code block will generally be the same throughout the application, using subs isn't an option because logged in
            Dim ll_Error As IG_Error = New IG_Error()
            ll_Error.ErrorDate = System.DateTime.Now.ToString()
            ll_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            ll_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            ll_Error.StackTrace = ex.StackTrace
            ll_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ll_Error.InnerException = ex.InnerException.ToString()
            End If
            ll_Error.FormName = Name
            ' call error record again to write error
            ll_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' The cursor is reset here rather than inside the Try, so the reset runs whether or not an
        ' exception was caught.
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens dues invoices in the OneHundredTwenty past-due period, the last of the dues aging
    ''' handlers.
    ''' </summary>
    Private Sub Label25_Click(sender As Object, e As EventArgs) Handles Label25.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            Dim ll_Invoice As New IG_Invoice()
            Dim ls_Invoices As String = ""

            ' OneHundredTwenty with dues revenue items.
            For Each invoiceNumber As Integer In ll_Invoice.GetPastDueInvoiceNumbers_AllProfiles(IG_Invoice.PastDuePeriod.OneHundredTwenty, IG_Invoice.AgingRevenueType.DuesRevenueItems)
                If ls_Invoices = "" Then
                    ls_Invoices = invoiceNumber.ToString()
                Else
                    ls_Invoices += "," & invoiceNumber.ToString()
                End If
            Next

            ' Trim has no effect on a list built only from digits and commas; the check is
            ' effectively for an empty string.
            If ls_Invoices.Trim() <> "" Then
                Dim ll_MainForm As New frmInvoicesMain()
                ll_MainForm.WindowState = FormWindowState.Maximized
                ll_MainForm.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
                ll_MainForm.InvoicesEditMode = frmInvoicesMain.EnumInvoicesEditMode.EditInvoice
                ll_MainForm.txtSQLText.Text = "Select * From Invoice Where InvoiceNum in (" & ls_Invoices & ")"
                ll_MainForm.ShowInSelvaTix()
            Else
                MessageBox.Show("There are no invoices that meet this criteria.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' this code block will generally be the same throughout the application, using subs isn't an option because logged in
            Dim ll_Error As IG_Error = New IG_Error()
            ll_Error.ErrorDate = System.DateTime.Now.ToString()
            ll_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            ll_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            ll_Error.StackTrace = ex.StackTrace
            ll_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ll_Error.InnerException = ex.InnerException.ToString()
            End If
            ll_Error.FormName = Name
            ' call error record again to write error
            ll_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens non-dues invoices in the Current past-due period, following the same flow as
    ''' Label22_Click but with non-dues revenue items.
    ''' </summary>
    Private Sub Label11_Click(sender As Object, e As EventArgs) Handles Label11.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            Dim ll_Invoice As New IG_Invoice()
            Dim ls_Invoices As String = ""

            ' From here on the revenue type switches to NonDuesRevenueItems, and the periods
            ' repeat in the same order as the dues handlers.
            For Each invoiceNumber As Integer In ll_Invoice.GetPastDueInvoiceNumbers_AllProfiles(IG_Invoice.PastDuePeriod.Current, IG_Invoice.AgingRevenueType.NonDuesRevenueItems)
                If ls_Invoices = "" Then
                    ls_Invoices = invoiceNumber.ToString()
                Else
                    ls_Invoices += "," & invoiceNumber.ToString()
                End If
            Next

            If ls_Invoices.Trim() <> "" Then
                Dim ll_MainForm As New frmInvoicesMain()
                ll_MainForm.WindowState = FormWindowState.Maximized
                ll_MainForm.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
                ll_MainForm.InvoicesEditMode = frmInvoicesMain.EnumInvoicesEditMode.EditInvoice
                ' Builds the same IN-list query form as the dues handlers; only the collected
                ' numbers differ.
                ll_MainForm.txtSQLText.Text = "Select * From Invoice Where InvoiceNum in (" & ls_Invoices & ")"
                ll_MainForm.ShowInSelvaTix()
            Else
                MessageBox.Show("There are no invoices that meet this criteria.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' this code block will generally be the same throughout the application, using subs isn't an option because logged in
            Dim ll_Error As IG_Error = New IG_Error()
            ll_Error.ErrorDate = System.DateTime.Now.ToString()
            ll_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            ll_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            ll_Error.StackTrace = ex.StackTrace
            ll_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ll_Error.InnerException = ex.InnerException.ToString()
            End If
            ll_Error.FormName = Name
            ' call error record again to write error
            ll_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens non-dues invoices in the Thirty past-due period.
    ''' </summary>
    Private Sub Label14_Click(sender As Object, e As EventArgs) Handles Label14.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            Dim ll_Invoice As New IG_Invoice()
            Dim ls_Invoices As String = ""

            ' Thirty with non-dues revenue items.
            For Each invoiceNumber As Integer In ll_Invoice.GetPastDueInvoiceNumbers_AllProfiles(IG_Invoice.PastDuePeriod.Thirty, IG_Invoice.AgingRevenueType.NonDuesRevenueItems)
                If ls_Invoices = "" Then
                    ls_Invoices = invoiceNumber.ToString()
                Else
                    ls_Invoices += "," & invoiceNumber.ToString()
                End If
            Next

            ' With no numbers collected, the user gets the same "no invoices" message as the other
            ' handlers.
            If ls_Invoices.Trim() <> "" Then
                Dim ll_MainForm As New frmInvoicesMain()
                ll_MainForm.WindowState = FormWindowState.Maximized
                ll_MainForm.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
                ll_MainForm.InvoicesEditMode = frmInvoicesMain.EnumInvoicesEditMode.EditInvoice
                ll_MainForm.txtSQLText.Text = "Select * From Invoice Where InvoiceNum in (" & ls_Invoices & ")"
                ll_MainForm.ShowInSelvaTix()
            Else
                MessageBox.Show("There are no invoices that meet this criteria.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' this code block will generally be the same throughout the application, using subs isn't an option because logged in
            Dim ll_Error As IG_Error = New IG_Error()
            ll_Error.ErrorDate = System.DateTime.Now.ToString()
            ll_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            ll_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            ll_Error.StackTrace = ex.StackTrace
            ll_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ll_Error.InnerException = ex.InnerException.ToString()
            End If
            ll_Error.FormName = Name
            ' call error record again to write error
            ll_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens non-dues invoices in the Sixty past-due period.
    ''' </summary>
    Private Sub Label16_Click(sender As Object, e As EventArgs) Handles Label16.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            Dim ll_Invoice As New IG_Invoice()
            Dim ls_Invoices As String = ""

            ' Sixty with non-dues revenue items.
            For Each invoiceNumber As Integer In ll_Invoice.GetPastDueInvoiceNumbers_AllProfiles(IG_Invoice.PastDuePeriod.Sixty, IG_Invoice.AgingRevenueType.NonDuesRevenueItems)
                If ls_Invoices = "" Then
                    ls_Invoices = invoiceNumber.ToString()
                Else
                    ls_Invoices += "," & invoiceNumber.ToString()
                End If
            Next

            ' A single matching invoice produces a one-element IN list, such as "(101)", which is
            ' still valid SQL.
            If ls_Invoices.Trim() <> "" Then
                Dim ll_MainForm As New frmInvoicesMain()
                ll_MainForm.WindowState = FormWindowState.Maximized
                ll_MainForm.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
                ll_MainForm.InvoicesEditMode = frmInvoicesMain.EnumInvoicesEditMode.EditInvoice
                ll_MainForm.txtSQLText.Text = "Select * From Invoice Where InvoiceNum in (" & ls_Invoices & ")"
                ll_MainForm.ShowInSelvaTix()
            Else
                MessageBox.Show("There are no invoices that meet this criteria.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' this code block will generally be the same throughout the application, using subs isn't an option because logged in
            Dim ll_Error As IG_Error = New IG_Error()
            ll_Error.ErrorDate = System.DateTime.Now.ToString()
            ll_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            ll_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            ll_Error.StackTrace = ex.StackTrace
            ll_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ll_Error.InnerException = ex.InnerException.ToString()
            End If
            ll_Error.FormName = Name
            ' call error record again to write error
            ll_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens non-dues invoices in the Ninety past-due period.
    ''' </summary>
    Private Sub Label18_Click(sender As Object, e As EventArgs) Handles Label18.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            Dim ll_Invoice As New IG_Invoice()
            Dim ls_Invoices As String = ""

            ' Ninety with non-dues revenue items.
            For Each invoiceNumber As Integer In ll_Invoice.GetPastDueInvoiceNumbers_AllProfiles(IG_Invoice.PastDuePeriod.Ninety, IG_Invoice.AgingRevenueType.NonDuesRevenueItems)
                If ls_Invoices = "" Then
                    ls_Invoices = invoiceNumber.ToString()
                Else
                    ls_Invoices += "," & invoiceNumber.ToString()
                End If
            Next

            If ls_Invoices.Trim() <> "" Then
                Dim ll_MainForm As New frmInvoicesMain()
                ll_MainForm.WindowState = FormWindowState.Maximized
                ll_MainForm.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
                ll_MainForm.InvoicesEditMode = frmInvoicesMain.EnumInvoicesEditMode.EditInvoice
                ll_MainForm.txtSQLText.Text = "Select * From Invoice Where InvoiceNum in (" & ls_Invoices & ")"
                ll_MainForm.ShowInSelvaTix()
            Else
                MessageBox.Show("There are no invoices that meet this criteria.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' this code block will generally be the same throughout the application, using subs isn't an option because logged in
            Dim ll_Error As IG_Error = New IG_Error()
            ll_Error.ErrorDate = System.DateTime.Now.ToString()
            ll_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            ll_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            ll_Error.StackTrace = ex.StackTrace
            ll_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ll_Error.InnerException = ex.InnerException.ToString()
            End If
            ll_Error.FormName = Name
            ' call error record again to write error
            ll_Error.RecordError()
            ' Errors are shown to the user and recorded, and the dashboard stays open.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens non-dues invoices in the OneHundredTwenty past-due period, the last of the non-dues
    ''' aging handlers.
    ''' </summary>
    Private Sub Label7_Click(sender As Object, e As EventArgs) Handles Label7.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            Dim ll_Invoice As New IG_Invoice()
            Dim ls_Invoices As String = ""

            ' OneHundredTwenty with non-dues revenue items.
            For Each invoiceNumber As Integer In ll_Invoice.GetPastDueInvoiceNumbers_AllProfiles(IG_Invoice.PastDuePeriod.OneHundredTwenty, IG_Invoice.AgingRevenueType.NonDuesRevenueItems)
                If ls_Invoices = "" Then
                    ls_Invoices = invoiceNumber.ToString()
                Else
                    ls_Invoices += "," & invoiceNumber.ToString()
                End If
            Next

            If ls_Invoices.Trim() <> "" Then
                Dim ll_MainForm As New frmInvoicesMain()
                ll_MainForm.WindowState = FormWindowState.Maximized
                ll_MainForm.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
                ll_MainForm.InvoicesEditMode = frmInvoicesMain.EnumInvoicesEditMode.EditInvoice
                ll_MainForm.txtSQLText.Text = "Select * From Invoice Where InvoiceNum in (" & ls_Invoices & ")"
                ll_MainForm.ShowInSelvaTix()
            Else
                MessageBox.Show("There are no invoices that meet this criteria.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' this code block will generally be the same throughout the application, using subs isn't an option because logged in
            Dim ll_Error As IG_Error = New IG_Error()
            ll_Error.ErrorDate = System.DateTime.Now.ToString()
            ll_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            ll_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            ll_Error.StackTrace = ex.StackTrace
            ll_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ll_Error.InnerException = ex.InnerException.ToString()
            End If
            ll_Error.FormName = Name
            ' call error record again to write error
            ll_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens dues invoices coming due within the next 7 days. They are fetched through the same
    ''' past-due method, using the None7DaysInFuture period.
    ''' </summary>
    Private Sub Label9_Click(sender As Object, e As EventArgs) Handles Label9.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            Dim ll_Invoice As New IG_Invoice()
            Dim ls_Invoices As String = ""

            ' None7DaysInFuture selects upcoming invoices rather than overdue ones; the rest of
            ' the flow matches the aging handlers.
            For Each invoiceNumber As Integer In ll_Invoice.GetPastDueInvoiceNumbers_AllProfiles(IG_Invoice.PastDuePeriod.None7DaysInFuture, IG_Invoice.AgingRevenueType.DuesRevenueItems)
                If ls_Invoices = "" Then
                    ls_Invoices = invoiceNumber.ToString()
                Else
                    ls_Invoices += "," & invoiceNumber.ToString()
                End If
            Next

            ' An empty result here means no dues invoice falls in the 7-day window.
            If ls_Invoices.Trim() <> "" Then
                Dim ll_MainForm As New frmInvoicesMain()
                ll_MainForm.WindowState = FormWindowState.Maximized
                ll_MainForm.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
                ll_MainForm.InvoicesEditMode = frmInvoicesMain.EnumInvoicesEditMode.EditInvoice
                ll_MainForm.txtSQLText.Text = "Select * From Invoice Where InvoiceNum in (" & ls_Invoices & ")"
                ll_MainForm.ShowInSelvaTix()
            Else
                MessageBox.Show("There are no invoices that meet this criteria.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' this code block will generally be the same throughout the application, using subs isn't an option because logged in
            Dim ll_Error As IG_Error = New IG_Error()
            ll_Error.ErrorDate = System.DateTime.Now.ToString()
            ll_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            ll_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            ll_Error.StackTrace = ex.StackTrace
            ll_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ll_Error.InnerException = ex.InnerException.ToString()
            End If
            ll_Error.FormName = Name
            ' call error record again to write error
            ll_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens dues invoices coming due within 14 days, using the None14DaysInFuture period.
    ''' </summary>
    Private Sub Label8_Click(sender As Object, e As EventArgs) Handles Label8.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            Dim ll_Invoice As New IG_Invoice()
            Dim ls_Invoices As String = ""

            ' None14DaysInFuture with dues revenue items.
            For Each invoiceNumber As Integer In ll_Invoice.GetPastDueInvoiceNumbers_AllProfiles(IG_Invoice.PastDuePeriod.None14DaysInFuture, IG_Invoice.AgingRevenueType.DuesRevenueItems)
                If ls_Invoices = "" Then
                    ls_Invoices = invoiceNumber.ToString()
                Else
                    ls_Invoices += "," & invoiceNumber.ToString()
                End If
            Next

            If ls_Invoices.Trim() <> "" Then
                Dim ll_MainForm As New frmInvoicesMain()
                ll_MainForm.WindowState = FormWindowState.Maximized
                ll_MainForm.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
                ll_MainForm.InvoicesEditMode = frmInvoicesMain.EnumInvoicesEditMode.EditInvoice
                ll_MainForm.txtSQLText.Text = "Select * From Invoice Where InvoiceNum in (" & ls_Invoices & ")"
                ll_MainForm.ShowInSelvaTix()
            Else
                MessageBox.Show("There are no invoices that meet this criteria.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' this code block will generally be the same throughout the application, using subs isn't an option because logged in
            Dim ll_Error As IG_Error = New IG_Error()
            ll_Error.ErrorDate = System.DateTime.Now.ToString()
            ll_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            ll_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            ll_Error.StackTrace = ex.StackTrace
            ll_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ll_Error.InnerException = ex.InnerException.ToString()
            End If
            ll_Error.FormName = Name
            ' call error record again to write error
            ll_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens dues invoices coming due within 30 days, using the None30DaysInFuture period.
    ''' </summary>
    Private Sub Label6_Click(sender As Object, e As EventArgs) Handles Label6.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            Dim ll_Invoice As New IG_Invoice()
            Dim ls_Invoices As String = ""

            ' None30DaysInFuture with dues revenue items.
            For Each invoiceNumber As Integer In ll_Invoice.GetPastDueInvoiceNumbers_AllProfiles(IG_Invoice.PastDuePeriod.None30DaysInFuture, IG_Invoice.AgingRevenueType.DuesRevenueItems)
                If ls_Invoices = "" Then
                    ls_Invoices = invoiceNumber.ToString()
                Else
                    ls_Invoices += "," & invoiceNumber.ToString()
                End If
            Next

            If ls_Invoices.Trim() <> "" Then
                Dim ll_MainForm As New frmInvoicesMain()
                ll_MainForm.WindowState = FormWindowState.Maximized
                ll_MainForm.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
                ll_MainForm.InvoicesEditMode = frmInvoicesMain.EnumInvoicesEditMode.EditInvoice
                ll_MainForm.txtSQLText.Text = "Select * From Invoice Where InvoiceNum in (" & ls_Invoices & ")"
                ll_MainForm.ShowInSelvaTix()
            Else
                MessageBox.Show("There are no invoices that meet this criteria.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' this code block will generally be the same throughout the application, using subs isn't an option because logged in
            Dim ll_Error As IG_Error = New IG_Error()
            ll_Error.ErrorDate = System.DateTime.Now.ToString()
            ll_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            ll_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            ll_Error.StackTrace = ex.StackTrace
            ll_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ll_Error.InnerException = ex.InnerException.ToString()
            End If
            ll_Error.FormName = Name
            ' call error record again to write error
            ll_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens dues invoices coming due within 60 days, using the None60DaysInFuture period.
    ''' </summary>
    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            Dim ll_Invoice As New IG_Invoice()
            Dim ls_Invoices As String = ""

            ' None60DaysInFuture with dues revenue items; the string concatenation grows with the
            ' number of matching invoices.
            For Each invoiceNumber As Integer In ll_Invoice.GetPastDueInvoiceNumbers_AllProfiles(IG_Invoice.PastDuePeriod.None60DaysInFuture, IG_Invoice.AgingRevenueType.DuesRevenueItems)
                If ls_Invoices = "" Then
                    ls_Invoices = invoiceNumber.ToString()
                Else
                    ls_Invoices += "," & invoiceNumber.ToString()
                End If
            Next

            If ls_Invoices.Trim() <> "" Then
                Dim ll_MainForm As New frmInvoicesMain()
                ll_MainForm.WindowState = FormWindowState.Maximized
                ll_MainForm.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
                ll_MainForm.InvoicesEditMode = frmInvoicesMain.EnumInvoicesEditMode.EditInvoice
                ll_MainForm.txtSQLText.Text = "Select * From Invoice Where InvoiceNum in (" & ls_Invoices & ")"
                ll_MainForm.ShowInSelvaTix()
            Else
                MessageBox.Show("There are no invoices that meet this criteria.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' this code block will generally be the same throughout the application, using subs isn't an option because logged in
            Dim ll_Error As IG_Error = New IG_Error()
            ll_Error.ErrorDate = System.DateTime.Now.ToString()
            ll_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            ll_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            ll_Error.StackTrace = ex.StackTrace
            ll_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ll_Error.InnerException = ex.InnerException.ToString()
            End If
            ll_Error.FormName = Name
            ' call error record again to write error
            ll_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens non-dues invoices coming due within 7 days, using the None7DaysInFuture period.
    ''' </summary>
    Private Sub Label15_Click(sender As Object, e As EventArgs) Handles Label15.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            Dim ll_Invoice As New IG_Invoice()
            Dim ls_Invoices As String = ""

            ' None7DaysInFuture with non-dues revenue items.
            For Each invoiceNumber As Integer In ll_Invoice.GetPastDueInvoiceNumbers_AllProfiles(IG_Invoice.PastDuePeriod.None7DaysInFuture, IG_Invoice.AgingRevenueType.NonDuesRevenueItems)
                If ls_Invoices = "" Then
                    ls_Invoices = invoiceNumber.ToString()
                Else
                    ls_Invoices += "," & invoiceNumber.ToString()
                End If
            Next

            If ls_Invoices.Trim() <> "" Then
                Dim ll_MainForm As New frmInvoicesMain()
                ll_MainForm.WindowState = FormWindowState.Maximized
                ll_MainForm.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
                ll_MainForm.InvoicesEditMode = frmInvoicesMain.EnumInvoicesEditMode.EditInvoice
                ll_MainForm.txtSQLText.Text = "Select * From Invoice Where InvoiceNum in (" & ls_Invoices & ")"
                ll_MainForm.ShowInSelvaTix()
            Else
                MessageBox.Show("There are no invoices that meet this criteria.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' this code block will generally be the same throughout the application, using subs isn't an option because logged in
            Dim ll_Error As IG_Error = New IG_Error()
            ll_Error.ErrorDate = System.DateTime.Now.ToString()
            ll_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            ll_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            ll_Error.StackTrace = ex.StackTrace
            ll_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ll_Error.InnerException = ex.InnerException.ToString()
            End If
            ll_Error.FormName = Name
            ' call error record again to write error
            ll_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens non-dues invoices coming due within 14 days, using the None14DaysInFuture period.
    ''' </summary>
    Private Sub Label13_Click(sender As Object, e As EventArgs) Handles Label13.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            Dim ll_Invoice As New IG_Invoice()
            Dim ls_Invoices As String = ""

            ' None14DaysInFuture with non-dues revenue items.
            For Each invoiceNumber As Integer In ll_Invoice.GetPastDueInvoiceNumbers_AllProfiles(IG_Invoice.PastDuePeriod.None14DaysInFuture, IG_Invoice.AgingRevenueType.NonDuesRevenueItems)
                If ls_Invoices = "" Then
                    ls_Invoices = invoiceNumber.ToString()
                Else
                    ls_Invoices += "," & invoiceNumber.ToString()
                End If
            Next

            If ls_Invoices.Trim() <> "" Then
                Dim ll_MainForm As New frmInvoicesMain()
                ll_MainForm.WindowState = FormWindowState.Maximized
                ll_MainForm.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
                ll_MainForm.InvoicesEditMode = frmInvoicesMain.EnumInvoicesEditMode.EditInvoice
                ll_MainForm.txtSQLText.Text = "Select * From Invoice Where InvoiceNum in (" & ls_Invoices & ")"
                ll_MainForm.ShowInSelvaTix()
            Else
                MessageBox.Show("There are no invoices that meet this criteria.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' this code block will generally be the same throughout the application, using subs isn't an option because logged in
            Dim ll_Error As IG_Error = New IG_Error()
            ll_Error.ErrorDate = System.DateTime.Now.ToString()
            ll_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            ll_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            ll_Error.StackTrace = ex.StackTrace
            ll_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ll_Error.InnerException = ex.InnerException.ToString()
            End If
            ll_Error.FormName = Name
            ' call error record again to write error
            ll_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens non-dues invoices coming due within 30 days, using the None30DaysInFuture period.
    ''' </summary>
    Private Sub Label12_Click(sender As Object, e As EventArgs) Handles Label12.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            Dim ll_Invoice As New IG_Invoice()
            Dim ls_Invoices As String = ""

            ' None30DaysInFuture with non-dues revenue items.
            For Each invoiceNumber As Integer In ll_Invoice.GetPastDueInvoiceNumbers_AllProfiles(IG_Invoice.PastDuePeriod.None30DaysInFuture, IG_Invoice.AgingRevenueType.NonDuesRevenueItems)
                If ls_Invoices = "" Then
                    ls_Invoices = invoiceNumber.ToString()
                Else
                    ls_Invoices += "," & invoiceNumber.ToString()
                End If
            Next

            If ls_Invoices.Trim() <> "" Then
                Dim ll_MainForm As New frmInvoicesMain()
                ll_MainForm.WindowState = FormWindowState.Maximized
                ll_MainForm.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
                ll_MainForm.InvoicesEditMode = frmInvoicesMain.EnumInvoicesEditMode.EditInvoice
                ll_MainForm.txtSQLText.Text = "Select * From Invoice Where InvoiceNum in (" & ls_Invoices & ")"
                ll_MainForm.ShowInSelvaTix()
            Else
                MessageBox.Show("There are no invoices that meet this criteria.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' this code block will generally be the same throughout the application, using subs isn't an option because logged in
            Dim ll_Error As IG_Error = New IG_Error()
            ll_Error.ErrorDate = System.DateTime.Now.ToString()
            ll_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            ll_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            ll_Error.StackTrace = ex.StackTrace
            ll_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ll_Error.InnerException = ex.InnerException.ToString()
            End If
            ll_Error.FormName = Name
            ' call error record again to write error
            ll_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens non-dues invoices coming due within 60 days, the last of the eighteen click handlers.
    ''' </summary>
    Private Sub Label10_Click(sender As Object, e As EventArgs) Handles Label10.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            Dim ll_Invoice As New IG_Invoice()
            Dim ls_Invoices As String = ""

            ' None60DaysInFuture with non-dues revenue items.
            For Each invoiceNumber As Integer In ll_Invoice.GetPastDueInvoiceNumbers_AllProfiles(IG_Invoice.PastDuePeriod.None60DaysInFuture, IG_Invoice.AgingRevenueType.NonDuesRevenueItems)
                If ls_Invoices = "" Then
                    ls_Invoices = invoiceNumber.ToString()
                Else
                    ls_Invoices += "," & invoiceNumber.ToString()
                End If
            Next

            If ls_Invoices.Trim() <> "" Then
                Dim ll_MainForm As New frmInvoicesMain()
                ll_MainForm.WindowState = FormWindowState.Maximized
                ll_MainForm.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
                ll_MainForm.InvoicesEditMode = frmInvoicesMain.EnumInvoicesEditMode.EditInvoice
                ll_MainForm.txtSQLText.Text = "Select * From Invoice Where InvoiceNum in (" & ls_Invoices & ")"
                ll_MainForm.ShowInSelvaTix()
            Else
                MessageBox.Show("There are no invoices that meet this criteria.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' this code block will generally be the same throughout the application, using subs isn't an option because logged in
            Dim ll_Error As IG_Error = New IG_Error()
            ll_Error.ErrorDate = System.DateTime.Now.ToString()
            ll_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username()
            ll_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog()
            ll_Error.StackTrace = ex.StackTrace
            ll_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                ll_Error.InnerException = ex.InnerException.ToString()
            End If
            ll_Error.FormName = Name
            ' call error record again to write error
            ll_Error.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' The normal cursor returns once the invoice form is shown, the message is dismissed, or
        ' the error has been reported.
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

#End Region


End Class
