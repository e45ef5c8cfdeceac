' Builds the figures for a mobile financial dashboard by running fixed SQL queries against
' invoice, payment and budget data through BelreNo.WC_Data. LoadData creates one
' WC_FinancialDashboard_Mobile and passes it through the revenue step and then the cash step. Each
' step fills its own properties from a four-row query, so the two steps share only that object.
' Each query method opens its own WC_Data, reads rows in order, closes the reader and disposes the
' data object in a Finally block. The two month-by-month methods stand apart and return a named
' list of labelled monthly totals.
Imports System.Data
Imports System.Data.SqlClient
Imports WelviNo
Imports System.Xml.Linq

''' <summary>
''' Provides methods for getting belbenix_utilities data through .net types
''' </summary>
''' <remarks>Centralizes DB access.  This is the DB Access and Business Logic Layer</remarks>
Public Class WC_FinancialDashboardManager_Mobile

	Public Sub New()

	End Sub
	''' <summary>
	''' Fills only the revenue and cash summary properties; the monthly series come from the
	''' separate month-by-month methods. The return values of the two calls are ignored because each
	''' call changes the object passed to it.
	''' </summary>
	Public Function LoadData() As WC_FinancialDashboard_Mobile
		Dim FinancialDashboard As New WC_FinancialDashboard_Mobile

		'revenue data
		GetMonthToDateRevenueTotal(FinancialDashboard)

		'cash data
		GetMonthToDateCashTotal(FinancialDashboard)

		Return FinancialDashboard
	End Function

	''' <summary>
	''' Gets revenue totals for whole month, YTD and is also used for year to month and year to month year over year
	''' </summary>
	Public Function GetMonthToDateRevenueTotal(byref FinancialDashboard As WC_FinancialDashboard_Mobile) As WC_FinancialDashboard_Mobile

		Dim DB As BelreNo.WC_Data = New BelreNo.WC_Data("")

		Try
			' The XElement only holds the multi-line CDATA literal, and SQL.Value returns its text
			' as the command text.
			Dim SQL As New XElement("xml")
			' Each SELECT yields one row holding a label, the summed Quota of budget rows whose
			' type name contains Sales for the period, and the summed AdjustedLineItemAmount of
			' invoice lines applied in that period. ISNULL turns an empty sum into 0. The last row
			' moves both the budget year and the invoice year back by one but keeps the same month
			' cutoff, so it covers the same January-to-current-month span a year earlier.
			SQL.Add(
						 <![CDATA[
-- revenue vs budget for whole month
SELECT 'RevenueMonth', ISNULL(SUM(Quota), 0) as Budget, ISNULL((SELECT SUM(AdjustedLineItemAmount) as Amount FROM Invoice_View WHERE MONTH(InvoiceLineItem_ApplyDate) = MONTH(GETDATE()) AND YEAR(InvoiceLineItem_ApplyDate) = YEAR(GETDATE())), 0) as Actual
FROM Budget Inner Join BudgetType On Budget.BudgetTypeID = BudgetType.BudgetTypeId
WHERE Month = MONTH(GETDATE()) AND Year = Year(GETDATE()) AND BudgetType.BudgetType Like'%Sales%'

UNION ALL

-- revenue Jan 1st to end of this month --
SELECT 'RevenueYTD', ISNULL(SUM(Quota), 0) as Budget, ISNULL((SELECT SUM(AdjustedLineItemAmount) as Amount FROM Invoice_View WHERE MONTH(InvoiceLineItem_ApplyDate) <= MONTH(GETDATE()) and  YEAR(InvoiceLineItem_ApplyDate) = YEAR(GETDATE())), 0) as Actual
FROM Budget Inner Join BudgetType On Budget.BudgetTypeID = BudgetType.BudgetTypeId
WHERE Month <= MONTH(GETDATE()) and Year = YEAR(GETDATE()) AND BudgetType.BudgetType Like'%Sales%'

UNION ALL

-- revenue Jan 1st to end of this month --
SELECT 'RevenueYearToEOM', ISNULL(SUM(Quota), 0) as Budget, ISNULL((SELECT SUM(AdjustedLineItemAmount) as Amount FROM Invoice_View WHERE MONTH(InvoiceLineItem_ApplyDate) <= MONTH(GETDATE()) and  YEAR(InvoiceLineItem_ApplyDate) = YEAR(GETDATE())), 0) as Actual
FROM Budget Inner Join BudgetType On Budget.BudgetTypeID = BudgetType.BudgetTypeId
WHERE Month <= MONTH(GETDATE()) and Year = YEAR(GETDATE()) AND BudgetType.BudgetType Like'%Sales%'

UNION ALL

-- revenue Jan 1st to end of this month last year --
SELECT 'RevenuePrevYearToEOM', ISNULL(SUM(Quota), 0) as Budget, ISNULL((SELECT SUM(AdjustedLineItemAmount) as Amount FROM Invoice_View WHERE MONTH(InvoiceLineItem_ApplyDate) <= MONTH(GETDATE()) and  YEAR(InvoiceLineItem_ApplyDate) = (YEAR(GETDATE()) - 1)), 0) as Actual
FROM Budget Inner Join BudgetType On Budget.BudgetTypeID = BudgetType.BudgetTypeId
WHERE Month <= MONTH(GETDATE()) and Year = YEAR(DATEADD(Year, -1, GETDATE())) AND BudgetType.BudgetType Like'%Sales%'
                                               ]]>)

			DB.OpenDataReader(SQL.Value, CommandType.Text)
			' Columns are read by position with GetDouble, so the query must keep the order label,
			' budget, actual and must return float values for both numbers.
			Do While DB.DataReader.Read()
				Dim Category As String = DB.DataReader.GetString(0)
				Dim Budget As Double = DB.DataReader.GetDouble(1)
				Dim Actual As Double = DB.DataReader.GetDouble(2)

				If Category = "RevenueMonth" Then
					' The budget is stored as read, while the amount is rounded to a whole number.
					' The percent uses the unrounded Actual: Actual 45,250.6 against Budget 50,000
					' gives 90.5 and the red color.
					FinancialDashboard.RevenueMTDBudget = Budget
					FinancialDashboard.RevenueMTDAmount = Math.Round(Actual)
					' A zero budget would divide to infinity or NaN, so the percent is forced to
					' 0, which also selects the red color.
					If Budget = 0 Then
						FinancialDashboard.RevenueMTDPercent = 0
					Else
						FinancialDashboard.RevenueMTDPercent = Math.Round((Actual / Budget) * 100, 2)
					End If
					' Colors are hex strings for the view: below 100 percent is red, and 100 or
					' more is green.
					If FinancialDashboard.RevenueMTDPercent < 100 Then
						FinancialDashboard.RevenueMTDColor = "#bb0000"
					Else
						FinancialDashboard.RevenueMTDColor = "#008e00"
					End If
				End If
				If Category = "RevenueYTD" Then
					FinancialDashboard.RevenueYTDBudget = Budget
					FinancialDashboard.RevenueYTDAmount = Math.Round(Actual)
					If Budget = 0 Then
						FinancialDashboard.RevenueYTDPercent = 0
					Else
						' This percent divides the already rounded amount by the stored budget.
						' For example, Actual 99,999.6 rounds to 100,000, so against a 100,000
						' budget it gives exactly 100 and green.
						FinancialDashboard.RevenueYTDPercent = Math.Round((FinancialDashboard.RevenueYTDAmount / FinancialDashboard.RevenueYTDBudget) * 100, 2)
					End If
					If FinancialDashboard.RevenueYTDPercent < 100 Then
						FinancialDashboard.RevenueYTDColor = "#bb0000"
					Else
						FinancialDashboard.RevenueYTDColor = "#008e00"
					End If
				End If
				' Only the actual is kept from this row, and it becomes the numerator of the
				' year-over-year percent computed when the next row arrives.
				If Category = "RevenueYearToEOM" Then
					FinancialDashboard.RevenueYearToMonth = Actual
				End If
				If Category = "RevenuePrevYearToEOM" Then
					FinancialDashboard.RevenueLastYearToMonth = Actual
					' The division reads RevenueYearToMonth set by the earlier RevenueYearToEOM
					' row, so that row must be processed first, and the query lists it first. This
					' year's 120,000 against last year's 100,000 gives 120 and green; a zero for
					' last year gives 0.
					If FinancialDashboard.RevenueLastYearToMonth = 0 Then
						FinancialDashboard.RevenueYOYPercent = 0
					Else
						FinancialDashboard.RevenueYOYPercent = Math.Round((FinancialDashboard.RevenueYearToMonth / FinancialDashboard.RevenueLastYearToMonth) * 100, 2)
					End If
					If FinancialDashboard.RevenueYOYPercent < 100 Then
						FinancialDashboard.RevenueYOYColor = "#bb0000"
					Else
						FinancialDashboard.RevenueYOYColor = "#008e00"
					End If
				End If

			Loop
			DB.CloseDataReader()

		Catch ex As Exception
			Throw ex
		Finally
			' Runs even when the query or a read throws, so the data object is disposed before the
			' exception reaches the caller.
			DB.Dispose()
		End Try

		Return FinancialDashboard

	End Function
	''' <summary>
	''' Gets cash totals for whole month, YTD and is also used for year to month and year to month year over year
	''' </summary>
	Public Function GetMonthToDateCashTotal(ByRef FinancialDashboard As WC_FinancialDashboard_Mobile) As WC_FinancialDashboard_Mobile

		Dim NVlist As New List(Of WC_NameValueValue)

		Dim DB As BelreNo.WC_Data = New BelreNo.WC_Data("")

		Try
			Dim SQL As New XElement("xml")
			' The CashYearToEOM budget filter works differently from the others: each Month/Year
			' pair is turned into the first day of that month and kept when it falls between
			' January 1 of this year and now.
			SQL.Add(
						 <![CDATA[
-- cash whole month
SELECT 'CashMonth', ISNULL(SUM(Quota), 0) as Budget, ISNULL((SELECT SUM(AdjustedInvoicePaymentAmount) as Amount FROM Payment_View WHERE MONTH(InvoicePayments_ApplyDate) = MONTH(GETDATE()) AND YEAR(InvoicePayments_ApplyDate) = YEAR(GETDATE())), 0) as Actual
FROM Budget Inner Join BudgetType On Budget.BudgetTypeID = BudgetType.BudgetTypeId
WHERE Month = MONTH(GETDATE()) AND Year = Year(GETDATE()) AND BudgetType.BudgetType Like'%Cash%'

UNION ALL

-- cash Jan 1st to end of this month --
SELECT 'CashYTD', ISNULL(SUM(Quota), 0) as Budget, ISNULL((SELECT SUM(AdjustedInvoicePaymentAmount) as Amount FROM Payment_View WHERE MONTH(InvoicePayments_ApplyDate) <= MONTH(GETDATE()) and  YEAR(InvoicePayments_ApplyDate) = YEAR(GETDATE())), 0) as Actual
FROM Budget Inner Join BudgetType On Budget.BudgetTypeID = BudgetType.BudgetTypeId
WHERE Month <= MONTH(GETDATE()) and Year = YEAR(GETDATE()) AND BudgetType.BudgetType Like'%Cash%'

UNION ALL

-- cash Jan 1st to end of this month --
SELECT 'CashYearToEOM', ISNULL(SUM(Quota), 0) as Budget, ISNULL((SELECT SUM(AdjustedInvoicePaymentAmount) as Amount FROM Payment_View WHERE MONTH(InvoicePayments_ApplyDate) <= MONTH(GETDATE()) and  YEAR(InvoicePayments_ApplyDate) = YEAR(GETDATE())), 0) as Actual
FROM Budget Inner Join BudgetType On Budget.BudgetTypeID = BudgetType.BudgetTypeId
WHERE CONVERT(date, CONVERT(nvarchar, Month) + '/1/' + CONVERT(nvarchar, Year)) BETWEEN (CONVERT(date, '1/1/' + Convert(nvarchar, year(getdate())))) AND (GETDATE()) AND BudgetType.BudgetType Like'%Cash%'

UNION ALL

-- cash Jan 1st to end of this month last year --
SELECT 'CashPrevYearToEOM', ISNULL(SUM(Quota), 0) as Budget, ISNULL((SELECT SUM(AdjustedInvoicePaymentAmount) as Amount FROM Payment_View WHERE MONTH(InvoicePayments_ApplyDate) <= MONTH(GETDATE()) and  YEAR(InvoicePayments_ApplyDate) = (YEAR(GETDATE()) - 1)), 0) as Actual
FROM Budget Inner Join BudgetType On Budget.BudgetTypeID = BudgetType.BudgetTypeId
WHERE Month <= MONTH(GETDATE()) and Year = YEAR(DATEADD(Year, -1, GETDATE())) AND BudgetType.BudgetType Like'%Cash%'
                                               ]]>)
			DB.OpenDataReader(SQL.Value, CommandType.Text)
			Do While DB.DataReader.Read()
				Dim Category As String = DB.DataReader.GetString(0)
				Dim Budget As Double = DB.DataReader.GetDouble(1)
				Dim Actual As Double = DB.DataReader.GetDouble(2)

				If Category = "CashMonth" Then
					FinancialDashboard.CashMTDBudget = Budget
					FinancialDashboard.CashMTDAmount = Math.Round(Actual)
					If Budget = 0 Then
						FinancialDashboard.CashMTDPercent = 0
					Else
						' Both cash percents divide the rounded amount by the budget. For example,
						' an amount of 30,000 against a budget of 40,000 gives 75 and red.
						FinancialDashboard.CashMTDPercent = Math.Round((FinancialDashboard.CashMTDAmount / FinancialDashboard.CashMTDBudget) * 100, 2)
					End If
					If FinancialDashboard.CashMTDPercent < 100 Then
						FinancialDashboard.CashMTDColor = "#bb0000"
					Else
						FinancialDashboard.CashMTDColor = "#008e00"
					End If
				End If
				If Category = "CashYTD" Then
					FinancialDashboard.CashYTDBudget = Budget
					FinancialDashboard.CashYTDAmount = Math.Round(Actual)
					If Budget = 0 Then
						FinancialDashboard.CashYTDPercent = 0
					Else
						FinancialDashboard.CashYTDPercent = Math.Round((FinancialDashboard.CashYTDAmount / FinancialDashboard.CashYTDBudget) * 100, 2)
					End If
					If FinancialDashboard.CashYTDPercent < 100 Then
						FinancialDashboard.CashYTDColor = "#bb0000"
					Else
						FinancialDashboard.CashYTDColor = "#008e00"
					End If
				End If
				If Category = "CashYearToEOM" Then
					FinancialDashboard.CashYearToMonth = Actual
				End If
				If Category = "CashPrevYearToEOM" Then
					FinancialDashboard.CashLastYearToMonth = Actual
					' Reads CashYearToMonth from the earlier CashYearToEOM row, so row order
					' matters here just as in the revenue method.
					If FinancialDashboard.CashLastYearToMonth = 0 Then
						FinancialDashboard.CashYOYPercent = 0
					Else
						FinancialDashboard.CashYOYPercent = Math.Round((FinancialDashboard.CashYearToMonth / FinancialDashboard.CashLastYearToMonth) * 100, 2)
					End If
					If FinancialDashboard.CashYOYPercent < 100 Then
						FinancialDashboard.CashYOYColor = "#bb0000"
					Else
						FinancialDashboard.CashYOYColor = "#008e00"
					End If
				End If

			Loop
			DB.CloseDataReader()

		Catch ex As Exception
			Throw ex
		Finally
			DB.Dispose()
		End Try

		Return FinancialDashboard

	End Function

	''' <summary>
	''' Returns one entry per month that has invoice activity, in year-then-month order, in a list
	''' named Sales. Months with no invoice lines produce no entry, so the list can hold fewer than
	''' 13 items.
	''' </summary>
	Public Function GetRevenueTotalsByMonthTTM() As WC_NamedList(Of WC_NameValue)

		Dim NVlist As New WC_NamedList(Of WC_NameValue)

		Dim DB As BelreNo.WC_Data = New BelreNo.WC_Data("")

		Try
			Dim SQL As New XElement("xml")
			' The range starts 13 months before the first day of the current month and ends at
			' 23:59:59 on the day before it, so it covers the 13 full months before the current
			' one. With GETDATE in March, it runs from the first of February a year earlier to the
			' end of the latest February.
			SQL.Add(
						 <![CDATA[
SELECT MONTH(InvoiceLineItem_ApplyDate) as Month,  SUM(ISNULL(AdjustedLineItemAmount,0)) as Sales, YEAR(InvoiceLineItem_ApplyDate) as year
FROM Invoice_View
WHERE InvoiceLineItem_ApplyDate BETWEEN DATEADD(month, -13, CONVERT(Datetime, Str(MONTH(GETDATE())) + '/1/' + Str(YEAR(GETDATE())))) AND DATEADD(Day, -1, CONVERT(Datetime, Str(MONTH(GETDATE())) + '/1/' + Str(YEAR(GETDATE())) + ' 23:59:59'))
GROUP BY MONTH(InvoiceLineItem_ApplyDate), YEAR(InvoiceLineItem_ApplyDate)  order by year, month
                                               ]]>)
			DB.OpenDataReader(SQL.Value, CommandType.Text)
			Do While DB.DataReader.Read()
				Dim NV As New WC_NameValue
				' Month and year are read with GetInt32 because MONTH and YEAR return int.
				Dim IntMonth As Integer = DB.DataReader.GetInt32(0)
				Dim IntYear As Integer = DB.DataReader.GetInt32(2)
				' Labels use a single letter, so January, June and July all become J and differ
				' only by position and year suffix.
				Select Case IntMonth
					Case 1
						NV.Name = "J"
					Case 2
						NV.Name = "F"
					Case 3
						NV.Name = "M"
					Case 4
						NV.Name = "A"
					Case 5
						NV.Name = "M"
					Case 6
						NV.Name = "J"
					Case 7
						NV.Name = "J"
					Case 8
						NV.Name = "A"
					Case 9
						NV.Name = "S"
					Case 10
						NV.Name = "O"
					Case 11
						NV.Name = "N"
					Case 12
						NV.Name = "D"
				End Select
				' Appends the last two digits of the year, so month 6 of a year ending in 23
				' becomes J 23.
				NV.Name += " " + Right(IntYear.ToString, 2)
				NV.Value = DB.DataReader.GetDouble(1)
				NVlist.Add(NV)
			Loop
			DB.CloseDataReader()

		Catch ex As Exception
			Throw ex
		Finally
			DB.Dispose()
		End Try
		' The name is assigned after the loop, so it is set only when the query succeeded and the
		' exception was not rethrown.
		NVlist.Name = "Sales"
		Return NVlist

	End Function

	''' <summary>
	''' Mirrors the revenue series over Payment_View, summing AdjustedInvoicePaymentAmount per month
	''' over the same 13-month window and naming the list Cash.
	''' </summary>
	Public Function GetCashTotalsByMonthTTM() As WC_NamedList(Of WC_NameValue)

		Dim NVlist As New WC_NamedList(Of WC_NameValue)

		Dim DB As BelreNo.WC_Data = New BelreNo.WC_Data("")

		Try
			Dim SQL As New XElement("xml")
			SQL.Add(
						 <![CDATA[
SELECT MONTH(InvoicePayments_ApplyDate) as Month, SUM(AdjustedInvoicePaymentAmount) as Cash, YEAR(InvoicePayments_ApplyDate) as year
FROM Payment_View
WHERE InvoicePayments_ApplyDate BETWEEN DATEADD(month, -13, CONVERT(Datetime, Str(MONTH(GETDATE())) + '/1/' + Str(YEAR(GETDATE())))) AND DATEADD(Day, -1, CONVERT(Datetime, Str(MONTH(GETDATE())) + '/1/' + Str(YEAR(GETDATE())) + ' 23:59:59'))
GROUP BY MONTH(InvoicePayments_ApplyDate), YEAR(InvoicePayments_ApplyDate)  order by year, month
                                               ]]>)
			DB.OpenDataReader(SQL.Value, CommandType.Text)
			Do While DB.DataReader.Read()
				Dim NV As New WC_NameValue
				Dim IntMonth As Integer = DB.DataReader.GetInt32(0)
				Dim IntYear As Integer = DB.DataReader.GetInt32(2)
				Select Case IntMonth
					Case 1
						NV.Name = "J"
					Case 2
						NV.Name = "F"
					Case 3
						NV.Name = "M"
					Case 4
						NV.Name = "A"
					Case 5
						NV.Name = "M"
					Case 6
						NV.Name = "J"
					Case 7
						NV.Name = "J"
					Case 8
						NV.Name = "A"
					Case 9
						NV.Name = "S"
					Case 10
						NV.Name = "O"
					Case 11
						NV.Name = "N"
					Case 12
						NV.Name = "D"
				End Select
				NV.Name += " " + Right(IntYear.ToString, 2)
				NV.Value = DB.DataReader.GetDouble(1)
				NVlist.Add(NV)
			Loop
			DB.CloseDataReader()

		Catch ex As Exception
			Throw ex
		Finally
			DB.Dispose()
		End Try
		NVlist.Name = "Cash"
		Return NVlist

	End Function

End Class
