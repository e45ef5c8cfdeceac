' Builds and saves a call list of member businesses for an ad campaign, pulling them from a
' client's own database and merging in contact notes, status and hot flags, and open appointment
' tasks kept elsewhere. GetTargetsTable is the central step: it fills the target rows, updates the
' status counters, applies filters and sorting, and stores the result in mobj_Targets, which
' Targets, CountOfUncontacted and GetEmails then read. GetProfilesWithAdCampaigns,
' GetTopCategories and GetStatusTable fill the picker tables with placeholder rows first.
' SaveTargets writes edited rows back to AdTempContacts, inserting or updating one record per
' client and chamber pair.
Imports System.Text


''' <summary>
''' Holds the tables behind the targeting screen and the running status counts, so one instance
''' should serve one list load; the counters start at zero only on a new instance.
''' </summary>
Public Class WC_DMSTargeting
    ''' <summary>
    ''' Replaced wholesale at the end of GetTargetsTable; every view-based member reads whatever
    ''' table is current here.
    ''' </summary>
    Private mobj_Targets As New DataTable("Targets")
    Private mobj_AdCampaignChambers As New DataTable("Chambers")
    Private mobj_TopCategories As New DataTable("TopCategories")
    Private mobj_Status As New DataTable("Status")
    ''' <summary>
    ''' Comma-separated task types that count as an appointment. It is split into a list and
    ''' substituted into the prospect query's task filter.
    ''' </summary>
    Private mstr_TaskTypes As String = "WebAdv_AptAtChamber, WebAdv_AptAtBusiness, WebAdv_PhoneConsult"
    ''' <summary>
    ''' Exposed through Emails only; GetEmails writes into the builder passed to it rather than into
    ''' this field.
    ''' </summary>
    Private mstr_Emails As New StringBuilder

    ''' <summary>
    ''' Each of these counters is only incremented, inside GetTargetsTable, and the method does not
    ''' reset them, so loading twice on one instance adds to the earlier totals.
    ''' </summary>
    Private mint_CountOfNoContact As Integer = 0
    Public ReadOnly Property CountOfNoContact() As Integer
        Get
            Return mint_CountOfNoContact
        End Get
    End Property

    Private mint_CountOfLeftVoicemail As Integer = 0
    Public ReadOnly Property CountOfLeftVoicemail() As Integer
        Get
            Return mint_CountOfLeftVoicemail
        End Get
    End Property

    Private mint_CountOfRefusedAppointment As Integer = 0
    Public ReadOnly Property CountOfRefusedAppointment() As Integer
        Get
            Return mint_CountOfRefusedAppointment
        End Get
    End Property

    Private mint_CountOfSpokeWith As Integer = 0
    Public ReadOnly Property CountOfSpokeWith() As Integer
        Get
            Return mint_CountOfSpokeWith
        End Get
    End Property

    Private mint_CountOfAppointmentsSet As Integer = 0
    Public ReadOnly Property CountOfAppointmentsSet() As Integer
        Get
            Return mint_CountOfAppointmentsSet
        End Get
    End Property
    Private mint_CountOfUncontacted As Integer = 0
    Public ReadOnly Property CountOfUncontacted() As Integer
        Get
            ' Whatever has no counted status is treated as uncontacted. The count uses the
            ' filtered DefaultView, so for example 20 visible rows with 3 left messages and 2
            ' spoke with give 15, and rows with "Other (see notes)" status fall into this number
            ' too.
            mint_CountOfUncontacted = mobj_Targets.DefaultView.Count - (mint_CountOfAppointmentsSet + mint_CountOfLeftVoicemail + mint_CountOfNoContact + mint_CountOfRefusedAppointment + mint_CountOfSpokeWith)

            Return mint_CountOfUncontacted
        End Get
    End Property
    ''' <summary>
    ''' Setting this swaps the table, so AdCampaignChambers then returns the new table's view, not
    ''' the old one.
    ''' </summary>
    Public Property ChambersTable() As DataTable
        Get
            Return mobj_AdCampaignChambers
        End Get
        Set(ByVal dt As DataTable)
            Me.mobj_AdCampaignChambers = dt
        End Set
    End Property
    ''' <summary>
    ''' Returns the live default view, so any RowFilter or Sort set on the table shows up here.
    ''' </summary>
    Public ReadOnly Property AdCampaignChambers() As DataView
        Get
            Return mobj_AdCampaignChambers.DefaultView
        End Get
    End Property
    Public Property TopCategoriesTable() As DataTable
        Get
            Return mobj_TopCategories
        End Get
        Set(ByVal dt As DataTable)
            Me.mobj_TopCategories = dt
        End Set
    End Property
    Public ReadOnly Property TopCategories() As DataView
        Get
            Return mobj_TopCategories.DefaultView
        End Get
    End Property
    Public Property TargetsTable() As DataTable
        Get
            Return mobj_Targets
        End Get
        Set(ByVal value As DataTable)
            Me.mobj_Targets = value
        End Set
    End Property
    ''' <summary>
    ''' The view carries the status, hot, name filters and sort applied by GetTargetsTable; callers
    ''' and SaveTargets work on filtered rows.
    ''' </summary>
    Public ReadOnly Property Targets() As DataView
        Get
            Return mobj_Targets.DefaultView
        End Get

    End Property

    Public Property StatusTable() As DataTable
        Get
            Return mobj_Status
        End Get
        Set(ByVal dt As DataTable)
            Me.mobj_Status = dt
        End Set
    End Property
    ''' <summary>
    ''' The setter replaces the builder reference, so text held by the old builder is no longer
    ''' reachable through this property.
    ''' </summary>
    Public Property Emails() As StringBuilder
        Get
            Return mstr_Emails
        End Get
        Set(ByVal value As StringBuilder)
            Me.mstr_Emails = value
        End Set
    End Property
    ''' <summary>
    ''' Filters the given table's default view in place to names containing the search text; it
    ''' clears no other filter but replaces the whole RowFilter.
    ''' </summary>
    Public Sub FilterOrgNameSearch(ByVal strSearch As String, ByVal dt As DataTable)
        Try
            ' Single quotes are doubled so the text stays inside the DataView expression literal,
            ' for example O'Neil becomes 'O''Neil'.
            dt.DefaultView.RowFilter = "Profile_ReportName LIKE '%" & strSearch.Replace("'", "''") & "%'"

        Catch ex As Exception
            Throw ex
        End Try

    End Sub
    ''' <summary>
    ''' Persists only rows that are new or edited in the view, one database round trip to look up
    ''' and one to write per row.
    ''' </summary>
    Public Sub SaveTargets(ByVal dv As DataView, ByVal intChamberProfileID As Integer)
        Try
            ' Changes the row state filter on the caller's view as a side effect, narrowing it to
            ' added and current modified rows until reset.
            dv.RowStateFilter = DataViewRowState.Added Or DataViewRowState.ModifiedCurrent

            Dim i As Integer = 0
            For i = 0 To dv.Count - 1
                Dim objData As New WC_Data("")
                ' A client and chamber pair identifies at most one AdTempContacts record as far as
                ' this lookup is concerned; the first ID returned decides insert or update.
                Dim strSQL As String = "Select ID From AdTempContacts Where ClientProfileID = " & dv(i)("Profile_ProfileID").ToString & " And ChamberProfileID = " & intChamberProfileID.ToString
                Dim intID As Integer = objData.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)
                objData.Dispose()
                ' A scalar result of 0 is taken to mean no record exists yet for this pair.
                If intID = 0 Then
                    InsertAdtempContacts(dv(i), intChamberProfileID)
                Else
                    UpdateAdtempContacts(dv(i), intChamberProfileID, intID)
                End If

            Next
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Creates the AdTempContacts record for a row, stamping the current user and time; called only
    ''' from SaveTargets.
    ''' </summary>
    Private Sub InsertAdtempContacts(ByVal dr As DataRowView, ByVal intChamberProfileID As Integer)
        Try
            Dim objData As New WC_Data("")
            ' Notes and Status have quotes doubled because they are text literals; Hot and the IDs
            ' are written unquoted as numbers, and the time uses the sortable "s" format.
            Dim strSQL As String = "Insert Into AdtempContacts(Notes, ClientProfileID, ChamberProfileID, UserNum, ContactDate, Status, Hot)" & _
                                    "VALUES('" & dr("Notes").ToString.Replace("'", "''") & "', " & dr("Profile_ProfileID").ToString & ", " & intChamberProfileID.ToString & ", " & WC_ApplicationManager.ApplicationInstance.WC_UserNum.ToString & ", '" & Date.Now.ToString("s") & "', '" & dr("Status").ToString.Replace("'", "''") & "', " & dr("Hot").ToString & ")"
            objData.ExecuteInsertCommand(strSQL, Nothing, Nothing)
            objData.Dispose()
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Overwrites every stored field of the existing record by ID, including the user and contact
    ''' time, so the last save wins.
    ''' </summary>
    Private Sub UpdateAdtempContacts(ByVal dr As DataRowView, ByVal intChamberProfileID As Integer, ByVal intID As Integer)
        Try
            Dim objData As New WC_Data("")
            ' Same field set and quoting as the insert, so the two paths store a row identically
            ' apart from how the record is located.
            Dim strSQL As String = "Update AdtempContacts Set Notes = '" & dr("Notes").ToString.Replace("'", "''") & "' , ClientProfileID = " & dr("Profile_ProfileID").ToString & " , ChamberProfileID = " & intChamberProfileID.ToString & "," & _
                                   " UserNum = " & WC_ApplicationManager.ApplicationInstance.WC_UserNum.ToString & "," & _
                                   " ContactDate = '" & Date.Now.ToString("s") & "'," & _
                                   " Status = '" & dr("Status").ToString.Replace("'", "''") & "'," & _
                                   " Hot = " & dr("Hot").ToString & _
                                  " Where ID = " & intID.ToString
            objData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            objData.Dispose()

        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Collects valid addresses from the currently filtered targets as a semicolon-separated list
    ''' appended to the caller's builder.
    ''' </summary>
    Public Sub GetEmails(ByVal objEmails As System.Text.StringBuilder)
        Try
            Dim objEmailUtilities As New WC_EmailUtilities
            Dim drv As DataRowView
            ' Walks the default view, so only rows passing the status, hot and name filters
            ' contribute addresses.
            For Each drv In mobj_Targets.DefaultView
                If WC_EmailUtilities.IsValidEmail(drv.Item("MC_Email").ToString) Then
                    ' The separator is decided by the builder's existing length, so a builder that
                    ' already holds text gets a leading semicolon before the first new address.
                    If objEmails.Length = 0 Then
                        objEmails.Append(drv.Item("MC_Email").ToString)
                    Else
                        objEmails.Append(";" & drv.Item("MC_Email").ToString)
                    End If
                End If
            Next

        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Fills a chamber picker with a blank first entry followed by every profile that has an ad
    ''' campaign agreement.
    ''' </summary>
    Public Sub GetProfilesWithAdCampaigns(ByVal dt As DataTable)
        Dim objData As New WC_Data("")
        Dim drNew As DataRow
        Dim strSQL As String
        Try
            ' Columns are added only on the first call; Fill then maps the query's ProfileName and
            ' ProfileID columns onto them by name.
            If Not dt.Columns.Contains("ProfileName") Then
                Dim colName As New DataColumn("ProfileName", GetType(System.String))

                Dim colID As New DataColumn("ProfileID", GetType(System.Int32))
                dt.Columns.Add(colName)
                dt.Columns.Add(colID)
            End If
            ' The blank entry with ID 0 is added before the fill so it sits at the top; calling
            ' again adds another blank row plus a second copy of the results.
            drNew = dt.NewRow
            drNew.Item(0) = ""
            drNew.Item(1) = 0
            dt.Rows.Add(drNew)

            ' Display name is report name, city and state joined, for example "Acme - Springfield,
            ' IL", ordered by the profile's ASF value.
            strSQL = "Select Profile.Reportname + ' - ' + Profile.City + ', '  + Profile.State As ProfileName, Profile.ProfileID From Profile Where Profile.ProfileID in (Select AdCampaignAgreement.ProfileID From AdCampaignAgreement) Order By Profile.ASF ASC"
            objData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(dt)
            Return
        Catch ex As System.Exception
            Throw ex
        Finally
            objData.Dispose()
        End Try

    End Sub
    ''' <summary>
    ''' Fills a category picker for one chamber, using that chamber's own database; nothing is added
    ''' when the profile ID is zero or negative.
    ''' </summary>
    Public Sub GetTopCategories(ByVal dt As DataTable, ByVal intProfileID As Integer)
        Dim objData As WC_Data
        Dim drNew As DataRow
        Dim drNewAll As DataRow

        Try

            ' A non-positive ID leaves the table untouched, without even the placeholder rows.
            If intProfileID > 0 Then
                If Not dt.Columns.Contains("Category") Then
                    Dim colName As New DataColumn("Category", GetType(System.String))

                    Dim colID As New DataColumn("CategoryID", GetType(System.Int32))
                    dt.Columns.Add(colName)
                    dt.Columns.Add(colID)
                End If
                ' ID -1 marks the prompt entry and ID 0 marks "All"; GetTargetsTable applies a
                ' category filter only for IDs above zero, so both placeholders mean no category
                ' filter there.
                drNew = dt.NewRow
                drNew.Item(0) = "Select a category.."
                drNew.Item(1) = -1
                dt.Rows.Add(drNew)
                drNewAll = dt.NewRow
                drNewAll.Item(0) = "All"
                drNewAll.Item(1) = 0
                dt.Rows.Add(drNewAll)

                Dim objUtilities = New WC_WelraNoUtilities
                Dim strConnectionString = objUtilities.GetClientConnectionString(intProfileID)
                ' The connection string comes from the chamber's profile, so each chamber's
                ' categories come from its own data.
                objData = New WC_Data(strConnectionString)

                objData.SetCommandTimeout(180)
                objData.ValidateSQLExpression = False

                ' Keeps only categories with at least one member profile listed and orders them by
                ' that member count, largest first; the count subquery is repeated because the
                ' sort needs it too.
                Dim xmlSQL As XElement = <xml>
Select Category, CategoryID 
From ListingCategory
Where 
ISNULL((Select Count(Distinct profile.ProfileID) From Listing Inner Join Profile On Listing.ProfileID = Profile.ProfileID Where Listing.CategoryID = Listingcategory.CategoryID AND Profile.Member =1), 0) > 0
Order By 
ISNULL((Select Count(Distinct profile.ProfileID) From Listing Inner Join Profile On Listing.ProfileID = Profile.ProfileID Where Listing.CategoryID = Listingcategory.CategoryID AND Profile.Member =1), 0) DESC
                                                   </xml>

                Dim strSQL As String = xmlSQL.Value
                objData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(dt)
                objData.Dispose()
            End If
        Catch ex As System.Exception
            Throw ex
        End Try

    End Sub
    ''' <summary>
    ''' Loads the call list for one chamber and category, merges stored contact data and open
    ''' appointments, folds duplicate profiles into one row, then filters and sorts. The finished
    ''' table is stored in mobj_Targets; the dt argument itself is not filled, because it is
    ''' reassigned locally.
    ''' </summary>
    Public Sub GetTargetsTable(dt As DataTable, ProfileID As Integer, CategoryID As Integer, strHotness As String, strStatus As String, strOrderBy As String, strOrderByDirection As String, strNameFilter As String, strName As String)
        Dim intHot As Integer = 0

        Try
            ' Maps the hotness choice to 1 or 0; any other text gives 2, which later means no hot
            ' filter at all.
            Select Case strHotness
                Case "Hot"
                    intHot = 1
                Case "Not Hot"
                    intHot = 0
                Case Else
                    intHot = 2
            End Select
            Dim objUtilities = New WC_WelraNoUtilities
            Dim strConnectionString = objUtilities.GetClientConnectionString(ProfileID)
            Dim objData = New WC_Data(strConnectionString)
            objData.SetCommandTimeout(180)
            objData.ValidateSQLExpression = False

            ' Selects member listings with empty placeholder columns that the later merges
            ' overwrite. Phone and email fall back to the profile's values when the contact's are
            ' blank, and AnnualDues sums dues-type invoice amounts applied within the last year.
            Dim xmlSQL As XElement = <xml>

Select '' as Notes
, 0 as ExistingProspect
, '' as Status
, 0 as Hot
, 0 as CorpProfileID
, 0 as AppointmentTaskID
, '1/1/1900' as AppointmentDate
, '' as AppointmentAssignedTo
, '' as AppointmentAssignedBy
, '' as AppointmentAssignedToEmail
, '' as AppointmentAssignedByEmail
, ListingCategory_Category
, Profile_ReportName
, Profile_ProfileID
, MC_ReportName
, CASE WHEN ltrim(rtrim(MC_WorkPhone)) = '' THEN Profile_WorkPhone ELSE MC_WorkPhone End as MC_WorkPhone
, CASE WHEN ltrim(rtrim(MC_Email)) = '' THEN Profile_Email ELSE MC_Email END as MC_Email
, Profile_Fax
, Profile_Website
, Profile_Customers
, Profile_ProfileID
, AnnualDues = ISNULL((Select Sum(Invoice_View.AdjustedAmountDue) from Invoice_View Where Invoice_View.Invoice_ProfileID = Listing_View.Profile_ProfileID And Invoice_View.InvoiceLineItem_ApplyDate >= DateAdd(year, -1, getdate()) and  Invoice_View.InvoiceLineItem_ApplyDate ~=  DateAdd(day, 1, getdate()) And Invoice_View.RevenueItems_DuesType = 1), 0)
, '' as EmailOrSetAppt 
From Listing_View 
Where Profile_Member = 1 [[CategoryID]]

Order By Profile_ASF

                                                   </xml>

            ' Empty unless a real category was chosen, so the placeholder token disappears and all
            ' categories are returned.
            Dim strWhereCategoryID As String = ""
            If CategoryID > 0 Then
                strWhereCategoryID = "  and ListingCategory_CategoryID = " & CategoryID.ToString
            End If
            ' The query text is written with "~" in place of "<" because a bare "<" cannot appear
            ' inside the XML literal; the swap restores the comparison before the query runs.
            Dim strSQL As String = xmlSQL.Value.Replace("~", "<").Replace("[[CategoryID]]", strWhereCategoryID)
            Dim dtTargetID As New DataTable
            ' A listing row appears once per category, so one profile can produce several rows
            ' here until they are merged further down.
            objData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(dtTargetID)
            objData.Dispose()

            ' Gathers every profile ID, duplicates included, for the IN lists of the two follow-up
            ' queries.
            Dim alTargetProfileIDs As New ArrayList
            For Each drTargets As DataRow In dtTargetID.Rows
                alTargetProfileIDs.Add(CInt(drTargets("Profile_ProfileID")))
                If Not drTargets("Profile_Website").ToString.ToLower.StartsWith("http://") And drTargets("Profile_Website").ToString.Trim <> "" Then
                    drTargets.BeginEdit()
                    drTargets("Profile_Website") = "http://" & drTargets("Profile_Website").ToString
                    drTargets.EndEdit()
                End If
            Next
            If alTargetProfileIDs.Count > 0 Then
                ' Runs only when there are targets, since an empty IN list would not be valid SQL.
                Dim strSQLAdtempContacts As String = "Select * from AdTempContacts Where ChamberProfileID = " & ProfileID.ToString & " And ClientProfileID in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(alTargetProfileIDs, False) & ")"
                Dim dtAdtempContacts As New DataTable
                objData = New WC_Data("")
                objData.GetDataAdapter(strSQLAdtempContacts, Nothing, Nothing, CommandType.Text, Nothing).Fill(dtAdtempContacts)
                ' Each stored contact record is copied onto every listing row of the same profile,
                ' and the counter is bumped once per row, so a profile listed in two categories
                ' counts twice.
                For Each drContacts As DataRow In dtAdtempContacts.Rows
                    For Each dr As DataRow In dtTargetID.Rows
                        If CInt(drContacts("ClientProfileID")) = CInt(dr("Profile_ProfileID")) Then
                            dr("Notes") = drContacts("Notes").ToString.Trim
                            dr("Status") = drContacts("Status").ToString.Trim
                            dr("Hot") = drContacts("Hot")
                            ' Status is compared trimmed and lowercased, matching the StatusNameLC
                            ' values built by GetStatusTable; statuses without a case here add to
                            ' no counter.
                            Select Case dr("Status").ToString.Trim.ToLower
                                Case "left message"
                                    mint_CountOfLeftVoicemail += 1
                                Case "spoke with"
                                    mint_CountOfSpokeWith += 1
                                Case "refused"
                                    mint_CountOfRefusedAppointment += 1
                                Case "no contact"
                                    mint_CountOfNoContact += 1
                                Case "appointment set (see notes)"
                                    mint_CountOfAppointmentsSet += 1
                            End Select
                        End If
                    Next
                Next
                ' For each mapped prospect, looks up its latest open task of an appointment type,
                ' newest due date first, returning the ID, due date, assignee, assigner and their
                ' emails, with zero, the placeholder date or empty text when none exists.
                Dim strProspectSQL As String = "Select AdprofileMapping.*"
                strProspectSQL = strProspectSQL & ", AppointmentTaskID = ISNULL((Select top 1 Tasks_TaskID From Task_View Where Tasks_ProfileID = CorpProfileID And Tasks_ProfileID > 0 And Tasks_Closed = 0 And [[TaskTypeWhere]]  Order By Tasks_DateDue Desc), 0)"
                strProspectSQL = strProspectSQL & ", AppointmentDate = ISNULL((Select top 1 Tasks_DateDue From Task_View Where Tasks_ProfileID = CorpProfileID And Tasks_ProfileID > 0 And Tasks_Closed = 0 And [[TaskTypeWhere]]  Order By Tasks_DateDue Desc), '1/1/1900')"
                strProspectSQL = strProspectSQL & ", AppointmentAssignedTo = ISNULL((Select top 1 Users.FullName From Task_View Inner Join Users On Users.UserNum = Tasks_UserNum Where Tasks_ProfileID = CorpProfileID And Tasks_ProfileID > 0 And Tasks_Closed = 0 And [[TaskTypeWhere]]  Order By Tasks_DateDue Desc), '')"
                strProspectSQL = strProspectSQL & ", AppointmentAssignedTo = ISNULL((Select top 1 Users.FullName From Task_View Inner Join Users On Users.UserNum = Tasks_UserNum Where Tasks_ProfileID = CorpProfileID And Tasks_ProfileID > 0 And Tasks_Closed = 0 And [[TaskTypeWhere]]  Order By Tasks_DateDue Desc), '')"
                strProspectSQL = strProspectSQL & ", AppointmentAssignedBy = ISNULL((Select top 1 Users.FullName From Task_View Inner Join Users On Users.UserNum = Tasks_AssignedBy Where Tasks_ProfileID = CorpProfileID And Tasks_ProfileID > 0 And Tasks_Closed = 0 And [[TaskTypeWhere]]  Order By Tasks_DateDue Desc), '')"
                strProspectSQL = strProspectSQL & ", AppointmentAssignedToEmail = ISNULL((Select top 1 Users.Email From Task_View Inner Join Users On Users.UserNum = Tasks_UserNum Where Tasks_ProfileID = CorpProfileID And Tasks_ProfileID > 0 And Tasks_Closed = 0 And [[TaskTypeWhere]]  Order By Tasks_DateDue Desc), '')"
                strProspectSQL = strProspectSQL & ", AppointmentAssignedByEmail = ISNULL((Select top 1 Users.Email From Task_View Inner Join Users On Users.UserNum = Tasks_AssignedBy Where Tasks_ProfileID = CorpProfileID And Tasks_ProfileID > 0 And Tasks_Closed = 0 And [[TaskTypeWhere]]  Order By Tasks_DateDue Desc), '')"
                strProspectSQL = strProspectSQL & " From AdProfileMapping Where ChamberProfileID = " & ProfileID.ToString & " and ClientProfileID in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(alTargetProfileIDs, False) & ")"

                ' The True flag is used for this text list and False for the numeric ID lists, so
                ' the two lists are formatted differently for their IN clauses.
                Dim alTaskTypes As ArrayList = WC_ArrayListHelper.ConvertCommaSeperatedStringToArrayList(mstr_TaskTypes, False)
                ' The same task-type filter is placed into every subquery so they all pick the
                ' same task.
                strProspectSQL = strProspectSQL.Replace("[[TaskTypeWhere]]", " Tasks_TaskType in (" & WC_ArrayListHelper.ConvertArraylistToCommaSeperatedString(alTaskTypes, True) & ")")
                Dim dtProspects As New DataTable
                objData.GetDataAdapter(strProspectSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(dtProspects)
                ' Marks matching targets as existing prospects and copies the task details, which
                ' later decide between the appointment and email actions.
                For Each drProspects As DataRow In dtProspects.Rows
                    For Each dr As DataRow In dtTargetID.Rows
                        If CInt(drProspects("ClientProfileID")) = CInt(dr("Profile_ProfileID")) Then
                            dr("ExistingProspect") = True
                            dr("CorpProfileID") = CInt(drProspects("CorpProfileID"))
                            dr("AppointmentTaskID") = CInt(drProspects("AppointmentTaskID"))
                            dr("AppointmentDate") = CDate(drProspects("AppointmentDate"))
                            dr("AppointmentAssignedTo") = drProspects("AppointmentAssignedTo").ToString
                            If dr("Status").ToString.ToLower <> "appointment set (see notes)" Then
                                mint_CountOfAppointmentsSet += 1
                            End If
                        End If
                    Next
                Next

                dtProspects.Dispose()

            End If
            objData.Dispose()


            ' Merges rows of the same profile into one, joining categories with "; ", for example
            ' categories "Dining" and "Retail" for one profile become "Dining; Retail".
            Dim blnFoundFirst As Boolean = False
            ' Clone copies only the schema, so the merged table starts empty and gets the first
            ' row directly.
            dt = dtTargetID.Clone
            For Each dr As DataRow In dtTargetID.Rows
                If dt.Rows.Count = 0 Then
                    dt.ImportRow(dr)
                Else
                    ' The flag ends true only if no existing row matched; on a match it is set
                    ' false and the loop stops, so the row is folded in rather than imported.
                    For Each drNew As DataRow In dt.Rows
                        If CInt(drNew("Profile_ProfileID")) = CInt(dr("Profile_ProfileID")) Then
                            drNew("ListingCategory_Category") = drNew("ListingCategory_Category") & "; " & dr("ListingCategory_Category").ToString
                            blnFoundFirst = False
                            Exit For
                        Else
                            blnFoundFirst = True
                        End If
                    Next
                    If blnFoundFirst Then
                        dt.ImportRow(dr)
                    End If
                End If
            Next

            ' Rows whose appointment date is at or before the placeholder date have no open
            ' appointment and are offered "Add Appointment"; the rest get the confirmation email
            ' action.
            For Each dr As DataRow In dt.Rows
                If CDate(dr("AppointmentDate")) <= #1/1/1900# Then
                    dr("EmailOrSetAppt") = "Add Appointment"
                Else
                    dr("EmailOrSetAppt") = "Send Confirmation Email"
                End If
            Next

            ' Each filter is appended with AND to whatever is already set, so status, hot and name
            ' conditions all apply together.
            If strStatus <> "" And strStatus <> "All" Then
                dt.DefaultView.RowFilter = " Status = '" & strStatus & "'"
            End If

            ' Hot value 2 skips this condition, showing both hot and not hot rows.
            If intHot < 2 Then
                If dt.DefaultView.RowFilter = "" Then
                    dt.DefaultView.RowFilter = " Hot = " & intHot
                Else
                    dt.DefaultView.RowFilter = dt.DefaultView.RowFilter & " AND Hot = " & intHot
                End If
            End If

            ' The name is matched against both the business and contact names, with quotes doubled
            ' for the filter expression.
            If strName <> "" Then
                Dim strNameFilterLocal As String = ""
                Select Case strNameFilter
                    Case "Equal To"
                        strNameFilterLocal = " (Profile_ReportName = '" & strName.Trim.Replace("'", "''") & "' OR MC_ReportName = '" & strName.Trim.Replace("'", "''") & "')"
                    Case "Starts With"
                        strNameFilterLocal = " (Profile_ReportName LIKE '" & strName.Trim.Replace("'", "''") & "%' OR MC_ReportName LIKE '" & strName.Trim.Replace("'", "''") & "%')"
                    Case "Containing"
                        strNameFilterLocal = " (Profile_ReportName LIKE '%" & strName.Trim.Replace("'", "''") & "%' OR MC_ReportName LIKE '%" & strName.Trim.Replace("'", "''") & "%')"
                End Select
                If dt.DefaultView.RowFilter = "" Then
                    dt.DefaultView.RowFilter = strNameFilterLocal
                Else
                    dt.DefaultView.RowFilter = dt.DefaultView.RowFilter & " AND " & strNameFilterLocal
                End If
            End If

            ' Direction is appended verbatim, for example "Profile_ReportName" and "DESC" give
            ' "Profile_ReportName DESC".
            If strOrderBy <> "" Then
                dt.DefaultView.Sort = strOrderBy & " " & strOrderByDirection
            End If
            ' Stores the merged, filtered table so Targets, CountOfUncontacted, GetEmails and
            ' SaveTargets all work from it.
            mobj_Targets = dt
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Fills the status picker with a blank entry and five statuses, each paired with a lowercase
    ''' form matched against stored status text.
    ''' </summary>
    Public Sub GetStatusTable(dt As DataTable)
        Dim drNew As DataRow
        Dim drLeftMessage As DataRow
        Dim drSpokeWith As DataRow
        Dim drRefused As DataRow
        Dim drNoContact As DataRow
        Dim drOther As DataRow
        Try
            ' Columns are created only once; rows are added on every call, so a second call
            ' duplicates the list.
            If Not dt.Columns.Contains("StatusName") Then
                Dim colName As New DataColumn("StatusName", GetType(System.String))

                Dim colID As New DataColumn("StatusNameLC", GetType(System.String))
                dt.Columns.Add(colName)
                dt.Columns.Add(colID)
            End If

            ' The blank first row lets the picker show no status selected.
            drNew = dt.NewRow
            drNew.Item(0) = ""
            drNew.Item(1) = ""
            dt.Rows.Add(drNew)

            drLeftMessage = dt.NewRow
            drLeftMessage.Item(0) = "Left Message"
            drLeftMessage.Item(1) = "left message"
            dt.Rows.Add(drLeftMessage)

            drSpokeWith = dt.NewRow
            drSpokeWith.Item(0) = "Spoke With"
            drSpokeWith.Item(1) = "spoke with"
            dt.Rows.Add(drSpokeWith)

            drRefused = dt.NewRow
            drRefused.Item(0) = "Refused"
            drRefused.Item(1) = "refused"
            dt.Rows.Add(drRefused)

            drNoContact = dt.NewRow
            drNoContact.Item(0) = "No Contact"
            drNoContact.Item(1) = "no contact"
            dt.Rows.Add(drNoContact)

            drOther = dt.NewRow
            drOther.Item(0) = "Other (see notes)"
            drOther.Item(1) = "other (see notes)"
            dt.Rows.Add(drOther)

        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub
End Class
