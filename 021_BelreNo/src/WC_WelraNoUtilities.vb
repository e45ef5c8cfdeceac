' Reads the environment's connection strings, license key and client corp profile ID once, when an
' instance is built, and then serves lookups, filter lists, a revenue report and profile sync
' against those databases. Most instance methods read fields the constructor fills, and the shared
' helpers build a throwaway instance to reach them. The profile and relation managers are created
' on first use and then reused by every later call on the same instance. Profile sync takes a
' saved source profile, matches it to existing profiles by email and name, then updates or inserts
' both profiles and paired employer/employee relation rows.
Imports WelviNo
Imports System.Data.SqlClient
Imports System.Globalization
Imports System.Web

''' <summary>
''' Each instance holds its own copies of the connection strings taken at construction, so a change
''' to the environment afterwards is seen only by instances built later.
''' </summary>
Public Class WC_WelraNoUtilities

    Private mstr_WELRANOConnectionString As String = ""
    Private mstr_LicenseKey As String = ""
    ''' <summary>
    ''' Zero means "not resolved yet"; the GetClientWelraNoProfileID property resolves it lazily.
    ''' </summary>
    Private mint_ClientWelraNoProfileID As Integer = 0
    Private mstr_WelraNoLicenseKey As String = "LICENSE_KEY"
    Private mstr_AppManagerConnectionString As String = ""
    Private mstr_ReadOnlyCorpConnectionString As String = ""

    Private mint_CorpProfileID As Integer = 17166

    ''' <summary>
    ''' Comma-separated with a space after each comma; DigitalMediaTaskTypes returns the text
    ''' exactly as written here.
    ''' </summary>
    Private mstr_DigitalMediaTaskTypes As String = "WebAdv_AptAtChamber, WebAdv_AptAtBusiness, WebAdv_PhoneConsult"
    ''' <summary>
    ''' Spliced unquoted into SQL IN (...) lists by GetCorpBookingSQl, so every entry must stay a
    ''' bare integer separated by commas.
    ''' </summary>
    Private mstr_DigitalMediaRevenueItemNums As String = "249,248,247,246,231,230,219,188,44,187,217,216,111,113,117,116,115,114,112,110"

    ''' <summary>
    ''' Backing fields for the lazily built managers; Nothing until the matching property is first
    ''' read.
    ''' </summary>
    Private mobj_ProfileManager As WC_ProfileManager
    Private mobj_ProfileRelationManager As WC_ProfileRelationManager

    ''' <summary>
    ''' Builds a whole instance, with its culture change and environment read, just to return one
    ''' field, so every call repeats the constructor's work.
    ''' </summary>
    Public Shared Function AppManagerConnectionString() As String
        Dim DBUtil As New WC_WelraNoUtilities
        Return DBUtil.WELRANOAppManagerConnectionString
    End Function

    ''' <summary>
    ''' The value comes from a field initializer, yet the full constructor still runs on each call.
    ''' </summary>
    Public Shared Function DigitalMediaTaskTypes() As String
        Dim DBUtil As New WC_WelraNoUtilities
        Return DBUtil.WELRANODigitalMediaTaskTypes
    End Function

    ''' <summary>
    ''' Same fixed list that GetCorpBookingSQl splices into its digital media and renewal
    ''' subqueries.
    ''' </summary>
    Public Shared Function DigitalMediaRevenueItemNums() As String
        Dim DBUtil As New WC_WelraNoUtilities
        Return DBUtil.WELRANODigitalMediaRevenueItemNums
    End Function

    ''' <summary>
    ''' When the backing value is 0 the getter calls GetClientCorpProfileID and caches the result;
    ''' if that also yields 0, every later read queries again. Setting 0 forces a fresh lookup on
    ''' the next read.
    ''' </summary>
    Public Property GetClientWelraNoProfileID() As Integer
        Get
            If mint_ClientWelraNoProfileID = 0 Then
                mint_ClientWelraNoProfileID = GetClientCorpProfileID()
            End If
            Return mint_ClientWelraNoProfileID
        End Get
        Set(value As Integer)
            mint_ClientWelraNoProfileID = value
        End Set
    End Property
    Public ReadOnly Property WELRANOConnectionString() As String
        Get
            Return mstr_WELRANOConnectionString
        End Get
    End Property
    Public ReadOnly Property WELRANOAppManagerConnectionString() As String
        Get
            Return mstr_AppManagerConnectionString
        End Get
    End Property
    Public ReadOnly Property WELRANODigitalMediaTaskTypes() As String
        Get
            Return mstr_DigitalMediaTaskTypes
        End Get
    End Property
    Public ReadOnly Property WELRANODigitalMediaRevenueItemNums() As String
        Get
            Return mstr_DigitalMediaRevenueItemNums
        End Get
    End Property

    ''' <summary>
    ''' The first read builds the manager as an offline process on the main connection string and
    ''' initialises its data layer; later reads return that same object. Assigning Nothing makes the
    ''' next read build a new one.
    ''' </summary>
    Public Property ProfileManager() As WC_ProfileManager
        Get
            If mobj_ProfileManager Is Nothing Then
                mobj_ProfileManager = New WC_ProfileManager
                mobj_ProfileManager.IsOfflineProcess = True
                mobj_ProfileManager.ConnectionString = WELRANOConnectionString()
                mobj_ProfileManager.InitializeDataAccessLayer()
            End If
            Return mobj_ProfileManager
        End Get
        Set(value As WC_ProfileManager)
            mobj_ProfileManager = value
        End Set
    End Property
    ''' <summary>
    ''' Built like ProfileManager, on the main connection string, but without the offline flag.
    ''' </summary>
    Public Property ProfileRelationManager() As WC_ProfileRelationManager
        Get
            If mobj_ProfileRelationManager Is Nothing Then
                mobj_ProfileRelationManager = New WC_ProfileRelationManager
                mobj_ProfileRelationManager.ConnectionString = WELRANOConnectionString()
                mobj_ProfileRelationManager.InitializeDataAccessLayer()
            End If
            Return mobj_ProfileRelationManager
        End Get
        Set(value As WC_ProfileRelationManager)
            mobj_ProfileRelationManager = value
        End Set
    End Property

    Public Sub New()
        ' Any exception in the steps below is caught and discarded, so a failing step leaves that
        ' field and every later one at its initial value, and the object is still returned.
        Try
            ' Changes the culture of the whole calling thread, not just this object;
            ' GetCorpBookingSQl relies on it when it writes dates with ToShortDateString, so 5
            ' March 2024 becomes "3/5/2024" in the SQL text.
            System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

            Dim objEnvironmentManager As New WC_EnvironmentManager()
            Dim ec As WC_EnvironmentConfig
            ec = objEnvironmentManager.GetEnvironmentConfig

            ' Copied once; the connection string properties and the managers built later all read
            ' these copies.
            mstr_AppManagerConnectionString = ec.AppManagerDbProviderConnectionString
            mstr_WELRANOConnectionString = ec.WelraNoDbProviderConnectionString
            mstr_ReadOnlyCorpConnectionString = ec.WelraNoDbProviderConnectionStringReadOnly
            mstr_LicenseKey = WC_ApplicationManager.ApplicationInstance().LicKey

            ' Use app manager to get corp_profileid
            If System.Web.HttpContext.Current IsNot Nothing Then
                ' Inside a web request the ID goes through GetClientCorpProfileID, which may query
                ' the app manager database; outside one, the application instance's value is taken
                ' as is, even when it is 0.
                mint_ClientWelraNoProfileID = GetClientCorpProfileID()
            Else
                mint_ClientWelraNoProfileID = WC_ApplicationManager.ApplicationInstance().WC_Corp_ProfileID()
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Asks the customer manager for the connection string stored for the given corp profile ID,
    ''' passing False as its second argument; any failure is rethrown to the caller.
    ''' </summary>
    Public Function GetClientConnectionString(ByVal WCCorpProfileID As Integer) As String
        Dim strConnectionString As String = ""
        Try

            'Get customers corp connection string
            Dim objWCCustomerDBInfoManager As New WC_AppManager_CustomerManager
            strConnectionString = objWCCustomerDBInfoManager.GetCustomerConnectionStringByCorpProfileID(WCCorpProfileID, False)

        Catch ex As Exception
            Throw ex
        End Try
        Return strConnectionString
    End Function
    ''' <summary>
    ''' Read-only corp database connection string; CorpActiveBillingCount and
    ''' GetCorpBillingRecordsForCorpProfileID use it in place of the main one.
    ''' </summary>
    Public Function GetReadOnlyCorpConnectionString() As String
        Return mstr_ReadOnlyCorpConnectionString
    End Function
    ''' <summary>
    ''' UpdateCorpProfilesForSavedProfile checks this flag and writes nothing when it is True.
    ''' </summary>
    Public Shared Function IsInternalCorpDatabase() As Boolean
        Return WC_ApplicationManager.ApplicationInstance.Internal
    End Function
    ''' <summary>
    ''' Uses the application instance's corp profile ID when it is positive; otherwise reads it from
    ''' the app manager Customer row for the application's CustomerID. The constructor and the
    ''' GetClientWelraNoProfileID getter both rely on this.
    ''' </summary>
    Public Function GetClientCorpProfileID() As Integer
        Dim intClientCorpProfileID As Integer = 0
        'Get CorpProfileID for this customer
        ' Use app manager to get corp_profileid
        If WC_ApplicationManager.ApplicationInstance.WC_Corp_ProfileID > 0 Then
            intClientCorpProfileID = WC_ApplicationManager.ApplicationInstance.WC_Corp_ProfileID
        Else
            ' Disposed in the Finally block so the connection is released whether the query
            ' succeeds or throws.
            Dim DBUtil As New WC_Data(mstr_AppManagerConnectionString)
            Try

                ' Top 1 takes the first matching row if several customers share the ID.
                Dim strSQL As String = "Select Top 1 WC_Corp_ProfileID From Customer Where CustomerID = " & WC_ApplicationManager.ApplicationInstance.CustomerID
                intClientCorpProfileID = DBUtil.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)

            Catch ex As Exception
                Throw ex
            Finally
                DBUtil.Dispose()
            End Try
        End If
        Return intClientCorpProfileID

    End Function

    ''' <summary>
    ''' True when at least one Customer row has the ID; zero rows gives False, and a database error
    ''' is rethrown.
    ''' </summary>
    Public Function IsValidCustomerID(ByVal CustomerID As Integer) As Boolean
        Dim blnIsValidCustomerID As Boolean = False
        Dim DBUtil As New WC_Data(mstr_AppManagerConnectionString)
        Try
            Dim strSQL As String = "Select Count(1) From Customer Where CustomerID = " & CustomerID.ToString
            Dim intCount As Integer = DBUtil.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)
            If intCount > 0 Then blnIsValidCustomerID = True

        Catch ex As Exception
            Throw ex
        Finally
            DBUtil.Dispose()
        End Try
        Return blnIsValidCustomerID
    End Function

    ''' <summary>
    ''' No return type is declared, so the result comes back as an Object that holds a Boolean. Keys
    ''' of 10 characters or fewer return False without a query; a Nothing key fails on Length before
    ''' anything else runs.
    ''' </summary>
    Public Function IsValidLicenseKey(ByVal LicenseKey As String)
        If LicenseKey.Length > 10 Then
            Dim DBUtil As New WC_Data(mstr_AppManagerConnectionString)
            Try
                ' Single quotes are doubled before the key is placed inside the quoted SQL
                ' literal.
                Dim strSQL As String = String.Format("Select Count(1) From Customer Where LicKey = '{0}'", LicenseKey.Replace("'", "''"))
                Dim intCount As Integer = DBUtil.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)
                If intCount > 0 Then Return True
                Return False
            Catch ex As Exception
                Throw ex
            Finally
                DBUtil.Dispose()
            End Try
        End If
        Return False
    End Function

    ''' <summary>
    ''' Reads the customer ID from the key's characters after the tenth: a key of 10 characters
    ''' followed by "123" gives Mid(key, 11) = "123", which becomes 123 and is checked against the
    ''' Customer table. Any failure along the way returns 0.
    ''' </summary>
    Public Function GetCustomerIDFromLicenseKey(ByVal LicenseKey As String) As Integer
        Dim CustomerID As Integer = 0
        If LicenseKey.Length > 10 Then
            Dim strCustomerID As String = Mid(LicenseKey, 11)
            If WC_TextUtilities.IsOnlyNumericCharacters(strCustomerID) Then
                ' Implicit String-to-Integer conversion; a digit string too large for Integer
                ' overflows and throws here.
                Dim intCustomerID As Integer = strCustomerID
                If IsValidCustomerID(intCustomerID) Then
                    CustomerID = intCustomerID
                End If
            End If
        End If
        Return CustomerID
    End Function

    ''' <summary>
    ''' Shared; counts active, unexpired billing rows for an item number on the current corp profile
    ''' in the read-only corp database. An empty partner name counts every such row, any other name
    ''' counts only rows whose Notes contain it, and one particular name returns 1 with no query. A
    ''' Nothing partner name fails on ToLower.
    ''' </summary>
    Public Shared Function CorpActiveBillingCount(ByVal intItemNum As Integer, Optional APIPartnerName As String = "") As Integer
        Dim Count As Integer = 0

        ' 9/21/2022 core_billing: adjust to return 1 since billing object has been removed from mw
        If APIPartnerName.ToLower.Trim = "belbenixinternalapi" Then
            ' The comparison uses the trimmed, lowercased name, so extra spaces or different
            ' casing still match the literal.
            Count = 1
        Else
            ' A shared method has no instance fields, so a new instance supplies the corp profile
            ' ID and the read-only connection string.
            Dim DBUtil As New WC_WelraNoUtilities
            Dim intCorpProfileID As Integer = DBUtil.GetClientCorpProfileID()

            Dim CorpDBUtil As New WC_Data(DBUtil.GetReadOnlyCorpConnectionString)
            Try
                Dim strSQL As String = ""

                ' 9/21/2022 core_billing: remove support for app manager check
                If APIPartnerName.ToLower.Trim = "" Then
                    ' Active means InActive = 0 and either no expiry or an expiry date on or after
                    ' the database server's current time; ItemNum and ProfileID are compared as
                    ' quoted values.
                    strSQL = "Select Count(BillingID) from Billing where InActive=0 AND ItemNum='" & intItemNum.ToString & "' and (BillingExpires=0 Or (BillingExpires=1 And BillingExpireDate >= GetDate())) and ProfileID='" & intCorpProfileID & "'"
                    Count = CorpDBUtil.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)

                Else
                    ' The LIKE pattern wraps the lowercased, trimmed partner name in wildcards, so
                    ' it matches anywhere in Notes; quotes in the name are doubled first.
                    strSQL = "Select Count(BillingID) from Billing where InActive=0 AND ItemNum='" & intItemNum.ToString & "' and (BillingExpires=0 Or (BillingExpires=1 And BillingExpireDate >= GetDate())) and ProfileID='" & intCorpProfileID & "' And Notes Like '%" & APIPartnerName.ToLower.Trim.Replace("'", "''") & "%'"
                    Count = CorpDBUtil.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)

                End If

            Catch ex As Exception
                Throw ex
            End Try
        End If

        Return Count

    End Function

    ''' <summary>
    ''' Builds, but does not run, the SQL for the revenue segmentation report. SalesRep,
    ''' DepartmentID and SubDepartmentID skip their filter when negative, matching the -1 "All"
    ''' entries in the filter lists. OrgType "all" in any case skips the org filter, any text
    ''' containing "chamber" keeps chamber profiles, and anything else, such as "Associations",
    ''' excludes them.
    ''' </summary>
    Public Function GetCorpBookingSQl(StartDate As Date, EndDate As Date, OrgType As String, SalesRep As Integer, DepartmentID As Integer, SubDepartmentID As Integer) As String
        Dim Revenue As New WC_RevenueItem

        Dim datStartDate As Date = StartDate
        ' One day is added because the template compares with a strict less-than, so the whole
        ' EndDate day is included: EndDate 3/31 gives the bound < 4/1.
        Dim dateEndDate As Date = EndDate.AddDays(1)
        Dim strWHERE As String = ""
        ' SalesRep 0 adds "= 0", which keeps only unassigned line items, while -1 adds nothing.
        If SalesRep >= 0 Then
            strWHERE = strWHERE & " AND InvoiceLineItem_SoldBy = " & SalesRep.ToString
        End If

        If OrgType.ToLower.Trim <> "all" Then
            If OrgType.ToLower.Trim.Contains("chamber") Then
                strWHERE = strWHERE & " AND Profile_View_Profile_ASF Like '%chamber%' "
            Else
                strWHERE = strWHERE & " AND Profile_View_Profile_ASF Not Like '%chamber%' "
            End If
        End If

        ' The department and sub-department filters are joined with AND, so setting both keeps
        ' only sellers who belong to both.
        If DepartmentID >= 0 Then
            strWHERE = strWHERE & " AND InvoiceLineItem_SoldBy in (Select Users.UserNum From Users Where Users.DepartmentID =  " & DepartmentID.ToString & ")"
        End If

        If SubDepartmentID >= 0 Then
            strWHERE = strWHERE & " AND InvoiceLineItem_SoldBy in (Select Users.UserNum From Users Where Users.SubDepartmentID =  " & SubDepartmentID.ToString & ")"
        End If

        ' Written as an XML literal, where a raw "<" is not allowed in text, so "~" stands in for
        ' it and is replaced before use. The CASE branches are tested in order, so a profile in
        ' the advertising list is reported as digital media even when it also appears in the
        ' product lists.
        Dim xmlList As XElement = <xml>
