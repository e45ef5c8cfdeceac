' Copies data from the source database, read through OleDb adapters from GetSourceDataAdapter,
' into typed destination tables: accounts, anonymous event sign-ups and attendees, referral
' summaries, join and drop activity, activity types and custom fields, and it fills service
' periods by parsing invoice line descriptions. The methods share class state: key lists such as
' marl_Accounts, marl_PARTID and marl_PADLID stop the same source record from being added twice
' across calls, marl_ORGID limits which ids get join and drop activity, mobj_SourceTable_REFD
' caches a whole source table, and AddMemberActivityType fills the mhst_ActivityTypeID and
' mhst_ActivityType lookups. AddEventHistoryAnonymous expects mint_WebUsersSourceID and a filled
' EventPrice table to be set up first. When PopulateData is True, finished tables are written
' through ConversionGateway and cleared; otherwise TableComplete is raised so the caller can take
' the table.
Imports WelviNo
Imports WL_Utility

Partial Public Class WC_CommonConversion_OBTARA
    Inherits WC_ConversionBase
    Implements IWC_Conversion

#Region "AddAccounts"
    ''' <summary>
    ''' Adds one Accounts row for each active source account that is not already in the destination
    ''' table or in marl_Accounts. Account numbers and descriptions are trimmed, and package and
    ''' checkbook ids start at 0.
    ''' </summary>
    Public Overridable Sub AddAccounts()
        Dim obj_SourceAdapter As System.Data.OleDb.OleDbDataAdapter
        obj_SourceAdapter = GetSourceDataAdapter()
        obj_SourceAdapter.SelectCommand.CommandText = "select gl_acct, gl_desc from glma where inactive = 0"
        Dim obj_Table As New DataTable
        obj_SourceAdapter.Fill(obj_Table)
        obj_SourceAdapter.Dispose()

        For Each obj_Row As System.Data.DataRow In obj_Table.Rows
            ' The raw field is passed to AccountExists, which trims it, so an account that differs
            ' only in padding counts as the same account.
            If AccountExists(obj_Row.Item("gl_acct")) = False Then
                Dim obj_NewRow As dsAccounts1.AccountsRow = DirectCast(mobj_DestTable_Accounts.NewRow, dsAccounts1.AccountsRow)
                obj_NewRow.AccountNum = obj_Row.Item("gl_acct").ToString.Trim
                obj_NewRow.Descr = obj_Row.Item("gl_desc").ToString.Trim
                obj_NewRow.AccountingPackageID = 0
                obj_NewRow.CheckbookID = 0
                mobj_DestTable_Accounts.AddAccountsRow(obj_NewRow)

                ' Recording the number here as well lets AccountExists report a match through the
                ' list without relying only on the table scan.
                marl_Accounts.Add(obj_NewRow.AccountNum)
            End If
        Next
    End Sub
#End Region
#Region "          AccountExists"
    ''' <summary>
    ''' Returns True when the trimmed number equals an AccountNum already in mobj_DestTable_Accounts
    ''' or appears in marl_Accounts. The comparison is exact and case-sensitive, so "100" and " 100
    ''' " match but "100" and "0100" do not.
    ''' </summary>
    Public Overridable Function AccountExists(ByVal strAccountNum As String) As Boolean
        Dim bln_Exists As Boolean
        bln_Exists = False
        strAccountNum = strAccountNum.Trim

        Dim obj_Result = From row As dsAccounts1.AccountsRow In mobj_DestTable_Accounts.Rows
                         Where (row.AccountNum = strAccountNum)
                         Select row
        ' Or evaluates both sides, so the list is checked even when the table query has already
        ' found a row.
        If obj_Result.Count > 0 Or marl_Accounts.Contains(strAccountNum) Then
            bln_Exists = True
        End If

        Return bln_Exists
    End Function

