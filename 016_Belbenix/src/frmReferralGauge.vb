' Shows a referral dashboard for a chosen date range and refreshes it on a timer using Dundas
' gauge and chart controls. Load reads optional dashboard settings, then starts Timer1. Each tick
' starts BackgroundWorker1, whose DoWork runs PopulateDashboards to query totals, fill the top-N
' and "others" chart points into two parallel lists, and refill three datasets. RunWorkerCompleted
' then pushes those values into the labels, gauge and chart. The module fields are the hand-off
' between the worker and the completion handler, and DashBoardSettingID must be set before Load
' for stored settings to apply.
Imports Dundas
Imports Dundas.Gauges.WinControl
Imports Dundas.Charting.WinControl
Imports System.Math
Imports System.data.sqlclient
Imports BelreNo

Public Class frmReferralGauge

    ''' <summary>
    ''' Zero skips the settings lookup in Load and keeps the defaults below; set it through
    ''' DashBoardSettingID before the form is shown.
    ''' </summary>
    Private mint_DashBoardSettingID As Integer = 0
    Private mstr_Title As String = "Referral Executive Dashboard"
    ''' <summary>
    ''' Count of referral types charted one by one; all remaining types are summed into one point
    ''' named by mstr_OthersReferralGroupName.
    ''' </summary>
    Private mint_TopNReferralTypes As Integer = 5
    Private mstr_OthersReferralGroupName As String = "Other Referrals"
    ''' <summary>
    ''' Refresh period in milliseconds, used as Timer1.Interval.
    ''' </summary>
    Private mint_TimerInterval As Integer = 5000
    ''' <summary>
    ''' Both totals are written by PopulateDashboards on the worker and read in RunWorkerCompleted.
    ''' </summary>
    Private mint_TotalReferrals As Integer = 0
    Private mint_TotalMembers As Integer = 0
    ''' <summary>
    ''' The two lists are parallel, so index i in each belongs to the same chart point (label and
    ''' count).
    ''' </summary>
    Private mary_XValues As New ArrayList
    Private mary_YValues As New ArrayList
    Private mbol_IntialLoadComplete As Boolean = False
    ''' <summary>
    ''' Referral type lookup, loaded on the first call to GetReferralCodeDescription and reused on
    ''' every later refresh.
    ''' </summary>
    Private mobj_ReferralTypesDataTable As DataTable

    Private Sub frmReferralGauge_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            Dim objSetUp As New FormSetUp
            objSetUp.ApplyDefaults(Me)

            ' The default range is yesterday through today; the end date is inclusive because
            ' every query compares against end plus one day.
            dteStartDate.Value = Date.Today.AddDays(-1)
            dteEndDate.Value = Date.Today

            ' Settings and timer setup run only while the timer is not already running.
            If Timer1.Enabled = False Then

                If mint_DashBoardSettingID > 0 Then

                    Dim objWC_DashboardSettings As New IG_DashboardSettings
                    mstr_Title = objWC_DashboardSettings.GetDashboardSettingValue("ReferralSummaryTitle", IG_Data.ExpectedType.StringType, mint_DashBoardSettingID).ToString
                    ' This value is read as a string type and converted with CType, so a
                    ' non-numeric stored value throws and lands in the Catch below.
                    mint_TopNReferralTypes = CType(objWC_DashboardSettings.GetDashboardSettingValue("ReferralSummaryTopN", IG_Data.ExpectedType.StringType, mint_DashBoardSettingID), Integer)
                    ' The stored rate is in seconds, so a setting of 10 becomes 10000 ms.
                    mint_TimerInterval = CType(objWC_DashboardSettings.GetDashboardSettingValue("ReferralSummaryDataRefreshRate", IG_Data.ExpectedType.NumberType, mint_DashBoardSettingID), Integer) * 1000
                    mstr_OthersReferralGroupName = objWC_DashboardSettings.GetDashboardSettingValue("ReferralSummaryOthersGroupName", IG_Data.ExpectedType.StringType, mint_DashBoardSettingID).ToString
                    ' Zero values fall back to the defaults. For example, a refresh rate of 0
                    ' gives 0 * 1000 = 0, which becomes 5000.
                    If mint_TopNReferralTypes = 0 Then mint_TopNReferralTypes = 5
                    If mstr_OthersReferralGroupName.Trim = "" Then mstr_OthersReferralGroupName = "Other Referrals"
                    If mint_TimerInterval = 0 Then mint_TimerInterval = 5000

                End If

                Me.Text = mstr_Title
                lblReferralSummaryTitle.Text = mstr_Title

                mbol_IntialLoadComplete = True

                ' No data is loaded until the first tick, so the first figures appear one interval
                ' after the form opens (5 seconds by default).
                Timer1.Interval = mint_TimerInterval
                Timer1.Enabled = True
                Timer1.Start()

            End If

        Catch ex As Exception

            Dim objWC_Error As New IG_Error
            objWC_Error.ErrorDate = Date.Now.ToString
            objWC_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objWC_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objWC_Error.StackTrace = ex.StackTrace
            objWC_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objWC_Error.InnerException = ex.InnerException.ToString
            End If
            objWC_Error.FormName = Me.Name
            objWC_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    Public Property DashBoardSettingID() As Integer
        Get
            Return mint_DashBoardSettingID
        End Get
        Set(ByVal value As Integer)
            mint_DashBoardSettingID = value
        End Set
    End Property

    ''' <summary>
    ''' Runs on the background worker and only gathers data into fields and datasets; the screen is
    ''' updated later in RunWorkerCompleted.
    ''' </summary>
    Private Sub PopulateDashboards()

        Dim string_TotalReferralSQL As String
        Dim string_TopNReferralTypeSQL As String
        Dim string_OtherReferralTypeSQL As String
        Dim obj_IG_Data As IG_Data

        Try

            obj_IG_Data = New IG_Data("")
            obj_IG_Data.SetCommandTimeout(180)

            ' Cleared first so each refresh replaces the chart points instead of appending to
            ' them.
            mary_XValues.Clear()
            mary_YValues.Clear()

            ' Every query uses a half-open window, >= start and < end + 1 day, so the whole end
            ' day counts. For start 5th and end 6th that is >= 5th and < 7th. Dates go in as short
            ' date text for the current culture.
            string_TotalReferralSQL = "Select Sum(ReferralCount) from ReferralSummary Where ProfileID > 0 AND ReferralDate >= '" _
                                                 & dteStartDate.Value.ToShortDateString & "' AND ReferralDate < '" & dteEndDate.Value.AddDays(1).ToShortDateString & "'"

            ' Only rows with a positive ProfileID count toward the total.
            mint_TotalReferrals = CInt(obj_IG_Data.ExecuteScalarCommand(string_TotalReferralSQL,
                                                                        IG_Data.ExpectedType.NumberType, Nothing, Nothing))

            ' Distinct members with a positive ProfileID, used as the divisor for the average per
            ' member.
            mint_TotalMembers = CInt(obj_IG_Data.ExecuteScalarCommand("SELECT Count(Distinct ProfileID) FROM ReferralSummary WHERE ReferralDate >= '" _
                                       & dteStartDate.Value.ToShortDateString & "' and ReferralDate < '" & dteEndDate.Value.AddDays(1).ToShortDateString & "' and ProfileID > 0", IG_Data.ExpectedType.NumberType, Nothing, Nothing))

            ' Unlike the totals, this query has no ProfileID filter. A null ReferralType comes
            ' back as an empty string, and a null sum as 0.
            string_TopNReferralTypeSQL = "Select Top " & mint_TopNReferralTypes.ToString & " ISNULL(ReferralType, ''), ISNULL(Sum(ReferralCount), 0) from ReferralSummary Where ReferralDate >= '" _
                                                         & dteStartDate.Value.ToShortDateString & "' AND ReferralDate < '" & dteEndDate.Value.AddDays(1).ToShortDateString & "' Group By ReferralType"

            ' Returns one row labelled with the group name, summing every type not in the top-N
            ' subquery. Single quotes in the name are doubled so it fits inside the SQL literal.
            string_OtherReferralTypeSQL = "Select '" & mstr_OthersReferralGroupName.Replace("'", "''") & "', ISNULL(Sum(ReferralCount), 0) from ReferralSummary Where ReferralDate >= '" _
                                                     & dteStartDate.Value.ToShortDateString & "' AND ReferralDate < '" & dteEndDate.Value.AddDays(1).ToShortDateString _
                                                     & "' And ReferralType NOT IN(Select Top " & mint_TopNReferralTypes.ToString & " ReferralType from ReferralSummary" _
                                                     & " Where ReferralDate >= '" & dteStartDate.Value.ToShortDateString & "' AND ReferralDate < '" _
                                                     & dteEndDate.Value.AddDays(1).ToShortDateString & "' Group By ReferralType)"

            ' Each type code is turned into its display description before it becomes a chart
            ' label.
            obj_IG_Data.OpenDataReader(string_TopNReferralTypeSQL)
            Do While (obj_IG_Data.DataReader.Read())

                mary_XValues.Add(GetReferralCodeDescription(obj_IG_Data.DataReader.GetString(0)))
                mary_YValues.Add(obj_IG_Data.DataReader.GetInt32(1))

            Loop
            obj_IG_Data.CloseDataReader()

            ' The "others" row is added after the top-N rows, so it is always the last chart
            ' point.
            obj_IG_Data.OpenDataReader(string_OtherReferralTypeSQL)
            Do While (obj_IG_Data.DataReader.Read())

                mary_XValues.Add(obj_IG_Data.DataReader.GetString(0))
                mary_YValues.Add(obj_IG_Data.DataReader.GetInt32(1))

            Loop
            obj_IG_Data.CloseDataReader()

            ' Each grid dataset is refreshed only when it already has a table. Its rows are
            ' cleared first so Fill replaces rather than adds.
            If dsCategorySearches.Tables.Count > 0 Then
                dsCategorySearches.Tables(0).Rows.Clear()
                ' At most 50 categories, each with the sum of TotalListed in the window.
                obj_IG_Data.GetDataAdapter("Select TOP 50 ListingCategory.Category, SUM(CategoryLog.TotalListed) as Count from CategoryLog Inner Join ListingCategory" _
                                         & " ON CategoryLog.CategoryID = ListingCategory.CategoryID" _
                                         & " WHERE DisplayDate >= '" & dteStartDate.Value.ToShortDateString _
                                         & "' AND DisplayDate < '" & dteEndDate.Value.AddDays(1).ToShortDateString & "' Group By ListingCategory.Category ", Nothing, Nothing, CommandType.Text, Nothing).Fill(dsCategorySearches.Tables(0))
            End If

            If dsKeywordSearches.Tables.Count > 0 Then
                dsKeywordSearches.Tables(0).Rows.Clear()
                ' At most 50 keywords ordered by search count, with null searches grouped together
                ' under an empty keyword.
                obj_IG_Data.GetDataAdapter("Select TOP 50 ISNULL(cast(SearchedFor as nvarchar(150)), '') as Keyword, Count(*) as Count From DirectorySearches" _
                                        & " Where SearchDate >= '" & dteStartDate.Value.ToShortDateString _
                                        & "' AND SearchDate < '" & dteEndDate.Value.AddDays(1).ToShortDateString & "' Group By ISNULL(cast(SearchedFor as nvarchar(150)), '') Order By Count(*) DESC", Nothing, Nothing, CommandType.Text, Nothing).Fill(dsKeywordSearches.Tables(0))
            End If

            If dsEventsDisplayed.Tables.Count > 0 Then
                dsEventsDisplayed.Tables(0).Rows.Clear()
                ' Counts referral rows of type 'ED' per event name, most frequent first.
                obj_IG_Data.GetDataAdapter("SELECT EventName, Count(*) As Count FROM ReferralSummary Inner Join EventList ON ReferralSummary.EventID = EventList.EventID WHERE ReferralDate >= '" _
                                         & dteStartDate.Value.ToShortDateString _
                                         & "' and ReferralDate < '" & dteEndDate.Value.AddDays(1).ToShortDateString & "' AND ReferralType = 'ED' Group By EventName Order By Count(*) DESC", Nothing, Nothing, CommandType.Text, Nothing).Fill(dsEventsDisplayed.Tables(0))
            End If

            ' Reached only when every query succeeds.
            obj_IG_Data.Dispose()

        Catch ex As Exception

            ' On any failure the refresh timer stops, so the same error is not repeated on every
            ' tick. Nothing shown here restarts it.
            Timer1.Stop()
            Timer1.Enabled = False

            Dim objWC_Error As New IG_Error
            objWC_Error.ErrorDate = Date.Now.ToString
            objWC_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objWC_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objWC_Error.StackTrace = ex.StackTrace
            objWC_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objWC_Error.InnerException = ex.InnerException.ToString
            End If
            objWC_Error.FormName = Me.Name
            objWC_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Scans the cached referral type rows and compares trimmed codes. If several rows match, the
    ''' last one wins because the loop does not exit early.
    ''' </summary>
    Public Function GetReferralCodeDescription(ByVal Code As String) As String

        Dim objReferralTypeDataRow As DataRow
        Dim objWC_ReferralType As IG_ReferralType

        GetReferralCodeDescription = ""

        Try

            ' Loaded on the first call only; later calls reuse the same table.
            If mobj_ReferralTypesDataTable Is Nothing Then
                objWC_ReferralType = New IG_ReferralType()
                mobj_ReferralTypesDataTable = objWC_ReferralType.GetSystemReferralTypesDataTable()
            End If

            For Each objReferralTypeDataRow In mobj_ReferralTypesDataTable.Rows

                If objReferralTypeDataRow.Item("ReferralType").ToString.Trim = Code.Trim Then

                    GetReferralCodeDescription = objReferralTypeDataRow.Item("Descr").ToString.Trim

                End If

            Next

            ' An unknown code, or one whose description is blank, falls back to the code itself.
            ' For example, "XY" with no matching row returns "XY".
            If GetReferralCodeDescription = "" Then GetReferralCodeDescription = Code

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try

            ' A tick is skipped while the previous refresh is still running, so a slow query never
            ' overlaps the next one.
            If BackgroundWorker1.IsBusy = False Then
                lblLoading.Visible = True
                ProgressBar1.Enabled = True
                ProgressBar1.Visible = True
                BackgroundWorker1.RunWorkerAsync()
            End If

        Catch ex As Exception

            Dim objWC_Error As New IG_Error
            objWC_Error.ErrorDate = Date.Now.ToString
            objWC_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objWC_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objWC_Error.StackTrace = ex.StackTrace
            objWC_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objWC_Error.InnerException = ex.InnerException.ToString
            End If
            objWC_Error.FormName = Me.Name
            objWC_Error.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Try
            ' PopulateDashboards catches its own errors, so normally nothing reaches this handler.
            PopulateDashboards()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Try
            lblLoading.Visible = False
            ProgressBar1.Enabled = False
            ProgressBar1.Visible = False

            lblMemberReferrals.Text = mint_TotalReferrals.ToString
            ' The pointer shows the total referrals computed by the last worker run.
            gaugeLinear1.LinearGauges(0).Pointers(0).Value = mint_TotalReferrals
            Dim minute As Int32 = 0
            ' When the total reaches or passes the scale maximum, the scale becomes 0 to three
            ' times the total. For example, a total of 400 against a maximum of 300 gives 0..1200.
            ' The scale never shrinks again.
            Dim UperRange As Int32 = mint_TotalReferrals * 3
            If gaugeLinear1.LinearGauges(0).Scales(0).Maximum <= mint_TotalReferrals Then
                gaugeLinear1.LinearGauges(0).Scales(0).Minimum = minute
                gaugeLinear1.LinearGauges(0).Scales(0).Maximum = UperRange
            End If
            If mint_TotalMembers > 0 Then
                ' The average per member is rounded to a whole number with Math.Round's default
                ' banker's rounding. For example, 250 / 40 = 6.25 gives 6, and 6.5 also gives 6.
                lblAverageReferrals.Text = Math.Round(CDbl(mint_TotalReferrals) / CDbl(mint_TotalMembers), 0).ToString
            Else
                lblAverageReferrals.Text = "0"
            End If

            If mint_TotalReferrals > 0 Then
                ' The day count is inclusive: start 5th and end 6th give 1 + 1 = 2 days, so 30
                ' referrals show as 15 per day.
                Dim DateRangeDouble As Double = dteEndDate.Value.Subtract(dteStartDate.Value).TotalDays + 1
                lblReferralsPerDay.Text = Math.Round(mint_TotalReferrals / DateRangeDouble, 0).ToString
            Else
                lblReferralsPerDay.Text = "0"
            End If

            ' The chart is rebound only when there are points; otherwise it keeps showing the
            ' previous refresh's data.
            If mary_XValues.Count > 0 Then
                chartReferrals.Series(0).SmartLabels.Enabled = True
                chartReferrals.Series(0).SmartLabels.AllowOutsidePlotArea = LabelOutsidePlotAreaStyle.Partial
                chartReferrals.Series(0).Points.DataBindXY(mary_XValues, mary_YValues)
            End If

        Catch ex As Exception

            Throw ex

        End Try

    End Sub
End Class
