' Turns rows from the source database's mfun, acce, padl, part and paac tables into event price,
' event sponsor, event sign-up and event attendee rows, read either through an OleDbDataReader or
' through cached DataTables. AddEventPrice builds the price table; the history methods later look
' prices up with keys built as function name plus access code, the same text AddEventPrice writes
' to Teasermessage. AddEventHistory handles one rep's sign-ups and calls AddEventHistoryGUESTS for
' each new sign-up, while AddEventHistoryAnonymous handles sign-ups with no rep. All three share
' the marl_PARTID and marl_PADLID lists of trimmed IDs, so whichever call meets a part or padl ID
' first claims it, and later calls skip it.
Imports System.Data.OleDb
Imports PelleTro.ProgressBarForm
Imports SyvaTix.DS.ConvertDS
Imports SyvaTix.Net.SQL

Partial Public Class WC_CommonConversion_OBTARA_v2
    Inherits WC_ConversionBase
    Implements IWC_Conversion

#Region "Class Level Private Variables"

#End Region

#Region "Public Properties"

#End Region

#Region "Overridable Methods"

#Region "Events-Sponsors Methods"

    ''' <summary>
    ''' Numbers EventPriceID from 1 across every event and gives each event one base price row, plus
    ''' one option row for each access code joined to it. Worked example: event 7 with access codes
    ''' A and B, then event 8 with none, gives IDs 1 (base 7), 2 (7A), 3 (7B) and 4 (base 8).
    ''' </summary>
    Public Overridable Sub AddEventPrice(ByRef mobj_DestTable_EventPrice As dsEventPrice.EventPriceDataTable)
        Dim drNewPrice As dsEventPrice.EventPriceRow
        Dim drNewPriceOption As dsEventPrice.EventPriceRow
        Dim intEventPriceID As Integer = 1, intLastMFunID As Integer = 0
        ' Sorting by mfun_id keeps each event's rows together, which the base-row check relies on;
        ' without it an event could get a second base row. The left join still returns one row for
        ' an event with no acce rows, with null access columns.
        Dim drSource As OleDbDataReader = ExecuteDataReader("SELECT mfun_id, mfun.function, membcost, acce.access_cd, acce.descript, acce.sponsor, part_cnt, unit_cost, totl_units, mfun.gl_acct, gl_accural FROM mfun LEFT OUTER JOIN acce ON mfun.function = acce.function WHERE mfun.function <> '' ORDER BY mfun_id")
        Do While drSource.Read
            ' Only the first row of each event reaches this branch, because intLastMFunID is
            ' updated at the end of it.
            If intLastMFunID <> drSource("mfun_id") Then
                'Populate the event price datatable for serialized cost
                drNewPrice = mobj_DestTable_EventPrice.NewRow
                drNewPrice.EventID = drSource("mfun_id")
                drNewPrice.EventPriceID = intEventPriceID
                drNewPrice.ItemNum = GetRevenueItemNum(drSource("function").ToString.Trim, drSource("gl_acct"), drSource("gl_accural"))
                drNewPrice.Descr = drSource("function").ToString.Trim
                drNewPrice.Teasermessage = drSource("function").ToString.Trim
                ' The base price is the member cost, or 0 when membcost is null.
                drNewPrice.UnitPrice = ConversionGateway.IFNull(drSource("membcost"), 0)
                drNewPrice.IsPublic = True
                drNewPrice.AttendeesForItem = 1
                drNewPrice.DateCreated = Date.Now
                drNewPrice.DateChanged = Date.Now
                mobj_DestTable_EventPrice.Rows.Add(drNewPrice)
                intEventPriceID += 1

                intLastMFunID = drSource("mfun_id")
            End If

            ' Rows whose access_cd is null or blank, such as events with no acce match, get no
            ' option row.
            If String.IsNullOrWhiteSpace(ConversionGateway.IFNull(drSource("access_cd"), "")) = False Then

                'Populate the event price datatable for unserialized cost
                drNewPriceOption = mobj_DestTable_EventPrice.NewRow
                drNewPriceOption.EventID = drSource("mfun_id")
                drNewPriceOption.EventPriceID = intEventPriceID
                drNewPriceOption.ItemNum = GetRevenueItemNum(drSource("function").ToString.Trim, drSource("gl_acct"), drSource("gl_accural"))
                ' A null sponsor becomes the string "false" before CBool, so it reads as not a
                ' sponsorship.
                Dim blnIsSponsor As Boolean = CBool(ConversionGateway.IFNull(drSource("sponsor"), "false"))
                drNewPriceOption.Descr = ConversionGateway.IFNull(drSource("descript"), "").ToString.Trim
                ' Function name joined to the access code is the key that the history methods pass
                ' to GetEventPriceID for a sign-up with that access code.
                drNewPriceOption.Teasermessage = (drSource("function") & ConversionGateway.IFNull(drSource("access_cd"), "")).ToString.Trim
                drNewPriceOption.UnitPrice = ConversionGateway.IFNull(drSource("unit_cost"), 0)
                drNewPriceOption.IsPublic = True
                drNewPriceOption.IsSponsorShip = blnIsSponsor
                ' part_cnt and totl_units default to 1 when null, so an option seats one attendee
                ' and offers one unit unless the source says otherwise.
                drNewPriceOption.AttendeesForItem = ConversionGateway.IFNull(drSource("part_cnt"), 1)
                drNewPriceOption.MaxItemsAvail = ConversionGateway.IFNull(drSource("totl_units"), 1)
                drNewPriceOption.DateCreated = Date.Now
                drNewPriceOption.DateChanged = Date.Now
                mobj_DestTable_EventPrice.Rows.Add(drNewPriceOption)
                intEventPriceID += 1
            End If
        Loop
        ' The reader is closed and disposed only after the loop, so an exception while reading
        ' leaves it open.
        drSource.Close()
        drSource.Dispose()

    End Sub

    ''' <summary>
    ''' Adds one sponsor row for each pairing of rep profile and event found on padl rows whose
    ''' access record is a sponsor, then either writes the accumulated sponsor table or hands it on
    ''' through TableComplete.
    ''' </summary>
    Public Overridable Sub AddEventSponsors()
        ' Inner joins drop padl rows whose function has no acce or mfun match, and only reps above
        ' 0 with sponsor = 1 are read.
        Dim dr As OleDbDataReader = ExecuteDataReader("select padl.function, padl.rep_id, acce.sponsor, acce.descript, acce.notes, mfun.mfun_id " & _
                                                      "from padl join acce on padl.function = acce.function " & _
                                                      "join mfun on padl.function = mfun.function " & _
                                                      "where sponsor = 1 and rep_id > 0")


        Do While dr.Read
            Dim intRepId As Integer = ConversionGateway.IFNull(dr("rep_id").ToString.Trim, 0)
            If intRepId > 0 Then
                ' The source rep ID is mapped to the destination profile ID before the duplicate
                ' check, so two padl rows for the same rep and event produce one sponsor row.
                Dim intProfileID As Integer = GetProfileIDFromRepID(intRepId)
                Dim intEventID As Integer = ConversionGateway.IFNull(dr("mfun_id").ToString.Trim, 0)
                If (intEventID > 0) Then
                    ' Duplicates are detected against the rows already added in this run, so a
                    ' pairing seen earlier in the reader is skipped.
                    If EventSponsorExists(intProfileID, intEventID) = False Then
                        Dim drNewEvent As dsEventSponsors.EventSponsorsRow = mobj_DestTable_EventSponsors.NewEventSponsorsRow()

                        drNewEvent.EventID = intEventID
                        drNewEvent.ProfileID = intProfileID
                        drNewEvent.SponsorName = ConversionGateway.IFNull(dr("descript").ToString.Trim, "")
                        drNewEvent.SponsorMessage = ConversionGateway.IFNull(dr("notes").ToString.Trim, "")

                        mobj_DestTable_EventSponsors.AddEventSponsorsRow(drNewEvent)
                    End If
                End If
            End If
        Loop

        dr.Close()
        dr.Dispose()


        'Populate the sponsors table
        If Me.PopulateData Then
            ' When PopulateData is set, the gateway writes the sponsor table.
            AddMessage("Populating Event Sponsors Table")
            ConversionGateway.PopulateEventSponsorsTable(mobj_DestTable_EventSponsors, True, False, Nothing)
        Else
            ' Otherwise the finished table and its type are passed to listeners of TableComplete.
            RaiseEvent TableComplete(mobj_DestTable_EventSponsors, GetType(dsEventSponsors.EventSponsorsDataTable))
        End If

    End Sub

    ''' <summary>
    ''' Counts rows in the sponsor table with a matching EventID and ProfileID. The arguments are
    ''' Object, so comparisons are late-bound, and every row is scanned on each call, so cost grows
    ''' with the table.
    ''' </summary>
    Public Overridable Function EventSponsorExists(ByVal profileID As Object, ByVal eventid As Object) As Boolean
        Dim eventCount As Integer = (From row As dsEventSponsors.EventSponsorsRow In mobj_DestTable_EventSponsors.Rows
                                            Where row.EventID = eventid AndAlso row.ProfileID = profileID Select row).Count
        Return eventCount > 0
    End Function

#Region "Event Pricing Options Methods"

#End Region

    ''' <summary>
    ''' Builds sign-up and attendee rows for one rep's registrations. The two source tables are
    ''' passed ByRef and filled only when empty, so a caller that reuses them across reps queries
    ''' the source database once. intOrgID, when above 0, becomes the sign-up's profile; otherwise
    ''' the rep's own profile is used.
    ''' </summary>
    Public Overridable Sub AddEventHistory(ByVal intRepID As Integer, ByVal intOrgID As Integer, ByRef mobj_DestTable_EventSignups As dsEventSignUps.EventSignUpsDataTable, ByRef mobj_SourceTable_EventSignups As DataTable, ByRef mobj_DestTable_EventAttendees As dsEventAttendees.EventAttendeesDataTable, ByRef mobj_SourceTable_padl As DataTable, ByRef mobj_DestTable_EventPrice As dsEventPrice.EventPriceDataTable)
        ' The padl cache holds only guest rows (rep_id = 0), which AddEventHistoryGUESTS reads by
        ' part_id.
        If mobj_SourceTable_padl.Rows.Count < 1 Then
            Dim da_padl As OleDbDataAdapter = GetSourceDataAdapter()
            da_padl.SelectCommand.CommandText = "select padl_id, fname, lname, noshow, part_id, notes from padl where rep_id = 0"
            da_padl.Fill(mobj_SourceTable_padl)
            da_padl.Dispose()
        End If

        If mobj_SourceTable_EventSignups.Rows.Count < 1 Then
            Dim da_eventsignups As OleDbDataAdapter = GetSourceDataAdapter()
            ' Gives one row per part and padl pairing. The unit_cost test sits in the paac join's
            ' ON clause, so a failing row keeps its part and padl data with null paac columns
            ' rather than being dropped.
            da_eventsignups.SelectCommand.CommandText = "select part.name, part.fname as part_fname, part.lname as part_lname, part.part_id, part.notes, padl.remarks, padl.fname as padl_fname, padl.lname as padl_lname, padl.access_cd, padl.event_cost, padl.function, padl.noshow, padl.padl_id, unit_cost, mfun.mfun_id, part.rep_id as part_rep_id, padl.rep_id as padl_rep_id from part inner join mfun on part.function = mfun.function left outer join padl on part.part_id = padl.part_id left outer join paac on padl.part_id = paac.part_id and padl.paac_id = paac.paac_id and cast(unit_cost as varchar(10)) <> '9999999999'"
            da_eventsignups.Fill(mobj_SourceTable_EventSignups)
            da_eventsignups.Dispose()
        End If

        ' Resolved once per call and used both as the fallback sign-up profile and as the profile
        ' of every regular attendee added here.
        Dim intGuestProfileID As Integer = GetProfileIDFromRepID(intRepID)

        ' Keeps rows where both rep IDs are present and the padl rep matches this rep, so parts
        ' with no padl row are never seen here.
        For Each dr As DataRow In (From row As DataRow In mobj_SourceTable_EventSignups.Rows
                                   Where Not IsDBNull(row("padl_rep_id")) And Not IsDBNull(row("part_rep_id"))).Where(Function(row) row("padl_rep_id") = intRepID).Select(Function(row) row)

            'Add a row to the EventSignUsp table for each event registered for
            If marl_PARTID.Contains(dr("part_id").ToString.Trim) = False Then

                ' A part can appear on several rows, one per padl, so the sign-up is created only
                ' on the first and the part_id is recorded.
                Dim drNewSignUps As dsEventSignUps.EventSignUpsRow = mobj_DestTable_EventSignups.NewEventSignUpsRow()
                drNewSignUps.EventSignUpID = dr("part_id")
                drNewSignUps.EventID = dr("mfun_id")
                ' Example: intOrgID 40 gives ProfileID 40 and OrgProfileID 40; intOrgID 0 gives
                ' the rep's profile and OrgProfileID 0.
                drNewSignUps.ProfileID = IIf(intOrgID > 0, intOrgID, intGuestProfileID)
                drNewSignUps.OrgProfileID = intOrgID
                ' The part name wins unless it is null or whitespace. Example: part_fname "  " and
                ' padl_fname "Ann" give "Ann". The result is cut to 254 characters.
                drNewSignUps.FName = Strings.Left(IIf(String.IsNullOrWhiteSpace(ConversionGateway.IFNull(dr("part_fname"), "")) = False, dr("part_fname").ToString.Trim, ConversionGateway.IFNull(dr("padl_fname"), "").ToString.Trim), 254)
                drNewSignUps.LName = Strings.Left(IIf(String.IsNullOrWhiteSpace(ConversionGateway.IFNull(dr("part_lname"), "")) = False, dr("part_lname").ToString.Trim, ConversionGateway.IFNull(dr("padl_lname"), "").ToString.Trim), 254)
                drNewSignUps.OrgName = ConversionGateway.IFNull(dr("name"), "").ToString.Trim
                If ConversionGateway.IFNull(dr("access_cd"), "") <> "" Then
                    ' This key matches the Teasermessage of the option row from AddEventPrice;
                    ' with no access code the bare function name matches the base row.
                    drNewSignUps.EventPriceID = GetEventPriceID((dr("function") & dr("access_cd")).ToString.Trim, mobj_DestTable_EventPrice)
                Else
                    drNewSignUps.EventPriceID = GetEventPriceID(dr("function").ToString.Trim, mobj_DestTable_EventPrice)
                End If
                drNewSignUps.Quantity = 1
                ' A positive unit_cost is used; otherwise event_cost. Amount is left unset when
                ' the chosen column is null.
                If ConversionGateway.IFNull(dr("unit_cost"), 0) > 0 Then
                    If Not dr.IsNull("unit_cost") Then
                        drNewSignUps.Amount = dr("unit_cost")
                    End If
                Else
                    If Not dr.IsNull("event_cost") Then
                        drNewSignUps.Amount = dr("event_cost")
                    End If
                End If
                ' Notes and remarks are joined by a newline when both are non-blank; otherwise
                ' whichever is non-blank is used, or Comments stays unset.
                If dr("notes").ToString.Trim.Length > 0 And dr("remarks").ToString.Trim.Length > 0 Then
                    drNewSignUps.Comments = dr("notes").ToString.Trim & vbNewLine & dr("remarks").ToString.Trim
                ElseIf dr("notes").ToString.Trim.Length > 0 Then
                    drNewSignUps.Comments = dr("notes").ToString.Trim
                ElseIf dr("remarks").ToString.Trim.Length > 0 Then
                    drNewSignUps.Comments = dr("remarks").ToString.Trim
                End If

                drNewSignUps.DateCreated = Date.Now
                drNewSignUps.DateChanged = Date.Now

                ' Guest attendees are added before this part ID is recorded and before the sign-up
                ' row itself, and they claim their padl IDs in the shared list.
                AddEventHistoryGUESTS(drNewSignUps.EventID, drNewSignUps.ProfileID, drNewSignUps.OrgProfileID, dr("part_id"), drNewSignUps.EventSignUpID, drNewSignUps.OrgName, mobj_SourceTable_padl, mobj_DestTable_EventAttendees, mobj_DestTable_EventPrice)

                marl_PARTID.Add(dr("part_id").ToString.Trim)
                mobj_DestTable_EventSignups.Rows.Add(drNewSignUps)
            End If

            'Add a row to the EventAttendees table for each user who registered.
            If marl_PADLID.Contains(dr("padl_id").ToString.Trim) = False Then
                ' One attendee per padl_id, so a padl already claimed as a guest or by an earlier
                ' call is skipped.
                Dim drNewEventAttendees As dsEventAttendees.EventAttendeesRow = mobj_DestTable_EventAttendees.NewEventAttendeesRow()
                drNewEventAttendees.ChangedBy = "wc conversion"
                drNewEventAttendees.Custom5 = dr("padl_id").ToString.Trim
                drNewEventAttendees.Custom4 = "Regular"
                drNewEventAttendees.EventSignUpID = dr("part_id")
                drNewEventAttendees.ProfileID = intGuestProfileID
                drNewEventAttendees.EventID = dr("mfun_id")
                ' A null noshow counts as attended; otherwise attendance is the negation of
                ' noshow.
                drNewEventAttendees.Attended = If(dr.IsNull("noshow"), True, CBool(Not dr("noshow")))
                drNewEventAttendees.FName = Strings.Left(ConversionGateway.IFNull(dr("padl_fname"), ""), 100)
                drNewEventAttendees.LName = Strings.Left(ConversionGateway.IFNull(dr("padl_lname"), ""), 100)
                drNewEventAttendees.OrgName = ConversionGateway.IFNull(dr("name"), "").ToString.Trim

                marl_PADLID.Add(dr("padl_id").ToString.Trim)
                mobj_DestTable_EventAttendees.Rows.Add(drNewEventAttendees)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Adds a Guest attendee for each cached padl row with rep_id = 0 whose part_id matches, linked
    ''' to the given sign-up and event, with ProfileID 0 and the sign-up's organisation name.
    ''' </summary>
    Public Overridable Sub AddEventHistoryGUESTS(ByVal intEventID As Integer, ByVal intSignUpProfileID As Integer, ByVal intOrgID As Integer, _
                                                 ByVal intPart_ID As Integer, ByVal intEventSignUpID As Integer, ByVal strOrgName As String, ByRef mobj_SourceTable_padl As DataTable, _
                                                 ByRef mobj_DestTable_EventAttendees As dsEventAttendees.EventAttendeesDataTable, _
                                                 ByVal mobj_DestTable_EventPrice As dsEventPrice.EventPriceDataTable)

        ' The same lazy fill as in AddEventHistory, so whichever method runs first decides the
        ' cached column set.
        If mobj_SourceTable_padl.Rows.Count < 1 Then
            Dim da_padl As OleDbDataAdapter = GetSourceDataAdapter()
            da_padl.SelectCommand.CommandText = "select padl_id, fname, lname, noshow, part_id from padl where rep_id = 0"
            da_padl.Fill(mobj_SourceTable_padl)
            da_padl.Dispose()
        End If

        ' The rows are copied into a list before the loop, so adding attendees cannot disturb the
        ' enumeration.
        Dim dr_guest_cost As List(Of DataRow) = (From row As DataRow In mobj_SourceTable_padl.Rows
                           Where row("part_id") = intPart_ID).Select(Function(row) row).ToList


        For Each dr As DataRow In dr_guest_cost
            ' The padl ID list is shared with the other history methods, so a padl row becomes an
            ' attendee at most once across them.
            If marl_PADLID.Contains(dr("padl_id").ToString.Trim) = False Then
                Dim drNewEventAttendees As dsEventAttendees.EventAttendeesRow = mobj_DestTable_EventAttendees.NewEventAttendeesRow()
                drNewEventAttendees.Custom5 = dr("padl_id").ToString.Trim
                drNewEventAttendees.Custom4 = "Guest"
                drNewEventAttendees.EventSignUpID = intEventSignUpID
                drNewEventAttendees.ProfileID = 0
                drNewEventAttendees.EventID = intEventID
                ' Unlike the regular attendee path, noshow is negated with no null check.
                drNewEventAttendees.Attended = Not dr("noshow")
                drNewEventAttendees.FName = Strings.Left(ConversionGateway.IFNull(dr("fname"), ""), 100)
                drNewEventAttendees.LName = Strings.Left(ConversionGateway.IFNull(dr("lname"), ""), 100)
                drNewEventAttendees.OrgName = strOrgName

                marl_PADLID.Add(dr("padl_id").ToString.Trim)
                mobj_DestTable_EventAttendees.Rows.Add(drNewEventAttendees)
            End If
        Next
    End Sub

    'ANONYMOUS
    Public Overridable Sub AddEventHistoryAnonymous(ByRef mobj_DestTable_EventSignUps As dsEventSignUps.EventSignUpsDataTable, ByRef mobj_DestTable_EventAttendees As dsEventAttendees.EventAttendeesDataTable, ByRef mobj_DestTable_EventPrice As dsEventPrice.EventPriceDataTable)
        ' Handles sign-ups whose part.id is 0 or -2 and whose padl row has no rep. Each new part
        ' becomes a sign-up, and each new padl becomes an Anonymous attendee with ProfileID 0.
        AddMessage("Extracting anonymous event history data")
        ' Inner joins to padl and mfun mean every row has a padl and an event; paac is optional,
        ' as in AddEventHistory.
        Dim dr As OleDbDataReader = ExecuteDataReader("select part.id, part.name, part.fname as part_fname, part.lname as part_lname, part.part_id, part.notes, padl.padl_id, padl.fname as padl_fname, padl.lname as padl_lname, padl.access_cd, padl.event_cost, padl.function, padl.noshow, unit_cost, mfun.mfun_id from part inner join padl on part.part_id = padl.part_id inner join mfun on part.function = mfun.function left outer join paac on padl.part_id = paac.part_id and padl.paac_id = paac.paac_id and cast(unit_cost as varchar(10)) <> '9999999999' where (part.id = 0 or part.id = -2) and padl.rep_id = 0")
        Do While dr.Read()
            'Add a row to the EventSignUps table for each event registered for
            If marl_PARTID.Contains(dr("part_id").ToString.Trim) = False Then
                ' Parts already claimed by AddEventHistory or earlier rows are skipped, as are
                ' padl IDs below.
                Dim drNewSignUps As dsEventSignUps.EventSignUpsRow = mobj_DestTable_EventSignUps.NewEventSignUpsRow()
                drNewSignUps.EventSignUpID = dr("part_id")
                drNewSignUps.EventID = dr("mfun_id")
                ' Only parts whose id equals mint_WebUsersSourceID are tied to the
                ' mint_WebUsersDestID profile; the rest get profile 0.
                drNewSignUps.ProfileID = IIf(dr("id") = mint_WebUsersSourceID, mint_WebUsersDestID, 0)
                drNewSignUps.OrgProfileID = 0
                drNewSignUps.FName = Strings.Left(IIf(String.IsNullOrWhiteSpace(ConversionGateway.IFNull(dr("part_fname"), "")) = False, dr("part_fname").ToString.Trim, ConversionGateway.IFNull(dr("padl_fname"), "").ToString.Trim), 254)
                drNewSignUps.LName = Strings.Left(IIf(String.IsNullOrWhiteSpace(ConversionGateway.IFNull(dr("part_lname"), "")) = False, dr("part_lname").ToString.Trim, ConversionGateway.IFNull(dr("padl_lname"), "").ToString.Trim), 254)
                drNewSignUps.OrgName = ConversionGateway.IFNull(dr("name"), "").ToString.Trim
                If String.IsNullOrWhiteSpace(ConversionGateway.IFNull(dr("access_cd"), "")) = False Then
                    drNewSignUps.EventPriceID = GetEventPriceID((dr("function") & dr("access_cd")).ToString.Trim, mobj_DestTable_EventPrice)
                Else
                    drNewSignUps.EventPriceID = GetEventPriceID(dr("function").ToString.Trim, mobj_DestTable_EventPrice)
                End If
                drNewSignUps.Quantity = 1
                ' The same amount rule as in AddEventHistory, but event_cost is assigned even when
                ' null, and notes are copied without the remarks merge.
                If ConversionGateway.IFNull(dr("unit_cost"), 0) > 0 Then
                    drNewSignUps.Amount = dr("unit_cost")
                Else
                    drNewSignUps.Amount = dr("event_cost")
                End If
                drNewSignUps.Comments = dr("notes")
                drNewSignUps.DateCreated = Date.Now
                drNewSignUps.DateChanged = Date.Now

                marl_PARTID.Add(dr("part_id").ToString.Trim)
                mobj_DestTable_EventSignUps.Rows.Add(drNewSignUps)
            End If

            'Add a row to the EventAttendees table for each user who registered.
            If marl_PADLID.Contains(dr("padl_id").ToString.Trim) = False Then
                ' Attendee names come from the padl row and are cut to 100 characters; the
                ' organisation name comes from the part.
                Dim drNewEventAttendees As dsEventAttendees.EventAttendeesRow = mobj_DestTable_EventAttendees.NewEventAttendeesRow()
                drNewEventAttendees.Custom5 = dr("padl_id").ToString.Trim
                drNewEventAttendees.Custom4 = "Anonymous"
                drNewEventAttendees.EventSignUpID = dr("part_id")
                drNewEventAttendees.ProfileID = 0
                drNewEventAttendees.EventID = dr("mfun_id")
                drNewEventAttendees.Attended = Not dr("noshow")
                drNewEventAttendees.FName = Strings.Left(ConversionGateway.IFNull(dr("padl_fname"), ""), 100)
                drNewEventAttendees.LName = Strings.Left(ConversionGateway.IFNull(dr("padl_lname"), ""), 100)
                drNewEventAttendees.OrgName = ConversionGateway.IFNull(dr("name"), "").ToString.Trim

                marl_PADLID.Add(dr("padl_id").ToString.Trim)
                mobj_DestTable_EventAttendees.Rows.Add(drNewEventAttendees)
            End If
        Loop
        ' The reader is released only after every row has been processed.
        dr.Close()
        dr.Dispose()

    End Sub

#End Region

#End Region
End Class