SELECT
Invoice_ProfileID as ProfileID,Profile_View_Profile_ASF,
 
(
CASE 
 WHEN Invoice_ProfileID IN [[ADVERTISINGLIST]] 
 THEN 'Digital Media'
WHEN Invoice_ProfileID IN [[RENEWALLIST]]
THEN 'Software Renewals'
WHEN Invoice_ProfileID IN [[BELBENIXONELIST]] OR (Invoice_ProfileID IN [[SYVATIXLIST]] AND Invoice_ProfileID IN [[WEBSITELIST]] )
THEN 'SyvaTix and WebSite'
WHEN Invoice_ProfileID IN [[SYVATIXLIST]] AND NOT Invoice_ProfileID IN [[WEBSITELIST]]
THEN 'SyvaTix Only'
WHEN Invoice_ProfileID IN [[WEBSITELIST]] AND NOT Invoice_ProfileID IN [[SYVATIXLIST]] AND  NOT Invoice_ProfileID IN [[BELBENIXONELIST]]
THEN 'Website Only'
 
ELSE 'Other'
END
)
as Category,
year(Invoice_InvoiceDate) as Year,
MONTH(Invoice_InvoiceDate) as Month,
round(sum(InvoiceLineItem_Amount),0)  as Amount
    
    from invoice_view invoice_viewMain where 
 
