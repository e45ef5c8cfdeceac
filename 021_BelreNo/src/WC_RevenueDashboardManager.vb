''' <summary>
''' Builds one grouped aggregate query over invoice line items for a date range and turns each
''' result row into a summary data element. Each private helper returns one SQL clause that starts
''' with a space, so the public method can join the select, from, where and group by text directly.
''' It reads the result through a WC_Data reader, maps each row through the shared summary element
''' manager, stamps the requested period type on it and returns the list in reader order.
''' </summary>
Public Class WC_RevenueDashboardManager

    Private mobj_SummaryDataElementManager As New WC_SummaryDataElementManager

    Private Function GetRevenueSegmentationSelectSQl(ByVal TimePeriodType As WelviNo.WC_SummaryDataElement.TimePeriodTypeEnum) As String
        Dim Sql As String

        ' Produces one row per revenue group per calendar month, holding the summed line amounts
        ' and the number of distinct invoice profiles in that group and month.
        Sql = " Select RevenueGroup_RevenueGroup as DisplayName, Month(InvoiceLineItem_ApplyDate) as TimePeriodValue_Month, Year(InvoiceLineItem_ApplyDate) as TimePeriodValue_Year, Sum(InvoiceLineItem_Amount) as Value_Sum, Count(Distinct Invoice_ProfileID) as Value_DistinctCount"

        Return Sql
    End Function
    Private Function GetRevenueSegmentationFromSQl() As String
        Dim Sql As String

        Sql = " From Invoice_View"

        Return Sql
    End Function
    Private Function GetRevenueSegmentationWhereSQl(ByVal StartDate As Date, EndDate As Date) As String
        Dim Sql As String

        ' The upper bound is the day after EndDate, compared with a strict less-than, so line
        ' items at any time on the end day are kept; for 1 March to 31 March the filter is on or
        ' after 1 March and before 1 April.
        Sql = " Where InvoiceLineItem_ApplyDate >= '" & StartDate.ToShortDateString & "' and InvoiceLineItem_ApplyDate < '" & EndDate.AddDays(1).ToShortDateString & "'"

        Return Sql
    End Function
    Private Function GetRevenueSegmentationOrderBySQl(ByVal TimePeriodType As WelviNo.WC_SummaryDataElement.TimePeriodTypeEnum) As String
        Dim Sql As String

        Sql = " Order By Year(InvoiceLineItem_ApplyDate), Month(InvoiceLineItem_ApplyDate), RevenueGroup_RevenueGroup"

        Return Sql
    End Function
    Private Function GetRevenueSegmentationGroupBySQl(ByVal TimePeriodType As WelviNo.WC_SummaryDataElement.TimePeriodTypeEnum) As String
        Dim Sql As String

        Sql = " Group By Year(InvoiceLineItem_ApplyDate), Month(InvoiceLineItem_ApplyDate), RevenueGroup_RevenueGroup "

        Return Sql
    End Function
    Public Function GetRevenueSegmentationData(ByVal StartDate As Date, ByVal EndDate As Date, ByVal TimePeriodType As WelviNo.WC_SummaryDataElement.TimePeriodTypeEnum) As List(Of WelviNo.WC_SummaryDataElement)
        Dim ReturnList As New List(Of WelviNo.WC_SummaryDataElement)
        Dim mobj_WCData As New WC_Data("")


        Try
            Dim Sql = GetRevenueSegmentationSelectSQl(TimePeriodType) & GetRevenueSegmentationFromSQl() & GetRevenueSegmentationWhereSQl(StartDate, EndDate) & GetRevenueSegmentationGroupBySQl(TimePeriodType)
            mobj_WCData.OpenDataReader(Sql, CommandType.Text, Nothing)

            Do While mobj_WCData.DataReader.Read = True
                Dim NewObj As New WelviNo.WC_SummaryDataElement
                NewObj.TimePeriodType = TimePeriodType
                mobj_SummaryDataElementManager.MapDataReaderToObject(mobj_WCData.DataReader, NewObj)
                ' Runs after mapping, so it sees the values just read from this row.
                NewObj.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                ReturnList.Add(NewObj)
            Loop
            mobj_WCData.CloseDataReader()

        Catch ex As Exception
            Throw ex
        Finally
            ' Runs whether the read succeeded or threw, so the data object is released before any
            ' exception reaches the caller.
            mobj_WCData.Dispose()
        End Try
        Return ReturnList

    End Function
End Class
