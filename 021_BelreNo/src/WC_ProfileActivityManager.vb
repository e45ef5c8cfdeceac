' Builds and runs one SQL Server query that merges recent contacts, mass communications, tasks,
' new members, payments and event sign-ups into a single activity feed ordered by date, and maps
' each row into a TeltaTia.WC_ProfileActivity. Both list methods get their query text from
' GetActivitySQL, open a reader on a new WC_Data, pass each row through MapDataReaderToObject, and
' dispose the WC_Data in Finally. GetActivitySQL chooses module sections by role access and joins
' them with UNION ALL inside CTEs. It then adds row numbering and a total count, and fills the
' [[...]] placeholders last. A separate method lists profile IDs from Listing_View that changed
' within a day window.
Imports System.Text

Public Class WC_ProfileActivityManager

    ''' <summary>
    ''' Returns every activity row within DaysToShow days for the profile, or for all profiles when
    ''' ProfileID is 0 or less, newest first. There is no paging and no role filtering, because
    ''' GetActivitySQL gets Skip, Take and RoleId as 0. The TotalRowCount column that the query adds
    ''' is ignored here.
    ''' </summary>
    Public Function GetProfileActivityList(ByVal ProfileID As Integer, ByVal DaysToShow As Integer, ByVal Keyword As String, Optional ByVal IncludeNonPublicActivity As Boolean = False) As List(Of TeltaTia.WC_ProfileActivity)
        Dim results As New List(Of TeltaTia.WC_ProfileActivity)

        Dim sqlExpression As String = Nothing
        Dim activityData As New WC_Data("")
        Try

            sqlExpression = GetActivitySQL(ProfileID, DaysToShow, Keyword, IncludeNonPublicActivity)

            activityData.ValidateSQLExpression = False

            ' The text runs as CommandType.Text with no parameters passed, because the @ProfileID
            ' variable is declared inside the batch itself.
            activityData.OpenDataReader(sqlExpression, CommandType.Text, Nothing)
            While activityData.DataReader.Read
                Dim tmp As New TeltaTia.WC_ProfileActivity
                MapDataReaderToObject(activityData.DataReader, tmp)
                ' Called after mapping, so the values it records are the ones just read from this
                ' row.
                tmp.SetCurrentObjectValuesAsObjectOriginalPropertyValues()

                results.Add(tmp)
            End While
            ' Reached only when reading finishes without an exception, while the Finally block
            ' still disposes activityData on every path.
            activityData.CloseDataReader()

        Catch ex As Exception
            Throw ex
        Finally
            activityData.Dispose()
        End Try

        Return results
    End Function

    ''' <summary>
    ''' Runs the same query as GetProfileActivityList but adds row-number paging and a role check
    ''' per module. TotalRowCount is reset to 0 first, so it stays 0 when no rows come back.
    ''' Otherwise it receives the count of all matching rows before paging, not the number returned.
    ''' </summary>
    Public Function GetProfileActivityListLimited(ByVal ProfileID As Integer, ByVal DaysToShow As Integer, ByVal Keyword As String, ByVal Skip As Integer, ByVal Take As Integer, ByRef TotalRowCount As Integer, Optional ByVal IncludeNonPublicActivity As Boolean = False, Optional ByVal RoleId As Integer = 0) As List(Of TeltaTia.WC_ProfileActivity)
        Dim results As New List(Of TeltaTia.WC_ProfileActivity)
        TotalRowCount = 0
        Dim sqlExpression As String = Nothing
        Dim activityData As New WC_Data("")
        Try
            sqlExpression = GetActivitySQL(ProfileID, DaysToShow, Keyword, IncludeNonPublicActivity, Skip, Take, RoleId)

            activityData.ValidateSQLExpression = False

            activityData.OpenDataReader(sqlExpression, CommandType.Text, Nothing)
            Dim isFirstRecord As Boolean = True
            While activityData.DataReader.Read
                Dim tmp As New TeltaTia.WC_ProfileActivity
                MapDataReaderToObject(activityData.DataReader, tmp)
                tmp.SetCurrentObjectValuesAsObjectOriginalPropertyValues()

                results.Add(tmp)
                ' Every row carries the same TotalRowCount, because the count CTE has one row and
                ' is cross joined to every data row, so reading it from the first row is enough.
                If isFirstRecord Then
                    TotalRowCount = CInt(WC_Data.GetDataReaderItemValue("TotalRowCount", activityData.DataReader).ToString())
                    isFirstRecord = False
                End If
            End While
            activityData.CloseDataReader()

        Catch ex As Exception
            Throw ex
        Finally
            activityData.Dispose()
        End Try

        Return results
    End Function

    ''' <summary>
    ''' Gets the Profile_ProfileIDs (for profiles that are acting as members) that have been recently updated across all activity related tables.  
    ''' 2020.12.02 Note: Update (testing for update activity only, not any additional communications) if Activity report is being updated to include
    ''' additional communication options. i.e. •	Updated the Activity report to include mail communications. 
    ''' </summary>
    Public Function GetProfileIDsForRecentlyUpdatedProfiles(ByVal DaysSinceLastActivity As Integer, Optional ByVal OnlyMembers As Boolean = False) As List(Of Integer)
        Dim results As New List(Of Integer)
        Dim sqlExpression As String
        Dim data As New WC_Data("")
        Try
            ' A profile qualifies only when all three dates fall inside the window, since the
            ' conditions are joined with AND. In SQL Server, GetDate()-N on a datetime subtracts N
            ' days, so with DaysSinceLastActivity 7 each date must be later than now minus seven
            ' days. The (1=1) lets every later clause begin with and.
            sqlExpression = "Select Profile_ProfileID from Listing_View where (1=1) and Profile_DateChanged > GetDate()-" & DaysSinceLastActivity & " and Listing_DateChanged > GetDate()-" & DaysSinceLastActivity & " and MemberActivity_LastActivityDate > GetDate()-" & DaysSinceLastActivity & ""
            If OnlyMembers Then
                sqlExpression = sqlExpression & " and Profile_Member = 1"
            End If
            ' Highest profile IDs come first in the returned list.
            sqlExpression = sqlExpression & " order by Profile_ProfileID Desc"
            data.ValidateSQLExpression = False

            data.OpenDataReader(sqlExpression, CommandType.Text, Nothing)
            While data.DataReader.Read
                ' CInt throws on a null Profile_ProfileID, and the Catch rethrows that exception
                ' to the caller.
                results.Add(CInt(data.DataReader("Profile_ProfileID")))
            End While
            data.CloseDataReader()

        Catch ex As Exception
            Throw ex
        Finally
            data.Dispose()
        End Try
        Return results
    End Function

    ''' <summary>
    ''' Produces the full SQL batch text and runs nothing itself. The steps go in a fixed order:
    ''' pick the IsPublic filter, choose sections by role, wrap them in CTEs, append the paged or
    ''' unpaged final SELECT, then replace every [[...]] placeholder. Replacement has to come last
    ''' because the placeholders sit inside the section text and the Declare line.
    ''' </summary>
    Private Function GetActivitySQL(ByVal ProfileID As Integer, ByVal DaysToShow As Integer, ByVal Keyword As String, Optional ByVal IncludeNonPublicActivity As Boolean = False, Optional Skip As Integer = 0, Optional Take As Integer = 0, Optional RoleId As Integer = 0) As String
        Dim IsPublicCondition As String
        IsPublicCondition = " in (1)"
        ' The filter is spliced into the contact and task sections through embedded expressions.
        ' By default only IsPublic = 1 rows appear, and True admits 0 as well. The new member,
        ' payment, event and mass communication sections have no IsPublic filter.
        If IncludeNonPublicActivity = True Then IsPublicCondition = " in (1,0) "

        ' Negative values become 0, which the paging test further down treats as not set.
        Skip = Math.Max(0, Skip)
        Take = Math.Max(0, Take)
        Dim commandText As String = ""
        Try
            Dim security As New WC_SecurityManager

            Dim selectStatements As New List(Of XElement)

            ' A RoleId of 0 or less includes this section without a security check, and OrElse
            ' means UserHasFullOrReadOnlyAccess is not called in that case. Each later section
            ' repeats this test with its own module.
            If RoleId <= 0 OrElse security.UserHasFullOrReadOnlyAccess(WC_SecurityElement.WC_SecurityElementName.Contacts_Module, RoleId) = True Then
                ' Each section emits twelve columns. UNION ALL pairs columns across sections by
                ' position and takes their names from the first section included, so a new column
                ' must go at the same position in every section. Contacts with MessageID 0 use the
                ' profile's ReportName as Name. Mass communications give one row per MessageID,
                ' with Amount as the count of its COM_CommunicationQueue rows and ProfileID 0.
                ' They have no profile placeholder, so they appear even when a ProfileID is given.
                selectStatements.Add(<xml>
                                         SELECT C.DateCreated AS [DatePosted],
                                             C.ContactDate AS [DateClosed],
                                             C.ContactDate AS [DateDue],
                                             C.Subject AS [Title],
                                             C.ContactID AS [ID],
                                             'Contact' AS [Type],
                                             P.ReportName AS [Name],
                                             C.Descr AS [Descr],
                                             0 AS [Amount],
                                             1 AS [Closed],
                                             C.ProfileID AS [ProfileID],
                                             C.ContactType AS [ActivityType]
                                         FROM Contact C
                                             INNER JOIN Profile P ON C.ProfileID = P.ProfileID 
                                         WHERE C.IsPublic <%= IsPublicCondition %> [[contactswhere]] AND C.DateCreated > DATEADD(DAY, -[[daystoshow]], GetDate()) AND C.MessageID = 0

                                         UNION ALL

                                         SELECT MAX(Q.DateCreated) AS [DatePosted],
                                             Q.DateAndTimeActuallySent AS [DateClosed],
                                             Q.DateAndTimeToSend AS [DateDue],
                                             Q.Subject AS [Title],
                                             Q.MessageID AS [ID],
                                             'MassCommunication' AS [Type],
                                             MAX(CONVERT(nvarchar(200), Q.SendFrom)) AS [Name],
                                             '' AS [Descr],
                                             COUNT(C.CommunicationID) AS [Amount],
                                             1 AS [Closed],
                                             0 AS [ProfileID],
                                             N'' AS [ActivityType]
                                         FROM COM_MessageQueue Q
                                             INNER JOIN COM_CommunicationQueue C ON Q.MessageID = C.MessageID
                                         WHERE Q.DateAndTimeActuallySent >= DATEADD(DAY, -[[daystoshow]], GETDATE())
                                         GROUP BY Q.MessageID, Q.DateCreated, Q.DateAndTimeActuallySent, Q.DateAndTimeToSend, Q.Subject
                                     </xml>)
            End If

            If RoleId <= 0 OrElse security.UserHasFullOrReadOnlyAccess(WC_SecurityElement.WC_SecurityElementName.Tasks_And_Projects_Module, RoleId) = True Then
                ' Tasks report Type GlobalTask when GlobalTask is 1 and Task otherwise, and Closed
                ' is always 0. Descr joins PublicNotes and Notes with +, which in SQL Server
                ' yields NULL when either side is NULL under the default null concatenation
                ' setting.
                selectStatements.Add(<xml>
                                         SELECT 
                                             T.DateCreated AS [DatePosted],
                                             T.DateClosed AS [DateClosed],
                                             T.DateDue AS [DateDue],
                                             T.Descr AS [Title],
                                             T.TaskID AS [ID],
                                             CASE T.GlobalTask 
                                                 WHEN 1 THEN 'GlobalTask' 
                                                 ELSE 'Task' 
                                             END AS [Type],
                                             P.ReportName AS [Name],
                                             CONVERT(nvarchar(max), T.PublicNotes) + CONVERT(nvarchar(max), T.Notes) as [descr],
                                             0 AS [Amount],
                                             0 AS [Closed],
                                             T.ProfileID AS [ProfileID],
                                             T.TaskType AS [ActivityType]
                                         FROM Tasks T 
                                             INNER JOIN Profile P On T.ProfileID = P.ProfileID 
                                         Where T.IsPublic  <%= IsPublicCondition %>  [[taskswhere]] AND T.datecreated > DATEADD(DAY, -[[daystoshow]], GETDATE())

                                     </xml>)
            End If

            If RoleId <= 0 OrElse security.UserHasFullOrReadOnlyAccess(WC_SecurityElement.WC_SecurityElementName.Profiles_Module, RoleId) = True Then
                ' New members come straight from Profile, with the profile as both ID and
                ' ProfileID. The Member = 1 restriction is not in this text; it arrives through
                ' [[newmemberswhere]], both for a single profile and for all profiles.
                selectStatements.Add(<xml>
                                        SELECT
                                            P.DateCreated AS [DatePosted],
                                            P.NextContactDate AS [DateDue],
                                            P.DateInactive AS [DateClosed],
                                            '' AS [Title],
                                            P.ProfileID AS [ID],
                                            'NewMember' AS [Type],
                                            P.ReportName AS [Name],
                                            '' AS [Descr],
                                            0 AS [Amount],
                                            0 AS [Closed],
                                            P.ProfileID AS [ProfileID],
                                            'NewMember' AS [ActivityType]
                                        FROM Profile P 
                                        WHERE (1=1) [[newmemberswhere]] AND P.DateCreated > DATEADD(DAY, -[[daystoshow]], GETDATE())
                                        </xml>)
            End If

            If RoleId <= 0 OrElse security.UserHasFullOrReadOnlyAccess(WC_SecurityElement.WC_SecurityElementName.Revenue_Module, RoleId) = True Then
                ' A payment appears only with a matching PaymentTypes row and PaymentHeader row,
                ' because both joins are inner. Name is the name on the card. When a ProfileID is
                ' given, the filter is on the header's ProfileID, while the ProfileID column is
                ' taken from InvoicePayments.
                selectStatements.Add(<xml>
                                     SELECT 
                                         IP.DateCreated AS [DatePosted],
                                         IP.PaymentDate AS [DateDue],
                                         IP.ApplyDate AS [DateClosed],
                                         '' AS [Title],
                                         IP.PaymentID AS [ID],
                                         'Payment' AS [Type],
                                         IP.CC_NameOnCard AS [Name],
                                         '' AS [Descr],
                                         IP.Amount AS [Amount],
                                         0 AS [Closed],
                                         IP.ProfileId AS [ProfileID],
                                         PT.PaymentType AS [ActivityType]
                                     FROM InvoicePayments IP 
                                         INNER JOIN PaymentTypes PT ON IP.PaymentTypeID = PT.PaymentTypeID
                                         INNER JOIN PaymentHeader on IP.PaymentHeaderId = PaymentHeader.PaymentHeaderId
                                     Where (1=1) [[paymentswhere]] AND IP.DateCreated > DATEADD(DAY, -[[daystoshow]], GETDATE())
                                     </xml>)
            End If
            If RoleId <= 0 OrElse security.UserHasFullOrReadOnlyAccess(WC_SecurityElement.WC_SecurityElementName.Events_Module, RoleId) = True Then
                ' Pending and completed sign-ups are both limited to events with Version 2, and
                ' both dates are the literal 1900-01-01. For a completed sign-up with FName A,
                ' LName B and OrgName X, the Name CASE gives 'A B (X)'. With a blank OrgName it
                ' gives 'A B', and with blank names and OrgName X it gives 'X'. Pending sign-ups
                ' always use the form with parentheses.
                selectStatements.Add(<xml>

                                     SELECT
                                         ESHT.DateCreated AS [DatePosted],
                                     	'1900-01-01 00:00:00.000' AS [DateDue],
                                     	'1900-01-01 00:00:00.000' AS [DateClosed],
                                         '' AS [Title],
                                         ESHT.EventSignUpID AS [ID],
                                         'PendingEventRegistration' AS [Type],
                                         (ESHT.FName + ' ' + ESHT.LName + ' (' + ESHT.OrgName + ')') AS [Name],
                                         '' AS [Descr],
                                         ESHT.Amount AS [Amount],
                                         0 AS [Closed],
                                         ESHT.ProfileId AS [ProfileID],
                                         '' AS [ActivityType]
                                     FROM EventSignUpsHT ESHT 
                                         INNER JOIN EventList EL ON ESHT.EventID = EL.EventID
                                     WHERE EL.Version = 2 [[pendingeventregistrationswhere]] AND ESHT.DateCreated > DATEADD(DAY, -[[daystoshow]], GETDATE())

                                     UNION ALL

                                     SELECT 
                                         ES.DateCreated AS [DatePosted],
                                     	'1900-01-01 00:00:00.000' AS [DateDue],
                                     	'1900-01-01 00:00:00.000' AS [DateClosed],
                                     	'' AS [Title],
                                         ES.EventSignUpID AS [ID],
                                         'EventRegistration' AS [Type],
                                         CASE 
                                         	WHEN (LTRIM(RTRIM(ES.OrgName)) != '') AND (LTRIM(RTRIM(ES.FName + ' ' + ES.LName)) != '') THEN (ES.FName + ' ' + ES.LName + ' (' + ES.OrgName + ')') 
                                         	WHEN LTRIM(RTRIM(ES.OrgName)) != '' THEN ES.OrgName 
                                         	ELSE ES.FName + ' ' + ES.LName END As [Name],
                                         '' AS [Descr],
                                         ES.Amount AS [Amount],
                                         0 AS [Closed],
                                         ES.ProfileId AS [ProfileID],
                                         '' AS [ActivityType]
                                     FROM EventSignUps ES
                                         INNER JOIN EventList EL on ES.EventID = EL.EventID
                                     WHERE EL.Version = 2 [[eventregistrationswhere]] AND  ES.DateCreated > DATEADD(DAY, -[[daystoshow]], GETDATE())
                                     </xml>)
            End If
            ' Used when the role may see no module. It keeps the CTE valid SQL, and WHERE 1 = 2
            ' means it returns no rows, so the caller gets an empty list and a TotalRowCount of 0.
            Dim selectStatementsText As String = "SELECT 0 as ID, '' as DatePosted, '' as Name, 0 as Amount, 0 as ProfileId, '' as ActivityType FROM Contact WHERE 1 = 2"
            If selectStatements.Count > 0 Then
                ' x.Value takes the text content of each xml element without the wrapper tag.
                ' Sections join in the order they were added: contacts, tasks, new members,
                ' payments, events.
                selectStatementsText = String.Join(vbCrLf & "UNION ALL" & vbCrLf, selectStatements.Select(Function(x) x.Value))
            End If

            ' The batch declares @ProfileID from the [[profileid]] placeholder, and the leading
            ' semicolon ends the SET statement so WITH starts a new one. allRecentData_cte numbers
            ' rows from 1 by DatePosted descending. allRecentDataCount_cte holds one row counting
            ' all of them, taken before any paging.
            commandText = <xml>

