' A form that builds a month-by-month revenue recognition grid from RevenueRecognition_View. Load
' fills the start, as-of and end year lists with a span of years around today and defaults the
' period to twelve months back through twelve months ahead. It also binds the revenue item list
' that GetData reads. GetData removes the month columns left by the previous run and builds
' filters from the invoice box, the checkboxes and the selected items. It then adds one Double
' column per month, fills the table, computes each row's recognized and unrecognized totals and
' per-month amounts, and rebinds dgRevenue.
Partial Public Class frmRevenueRecognition
    Inherits WC_WindowsForm

    Private Sub frmRevenueRecognition_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' Gives the grid ContextMenu1 as its right-click menu.
            dgRevenue.ContextMenu = Me.ContextMenu1

            Dim dtDates As Date = Date.Today

            ' For a current year Y the loop adds Y-5 through Y+5, eleven entries, to each of the
            ' three year lists.
            dtDates = dtDates.AddYears(-5)
            For integCount As Integer = dtDates.Year To Date.Today.AddYears(5).Year
                ddStartYear.Items.Add(integCount.ToString)
                ddAsOfYear.Items.Add(integCount.ToString)
                ddEndYear.Items.Add(integCount.ToString)
            Next

            ' SelectedIndex is zero-based, so the 1-based month is reduced by one. Taking month
            ' and year from the same AddMonths(-12) date keeps them consistent, so in January the
            ' start is January of the previous year.
            ddStartMonth.SelectedIndex = Date.Today.AddMonths(-12).Month - 1
            ' The year is always one of the eleven added above, so setting Text picks a matching
            ' entry.
            ddStartYear.Text = Date.Today.AddMonths(-12).Year.ToString

            ddAsOfMonth.SelectedIndex = Date.Today.Month - 1
            ddAsOfYear.Text = Date.Today.Year.ToString

            ddEndMonth.SelectedIndex = Date.Today.AddMonths(12).Month - 1
            ddEndYear.Text = Date.Today.AddMonths(12).Year.ToString

            Dim objFormSetup As New FormSetUp()
            objFormSetup.ApplyDefaults(Me)

            Dim objItem = New IG_RevenueItem()
            ' GetData reads the ItemNum field from each selected row directly, not through
            ' ValueMember.
            lstRevenueItems.DataSource = objItem.GetActiveRevenueItems(False, 0)
            lstRevenueItems.DisplayMember = "ItemName"
            lstRevenueItems.ValueMember = "ItemNum"
        Catch ex As Exception

            ' Load logs the failure and shows the message but does not rethrow, so the form still
            ' opens.
            Dim objError As New IG_Error

            With objError
                .ErrorDate = Date.Now.ToString
                .UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
                .DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
                .StackTrace = ex.StackTrace
                .ErrorMessage = ex.Message
                ' The inner exception text is recorded only when one exists.
                If Not ex.InnerException Is Nothing Then .InnerException = ex.InnerException.ToString
                .FormName = Me.Name

                .RecordError()
            End With

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try
    End Sub

    Private Sub GetData(ByVal ReportAsOfDate As DateTime, ByVal CalculateFromDate As DateTime, ByVal CalculateToDate As DateTime)
        Try
            ' Unbinds the grid before its columns are removed and rebuilt.
            dgRevenue.DataSource = Nothing
            dgRevenue.DataMember = ""

            ' Indices are gathered first and removed afterwards, because a collection cannot be
            ' changed while For Each walks it.
            Dim arrDeletedColumns As New ArrayList

            Dim intPreviousYears As Integer = 0

            ' Find columns containing previous years' data and remove columns
            For Each objColumn As Xceed.Grid.Column In dgRevenue.Columns
                ' Month columns are named "Mon YYYY". For example, "Jan 2023" splits into two
                ' parts and "2023" parses, so it is removed, while a one-word field such as
                ' "Amount" is kept.
                If objColumn.FieldName.Split(" ".ToCharArray()).Length = 2 Then
                    If Integer.TryParse(objColumn.FieldName.Split(" ".ToCharArray())(1), intPreviousYears) Then
                        arrDeletedColumns.Add(objColumn.Index)
                    End If
                End If
            Next
            Dim intDeletedCount As Integer = 0
            For Each intColumnIndex As Integer In arrDeletedColumns
                ' Each removal shifts the following columns down by one, so subtracting the count
                ' already removed hits the intended column: collected indices 5, 6, 7 become
                ' RemoveAt(5) three times.
                dgRevenue.Columns.RemoveAt(intColumnIndex - intDeletedCount)
                intDeletedCount += 1
            Next


            Dim dtRevenueRecognition As New DataTable
            ' Clone copies only the schema of the dataset table, with no rows. The month columns
            ' are added to this copy.
            dtRevenueRecognition = DsRevenueRecognition1.Tables(0).Clone

            Dim objData As New IG_Data("")

            Dim strDeferredOnlyValues As String = ""
            Dim strItemNums As String = ""
            Dim strInvoiceNumbers As String = ""
            Dim strPostSearch As String = ""

            If txtInvoiceNumbers.Text.Trim <> "" Then
                Dim lstInvoiceNumbers As New List(Of String)
                ' Blank entries are skipped, so "12, ,34" yields 12 and 34. Any non-numeric entry
                ' aborts with a message, and each number is written back from the parsed Long, so
                ' "007" becomes 7.
                For Each strInvoiceNumber As String In txtInvoiceNumbers.Text.Split(","c)
                    If strInvoiceNumber.Trim = "" Then Continue For
                    Dim lngInvoiceNumber As Long
                    If Not Long.TryParse(strInvoiceNumber.Trim, lngInvoiceNumber) Then
                        Throw New Exception("Please enter invoice numbers separated by commas.")
                    End If
                    lstInvoiceNumbers.Add(lngInvoiceNumber.ToString)
                Next
                strInvoiceNumbers = " AND InvoiceLineItem_InvoiceNum in (" & String.Join(", ", lstInvoiceNumbers) & ")"
            End If

            If chkDeferredRevOnly.Checked Then
                strDeferredOnlyValues = " AND RevenueItems_DeferredRevenue = 1 "
            End If

            If chkPostedTransactionsOnly.Checked Then
                strPostSearch = " AND Posted = 1 "
            End If

            ' With Select All checked, no item filter is added. Otherwise at least one item must
            ' be selected.
            If Not chkSelectAll.Checked Then
                If lstRevenueItems.SelectedItems.Count = 0 Then
                    Throw New Exception("Please select a revenue item.")
                Else

                    For Each rowSelected As DataRowView In lstRevenueItems.SelectedItems
                        If strItemNums = "" Then

                            ' Builds the list piece by piece: " AND InvoiceLineItem_ItemNum in
                            ' (3", then ", 5", then the closing ")".
                            strItemNums = " AND InvoiceLineItem_ItemNum in (" & rowSelected.Item("ItemNum").ToString

                        Else
                            strItemNums = strItemNums & ", " & rowSelected.Item("ItemNum").ToString
                        End If
                    Next
                    strItemNums = strItemNums + ")"
                End If
            End If

            Dim strSQL As String
            Dim intNumberOfMonths As Integer
            ' Rows qualify when the service period starts on or after the from-date and before the
            ' day after the to-date, so any time on the to-date is still included.
            strSQL = "Select * From RevenueRecognition_View Where ServicePeriod_StartPeriod < DATEADD(DAY, 1, '" & CalculateToDate.ToShortDateString & "') AND ServicePeriod_StartPeriod >= '" & CalculateFromDate.ToShortDateString & "' " & strDeferredOnlyValues & strItemNums & strInvoiceNumbers & strPostSearch

            ' DateDiff counts month boundaries and ignores the day, so March 31 to May 1 gives 2,
            ' plus one for three columns: Mar, Apr, May.
            intNumberOfMonths = 1 + CInt(DateDiff(DateInterval.Month, CalculateFromDate, CalculateToDate))

            Dim arrColumns As New ArrayList()

            For intMonthColumn As Integer = 0 To intNumberOfMonths - 1
                Dim dt As Date = CalculateFromDate.AddMonths(intMonthColumn)
                Dim strMonthName As String = MonthName(dt.Month, True)
                Dim strYear As String = dt.Year.ToString
                Dim strColumnName As String = strMonthName & " " & strYear

                ' These "Mon YYYY" names are what the removal loop at the top recognizes on the
                ' next call.
                Dim NewDataColumn As New System.Data.DataColumn(strColumnName, GetType(Double))
                dtRevenueRecognition.Columns.Add(NewDataColumn)
            Next

            ' The month columns are not in the query result, so they stay empty until the loop
            ' below fills them.
            objData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(dtRevenueRecognition)


            dgRevenue.DataSource = dtRevenueRecognition

            'Change statistics function for revenue groups to average
            Dim intSummaryColumn As Integer = 0
            ' Uses the same two-part name test as the column removal to pick out the month cells,
            ' in both summary rows.
            For Each dgCell As Xceed.Grid.SummaryCell In SummaryRow1.Cells
                If dgCell.StatFieldName.Split(" ".ToCharArray()).Length = 2 Then
                    If Integer.TryParse(dgCell.StatFieldName.Split(" ".ToCharArray())(1), intPreviousYears) Then
                        dgCell.StatFunction = 4
                    End If
                End If
                intSummaryColumn += 1
            Next
            intSummaryColumn = 0
            For Each dgCell As Xceed.Grid.SummaryCell In SummaryRow2.Cells
                If dgCell.StatFieldName.Split(" ".ToCharArray()).Length = 2 Then
                    If Integer.TryParse(dgCell.StatFieldName.Split(" ".ToCharArray())(1), intPreviousYears) Then
                        dgCell.StatFunction = 4
                    End If
                End If
                intSummaryColumn += 1
            Next


            '1st, assign the TotalRecognized amount for each invoice line item
            For Each RevenueRow As DataRow In dtRevenueRecognition.Rows

                ' Converting to a short date string and back drops the time, so the comparisons
                ' below work on dates only.
                Dim dtStartDate As Date = CDate(CDate(RevenueRow.Item("ServicePeriod_StartPeriod")).ToShortDateString)
                Dim dtEndDate As Date = CDate(CDate(RevenueRow.Item("ServicePeriod_EndPeriod")).ToShortDateString)
                Dim dblAmount As Double = RevenueRow.Item("Amount")
                Dim dblMonthlyRecognizedAmount As Double = RevenueRow.Item("MonthlyDeferredRecognizedAmount")
                ' Negative when the service period starts in a month after the as-of month.
                Dim intMonthDiff_DeferredRev As Integer = DateDiff(DateInterval.Month, dtStartDate, ReportAsOfDate)
                Dim intMonthDiff_InvLines As Integer = DateDiff(DateInterval.Month, ReportAsOfDate, dtEndDate)
                Dim dblFirstMonthRecognizedAmount As Double = RevenueRow.Item("FirstMonthRecognizedAmount")
                ' Month boundaries between start and end, used below to size the final month's
                ' remainder.
                Dim intNumberOfRevenueRecognitionMonths As Integer = DateDiff(DateInterval.Month, dtStartDate, dtEndDate)
                Dim blnIsAdjustment As Boolean = False

                If RevenueRow.Item("TranType").ToString.ToUpper = "ADJUSTMENT" Then
                    blnIsAdjustment = True
                End If

                'next, if this is a multi month recognition item, compute recognize and unrecognize amount.
                'ff w/o month recognition, the recognized amount is the total amount.
                'We will base the recognized amount on the last line in the set.

                If dtEndDate <= ReportAsOfDate Then
                    ' A line whose service period has ended by the as-of date counts as fully
                    ' recognized.
                    RevenueRow.Item("RecognizedAmount") = dblAmount
                    RevenueRow.Item("UnrecognizedAmount") = 0
                Else
                    Select Case intMonthDiff_DeferredRev
                        Case Is < 0
                            ' Service has not yet started as of the report date, so the whole
                            ' amount is unrecognized.
                            RevenueRow.Item("RecognizedAmount") = 0
                            RevenueRow.Item("UnrecognizedAmount") = dblAmount
                        Case Is >= 0
                            If CBool(RevenueRow.Item("RevenueItems_DeferredRevenue")) Then

                                ' Example: Amount 1200, first month 100, monthly 100, started
                                ' three months before the as-of month. That gives 100 * 3 + 100 =
                                ' 400 recognized and 800 unrecognized.
                                Dim testRecognizableAmount = dblMonthlyRecognizedAmount * intMonthDiff_DeferredRev + dblFirstMonthRecognizedAmount
                                RevenueRow.Item("RecognizedAmount") = testRecognizableAmount

                                RevenueRow.Item("UnrecognizedAmount") = dblAmount - testRecognizableAmount

                            Else
                                ' A non-deferred item that has started is recognized in full.
                                RevenueRow.Item("RecognizedAmount") = dblAmount
                                RevenueRow.Item("UnrecognizedAmount") = 0
                            End If

                    End Select
                End If

                For intMonthColumn As Integer = 0 To intNumberOfMonths - 1
                    Dim dt As Date = CalculateFromDate.AddMonths(intMonthColumn)
                    Dim dtInvoiceLineRecognitionStartPeriod As Date
                    Dim dtInvoiceLineRecognitionEndPeriod As Date
                    ' Widens the service period to whole months: a start of the 15th becomes the
                    ' 1st, and an end of the 10th becomes that month's last day.
                    dtInvoiceLineRecognitionStartPeriod = CDate(dtStartDate.Month.ToString & "/1/" & dtStartDate.Year.ToString)
                    dtInvoiceLineRecognitionEndPeriod = CDate(dtEndDate.Month.ToString & "/" & DateTime.DaysInMonth(dtEndDate.Year, dtEndDate.Month) & "/" & dtEndDate.Year.ToString)

                    Dim strMonthName As String = MonthName(dt.Month, True)
                    Dim strYear As String = dt.Year.ToString
                    Dim strColumnName As String = strMonthName & " " & strYear
                    ' The currency format is set on every month column; this repeats for each row.
                    dgRevenue.Columns.Item(strColumnName).FormatSpecifier = "c"

                    'If Deferred Revenue Line
                    If CBool(RevenueRow.Item("RevenueItems_DeferredRevenue")) Then
                        'first, check to see if this is part of the recognition schedule
                        If dt >= dtInvoiceLineRecognitionStartPeriod And dt <= dtInvoiceLineRecognitionEndPeriod Then

                            'check if this is first month
                            If dt.Month = dtInvoiceLineRecognitionStartPeriod.Month And dt.Year = dtInvoiceLineRecognitionStartPeriod.Year Then
                                ' The start month of the schedule always takes the first-month
                                ' amount, even when start and end share a month.
                                RevenueRow.Item(strColumnName) = dblFirstMonthRecognizedAmount

                            Else 'This is recognizable amount
                                'check if this is the last month
                                If dt.Month = dtInvoiceLineRecognitionEndPeriod.Month And dt.Year = dtInvoiceLineRecognitionEndPeriod.Year Then
                                    If intNumberOfRevenueRecognitionMonths < 2 Then
                                        ' With only one month boundary between start and end, the
                                        ' last month takes whatever the first month left.
                                        RevenueRow.Item(strColumnName) = dblAmount - dblFirstMonthRecognizedAmount
                                    Else
                                        ' The last month takes the remainder, so the columns add
                                        ' up to Amount. Example: Jan to Dec gives 11, so Amount
                                        ' 1200, first 100, monthly 100 yields 1200 - (100 + 10 *
                                        ' 100) = 100, after Feb to Nov at 100 each.
                                        RevenueRow.Item(strColumnName) = dblAmount - (dblFirstMonthRecognizedAmount + (intNumberOfRevenueRecognitionMonths - 1) * dblMonthlyRecognizedAmount)
                                    End If
                                Else
                                    RevenueRow.Item(strColumnName) = dblMonthlyRecognizedAmount
                                End If
                            End If
                        Else
                            ' Months outside the widened service period get zero.
                            RevenueRow.Item(strColumnName) = 0
                        End If
                    Else ' only do this for non-deferred revenue items

                        ' A non-deferred line puts its first-month amount in its start month and
                        ' zero in every other month.
                        If dt.Month = dtInvoiceLineRecognitionStartPeriod.Month And dt.Year = dtInvoiceLineRecognitionStartPeriod.Year Then
                            RevenueRow.Item(strColumnName) = dblFirstMonthRecognizedAmount
                        Else
                            RevenueRow.Item(strColumnName) = 0
                        End If

                    End If


                Next
            Next


            ' Rebinds so the grid shows the computed totals and month values.
            dgRevenue.DataSource = dtRevenueRecognition

        Catch objException As Exception
            ' Unlike Load, GetData does not log. It rethrows with the base exception's full text,
            ' and the caller must handle it.
            Throw New Exception(objException.GetBaseException.ToString)
        End Try

    End Sub


End Class