Invoice_InvoiceDate>='[[StartDate]]' and Invoice_InvoiceDate~'[[EndDate]]'
 
[[SQLWHEREFILTER]] 
 
GROUP BY
 
  Invoice_ProfileID, Profile_View_Profile_ASF,
  year(Invoice_InvoiceDate),
  MONTH(Invoice_InvoiceDate),
  Invoice_ProfileID
 
    </xml>

        Dim mclsDAL As New WC_Data("")
        mclsDAL.SetCommandTimeout(120)
        mclsDAL.ValidateSQLExpression = False
        Dim mstrSelect As String = xmlList.Value

        ' Correlated subquery template: for each main row it lists the distinct profiles invoiced
        ' in the same year and month that pass the filter. It names the main query's alias, so it
        ' is only valid once spliced into that query.
        Dim xmlSUBQuery As XElement = <xml>
(SELECT
    distinct Invoice_ProfileID as ProfileID
    from invoice_view invoice_viewSUB where 
    year(invoice_viewSUB.Invoice_InvoiceDate) = YEAR(Invoice_ViewMAIN.Invoice_InvoiceDate) and  month(invoice_viewSUB.Invoice_InvoiceDate) = Month(Invoice_ViewMAIN.Invoice_InvoiceDate)
 
[[SQLWHEREFILTER]])
 
    </xml>

        ' Each category list is its own copy of the template: the user's filter plus one line-item
        ' condition of its own.
        Dim BelbenixONEList As String = xmlSUBQuery.Value
        BelbenixONEList = BelbenixONEList.Replace("~", "<")
        BelbenixONEList = BelbenixONEList.Replace("[[SQLWHEREFILTER]]", strWHERE & "  and  InvoiceLineItem_Descr LIKE 'BELBENIXONE%' and InvoiceLineItem_SalesID >0 ")
        Dim syvaTixList As String = xmlSUBQuery.Value
        syvaTixList = syvaTixList.Replace("~", "<")
        syvaTixList = syvaTixList.Replace("[[SQLWHEREFILTER]]", strWHERE & "  and  InvoiceLineItem_Descr LIKE 'SYVATIX%' and InvoiceLineItem_SalesID >0")

        Dim websiteList As String = xmlSUBQuery.Value
        websiteList = websiteList.Replace("~", "<")
        websiteList = websiteList.Replace("[[SQLWHEREFILTER]]", strWHERE & "  and InvoiceLineItem_Descr LIKE 'WEBSITE DESIGN%' and InvoiceLineItem_SalesID >0")


        ' Spliced raw into IN (...), so the field must stay a list of integers.
        Dim advertisingList As String = WELRANODigitalMediaRevenueItemNums
        Dim advertisingListSQL As String = xmlSUBQuery.Value
        advertisingListSQL = advertisingListSQL.Replace("~", "<")
        advertisingListSQL = advertisingListSQL.Replace("[[SQLWHEREFILTER]]", strWHERE & "  and InvoiceLineItem_ItemNum in (" & advertisingList & ")")

        ' The renewal condition adds SoldBy = 0, so with a positive SalesRep (for example 5) the
        ' combined filter requires SoldBy = 5 and SoldBy = 0, and no profile lands in the renewal
        ' list.
        Dim renewalList As String = xmlSUBQuery.Value
        renewalList = renewalList.Replace("~", "<")
        renewalList = renewalList.Replace("[[SQLWHEREFILTER]]", strWHERE & "  AND InvoiceLineItem_SalesID = 0 and InvoiceLineItem_ItemNum NOT in (" & advertisingList & ") AND RevenueItems_DuesType = 1 And InvoiceLineItem_SoldBy = 0 ")

        'Build List Value
        mstrSelect = mstrSelect.Replace("~", "<")
        ' Dates are formatted with the thread's current short date pattern and placed inside
        ' quotes, so the text the database receives depends on the culture set in the constructor.
        mstrSelect = mstrSelect.Replace("[[StartDate]]", datStartDate.ToShortDateString)
        mstrSelect = mstrSelect.Replace("[[EndDate]]", dateEndDate.ToShortDateString)
        mstrSelect = mstrSelect.Replace("[[SQLWHEREFILTER]]", strWHERE)
        mstrSelect = mstrSelect.Replace("[[BELBENIXONELIST]]", BelbenixONEList)
        mstrSelect = mstrSelect.Replace("[[SYVATIXLIST]]", syvaTixList)
        mstrSelect = mstrSelect.Replace("[[WEBSITELIST]]", websiteList)
        mstrSelect = mstrSelect.Replace("[[ADVERTISINGLIST]]", advertisingListSQL)
        mstrSelect = mstrSelect.Replace("[[RENEWALLIST]]", renewalList)


        ' Wraps the per-profile query as a common table expression; the leading semicolon ends any
        ' statement before it, as T-SQL requires ahead of WITH.
        mstrSelect = "; with tmp_data as (" & mstrSelect & ")"

        ' The inner query already gives one row per profile per month, so this groups those rows
        ' by year, month and category. For example, amounts 100, 50 and 30 from two distinct
        ' profiles give a count of 2, a sum of 180 and an average of 90.
        Dim xmlFinalSelect As XElement = <xml>
     SELECT category as DisplayName,
    COUNT(DISTINCT ProfileID) AS Value_Count,
    year as TimePeriodValue_Year, month as TimePeriodValue_Month,

    SUM(AMOUNT) AS Value_Sum,
