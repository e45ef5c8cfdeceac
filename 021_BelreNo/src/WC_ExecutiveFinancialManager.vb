' Builds month-by-month budget-versus-actual series for charts by running SQL that unions budget
' quotas with summed invoice or payment amounts, limited to a date range. Each method reads the
' ordered rows from a WC_Data reader and folds them into named lists, one per data source and type
' pair. Each item in a list carries the type as its name and the rounded amount as text. The
' revenue method also returns the distinct month/year labels through the caller's list. The data
' object is disposed whether the query succeeds or fails.
Imports WelviNo


Public Class WC_ExecutiveFinancialManager

#Region "Methods"

    ''' <summary>
    ''' Retrieve the Budget column data for the Budget vs Actual bar chart
    ''' </summary>
    ''' <param name="StartDate">The base StartDate field selected by the user</param>
    ''' <param name="EndDate">The base EndDate field selected by the user</param>
    ''' <param name="CategoryList">List(Of String) containing the values of the filter date fields manufactured by the SQL Statement</param>
    Public Function GetRevenueInformationForDateRange(ByVal StartDate As Date, ByVal EndDate As Date, ByRef CategoryList As List(Of String)) As WC_ObservableCollection(Of WC_NamedList(Of WC_NameValue))

        ' The result has one WC_NamedList per distinct DataSource and Type pair, named by
        ' DataSource only. So Budget Dues and Budget Non-Dues arrive as two lists both named
        ' Budget, told apart by the Name of their items.
        Dim lWC_NamedDataCollection As New WC_ObservableCollection(Of WC_NamedList(Of WC_NameValue))
        Dim lData As New WC_Data("")
        ' Month labels are gathered here and copied into CategoryList only after the reader
        ' finishes, so a failed query leaves the caller's list untouched.
        Dim lTempFilterList As New List(Of String)

        Try
            ' The XElement only holds the multi-line SQL text, and its Value returns that text for
            ' use as the query.
            Dim lElement As New XElement(XName.Get("xml", ""))
            lElement.Add("

WITH cte_Data as (
	SELECT 'Budget' as DataSource, BudgetType.BudgetType as Type, Budget.Year, Budget.Month, CONVERT(date, CAST(Budget.Month as nvarchar) + '/1/' + CAST(Budget.Year as nvarchar)) as FilterDate, Budget.Quota as Amount
	FROM Budget
		INNER JOIN BudgetType ON Budget.BudgetTypeID = BudgetType.BudgetTypeID

	UNION ALL	

	SELECT 'Actual' as DataSource, CASE RevenueItems.DuesType
		WHEN 1 THEN 'Dues'
		WHEN 0 THEN 'Non-Dues'
	END as Type, YEAR(Invoice.InvoiceDate) as Year, MONTH(Invoice.InvoiceDate) as Month,
	CONVERT(date, CAST(MONTH(Invoice.InvoiceDate) as nvarchar) + '/1/' + CAST(YEAR(Invoice.InvoiceDate) as nvarchar)) as FilterDate, 
	ROUND((SUM(InvoiceLineItem.Amount)), 2) as Amount
	FROM Invoice
		INNER JOIN InvoiceLineItem on Invoice.InvoiceNum = InvoiceLineItem.InvoiceNum
		INNER JOIN RevenueItems ON InvoiceLineItem.ItemNum = RevenueItems.ItemNum
	GROUP BY MONTH(Invoice.InvoiceDate), RevenueItems.DuesType, YEAR(Invoice.InvoiceDate)
)

SELECT DataSource, Type, Year, Month, FilterDate, ROUND(Amount, 0) as Amount
FROM cte_Data
                                                   ")

            ' The WHERE and ORDER BY apply to the outer select over the CTE. Each FilterDate is
            ' the first day of its month, so a StartDate on the 15th drops its own month, while an
            ' EndDate on the 15th keeps it. The dates are written with Date.ToString, so they
            ' follow the current culture's format. DataSource DESC puts Budget rows before Actual
            ' rows.
            Dim lSQL As String = lElement.Value & " " & "WHERE FilterDate >= '" & StartDate.ToString & "' AND FilterDate <= '" & EndDate.ToString & "'" & " " & "ORDER BY DataSource DESC, Type, Year, Month"

            lData.OpenDataReader(lSQL, CommandType.Text, Nothing)
            Do While lData.DataReader.Read()
                Dim lWC_NameValue As New WC_NameValue
                Dim lFoundData As Boolean = False
                Dim lName As String = lData.DataReader.GetString(0)


                ' A row joins an existing list only when the list name matches DataSource and the
                ' list's first item has the same Type. Item(0) cannot fail here, because every
                ' list is created holding one item.
                For Each lWC_NamedList As WC_NamedList(Of WC_NameValue) In lWC_NamedDataCollection

                    If lWC_NamedList.Name = lName Then
                        lWC_NameValue.Name = lData.DataReader.GetString(1)
                        lWC_NameValue.Value = lData.DataReader.GetDouble(5).ToString

                        If lWC_NamedList.Item(0).Name = lWC_NameValue.Name Then
                            lWC_NamedList.Add(lWC_NameValue)
                            lFoundData = True
                        End If
                    End If
                Next

                ' When no list matched, a new one is started for this DataSource and Type pair,
                ' seeded with the current row.
                If lFoundData = False Then
                    Dim lList As New WC_NamedList(Of WC_NameValue)
                    lWC_NameValue.Name = lData.DataReader.GetString(1)
                    lWC_NameValue.Value = lData.DataReader.GetDouble(5).ToString
                    lList.Add(lWC_NameValue)
                    lList.Name = lName
                    lWC_NamedDataCollection.Add(lList)
                End If
                ' The flag is reset so it can be reused for the month label check below.
                lFoundData = False


                ' The label is Month/Year wrapped in double quotes, taken from ordinals 3 and 2.
                ' For example, month 4 of year 7 becomes "4/7" including the quotes.
                Dim lFilterDateString As String = Chr(34) & lData.DataReader.GetInt32(3).ToString & "/" & lData.DataReader.GetInt32(2).ToString & Chr(34)

                ' This linear search keeps labels unique in first-seen order. Because Budget rows
                ' come first, their months set the category order, and months seen only in Actual
                ' rows are appended after them.
                If lTempFilterList.Count > 0 Then
                    For Each item In lTempFilterList
                        If item = lFilterDateString Then
                            lFoundData = True
                        End If
                    Next
                End If

                If lFoundData = False Then
                    lTempFilterList.Add(lFilterDateString)
                End If

            Loop

            lData.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            lData.Dispose()
        End Try


        ' CategoryList is appended to, not cleared, so the caller must pass a non-null list and
        ' any earlier entries stay in front.
        For Each filter As String In lTempFilterList
            CategoryList.Add(filter)
        Next

        Return lWC_NamedDataCollection

    End Function

    ''' <summary>
    ''' This uses the same query shape and grouping as the revenue method. Actual amounts come from
    ''' invoice payments grouped by payment month rather than from invoice lines, and no category
    ''' labels are produced.
    ''' </summary>
    Public Function GetPaymentInformationForDateRange(ByVal StartDate As Date, ByVal EndDate As Date) As WC_ObservableCollection(Of WC_NamedList(Of WC_NameValue))

        Dim lWC_NamedDataCollection As New WC_ObservableCollection(Of WC_NamedList(Of WC_NameValue))
        Dim lData As New WC_Data("")

        Try
            Dim lElement As New XElement(XName.Get("xml", ""))
            lElement.Add("
WITH cte_Data as (
	SELECT 'Budget' as DataSource, BudgetType.BudgetType as Type, Budget.Year, Budget.Month, CONVERT(date, CAST(Budget.Month as nvarchar) + '/1/' + CAST(Budget.Year as nvarchar)) as FilterDate, Budget.Quota as Amount
	FROM Budget
		INNER JOIN BudgetType ON Budget.BudgetTypeID = BudgetType.BudgetTypeID
		
	UNION ALL	
		
	SELECT 'Actual' as DataSource, CASE RevenueItems.DuesType
		WHEN 1 THEN 'Dues'
		WHEN 0 THEN 'Non-Dues'
		WHEN NULL Then 'Dues'
	END as Type, YEAR(PaymentHeader.PaymentDate) as Year, MONTH(PaymentHeader.PaymentDate) as Month,
	CONVERT(date, CAST(MONTH(PaymentHeader.PaymentDate) as nvarchar) + '/1/' + CAST(YEAR(PaymentHeader.PaymentDate) as nvarchar)) as FilterDate, 
	ROUND((SUM(InvoicePayments.Amount)), 2) as Amount
	FROM PaymentHeader 
		INNER JOIN InvoicePayments ON PaymentHeader.PaymentHeaderID = InvoicePayments.PaymentHeaderID
		INNER JOIN InvoiceLineItem ON InvoicePayments.InvoiceLineItemID = InvoiceLineItem.LineItemID
		INNER JOIN RevenueItems ON InvoiceLineItem.ItemNum = RevenueItems.ItemNum
	GROUP BY MONTH(PaymentHeader.PaymentDate), RevenueItems.DuesType, YEAR(PaymentHeader.PaymentDate)
)

SELECT DataSource, Type, Year, Month, FilterDate, ROUND(Amount, 0) as Amount
FROM cte_Data
                                                   ")


            Dim lSQL As String = lElement.Value & " " & "WHERE FilterDate >= '" & StartDate.ToString & "' AND FilterDate <= '" & EndDate.ToString & "'" & " " & "ORDER BY DataSource DESC, Type, Year, Month"

            lData.OpenDataReader(lSQL, CommandType.Text, Nothing)
            Do While lData.DataReader.Read()
                Dim lWC_NameValue As New WC_NameValue
                Dim lFoundData As Boolean = False
                Dim lName As String = lData.DataReader.GetString(0)


                For Each lWC_NamedList As WC_NamedList(Of WC_NameValue) In lWC_NamedDataCollection

                    If lWC_NamedList.Name = lName Then
                        lWC_NameValue.Name = lData.DataReader.GetString(1)
                        lWC_NameValue.Value = lData.DataReader.GetDouble(5).ToString

                        If lWC_NamedList.Item(0).Name = lWC_NameValue.Name Then
                            lWC_NamedList.Add(lWC_NameValue)
                            lFoundData = True
                        End If
                    End If
                Next

                If lFoundData = False Then

                    Dim lList As New WC_NamedList(Of WC_NameValue)
                    lWC_NameValue.Name = lData.DataReader.GetString(1)
                    lWC_NameValue.Value = lData.DataReader.GetDouble(5).ToString
                    lList.Add(lWC_NameValue)
                    lList.Name = lName
                    lWC_NamedDataCollection.Add(lList)

                End If

            Loop

            lData.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            lData.Dispose()
        End Try

        Return lWC_NamedDataCollection

    End Function
#End Region

End Class
