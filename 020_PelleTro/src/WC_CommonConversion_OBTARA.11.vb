' Converts legacy event data (mfun, acce, padl, part and paac tables read through an OLE DB
' adapter) into typed destination tables for event prices, sponsors, signups and attendees.
' AddEventPrice numbers price rows in sequence and stores function plus access code text in
' Teasermessage, and AddEventHistory later builds the same text to pick a signup's EventPriceID
' through GetEventPriceID. AddEventHistory runs for one rep at a time and calls
' AddEventHistoryGUESTS for each new signup. The source tables are passed ByRef, filled only while
' empty and then reused. The member lists marl_PARTID and marl_PADLID persist across calls, so a
' part_id or padl_id is converted at most once.
#Region " Imports "

Imports System.Math
Imports Excel = Microsoft.Office.Interop.Excel
Imports WelviNo

#End Region ' Imports

Partial Public Class WC_CommonConversion_OBTARA
	Inherits WC_ConversionBase
	Implements IWC_Conversion

	' OBTARA specific bindings for conversion
	' This class should be used to add OBTARA legacy database specific menus, properties, and functions

    Public Overridable Sub AddEventPrice(ByRef mobj_DestTable_EventPrice As dsEventPrice.EventPriceDataTable)
        ' drGencon holds the general admission row written once per event, and drACAM holds one
        ' row per access code of that event.
        Dim drGencon As dsEventPrice.EventPriceRow
        Dim drACAM As dsEventPrice.EventPriceRow
        ' Price IDs run across all events rather than per event. An event with two access codes
        ' gets 1 for general admission, then 2 and 3, and the next event starts at 4.
        Dim intEventPriceId As Integer = 1
        ' Starts at 0, so the first source row opens a new event unless its mfun_id is 0.
        Dim intPreviousEventID As Integer = 0

        Dim objSourceAdapter As System.Data.OleDb.OleDbDataAdapter = GetSourceDataAdapter()
        ' The left outer join keeps mfun rows that have no acce match, with null acce columns.
        ' Ordering by mfun_id keeps each event's rows adjacent, which the change test in the loop
        ' depends on.
        objSourceAdapter.SelectCommand.CommandText = "select mfun_id, mfun.function, membcost, acce.access_cd, acce.descript, acce.sponsor, part_cnt, unit_cost, totl_units, mfun.gl_acct, gl_accural from mfun left outer join acce on mfun.function = acce.function where mfun.function <> '' order by mfun_id"
        objSourceAdapter.Fill(mobj_SourceTable_EventPrice)
        objSourceAdapter.Dispose()
        Dim datCurr As DateTime = DateTime.Now
        Dim intReccount As Integer = 0
        For Each drCurr As DataRow In mobj_SourceTable_EventPrice.Rows
            AddMessage("Processing event price", mobj_SourceTable_EventPrice.Rows.Count, intReccount, datCurr)
            ' Only the first row of each mfun_id creates the general admission row. Later rows for
            ' the same event only add access code rows.
            If intPreviousEventID <> drCurr.Item("mfun_id") Then
                ' we need to insert a general admission to this New event For everyone
                drGencon = mobj_DestTable_EventPrice.NewRow
                drGencon.EventID = CInt(drCurr.Item("mfun_id"))
                drGencon.EventPriceID = intEventPriceId
                drGencon.ItemNum = GetRevenueItemNum(drCurr.Item("function").ToString.Trim, drCurr.Item("gl_acct"), drCurr.Item("gl_accural"))
                drGencon.Descr = drCurr.Item("function").ToString.Trim
                drGencon.Teasermessage = drCurr.Item("function").ToString.Trim
                ' Member cost becomes the general admission price, and a null cost gives 0.
                drGencon.UnitPrice = ConversionGateway.IFNull(drCurr.Item("membcost"), 0)
                drGencon.IsPublic = True
                drGencon.AttendeesForItem = 1
                drGencon.DateChanged = DateTime.Now
                drGencon.DateCreated = DateTime.Now
                mobj_DestTable_EventPrice.Rows.Add(drGencon)
                intEventPriceId += 1
                intPreviousEventID = CInt(drCurr.Item("mfun_id"))
            End If
            ' Rows whose acce columns are null or blank produce only the general admission row
            ' above.
            If ConversionGateway.IFNull(drCurr.Item("access_cd"), "").ToString.Trim <> "" Then
                drACAM = mobj_DestTable_EventPrice.NewRow
                drACAM.EventID = CInt(drCurr.Item("mfun_id"))
                drACAM.EventPriceID = intEventPriceId
                drACAM.ItemNum = GetRevenueItemNum(drCurr.Item("function").ToString.Trim, drCurr.Item("gl_acct"), drCurr.Item("gl_accural"))
                ' A null sponsor flag falls back to the string "false", which is converted to
                ' Boolean on assignment.
                Dim blnSponsor As Boolean = ConversionGateway.IFNull(drCurr.Item("sponsor"), "false")
                drACAM.Descr = ConversionGateway.IFNull(drCurr.Item("descript"), "").ToString.Trim
                ' The function is concatenated before trimming, so only outer spaces are removed.
                ' For example, "GALA" and "VIP" give "GALAVIP". AddEventHistory builds its lookup
                ' key the same way.
                drACAM.Teasermessage = (drCurr.Item("function") & ConversionGateway.IFNull(drCurr.Item("access_cd"), "")).ToString.Trim
                drACAM.UnitPrice = ConversionGateway.IFNull(drCurr.Item("unit_cost"), 0)
                drACAM.IsPublic = True
                drACAM.IsSponsorShip = blnSponsor
                ' A null participant count defaults to 1 attendee per item, and a null total units
                ' defaults to 1 available item.
                drACAM.AttendeesForItem = ConversionGateway.IFNull(drCurr.Item("part_cnt"), 1)
                drACAM.MaxItemsAvail = ConversionGateway.IFNull(drCurr.Item("totl_units"), 1)
                drACAM.DateChanged = DateTime.Now
                drACAM.DateCreated = DateTime.Now
                mobj_DestTable_EventPrice.Rows.Add(drACAM)
                intEventPriceId += 1
            End If
            intReccount += 1
        Next
    End Sub

    ''' <summary>
    ''' Adds EventSponsors (meaning they host an event) from the
    ''' adds data from padl and acce
    ''' </summary>
    ''' <remarks></remarks>
    Public Overridable Sub AddEventSponsors()
		' dtSponsors is local, so each call queries the source again.
		Dim dtSponsors As New DataTable
		Dim objSourceAdapter As System.Data.OleDb.OleDbDataAdapter = GetSourceDataAdapter()
		' The inner joins keep only padl rows with matching acce and mfun rows, a sponsor flag of
		' 1 and a positive rep_id.
		objSourceAdapter.SelectCommand.CommandText = _
		"select padl.function, padl.rep_id, acce.sponsor, acce.descript, acce.notes, mfun.mfun_id from padl join acce on padl.function = acce.function join mfun on padl.function = mfun.function where sponsor = 1 and rep_id > 0"
		objSourceAdapter.Fill(dtSponsors)
		objSourceAdapter.Dispose()
		Dim intRecnum As Integer = dtSponsors.Rows.Count
		Dim intCurrCount As Integer = 0
		Dim datCurr As Date = Date.Now
		For Each dr As DataRow In dtSponsors.Rows
			AddMessage("Processing Event Sponsors", intRecnum, intCurrCount, datCurr, 50)
			Dim intProfileID As Integer = 0
			Dim intRepID As Integer = 0
			Dim intEventID As Integer = 0
			intRepID = ConversionGateway.IFNull(dr.Item("rep_id").ToString.Trim, 0)
			If intRepID > 0 Then
				' The rep ID is mapped to the destination profile that becomes the sponsor.
				intProfileID = GetProfileIDFromRepID(intRepID)
				intEventID = ConversionGateway.IFNull(dr.Item("mfun_id").ToString.Trim, 0)
				If intEventID > 0 Then
					' One rep can sit on several padl rows for the same function, so duplicate
					' profile and event pairs are dropped here.
					If EventSponsorExists(intProfileID, intEventID) = False Then
						Dim EventSponsorsRow As dsEventSponsors.EventSponsorsRow = mobj_DestTable_EventSponsors.NewEventSponsorsRow
						EventSponsorsRow.EventID = intEventID
						EventSponsorsRow.ProfileID = intProfileID
						EventSponsorsRow.SponsorName = ConversionGateway.IFNull(dr.Item("descript").ToString.Trim, "")
						EventSponsorsRow.SponsorMessage = ConversionGateway.IFNull(dr.Item("notes").ToString.Trim, "")
						mobj_DestTable_EventSponsors.AddEventSponsorsRow(EventSponsorsRow)
					End If
				End If
			End If
		Next
		' With PopulateData set, the table is written through ConversionGateway. Otherwise
		' listeners get the table and its type through TableComplete.
		If Me.PopulateData = True Then
			AddMessage("Populating Event Sponsors Table")
			ConversionGateway.PopulateEventSponsorsTable(mobj_DestTable_EventSponsors, True, False, Nothing)
		Else
			RaiseEvent TableComplete(mobj_DestTable_EventSponsors, GetType(dsEventSponsors.EventSponsorsDataTable))
		End If

	End Sub

	''' <summary>
	''' Scans every row already in mobj_DestTable_EventSponsors, so each call costs time in
	''' proportion to the table size. The Object parameters are compared with late binding, and
	''' "And" evaluates both comparisons.
	''' </summary>
	Public Overridable Function EventSponsorExists(ByVal profileID As Object, ByVal eventid As Object) As Boolean
		Dim rows = From row In mobj_DestTable_EventSponsors.Rows.Cast(Of Object)
				  Let r = CType(row, dsEventSponsors.EventSponsorsRow)
				  Where r.ProfileID = profileID And r.EventID = eventid
				  Select row
		Return rows.Count > 0
	End Function

	''' <summary>
	''' Converts signups and attendees for one rep. A positive intOrgID makes the organization the
	''' signup's profile.
	''' </summary>
	Public Overridable Sub AddEventHistory(ByVal intRepID As Integer, ByVal intOrgID As Integer, ByRef mobj_DestTable_EventSignups As dsEventSignUps.EventSignUpsDataTable, _
	ByRef mobj_SourceTable_EventSignups As DataTable, _
	ByRef mobj_DestTable_EventAttendees As dsEventAttendees.EventAttendeesDataTable, _
	ByRef mobj_SourceTable_padl As DataTable, ByRef mobj_DestTable_EventPrice As dsEventPrice.EventPriceDataTable)
		' Loads guest padl rows (rep_id 0) only when the caller's table is empty. Because the
		' table is ByRef, later calls reuse the same rows.
		If mobj_SourceTable_padl.Rows.Count < 1 Then
			Dim objSourceAdapterPADL As System.Data.OleDb.OleDbDataAdapter = GetSourceDataAdapter()
			objSourceAdapterPADL.SelectCommand.CommandText = "select padl_id, fname, lname, noshow, part_id, notes from padl where rep_id = 0"
			objSourceAdapterPADL.Fill(mobj_SourceTable_padl)
			objSourceAdapterPADL.Dispose()
		End If
		If mobj_SourceTable_EventSignups.Rows.Count < 1 Then
			Dim objSourceAdapter As System.Data.OleDb.OleDbDataAdapter = GetSourceDataAdapter()
			' Each part row joins to its event by function. The padl and paac rows are optional,
			' so padl columns can be null.
			objSourceAdapter.SelectCommand.CommandText = "select part.name, part.fname as part_fname, part.lname as part_lname, part.part_id, part.notes, padl.remarks, padl.fname as padl_fname, padl.lname as padl_lname, padl.access_cd, padl.event_cost, padl.function, padl.noshow, padl.padl_id, unit_cost, mfun.mfun_id, part.rep_id as part_rep_id, padl.rep_id as padl_rep_id from part inner join mfun on part.function = mfun.function left outer join padl on part.part_id = padl.part_id left outer join paac on padl.part_id = paac.part_id and padl.paac_id = paac.paac_id and cast(unit_cost as varchar(10)) <> '9999999999'"
			objSourceAdapter.Fill(mobj_SourceTable_EventSignups)
			objSourceAdapter.Dispose()
		End If
		' Keeps rows where both rep IDs are present and either one equals intRepID. Part rows with
		' no padl match have a null padl_rep_id and are dropped here.
		Dim queryGetNSignupAttendees = (From NonSignup In mobj_SourceTable_EventSignups.Rows.Cast(Of Object)
									   Let row = CType(NonSignup, DataRow)
									   Where Not IsDBNull(row.Item("padl_rep_id")) And Not IsDBNull(row.Item("part_rep_id"))
									   Where CInt(row.Item("part_rep_id")) = intRepID Or CInt(row.Item("padl_rep_id")) = intRepID
									   Select row)
		Dim intProfileID As Integer = GetProfileIDFromRepID(intRepID)
		' This is the main attendee/signup loop
		For Each drCurrentAttendee As DataRow In queryGetNSignupAttendees
			' A part_id already in marl_PARTID, from this or an earlier call, gets no second
			' signup.
			If Me.marl_PARTID.Contains(drCurrentAttendee.Item("part_id").ToString.Trim) = False Then
				' last but not least, we need event sign ups
				Dim drEventSignUps As dsEventSignUps.EventSignUpsRow = mobj_DestTable_EventSignups.NewEventSignUpsRow
				drEventSignUps.EventSignUpID = drCurrentAttendee.Item("part_id") ' EventSignupid and part_id are the same
				drEventSignUps.EventID = drCurrentAttendee.Item("mfun_id")
				' With intOrgID 0 the rep's own profile is used. With intOrgID 42, profile 42 is
				' used and is also stored as OrgProfileID.
				drEventSignUps.ProfileID = IIf(intOrgID > 0, intOrgID, intProfileID)
				drEventSignUps.OrgProfileID = intOrgID
				' Names from part win over padl names when not blank, and are cut to 254
				' characters.
				drEventSignUps.FName = Left(IIf(ConversionGateway.IFNull(drCurrentAttendee.Item("part_fname"), "").ToString.Trim <> "", drCurrentAttendee.Item("part_fname").ToString.Trim, ConversionGateway.IFNull(drCurrentAttendee.Item("padl_fname"), "").ToString.Trim), 254)
				drEventSignUps.LName = Left(IIf(ConversionGateway.IFNull(drCurrentAttendee.Item("part_lname"), "").ToString.Trim <> "", drCurrentAttendee.Item("part_lname").ToString.Trim, ConversionGateway.IFNull(drCurrentAttendee.Item("padl_lname"), "").ToString.Trim), 254)
				drEventSignUps.OrgName = ConversionGateway.IFNull(drCurrentAttendee.Item("name"), "").ToString.Trim
				' An access code selects the access-specific price. Without one, the function name
				' alone matches the general admission row's Teasermessage.
				If ConversionGateway.IFNull(drCurrentAttendee.Item("access_cd"), "") <> "" Then
					' if we have a price id see if we can look it up
					drEventSignUps.EventPriceID = GetEventPriceID((drCurrentAttendee.Item("function") & drCurrentAttendee.Item("access_cd")).ToString.Trim, mobj_DestTable_EventPrice)
				Else
					drEventSignUps.EventPriceID = GetEventPriceID(drCurrentAttendee.Item("function").ToString.Trim, mobj_DestTable_EventPrice)

				End If
				drEventSignUps.Quantity = 1
				' A positive unit_cost wins. Otherwise event_cost is used, and Amount stays unset
				' when the chosen column is null.
				If ConversionGateway.IFNull(drCurrentAttendee.Item("unit_cost"), 0) > 0 Then
					If drCurrentAttendee.IsNull("unit_cost") = False Then
						drEventSignUps.Amount = drCurrentAttendee.Item("unit_cost")
					End If
				Else
					If drCurrentAttendee.IsNull("event_cost") = False Then
						drEventSignUps.Amount = drCurrentAttendee.Item("event_cost")
					End If
				End If
				' When both notes and remarks are present they are joined on separate lines.
				' Otherwise whichever is non-blank is used.
				If (drCurrentAttendee.Item("notes").ToString.Trim.Length > 0 And drCurrentAttendee.Item("remarks").ToString.Trim.Length > 0) Then
					drEventSignUps.Comments = drCurrentAttendee.Item("notes").ToString.Trim & vbNewLine & drCurrentAttendee.Item("remarks").ToString.Trim
				Else
					If drCurrentAttendee.Item("notes").ToString.Trim.Length > 0 Then
						drEventSignUps.Comments = drCurrentAttendee.Item("notes").ToString.Trim
					ElseIf drCurrentAttendee.Item("remarks").ToString.Trim.Length > 0 Then
						drEventSignUps.Comments = drCurrentAttendee.Item("remarks").ToString.Trim
					End If
				End If
				drEventSignUps.DateCreated = Date.Now
				drEventSignUps.DateChanged = Date.Now
				' Guests are added while the signup row is still detached, using its IDs and
				' organization name.
				AddEventHistoryGUESTS(drEventSignUps.EventID, drEventSignUps.ProfileID, drEventSignUps.OrgProfileID, drCurrentAttendee.Item("part_id"), drEventSignUps.EventSignUpID, drEventSignUps.OrgName, mobj_SourceTable_padl, mobj_DestTable_EventAttendees, mobj_DestTable_EventPrice)
				Me.marl_PARTID.Add(drCurrentAttendee.Item("part_id").ToString.Trim)
				mobj_DestTable_EventSignups.Rows.Add(drEventSignUps)
			End If
			' The attendee check runs even when the signup was skipped, so each padl_id becomes at
			' most one attendee.
			If Me.marl_PADLID.Contains(drCurrentAttendee.Item("padl_id").ToString.Trim) = False Then
				' ok we found a record with some Data that we should add to the Data Table
				Dim dre As dsEventAttendees.EventAttendeesRow = mobj_DestTable_EventAttendees.NewEventAttendeesRow
				dre.ChangedBy = "wc conversion"
				dre.Custom5 = drCurrentAttendee.Item("padl_id").ToString.Trim
				dre.Custom4 = "Regular"
				dre.EventSignUpID = drCurrentAttendee.Item("part_id")
				dre.ProfileID = intProfileID
				dre.EventID = drCurrentAttendee.Item("mfun_id")
				' A null noshow counts as attended, and otherwise attendance is the negation of
				' noshow.
				dre.Attended = If(drCurrentAttendee.IsNull("noshow") = True, True, CBool(Not (drCurrentAttendee.Item("noshow"))))
				' The padl name is cut to 100 characters without trimming.
				dre.FName = Left(ConversionGateway.IFNull(drCurrentAttendee.Item("padl_fname"), ""), 100)
				dre.LName = Left(ConversionGateway.IFNull(drCurrentAttendee.Item("padl_lname"), ""), 100)
				dre.OrgName = ConversionGateway.IFNull(drCurrentAttendee.Item("name"), "").ToString.Trim
				Me.marl_PADLID.Add(drCurrentAttendee.Item("padl_id").ToString.Trim)
				mobj_DestTable_EventAttendees.Rows.Add(dre)
			End If
		Next
	End Sub

	''' <summary>
	''' Adds guest attendees (padl rows with rep_id 0) that belong to one part_id, linking each to
	''' the given signup and event.
	''' </summary>
	Public Overridable Sub AddEventHistoryGUESTS(ByVal intEventID As Integer, ByVal intSignUpProfileID As Integer, ByVal intOrgID As Integer, ByVal intPart_ID As Integer, ByVal intEventSignUpID As Integer, _
	ByVal strOrgName As String, ByRef mobj_SourceTable_padl As DataTable, ByRef mobj_DestTable_EventAttendees As dsEventAttendees.EventAttendeesDataTable, ByVal mobj_DestTable_EventPrice As dsEventPrice.EventPriceDataTable)
		' Uses the same lazy fill as AddEventHistory. Whichever method fills the table first
		' decides its columns, and this query omits notes.
		If mobj_SourceTable_padl.Rows.Count < 1 Then
			Dim objSourceAdapter As System.Data.OleDb.OleDbDataAdapter = GetSourceDataAdapter()
			objSourceAdapter.SelectCommand.CommandText = "select padl_id, fname, lname, noshow, part_id from padl where rep_id = 0"
			objSourceAdapter.Fill(mobj_SourceTable_padl)
			objSourceAdapter.Dispose()
		End If
		' Matches guests to the signup by part_id, and ToList materializes the matches before the
		' loop adds rows.
		Dim drcolAttendees = (From drattendee As DataRow In mobj_SourceTable_padl.Rows.Cast(Of Object)
							 Where Convert.ToInt32(drattendee("part_id")) = intPart_ID
							 Select drattendee).ToList
		For Each drAttendee As DataRow In drcolAttendees
			' marl_PADLID is shared with regular attendees, so a padl_id recorded either way is
			' not added again.
			If Me.marl_PADLID.Contains(drAttendee.Item("padl_id").ToString.Trim) = False Then
				' ok we found a record with some Data that we should add to the Data Table
				Dim dre As dsEventAttendees.EventAttendeesRow = mobj_DestTable_EventAttendees.NewEventAttendeesRow
				dre.Custom5 = drAttendee.Item("padl_id").ToString.Trim
				dre.Custom4 = "Guest"
				dre.EventSignUpID = intEventSignUpID
				dre.ProfileID = 0 ' guests do not belong to any rep or org
				dre.EventID = intEventID
				' Attended is the negation of the padl noshow flag.
				dre.Attended = Not (drAttendee.Item("noshow"))
				dre.FName = Left(ConversionGateway.IFNull(drAttendee.Item("fname"), ""), 100)
				dre.LName = Left(ConversionGateway.IFNull(drAttendee.Item("lname"), ""), 100)
				dre.OrgName = strOrgName
				Me.marl_PADLID.Add(drAttendee.Item("padl_id").ToString.Trim)
				mobj_DestTable_EventAttendees.Rows.Add(dre)
			End If
		Next
	End Sub

End Class
