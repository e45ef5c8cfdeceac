' Reads website response-time statistics and mass-communication activity for a monitoring view,
' returning each result as a DataTable. Every response-time method follows one pattern: it gets a
' data access object from the inherited InitializeDataAccessLayer, turns off its SQL validation,
' holds a fixed T-SQL batch as the text of an xml element, sets the command timeout to 1500 and
' fills a new table. Each of those queries counts only non-failed requests of customers that are
' neither internal nor inactive, and converts durations to seconds. GetMassCommDailyActivity works
' differently: it reads a cached summary from the application database and then corrects its
' pending counts against each customer's own database.
Imports WelviNo
Imports System.Collections.Generic
Imports System.Data.SqlClient
Public Class WC_EnvironPerfManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' Sets the inherited connection string and a cache duration of 120 minutes in the constructor,
    ''' so both are in place before any query method runs.
    ''' </summary>
    Sub New()
        Dim WCU As New WC_WelraNoUtilities  'Just makes sure that the database object exists
        Me.ConnectionString = WCU.WELRANOAppManagerConnectionString
        Me.CacheMinutes = 120
    End Sub

    Public Function GetTodaysSummaryData() As DataTable
        Dim WCU As New WC_WelraNoUtilities  'Just makes sure that the database object exists
        Dim DAL As WC_Data = InitializeDataAccessLayer()
        DAL.ValidateSQLExpression = False
        ' The SQL batch is added as text to an xml element and read back through Value below; the
        ' element itself is only a holder for that text.
        Dim SQLExpression As New XElement(XName.Get("xml"))
        SQLExpression.Add("

--Todays High Level data
Declare @Today as datetime
Set @Today = Cast(CONVERT(VARCHAR(10),GETDATE(),101) as DateTime)

Select 
Date = Cast(CONVERT(VARCHAR(10),RequestBegin,101) as DateTime)
, MaxResponse = MAX(DateDiff(millisecond, RequestBegin,RequestEnd)/cast(1000 as float)) 
, AvgResponse = AVG(DateDiff(millisecond, RequestBegin,RequestEnd)/cast(1000 as float))
, MinResponse = MIN(DateDiff(millisecond, RequestBegin,RequestEnd)/cast(1000 as float)) 
, StandardDeviation = StDev(DateDiff(millisecond, RequestBegin,RequestEnd)/cast(1000 as float)) 

From WebsitePerformance
Inner Join Customer On WebsitePerformance.CustomerID = Customer.CustomerID 
Where Customer.Internal = 0 And Customer.InActive = 0 And Failure = 0 and RequestBegin >= @Today
Group By Cast(CONVERT(VARCHAR(10),RequestBegin,101) as DateTime)

                                               ")
        Dim SQL As String = SQLExpression.Value
        Dim DT As New DataTable()
        DAL.SetCommandTimeout(1500)

        ' Fill creates the columns on the empty table, so column names come straight from the
        ' select aliases such as MaxResponse and AvgResponse.
        DAL.GetDataAdapter(SQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(DT)
        Return DT

    End Function
    ''' <summary>
    ''' Reads today's MassCommPerformance rows with customer names from the application database
    ''' through the cache-enabled adapter. For each row still showing pending messages, it then
    ''' recounts them live in that customer's own database and overwrites the cached figure. A row
    ''' whose live count is zero also has its current wait time and attachment figures reset to 0,
    ''' so it shows no leftover pending details.
    ''' </summary>
    Public Function GetMassCommDailyActivity(Optional ByVal SortExpression As String = "") As DataTable
        Dim DT As New DataTable
        Dim DAL As New WC_Data(WC_WelraNoUtilities.AppManagerConnectionString)


        Dim SortExpressionSQL As String = ""

        If SortExpressionSQL.Trim = "" Then
            ' This order puts the rows with the most pending messages first and, among ties, the
            ' newest activity first.
            SortExpressionSQL = " Order By MessagesPending DESC, ActivityDate DESC "
        Else
            SortExpressionSQL = " Order By " & SortExpression
        End If
        Dim CustomerList As New List(Of Integer)

        ' The date bound is today's date rendered with the current culture's short date pattern
        ' and embedded as a quoted literal for SQL Server to convert.
        Dim SQLExpression As String = "Select CustomerName, MassCommPerformance.* From MassCommPerformance Inner Join Customer On MassCommPerformance.CustomerID = Customer.CustomerID Where ActivityDate >= '" & System.DateTime.Today.ToShortDateString & "' " & SortExpressionSQL

        DAL.SetCommandTimeout(1500)
        ' Unlike the other methods, this one uses its own WC_Data on the shared application
        ' connection string and the cache-enabled adapter.
        DAL.GetDataAdapter_CacheEnabled(SQLExpression, Nothing, Nothing, CommandType.Text, Nothing).Fill(DT)

        'Get current pending info

        Dim WCU As New WC_WelraNoUtilities
        Dim QueryToExecute As String

        ' Only rows whose cached MessagesPending is above zero are rechecked; rows already at zero
        ' keep their cached values and cost no extra query.
        For Each DRPendingCheck As DataRow In DT.Rows
            If CInt(DRPendingCheck.Item("MessagesPending")) > 0 Then
                Dim CustomerID As Integer = CInt(DRPendingCheck.Item("CustomerID"))

                ' Each rechecked row gets a separate data access object on the connection string
                ' looked up for its CustomerID, so there is one count query per pending customer.
                Dim ClientConentionString As String = WCU.GetClientConnectionString(CustomerID)

                ' Counts queued communications that are due (DateAndTimeToSend not later than
                ' now), not marked sent, not sent locally, and that have no COM_SentLog row for
                ' the same message and communication pair.
                QueryToExecute = "Select Count(*)" &
                "From COM_MessageQueue Inner Join COM_CommunicationQueue On COM_MessageQueue.MessageID = COM_COmmunicationQueue.MessageID" &
                " Where SendLocally = 0 And MessageSent = 0 And DateAndTimeToSend <= GetDate() AND ISNULL((Select Count(*) From COM_SentLog Where COM_SentLog.MessageID = COM_MessageQueue.MessageID " &
                " AND COM_SentLog.CommunicationID = COM_CommunicationQueue.CommunicationID), 0) = 0"

                Dim DAL2 As New WC_Data(ClientConentionString)
                Dim iCountOfPendingMessages As Integer


                iCountOfPendingMessages = CInt(DAL2.ExecuteScalarCommand(QueryToExecute, WC_Data.ExpectedType.NumberType, Nothing, Nothing))

                ' DAL2 is disposed right after the count is read, before the next row creates its
                ' own.
                DAL2.Dispose()

                ' The live count replaces the cached one. For example, a cached 12 with 0 now due
                ' leaves MessagesPending at 0 and triggers the reset below.
                DRPendingCheck("MessagesPending") = iCountOfPendingMessages

                If iCountOfPendingMessages = 0 Then
                    DRPendingCheck.BeginEdit()
                    DRPendingCheck("CurrentMessagePendingWaitTime") = 0
                    DRPendingCheck("CurrentMessagePendingAttachments") = 0
                    DRPendingCheck("CurrentMessagePendingAttachmentSize") = 0
                    DRPendingCheck.EndEdit()
                End If


            End If

        Next

        ' AcceptChanges marks every edited row as unchanged, so the corrections look like loaded
        ' data and the table carries no pending edits.
        DT.AcceptChanges()

        Return DT
    End Function

    ''' <summary>
    ''' Returns one row per calendar day from midnight 30 days before today onward, ascending by
    ''' date, without a StandardDeviation column. Days with no qualifying requests are absent rather
    ''' than zero. Counting today, the window covers up to 31 dates.
    ''' </summary>
    Public Function GetLast30DaysResponseData() As DataTable
        Dim WCU As New WC_WelraNoUtilities  'Just makes sure that the database object exists
        Dim DAL As WC_Data = InitializeDataAccessLayer()
        DAL.ValidateSQLExpression = False
        Dim SQLExpression As New XElement(XName.Get("xml"))
        SQLExpression.Add("

--Last 30 days
Declare @Today as datetime
Set @Today = Cast(CONVERT(VARCHAR(10),GETDATE(),101) as DateTime)

Select 
Date = Cast(CONVERT(VARCHAR(10),RequestBegin,101) as DateTime)
, MaxResponse = MAX(DateDiff(millisecond, RequestBegin,RequestEnd)/cast(1000 as float)) 
, AvgResponse = AVG(DateDiff(millisecond, RequestBegin,RequestEnd)/cast(1000 as float))
, MinResponse = MIN(DateDiff(millisecond, RequestBegin,RequestEnd)/cast(1000 as float)) 

From WebsitePerformance Inner Join Customer On WebsitePerformance.CustomerID = Customer.CustomerID 
Where Customer.Internal = 0 And Customer.InActive = 0 And Failure = 0 and RequestBegin >= DateAdd(day, -30, @Today)
Group By Cast(CONVERT(VARCHAR(10),RequestBegin,101) as DateTime)
Order By Cast(CONVERT(VARCHAR(10),RequestBegin,101) as DateTime)
                                               ")

        Dim SQL As String = SQLExpression.Value
        Dim DT As New DataTable()
        DAL.SetCommandTimeout(1500)

        DAL.GetDataAdapter(SQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(DT)

        Return DT


    End Function
    ''' <summary>
    ''' Runs the same batch as GetTodaysSummaryData, returning Date, MaxResponse, AvgResponse,
    ''' MinResponse and StandardDeviation for dates from today's midnight on.
    ''' </summary>
    Public Function GetTodaysAVGResponse() As DataTable
        Dim WCU As New WC_WelraNoUtilities  'Just makes sure that the database object exists
        Dim DAL As WC_Data = InitializeDataAccessLayer()
        DAL.ValidateSQLExpression = False
        Dim SQLExpression As New XElement(XName.Get("xml"))
        SQLExpression.Add("

--Todays High Level data
Declare @Today as datetime
Set @Today = Cast(CONVERT(VARCHAR(10),GETDATE(),101) as DateTime)

Select 
Date = Cast(CONVERT(VARCHAR(10),RequestBegin,101) as DateTime)
, MaxResponse = MAX(DateDiff(millisecond, RequestBegin,RequestEnd)/cast(1000 as float)) 
, AvgResponse = AVG(DateDiff(millisecond, RequestBegin,RequestEnd)/cast(1000 as float))
, MinResponse = MIN(DateDiff(millisecond, RequestBegin,RequestEnd)/cast(1000 as float)) 
, StandardDeviation = StDev(DateDiff(millisecond, RequestBegin,RequestEnd)/cast(1000 as float)) 

From WebsitePerformance
Inner Join Customer On WebsitePerformance.CustomerID = Customer.CustomerID 
Where Customer.Internal = 0 And Customer.InActive = 0 And Failure = 0 and RequestBegin >= @Today
Group By Cast(CONVERT(VARCHAR(10),RequestBegin,101) as DateTime)

                                               ")
        Dim SQL As String = SQLExpression.Value
        Dim DT As New DataTable()
        DAL.SetCommandTimeout(1500)

        DAL.GetDataAdapter(SQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(DT)
        Return DT


    End Function
    ''' <summary>
    ''' Ranks each Name and ServerName pair by its average response since today's midnight and keeps
    ''' the 25 lowest averages. The server is reached through the customer's WebServer1ID, so a
    ''' customer without a matching Servers row drops out of the inner join.
    ''' </summary>
    Public Function GetTodaysFastestResponses() As DataTable
        Dim WCU As New WC_WelraNoUtilities  'Just makes sure that the database object exists
        Dim DAL As WC_Data = InitializeDataAccessLayer()
        DAL.ValidateSQLExpression = False
        Dim SQLExpression As New XElement(XName.Get("xml"))
        SQLExpression.Add("

--Most recent 10 tests
Declare @Today as datetime
Set @Today = Cast(CONVERT(VARCHAR(10),GETDATE(),101) as DateTime)
Select Top 25
Name
, ServerName
, ResponseTime = AVG(DateDiff(millisecond, RequestBegin,RequestEnd)/cast(1000 as float))
From WebsitePerformance Inner Join Customer On WebsitePerformance.CustomerID = Customer.CustomerID 
Inner Join Servers On Customer.WebServer1ID = Servers.ServerID
Where Customer.Internal = 0 And Customer.InActive = 0 And Failure = 0 and RequestBegin >= @Today
Group By Name, ServerName


Order bY AVG(DateDiff(millisecond, RequestBegin,RequestEnd)/cast(1000 as float)) ASC

                                               ")
        Dim SQL As String = SQLExpression.Value
        Dim DT As New DataTable()
        DAL.SetCommandTimeout(1500)
        DAL.GetDataAdapter(SQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(DT)

        Return DT


    End Function
    ''' <summary>
    ''' Returns one row per hour of day (0 to 23) in which a qualifying request began, ordered by
    ''' hour. Hours without requests are missing, so a quiet 09:00 to 10:00 shows as hour 9 absent
    ''' rather than as a zero row. Grouping also by date keeps hours of later dates in separate
    ''' rows.
    ''' </summary>
    Public Function GetTodaysHourlyResponseData() As DataTable
        Dim WCU As New WC_WelraNoUtilities  'Just makes sure that the database object exists
        Dim DAL As WC_Data = InitializeDataAccessLayer()
        DAL.ValidateSQLExpression = False
        Dim SQLExpression As New XElement(XName.Get("xml"))
        SQLExpression.Add("

--Todays High Level data
Declare @Today as datetime
Set @Today = Cast(CONVERT(VARCHAR(10),GETDATE(),101) as DateTime)

--Todays Hourly data

Select 
Date = Cast(CONVERT(VARCHAR(10),RequestBegin,101) as DateTime)
, Time = DatePart(hour, RequestBegin) 
, MaxResponse = MAX(DateDiff(millisecond, RequestBegin,RequestEnd)/cast(1000 as float)) 
, AvgResponse = AVG(DateDiff(millisecond, RequestBegin,RequestEnd)/cast(1000 as float))
, MinResponse = MIN(DateDiff(millisecond, RequestBegin,RequestEnd)/cast(1000 as float)) 

From WebsitePerformance
Inner Join Customer On WebsitePerformance.CustomerID = Customer.CustomerID 
Where Customer.Internal = 0 And Customer.InActive = 0 And Failure = 0 and RequestBegin >= @Today
Group By Cast(CONVERT(VARCHAR(10),RequestBegin,101) as DateTime), DatePart(hour, RequestBegin)
Order By  DatePart(hour, RequestBegin)

                                               ")
        Dim SQL As String = SQLExpression.Value
        Dim DT As New DataTable()
        DAL.SetCommandTimeout(1500)
        DAL.GetDataAdapter(SQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(DT)

        Return DT

    End Function

    ''' <summary>
    ''' Takes the 100 qualifying rows with the highest WebsitePerformance.ID since today's midnight,
    ''' averages them per Name and ServerName, and returns the 10 pairs whose latest RequestBegin is
    ''' newest. Each pair's average covers only its share of those 100 rows: a pair with 40 of them
    ''' is averaged over 40, and its older requests outside the 100 are ignored. The latest-request
    ''' column is selected without an alias.
    ''' </summary>
    Public Function GetTodaysRecentResponses() As DataTable
        Dim WCU As New WC_WelraNoUtilities  'Just makes sure that the database object exists
        Dim DAL As WC_Data = InitializeDataAccessLayer()
        DAL.ValidateSQLExpression = False
        Dim SQLExpression As New XElement(XName.Get("xml"))
        SQLExpression.Add("

--Most recent 10 tests
Declare @Today as datetime
Set @Today = Cast(CONVERT(VARCHAR(10),GETDATE(),101) as DateTime)
; with tmp_Data as (
Select Top 100
Name
, ServerName
, ResponseTime = DateDiff(millisecond, RequestBegin,RequestEnd)/cast(1000 as float)
, RequestBegin
From WebsitePerformance Inner Join Customer On WebsitePerformance.CustomerID = Customer.CustomerID 
Inner Join Servers On Customer.WebServer1ID = Servers.ServerID
Where Customer.Internal = 0 And Customer.InActive = 0 And Failure = 0 and RequestBegin >= @Today
Order bY WebsitePerformance.ID DESC
)
Select Top 10 Name, ServerName, ResponseTime = AVG(ResponseTime), Max(RequestBegin) From tmp_Data Group By Name, ServerName Order By Max(RequestBegin) DESC

                                               ")
        Dim SQL As String = SQLExpression.Value
        Dim DT As New DataTable()
        DAL.SetCommandTimeout(1500)
        DAL.GetDataAdapter(SQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(DT)

        Return DT

    End Function
    ''' <summary>
    ''' Gives Max, Avg and Min response per server and date from today's midnight on, pooling all
    ''' customers whose WebServer1ID points to that server. The query has no ORDER BY, so row order
    ''' is whatever SQL Server returns.
    ''' </summary>
    Public Function GetTodaysResponseByServerData() As DataTable
        Dim WCU As New WC_WelraNoUtilities  'Just makes sure that the database object exists
        Dim DAL As WC_Data = InitializeDataAccessLayer()
        DAL.ValidateSQLExpression = False
        Dim SQLExpression As New XElement(XName.Get("xml"))
        SQLExpression.Add("

--Last 30 days
Declare @Today as datetime
Set @Today = Cast(CONVERT(VARCHAR(10),GETDATE(),101) as DateTime)

--Todays Server Data

Select 
 Date = Cast(CONVERT(VARCHAR(10),RequestBegin,101) as DateTime)
, ServerName
, MaxResponse = MAX(DateDiff(millisecond, RequestBegin,RequestEnd)/cast(1000 as float)) 
, AvgResponse = AVG(DateDiff(millisecond, RequestBegin,RequestEnd)/cast(1000 as float))
, MinResponse = MIN(DateDiff(millisecond, RequestBegin,RequestEnd)/cast(1000 as float)) 

From WebsitePerformance Inner Join Customer On WebsitePerformance.CustomerID = Customer.CustomerID 
Inner Join Servers On Customer.WebServer1ID = Servers.ServerID
Where Customer.Internal = 0 And Customer.InActive = 0 And Failure = 0 and RequestBegin >= @Today
Group By Cast(CONVERT(VARCHAR(10),RequestBegin,101) as DateTime), ServerName
                                               ")
        Dim SQL As String = SQLExpression.Value
        Dim DT As New DataTable()
        DAL.SetCommandTimeout(1500)
        DAL.GetDataAdapter(SQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(DT)

        Return DT


    End Function
    ''' <summary>
    ''' Uses the same ranking as GetTodaysFastestResponses but descending, keeping the 25 highest
    ''' averages. It adds two flags per pair: Max over a CASE gives 1 if any of the pair's rows
    ''' belongs to a customer with LegacyDirectory (or SEODirectory) equal to 1, and 0 otherwise,
    ''' including when the column is NULL.
    ''' </summary>
    Public Function GetTodaysSlowestResponses() As DataTable
        Dim WCU As New WC_WelraNoUtilities  'Just makes sure that the database object exists
        Dim DAL As WC_Data = InitializeDataAccessLayer()
        DAL.ValidateSQLExpression = False
        Dim SQLExpression As New XElement(XName.Get("xml"))
        SQLExpression.Add("

--Most recent 10 tests
Declare @Today as datetime
Set @Today = Cast(CONVERT(VARCHAR(10),GETDATE(),101) as DateTime)
Select Top 25
Name
, ServerName
, ResponseTime = AVG(DateDiff(millisecond, RequestBegin,RequestEnd)/cast(1000 as float))
, IsLegacyDirectory = Max(CASE WHEN Customer.LegacyDirectory =  1 THEN 1 ELSE 0 END)
, IsSEODirectory = Max(CASE WHEN Customer.SEODirectory =  1 THEN 1 ELSE 0 END)
From WebsitePerformance Inner Join Customer On WebsitePerformance.CustomerID = Customer.CustomerID 
Inner Join Servers On Customer.WebServer1ID = Servers.ServerID
Where Customer.Internal = 0 And Customer.InActive = 0 And Failure = 0 and RequestBegin >= @Today
Group By Name, ServerName


Order bY AVG(DateDiff(millisecond, RequestBegin,RequestEnd)/cast(1000 as float)) DESC

                                               ")
        Dim SQL As String = SQLExpression.Value
        Dim DT As New DataTable()
        DAL.SetCommandTimeout(1500)
        DAL.GetDataAdapter(SQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(DT)

        Return DT

    End Function


End Class
