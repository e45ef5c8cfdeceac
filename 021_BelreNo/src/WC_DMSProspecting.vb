' Loads data for prospecting against advertising chambers: a chamber list and a fixed status list,
' each with a blank first row, and per-chamber prospect rows filtered by user, status and hot
' flag. It also saves edited prospect rows to AdTempContacts. Queries are built as text by
' concatenation or token replacement, run through WC_Data, and filled into DataTables the caller
' passes in; the tables held in fields are exposed with their default views. GetProspects reads
' the main data from the default connection, then reads listing categories from a connection
' chosen per chamber through WC_WelraNoUtilities and copies them onto matching rows. SaveProspect
' looks at added or modified rows only, and for each one inserts or updates a record keyed by the
' client/chamber profile pair.
Imports System.Data.SqlClient
Public Class WC_DMSProspecting

    Private mobj_Prospects As New DataTable("Prospects")
    Private mobj_AdCampaignChambers As New DataTable("Chambers")
    Private mobj_Users As New DataTable("Users")
    Private mobj_Status As New DataTable("Status")
    ''' <summary>
    ''' Comma-separated type names, split into a list before use in IN filters; they match
    ''' WC_DMSAppointmentManager's default appointment types but are kept separately here, so
    ''' changing one does not change the other.
    ''' </summary>
    Private mstr_TaskTypes As String = "WebAdv_AptAtChamber, WebAdv_AptAtBusiness, WebAdv_PhoneConsult"


    Public ReadOnly Property TaskTypes As String
        Get
            Return mstr_TaskTypes
        End Get
    End Property

    Public Property ChambersTable As DataTable
        Get
            Return mobj_AdCampaignChambers
        End Get
        Set(ByVal value As DataTable)
            mobj_AdCampaignChambers = value
        End Set
    End Property

    Public ReadOnly Property AdCampaignChambers As DataView
        Get
            Return mobj_AdCampaignChambers.DefaultView
        End Get
    End Property

    Public Property UsersTable As DataTable
        Get
            Return mobj_Users
        End Get
        Set(ByVal value As DataTable)
            mobj_Users = value
        End Set
    End Property

    Public ReadOnly Property Users As DataView
        Get
            Return mobj_Users.DefaultView
        End Get
    End Property

    Public Property ProspectsTable As DataTable
        Get
            Return mobj_Prospects
        End Get
        Set(ByVal value As DataTable)
            mobj_Prospects = value
        End Set
    End Property
    
    
    Public ReadOnly Property Prospects As DataView
        Get
            Return mobj_Prospects.DefaultView
        End Get
    End Property

    Public Property StatusTable As DataTable
        Get
            Return mobj_Status
        End Get
        Set(ByVal value As DataTable)
            mobj_Status = value
        End Set
    End Property

    ''' <summary>
    ''' Sets a substring filter on the table's default view; single quotes are doubled, so a search
    ''' for O'Neil becomes LIKE '%O''Neil%'. The filter stays on the view until it is replaced.
    ''' </summary>
    Public Sub FilterOrgNameSearch(ByVal strSearch As String, ByVal dt As DataTable)
        Try
            dt.DefaultView.RowFilter = "Profile_ReportName LIKE '%" + Replace(strSearch, "'", "''") + "%'"
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Puts a blank choice (empty name, ID 0) ahead of the chambers that have an ad campaign
    ''' agreement, ordered by ASF. The blank row is added on every call, so calling twice on the
    ''' same table gives two blank rows.
    ''' </summary>
    Public Sub GetChambers(ByVal dt As DataTable, ByVal Usernum As Integer)
        Dim dta As WC_Data
        Dim strSQL, strUserNumWhere As String
        Dim drNew As DataRow

        dta = New WC_Data("")

        Try
            If Not dt.Columns.Contains("ProfileName") Then
                Dim dcName As New DataColumn("ProfileName", GetType(String))
                Dim dcProfileID As New DataColumn("ProfileID", GetType(Integer))
                dt.Columns.Add(dcName)
                dt.Columns.Add(dcProfileID)
            End If

            ' drNew(0) and drNew(1) are set by position, so ProfileName and ProfileID must be the
            ' table's first two columns when the table arrives with columns already defined.
            drNew = dt.NewRow
            drNew(0) = ""
            drNew(1) = 0
            dt.Rows.Add(drNew)

            'User Where Clause
            strUserNumWhere = ""
            If Usernum > 0 Then
                Dim arlTaskTypes As ArrayList = WC_ArrayListHelper.ConvertCommaSeperatedStringToArrayList(mstr_TaskTypes, False)
                ' With a user given, only chambers mapped to corporate profiles that have tasks of
                ' the three types for that user are kept.
                strUserNumWhere = " AND Profile.ProfileID in (Select ChamberProfileID from AdProfileMapping Inner Join Task_View On AdProfileMapping.CorpProfileID = Task_View.Tasks_ProfileID Where Tasks_UserNum = " & Usernum.ToString & " And Tasks_TaskType in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(arlTaskTypes, True) & "))"
            End If

            ' Any NULL among name, city or state makes ProfileName NULL under SQL Server's default
            ' null concatenation; the select aliases match the column names created above, so Fill
            ' places values in those columns.
            strSQL = "Select (Profile.Reportname + ' - ' + Profile.City + ', '  + Profile.State) As ProfileName, Profile.ProfileID From Profile " & _
            "Where Profile.ProfileID in (Select AdCampaignAgreement.ProfileID From AdCampaignAgreement) " & strUserNumWhere & " Order By Profile.ASF ASC"

            dta.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            dta.Dispose()
        End Try
    End Sub

    Public Sub GetProspects(ByVal dt As DataTable, ByVal Usernum As Integer, ByVal ProfileID As Integer, ByVal strHotness As String, ByVal strStatus As String)
        Dim intHot As Integer = 0

        ' "Hot" selects 1 and "Not Hot" selects 0; any other text, including empty, yields 2,
        ' which later drops the hot filter entirely.
        Select Case strHotness
            Case "Hot"
                intHot = 1
            Case "Not Hot"
                intHot = 0
            Case Else
                intHot = 2
        End Select

        Try
            Dim dta As New WC_Data("")
            dta.SetCommandTimeout(180)
            dta.ValidateSQLExpression = False

            ' Lists the listings mapped to the chamber, one row per listing/mapping pair. The
            ' three appointment subqueries sort open tasks of the given types the same way, so
            ' together they describe the latest-due task; with none, the date is '1/1/1900', the
            ' ID is 0 and the name is empty. RecentSales covers the three months before now.
            ' Status and Hot default to '' and 0 inside the CTE, and the status and hot filters
            ' run outside it, so a prospect with no attribute record counts as "Not Hot".
            Dim elmRoot As XElement = <xml>
                                                                   with tmp_Data as
            (
            Select 
            'Create Order' as CreateOrder 
            , 'Create New Appointment' as CreateAppointment 
            , 1 as ExistingProspect 
            , ListingCategory_Category
            , Profile_ReportName
            , Profile_ProfileID
            , MC_ReportName
            , MC_WorkPhone
            , MC_Email
            , ISNULL(AdProfileMapping.ClientProfileID , 0) as ClientProfileID 
            , ISNULL(AdProfileMapping.CorpProfileID , 0) as CorpProfileID 
            , ISNULL(AdProfileMapping.ChamberProfileID , 0) as ChamberProfileID 
            , ISNULL((Select top 1 Tasks_TaskID From Task_View Where Tasks_ProfileID = Profile_ProfileID And Tasks_Closed = 0 And [[TaskTypeWhere]] Order By Tasks_DateDue Desc), 0) as AppointmentTaskID 
            , ISNULL((Select top 1 Tasks_DateDue From Task_View Where Tasks_ProfileID = Profile_ProfileID And Tasks_Closed = 0 And [[TaskTypeWhere]] Order By Tasks_DateDue Desc), '1/1/1900') as AppointmentDate
            , ISNULL((Select top 1 Users.Fullname From Task_View Inner Join Users on Tasks_UserNum = Users.UserNum Where Tasks_ProfileID = Profile_ProfileID And Tasks_Closed = 0 And [[TaskTypeWhere]] Order By Tasks_DateDue Desc), '') as AppointmentAssignedToName
            , ISNULL((Select Sum(AdjustedLineItemAmount) From Invoice_View Where Invoice_ProfileID = Profile_ProfileID And InvoiceLineItem_ApplyDate >= DateAdd(month, -3, GetDate())), 0) as RecentSales
            , ISNULL((Select Sum(AdjustedLineItemAmount) From Invoice_View Where Invoice_ProfileID = Profile_ProfileID), 0) as LifetimeSales
            , ISNULL(AdProfileAttributes.Status, '') As Status
            , ISNULL(AdProfileAttributes.Hot, 0) As Hot 
            , ISNULL(AdProfileAttributes.Notes, '') As Notes 
            , ISNULL((Select Top 1 AdCampaignID From AdCampaign Where Closed = 0 And ProfileID = ChamberProfileID), 0) as AdCampaignID 
            From 
            Listing_View 
            Left Outer Join AdProfileMapping on Profile_ProfileID = AdProfileMapping.CorpProfileID 
            Left Outer Join AdProfileAttributes on AdProfileAttributes.ProfileID = Profile_ProfileID 
            Where 
            AdProfileMapping.ChamberProfileID = [[ChamberProfileID]]
            [[UserNumWhere]] 
            )
            select 
            *
            from tmp_data 
            Where 1 = 1 
            [[StatusWhere]] 
            [[HotWhere]] 
            Order By Profile_ReportName, AppointmentDate Desc
            </xml>

            Dim arlTaskTypes As ArrayList = WC_ArrayListHelper.ConvertCommaSeperatedStringToArrayList(mstr_TaskTypes, False)
            Dim strTaskTypeWhere As String = " Tasks_TaskType in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(arlTaskTypes, True) & ")"
            Dim strUserNumWhere As String = ""
            ' For user 15 this adds " And Profile_ProfileID in (Select Tasks_ProfileID From
            ' Task_View Where Tasks_TaskType in (…) And Tasks_UserNum = 15)", reusing the same
            ' type filter the appointment subqueries use.
            If Usernum > 0 Then strUserNumWhere = " And Profile_ProfileID in (Select Tasks_ProfileID From Task_View  Where " & strTaskTypeWhere & " And Tasks_UserNum = " & Usernum.ToString & ")"

            Dim strSQL As String = elmRoot.Value.Replace("[[ChamberProfileID]]", ProfileID.ToString).Replace("[[TaskTypeWhere]]", strTaskTypeWhere).Replace("[[UserNumWhere]]", strUserNumWhere)

            ' Both an empty status and "All" remove the status filter; other values are compared
            ' exactly, with quotes doubled.
            If strStatus <> "" And strStatus <> "All" Then
                strSQL = strSQL.Replace("[[StatusWhere]]", " AND Status = '" + strStatus.Replace("'", "''") + "' ")
            Else
                strSQL = strSQL.Replace("[[StatusWhere]]", " ")
            End If

            If intHot < 2 Then
                strSQL = strSQL.Replace("[[HotWhere]]", " AND Hot = " + intHot.ToString + " ")
            Else
                strSQL = strSQL.Replace("[[HotWhere]]", " ")
            End If

            dta.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(dt)


            Dim arlClientProfileIDs As New ArrayList
            Dim strSQLClientProfileID As String = " Select ClientProfileID From AdProfileMapping Where ChamberProfileID = " + ProfileID.ToString

            ' Collects the client profile IDs mapped to this chamber; the reader is closed before
            ' the data object is disposed, and the IDs drive the category lookup below.
            dta.OpenDataReader(strSQLClientProfileID, CommandType.Text, Nothing)
            Do While dta.DataReader.Read()
                arlClientProfileIDs.Add(dta.DataReader.GetInt32(0))
            Loop

            dta.CloseDataReader()

            dta.Dispose()

            ' With no client mappings, every row in dt is cleared, including rows the caller had
            ' before this call, so the caller gets an empty table.
            If arlClientProfileIDs.Count = 0 Then
                dt.Rows.Clear()
                Exit Sub
            End If
            '''''''''''''''''''''''''''''''''''
            'Get Categories
            ''''''''''''''''''''''''''''''''''
            Dim utlCorp As New WC_WelraNoUtilities
            Dim strConnectionString As String
            ' Categories come from a separate database whose connection string is looked up for
            ' the chamber's profile ID.
            strConnectionString = utlCorp.GetClientConnectionString(ProfileID)

            dta = New WC_Data(strConnectionString)
            ' The False flag leaves the integer IDs unquoted in the IN list.
            Dim strCategorySQL As String = "Select ListingCategory_Category, Listing_ProfileID From Listing_View Where Listing_ProfileID in (" + WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(arlClientProfileIDs, False) + ")"

            Dim dtCategories As New DataTable
            dta.GetDataAdapter(strCategorySQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(dtCategories)

            ' Each prospect row is compared with every category row, and each match overwrites the
            ' category, so when a client has several categories the last one read remains. Writing
            ' the category marks each matched row Modified, so unless AcceptChanges is called
            ' those rows also pass SaveProspect's Added/ModifiedCurrent filter.
            For Each dr As DataRow In dt.Rows
                For Each drCategory As DataRow In dtCategories.Rows
                    If CInt(dr.Item("ClientProfileID")) = CInt(drCategory.Item("Listing_ProfileID")) Then
                        dr.BeginEdit()
                        dr.Item("ListingCategory_Category") = drCategory.Item("ListingCategory_Category").ToString
                        dr.EndEdit()
                    End If
                Next
            Next
            dta.Dispose()
        Catch ex As Exception

            Throw ex
        End Try


    End Sub
    ''' <summary>
    ''' Returns the first campaign ID for the chamber; unlike the AdCampaignID column in
    ''' GetProspects, it does not require Closed = 0.
    ''' </summary>
    Private Function GetAdCampaignID(ByVal intChamberProfileID As Integer) As Integer
        Dim intAdCampaignID As Integer = 0
        Dim dta As New WC_Data("")
        Try
            Dim strSQL As String = "Select Top 1 AdCampaignID From AdCampaign Where ProfileID = " + intChamberProfileID.ToString + ""
            intAdCampaignID = CInt(dta.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing))

        Catch ex As Exception
            Throw ex
        Finally
            dta.Dispose()
        End Try

        Return intAdCampaignID
    End Function

    ''' <summary>
    ''' Sets the RowStateFilter on the caller's view, and that filter stays set after the call. For
    ''' each added or modified row, it looks up an existing AdTempContacts ID for the row's
    ''' client/chamber pair; an ID of 0 leads to an insert, any other ID to an update. Rows are not
    ''' accepted afterwards, so saving again repeats the writes, and those calls take the update
    ''' path once the records exist.
    ''' </summary>
    Public Sub SaveProspect(ByVal dv As DataView)
        Try
            dv.RowStateFilter = DataViewRowState.Added Or DataViewRowState.ModifiedCurrent
            Dim intCounter As Integer = 0

            For intCounter = 0 To dv.Count - 1
                Dim dta As New WC_Data("")
                Dim strSQL As String = "Select ID From AdTempContacts Where ClientProfileID = " + dv.Item(intCounter)("ClientProfileID").ToString + " And ChamberProfileID = " + dv.Item(intCounter)("ChamberProfileID").ToString
                Dim intID As Integer = 0
                intID = CInt(dta.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing))

                dta.Dispose()

                If intID = 0 Then
                    InsertAdtempContacts(dv.Item(intCounter))
                Else
                    UpdateAdtempContacts(dv.Item(intCounter), intID)
                End If
               
            Next

        Catch ex As Exception
            Throw ex
        End Try

    End Sub
    ''' <summary>
    ''' UserNum comes from the current application user rather than the row, and ContactDate is
    ''' DateTime.Now rendered in the current culture's format; Notes and Status have single quotes
    ''' doubled.
    ''' </summary>
    Private Sub InsertAdtempContacts(ByVal dr As DataRowView)
        Try
            Dim dta As New WC_Data("")
            Dim strSQL As String = "Insert Into AdtempContacts(" & _
                                   "Notes" & _
                                   ", ClientProfileID" & _
                                   ", ChamberProfileID" & _
                                   ", UserNum" & _
                                   ", ContactDate" & _
                                   ", Status" & _
                                   ", Hot" & _
                                   ")" & _
                                   "VALUES('" & dr("Notes").ToString.Replace("'", "''") & "'" & _
                                   ", " + dr("ClientProfileID").ToString + _
                                   ", " + dr("ChamberProfileID").ToString + _
                                   ", " + WC_ApplicationManager.ApplicationInstance.WC_UserNum.ToString + _
                                   ", '" + DateTime.Now.ToString + "'" + _
                                   ", '" + dr("Status").ToString.Replace("'", "''") + "'" + _
                                   ", " + dr("Hot").ToString + ")"
            dta.ExecuteInsertCommand(strSQL, Nothing, Nothing)
            dta.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Rewrites every field of the record found for the client/chamber pair, including the pair
    ''' itself, and stamps the current user and time; Hot is converted with CInt, so the row must
    ''' hold a number-convertible value.
    ''' </summary>
    Private Sub UpdateAdtempContacts(ByVal dr As DataRowView, ByVal intID As Integer)
        Try
            Dim dta As New WC_Data("")
            Dim strSQL As String = "Update AdtempContacts " & _
                                       "Set " & _
                                       "Notes = '" & dr("Notes").ToString.Replace("'", "''") + "' " & _
                                       ", ClientProfileID = " + dr("ClientProfileID").ToString + " " & _
                                       ", ChamberProfileID = " + dr("ChamberProfileID").ToString + _
                                       ", UserNum = " + WC_ApplicationManager.ApplicationInstance.WC_UserNum.ToString + _
                                       ", ContactDate = '" + DateTime.Now.ToString + "'" + _
                                       ", Status = '" + dr("Status").ToString.Replace("'", "''") + "'" + _
                                       ", Hot = " & CInt(dr("Hot")) & " " & _
                                       "Where ID = " + intID.ToString
            dta.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            dta.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub
    ''' <summary>
    ''' Appends a blank row and then four statuses, each with a lowercase copy in the second column,
    ''' set by position; each call appends all five again. GetProspects treats the blank value as no
    ''' status filter.
    ''' </summary>
    Public Sub GetStatusTable(ByVal dt As DataTable)
        Try
            If Not dt.Columns.Contains("StatusName") Then
                Dim dcStatusName As New DataColumn("StatusName", GetType(String))
                Dim dcStatusNameLC As New DataColumn("StatusNameLC", GetType(String))
                dt.Columns.Add(dcStatusName)
                dt.Columns.Add(dcStatusNameLC)
            End If

            Dim drNew As DataRow = dt.NewRow
            drNew(0) = ""
            drNew(1) = ""
            dt.Rows.Add(drNew)

            Dim drNew1 As DataRow = dt.NewRow
            drNew1(0) = "New"
            drNew1(1) = "new"
            dt.Rows.Add(drNew1)

            Dim drNew2 As DataRow = dt.NewRow
            drNew2(0) = "In Process"
            drNew2(1) = "in process"
            dt.Rows.Add(drNew2)

            Dim drNew3 As DataRow = dt.NewRow
            drNew3(0) = "Dead"
            drNew3(1) = "dead"
            dt.Rows.Add(drNew3)

            Dim drNew4 As DataRow = dt.NewRow
            drNew4(0) = "Sold"
            drNew4(1) = "sold"
            dt.Rows.Add(drNew4)

        Catch ex As Exception
            Throw ex
        End Try

    End Sub


End Class