#End Region

    ''' <summary>
    ''' Creates at most one sign-up for each source part_id and one attendee for each padl_id, using
    ''' marl_PARTID and marl_PADLID so that rows repeated by the joins and later calls add nothing
    ''' new. A part with three padl rows therefore gives one sign-up and three attendees, and every
    ''' attendee links back through EventSignUpID = part_id.
    ''' </summary>
    Public Overridable Sub AddEventHistoryAnonymous(ByRef mobj_DestTable_EventSignUps As dsEventSignUps.EventSignUpsDataTable, ByRef mobj_DestTable_EventAttendees As dsEventAttendees.EventAttendeesDataTable, ByRef mobj_DestTable_EventPrice As dsEventPrice.EventPriceDataTable)
        AddMessage("Extracting anonymous event history data")
        Dim dttble As New DataTable
        Dim oleAdpt As System.Data.OleDb.OleDbDataAdapter
        oleAdpt = GetSourceDataAdapter()

        ' Only parts with id 0 or -2 and padl rows with rep_id 0 are read. The left join to paac
        ' supplies unit_cost when it exists, and rows whose cost text is '9999999999' are left out
        ' of that join.
        oleAdpt.SelectCommand.CommandText = "select part.id, part.name, part.fname as part_fname, part.lname as part_lname, part.part_id, part.notes, padl.padl_id, padl.fname as padl_fname, padl.lname as padl_lname, padl.access_cd, padl.event_cost, padl.function, padl.noshow, unit_cost, mfun.mfun_id from part inner join padl on part.part_id = padl.part_id inner join mfun on part.function = mfun.function left outer join paac on padl.part_id = paac.part_id and padl.paac_id = paac.paac_id and cast(unit_cost as varchar(10)) <> '9999999999' where (part.id = 0 or part.id = -2) and padl.rep_id = 0"
        dttble.Clear()
        oleAdpt.Fill(dttble)
        oleAdpt.Dispose()

        Dim dttm_current As DateTime = DateTime.Now

        Dim drow As DataRow
        Dim intCounter As Integer = 0
        For Each drow In dttble.Rows
            If marl_PARTID.Contains(drow.Item("part_id").ToString.Trim) = False Then
                Dim drowNewEventSignUp As dsEventSignUps.EventSignUpsRow = mobj_DestTable_EventSignUps.NewEventSignUpsRow
                drowNewEventSignUp.EventSignUpID = drow.Item("part_id")
                drowNewEventSignUp.EventID = drow.Item("mfun_id")
                ' A sign-up gets a profile only when its source id equals mint_WebUsersSourceID,
                ' and it then receives mint_WebUsersDestID. Any other id gives 0, so a web-user id
                ' that has not been set yet leaves every profile at 0.
                drowNewEventSignUp.ProfileID = IIf(drow.Item("id") = mint_WebUsersSourceID, mint_WebUsersDestID, 0)
                drowNewEventSignUp.OrgProfileID = 0
                ' The part's own name wins when it is non-blank after trimming, and the padl name
                ' is the fallback. For example, part_fname "  " with padl_fname "Ann" gives "Ann".
                ' The result is cut to 254 characters.
                drowNewEventSignUp.FName = Left(IIf(ConversionGateway.IFNull(drow.Item("part_fname"), "").ToString.Trim <> "", drow.Item("part_fname").ToString.Trim, ConversionGateway.IFNull(drow.Item("padl_fname"), "").ToString.Trim), 254)
                drowNewEventSignUp.LName = Left(IIf(ConversionGateway.IFNull(drow.Item("part_lname"), "").ToString.Trim <> "", drow.Item("part_lname").ToString.Trim, ConversionGateway.IFNull(drow.Item("padl_lname"), "").ToString.Trim), 254)
                drowNewEventSignUp.OrgName = ConversionGateway.IFNull(drow.Item("name"), "").ToString.Trim
                ' The price is looked up by the function code with the access code appended, for
                ' example function "GALA" and access_cd "M" give the key "GALAM". The key is
                ' matched against the teasermessage column of the price table, and the bare
                ' function code is used when there is no access code.
                If ConversionGateway.IFNull(drow.Item("access_cd"), "") <> "" Then
                    drowNewEventSignUp.EventPriceID = GetEventPriceID((drow.Item("function") & drow.Item("access_cd")).ToString.Trim, mobj_DestTable_EventPrice)
                Else
                    drowNewEventSignUp.EventPriceID = GetEventPriceID(drow.Item("function").ToString.Trim, mobj_DestTable_EventPrice)
                End If
                drowNewEventSignUp.Quantity = 1
                ' A null unit_cost counts as 0, so the padl event_cost is used unless the joined
                ' paac row carries a positive unit cost.
                If ConversionGateway.IFNull(drow.Item("unit_cost"), 0) > 0 Then
                    drowNewEventSignUp.Amount = drow.Item("unit_cost")
                Else
                    drowNewEventSignUp.Amount = drow.Item("event_cost")
                End If
                drowNewEventSignUp.Comments = drow.Item("notes")
                drowNewEventSignUp.DateCreated = DateTime.Now
                drowNewEventSignUp.DateChanged = DateTime.Now
                marl_PARTID.Add(drow.Item("part_id").ToString.Trim)
                mobj_DestTable_EventSignUps.Rows.Add(drowNewEventSignUp)
            End If
            ' The attendee check runs even when the sign-up was skipped, so new padl rows under a
            ' part that was already converted still become attendees.
            If marl_PADLID.Contains(drow.Item("padl_id").ToString.Trim) = False Then
                'Create the event attendee
                Dim dRowNewEventAttendee As dsEventAttendees.EventAttendeesRow = mobj_DestTable_EventAttendees.NewEventAttendeesRow()
                dRowNewEventAttendee.Custom5 = drow.Item("padl_id").ToString.Trim
                dRowNewEventAttendee.Custom4 = "Anonymous"
                dRowNewEventAttendee.EventSignUpID = drow.Item("part_id")
                dRowNewEventAttendee.ProfileID = 0
                dRowNewEventAttendee.EventID = drow.Item("mfun_id")
                ' noshow is negated, so a true noshow flag stores Attended = False.
                dRowNewEventAttendee.Attended = Not drow.Item("noshow")
                ' Attendee names are not trimmed, unlike sign-up names, and they are cut to 100
                ' characters.
                dRowNewEventAttendee.FName = Left(ConversionGateway.IFNull(drow.Item("padl_fname"), ""), 100)
                dRowNewEventAttendee.LName = Left(ConversionGateway.IFNull(drow.Item("padl_lname"), ""), 100)
                dRowNewEventAttendee.OrgName = ConversionGateway.IFNull(drow.Item("name"), "").ToString.Trim
                marl_PADLID.Add(drow.Item("padl_id").ToString.Trim)
                mobj_DestTable_EventAttendees.Rows.Add(dRowNewEventAttendee)
            End If
            intCounter += 1
        Next

        dttble.Clear()
        dttble.Dispose()
    End Sub

    ''' <summary>
    ''' Scans the price rows in order and returns the eventpriceid of the first row whose trimmed
    ''' teasermessage equals strEventPrice exactly. When no row matches, the Integer default of 0 is
    ''' returned. Errors are rethrown with only the base exception text.
    ''' </summary>
    Public Overridable Function GetEventPriceID(ByVal strEventPrice As String, ByRef mobj_DestTable_EventPrice As dsEventPrice.EventPriceDataTable) As Integer
        Dim intEventPriceCounter As Integer = 0
        Dim intEventPriceID As Integer
        Try
            For intEventPriceCounter = 0 To mobj_DestTable_EventPrice.Rows.Count - 1
                If strEventPrice = mobj_DestTable_EventPrice.Rows.Item(intEventPriceCounter).Item("teasermessage").ToString.Trim Then
                    intEventPriceID = mobj_DestTable_EventPrice.Rows.Item(intEventPriceCounter).Item("eventpriceid")
                    Exit For
                End If
            Next intEventPriceCounter
            Return intEventPriceID
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Function

#Region "         AddREFD"

    ''' <summary>
    ''' Adds a ReferralSummary row for each source refd row whose pid equals intSourceID. The full
    ''' refd table is read only on the first call, while the cache is empty, and each later call
    ''' filters that cache in memory.
    ''' </summary>
    Public Overridable Sub AddREFD(ByVal intSourceID As Integer)
        Try

            If mobj_SourceTable_REFD.Rows.Count < 1 Then
                Dim obj_SourceAdapter As System.Data.OleDb.OleDbDataAdapter
                obj_SourceAdapter = GetSourceDataAdapter()

                ' The constant column gives each referral row a count of 1, since every source row
                ' stands for one referral.
                obj_SourceAdapter.SelectCommand.CommandText = "select refd.*, 1 as referralcount from refd"
                obj_SourceAdapter.Fill(mobj_SourceTable_REFD)
                obj_SourceAdapter.Dispose()
            End If


            Dim obj_Rows = From row As DataRow In mobj_SourceTable_REFD.Rows
                           Where (CInt(row("pid")) = intSourceID)
                           Select row

            For Each obj_Row As DataRow In obj_Rows
                Dim obj_DestRow As dsReferralSummary.ReferralSummaryRow

                obj_DestRow = mobj_DestTable_ReferralSummary.NewRow

                obj_DestRow.ProfileID = obj_Row("id").ToString.Trim
                ' A null disp_date becomes "1/1/1900" before conversion, and CheckDate receives
                ' the same value as its fallback, so missing dates end up on that sentinel.
                obj_DestRow.ReferralDate = ConversionGateway.CheckDate(
                      CDate(ConversionGateway.IFNull(obj_Row("disp_date"), "1/1/1900")),
                      "1/1/1900")
                obj_DestRow.ReferralType = obj_Row("disp_type").ToString.Trim
                obj_DestRow.ReferralCount = obj_Row("referralcount")
                ' First and last referral times are not in the source, so both are set to the same
                ' 1/1/1900 sentinel.
                obj_DestRow.FirstReferralDateTime = "1/1/1900"
                obj_DestRow.LastReferralDateTime = "1/1/1900"
                obj_DestRow.ReferralNotes = obj_Row("root").ToString.Trim

                mobj_DestTable_ReferralSummary.Rows.Add(DirectCast(obj_DestRow, dsReferralSummary.ReferralSummaryRow))

            Next
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' For each djhs row whose id is in marl_ORGID, adds a "J" activity when the joined date is
    ''' later than 1/1/1900 and a "D" activity when the dropped date is, so one row can give zero,
    ''' one or two activities. The codes and explanations are trimmed, and nulls become empty
    ''' strings.
    ''' </summary>
    Public Overridable Sub AddJoinDropHistory()
        Dim obj_SourceTable As New DataTable
        Dim obj_SourceAdapter As System.Data.OleDb.OleDbDataAdapter

        obj_SourceAdapter = GetSourceDataAdapter()

        ' Only ids above zero are read, ordered by id, so activities are added grouped by member.
        obj_SourceAdapter.SelectCommand.CommandText = "select * from djhs where id > 0 order by id"
        obj_SourceAdapter.Fill(obj_SourceTable)
        obj_SourceAdapter.Dispose()

        Dim dttm_current As DateTime = DateTime.Now

        Dim drow As DataRow
        Dim intCounter As Integer = 0
        For Each drow In obj_SourceTable.Rows
            ' marl_ORGID holds ids as strings, so the id is compared through ToString.
            If marl_ORGID.Contains(drow.Item("id").ToString) Then

                If drow.Item("joined") > CDate("1/1/1900") Then
                    AddMemberActivity(drow.Item("id"), "J", ConversionGateway.IFNull(drow.Item("joincode"), "").ToString.Trim, drow.Item("joined"), ConversionGateway.IFNull(drow.Item("join_expl"), "").ToString.Trim)
                End If
                If drow.Item("dropped") > CDate("1/1/1900") Then
                    AddMemberActivity(drow.Item("id"), "D", ConversionGateway.IFNull(drow.Item("dropcode"), "").ToString.Trim, drow.Item("dropped"), ConversionGateway.IFNull(drow.Item("drop_expl"), "").ToString.Trim)
                End If

            End If

            intCounter += 1
        Next
        obj_SourceTable.Clear()
        obj_SourceTable.Dispose()

        ' When PopulateData is True, the accumulated activity table is written through the gateway
        ' and then cleared. Otherwise this instance is raised as the sender so the caller can
        ' collect the table.
        If PopulateData = True Then
            ConversionGateway.PopulateMemberActivityTable(mobj_DestTable_MemberActivity, True, False, Nothing)
            mobj_DestTable_MemberActivity.Clear()
            mobj_DestTable_MemberActivity.Dispose()
        Else
            RaiseEvent TableComplete(Me, GetType(dsMemberActivity.MemberActivityDataTable))
        End If

    End Sub
    ''' <summary>
    ''' Builds the activity type table with ActivityTypeID values numbered from 1: first one row for
    ''' each non-blank join or drop code in validval, in the order they are read, then the fixed
    ''' types Date Established, Join - Miscellaneous, Drop - Miscellaneous, Plaque Received and
    ''' Reception Attended. For example, one join code and one drop code give ids 1 and 2, and the
    ''' fixed types take ids 3 to 7.
    ''' </summary>
    Public Overridable Sub AddMemberActivityType()
        Dim mobj_DestTable_MemberActivityType As New dsMemberActivityType.MemberActivityTypeDataTable
        Dim obj_SourceTable As New DataTable
        Dim intCounter As Integer = 1

        Dim obj_SourceAdapter As System.Data.OleDb.OleDbDataAdapter

        obj_SourceAdapter = GetSourceDataAdapter()

        obj_SourceAdapter.SelectCommand.CommandText = "select * from validval where field = 'MEMB.JOINCODE' or field = 'MEMB.DROPCODE'"
        obj_SourceAdapter.Fill(obj_SourceTable)
        obj_SourceAdapter.Dispose()

        Dim obj_SourceRow As DataRow
        Dim intRowCounter As Integer = 0
        Dim dttm_current As DateTime = DateTime.Now

        For Each obj_SourceRow In obj_SourceTable.Rows
            ' A code with a blank value adds no row and uses no id.
            If obj_SourceRow.Item("value").ToString.Trim <> "" Then
                ' A field name that contains JOIN makes a join type. With this query every other
                ' row is a DROPCODE row and becomes a drop type.
                If obj_SourceRow.Item("field").ToString.Trim.ToUpper.Contains("JOIN") Then
                    Dim drJoin As dsMemberActivityType.MemberActivityTypeRow = mobj_DestTable_MemberActivityType.NewMemberActivityTypeRow
                    drJoin.ActivityType = "Join - " & obj_SourceRow.Item("descript").ToString.Trim
                    drJoin.ActivityTypeID = intCounter
                    drJoin.Descr = drJoin.ActivityType
                    drJoin.AddCode = True
                    drJoin.DropCode = False
                    drJoin.ChangeCode = False
                    drJoin.DateCreated = DateTime.Now
                    drJoin.DateChanged = DateTime.Now

                    mobj_DestTable_MemberActivityType.Rows.Add(drJoin)
                    intCounter += 1

                    ' The lookup keys are the prefix plus the trimmed code, for example "JOIN" and
                    ' code "N" give "JOINN", so join and drop codes with the same value get
                    ' separate keys.
                    mhst_ActivityTypeID.Add("JOIN" & obj_SourceRow.Item("value").ToString.Trim, drJoin.ActivityTypeID)
                    mhst_ActivityType.Add("JOIN" & obj_SourceRow.Item("value").ToString.Trim, drJoin.ActivityType)
                Else
                    Dim drDrop As dsMemberActivityType.MemberActivityTypeRow = mobj_DestTable_MemberActivityType.NewMemberActivityTypeRow
                    drDrop.ActivityType = "Drop - " & obj_SourceRow.Item("descript").ToString.Trim
                    drDrop.ActivityTypeID = intCounter
                    drDrop.Descr = drDrop.ActivityType
                    drDrop.AddCode = False
                    drDrop.DropCode = True
                    drDrop.ChangeCode = False
                    drDrop.DateCreated = DateTime.Now
                    drDrop.DateChanged = DateTime.Now

                    mobj_DestTable_MemberActivityType.Rows.Add(drDrop)
                    intCounter += 1

                    mhst_ActivityTypeID.Add("DROP" & obj_SourceRow.Item("value").ToString.Trim, drDrop.ActivityTypeID)
                    mhst_ActivityType.Add("DROP" & obj_SourceRow.Item("value").ToString.Trim, drDrop.ActivityType)
                End If
            End If
            intRowCounter += 1
        Next

        Dim dr As dsMemberActivityType.MemberActivityTypeRow
        dr = mobj_DestTable_MemberActivityType.NewMemberActivityTypeRow
        dr.ActivityType = "Date Established"
        dr.ActivityTypeID = intCounter
        dr.Descr = dr.ActivityType
        dr.AddCode = False
        dr.DropCode = False
        dr.ChangeCode = False
        dr.DateCreated = DateTime.Now
        dr.DateChanged = DateTime.Now

        mobj_DestTable_MemberActivityType.Rows.Add(dr)
        intCounter += 1

        mhst_ActivityTypeID.Add("ESTAB", dr.ActivityTypeID)
        mhst_ActivityType.Add("ESTAB", dr.ActivityType)

        Dim dr1 As dsMemberActivityType.MemberActivityTypeRow
        dr1 = mobj_DestTable_MemberActivityType.NewMemberActivityTypeRow
        dr1.ActivityType = "Join - Miscellaneous"
        dr1.ActivityTypeID = intCounter
        dr1.Descr = dr1.ActivityType
        dr1.AddCode = True
        dr1.DropCode = False
        dr1.ChangeCode = False
        dr1.DateCreated = DateTime.Now
        dr1.DateChanged = DateTime.Now

        mobj_DestTable_MemberActivityType.Rows.Add(dr1)
        intCounter += 1

        ' The miscellaneous types are keyed by their full display names rather than by a prefixed
        ' code.
        mhst_ActivityTypeID.Add("Join - Miscellaneous", dr1.ActivityTypeID)
        mhst_ActivityType.Add("Join - Miscellaneous", dr1.ActivityType)

        Dim dr2 As dsMemberActivityType.MemberActivityTypeRow
        dr2 = mobj_DestTable_MemberActivityType.NewMemberActivityTypeRow
        dr2.ActivityType = "Drop - Miscellaneous"
        dr2.ActivityTypeID = intCounter
        dr2.Descr = dr2.ActivityType
        dr2.AddCode = False
        dr2.DropCode = True
        dr2.ChangeCode = False
        dr2.DateCreated = DateTime.Now
        dr2.DateChanged = DateTime.Now

        mobj_DestTable_MemberActivityType.Rows.Add(dr2)
        intCounter += 1

        mhst_ActivityTypeID.Add("Drop - Miscellaneous", dr2.ActivityTypeID)
        mhst_ActivityType.Add("Drop - Miscellaneous", dr2.ActivityType)

        obj_SourceTable.Clear()
        obj_SourceTable.Dispose()

        Dim drPlaque As dsMemberActivityType.MemberActivityTypeRow
        drPlaque = mobj_DestTable_MemberActivityType.NewMemberActivityTypeRow
        drPlaque.ActivityType = "Plaque Received"
        drPlaque.ActivityTypeID = intCounter
        drPlaque.Descr = drPlaque.ActivityType
        drPlaque.AddCode = False
        drPlaque.DropCode = False
        drPlaque.ChangeCode = False
        drPlaque.DateCreated = DateTime.Now
        drPlaque.DateChanged = DateTime.Now

        mobj_DestTable_MemberActivityType.Rows.Add(drPlaque)
        intCounter += 1
        ' Plaque and reception types are put only in the id lookup, not in mhst_ActivityType.
        mhst_ActivityTypeID.Add("PLAQUE", drPlaque.ActivityTypeID)

        Dim drReception As dsMemberActivityType.MemberActivityTypeRow
        drReception = mobj_DestTable_MemberActivityType.NewMemberActivityTypeRow
        drReception.ActivityType = "Reception Attended"
        drReception.ActivityTypeID = intCounter
        drReception.Descr = drReception.ActivityType
        drReception.AddCode = False
        drReception.DropCode = False
        drReception.ChangeCode = False
        drReception.DateCreated = DateTime.Now
        drReception.DateChanged = DateTime.Now

        mobj_DestTable_MemberActivityType.Rows.Add(drReception)
        intCounter += 1
        mhst_ActivityTypeID.Add("RECEPTION", drReception.ActivityTypeID)

        If PopulateData = True Then
            ConversionGateway.PopulateMemberActivityTypeTable(mobj_DestTable_MemberActivityType, True, True, Nothing)
            mobj_DestTable_MemberActivityType.Clear()
            mobj_DestTable_MemberActivityType.Dispose()
        Else
            ' Unlike AddJoinDropHistory, the table itself is raised as the sender here.
            RaiseEvent TableComplete(mobj_DestTable_MemberActivityType, GetType(dsMemberActivityType.MemberActivityTypeDataTable))
        End If

    End Sub

    ''' <summary>
    ''' Returns the highest memb id in the source, or 0 when the query returns no rows.
    ''' </summary>
    Public Function SetAutoNumber() As Int32
        Dim intLastAutoNumber As Int32 = 0
        Dim mobj_SourceTable_Memb As New DataTable
        Dim oleAdpt As System.Data.OleDb.OleDbDataAdapter
        oleAdpt = GetSourceDataAdapter()

        oleAdpt.SelectCommand.CommandText = "select max(id) as maxid from memb"
        oleAdpt.Fill(mobj_SourceTable_Memb)
        oleAdpt.Dispose()

        For Each dr_Order As DataRow In mobj_SourceTable_Memb.Rows
            intLastAutoNumber = CInt(dr_Order.Item("maxid"))
        Next

        mobj_SourceTable_Memb.Clear()
        mobj_SourceTable_Memb = Nothing
        Return intLastAutoNumber
    End Function

    ''' <summary>
    ''' Returns the id of a memb row with a negative id whose name contains "Web User". When several
    ''' rows match, the last one read wins, and when none match the result is 0.
    ''' AddEventHistoryAnonymous compares source ids against mint_WebUsersSourceID.
    ''' </summary>
    Public Function GetWebUsersSourceID() As Integer
        Dim intWebUsersSourceID As Integer = 0
        Dim mobj_SourceTable_Memb As New DataTable
        Dim oleAdpt As System.Data.OleDb.OleDbDataAdapter
        oleAdpt = GetSourceDataAdapter()

        oleAdpt.SelectCommand.CommandText = "select id from memb where id < 0 and name like '%Web User%'"
        oleAdpt.Fill(mobj_SourceTable_Memb)
        oleAdpt.Dispose()

        For Each dr_Order As DataRow In mobj_SourceTable_Memb.Rows
            intWebUsersSourceID = CInt(dr_Order.Item("id"))
        Next

        mobj_SourceTable_Memb.Clear()
        mobj_SourceTable_Memb = Nothing
        Return intWebUsersSourceID
    End Function

    ''' <summary>
    ''' Adds three custom field definitions with fixed ids 1, 2 and 3, all stored as strings. Only
    ''' the third uses a multiline textbox.
    ''' </summary>
    Public Sub CreateCustomFields()
        Dim CustomFieldRow1 As DsCustomFields.CustomFieldsRow
        CustomFieldRow1 = mobj_DestTable_CustomFields.NewCustomFieldsRow()
        CustomFieldRow1.CustomFieldID = 1
        CustomFieldRow1.Name = "Sponsor"
        CustomFieldRow1.Descr = "Sponsor Converted From EVLEVIA"
        CustomFieldRow1.DataType = "String"
        CustomFieldRow1.DisplayType = "Textbox - Singleline"
        CustomFieldRow1.ChangedBy = "wc conversion"
        mobj_DestTable_CustomFields.Rows.Add(CustomFieldRow1)

        Dim CustomFieldRow2 As DsCustomFields.CustomFieldsRow
        CustomFieldRow2 = mobj_DestTable_CustomFields.NewCustomFieldsRow()
        CustomFieldRow2.CustomFieldID = 2
        CustomFieldRow2.Name = "FTEs"
        CustomFieldRow2.Descr = "FTEs Converted From EVLEVIA"
        CustomFieldRow2.DataType = "String"
        CustomFieldRow2.DisplayType = "Textbox - Singleline"
        CustomFieldRow2.ChangedBy = "wc conversion"
        mobj_DestTable_CustomFields.Rows.Add(CustomFieldRow2)


        Dim CustomFieldRow3 As DsCustomFields.CustomFieldsRow
        CustomFieldRow3 = mobj_DestTable_CustomFields.NewCustomFieldsRow()
        CustomFieldRow3.CustomFieldID = 3
        CustomFieldRow3.Name = "Profile History"
        CustomFieldRow3.Descr = "Profile History Converted From EVLEVIA"
        CustomFieldRow3.DataType = "String"
        CustomFieldRow3.DisplayType = "Textbox - Multiline"
        CustomFieldRow3.ChangedBy = "wc conversion"
        mobj_DestTable_CustomFields.Rows.Add(CustomFieldRow3)
    End Sub

    ''' <summary>
    ''' For each invoice line whose description contains both "covering" and "through", parses a
    ''' start date from the text after "covering" and an end date from the text after "through". A
    ''' date is set only when it parses. Any exception on a row leaves that row as it was and moves
    ''' on to the next.
    ''' </summary>
    Public Overridable Sub UpdateServicePeriods(ByVal obj_DestTable_InvoiceLineItems As dsInvoiceLineItem.InvoiceLineItemDataTable)
        Dim strListA As New List(Of String)
        strListA.Add("covering")
        Dim strListB As New List(Of String)
        strListB.Add("through")

        For Each dr As dsInvoiceLineItem.InvoiceLineItemRow In obj_DestTable_InvoiceLineItems.Rows()
            Try
                Dim strListA_These As New List(Of String)
                Dim strListB_These As New List(Of String)

                For Each itmList As String In strListA
                    ' Each list keeps its keywords in list order, and only the first one found is
                    ' used below.
                    If dr.Descr.Contains(itmList) Then strListA_These.Add(itmList)
                Next

                For Each itmList As String In strListB
                    If dr.Descr.Contains(itmList) Then strListB_These.Add(itmList)
                Next

                If strListA_These.Count > 0 And strListB_These.Count > 0 Then
                    Dim dttm_CoveringFrom As New DateTime
                    Dim dttm_Through As New DateTime

                    Dim intStartA, intStartB As Integer

                    ' Each start index points just past the first occurrence of the keyword. For
                    ' "Dues covering 2 ...", "covering" is found at index 5 and has length 8, so
                    ' intStartA is 13.
                    intStartA = dr.Descr.IndexOf(strListA_These(0)) + strListA_These(0).Length
                    intStartB = dr.Descr.IndexOf(strListB_These(0)) + strListB_These(0).Length

                    Dim blnBreakOn As Boolean = False

                    ' Skips spaces after the keyword. In the example, the space at 13 moves
                    ' intStartA to 14, where the non-space character ends the loop.
                    While blnBreakOn = False
                        If dr.Descr.Substring(intStartA, 1) = " " Then
                            If intStartA >= dr.Descr.Length Then Exit While
                            intStartA = intStartA + 1
                        Else
                            blnBreakOn = True
                        End If
                    End While

                    ' Exactly ten characters are parsed, the width of a date with a two-digit
                    ' month and day and a four-digit year. The length check keeps Substring inside
                    ' the description, and a shorter or different date form leaves the period
                    ' unchanged.
                    If blnBreakOn = True AndAlso intStartA + 10 <= dr.Descr.Length AndAlso DateTime.TryParse(dr.Descr.Substring(intStartA, 10), dttm_CoveringFrom) Then
                        dr.ServicePeriod_StartPeriod = dttm_CoveringFrom
                    End If

                    blnBreakOn = False

                    ' Runs the same space skip and ten-character parse for the end date, starting
                    ' after "through".
                    While blnBreakOn = False
                        If dr.Descr.Substring(intStartB, 1) = " " Then
                            If intStartB >= dr.Descr.Length Then Exit While
                            intStartB = intStartB + 1
                        Else
                            blnBreakOn = True
                        End If
                    End While

                    If blnBreakOn = True AndAlso intStartB + 10 <= dr.Descr.Length AndAlso DateTime.TryParse(dr.Descr.Substring(intStartB, 10), dttm_Through) Then
                        dr.ServicePeriod_EndPeriod = dttm_Through
                    End If
                End If
            Catch ex As Exception

            End Try
        Next

    End Sub

End Class