Declare @ProfileID as int
Set @ProfileID = [[profileid]]


;with tmp_Data as (
<%= selectStatementsText %>
),

allRecentData_cte AS (
	SELECT ROW_NUMBER() OVER (ORDER BY tmp_Data.DatePosted DESC) AS [RowNum], * 
	FROM tmp_Data 
),
allRecentDataCount_cte AS (
	SELECT COUNT(*) AS TotalRowCount 
	FROM allRecentData_cte
)
                           </xml>.Value

            Dim commandTextBuilder As New StringBuilder()
            commandTextBuilder.Append(commandText)
            ' Paging applies when either value is positive, and Take acts as the last row number
            ' rather than a count. Skip 10 and Take 20 give RowNum BETWEEN 10 AND 20, Skip 10
            ' alone gives RowNum > 10, and Take 20 alone gives RowNum <= 20.
            If Skip > 0 OrElse Take > 0 Then
                Dim take1 As Integer = Math.Max(1, Take)
                Dim rowCondition As String = ""
                If (Skip > 0 AndAlso Take > 0) Then
                    rowCondition = "RowNum BETWEEN {0} AND {1}"
                ElseIf (Skip > 0) Then
                    rowCondition = "RowNum > {0}"
                ElseIf (Take > 0) Then
                    rowCondition = "RowNum <= {1}"
                End If

                ' Listing both CTEs in FROM cross joins every data row with the single count row,
                ' which adds TotalRowCount to each row.
                commandTextBuilder.Append("SELECT allRecentData_cte.*, allRecentDataCount_cte.TotalRowCount as TotalRowCount FROM allRecentData_cte, allRecentDataCount_cte WHERE ")
                ' AppendFormat fills {0} with Skip and {1} with Take, and the pattern chosen above
                ' may use only one of them.
                commandTextBuilder.AppendFormat(rowCondition, Skip, Take)
                commandTextBuilder.Append(" ORDER BY allRecentData_cte.DatePosted DESC")
            Else
                commandTextBuilder.Append("SELECT allRecentData_cte.*, allRecentDataCount_cte.TotalRowCount as TotalRowCount FROM allRecentData_cte, allRecentDataCount_cte ORDER BY allRecentData_cte.DatePosted DESC")
            End If
            Dim contactsWhere As String = ""
            Dim taskswhere As String = ""
            Dim newmemberswhere As String = ""
            Dim paymentswhere As String = ""
            Dim pendingeventregistrationswhere As String = ""
            Dim eventregistrationswhere As String = ""
            ' With a positive ProfileID, contacts and tasks match that profile or any RelProfileID
            ' linked to it through a primary relation type joined on InvRelationTypeID. New
            ' members must be that profile and a member, and payments and both kinds of event
            ' sign-up match the profile directly.
            If ProfileID > 0 Then
                contactsWhere = " AND (C.ProfileID = @ProfileID or C.ProfileID in (Select RelProfileID From ProfileRelations Inner Join RelationType on ProfileRelations.InvRelationTypeID = RelationType.RelationTypeID Where RelationType.PrimaryRelation = 1 AND ProfileRelations.ProfileID = @ProfileID))  "
                taskswhere = " AND (T.ProfileID = @ProfileID or T.ProfileID in (Select RelProfileID From ProfileRelations Inner Join RelationType on ProfileRelations.InvRelationTypeID = RelationType.RelationTypeID Where RelationType.PrimaryRelation = 1 AND ProfileRelations.ProfileID = @ProfileID)) "
                newmemberswhere = " AND P.ProfileID = @ProfileID AND P.Member = 1"
                paymentswhere = " AND paymentheader.ProfileID = @ProfileID"
                pendingeventregistrationswhere = " AND ESHT.ProfileID = @ProfileID"
                eventregistrationswhere = " AND ES.ProfileID = @ProfileID"
            Else
                ' With no ProfileID, contacts and tasks are limited to profiles that appear as
                ' RelProfileID in some primary relation, and new members to Member = 1. Payments
                ' and event sign-ups are not filtered by profile.
                contactsWhere = " AND (C.ProfileID in (Select RelProfileID From ProfileRelations Inner Join RelationType on ProfileRelations.RelationTypeID = RelationType.RelationTypeID Where RelationType.PrimaryRelation = 1))  "
                taskswhere = " AND (T.ProfileID in (Select RelProfileID From ProfileRelations Inner Join RelationType on ProfileRelations.RelationTypeID = RelationType.RelationTypeID Where RelationType.PrimaryRelation = 1)) "
                newmemberswhere = " AND P.Member = 1"
                paymentswhere = ""
                pendingeventregistrationswhere = ""
                eventregistrationswhere = ""
            End If

            ' String.Replace swaps every occurrence, which matters for [[daystoshow]] because it
            ' appears in each section. Placeholders whose section was left out simply find no
            ' match. With DaysToShow 30, each date test becomes DATEADD(DAY, -30, GETDATE()).
            commandText = commandTextBuilder.ToString().Replace("[[profileid]]", ProfileID.ToString).Replace("[[daystoshow]]", CStr(DaysToShow)).Replace("[[contactswhere]]", contactsWhere).Replace("[[taskswhere]]", taskswhere).Replace("[[newmemberswhere]]", newmemberswhere).Replace("[[paymentswhere]]", paymentswhere).Replace("[[pendingeventregistrationswhere]]", pendingeventregistrationswhere).Replace("[[eventregistrationswhere]]", eventregistrationswhere)
        Catch ex As Exception
            Throw ex
        End Try

        Return commandText
    End Function


    ''' <summary>
    ''' Copies each known column into obj only when the reader has that column, so a result set
    ''' without it leaves the property untouched. Dates, ID and Amount pass through ToString before
    ''' CDate, CInt or CDbl, so they follow the current culture's parsing. Closed and ProfileID are
    ''' converted from the raw value.
    ''' </summary>
    Public Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As TeltaTia.WC_ProfileActivity)
        ' Load data reader values into object

        If WC_Data.DataReaderHasColumn("DatePosted", DataReader) = True Then
            obj.DatePosted = CDate(WC_Data.GetDataReaderItemValue("DatePosted", DataReader).ToString)
        End If

        If WC_Data.DataReaderHasColumn("DateDue", DataReader) = True Then
            obj.DateDue = CDate(WC_Data.GetDataReaderItemValue("DateDue", DataReader).ToString)
        End If

        If WC_Data.DataReaderHasColumn("DateClosed", DataReader) = True Then
            obj.DateClosed = CDate(WC_Data.GetDataReaderItemValue("DateClosed", DataReader).ToString)
        End If

        If WC_Data.DataReaderHasColumn("Title", DataReader) = True Then
            obj.Title = WC_Data.GetDataReaderItemValue("Title", DataReader).ToString
        End If

        If WC_Data.DataReaderHasColumn("ID", DataReader) = True Then
            obj.ID = CInt(WC_Data.GetDataReaderItemValue("ID", DataReader).ToString)
        End If

        If WC_Data.DataReaderHasColumn("Type", DataReader) = True Then
            obj.Type = WC_Data.GetDataReaderItemValue("Type", DataReader).ToString
        End If

        If WC_Data.DataReaderHasColumn("Name", DataReader) = True Then
            obj.Name = WC_Data.GetDataReaderItemValue("Name", DataReader).ToString
        End If

        If WC_Data.DataReaderHasColumn("Descr", DataReader) = True Then
            obj.Descr = WC_Data.GetDataReaderItemValue("Descr", DataReader).ToString
        End If

        If WC_Data.DataReaderHasColumn("Amount", DataReader) = True Then
            obj.Amount = CDbl(WC_Data.GetDataReaderItemValue("Amount", DataReader).ToString)
        End If

        If WC_Data.DataReaderHasColumn("Closed", DataReader) = True Then
            ' Every section returns 1 or 0 here, which CBool turns into True or False.
            obj.Closed = CBool(WC_Data.GetDataReaderItemValue("Closed", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then
            obj.ProfileID = CInt(WC_Data.GetDataReaderItemValue("ProfileID", DataReader))
        End If

        If WC_Data.DataReaderHasColumn("ActivityType", DataReader) = True Then
            obj.ActivityType = WC_Data.GetDataReaderItemValue("ActivityType", DataReader).ToString
        End If

    End Sub

End Class