CASE WHEN COUNT(DISTINCT ProfileID) > 0 THEN SUM(AMOUNT) / COUNT(DISTINCT ProfileID) ELSE 0 END As Value_Average
    FROM tmp_data

    GROUP BY YEAR, MONTH, category


        </xml>

        mstrSelect = mstrSelect & xmlFinalSelect.Value

        Return mstrSelect

    End Function

    ''' <summary>
    ''' Runs the SQL from GetCorpBookingSQl and maps each row to a summary element through the
    ''' element manager. The SQL does not return a time period type, so each element takes the
    ''' caller's TimePeriodType. When no rows come back, one empty element is added, so the list is
    ''' never empty.
    ''' </summary>
    Public Function GetCorpRevenueSegmentationData(ByVal StartDate As Date, ByVal EndDate As Date, ByVal TimePeriodType As WC_SummaryDataElement.TimePeriodTypeEnum, ByVal OrgType As String, SalesRep As Integer, DepartmentID As Integer, SubDepartmentID As Integer) As List(Of WC_SummaryDataElement)
        Dim listRevenueItems As New List(Of WC_SummaryDataElement)
        Dim DBUtil As New WC_Data("")
        Try
            Dim strSQL As String = GetCorpBookingSQl(StartDate, EndDate, OrgType, SalesRep, DepartmentID, SubDepartmentID)

            Dim objManager As New WC_SummaryDataElementManager
            DBUtil.ValidateSQLExpression = False
            DBUtil.OpenDataReader(strSQL, CommandType.Text, Nothing)
            Do While DBUtil.DataReader.Read()
                Dim objBusinessObject As New WC_SummaryDataElement
                objBusinessObject.TimePeriodType = TimePeriodType
                objManager.MapDataReaderToObject(DBUtil.DataReader, objBusinessObject)
                ' Records the mapped values as the element's original values, the same step
                ' applied to every element returned here.
                objBusinessObject.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                listRevenueItems.Add(objBusinessObject)
            Loop
            DBUtil.CloseDataReader()

            If listRevenueItems.Count = 0 Then
                Dim objBusinessObject As New WC_SummaryDataElement
                objBusinessObject.TimePeriodType = TimePeriodType
                objBusinessObject.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                listRevenueItems.Add(objBusinessObject)
            End If


        Catch ex As Exception
            Throw ex
        Finally
            DBUtil.Dispose()
        End Try

        Return listRevenueItems
    End Function

    ''' <summary>
    ''' "All" (-1) and "Unassigned" (0) come first and match the SalesRep rules in
    ''' GetCorpBookingSQl. Users follow, active ones before inactive, department 6 ahead of the
    ''' others, then by name.
    ''' </summary>
    Public Function GetCorpSalesRepFilterList() As List(Of WC_NameValue)

        Dim listFilter As New List(Of WC_NameValue)
        Dim DBUtil As New WC_Data("")
        Try
            Dim objFilter As New WC_NameValue()
            objFilter.Name = "All"
            objFilter.Value = -1
            listFilter.Add(objFilter)

            Dim objFilter2 As New WC_NameValue()
            objFilter2.Name = "Unassigned"
            objFilter2.Value = 0
            listFilter.Add(objFilter2)

            Dim strSQL As String = "Select FullName, Usernum from Users Order By Inactive , CASE WHEN DepartmentID = 6 THEN 0 ELSE 1 END, FullName"
            DBUtil.ValidateSQLExpression = False
            DBUtil.OpenDataReader(strSQL, CommandType.Text, Nothing)
            Do While DBUtil.DataReader.Read()


                Dim objBusinessObject As New WC_NameValue()
                objBusinessObject.Name = DBUtil.DataReader.GetString(0)
                objBusinessObject.Value = DBUtil.DataReader.GetInt32(1)
                objBusinessObject.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                listFilter.Add(objBusinessObject)
            Loop
            DBUtil.CloseDataReader()

        Catch ex As Exception
            Throw ex
        Finally
            DBUtil.Dispose()
        End Try

        Return listFilter

    End Function

    ''' <summary>
    ''' Fixed list with no database access; only "All" turns the org filter off, "Chambers" matches
    ''' the chamber branch once lowercased, and "Associations" falls to the not-chamber branch.
    ''' </summary>
    Public Function GetCorpOrgTypeFilterList() As List(Of WC_NameValue)
        Dim listFilter As New List(Of WC_NameValue)

        Try


            Dim objFilter As New WC_NameValue()
            objFilter.Name = "All"
            objFilter.Value = "All"

            Dim objFilter2 As New WC_NameValue()
            objFilter2.Name = "Chambers"
            objFilter2.Value = "Chambers"

            Dim objFilter3 As New WC_NameValue()
            objFilter3.Name = "Associations"
            objFilter3.Value = "Associations"

            listFilter.Add(objFilter)
            listFilter.Add(objFilter2)
            listFilter.Add(objFilter3)

        Catch ex As Exception
            Throw ex
        End Try

        Return listFilter
    End Function

    ''' <summary>
    ''' Each user gives the sub-department name with a suffix, else the department code with a
    ''' suffix, else "Unassigned Department"; the ID column falls back in the same order to a
    ''' sub-department ID, a department ID or 0. DISTINCT removes duplicates, and department and
    ''' sub-department IDs share one value space that only the name suffix tells apart.
    ''' </summary>
    Public Function GetCorpDepartmentSubDepartmentFilterList() As List(Of WC_NameValue)
        Dim SQL As XElement = <xml>
                   Select Distinct 
ISNULL(SubDepartment.SubDepartment + ' (Sub-Department)', ISNULL((Select  Department.DepartmentCode + ' (Department)' From Department Where Users.DepartmentID = Department.DepartmentID), 'Unassigned Department'))
, ISNULL(SubDepartment.SubDepartmentID, ISNULL((Select Department.DepartmentID From Department Where Users.DepartmentID = Department.DepartmentID), 0)) as ID
From Users Left Outer Join SubDepartment On Users.SubDepartmentID = SubDepartment.SubDepartmentID
               </xml>

        Dim listFilter As New List(Of WC_NameValue)
        Dim DBUtil As New WC_Data("")
        Try
            Dim objFilter As New WC_NameValue()
            objFilter.Name = "All"
            objFilter.Value = -1
            listFilter.Add(objFilter)

            Dim strSQL As String = SQL.Value
            DBUtil.ValidateSQLExpression = False
            DBUtil.OpenDataReader(strSQL, CommandType.Text, Nothing)
            Do While DBUtil.DataReader.Read()
                Dim objBusinessObject As New WC_NameValue()
                objBusinessObject.Name = DBUtil.DataReader.GetString(0)
                objBusinessObject.Value = DBUtil.DataReader.GetInt32(1)
                objBusinessObject.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                listFilter.Add(objBusinessObject)
            Loop
            DBUtil.CloseDataReader()

        Catch ex As Exception
            Throw ex
        Finally
            DBUtil.Dispose()
        End Try

        Return listFilter
    End Function
    ''' <summary>
    ''' Runs against the read-only corp database for the profile ID the caller passes.
    ''' </summary>
    Public Function GetCorpBillingRecordsForCorpProfileID(CorpProfileID As Integer) As List(Of WC_Billing)
        Dim objBM As New WC_BillingManager
        objBM.ConnectionString = mstr_ReadOnlyCorpConnectionString
        Return objBM.GetAllActiveBillingsRegardlessOfStartingYear(CorpProfileID)
    End Function

    ''' <summary>
    ''' Runs against the main database for the lazily resolved client profile ID.
    ''' </summary>
    Public Function GetCorpBillingRecordsForCurrentCorpProfileID() As List(Of WC_Billing)
        Dim objBM As New WC_BillingManager
        objBM.ConnectionString = mstr_WELRANOConnectionString
        Return objBM.GetAllActiveBillingsRegardlessOfStartingYear(GetClientWelraNoProfileID())
    End Function

    ''' <summary>
    ''' Limits the email match to individuals related to the application's corp profile. The Full
    ''' scope set here stays on the shared ProfileManager for later calls.
    ''' </summary>
    Public Function GetCorpProfilesByEmailAndRelatedMemberOrg(Email As String) As List(Of WC_Profile)
        Dim listProfiles As New List(Of WC_Profile)
        Dim RelatedMemberOrgProfileID As Integer = WC_ApplicationManager.ApplicationInstance().WC_Corp_ProfileID

        ProfileManager.ProfileListMappingFieldListScope = WC_ProfileManager.ProfileListObjectMappingFieldListScope.Full
        listProfiles = ProfileManager.GetIndividualsByEmailAndRelatedParentOrg(Email, RelatedMemberOrgProfileID)

        Return listProfiles
    End Function

    ''' <summary>
    ''' Searches by email across all profiles, with no organisation limit.
    ''' </summary>
    Public Function GetCorpProfilesByEmail(Email As String) As List(Of WC_Profile)
        Dim listProfiles As New List(Of WC_Profile)
        Dim RelatedMemberOrgProfileID As Integer = WC_ApplicationManager.ApplicationInstance().WC_Corp_ProfileID

        listProfiles = ProfileManager.GetProfilesByEmail(Email)

        Return listProfiles
    End Function
    ''' <summary>
    ''' Looks up every profile with this email and, row by row, picks the profile itself when it is
    ''' a member, else the MC profile when that is a member, else the top member organisation
    ''' related to it by highest RelationTypeID. A later row overwrites an earlier pick, so the last
    ''' qualifying row wins, and 0 comes back when none qualifies.
    ''' </summary>
    Public Function GetCorpOrgProfileIdFromEmail(Email As String) As Integer
        Dim RelatedOrgProfileID As Integer = 0

        Dim CorpDBUtil As New WC_Data(mstr_WELRANOConnectionString)
        Dim strSQL As String = "select Profile_ProfileId, Profile_Reportname, Profile_Member, MC_ProfileID, MC_ReportName, MC_Member, RelatedOrgProfileID = ISNULL((Select Top 1 Profile.ProfileID from ProfileRelations Inner Join Profile On ProfileRelations.RelProfileID = Profile.ProfileID and Profile.OrgInd = 1 and Profile.Member = 1 Where ProfileRelations.ProfileID = Profile_ProfileId Order By RelationTypeID desc), 0), " &
        "RelatedOrgReportName = ISNULL((Select Top 1 Profile.ReportName from ProfileRelations Inner Join Profile On ProfileRelations.RelProfileID = Profile.ProfileID and Profile.OrgInd = 1 and Profile.Member = 1 Where ProfileRelations.ProfileID = Profile_ProfileId Order By RelationTypeID desc), 0), " &
        "RelatedOrgMember = ISNULL((Select Top 1 Profile.Member from ProfileRelations Inner Join Profile On ProfileRelations.RelProfileID = Profile.ProfileID and Profile.OrgInd = 1 and Profile.Member = 1 Where ProfileRelations.ProfileID = Profile_ProfileId Order By RelationTypeID desc), 0) " &
        "from Profile_View Where Profile_Email = " & WC_Data.GetStringSQLValue(Email, 150)

        CorpDBUtil.OpenDataReader(strSQL, CommandType.Text, Nothing)
        Do While CorpDBUtil.DataReader.Read()
            ' A NULL in these flag columns makes the Boolean conversion throw.
            If CType(CorpDBUtil.DataReader("Profile_Member"), Boolean) = True Then
                RelatedOrgProfileID = CorpDBUtil.DataReader("Profile_ProfileId")
            ElseIf CType(CorpDBUtil.DataReader("MC_Member"), Boolean) = True Then
                RelatedOrgProfileID = CorpDBUtil.DataReader("MC_ProfileID")
            ElseIf CType(CorpDBUtil.DataReader("RelatedOrgMember"), Boolean) = True Then
                RelatedOrgProfileID = CorpDBUtil.DataReader("RelatedOrgProfileID")
            End If
        Loop
        CorpDBUtil.DataReader.Close()
        CorpDBUtil.Dispose()

        Return RelatedOrgProfileID
    End Function

    ''' <summary>
    ''' Copies a saved profile onto matching profiles in this database, or inserts it when nothing
    ''' matches. Every path returns False, so the outcome shows only in SourceProfile.ProfileId,
    ''' which is set only on insert. The email lookup runs before the two early exits.
    ''' </summary>
    Public Function UpdateCorpProfilesForSavedProfile(SourceProfile As WC_Profile) As Boolean
        Dim ProfileList As New List(Of WC_Profile)
        ProfileList = GetCorpProfilesByEmailAndRelatedMemberOrg(SourceProfile.Email)
        Dim updateCount As Integer = 0
        If IsInternalCorpDatabase() = True Then Return False
        ' A source whose email contains this domain text is never copied.
        If SourceProfile.Email.Contains("@company.example") = True Then Return False

        ' When profiles related to this org share the email, only those are tried; if none of them
        ' matches by name, the search does not widen and the profile falls through to insert.
        If ProfileList.Count <> 0 Then
            For Each CorpProfile As WC_Profile In ProfileList
                ' A match needs both the same email and matching name fields; every matching
                ' profile is updated and counted, not just the first.
                If WC_NameUtilities.CompareProfileNameFieldsForMatch(SourceProfile, CorpProfile) = True Then
                    ' copy the contents of updated profile into existing corp profile and save it
                    Dim CorpProfileID = CorpProfile.ProfileId
                    CorpProfile.Prefix = SourceProfile.Prefix
                    CorpProfile.FirstName = SourceProfile.FirstName
                    CorpProfile.Mi = SourceProfile.Mi
                    CorpProfile.LastName = SourceProfile.LastName
                    CorpProfile.Suffix = SourceProfile.Suffix
                    CorpProfile.ReportName = SourceProfile.ReportName
                    CorpProfile.ASF = SourceProfile.ASF
                    CorpProfile.Address1 = SourceProfile.Address1
                    CorpProfile.Address2 = SourceProfile.Address2
                    CorpProfile.City = SourceProfile.City
                    CorpProfile.State = SourceProfile.State
                    CorpProfile.Zip = SourceProfile.Zip
                    CorpProfile.ZipExt = SourceProfile.ZipExt
                    CorpProfile.County = SourceProfile.County
                    CorpProfile.Country = SourceProfile.Country
                    CorpProfile.WorkPhone = SourceProfile.WorkPhone
                    CorpProfile.Ext = SourceProfile.Ext
                    CorpProfile.HomePhone = SourceProfile.HomePhone
                    CorpProfile.CellPhone = SourceProfile.CellPhone
                    CorpProfile.Fax = SourceProfile.Fax
                    CorpProfile.Website = SourceProfile.Website
                    CorpProfile.Title = SourceProfile.Title
                    CorpProfile.UserName = SourceProfile.UserName
                    ' Login name and password are copied along with the contact fields.
                    CorpProfile.Password = SourceProfile.Password
                    ' Marked Modified before Update is called.
                    CorpProfile.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Modified
                    ProfileManager.Update(CorpProfile, Nothing, Nothing)
                    UpdateCorpProfileRelationForProfile(CorpProfile)
                    updateCount = updateCount + 1
                End If
            Next
        Else
            ' Let's look for a match across all orgs
            ProfileList = GetCorpProfilesByEmail(SourceProfile.Email)
            ' These matches have no relation to this org yet, so new relation pairs are inserted
            ' for them instead of updating existing ones.
            For Each CorpProfile As WC_Profile In ProfileList
                If WC_NameUtilities.CompareProfileNameFieldsForMatch(SourceProfile, CorpProfile) = True Then
                    ' copy the contents of updated profile into existing corp profile and save it
                    Dim CorpProfileID = CorpProfile.ProfileId
                    CorpProfile.Prefix = SourceProfile.Prefix
                    CorpProfile.FirstName = SourceProfile.FirstName
                    CorpProfile.Mi = SourceProfile.Mi
                    CorpProfile.LastName = SourceProfile.LastName
                    CorpProfile.Suffix = SourceProfile.Suffix
                    CorpProfile.ReportName = SourceProfile.ReportName
                    CorpProfile.ASF = SourceProfile.ASF
                    CorpProfile.Address1 = SourceProfile.Address1
                    CorpProfile.Address2 = SourceProfile.Address2
                    CorpProfile.City = SourceProfile.City
                    CorpProfile.State = SourceProfile.State
                    CorpProfile.Zip = SourceProfile.Zip
                    CorpProfile.ZipExt = SourceProfile.ZipExt
                    CorpProfile.County = SourceProfile.County
                    CorpProfile.Country = SourceProfile.Country
                    CorpProfile.WorkPhone = SourceProfile.WorkPhone
                    CorpProfile.Ext = SourceProfile.Ext
                    CorpProfile.HomePhone = SourceProfile.HomePhone
                    CorpProfile.CellPhone = SourceProfile.CellPhone
                    CorpProfile.Fax = SourceProfile.Fax
                    CorpProfile.Website = SourceProfile.Website
                    CorpProfile.Title = SourceProfile.Title
                    CorpProfile.UserName = SourceProfile.UserName
                    CorpProfile.Password = SourceProfile.Password
                    CorpProfile.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Modified
                    ProfileManager.Update(CorpProfile, Nothing, Nothing)
                    InsertCorpProfileRelationsForProfile(CorpProfile)
                    updateCount = updateCount + 1
                End If
            Next
        End If

        ' Nothing matched in either pass, so the source becomes a new profile: its ID is reset to
        ' 0 and its state set to Added. The new ID is read back from the manager right after
        ' Insert and must be in place before the relation pair is inserted with it.
        If updateCount = 0 Then
            SourceProfile.ProfileId = 0
            SourceProfile.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
            ProfileManager.Insert(SourceProfile, Nothing, Nothing)
            SourceProfile.ProfileId = ProfileManager.mint_RecentlyInsertedProfileID
            InsertCorpProfileRelationsForProfile(SourceProfile)
        End If


        Return False
    End Function

    ''' <summary>
    ''' Updates both sides of existing relations between the corp org and the profile: rows from the
    ''' org to the profile become employer (1, inverse 2) with communication on and the profile's
    ''' title, and rows from the profile back to the org become employee (2, inverse 1) with
    ''' communication off. No relation is created when none exists.
    ''' </summary>
    Public Sub UpdateCorpProfileRelationForProfile(Profile As WC_Profile)
        Dim listProfileRelations As New List(Of WC_ProfileRelation)
        Dim intOrgProfileID = WC_ApplicationManager.ApplicationInstance().WC_Corp_ProfileID()
        Dim listEmployees As New List(Of Integer)
        listProfileRelations = ProfileRelationManager.GetProfileRelationsListByProfileID(intOrgProfileID)
        For Each ProfileRelation As WC_ProfileRelation In listProfileRelations
            If ProfileRelation.RelProfileID = Profile.ProfileId Then
                ProfileRelation.RelationTypeID = 1
                ProfileRelation.RelationType = "Employer"
                ProfileRelation.InvRelationTypeID = 2
                ProfileRelation.InvRelationType = "Employee"
                ProfileRelation.ReceivesCommunication = True
                ProfileRelation.Title = Profile.Title
                ProfileRelationManager.Update(ProfileRelation, Nothing, Nothing)
                ' The ID is added once per matching org-side row, so several such rows make the
                ' second loop update the profile's rows more than once.
                listEmployees.Add(Profile.ProfileId)
            End If
        Next

        For Each EmployeeProfileID As Integer In listEmployees
            listProfileRelations = New List(Of WC_ProfileRelation)
            listProfileRelations = ProfileRelationManager.GetProfileRelationsListByProfileID(EmployeeProfileID)
            For Each ProfileRelation As WC_ProfileRelation In listProfileRelations
                If ProfileRelation.RelProfileID = intOrgProfileID Then
                    ProfileRelation.RelationTypeID = 2
                    ProfileRelation.RelationType = "Employee"
                    ProfileRelation.InvRelationTypeID = 1
                    ProfileRelation.InvRelationType = "Employer"
                    ProfileRelation.ReceivesCommunication = False
                    ProfileRelationManager.Update(ProfileRelation, Nothing, Nothing)
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Inserts a matching pair: org to profile as employer (1, inverse 2) with communication on and
    ''' the profile's title, then profile to org as employee (2, inverse 1) with communication off.
    ''' There is no existence check, so calling it twice for one profile inserts two pairs.
    ''' </summary>
    Public Sub InsertCorpProfileRelationsForProfile(Profile As WC_Profile)
        Dim ProfileRelation As New WC_ProfileRelation
        Dim intOrgProfileID = WC_ApplicationManager.ApplicationInstance().WC_Corp_ProfileID()
        ProfileRelation.ProfileID = intOrgProfileID
        ProfileRelation.RelProfileID = Profile.ProfileId
        ProfileRelation.RelationTypeID = 1
        ProfileRelation.RelationType = "Employer"
        ProfileRelation.InvRelationTypeID = 2
        ProfileRelation.InvRelationType = "Employee"
        ProfileRelation.ReceivesCommunication = True
        ProfileRelation.Title = Profile.Title
        ProfileRelation.DateCreated = DateTime.Now
        ProfileRelation.DateChanged = DateTime.Now
        ProfileRelationManager.Insert(ProfileRelation, Nothing, Nothing)
        ProfileRelation = New WC_ProfileRelation
        ProfileRelation.ProfileID = Profile.ProfileId
        ProfileRelation.RelProfileID = intOrgProfileID
        ProfileRelation.RelationTypeID = 2
        ProfileRelation.RelationType = "Employee"
        ProfileRelation.InvRelationTypeID = 1
        ProfileRelation.InvRelationType = "Employer"
        ProfileRelation.ReceivesCommunication = False
        ProfileRelation.DateCreated = DateTime.Now
        ProfileRelation.DateChanged = DateTime.Now
        ProfileRelationManager.Insert(ProfileRelation, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Marks as former employees every profile related to the corp org that shares this profile's
    ''' email, not only the one passed in: org-side rows become 6 with inverse 5, profile-side rows
    ''' become 5 with inverse 6, and communication is off on both sides.
    ''' </summary>
    Public Sub MakeProfileFormerEmployee(Profile As WC_Profile)
        Dim listProfileRelations As New List(Of WC_ProfileRelation)
        Dim intOrgProfileID = WC_ApplicationManager.ApplicationInstance().WC_Corp_ProfileID()
        Dim listEmployees As New List(Of Integer)

        Dim listCorpProfiles As New List(Of WC_Profile)
        listCorpProfiles = GetCorpProfilesByEmailAndRelatedMemberOrg(Profile.Email)

        listProfileRelations = ProfileRelationManager.GetProfileRelationsListByProfileID(intOrgProfileID)
        For Each ProfileRelation As WC_ProfileRelation In listProfileRelations
            For Each CorpProfile As WC_Profile In listCorpProfiles
                If ProfileRelation.RelProfileID = CorpProfile.ProfileId Then
                    ProfileRelation.RelationTypeID = 6
                    ProfileRelation.RelationType = "Former Employer"
                    ProfileRelation.InvRelationTypeID = 5
                    ProfileRelation.InvRelationType = "Former Employee"
                    ProfileRelation.ReceivesCommunication = False
                    ProfileRelationManager.Update(ProfileRelation, Nothing, Nothing)
                    listEmployees.Add(CorpProfile.ProfileId)
                End If
            Next
        Next


        For Each EmployeeProfileID As Integer In listEmployees
            listProfileRelations = New List(Of WC_ProfileRelation)
            listProfileRelations = ProfileRelationManager.GetProfileRelationsListByProfileID(EmployeeProfileID)
            For Each ProfileRelation As WC_ProfileRelation In listProfileRelations
                ' Changes only rows owned by the employee that point back to this org, leaving its
                ' relations to other orgs alone.
                If ProfileRelation.ProfileID = EmployeeProfileID AndAlso ProfileRelation.RelProfileID = intOrgProfileID Then
                    ProfileRelation.RelationTypeID = 5
                    ProfileRelation.RelationType = "Former Employee"
                    ProfileRelation.InvRelationTypeID = 6

                    ProfileRelation.InvRelationType = "Former Employer"
                    ProfileRelation.ReceivesCommunication = False
                    ProfileRelationManager.Update(ProfileRelation, Nothing, Nothing)
                End If
            Next
        Next
    End Sub


    ''' <summary>
    ''' Loads the profile for the ID, then the user named in its AssignedTo, using a new user
    ''' manager on the main connection string each call.
    ''' </summary>
    Public Function GetRMUserForCorpProfileID(CorpProfileID As Integer) As WC_User
        Dim objUserManager As New WC_UserManager
        objUserManager.ConnectionString = WELRANOConnectionString
        objUserManager.InitializeDataAccessLayer()

        Dim CorpMemberProfile = ProfileManager.GetProfileFromProfileID(CorpProfileID)
        Dim objUser = objUserManager.GetUser(CorpMemberProfile.AssignedTo)
        Return objUser
    End Function
    ''' <summary>
    ''' Emails the user assigned to the current corp org about a change to UserProfile, with Action
    ''' placed into the sentence as given. It sends only when both the assigned user's email and the
    ''' org profile's email are non-empty; in VB a Nothing string compares equal to "", so Nothing
    ''' counts as empty.
    ''' </summary>
    Public Sub NotifyRMOfUserChange(UserProfile As WC_Profile, Action As String)
        Dim OrgProfileID = WC_ApplicationManager.ApplicationInstance().WC_Corp_ProfileID()
        Dim CorpMemberProfile = ProfileManager.GetProfileFromProfileID(OrgProfileID)
        Dim objUser = GetRMUserForCorpProfileID(OrgProfileID)
        ' The greeting uses the first name parsed from the assigned user's full name.
        Dim objUserName As WC_NameObject = WC_NameUtilities.ParseNameForIndividual(objUser.FullName)

        If objUser.Email <> "" And CorpMemberProfile.Email <> "" Then
            Dim objMessage As New System.Net.Mail.MailMessage
            objMessage.[To].Add(objUser.Email)
            objMessage.[To].Add("staffchanges@company.example")
            objMessage.From = New System.Net.Mail.MailAddress("support@company.example")
            objMessage.ReplyTo = New System.Net.Mail.MailAddress("donotreply@company.example")
            objMessage.IsBodyHtml = True
            objMessage.Priority = System.Net.Mail.MailPriority.High
            objMessage.Subject = "Employee Change for " + CorpMemberProfile.ReportName + " - " + CorpMemberProfile.City + ", " + CorpMemberProfile.State
            ' Profile and action text is HTML-encoded before going into the body, and the email
            ' inside the mailto link is attribute-encoded; the subject is plain text and is not
            ' encoded.
            objMessage.Body = "<html><body><p>Dear " + HttpUtility.HtmlEncode(objUserName.FirstName) + ",</p>"
            objMessage.Body += "<p>" + HttpUtility.HtmlEncode(UserProfile.ReportName) + " has just been " + HttpUtility.HtmlEncode(Action) + " in BelbeNix Corp for the " + HttpUtility.HtmlEncode(CorpMemberProfile.ReportName) + " located in " + HttpUtility.HtmlEncode(CorpMemberProfile.City) + ", " + HttpUtility.HtmlEncode(CorpMemberProfile.State) + "</p>"
            objMessage.Body += "<p>" + HttpUtility.HtmlEncode(UserProfile.ReportName) + " has the title of " + HttpUtility.HtmlEncode(UserProfile.Title) + ". They can be reached at <a href='mailto:" + HttpUtility.HtmlAttributeEncode(UserProfile.Email) + "'>" + HttpUtility.HtmlEncode(UserProfile.Email) + "</a> or by calling them at " + HttpUtility.HtmlEncode(UserProfile.WorkPhone) + ".</p></body></html>"
            ' Any send failure is discarded, and the method returns as if the mail went out.
            Try
                Dim client As New System.Net.Mail.SmtpClient()
                client.Host = "smtp.gmail.com"
                client.UseDefaultCredentials = False
                ' The sender address doubles as the SMTP user name.
                client.Credentials = New Net.NetworkCredential(objMessage.From.ToString, "SMTP_PASSWORD")
                client.EnableSsl = True
                client.Port = 587
                client.Send(objMessage)
            Catch ex As Exception
                'do nothing
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Returns this database's own entry first (org name, corp profile ID), then the member orgs
    ''' related to CorpProfileID, each with a license key in Value2. When the corp product license
    ''' is not valid, the list comes back empty.
    ''' </summary>
    Public Function GetRelatedDatabaseLicenseKeys(CorpProfileID As Integer) As List(Of WC_NameValueValue)
        Dim AMU As New WC_AppManager_CustomerManager
        Dim PL As New WC_ProductLicense
        Dim PLM As New WC_ProductLicenseManager
        Dim keyList As New List(Of WC_NameValueValue)
        Try
            PL = PLM.GetProductLicense(WC_ProductLicense.WC_ProductName.WC_Corp)
            If PL.HasValidLicense = True Then
                keyList = ProfileRelationManager.GetRelatedMemberOrgProfileIDList(CorpProfileID)
                Dim thisNvv As New WC_NameValueValue
                Dim AIM As New WC_AssociationInfoManager
                Dim assocInfo As WC_AssociationInfo = AIM.GetAssociationInfo()
                thisNvv.Name = assocInfo.OrgName
                thisNvv.Value1 = WC_ApplicationManager.ApplicationInstance.WC_Corp_ProfileID
                thisNvv.Value2 = WC_ApplicationManager.ApplicationInstance.LicKey

                ' Inserted at index 0 so this database is always the first entry.
                keyList.Insert(0, thisNvv)

                ' Every entry's Value2, including the first, is replaced by the license key that
                ' the app manager stores for its corp profile ID.
                For Each nvv As WC_NameValueValue In keyList
                    Dim temp As New WC_AppManager_Customer
                    temp = AMU.GetCustomerByCorpProfileID(nvv.Value1)
                    nvv.Value2 = temp.LicKey
                Next
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return keyList
    End Function

End Class
