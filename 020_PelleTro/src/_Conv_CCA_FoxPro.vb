' Converts a membership database, read over OleDb, into the destination tables behind
' Belbenix_Conversion. Events, revenue items and staff users load first. Then each source
' organization becomes an organization profile plus one profile per representative, with
' addresses, phones, notes, memberships, billing, invoices, payments, committees, event sign-ups
' and affiliation codes built alongside. Some methods write their own tables at once, while the
' profile-related tables collect rows across the run and are written at the end of RunConversion.
' One shared adapter runs every source query, so each query's CommandText is set just before its
' Fill. Callers set both connection strings, call InitializeConversion and SetStatusMessage, and
' only then call RunConversion.
Imports WelviNo
Imports BelreNo.Belbenix_DataSet_Core
Imports PrisaLin

Public Class _Conv_CCA_FoxPro
    ''' <summary>
    ''' Status codes whose organizations are left out of the profile query in RunConversion and the
    ''' listing query in AddListing; the text is pasted inside a SQL IN (...) list, so each code
    ''' must stay quoted and comma-separated.
    ''' </summary>
    Private mstr_StatusCodesNottoConvert As String = "'A', 'B', 'C', 'D', 'M', 'L', 'S', 'T'"
    ''' <summary>
    ''' Next profile id for individuals; it starts at 2500 and rises by one each time
    ''' MapProfileDataRow finishes an individual, while organizations keep their source mem.id in
    ''' the same ProfileId column.
    ''' </summary>
    Private mint_ProfileAutoNumber As Integer = 2500
    ''' <summary>
    ''' Destination gateway created in InitializeConversion; every Populate*, IFNull, IsValidDate
    ''' and CheckDate call goes through it, so it must exist before RunConversion.
    ''' </summary>
    Private mobj_ConversionGateway As Belbenix_Conversion     'Conversion Objects
    Private mstr_SourceConnectionString As String = "" 'Source Connection String
    Private mstr_DestinationConnectionString As String = "" 'Destination Connection String
    Private mobj_SourceConnectionObject As System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' Single adapter shared by every source query in the class; each method overwrites
    ''' SelectCommand.CommandText, so a query's text must be set right before its Fill and cannot be
    ''' assumed to survive a call into another method.
    ''' </summary>
    Private mobj_SourceDataAdapter As System.Data.OleDb.OleDbDataAdapter

    'Company Profile Source Tables
    Private mobj_SourceTable_Profile As New DataTable

    'Address and Phone Related Tables
    Private mobj_DestTable_Profile As New dsProfile.ProfileDataTable
    ''' <summary>
    ''' Receives two rows per individual from MapProfileDataRow: one from the organization to the
    ''' person and the mirrored one back.
    ''' </summary>
    Private mobj_DestTable_ProfileRelations As New dsProfileRelations.ProfileRelationsDataTable
    Private mobj_DestTable_Member As New dsMember.MemberDataTable
    Private mobj_DestTable_Billing As New dsBilling.BillingDataTable
    ''' <summary>
    ''' Trimmed source rep ids already turned into profiles; RunConversion checks it so a rep met
    ''' again, for example once per attribute row from the outer join, gets only one profile.
    ''' </summary>
    Private marl_INDID As New ArrayList
    Private mobj_DestTable_ProfileAddress As New dsProfileAddress.ProfileAddressDataTable
    Private mobj_DestTable_ProfilePhone As New dsProfilePhone.ProfilePhoneDataTable
    Private mobj_DestTable_ProfileNotes As New dsProfileNotes.ProfileNotesDataTable
    Private mobj_DestTable_AffPro As New DsAffPro.AffProDataTable
    Private mobj_DestTable_Affiliation As New dsAffiliation1.AffiliationDataTable
    ''' <summary>
    ''' Upper-cased affiliation codes already added to mobj_DestTable_Affiliation by MapAffPro, so
    ''' one code in different letter case yields one affiliation row; "Member" and "All" are stored
    ''' as written.
    ''' </summary>
    Private marl_Aff As New ArrayList

    ''' <summary>
    ''' Join, drop and date-established activities collected for all organizations and written once
    ''' near the end of RunConversion.
    ''' </summary>
    Private mobj_DestTable_MemberActivity As New dsMemberActivity.MemberActivityDataTable

    Private mobj_DestTable_RevenueItem As New DsRevenueItems.RevenueItemsDataTable

    ''' <summary>
    ''' Account rows mirror the revenue items one to one and are written right after them in
    ''' AddRevenueItem.
    ''' </summary>
    Private mobj_DestTable_Accounts As New dsAccounts1.AccountsDataTable

    'Reference Contact Source Tables
    Private mobj_SourceTable_Contact As New DataTable
    Private mobj_DestTable_Contact As New dsContact.ContactDataTable

    'REPR Source Tables
    Private mobj_SourceTable_ListingCategory As New DataTable
    Private mobj_DestTable_ListingCategory As New dsListingCategory.ListingCategoryDataTable
    Private mobj_SourceTable_Listing As New DataTable
    Private mobj_DestTable_Listing As New dsListing.ListingDataTable

    'Committee Source Tables
    Private mobj_SourceTable_Committee As New DataTable
    Private mobj_DestTable_Committee As New DsCommittee.CommitteeDataTable
    Private mobj_SourceTable_CommitteeMember As New DataTable
    Private mobj_DestTable_CommitteeMember As New DsCommitteeMember.CommitteeMemberDataTable
    ''' <summary>
    ''' Running CommitteeMemberID for AddCommitteeMember, starting at 1 and rising once per
    ''' committee membership row.
    ''' </summary>
    Private mint_CommitteeMemberID As Integer = 1

    'Users
    Private mobj_SourceTable_Users As New DataTable
    Private mobj_DestTable_Users As New DsUsers.UsersDataTable

    'Events
    Private mobj_SourceTable_Events As New DataTable
    Private mobj_DestTable_EventList As New dsEventList.EventListDataTable
    Private mobj_DestTable_EventPrice As New dsEventPrice.EventPriceDataTable

    ''' <summary>
    ''' Must be assigned through SetStatusMessage before RunConversion, whose first statement and
    ''' every profile mapping write to it.
    ''' </summary>
    Private mobj_Message As StatusMessage
    ' Holds reference to current status message object
    Private mint_RepID As Integer = 0
    ' used when adding reppresentatives to AffiPro
    Private mint_InvoiceLineItemID As Integer = 1
    Private mint_PaymentID As Integer = 1
    Private mint_AdjustmentID As Integer = 1

    ''' <summary>
    ''' Source invoice document numbers already converted; AddTransactions skips a docid found here,
    ''' so an invoice reached through several items or profiles is written once.
    ''' </summary>
    Private marl_InvoiceNum As New ArrayList
    ''' <summary>
    ''' Each first-insert flag starts True so the first non-empty write of its table passes True as
    ''' the Overwrite argument; after that write the flag turns False and later profiles' rows are
    ''' passed with False.
    ''' </summary>
    Private mbol_FirstInvoiceInsert As Boolean = True
    Private mbol_FirstInvoiceLineItemInsert As Boolean = True
    Private mbol_FirstInvoicePaymentInsert As Boolean = True
    Private mbol_FirstPaymentHeaderInsert As Boolean = True
    Private mbol_FirstAdjustmentInsert As Boolean = True
    ''' <summary>
    ''' Running EventSignUpID shared by AddEventHistory across all reps; the matching attendee row
    ''' reuses the same number.
    ''' </summary>
    Private mint_EventSignUpID As Integer = 1
    Private mbol_FirstEventSignUpsInsert As Boolean = True

    ''' <summary>
    ''' Read by InitializeConversion to build the source connection, so it must be set before that
    ''' call; setting it later does not change the connection already built.
    ''' </summary>
    Public Property SourceConnectionString() As String
        Get
            Return mstr_SourceConnectionString
        End Get
        Set(value As String)
            mstr_SourceConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Passed to the gateway constructor in InitializeConversion and read directly by
    ''' AddContactType and AddReferralType to open their own SQL connections.
    ''' </summary>
    Public Property DestinationConnectionString() As String
        Get
            Return mstr_DestinationConnectionString
        End Get
        Set(value As String)
            mstr_DestinationConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Builds the source connection, the shared adapter and the destination gateway from the two
    ''' connection strings; must run after both properties are set and before RunConversion.
    ''' </summary>
    Public Sub InitializeConversion()
        'Setup Conversion
        Try
            mobj_SourceConnectionObject = New OleDb.OleDbConnection(mstr_SourceConnectionString)
            mobj_SourceDataAdapter = New OleDb.OleDbDataAdapter
            mobj_SourceDataAdapter.SelectCommand = New OleDb.OleDbCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            ' Source queries may run up to 360 seconds before the command times out.
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360
            mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Status sink for progress lines; RunConversion and MapProfileDataRow call AddMessage on it,
    ''' so it must be set first.
    ''' </summary>
    Public Sub SetStatusMessage(StatusMessage As StatusMessage)
        mobj_Message = StatusMessage
    End Sub

    ''' <summary>
    ''' Drives the whole conversion: reference data first, then one pass over source organizations
    ''' that builds profile rows and their related rows in memory, then listings and affiliations,
    ''' and finally the gateway writes of the collected tables.
    ''' </summary>
    Public Sub RunConversion()

        ' Logs the start with the process id, then loads events, revenue items and users before
        ' any profile: AddEventHistory links sign-ups to EventPriceID values equal to the event
        ' ids loaded here, and AddTransactions takes item numbers from the revenue item table that
        ' AddRevenueItem fills.
        mobj_Message.AddMessage("Conversion Started:  " & System.DateTime.Now.ToString.Trim & " PID:  " & Process.GetCurrentProcess.Id, StatusMessage.MessageType.Message)

        ' Add Events
        AddEventList()
        ' Add revenue items/transaction codes
        AddRevenueItem()
        ' Add Users / Staff
        AddUsers()

        '==============================================================================
        '                 Map Profile Tables--Organizations and Individuals
        '==============================================================================

        Try
            'Run query to get list of companies
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select mem.*, mem.establish as dateestablished, stat.id2 as status, stat.desc from mem, stat where mem.statid = stat.id and mem.id > 1 and (stat.id2 not in (" & mstr_StatusCodesNottoConvert & ") or (stat.id2 = 'XX' AND dropped >= CTOD('01/01/2000'))) order by mem.id"
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_Profile)
            Dim intSourceRows As Integer
            intSourceRows = mobj_SourceTable_Profile.Rows.Count

            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '   Loop through company records
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            For Each Drow As DataRow In mobj_SourceTable_Profile.Rows
                Dim DestRow As dsProfile.ProfileRow
                ' Rows whose id text does not parse to a positive number are skipped entirely,
                ' together with their reps.
                If Val(Drow("id").ToString.Trim) > 0 Then
                    DestRow = mobj_DestTable_Profile.NewProfileRow
                    Dim strStatus As String
                    ''''''''''''''''''''
                    'From the Company record, flag any org records with
                    ' statuses that should NOT be converterd to Active Members
                    strStatus = UCase(CStr(IIf(IsDBNull(Drow("status").ToString.Trim), "", Drow("status").ToString.Trim)))
                    ' A gives CustStatus "Active", C "Courtesy Member", P a blank status with
                    ' Prospect True, D "Dropped", S "Subsidiary", N "Non-Member"; the other listed
                    ' letters set a blank status and unlisted letters leave CustStatus untouched.
                    ' Only A and C set Member, which later decides whether a member row is added.
                    Select Case strStatus
                        Case "A"
                            DestRow.CustStatus = "Active"
                            DestRow.Member = True
                        Case "B"
                            DestRow.CustStatus = ""
                        Case "C"
                            DestRow.CustStatus = "Courtesy Member"
                            DestRow.Member = True
                        Case "D"
                            DestRow.CustStatus = "Dropped"
                        Case "E"
                            DestRow.CustStatus = ""
                        Case "F"
                            DestRow.CustStatus = ""
                        Case "G"
                            DestRow.CustStatus = ""
                        Case "M"
                            DestRow.CustStatus = ""
                        Case "O"
                            DestRow.CustStatus = ""
                        Case "P"
                            DestRow.CustStatus = ""
                            DestRow.Prospect = True
                        Case "R"
                            DestRow.CustStatus = ""
                        Case "S"
                            DestRow.CustStatus = "Subsidiary"
                        Case "N"
                            DestRow.CustStatus = "Non-Member"
                        Case "W"
                            DestRow.CustStatus = ""
                    End Select

                    ' First import the other codes.

                    Dim dsOrg As DataTable = New DataTable
                    ' Loads the organization's other-code assignments, pairing each scheme name
                    ' with the chosen value description, ordered by name.
                    mobj_SourceDataAdapter.SelectCommand.CommandText = "SELECT memschm.schmid, name, desc FROM MEMSCHM, SCHM, OTHR WHERE memschm.schmid = SCHM.id and memschm.othrid = OTHR.id and MEMSCHM.MemID = " & Drow("ID") & " order by name"
                    dsOrg.Clear()
                    mobj_SourceDataAdapter.Fill(dsOrg)
                    Dim intOthr As Integer = dsOrg.Rows.Count

                    For Each drowORG As DataRow In dsOrg.Rows
                        ' Only pairs with both parts present become an affiliation code on the
                        ' organization, e.g. name "Region" and desc "North" give the code "Region
                        ' - North".
                        If drowORG("name").ToString.Trim <> "" And drowORG("desc").ToString.Trim <> "" Then
                            MapAffPro(CInt(Drow("ID")), drowORG("name").ToString.Trim & " - " & drowORG("desc").ToString.Trim, 0)
                        End If
                    Next

                    ' map company data to Organization table
                    DestRow = MapProfileDataRow(Drow, DestRow, True)


                    ' The organization row is added after MapProfileDataRow has also created its
                    ' addresses, notes, activity, billing and invoices, all keyed by
                    ' DestRow.ProfileId, which equals mem.id.
                    mobj_DestTable_Profile.Rows.Add(DestRow)


                    ' map repr data

                    Dim dsRepr As DataTable = New DataTable
                    Dim int_repr As Integer = 0
                    Dim str_status As String = ""
                    ' Loads the organization's reps left-joined through ratr to attr; a rep with
                    ' several attributes appears once per attribute, and a rep with none appears
                    ' once with a null status_code.
                    mobj_SourceDataAdapter.SelectCommand.CommandText = "select rep.*, attr.id2 as status_code from rep left outer join ratr on rep.id = ratr.repid left outer join attr on ratr.attrid = attr.id where rep.memid = " & Drow("id") & " order by rep.id"
                    mobj_SourceDataAdapter.Fill(dsRepr)

                    For Each rowRepr As DataRow In dsRepr.Rows

                        ' Reserves the next individual id before any rep work, because
                        ' AddEventHistory, AddCommitteeMember and MapAffPro below read mint_RepID
                        ' and must see the same id MapProfileDataRow gives the profile; the
                        ' counter only advances at the end of MapProfileDataRow.
                        mint_RepID = mint_ProfileAutoNumber
                        ' A rep already converted, including the repeated rows the attribute join
                        ' produces, is skipped here.
                        If marl_INDID.Contains(rowRepr("id").ToString.Trim) = False Then
                            ' int_repr keeps the id last given out in this organization's loop, so
                            ' one id is not used for two reps if the counter has not moved.
                            If int_repr <> mint_RepID Then

                                ' Sign-ups for this rep are written at once under the current
                                ' mint_RepID, with the organization id passed for OrgProfileID.
                                AddEventHistory(rowRepr, Drow("id"))

                                'Map committees the individual is a member of
                                Dim dsCommittee As DataTable = New DataTable
                                Dim str_Committee As String = ""
                                ' Group memberships of the rep ordered by name, so repeated names
                                ' arrive together.
                                mobj_SourceDataAdapter.SelectCommand.CommandText = "select rgrp.id as committeeid, * from rgrp, rgrprep where rgrp.id = RGRPREP.rgrpid and RGRPREP.RepID = " & rowRepr("id") & " order by name"
                                dsCommittee.Clear()
                                mobj_SourceDataAdapter.Fill(dsCommittee)

                                For Each rowCommittee As DataRow In dsCommittee.Rows
                                    ' Comparing with the previous name skips consecutive
                                    ' duplicates of the same group for this rep.
                                    If rowCommittee("name").ToString.Trim <> str_Committee Then
                                        'Add to committee table
                                        If rowCommittee("name").ToString.Trim.ToUpper.IndexOf("COMMITTEE") >= 0 Or rowCommittee("Name").ToString.Trim.ToUpper.IndexOf("BOARD OF") >= 0 Then
                                            AddCommittee(rowCommittee)
                                            'Add to committee member
                                            AddCommitteeMember(rowCommittee, CInt(Drow("id")))
                                        Else
                                            MapAffPro(mint_RepID, rowCommittee("name").ToString.Trim, 0)
                                        End If

                                        str_Committee = rowCommittee("name").ToString.Trim
                                    End If

                                Next

                                ' Joins every attribute code of this rep from dsRepr with commas,
                                ' e.g. rows with P and D give "P,D", which MapProfileDataRow reads
                                ' for relation flags and affiliation codes.
                                str_status = GetStatusCode(dsRepr, rowRepr("id").ToString.Trim)

                                DestRow = mobj_DestTable_Profile.NewProfileRow
                                ' The optional arguments switch MapProfileDataRow to the
                                ' individual path; Drow supplies the organization side of the
                                ' relation and rowRepr the person.
                                DestRow = MapProfileDataRow(Drow, DestRow, False, rowRepr, str_status)
                                mobj_DestTable_Profile.Rows.Add(DestRow)
                                marl_INDID.Add(rowRepr("id").ToString.Trim)
                                int_repr = mint_RepID


                            End If
                        End If
                    Next


                End If

            Next
            ' Listing categories must be built before AddListing, whose GetCategoryID looks them
            ' up in the in-memory category table.
            AddListingCategory()
            AddListing()


            ' Adds organization group memberships as affiliation codes before the affiliation and
            ' AffPro tables are written below.
            AddAffill()
            ' Existing AffPro records are cleared through the gateway before the collected tables
            ' are written; the collected AffPro rows are written last.
            mobj_ConversionGateway.ClearAllAffProRecords(Nothing)
            ' The collected tables are written in a fixed sequence: affiliations, profiles,
            ' relations, notes, members, billing, activity, addresses, phones, committees,
            ' committee members and AffPro rows.
            mobj_ConversionGateway.PopulateAffiliationTable(mobj_DestTable_Affiliation, True, False, Nothing)
            mobj_ConversionGateway.PopulateProfileTable(mobj_DestTable_Profile, True, True, Nothing)
            mobj_ConversionGateway.PopulateProfileRelations(mobj_DestTable_ProfileRelations, True, False, Nothing)
            mobj_ConversionGateway.PopulateProfileNotesTable(mobj_DestTable_ProfileNotes, True, False, Nothing)
            ' Populate primary membership
            mobj_ConversionGateway.PopulateMemberTable(mobj_DestTable_Member, True, False, Nothing)
            ' Populate billing table
            mobj_ConversionGateway.PopulateBillingTable(mobj_DestTable_Billing, True, False, Nothing)
            ' Populate member activity to record join, drop, etc
            mobj_ConversionGateway.PopulateMemberActivityTable(mobj_DestTable_MemberActivity, True, False, Nothing)
            mobj_ConversionGateway.PopulateProfileAddressTable(mobj_DestTable_ProfileAddress, False, False, Nothing)
            mobj_ConversionGateway.PopulateProfilePhoneTable(mobj_DestTable_ProfilePhone, False, False, Nothing)
            mobj_ConversionGateway.PopulateCommitteeTable(mobj_DestTable_Committee, True, True, Nothing)
            mobj_ConversionGateway.PopulateCommitteeMemberTable(mobj_DestTable_CommitteeMember, True, True, Nothing)
            mobj_ConversionGateway.PopulateAffProTable(mobj_DestTable_AffPro, False, False, Nothing)

            ' Reached only when every step succeeded; any exception is rethrown with the innermost
            ' exception's full text as the message.
            mobj_Message.AddMessage("Conversion Completed:  " & System.DateTime.Now.ToString.Trim, StatusMessage.MessageType.Message)

        Catch ex As Exception
            ' GetBaseException skips the wrapper layers the mapping methods add, while ToString
            ' keeps the stack trace text inside the new message.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' With blnOrganization True, maps the source organization and creates its addresses, notes,
    ''' activity, member, billing, invoices and code affiliations. With False, maps the rep in
    ''' IndivSourceRow under id mint_RepID, adds its addresses and notes, builds the two relation
    ''' rows with the organization in SourceRow and sets affiliation flags from strReprStat. The
    ''' caller adds the returned row to the profile table.
    ''' </summary>
    Public Function MapProfileDataRow(ByVal SourceRow As DataRow, ByVal DestRow As dsProfile.ProfileRow, blnOrganization As Boolean, Optional IndivSourceRow As DataRow = Nothing, Optional strReprStat As String = "") As dsProfile.ProfileRow
        Try
            Dim rowType As DataRow
            Dim dsType As DataTable
            ' OrgInd drives every branch below, so it is set first.
            DestRow.OrgInd = blnOrganization


            'Map Columns that Map One-to-One
            If DestRow.OrgInd = True Then
                'Map Organization record and add address and phone thru Profile Address and
                ' Profile Phone records

                ' map the data to the destination organization table columns

                DestRow.ProfileId = CInt(SourceRow("id"))

                ' map Company Name.
                If SourceRow("company").ToString.Trim <> "" Then
                    ' Falls back to the fileby text when company is blank, and logs one progress
                    ' line per organization either way.
                    DestRow.OrgName = SourceRow("company").ToString.Trim
                    mobj_Message.AddMessage("ORG " & SourceRow("id").ToString.Trim & " " & SourceRow("company").ToString.Trim, StatusMessage.MessageType.Message)
                Else
                    DestRow.OrgName = SourceRow("fileby").ToString.Trim
                    mobj_Message.AddMessage("ORG " & SourceRow("id").ToString.Trim & " " & SourceRow("fileby").ToString.Trim, StatusMessage.MessageType.Message)
                End If


                ' ReportName copies the chosen OrgName, while ASF always takes the fileby text.
                DestRow.ReportName = DestRow.OrgName
                DestRow.ASF = SourceRow("fileby").ToString.Trim
                ' The employee counts, salesid and sponid must hold numeric values; a blank or
                ' non-numeric value fails the conversion and the catch below rethrows it.
                DestRow.EmployeesFT = CInt(SourceRow("employfull").ToString.Trim)
                DestRow.EmployeesPT = CInt(SourceRow("employpart").ToString.Trim)
                DestRow.SoldBy = CInt(SourceRow("salesid"))
                DestRow.AssignedTo = CInt(SourceRow("sponid"))

                'Map Billing Address w/o ATTN if billrep = 0 or blank
                MapPrimaryAddress(DestRow, SourceRow, blnOrganization)
                ' Add Secondary Address

                MapAddress("Secondary", DestRow.ProfileId, "select * from addr where memid = " & SourceRow("id").ToString.Trim & " and repid = -1 and type = 'S'")

                ' Only non-blank notes produce a ProfileNotes row, keyed by the organization id.
                If SourceRow("notes").ToString.Trim <> "" Then
                    Dim DestNoteRow As dsProfileNotes.ProfileNotesRow
                    DestNoteRow = mobj_DestTable_ProfileNotes.NewProfileNotesRow
                    DestNoteRow.ProfileID = DestRow.ProfileId
                    DestNoteRow.Notes = SourceRow("notes").ToString.Trim
                    mobj_DestTable_ProfileNotes.Rows.Add(DestNoteRow)
                End If

                ' Now add the join, drop and establish dates as MemberActivity records.
                'Member Activity Records have a lookup table MemberActivity Tpe with
                'integer ActivityTypeID that corresponds to the ActivityType strings

                If mobj_ConversionGateway.IsValidDate(SourceRow("joined")) Then
                    ' Create member activity record for "Join" of type ActivityTypeID  = 1
                    If SourceRow("joined") > CDate("01/01/1900") Then
                        ' A join date must pass IsValidDate and be after 1 Jan 1900 to record a
                        ' Join activity (type 1); a member then gets that date as MemberSince,
                        ' while a member with a missing or earlier join date still gets a member
                        ' row dated 1/1/1900.
                        AddMemberActivity(DestRow.ProfileId, "Join", SourceRow("joined"), 1, "Initial Member Signup")
                        If DestRow.Member = True Then
                            AddMember(DestRow.ProfileId, SourceRow("joined"))
                        End If
                    Else
                        If DestRow.Member = True Then
                            AddMember(DestRow.ProfileId, CDate("1/1/1900"))
                        End If

                    End If
                Else
                    If DestRow.Member = True Then
                        AddMember(DestRow.ProfileId, CDate("1/1/1900"))
                    End If
                End If

                ' A billing row is made only when anndues, with null read as 0, is above zero.
                If mobj_ConversionGateway.IFNull(SourceRow("anndues"), 0) > 0 Then
                    AddBilling(DestRow.ProfileId, SourceRow, DestRow.Member)
                End If

                ' Invoices are converted for every organization, member or not.
                AddTransactions(SourceRow)

                ' Create member activity record for "Drop" of type ActivityTypeID = 3
                If mobj_ConversionGateway.IsValidDate(SourceRow("dropped")) Then
                    ' A Drop activity (type 3) carries the source drop reason as its description.
                    If SourceRow("dropped") > CDate("01/01/1900") Then
                        AddMemberActivity(DestRow.ProfileId, "Drop", SourceRow("dropped"), 3, SourceRow("dropreason").ToString.Trim)
                    End If
                End If

                ' Date Established activities (type 8) are kept only for dates after 1/1/1901.
                If mobj_ConversionGateway.IsValidDate(SourceRow("dateestablished")) Then
                    ' Create member activity record for "Date Established" of type ActivityTypeID = 8
                    If SourceRow("dateestablished") > "1/1/1901" Then
                        AddMemberActivity(DestRow.ProfileId, "Date Established", SourceRow("dateestablished"), 8, "Company Began Operations")
                    End If
                End If


                dsType = New DataTable
                ' Looks up the row's usccid code and adds "id2 - desc" as an affiliation when
                ' either part has text.
                mobj_SourceDataAdapter.SelectCommand.CommandText = "select id, id2, desc from uscc where id = " & SourceRow("usccid").ToString.Trim
                mobj_SourceDataAdapter.Fill(dsType)

                For Each rowType In dsType.Rows
                    If rowType("id2").ToString.Trim <> "" Or rowType("desc").ToString.Trim <> "" Then
                        MapAffPro(DestRow.ProfileId, rowType("id2").ToString.Trim & " - " & rowType("desc").ToString.Trim, 0)
                    End If
                Next

                Dim dsType2 As DataTable = New DataTable
                ' Same for the first NAICS code, with "NAICS - " prefixed so these codes stay
                ' apart from the uscc ones.
                mobj_SourceDataAdapter.SelectCommand.CommandText = "select id, id2, desc from naics where id = " & SourceRow("naicsid1").ToString.Trim
                mobj_SourceDataAdapter.Fill(dsType2)

                For Each rowType In dsType2.Rows
                    If rowType("id2").ToString.Trim <> "" Or rowType("desc").ToString.Trim <> "" Then
                        MapAffPro(DestRow.ProfileId, "NAICS" & " - " & rowType("id2").ToString.Trim & " - " & rowType("desc").ToString.Trim, 0)
                    End If
                Next
            Else

                ' Individual path: the rep row carries the person's data while SourceRow still
                ' holds the organization.
                mobj_Message.AddMessage("IND " & IndivSourceRow("id").ToString.Trim & " " & IndivSourceRow("lname").ToString.Trim, StatusMessage.MessageType.Message)
                'map indiv table
                DestRow.ProfileId = mint_RepID
                ' UC1 keeps the source rep id so the converted individual can be traced back.
                DestRow.UC1 = IndivSourceRow("id").ToString.Trim
                ' Prefix and suffix are cut to 20 characters; ASF is built as "Last, First".
                DestRow.Prefix = Left(IndivSourceRow("prefix").ToString.Trim, 20)
                DestRow.FirstName = IndivSourceRow("fname").ToString.Trim
                DestRow.LastName = IndivSourceRow("lname").ToString.Trim
                DestRow.ASF = IndivSourceRow("lname").ToString.Trim & ", " & IndivSourceRow("fname").ToString.Trim
                DestRow.Suffix = Left(IndivSourceRow("suffix").ToString.Trim, 20)
                DestRow.Title = IndivSourceRow("title").ToString.Trim

                'Map Billing Address w/ ATTN if billrep is this person
                If SourceRow("billrep").ToString.Trim = IndivSourceRow("id") And Val(IndivSourceRow("wiaddrid").ToString.Trim) > 0 And Val(IndivSourceRow("wiaddrid").ToString.Trim) = Val(IndivSourceRow("maddid").ToString.Trim) Then
                    MapAddress("Billing", DestRow.ProfileId, "select * from addr where addr.id = " & IndivSourceRow("wiaddrid").ToString.Trim)

                End If

                ' Add Address from INDIV record

                If Not CBool(IndivSourceRow("alladdr")) And IndivSourceRow("alladdrid") = -1 Then


                    ' With alladdr False and alladdrid -1 the rep has its own addresses: a
                    ' positive hmaddrid adds a Home address, and the primary address comes from
                    ' maddid.
                    If Val(IndivSourceRow("hmaddrid").ToString.Trim) > 0 Then
                        MapAddress("Home", DestRow.ProfileId, "select * from addr where addr.id = " & IndivSourceRow("hmaddrid").ToString.Trim)
                    End If

                    MapPrimaryAddress(DestRow, IndivSourceRow, False)
                Else
                    ' blnOrganization is False on this path, so both branches reach
                    ' MapPrimaryAddress's individual lookups; inside it, alladdr chooses between
                    ' alladdrid and maddid.
                    MapPrimaryAddress(DestRow, IndivSourceRow, blnOrganization)
                End If


                ' Inherit address from Organization record
                If IndivSourceRow("maddid").ToString.Trim = SourceRow("addrid").ToString.Trim Then
                    ' When the rep's main address id equals the organization's address id, the
                    ' profile inherits its address from the organization.
                    DestRow.InheritAddressFrom = CInt(SourceRow("id"))
                End If

                If IndivSourceRow("p1addid").ToString.Trim = SourceRow("addrid").ToString.Trim Then
                    ' Likewise the phone is inherited when the rep's first phone address id equals
                    ' the organization's address id.
                    DestRow.InheritPhoneFrom = CInt(SourceRow("id"))
                End If

                ' Rep notes go into ProfileNotes under the rep id.
                If IndivSourceRow("notes").ToString.Trim <> "" Then
                    Dim DestNoteRow As dsProfileNotes.ProfileNotesRow
                    DestNoteRow = mobj_DestTable_ProfileNotes.NewProfileNotesRow
                    DestNoteRow.ProfileID = mint_RepID
                    DestNoteRow.Notes = IndivSourceRow("notes").ToString.Trim
                    mobj_DestTable_ProfileNotes.Rows.Add(DestNoteRow)
                End If


            End If
            ' Shared by both paths: the default phone is Work and both timestamps are the run
            ' time.
            DestRow.PhoneDefault = "Work"
            DestRow.DateCreated = System.DateTime.Now
            DestRow.DateChanged = System.DateTime.Now

            ' Relations are built only for individuals with a rep row.
            If DestRow.OrgInd = False And Not IndivSourceRow Is Nothing Then
                Dim RelRow As dsProfileRelations.ProfileRelationsRow
                RelRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow()
                Dim RelRow2 As dsProfileRelations.ProfileRelationsRow
                RelRow2 = mobj_DestTable_ProfileRelations.NewProfileRelationsRow

                ' RelRow points from the organization to the person.
                RelRow.ProfileID = CInt(SourceRow("ID").ToString.Trim)
                RelRow.RelProfileID = mint_RepID
                ' Status "L" marks a former relation, with types 3/4 and no communication;
                ' otherwise Employer/Employee types 1/2 with communication. strReprStat is a
                ' joined list, so each test finds its letter anywhere, e.g. "L,P" takes the former
                ' types and then P sets MainContact and turns communication back on.
                If strReprStat.Contains("L") Then
                    RelRow.RelationTypeID = 3
                    RelRow.RelationType = "Former Employer"
                    RelRow.InvRelationType = "Former Employee"
                    RelRow.InvRelationTypeID = 4

                    RelRow.ReceivesCommunication = False
                Else
                    RelRow.RelationTypeID = 1
                    RelRow.RelationType = "Employer"
                    RelRow.InvRelationType = "Employee"
                    RelRow.InvRelationTypeID = 2
                    RelRow.ReceivesCommunication = True

                End If

                ' Title comes from the profile row just filled, that is, the rep's title.
                RelRow.Title = DestRow("title").ToString.Trim
                RelRow.DateCreated = System.DateTime.Now
                RelRow.DateChanged = System.DateTime.Now

                If strReprStat.Contains("P") Then
                    RelRow.MainContact = True
                    RelRow.ReceivesCommunication = True
                End If

                ' M turns communication on and also tags the person with "Receives Mail".
                If strReprStat.Contains("M") Then
                    RelRow.ReceivesCommunication = True
                    MapAffPro(DestRow.ProfileId, "Receives Mail", 0)
                End If


                mobj_DestTable_ProfileRelations.Rows.Add(RelRow)
                ' RelRow2 mirrors RelRow from the person's side, swapping the profile ids and the
                ' forward and inverse types, e.g. Employee (2) pointing back to Employer (1);
                ' title, main contact and communication are set only on RelRow.
                RelRow2.ProfileID = RelRow.RelProfileID
                RelRow2.RelProfileID = RelRow.ProfileID
                RelRow2.RelationTypeID = RelRow.InvRelationTypeID
                RelRow2.InvRelationTypeID = RelRow.RelationTypeID
                RelRow2.RelationType = RelRow.InvRelationType
                RelRow2.InvRelationType = RelRow.RelationType
                RelRow2.DateCreated = System.DateTime.Now
                RelRow2.DateChanged = System.DateTime.Now
                mobj_DestTable_ProfileRelations.Rows.Add(RelRow2)

                'Map directory flag to an AffPro from the individual record
                If strReprStat.Contains("D") Then
                    ' D, E, C and S each add one affiliation code to the person.
                    MapAffPro(DestRow.ProfileId, "List in Directory", 0)
                End If

                If strReprStat.Contains("E") Then
                    MapAffPro(DestRow.ProfileId, "On Mass E-mail List", 0)
                End If

                If strReprStat.Contains("C") Then
                    MapAffPro(DestRow.ProfileId, "Committee Member", 0)
                End If

                If strReprStat.Contains("S") Then
                    MapAffPro(DestRow.ProfileId, "Secondary Contact", 0)
                End If

            End If

            ' Only individuals advance the counter, after every row that uses mint_RepID for this
            ' rep has been made.
            If DestRow.OrgInd = False Then
                mint_ProfileAutoNumber = mint_ProfileAutoNumber + 1
            End If

            Return DestRow
        Catch ex As Exception
            ' Any failure is rethrown as a new exception whose message is the innermost
            ' exception's full text.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Builds one dues billing row for an organization with annual dues; bolMember False marks the
    ''' billing inactive.
    ''' </summary>
    Private Sub AddBilling(intProfileID As Integer, SourceRow As DataRow, bolMember As Boolean)
        Try

            Dim DestRow As dsBilling.BillingRow
            DestRow = mobj_DestTable_Billing.NewBillingRow()

            DestRow.ProfileID = intProfileID
            ' AnchorMonth takes billannv when above zero, otherwise month 1; the anchor day is
            ' always 1, and the starting year is the year the conversion runs.
            DestRow.AnchorMonth = CInt(IIf(mobj_ConversionGateway.IFNull(SourceRow("billannv"), 0) > 0, CInt(SourceRow("billannv")), 1))
            DestRow.AnchorDay = 1
            DestRow.StartingYear = CDate(System.DateTime.Now).Year
            ' Every billing row points to item 1 named "Dues Revenue".
            DestRow.ItemNum = 1    'Default to the Dues Revenue Item
            DestRow.RevenueItem = "Dues Revenue"
            DestRow.Quantity = 1
            DestRow.Inactive = Not bolMember


            'Add Billing cycle which is every X months

            If IIf(IsDBNull(SourceRow("billfreq")), 0, Val(SourceRow("billfreq"))) > 0 Then
                ' A billfreq of 1 reads "Every Month"; any other positive value N reads "Every N
                ' Months", e.g. 3 gives "Every 3 Months".
                If Val(SourceRow("billfreq")) = 1 Then
                    DestRow.BillingCycle = "Every Month"
                Else
                    DestRow.BillingCycle = "Every " & CStr(SourceRow("billfreq")) & " Months"
                End If
            End If

            ' Attention field from the billing rep
            If Val(SourceRow("billrep")) > 0 Then
                Dim dsRepr As DataTable = New DataTable
                Dim drowRepr As DataRow
                ' The billing rep's name fills Attention; if the query returns several rows, the
                ' last one wins.
                mobj_SourceDataAdapter.SelectCommand.CommandText = "select fname, lname from rep where id = " & SourceRow("billrep")
                mobj_SourceDataAdapter.Fill(dsRepr)

                For Each drowRepr In dsRepr.Rows
                    DestRow.Attention = drowRepr("fname").ToString.Trim & " " & drowRepr("lname").ToString.Trim
                Next
            End If

            DestRow.DateCreated = System.DateTime.Now
            DestRow.DateChanged = System.DateTime.Now
            DestRow.ChangedBy = "wc conversion"
            ' A null anndues becomes Val("") = 0.
            DestRow.YearlyAmount = Val(IIf(IsDBNull(SourceRow("anndues")), "", SourceRow("anndues")))

            If Not IsDBNull(SourceRow("billfreq")) Then
                ' billfreq 6, 3 and 1 divide the yearly amount by 2, 4 and 12, rounded to cents,
                ' e.g. 1200 with billfreq 3 gives 300; any other value, such as 12, bills the
                ' whole yearly amount each cycle.
                Select Case SourceRow("billfreq").ToString.Trim
                    Case "6"
                        DestRow.AmountPerCycle = System.Math.Round(DestRow.YearlyAmount / 2, 2)
                    Case "3"
                        DestRow.AmountPerCycle = System.Math.Round(DestRow.YearlyAmount / 4, 2)
                    Case "1"
                        DestRow.AmountPerCycle = System.Math.Round(DestRow.YearlyAmount / 12, 2)
                    Case Else
                        DestRow.AmountPerCycle = DestRow.YearlyAmount
                End Select
            End If

            ' UnitPrice equals the per-cycle amount, since quantity is 1.
            DestRow.UnitPrice = DestRow.AmountPerCycle

            mobj_DestTable_Billing.Rows.Add(DestRow)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one member row with the given MemberSince date; called only for organizations whose
    ''' status set Member True.
    ''' </summary>
    Private Sub AddMember(intProfileID As Integer, dteMemberSince As Date)
        Try
            Dim rowMember As dsMember.MemberRow
            rowMember = mobj_DestTable_Member.NewMemberRow()
            rowMember.ProfileID = intProfileID
            rowMember.MemberSince = dteMemberSince
            rowMember.DateCreated = System.DateTime.Now
            rowMember.DateChanged = System.DateTime.Now
            mobj_DestTable_Member.Rows.Add(rowMember)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fills address, phones, email and website on a profile row. An organization reads the 'P'
    ''' address row at addrid and takes all phones, email and website from it. An individual reads
    ''' the address at alladdrid or maddid, then one separate address row each for work phone, home
    ''' phone, fax and email, and its website stays blank.
    ''' </summary>
    Private Sub MapPrimaryAddress(DestRow As dsProfile.ProfileRow, SourceRow As DataRow, Optional blnOrganization As Boolean = True)
        Dim objTable As DataTable = New DataTable
        Dim rowAddr As DataRow
        Dim strPhoneWork, strPhoneHome, strPhoneFax As String
        Dim objTable2 As DataTable = New DataTable
        Dim objTable3 As DataTable = New DataTable
        Dim objTable4 As DataTable = New DataTable
        Dim objTable5 As DataTable = New DataTable

        strPhoneWork = ""
        strPhoneHome = ""
        strPhoneFax = ""
        Dim strEmail As String = ""
        Dim strURL As String = ""
        Dim strPhoneOther As String = ""


        'Setup up Billing Address

        If blnOrganization = True Then
            'Primary phone is the first phone number, other phone is the second phone number,
            ' fax is the fax number of the primary address record

            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from addr where id = " & SourceRow("addrid") & " and type = 'P'"
            mobj_SourceDataAdapter.Fill(objTable)
            ' Without a matching primary address nothing is set from it, and the phone variables
            ' stay blank.
            If objTable.Rows.Count > 0 Then
                rowAddr = objTable.Rows(0)

                If rowAddr("line1").ToString.Trim <> "" Then
                    'Try to detect P.O. Box in line1 and if the address is in line2, then make line2 the Address 1 field
                    If (rowAddr("line1").ToString.Trim.StartsWith("PO") Or rowAddr("line1").ToString.Trim.StartsWith("P O ") Or rowAddr("line1").ToString.Trim.StartsWith("P.O.")) And rowAddr("line2").ToString.Trim <> "" Then
                        ' If line1 starts with "PO", "P O " or "P.O." and line2 has text, line2
                        ' becomes Address1 and the box goes to a separate Mailing address, e.g.
                        ' line1 "P.O. Box 12" with line2 "100 Main St" gives Address1 "100 Main
                        ' St" plus a Mailing row "P.O. Box 12".
                        DestRow.Address1 = rowAddr("line2").ToString.Trim
                        DestRow.Address2 = ""
                        MapMailingPOBOX(DestRow.ProfileId, rowAddr, 1)
                    Else
                        DestRow.Address1 = rowAddr("line1").ToString.Trim

                        ' A box found in line2 instead goes to a Mailing address built from line2,
                        ' leaving Address2 blank.
                        If rowAddr("line2").ToString.Trim.StartsWith("PO") Or rowAddr("line2").ToString.Trim.StartsWith("P O ") Or rowAddr("line2").ToString.Trim.StartsWith("P.O.") Then
                            DestRow.Address2 = ""
                            MapMailingPOBOX(DestRow.ProfileId, rowAddr, 2)
                        Else
                            DestRow.Address2 = rowAddr("line2").ToString.Trim
                        End If

                    End If


                Else
                    ' With a blank line1, line2 becomes Address1 and Address2 is not touched.
                    DestRow.Address1 = rowAddr("line2").ToString.Trim
                End If

                DestRow.City = rowAddr("city").ToString.Trim
                DestRow.State = rowAddr("state").ToString.Trim
                ' Zip keeps the first five characters and the extension starts at the seventh,
                ' which fits a value like "43215-1234" giving Zip "43215" and ZipExt "1234";
                ' values shorter than five clear both.
                If Len(rowAddr("zip").ToString.Trim) >= 5 Then
                    DestRow.Zip = rowAddr("zip").ToString.Trim.Substring(0, 5)
                    If Len(rowAddr("zip").ToString.Trim) > 6 Then
                        DestRow.ZipExt = rowAddr("zip").ToString.Trim.Substring(6)
                    Else
                        DestRow.ZipExt = ""
                    End If
                Else
                    DestRow.Zip = ""
                    DestRow.ZipExt = ""
                End If

                ' Set phones, email and website for Org
                strPhoneWork = FormatPhone(rowAddr("AC1").ToString.Trim & rowAddr("Phone1").ToString.Trim)
                strPhoneHome = FormatPhone(rowAddr("AC2").ToString.Trim & rowAddr("Phone2").ToString.Trim)
                strPhoneFax = FormatPhone(rowAddr("FaxAC").ToString.Trim & rowAddr("Fax").ToString.Trim)
                strEmail = rowAddr("Email").ToString.Trim
                strURL = rowAddr("WebAddr").ToString.Trim

            End If

        Else  ' Process Individual Address Records
            ' A rep flagged alladdr uses the address at alladdrid; otherwise the one at maddid.
            If CBool(SourceRow("alladdr")) = True Then
                mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from addr where ID = " & SourceRow("alladdrid").ToString.Trim

            Else
                mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from addr where ID = " & CStr(SourceRow("maddid"))

            End If

            mobj_SourceDataAdapter.Fill(objTable)

            If objTable.Rows.Count > 0 Then
                ' Only one record with the ID should exist.
                rowAddr = objTable.Rows(0)

                ' Applies the same box detection, line swap and zip split as the organization
                ' branch to the rep's address.
                If rowAddr("line1").ToString.Trim <> "" Then
                    'Try to detect P.O. Box in line1 and if the address is in line2, then make line2 the Address 1 field
                    If (rowAddr("line1").ToString.Trim.StartsWith("PO") Or rowAddr("line1").ToString.Trim.StartsWith("P O ") Or rowAddr("line1").ToString.Trim.StartsWith("P.O.")) And rowAddr("line2").ToString.Trim <> "" Then
                        DestRow.Address1 = rowAddr("line2").ToString.Trim
                        DestRow.Address2 = ""
                        MapMailingPOBOX(DestRow.ProfileId, rowAddr, 1)
                    Else
                        DestRow.Address1 = rowAddr("line1").ToString.Trim

                        If rowAddr("line2").ToString.Trim.StartsWith("PO") Or rowAddr("line2").ToString.Trim.StartsWith("P O ") Or rowAddr("line2").ToString.Trim.StartsWith("P.O.") Then
                            DestRow.Address2 = ""
                            MapMailingPOBOX(DestRow.ProfileId, rowAddr, 2)
                        Else
                            DestRow.Address2 = rowAddr("line2").ToString.Trim
                        End If

                    End If


                Else
                    DestRow.Address1 = rowAddr("line2").ToString.Trim
                End If

                DestRow.City = rowAddr("city").ToString.Trim
                DestRow.State = rowAddr("state").ToString.Trim
                If Len(rowAddr("zip").ToString.Trim) >= 5 Then
                    DestRow.Zip = rowAddr("zip").ToString.Trim.Substring(0, 5)
                    If Len(rowAddr("zip").ToString.Trim) > 6 Then
                        DestRow.ZipExt = rowAddr("zip").ToString.Trim.Substring(6)
                    Else
                        DestRow.ZipExt = ""
                    End If
                Else
                    DestRow.Zip = ""
                    DestRow.ZipExt = ""
                End If

            End If


            ' Query the additional phone, fax and email address records in ADDR
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from addr where id = " & SourceRow("p1addid")

            ' Each phone, fax and email comes from its own address row, picked by p1addid,
            ' p2addid, FAddID and eaddid; a missing row leaves that value blank.
            mobj_SourceDataAdapter.Fill(objTable2)
            If objTable2.Rows.Count > 0 Then
                strPhoneWork = FormatPhone(objTable2.Rows(0)("ac1").ToString.Trim & objTable2.Rows(0)("phone1").ToString.Trim)
            End If

            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from addr where id = " & SourceRow("p2addid")

            mobj_SourceDataAdapter.Fill(objTable3)
            If objTable3.Rows.Count > 0 Then
                ' The home phone uses the ac2/phone2 columns of the row named by p2addid.
                strPhoneHome = FormatPhone(objTable3.Rows(0)("ac2").ToString.Trim & objTable3.Rows(0)("phone2").ToString.Trim)
            End If

            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from addr where id = " & SourceRow("FAddID")

            mobj_SourceDataAdapter.Fill(objTable4)
            If objTable4.Rows.Count > 0 Then
                strPhoneFax = FormatPhone(objTable4.Rows(0)("faxac").ToString.Trim & objTable4.Rows(0)("fax").ToString.Trim)
            End If

            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from addr where id = " & CStr(SourceRow("eaddid"))

            mobj_SourceDataAdapter.Fill(objTable5)
            If objTable5.Rows.Count > 0 Then
                strEmail = objTable5.Rows(0)("email").ToString.Trim

            End If

        End If

        'Phone numbers are always placed in Work
        If Len(strPhoneWork) > 5 Then
            ' After formatting, values of five characters or fewer are treated as empty, e.g. a
            ' bare "555" is dropped while "(XXX) 555-1234" is kept.
            strPhoneWork = strPhoneWork
        Else
            strPhoneWork = ""
        End If

        If Len(strPhoneHome) > 5 Then
            strPhoneHome = strPhoneHome
        Else
            strPhoneHome = ""
        End If
        If Len(strPhoneOther) > 5 Then
            strPhoneOther = strPhoneOther
        Else
            strPhoneOther = ""
        End If
        If Len(strPhoneFax) > 5 Then
            strPhoneFax = strPhoneFax

        Else
            strPhoneFax = ""
        End If

        ' Set phones, email and website in profile
        DestRow.WorkPhone = strPhoneWork

        ' HomePhone prefers strPhoneOther when it has text, otherwise the home number.
        If strPhoneOther <> "" Then
            DestRow.HomePhone = strPhoneOther
        Else
            DestRow.HomePhone = strPhoneHome
        End If

        DestRow.Fax = strPhoneFax
        DestRow.Email = strEmail
        DestRow.Website = strURL
    End Sub

    ''' <summary>
    ''' Links a profile to an affiliation code, adding the code to the affiliation table the first
    ''' time it is seen; every call adds an AffPro row, so two calls for the same profile and code
    ''' give two rows.
    ''' </summary>
    Private Sub MapAffPro(intProfileID As Integer, strAffCode As String, intAffCodeTypeID As Integer)
        Try
            Dim DestAffPro As DsAffPro.AffProRow
            'First make sure that the member type AffCodes are included
            ' in the Affiliation Table
            If marl_Aff.Contains("Member") = False Then
                Dim rowAffMember As dsAffiliation1.AffiliationRow
                rowAffMember = mobj_DestTable_Affiliation.NewAffiliationRow
                rowAffMember.AffCode = "Member"
                rowAffMember.Descr = "Member Profiles"
                mobj_DestTable_Affiliation.Rows.Add(rowAffMember)
                marl_Aff.Add("Member")
            End If

            If marl_Aff.Contains("All") = False Then
                Dim rowAffAll As dsAffiliation1.AffiliationRow
                rowAffAll = mobj_DestTable_Affiliation.NewAffiliationRow
                rowAffAll.AffCode = "All"
                rowAffAll.Descr = "All Profiles"
                mobj_DestTable_Affiliation.Rows.Add(rowAffAll)
                marl_Aff.Add("All")
            End If

            ' Codes are compared upper-cased, so "Receives Mail" and "RECEIVES MAIL" share one
            ' affiliation row, whose text and type id come from the first call.
            If marl_Aff.Contains(strAffCode.ToUpper) = False Then
                Dim rowAffCode As dsAffiliation1.AffiliationRow
                rowAffCode = mobj_DestTable_Affiliation.NewAffiliationRow
                rowAffCode.AffCode = strAffCode
                rowAffCode.Descr = strAffCode
                rowAffCode.AffCodeTypeID = intAffCodeTypeID
                mobj_DestTable_Affiliation.Rows.Add(rowAffCode)
                marl_Aff.Add(strAffCode.ToUpper)
            End If

            DestAffPro = mobj_DestTable_AffPro.NewAffProRow
            DestAffPro.AffCode = strAffCode
            DestAffPro.ProfileID = intProfileID


            mobj_DestTable_AffPro.Rows.Add(DestAffPro)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Collects the status_code of every row whose id equals intID, joined with commas in row
    ''' order; a null code adds an empty entry, and no match returns "".
    ''' </summary>
    Private Function GetStatusCode(SourceTable_REPR As DataTable, ByVal intID As String) As String
        Dim row As DataRow
        Dim statusCode As String = ""

        For Each row In SourceTable_REPR.Rows
            ' The trimmed id text is compared with the id column through late-bound equality.
            If intID = row("id") Then
                If statusCode.Trim = "" Then
                    statusCode = row("status_code").ToString.Trim
                Else
                    statusCode = statusCode & "," & row("status_code").ToString.Trim
                End If

            End If
        Next

        Return statusCode
    End Function

    ''' <summary>
    ''' Turns each business category row into a listing category numbered from 1 in id2 order,
    ''' keeping the source id in OtherCode1 so GetCategoryID can map source ids to new ones, then
    ''' writes the categories at once.
    ''' </summary>
    Private Sub AddListingCategory()

        Try
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from bus order by id2"
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_ListingCategory)
            Dim intCategoryID As Integer = 1

            For Each Drow As DataRow In mobj_SourceTable_ListingCategory.Rows
                ' Rows with a blank id are skipped without taking a number.
                If Drow("ID").ToString.Trim <> "" Then
                    Dim DestRow As dsListingCategory.ListingCategoryRow
                    DestRow = mobj_DestTable_ListingCategory.NewListingCategoryRow
                    DestRow.CategoryID = intCategoryID
                    DestRow.Category = Drow("desc").ToString.Trim
                    DestRow.Descr = Drow("desc").ToString.Trim
                    DestRow.DateChanged = System.DateTime.Now
                    DestRow.DateCreated = System.DateTime.Now
                    DestRow.ChangedBy = "wc conversion"
                    DestRow.OtherCode1 = Drow("id").ToString.Trim
                    mobj_DestTable_ListingCategory.Rows.Add(DestRow)
                    'Increment AutoID number
                    intCategoryID = intCategoryID + 1
                End If
            Next

            mobj_ConversionGateway.PopulateListingCategoryTable(mobj_DestTable_ListingCategory, True, True, True, Nothing)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds up to five listings per organization from busid1 to busid5, the first marked primary,
    ''' and writes them in one gateway call; uses the same status exclusion as the profile query but
    ''' without the 'XX' clause.
    ''' </summary>
    Public Sub AddListing()
        Try
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select mem.*, stat.id2 from mem, stat where mem.statid = stat.id and mem.id > 1 and stat.id2 not in (" & mstr_StatusCodesNottoConvert & ") order by mem.id"
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_Listing)

            Dim strBusDesc As String = ""

            For Each Drow As DataRow In mobj_SourceTable_Listing.Rows


                ' The one busdesc text is shared by every listing of the organization.
                strBusDesc = Drow("busdesc")
                Dim bolActive As Boolean = False
                ' Only status D makes the listings inactive; every other passing status makes them
                ' active.
                Select Case Drow("id2").ToString.Trim
                    Case "D"
                        bolActive = False
                    Case Else
                        bolActive = True
                End Select

                ' A positive busid adds a listing; a category id not among the converted
                ' categories gives CategoryID 0.
                If Val(Drow("busid1").ToString.Trim) > 0 Then
                    Dim DestRow As dsListing.ListingRow
                    DestRow = mobj_DestTable_Listing.NewListingRow
                    DestRow.CategoryID = GetCategoryID(Drow("busid1").ToString.Trim)
                    DestRow.ProfileID = CInt(Drow("id"))
                    DestRow.Descr = strBusDesc
                    DestRow.ListingPrefix = "ZZ"
                    DestRow.PrimaryListing = True
                    DestRow.WebListing = True
                    DestRow.PrintListing = True
                    DestRow.Active = bolActive
                    DestRow.ChangedBy = "wc conversion"
                    DestRow.DateCreated = System.DateTime.Now
                    DestRow.DateChanged = System.DateTime.Now
                    mobj_DestTable_Listing.Rows.Add(DestRow)
                End If

                ' The secondary listings differ from the first only in PrimaryListing being False.
                If Val(Drow("busid2").ToString.Trim) > 0 Then
                    Dim DestRow2 As dsListing.ListingRow
                    DestRow2 = mobj_DestTable_Listing.NewListingRow
                    DestRow2.CategoryID = GetCategoryID(Drow("busid2").ToString.Trim)
                    DestRow2.ProfileID = CInt(Drow("id"))
                    DestRow2.Descr = strBusDesc
                    DestRow2.ListingPrefix = "ZZ"
                    DestRow2.PrimaryListing = False
                    DestRow2.WebListing = True
                    DestRow2.PrintListing = True
                    DestRow2.Active = bolActive
                    DestRow2.ChangedBy = "wc conversion"
                    DestRow2.DateCreated = System.DateTime.Now
                    DestRow2.DateChanged = System.DateTime.Now
                    mobj_DestTable_Listing.Rows.Add(DestRow2)
                End If
                If Val(Drow("busid3").ToString.Trim) > 0 Then
                    Dim DestRow3 As dsListing.ListingRow
                    DestRow3 = mobj_DestTable_Listing.NewListingRow
                    DestRow3.CategoryID = GetCategoryID(Drow("busid3").ToString.Trim)
                    DestRow3.ProfileID = CInt(Drow("id"))
                    DestRow3.Descr = strBusDesc
                    DestRow3.ListingPrefix = "ZZ"
                    DestRow3.PrimaryListing = False
                    DestRow3.WebListing = True
                    DestRow3.PrintListing = True
                    DestRow3.Active = bolActive
                    DestRow3.ChangedBy = "wc conversion"
                    DestRow3.DateCreated = System.DateTime.Now
                    DestRow3.DateChanged = System.DateTime.Now
                    mobj_DestTable_Listing.Rows.Add(DestRow3)
                End If

                If Val(Drow("busid4").ToString.Trim) > 0 Then
                    Dim DestRow4 As dsListing.ListingRow
                    DestRow4 = mobj_DestTable_Listing.NewListingRow
                    DestRow4.CategoryID = GetCategoryID(Drow("busid4").ToString.Trim)
                    DestRow4.ProfileID = CInt(Drow("id"))
                    DestRow4.Descr = strBusDesc
                    DestRow4.ListingPrefix = "ZZ"
                    DestRow4.PrimaryListing = False
                    DestRow4.WebListing = True
                    DestRow4.PrintListing = True
                    DestRow4.Active = bolActive
                    DestRow4.ChangedBy = "wc conversion"
                    DestRow4.DateCreated = System.DateTime.Now
                    DestRow4.DateChanged = System.DateTime.Now
                    mobj_DestTable_Listing.Rows.Add(DestRow4)
                End If

                If Val(Drow("busid5").ToString.Trim) > 0 Then
                    Dim DestRow5 As dsListing.ListingRow
                    DestRow5 = mobj_DestTable_Listing.NewListingRow
                    DestRow5.CategoryID = GetCategoryID(Drow("busid5").ToString.Trim)
                    DestRow5.ProfileID = CInt(Drow("id"))
                    DestRow5.Descr = strBusDesc
                    DestRow5.ListingPrefix = "ZZ"
                    DestRow5.PrimaryListing = False
                    DestRow5.WebListing = True
                    DestRow5.PrintListing = True
                    DestRow5.Active = bolActive
                    DestRow5.ChangedBy = "wc conversion"
                    DestRow5.DateCreated = System.DateTime.Now
                    DestRow5.DateChanged = System.DateTime.Now
                    mobj_DestTable_Listing.Rows.Add(DestRow5)
                End If

            Next

            mobj_ConversionGateway.PopulateListingTable(mobj_DestTable_Listing, True, False, Nothing)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Linear search of the converted categories by OtherCode1; returns the first match's
    ''' CategoryID, or 0 when none matches, so AddListingCategory must have run.
    ''' </summary>
    Private Function GetCategoryID(ByVal ID As String) As Integer
        Dim intAutoNumber As Integer = 0
        For intRow As Integer = 0 To mobj_DestTable_ListingCategory.Rows.Count - 1
            If mobj_DestTable_ListingCategory.Rows(intRow)("othercode1").ToString.Trim = ID.Trim Then
                intAutoNumber = CInt(mobj_DestTable_ListingCategory.Rows(intRow)("categoryid"))
                Exit For
            End If
        Next

        Return intAutoNumber

    End Function

    ''' <summary>
    ''' Adds one member activity row; callers pass the type id and name together, e.g. 1 "Join", 3
    ''' "Drop", 8 "Date Established".
    ''' </summary>
    Private Sub AddMemberActivity(intProfileID As Integer, strActivityType As String, dteActivityDate As Date, intActivityTypeID As Integer, strDescr As String)
        Dim row As dsMemberActivity.MemberActivityRow
        row = mobj_DestTable_MemberActivity.NewMemberActivityRow
        row.ProfileID = intProfileID
        row.ActivityTypeID = intActivityTypeID
        row.ActivityType = strActivityType
        row.ActivityDate = dteActivityDate
        row.Descr = strDescr
        row.DateChanged = System.DateTime.Now
        row.DateCreated = System.DateTime.Now
        row.ChangedBy = "wc conversion"
        mobj_DestTable_MemberActivity.Rows.Add(row)
    End Sub

    ''' <summary>
    ''' Adds each organization's group names as affiliation codes; rows with a blank company, a
    ''' non-positive id or a blank group name are skipped.
    ''' </summary>
    Private Sub AddAffill()
        Dim DTable As DataTable = New DataTable
        ' Joins members to groups through mgrpmem, one row per membership; mem.id 1 is left out,
        ' as in the other organization queries.
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select mem.*, mgrp.name from mem, mgrpmem, mgrp where mgrpmem.memid = mem.id and mgrpmem.mgrpid = mgrp.id and mem.id <> 1 order by mem.id"
        mobj_SourceDataAdapter.Fill(DTable)

        For Each Drow As DataRow In DTable.Rows
            If mobj_ConversionGateway.IFNull(Drow("company"), "").ToString.Trim <> "" Then
                If CInt(Drow("id").ToString.Trim) > 0 Then
                    If Drow("name").ToString.Trim <> "" Then
                        MapAffPro(Drow("ID"), Drow("name").ToString.Trim, 0)
                    End If
                End If
            End If
        Next
    End Sub


    ''' <summary>
    ''' Runs the given SQL and turns its first row into one ProfileAddress of the named type; no
    ''' row, or a blank line1, adds nothing.
    ''' </summary>
    Private Sub MapAddress(strAddressType As String, intProfileID As Integer, strAddSQL As String)
        Dim objTable As DataTable = New DataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = strAddSQL
        mobj_SourceDataAdapter.Fill(objTable)

        If objTable.Rows.Count > 0 Then
            Dim rowAddr As DataRow
            rowAddr = objTable.Rows(0)
            If rowAddr("line1").ToString.Trim <> "" Then
                Dim destRowAddr As dsProfileAddress.ProfileAddressRow
                destRowAddr = mobj_DestTable_ProfileAddress.NewProfileAddressRow
                destRowAddr.BeginEdit()
                ' Type ids are Billing 4, Home 3, Secondary 6 and Write-In 12, matched
                ' case-insensitively; any other name leaves AddressTypeID unset.
                Select Case strAddressType.ToUpper
                    Case "BILLING"
                        destRowAddr.AddressTypeID = 4
                    Case "HOME"
                        destRowAddr.AddressTypeID = 3
                    Case "SECONDARY"
                        destRowAddr.AddressTypeID = 6
                        'Add Secondary phone
                        If rowAddr("phone1").ToString.Trim <> "" Then
                            ' A Secondary address with a phone1 value also adds a Secondary phone
                            ' row formatted from ac1 and phone1.
                            Dim destRowPhone As dsProfilePhone.ProfilePhoneRow
                            destRowPhone = mobj_DestTable_ProfilePhone.NewProfilePhoneRow
                            destRowPhone.ProfileID = intProfileID
                            destRowPhone.Phone = FormatPhone(rowAddr("ac1").ToString.Trim & rowAddr("phone1").ToString.Trim)
                            destRowPhone.PhoneType = "Secondary"
                            destRowPhone.DateCreated = System.DateTime.Now
                            destRowPhone.DateChanged = System.DateTime.Now
                            mobj_DestTable_ProfilePhone.Rows.Add(destRowPhone)
                        End If
                    Case "WRITE-IN"
                        destRowAddr.AddressTypeID = 12
                End Select


                destRowAddr.Address1 = rowAddr("line1").ToString.Trim
                destRowAddr.Address2 = rowAddr("line2").ToString.Trim
                destRowAddr.AddressType = strAddressType
                destRowAddr.City = rowAddr("city").ToString.Trim
                destRowAddr.Country = ""
                destRowAddr.County = ""
                destRowAddr.DateChanged = System.DateTime.Now
                destRowAddr.DateCreated = System.DateTime.Now
                destRowAddr.Descr = ""
                ' Start and end dates are filled with 1/1/1900, and the address is not the profile
                ' default.
                destRowAddr.EndDate = CDate("1/1/1900")
                destRowAddr.ProfileDefault = False
                destRowAddr.ProfileID = intProfileID
                destRowAddr.StartDate = CDate("1/1/1900")
                destRowAddr.State = rowAddr("state").ToString.Trim
                If Len(rowAddr("zip").ToString.Trim) >= 5 Then
                    destRowAddr.Zip = rowAddr("zip").ToString.Trim.Substring(0, 5)
                    If Len(rowAddr("zip").ToString.Trim) > 6 Then
                        destRowAddr.ZipExt = rowAddr("zip").ToString.Trim.Substring(6)
                    Else
                        destRowAddr.ZipExt = ""
                    End If
                Else
                    destRowAddr.Zip = ""
                    destRowAddr.ZipExt = ""
                End If
                destRowAddr.EndEdit()
                mobj_DestTable_ProfileAddress.Rows.Add(destRowAddr)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a Mailing address (type 2) for a post office box found by MapPrimaryAddress; intUseLine
    ''' 1 takes line1 as Address1 and any other value takes line2, with city, state and zip from the
    ''' same source address.
    ''' </summary>
    Private Sub MapMailingPOBOX(intProfileID As Integer, SourceRow As DataRow, intUseLine As Integer)
        Dim destRowAddr As dsProfileAddress.ProfileAddressRow
        destRowAddr = mobj_DestTable_ProfileAddress.NewProfileAddressRow
        destRowAddr.BeginEdit()

        destRowAddr.AddressTypeID = 2
        destRowAddr.AddressType = "Mailing"
        If intUseLine = 1 Then
            destRowAddr.Address1 = SourceRow("line1").ToString.Trim
        Else
            destRowAddr.Address1 = SourceRow("line2").ToString.Trim
        End If

        destRowAddr.Address2 = ""
        destRowAddr.City = SourceRow("city").ToString.Trim
        destRowAddr.Country = ""
        destRowAddr.County = ""
        destRowAddr.DateChanged = System.DateTime.Now
        destRowAddr.DateCreated = System.DateTime.Now
        destRowAddr.Descr = ""
        destRowAddr.EndDate = CDate("1/1/1900")
        destRowAddr.ProfileDefault = False
        destRowAddr.ProfileID = intProfileID
        destRowAddr.StartDate = CDate("1/1/1900")
        destRowAddr.State = SourceRow("state").ToString.Trim
        If Len(SourceRow("zip").ToString.Trim) >= 5 Then
            destRowAddr.Zip = SourceRow("zip").ToString.Trim.Substring(0, 5)
            If Len(SourceRow("zip").ToString.Trim) > 6 Then
                destRowAddr.ZipExt = SourceRow("zip").ToString.Trim.Substring(6)
            Else
                destRowAddr.ZipExt = ""
            End If
        Else
            destRowAddr.Zip = ""
            destRowAddr.ZipExt = ""
        End If
        destRowAddr.EndEdit()
        mobj_DestTable_ProfileAddress.Rows.Add(destRowAddr)

    End Sub

    ''' <summary>
    ''' Converts one organization's source invoices, with their line items, applied payments and
    ''' write-off adjustments, into fresh per-call tables and writes each non-empty table through
    ''' the gateway before returning.
    ''' </summary>
    Private Sub AddTransactions(SourceRow_Profile As DataRow)
        Dim DestTable_Invoice As dsInvoice.InvoiceDataTable
        Dim DestTable_InvoiceLineItem As dsInvoiceLineItem.InvoiceLineItemDataTable
        Dim DestTable_InvoicePayment As dsInvoicePayments.InvoicePaymentsDataTable
        Dim DestTable_PayementHeader As dsPaymentHeader.PaymentHeaderDataTable
        Dim DestTable_Adjustments As dsAdjustments.AdjustmentsDataTable

        DestTable_Invoice = New dsInvoice.InvoiceDataTable
        DestTable_InvoiceLineItem = New dsInvoiceLineItem.InvoiceLineItemDataTable
        DestTable_InvoicePayment = New dsInvoicePayments.InvoicePaymentsDataTable
        DestTable_PayementHeader = New dsPaymentHeader.PaymentHeaderDataTable
        DestTable_Adjustments = New dsAdjustments.AdjustmentsDataTable
        Dim dsTransactions As DataTable = New DataTable


        ' A/R WrO transactions are not brought over as invoices; they are applied
        ' to the invoice line items as adjustments together with any prepayment items.

        mobj_SourceDataAdapter.SelectCommand.CommandText = "select tran.id as tranid, tran.batchid, tran.reversed, tran.type, tran.date, tran.docid, item.id as itemid, item.dr, item.glacctid, item.slacctid, item.desc, tadd.name as attention, tadd.company as billtoname, tadd.line1 as billtoaddress1, tadd.line2 as billtoaddress2, tadd.city as billtocity, tadd.state as billtostate, tadd.zip as billtozip " &
                                                            "from tran inner join item on tran.id = item.tranid " &
                                                            "left outer join tadd on tran.id = tadd.tranid " &
                                                            "where item.slacctid = " & SourceRow_Profile("id") & " and tran.type = 'A/R Inv' and item.dr > 0 and tran.docid > 0 " &
                                                            "and not(tran.reversed) and tran.date >= date(2000,1,1)"
        ' Source invoices are the A/R Inv debit items posted to this organization's subledger
        ' account, with a document id, not reversed and dated from 2000 on; bill-to fields come
        ' from the optional tadd row.
        mobj_SourceDataAdapter.Fill(dsTransactions)
        Dim intSourceRows As Integer
        intSourceRows = dsTransactions.Rows.Count

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '   Loop through invoice records
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        For Each Drow As DataRow In dsTransactions.Rows
            Dim DestRow As dsInvoice.InvoiceRow
            ' Each document id is converted once per run; later items of the same document, here
            ' or under another profile, are skipped.
            If CInt(Drow("tranid").ToString.Trim) > 0 And marl_InvoiceNum.Contains(Drow("docid").ToString.Trim) = False Then
                marl_InvoiceNum.Add(Drow("docid").ToString.Trim)
                DestRow = DestTable_Invoice.NewInvoiceRow
                Dim decAmountPaid As Decimal = 0
                Dim decInvoice As Decimal = 0
                Dim decWrite_Off As Decimal = 0

                Dim DTable_Payment As DataTable = New DataTable
                ' Payments applied to this invoice item, oldest first; their amounts sum into
                ' decAmountPaid, and their descriptions and dates are collected for the payment
                ' notes.
                mobj_SourceDataAdapter.SelectCommand.CommandText = "select appl.*, item.id, item.desc, tran.id, tran.date from appl, item, tran where appl.itemidfrom = item.id and item.tranid = tran.id and tran.type = 'A/R Pmt' and appl.itemidto = " & Drow("itemid") & " order by tran.date"
                mobj_SourceDataAdapter.Fill(DTable_Payment)
                Dim strPayment_Desc As String = ""
                Dim intRowCount As Integer = 1
                Dim strDateList As String = ""
                Dim intRow As Integer = DTable_Payment.Rows.Count
                Dim rowPayment As DataRow
                Dim ActualPayDate As Date
                For Each rowPayment In DTable_Payment.Rows
                    decAmountPaid = decAmountPaid + rowPayment("amount")
                    ' ActualPayDate ends as the date of the last, latest payment, and every
                    ' payment row of this invoice uses it.
                    ActualPayDate = mobj_ConversionGateway.CheckDate(rowPayment("date"), CDate("1/1/1900"))
                    'If the first description, make it the description for the line item and the actual pay date for the notes
                    If intRowCount = 1 Then
                        strPayment_Desc = rowPayment("desc").ToString.Trim
                        ' The first payment starts the description and the date list; later ones
                        ' are appended after commas, e.g. "Check 101, Check 102".
                        strDateList = "Actual Pay Dates:  " & rowPayment("date")

                    Else
                        'If more than one, treat the first description as the start of a string, and all subsequent ones as separated by commas
                        strPayment_Desc = strPayment_Desc & ", " & rowPayment("desc").ToString.Trim
                        strDateList = strDateList & ", " & rowPayment("date")
                    End If
                    intRowCount = intRowCount + 1
                Next

                Dim strAdjustment_Date As String = ""
                Dim decAdjustmentAmount As Decimal = 0
                Dim decWrite_OffAmount As Decimal = 0
                Dim dteAdjustmentDate As Date = System.DateTime.Now

                Dim DTable_WriteOff As DataTable = New DataTable
                ' Write-offs applied to this item make decAdjustmentAmount negative by their
                ' total; the date of the last row read becomes the adjustment date, and every date
                ' is listed in strAdjustment_Date.
                mobj_SourceDataAdapter.SelectCommand.CommandText = "select appl.*, item.id, tran.id, tran.date from appl, item, tran where appl.itemidfrom = item.id and item.tranid = tran.id and tran.type = 'A/R WrO' and appl.itemidto = " & Drow("itemid")
                mobj_SourceDataAdapter.Fill(DTable_WriteOff)

                intRowCount = DTable_WriteOff.Rows.Count
                For Each rowWrite_Off As DataRow In DTable_WriteOff.Rows
                    decAdjustmentAmount = decAdjustmentAmount - rowWrite_Off("amount")
                    strAdjustment_Date = strAdjustment_Date & rowWrite_Off("date") & " "
                    dteAdjustmentDate = rowWrite_Off("date")


                Next


                Dim DTable_Prepayment As DataTable = New DataTable
                ' Debit items of the same document outside gl account 12 are also subtracted into
                ' the adjustment total, with their item dates.
                mobj_SourceDataAdapter.SelectCommand.CommandText = "select tran.docid, item.id as itemid, item.dr, item.glacctid, item.desc, item.date as itemdate from tran, item where tran.id = item.tranid and tran.type = 'A/R Inv' and item.dr > 0 and item.glacctid <> 12 and tran.docid = " & Drow("docid").ToString.Trim
                mobj_SourceDataAdapter.Fill(DTable_Prepayment)


                For Each rowPrepayment As DataRow In DTable_Prepayment.Rows
                    decAdjustmentAmount = decAdjustmentAmount - rowPrepayment("dr")
                    strAdjustment_Date = strAdjustment_Date & mobj_ConversionGateway.CheckDate(rowPrepayment("itemdate"), CDate("1/1/1900")) & " "
                    dteAdjustmentDate = mobj_ConversionGateway.CheckDate(rowPrepayment("itemdate"), CDate("1/1/1900"))
                Next

                ' The invoice number is the source document id; the due date equals the invoice
                ' date, and CheckDate turns unusable dates into 1/1/1900.
                DestRow.ProfileID = CInt(SourceRow_Profile("id").ToString.Trim)
                DestRow.InvoiceNum = CInt(Drow("docid"))
                DestRow.InvoiceDate = mobj_ConversionGateway.CheckDate(Drow("date"), CDate("1/1/1900"))
                DestRow.ReferenceNum = "CCA TranID " & Drow("tranid").ToString.Trim
                DestRow.Attention = Drow("attention").ToString.Trim
                DestRow.Batch_Creation = mobj_ConversionGateway.IFNull(Drow("batchid"), "").ToString.Trim
                DestRow.Batch_Posting = DestRow.Batch_Creation
                DestRow.BillToName = Drow("billtoname").ToString.Trim
                DestRow.BillToAddress1 = Drow("billtoaddress1").ToString.Trim
                DestRow.BillToAddress2 = Drow("billtoaddress2").ToString.Trim
                DestRow.BillToCity = Drow("billtocity").ToString.Trim
                DestRow.BillToState = Drow("billtostate").ToString.Trim
                If Len(Drow("billtozip").ToString.Trim) >= 5 Then
                    DestRow.BillToZip = Drow("billtozip").ToString.Trim.Substring(0, 5)
                    If Len(Drow("billtozip").ToString.Trim) > 6 Then
                        DestRow.BillToZipExt = Drow("billtozip").ToString.Trim.Substring(6)
                    Else
                        DestRow.BillToZipExt = ""
                    End If
                Else
                    DestRow.BillToZip = ""
                    DestRow.BillToZipExt = ""
                End If
                DestRow.DiscountAmount = 0
                DestRow.DateDue = DestRow.InvoiceDate
                DestRow.DateCreated = System.DateTime.Now
                DestRow.DateChanged = System.DateTime.Now
                DestRow.ChangedBy = "wc conversion"

                Dim DTable_Invoice_LineItem As DataTable = New DataTable
                ' Credit items of the same document become line items, each with its own id from
                ' mint_InvoiceLineItemID.
                mobj_SourceDataAdapter.SelectCommand.CommandText = "select tran.docid, item.id as itemid, item.cr, item.glacctid, item.desc, item.date as itemdate, termbeg, termend from tran, item where tran.id = item.tranid and tran.type = 'A/R Inv' and item.cr > 0 and tran.docid = " & Drow("docid").ToString.Trim
                mobj_SourceDataAdapter.Fill(DTable_Invoice_LineItem)
                Dim intCount As Integer = DTable_Invoice_LineItem.Rows.Count

                For Each rowLineItem As DataRow In DTable_Invoice_LineItem.Rows

                    Dim DestRow_LineItem As dsInvoiceLineItem.InvoiceLineItemRow
                    'CCA does not organize data with subaccounts
                    DestRow_LineItem = DestTable_InvoiceLineItem.NewInvoiceLineItemRow
                    Dim decApplied_Item As Double = 0
                    DestRow_LineItem.LineItemID = mint_InvoiceLineItemID
                    DestRow_LineItem.InvoiceNum = DestRow.InvoiceNum
                    DestRow_LineItem.Batch_Creation = DestRow.Batch_Creation
                    DestRow_LineItem.Descr = rowLineItem("desc").ToString.Trim
                    ' The gl account is matched against revenue item CreditAccount values, so
                    ' AddRevenueItem must have run; an unmatched account gives ItemNum 0.
                    DestRow_LineItem.ItemNum = GetRevenueItemNum(rowLineItem("glacctid"))
                    DestRow_LineItem.Item = "CCA ItemID " & CInt(rowLineItem("itemid"))
                    DestRow_LineItem.Amount = CDbl(rowLineItem("cr"))
                    decApplied_Item = DestRow_LineItem.Amount
                    decInvoice = decInvoice + DestRow_LineItem.Amount
                    DestRow_LineItem.UnitPrice = DestRow_LineItem.Amount
                    DestRow_LineItem.Quantity = 1
                    DestRow_LineItem.ApplyDate = mobj_ConversionGateway.CheckDate(rowLineItem("itemdate"), CDate("1/1/1900"))
                    ' Service period start and end fall back to the apply date when termbeg or
                    ' termend is missing or not after 1/1/1900.
                    DestRow_LineItem.ServicePeriod_StartPeriod = IIf(mobj_ConversionGateway.CheckDate(rowLineItem("termbeg"), CDate("1/1/1900")) > CDate("1/1/1900"), rowLineItem("termbeg"), DestRow_LineItem.ApplyDate)
                    DestRow_LineItem.ServicePeriod_EndPeriod = IIf(mobj_ConversionGateway.CheckDate(rowLineItem("termend"), CDate("1/1/1900")) > CDate("1/1/1900"), rowLineItem("termend"), DestRow_LineItem.ApplyDate)

                    DestRow_LineItem.DateCreated = System.DateTime.Now
                    DestRow_LineItem.DateChanged = System.DateTime.Now
                    DestRow_LineItem.ChangedBy = "wc conversion"

                    DestTable_InvoiceLineItem.Rows.Add(DestRow_LineItem)

                    ' Add invoice payments for the line item until all payments are exhausted.

                    If decAmountPaid > 0 And decApplied_Item > 0 Then
                        ' Do not use mobj_ConversionGateway.GetNextAutoNumber("PaymentID")
                        ' Increment Manually
                        Dim DestinationRow_InvoicePayment As dsInvoicePayments.InvoicePaymentsRow
                        Dim DestinationRow_PayementHeader As dsPaymentHeader.PaymentHeaderRow
                        DestinationRow_InvoicePayment = DestTable_InvoicePayment.NewInvoicePaymentsRow
                        DestinationRow_PayementHeader = DestTable_PayementHeader.NewPaymentHeaderRow
                        ' One payment and one payment header are made per line item while paid
                        ' money remains, both numbered from mint_PaymentID.
                        DestinationRow_InvoicePayment.PaymentID = mint_PaymentID
                        'PaymentHeaderID has the same value as the PaymentID
                        ' to link batches when posting.
                        DestinationRow_InvoicePayment.PaymentHeaderID = DestinationRow_InvoicePayment.PaymentID


                        'Find check No.
                        If rowPayment("desc").ToString.Trim.IndexOf("Check") > 0 Then
                            ' The type comes from the description of the last payment row read
                            ' above, by a word found after its first character: "Check" is type 2
                            ' with the text six characters past it as CheckNum ("Pmt Check 1234"
                            ' gives "1234"); "Cash" is 1; "Visa", "Master" or "Amex" is credit
                            ' card 3; "Bank" is 5; anything else defaults to Check.
                            DestinationRow_InvoicePayment.PaymentType = "Check"
                            DestinationRow_InvoicePayment.PaymentTypeID = 2
                            DestinationRow_PayementHeader.PaymentTypeID = 2
                            If Len(rowPayment("desc").ToString.Trim) > rowPayment("desc").ToString.Trim.IndexOf("Check") + 6 Then
                                DestinationRow_InvoicePayment.CheckNum = rowPayment("desc").ToString.Trim.Substring(rowPayment("desc").ToString.Trim.IndexOf("Check") + 6)
                            Else
                                rowPayment("desc").ToString.Trim()

                            End If
                        ElseIf rowPayment("desc").ToString.Trim.IndexOf("Cash") > 0 Then
                            DestinationRow_InvoicePayment.PaymentType = "Cash"
                            DestinationRow_InvoicePayment.PaymentTypeID = 1
                        ElseIf rowPayment("desc").ToString.Trim.IndexOf("Visa") > 0 Or rowPayment("desc").ToString.Trim.IndexOf("Master") > 0 Or rowPayment("desc").ToString.Trim.IndexOf("Amex") > 0 Then
                            DestinationRow_InvoicePayment.PaymentType = "Credit Card"
                            DestinationRow_InvoicePayment.PaymentTypeID = 3
                        ElseIf rowPayment("desc").ToString.Trim.IndexOf("Bank") > 0 Then
                            DestinationRow_InvoicePayment.PaymentType = "Bank Draft"
                            DestinationRow_InvoicePayment.PaymentTypeID = 5
                        Else
                            DestinationRow_InvoicePayment.PaymentTypeID = 2
                            DestinationRow_InvoicePayment.PaymentType = "Check"
                        End If
                        DestinationRow_InvoicePayment.Refno = "CCA ItemIDTo = " & Drow("itemid").ToString.Trim
                        DestinationRow_InvoicePayment.ProfileID = DestRow.ProfileID
                        ' Notes hold the joined descriptions and pay dates, cut to 2000
                        ' characters.
                        DestinationRow_InvoicePayment.Notes = Left((strPayment_Desc & " " & strDateList).ToString.Trim, 2000)
                        'Check to see the amount of the payment remaining exceeds the line item amount
                        If CDec(decAmountPaid) > decApplied_Item Then
                            ' Example: payments of 150 against line items of 100 and 80 give the
                            ' first item a payment of 100, leaving 50, and the second a payment of
                            ' 50; decWrite_Off then totals 150 and becomes the invoice's
                            ' AmountPaid.
                            DestinationRow_InvoicePayment.Amount = decApplied_Item   'Lump sum all  applied items into one payment.
                            decWrite_Off = decWrite_Off + DestinationRow_InvoicePayment.Amount ' Increase the amount applied with the amount of this applied item
                            decAmountPaid = decAmountPaid - DestinationRow_InvoicePayment.Amount  'Subtract the amount applied to this line item from the amount available to apply
                        Else
                            ''' To reflect the total payment amount on the invoice screen, allow for negative value of the amount of the item's sum of past payments

                            DestinationRow_InvoicePayment.Amount = CDbl(decAmountPaid)
                            decWrite_Off = decWrite_Off + decAmountPaid ' Increase the amount applied with the amount of this applied item
                            ' After this branch decAmountPaid is zero or below (in the example 50
                            ' - 150 = -100), so no later line item of this invoice receives a
                            ' payment.
                            decAmountPaid = decAmountPaid - decWrite_Off
                        End If

                        ' The header carries the same amount, id and dates as its payment row.
                        DestinationRow_PayementHeader.Amount = DestinationRow_InvoicePayment.Amount

                        'Reduce by the amount paid
                        decApplied_Item = decApplied_Item - DestinationRow_InvoicePayment.Amount

                        DestinationRow_InvoicePayment.InvoiceNumber = DestRow.InvoiceNum
                        DestinationRow_InvoicePayment.InvoiceLineItemID = DestRow_LineItem.LineItemID
                        DestinationRow_InvoicePayment.PaymentDate = ActualPayDate
                        DestinationRow_InvoicePayment.ApplyDate = DestinationRow_InvoicePayment.PaymentDate
                        DestinationRow_InvoicePayment.DateCreated = System.DateTime.Now
                        DestinationRow_InvoicePayment.DateChanged = System.DateTime.Now
                        DestinationRow_InvoicePayment.ChangedBy = "wc conversion"
                        DestTable_InvoicePayment.Rows.Add(DestinationRow_InvoicePayment)

                        DestinationRow_PayementHeader.PaymentHeaderID = DestinationRow_InvoicePayment.PaymentID
                        DestinationRow_PayementHeader.PaymentTypeID = DestinationRow_InvoicePayment.PaymentTypeID
                        DestinationRow_PayementHeader.ProfileID = DestRow.ProfileID
                        DestinationRow_PayementHeader.PaymentDate = DestinationRow_InvoicePayment.PaymentDate
                        DestinationRow_PayementHeader.ApplyDate = DestinationRow_InvoicePayment.PaymentDate
                        DestinationRow_PayementHeader.DateCreated = System.DateTime.Now
                        DestinationRow_PayementHeader.DateChanged = System.DateTime.Now
                        DestinationRow_PayementHeader.ChangedBy = "wc conversion"
                        DestTable_PayementHeader.Rows.Add(DestinationRow_PayementHeader)


                        ' The counter advances only when a payment was made, keeping PaymentID and
                        ' PaymentHeaderID in step.
                        mint_PaymentID = mint_PaymentID + 1


                    End If
                    ' Add Adjustments
                    If decAdjustmentAmount <> 0 And decApplied_Item <> 0 Then
                        Dim DestinationRow_Adjustment As dsAdjustments.AdjustmentsRow
                        DestinationRow_Adjustment = DestTable_Adjustments.NewAdjustmentsRow()
                        ' An adjustment is made while write-off or prepayment amount remains and
                        ' the line item still has an unpaid balance.
                        DestinationRow_Adjustment.AdjustmentID = mint_AdjustmentID
                        DestinationRow_Adjustment.AdjustmentTypeID = 1
                        DestinationRow_Adjustment.AdjustmentType = "CCA A/R WrO"
                        DestinationRow_Adjustment.InvoiceNum = DestRow.InvoiceNum
                        DestinationRow_Adjustment.InvoiceLineItemID = DestRow_LineItem.LineItemID
                        DestinationRow_Adjustment.ReferenceNum = "CCA ItemIDTo = " & Drow("itemid").ToString.Trim
                        DestinationRow_Adjustment.ProfileID = DestRow.ProfileID
                        'Check to see the amount of the adjustment remaining exceeds the line item amount
                        If CDec(decAdjustmentAmount) < (decApplied_Item * -1) Then
                            ' A remaining adjustment larger than the unpaid balance writes off
                            ' only the balance and carries the rest to the next item: -100 left
                            ' against 30 unpaid gives -30 here and carries -70, while -30 left
                            ' against 80 unpaid uses the whole -30.
                            DestinationRow_Adjustment.AdjustmentAmount = -decApplied_Item   'Lump sum all  applied items into one adjustment.
                            decWrite_OffAmount = decWrite_OffAmount + DestinationRow_Adjustment.AdjustmentAmount ' Increase the amount written off with the amount of this applied item
                            decAdjustmentAmount = decAdjustmentAmount - DestinationRow_Adjustment.AdjustmentAmount  'Subtract the amount applied to this line item from the amount available to apply
                        Else
                            DestinationRow_Adjustment.AdjustmentAmount = CDbl(decAdjustmentAmount)
                            decWrite_OffAmount = decWrite_OffAmount + decAdjustmentAmount ' Increase the amount applied with the amount of this applied item
                            decAdjustmentAmount = decAdjustmentAmount - decAdjustmentAmount
                        End If
                        ' Adding the negative adjustment lowers the unpaid balance.
                        decApplied_Item = decApplied_Item + DestinationRow_Adjustment.AdjustmentAmount
                        DestinationRow_Adjustment.AdjustmentDate = dteAdjustmentDate

                        DestinationRow_Adjustment.ApplyDate = DestinationRow_Adjustment.AdjustmentDate
                        DestinationRow_Adjustment.Descr = "CCA Adjustment Dates " & strAdjustment_Date
                        DestinationRow_Adjustment.DateCreated = System.DateTime.Now
                        DestinationRow_Adjustment.DateChanged = System.DateTime.Now
                        DestinationRow_Adjustment.ChangedBy = "wc conversion"
                        DestTable_Adjustments.Rows.Add(DestinationRow_Adjustment)
                        mint_AdjustmentID = mint_AdjustmentID + 1


                    End If

                    mint_InvoiceLineItemID = mint_InvoiceLineItemID + 1


                Next
                ' AmountPaid is the total of payments allocated to this invoice, and TotalCost the
                ' sum of its line items.
                DestRow.AmountPaid = decWrite_Off
                DestRow.TotalCost = decInvoice
                DestTable_Invoice.Rows.Add(DestRow)

            End If

        Next

        ' Each table is written at most once per call; the first non-empty write in the run passes
        ' True and later ones False.
        If DestTable_Invoice.Rows.Count > 0 Then
            Dim Overwrite As Boolean = False
            If mbol_FirstInvoiceInsert = True Then
                Overwrite = True
            Else
                Overwrite = False
            End If

            mobj_ConversionGateway.PopulateInvoiceTable(DestTable_Invoice, Overwrite, True, Nothing)
            mbol_FirstInvoiceInsert = False
        End If

        If DestTable_InvoiceLineItem.Rows.Count > 0 Then
            Dim Overwrite As Boolean = False
            If mbol_FirstInvoiceLineItemInsert = True Then
                Overwrite = True
            Else
                Overwrite = False
            End If

            mobj_ConversionGateway.PopulateInvoiceLineItemTable(DestTable_InvoiceLineItem, Overwrite, True, Nothing)
            mbol_FirstInvoiceLineItemInsert = False
        End If

        If DestTable_InvoicePayment.Rows.Count > 0 Then
            Dim Overwrite As Boolean = False
            If mbol_FirstInvoicePaymentInsert = True Then
                Overwrite = True
            Else
                Overwrite = False
            End If

            mobj_ConversionGateway.PopulateInvoicePaymentsTable(DestTable_InvoicePayment, Overwrite, True, Nothing)
            mbol_FirstInvoicePaymentInsert = False
        End If

        If DestTable_PayementHeader.Rows.Count > 0 Then
            Dim Overwrite As Boolean = False
            If mbol_FirstPaymentHeaderInsert = True Then
                Overwrite = True
            Else
                Overwrite = False
            End If

            mobj_ConversionGateway.PopulatePaymentHeaderTable(DestTable_PayementHeader, Overwrite, True, Nothing)
            mbol_FirstPaymentHeaderInsert = False
        End If

        If DestTable_Adjustments.Rows.Count > 0 Then
            Dim Overwrite As Boolean = False
            If mbol_FirstAdjustmentInsert = True Then
                Overwrite = True
            Else
                Overwrite = False
            End If

            mobj_ConversionGateway.PopulateAdjustmentsTable(DestTable_Adjustments, Overwrite, True, Nothing)
            mbol_FirstAdjustmentInsert = False
        End If


    End Sub

    ''' <summary>
    ''' Creates one revenue item and one matching account row per source account of type 'P' whose
    ''' id2 starts with "R.", then writes both tables; this must run before AddTransactions, which
    ''' maps gl accounts to item numbers through these rows.
    ''' </summary>
    Private Sub AddRevenueItem()

        Dim DTable As DataTable = New DataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from acct where type = 'P' and id2 like 'R.%'"
        mobj_SourceDataAdapter.Fill(DTable)
        Dim intAutoID As Integer = 1

        For Each Drow As DataRow In DTable.Rows
            If Drow("id").ToString.Trim <> "" Then
                Dim DestRow As DsRevenueItems.RevenueItemsRow
                Dim DestRow_ACCTS As dsAccounts1.AccountsRow
                DestRow = mobj_DestTable_RevenueItem.NewRevenueItemsRow
                DestRow_ACCTS = mobj_DestTable_Accounts.NewAccountsRow

                ' ItemNum follows the source row position from 1; the counter advances even for
                ' skipped rows, so a row with a blank id leaves a gap in the numbers.
                DestRow.ItemNum = intAutoID
                DestRow.ItemName = Drow("title").ToString.Trim
                DestRow.Descr = DestRow.ItemName
                DestRow_ACCTS.Descr = DestRow.ItemName
                ' CreditAccount holds the source account id, the key GetRevenueItemNum and
                ' GetRevenueItemDesc match against.
                DestRow.CreditAccount = Drow("id").ToString.Trim
                DestRow_ACCTS.AccountNum = DestRow.CreditAccount
                DestRow_ACCTS.CheckbookID = 0 'No checkbooks in CCA
                DestRow_ACCTS.AccountingPackageID = 0
                DestRow.GLAccountNum = Drow("id2").ToString.Trim
                DestRow.AccountingPackageID = 0
                ' Items whose title contains "Dues" (case-sensitive) are flagged as dues types.
                If DestRow.ItemName.ToString.Trim.IndexOf("Dues") >= 0 Then
                    DestRow.DuesType = True
                Else
                    DestRow.DuesType = False
                End If
                DestRow.DateCreated = System.DateTime.Now
                DestRow.DateChanged = System.DateTime.Now
                mobj_DestTable_RevenueItem.Rows.Add(DestRow)
                mobj_DestTable_Accounts.Rows.Add(DestRow_ACCTS)
            End If

            intAutoID = intAutoID + 1
        Next
        mobj_ConversionGateway.PopulateRevenueItemsTable(mobj_DestTable_RevenueItem, True, True, Nothing)
        mobj_ConversionGateway.PopulateAccountsTable(mobj_DestTable_Accounts, True, False, Nothing)
    End Sub

    ''' <summary>
    ''' Returns the ItemNum of the first revenue item whose CreditAccount equals the trimmed account
    ''' text, or 0 when none does.
    ''' </summary>
    Private Function GetRevenueItemNum(strGLAcct As String) As Integer
        Dim intItem As Integer = 0
        For intRow As Integer = 0 To mobj_DestTable_RevenueItem.Rows.Count - 1
            If mobj_DestTable_RevenueItem.Rows(intRow)("creditaccount").ToString.Trim = strGLAcct.Trim Then
                intItem = CInt(mobj_DestTable_RevenueItem.Rows(intRow)("itemnum"))
                Exit For
            End If
        Next

        Return intItem
    End Function


    ''' <summary>
    ''' Same search, returning the description, or "" when nothing matches.
    ''' </summary>
    Private Function GetRevenueItemDesc(strGLAcct As String) As String
        Dim strItem As String = ""
        For intRow As Integer = 0 To mobj_DestTable_RevenueItem.Rows.Count - 1
            If mobj_DestTable_RevenueItem.Rows(intRow)("creditaccount").ToString.Trim = strGLAcct.Trim Then
                strItem = CStr(mobj_DestTable_RevenueItem.Rows(intRow)("descr"))
                Exit For
            End If
        Next

        Return strItem
    End Function

    ''' <summary>
    ''' Converts staff rows with id above 1 into users keyed by their source id, adds two fixed
    ''' administrative accounts with UserNum 2 and 1, and writes the users table.
    ''' </summary>
    Private Sub AddUsers()
        ' Add users from the staff records
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from staf where id > 1"
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_Users)

        For Each Drow As DataRow In mobj_SourceTable_Users.Rows

            Dim DestRow As DsUsers.UsersRow
            DestRow = mobj_DestTable_Users.NewUsersRow

            ' A user name is made only when both names are present, as first initial plus last
            ' name, e.g. "Ann" and "Lee" give "ALee"; otherwise UserName stays unset.
            If mobj_ConversionGateway.IFNull(Drow("fname"), "").ToString.Trim <> "" And mobj_ConversionGateway.IFNull(Drow("lname"), "").ToString.Trim <> "" Then
                If Drow("fname").ToString.Trim.Length > 0 Then
                    DestRow.UserName = Drow("fname").ToString.Trim.Substring(0, 1) & Drow("lname").ToString.Trim
                Else
                    DestRow.UserName = Drow("lname").ToString.Trim
                End If

            End If

            DestRow.FullName = Drow("fname").ToString.Trim & " " & Drow("lname").ToString.Trim
            DestRow.DateCreated = System.DateTime.Now
            DestRow.DateChanged = System.DateTime.Now
            DestRow.Inactive = False
            DestRow.UserNum = CInt(Drow("id").ToString.Trim)
            DestRow.ProfileId = 0
            mobj_DestTable_Users.Rows.Add(DestRow)
        Next

        Dim adminAccount As DsUsers.UsersRow
        adminAccount = mobj_DestTable_Users.NewUsersRow
        adminAccount.UserName = "admin"
        adminAccount.Pass = "admin"
        adminAccount.FullName = "Temporary Admin Account - INACTIVATE"
        adminAccount.DateCreated = System.DateTime.Now
        adminAccount.DateChanged = System.DateTime.Now
        adminAccount.Inactive = False
        adminAccount.UserNum = 2
        adminAccount.ProfileId = 0
        mobj_DestTable_Users.Rows.Add(adminAccount)

        Dim adminBelbenixAccount As DsUsers.UsersRow
        adminBelbenixAccount = mobj_DestTable_Users.NewUsersRow
        adminBelbenixAccount.UserName = "supportadmin"
        adminBelbenixAccount.Pass = "<SUPPORT_PASSWORD>"
        adminBelbenixAccount.FullName = "Belbenix Support Account"
        adminBelbenixAccount.DateCreated = System.DateTime.Now
        adminBelbenixAccount.DateChanged = System.DateTime.Now
        adminBelbenixAccount.Inactive = False
        adminBelbenixAccount.UserNum = 1
        adminBelbenixAccount.ProfileId = 0
        mobj_DestTable_Users.Rows.Add(adminBelbenixAccount)

        mobj_ConversionGateway.PopulateUsersTable(mobj_DestTable_Users, True, True, Nothing)
    End Sub

    ''' <summary>
    ''' Hyphens and spaces are removed when found after the first character. Ten characters then
    ''' become "(AAA) BBB-CCCC", longer values put the rest after a space, and seven get "(XXX)" for
    ''' the missing area code; other lengths return as stripped, e.g. "614-555-1234" becomes
    ''' "6145551234" and then "(614) 555-1234".
    ''' </summary>
    Private Function FormatPhone(strPhone As Object) As String
        ' Strip off hyphen if it exists and format properly
        If strPhone.ToString.Trim.IndexOf("-") > 0 Then
            strPhone = strPhone.ToString.Trim.Replace("-", "")
        End If

        If strPhone.ToString.Trim.IndexOf(" ") > 0 Then
            strPhone = strPhone.ToString.Trim.Replace(" ", "")
        End If

        ' e.g. "61455512345" gives "(614) 555-1234 5"; the result is longer than ten characters,
        ' so the later length checks leave it alone.
        If strPhone.ToString.Trim.Length > 10 Then
            strPhone = "(" & Left(strPhone, 3) & ") " & Mid(strPhone, 4, 3) & "-" & Mid(strPhone, 7, 4) & " " & Mid(strPhone, 11)
        End If

        If strPhone.ToString.Trim.Length = 10 Then
            strPhone = "(" & Left(strPhone, 3) & ") " & Mid(strPhone, 4, 3) & "-" & Mid(strPhone, 7)
        End If

        ' e.g. "5551234" gives "(XXX) 555-1234".
        If strPhone.ToString.Trim.Length = 7 Then
            strPhone = "(XXX) " & Left(strPhone, 3) & "-" & Mid(strPhone, 4)
        End If


        Return strPhone

    End Function

    ''' <summary>
    ''' Converts contact log rows into contact records under the organization id memid, with the
    ''' contact type, status and staff name joined in, and writes them through the gateway.
    ''' </summary>
    Private Sub AddContact()
        Try
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select cont.*, conttype.desc as conttype, mem.company, mem.fileby, contstat.desc as status, (ALLTRIM(staf.fname ) + ' ' + ALLTRIM(staf.lname )) as username from cont inner join mem on cont.memid = mem.id left outer join conttype on cont.typeid = conttype.id left outer join contstat on cont.statid = contstat.id left outer join staf on cont.stafid = staf.id"
            mobj_SourceTable_Contact.Clear()
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_Contact)

            For Each Drow As DataRow In mobj_SourceTable_Contact.Rows
                Dim Destrow As dsContact.ContactRow
                Destrow = mobj_DestTable_Contact.NewContactRow
                Destrow.ProfileId = Drow("memid")
                ' Null dates become 1/1/1900 before CheckDate.
                Destrow.ContactDate = mobj_ConversionGateway.CheckDate(CDate(mobj_ConversionGateway.IFNull(Drow("date"), "1/1/1900")), CDate("1/1/1900"))
                Destrow.ContactType = mobj_ConversionGateway.IFNull(Drow("conttype"), "")
                Destrow.Descr = mobj_ConversionGateway.IFNull(Drow("notes"), "")
                Destrow.DateCreated = System.DateTime.Now
                Destrow.DateChanged = System.DateTime.Now
                Destrow.ReminderDate = CDate("1/1/1900")
                Destrow.Contactee = mobj_ConversionGateway.IFNull(Drow("username"), "")

                ' TalkedWith is the company name or, when that is blank, the fileby text.
                If mobj_ConversionGateway.IFNull(Drow("company"), "").ToString.Trim <> "" Then
                    Destrow.TalkedWith = Drow("company").ToString.Trim
                Else
                    Destrow.TalkedWith = mobj_ConversionGateway.IFNull(Drow("fileby"), "").ToString.Trim
                End If

                Destrow.Subject = mobj_ConversionGateway.IFNull(Drow("status"), "")
                mobj_DestTable_Contact.Rows.Add(Destrow)
            Next

            mobj_ConversionGateway.PopulateContactTable(mobj_DestTable_Contact, True, False, Nothing)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Turns each referral into one summary row with count 1 and first and last dates both set to
    ''' the inquiry date, then writes the summaries through the gateway.
    ''' </summary>
    Private Sub AddReferralSummary()
        Try
            Dim dsData As DataTable = New DataTable
            Dim dt_ReferralSummary As dsReferralSummary.ReferralSummaryDataTable = New dsReferralSummary.ReferralSummaryDataTable
            Dim Destrow_ReferralSummary As dsReferralSummary.ReferralSummaryRow

            mobj_SourceDataAdapter.SelectCommand.CommandText = "select ref.memid, i.date, itype.desc, i.date as firstreferral, i.date as lastreferral, 1 as referralcount, i.notes from ref, inq as i, itype where ref.inqid = i.id and i.typeid = itype.id "
            mobj_SourceDataAdapter.Fill(dsData)

            For Each Drow As DataRow In dsData.Rows
                Destrow_ReferralSummary = dt_ReferralSummary.NewRow
                Destrow_ReferralSummary.ProfileID = Drow("memid").ToString.Trim
                Destrow_ReferralSummary.ReferralDate = mobj_ConversionGateway.CheckDate(CDate(mobj_ConversionGateway.IFNull(Drow("date"), "1/1/1900")), CDate("1/1/1900"))
                Destrow_ReferralSummary.ReferralType = Drow("desc").ToString.Trim
                Destrow_ReferralSummary.ReferralCount = CInt(Drow("referralcount").ToString.Trim)
                Destrow_ReferralSummary.FirstReferralDateTime = mobj_ConversionGateway.CheckDate(CDate(mobj_ConversionGateway.IFNull(Drow("firstreferral"), "1/1/1900")), CDate("1/1/1900"))
                Destrow_ReferralSummary.LastReferralDateTime = mobj_ConversionGateway.CheckDate(CDate(mobj_ConversionGateway.IFNull(Drow("lastreferral"), "1/1/1900")), CDate("1/1/1900"))
                Destrow_ReferralSummary.ReferralNotes = Drow("notes").ToString.Trim

                dt_ReferralSummary.Rows.Add(Destrow_ReferralSummary)
            Next

            mobj_ConversionGateway.PopulateReferralSummaryTable(dt_ReferralSummary, True, False, Nothing)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the contacttype lookup from the distinct non-empty contact types already in the
    ''' destination contact table, so AddContact must have written its rows first; e.g. types
    ''' "Call", "Call" and "Visit" give two rows.
    ''' </summary>
    Private Sub AddContactType(Optional ByVal blnDeleteRecord As Boolean = True)
        Try
            Dim dtData As DataTable = New DataTable
            Dim dr As System.Data.SqlClient.SqlDataAdapter

            Dim SqlConn As System.Data.SqlClient.SqlConnection
            Dim SqlTran As System.Data.SqlClient.SqlTransaction
            Dim cmd As New SqlClient.SqlCommand


            SqlConn = New System.Data.SqlClient.SqlConnection(mstr_DestinationConnectionString)
            SqlConn.Open()
            dr = New System.Data.SqlClient.SqlDataAdapter
            dr.SelectCommand = New System.Data.SqlClient.SqlCommand
            dr.SelectCommand.Connection = SqlConn
            dr.SelectCommand.CommandText = "select contacttype, contacttype as descr, getdate() as datecreated, getdate() as datechanged from (select distinct contacttype from contact where contacttype <> '') as con"

            ' Fill leaves an already open connection open, so the transaction below runs on the
            ' same connection.
            dr.Fill(dtData)

            If SqlConn.State = ConnectionState.Closed Then
                SqlConn.Open()
            End If

            ' The truncate and the bulk copy share one transaction, so a failed copy also rolls
            ' back the truncate and the old rows remain.
            SqlTran = SqlConn.BeginTransaction

            Try
                If blnDeleteRecord = True Then
                    cmd.Transaction = SqlTran
                    cmd.Connection = SqlConn
                    cmd.CommandText = "truncate table contacttype"
                    cmd.ExecuteNonQuery()
                End If

                'Insert the records via BulkCopy within the transaction

                Dim copyOptions As System.Data.SqlClient.SqlBulkCopyOptions = System.Data.SqlClient.SqlBulkCopyOptions.Default
                Dim sbc As SqlClient.SqlBulkCopy
                Dim sbColumnMap As SqlClient.SqlBulkCopyColumnMapping
                ' Without column mappings the copy goes by position, so the four selected columns
                ' must match the table's column order.
                sbc = New SqlClient.SqlBulkCopy(SqlConn, copyOptions, SqlTran)
                ' Columns are not mapped, so the order and number of columns must match the table
                sbColumnMap = New SqlClient.SqlBulkCopyColumnMapping
                Try
                    ' A timeout of 0 lets the copy run without a time limit.
                    sbc.BulkCopyTimeout = 0
                    sbc.DestinationTableName = "contacttype"

                    sbc.ColumnMappings.Clear()
                    ' Copy dtData to the destination
                    sbc.WriteToServer(dtData)
                Catch ex As Exception
                    Throw New Exception("Bulk Copy Execution Error" & vbCrLf & ex.Message)
                Finally
                    ' Release resources held by the SqlBulkCopy object
                    sbc.Close()
                End Try

                SqlTran.Commit()

                SqlConn.Close()

            Catch ex As Exception
                ' Any failure after the transaction began rolls it back and rethrows the innermost
                ' exception, which the outer catch wraps again as text.
                SqlTran.Rollback()
                Throw ex.GetBaseException
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Works like AddContactType for referraltype, built from the distinct referral types in the
    ''' destination referralsummary table once AddReferralSummary has written it.
    ''' </summary>
    Private Sub AddReferralType(Optional ByVal blnDeleteRecord As Boolean = True)
        Try
            Dim dtData As DataTable = New DataTable
            Dim dr As System.Data.SqlClient.SqlDataAdapter


            Dim dtSchema As DataTable = New DataTable


            Dim SqlConn As System.Data.SqlClient.SqlConnection
            Dim SqlTran As System.Data.SqlClient.SqlTransaction
            Dim cmd As New SqlClient.SqlCommand

            SqlConn = New System.Data.SqlClient.SqlConnection(mstr_DestinationConnectionString)
            SqlConn.Open()
            dr = New System.Data.SqlClient.SqlDataAdapter
            dr.SelectCommand = New System.Data.SqlClient.SqlCommand
            dr.SelectCommand.Connection = SqlConn
            dr.SelectCommand.CommandText = "select referraltype,referraltype as descr, getdate() as datecreated, getdate() as datechanged from (select distinct referraltype from referralsummary where referraltype <> '') as reff"

            dr.Fill(dtData)

            If SqlConn.State = ConnectionState.Closed Then
                SqlConn.Open()
            End If

            SqlTran = SqlConn.BeginTransaction

            Try
                If blnDeleteRecord = True Then
                    cmd.Transaction = SqlTran
                    cmd.Connection = SqlConn
                    cmd.CommandText = "truncate table referraltype"
                    cmd.ExecuteNonQuery()
                End If

                'Insert the records via BulkCopy within the transaction

                Dim copyOptions As System.Data.SqlClient.SqlBulkCopyOptions = System.Data.SqlClient.SqlBulkCopyOptions.Default
                Dim sbc As SqlClient.SqlBulkCopy
                Dim sbColumnMap As SqlClient.SqlBulkCopyColumnMapping
                sbc = New SqlClient.SqlBulkCopy(SqlConn, copyOptions, SqlTran)
                ' Columns are not mapped, so the order and number of columns must match the table
                sbColumnMap = New SqlClient.SqlBulkCopyColumnMapping
                Try
                    sbc.BulkCopyTimeout = 0
                    sbc.DestinationTableName = "referraltype"

                    sbc.ColumnMappings.Clear()
                    ' Copy dtData to the destination
                    sbc.WriteToServer(dtData)
                Catch ex As Exception
                    Throw New Exception("Bulk Copy Execution Error" & vbCrLf & ex.Message)
                Finally
                    ' Release resources held by the SqlBulkCopy object
                    sbc.Close()
                End Try

                SqlTran.Commit()
                SqlConn.Close()

            Catch ex As Exception
                SqlTran.Rollback()
                Throw ex.GetBaseException
            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a committee and its affiliation code (type 4) once per committee id; FindByCommitteeID
    ''' returns the existing row for a repeated id, which exits early.
    ''' </summary>
    Private Sub AddCommittee(SourceRow_Committee As DataRow)
        Dim DestRow As DsCommittee.CommitteeRow
        Dim DestRow_Affil As dsAffiliation1.AffiliationRow

        Try
            If mobj_DestTable_Committee.FindByCommitteeID(CInt(SourceRow_Committee("committeeid"))) IsNot Nothing Then Exit Sub

            If mobj_ConversionGateway.IFNull(SourceRow_Committee("name"), "").ToString.Trim <> "" Then

                DestRow = mobj_DestTable_Committee.NewCommitteeRow
                DestRow.CommitteeID = CInt(SourceRow_Committee("committeeid"))
                DestRow.Name = SourceRow_Committee("name")
                'AffCode limited to 255 characters
                DestRow.AffCode = Left(SourceRow_Committee("name"), 254)
                DestRow.Active = True
                DestRow.OnGoing = True
                DestRow.DateCreated = System.DateTime.Now
                DestRow.DateChanged = System.DateTime.Now
                DestRow.ChangedBy = "wc conversion"
                ' The term runs from 1 January to 31 December of the year the conversion runs, and
                ' the committee is marked active and ongoing.
                DestRow.StartDate = CDate("1/1/" & System.DateTime.Now.Year.ToString)
                DestRow.EndDate = CDate("12/31/" & System.DateTime.Now.Year.ToString)
                DestRow.Notes = SourceRow_Committee("notes")
                DestRow_Affil = mobj_DestTable_Affiliation.NewAffiliationRow
                DestRow_Affil.AffCode = SourceRow_Committee("name")
                DestRow_Affil.Descr = SourceRow_Committee("name")
                DestRow_Affil.AffCodeTypeID = 4 'Committee type
                mobj_DestTable_Affiliation.Rows.Add(DestRow_Affil)
                mobj_DestTable_Committee.Rows.Add(DestRow)

            End If
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Adds one committee membership for the rep under mint_RepID, with the organization id as
    ''' OrgProfileID, plus an AffPro row linking the rep to the committee name cut to 254
    ''' characters; rows with a null committee id are skipped.
    ''' </summary>
    Private Sub AddCommitteeMember(SourceRow_CommitteeMember As DataRow, intOrgProfileId As Integer)

        Dim DestRow As DsCommitteeMember.CommitteeMemberRow
        Dim DestRow_AffPro As DsAffPro.AffProRow

        Try
            If Not IsDBNull(SourceRow_CommitteeMember("committeeid")) Then

                DestRow = mobj_DestTable_CommitteeMember.NewCommitteeMemberRow
                DestRow.CommitteeMemberID = mint_CommitteeMemberID
                DestRow.CommitteeID = SourceRow_CommitteeMember("committeeid")
                DestRow.ProfileId = mint_RepID

                DestRow.OrgProfileID = intOrgProfileId

                ' MemberSince is the run time, not a source date.
                DestRow.MemberSince = System.DateTime.Now
                DestRow.Active = True
                DestRow.DateChanged = System.DateTime.Now
                DestRow.DateCreated = System.DateTime.Now
                DestRow.ChangedBy = "wc conversion"
                DestRow_AffPro = mobj_DestTable_AffPro.NewAffProRow
                DestRow_AffPro.AffCode = Left(SourceRow_CommitteeMember("name").ToString.Trim, 254)
                DestRow_AffPro.ProfileID = mint_RepID
                mobj_DestTable_AffPro.Rows.Add(DestRow_AffPro)

                mobj_DestTable_CommitteeMember.Rows.Add(DestRow)
                mint_CommitteeMemberID = mint_CommitteeMemberID + 1
            End If
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Converts source events with a non-empty name, using the category text as EventType, into
    ''' event rows and one price row each, then writes both tables; each EventPriceID equals its
    ''' EventId, the link AddEventHistory relies on.
    ''' </summary>
    Private Function AddEventList()
        Dim DestRow As dsEventList.EventListRow
        Dim DestRow_eventPrice As dsEventPrice.EventPriceRow

        mobj_SourceDataAdapter.SelectCommand.CommandText = "select evt.*, ecat.desc as eventtype from evt inner join ecat on ecat.id = ecatid where name <> ''"
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_Events)

        For Each Drow As DataRow In mobj_SourceTable_Events.Rows

            DestRow = mobj_DestTable_EventList.NewRow
            DestRow.EventId = CInt(Drow("id"))
            DestRow.Version = 2  'v2 events, w/ sub-events
            DestRow.EventName = mobj_ConversionGateway.IFNull(Drow("name"), "").ToString.Trim
            ' A missing start date becomes 1/1/1900 through IFNull and CheckDate.
            DestRow.EventDate = mobj_ConversionGateway.CheckDate(CDate(mobj_ConversionGateway.IFNull(Drow("fromdate"), "1/1/1900")), CDate("1/1/1900"))
            ' The end date is thrudate when later than 1/1/1900, otherwise the start date.
            If mobj_ConversionGateway.CheckDate(CDate(mobj_ConversionGateway.IFNull(Drow("thrudate"), "1/1/1900")), CDate("1/1/1900")) > CDate("1/1/1900") Then
                DestRow.EventEndDate = mobj_ConversionGateway.CheckDate(CDate(mobj_ConversionGateway.IFNull(Drow("thrudate"), "1/1/1900")), CDate("1/1/1900"))
            Else
                DestRow.EventEndDate = DestRow.EventDate
            End If

            ' Times are built as text from the hour, minute and am/pm columns, e.g. "9:30 AM".
            DestRow.EventTime = Drow("fromhour").ToString.Trim & ":" & Drow("fromminute").ToString.Trim & " " & Drow("fromampm").ToString.Trim
            DestRow.EndTime = Drow("thruhour").ToString.Trim & ":" & Drow("thruminute").ToString.Trim & " " & Drow("thruampm").ToString.Trim
            DestRow.Descr = mobj_ConversionGateway.IFNull(Drow("desc"), "").ToString.Trim
            DestRow.Location = mobj_ConversionGateway.IFNull(Drow("location"), "").ToString.Trim
            DestRow.DateCreated = System.DateTime.Now
            DestRow.DateChanged = System.DateTime.Now
            ' Events starting before the run time are closed and take no registrations.
            DestRow.Closed = IIf(DestRow.EventDate < System.DateTime.Now, True, False)
            DestRow.DisableRegistration = DestRow.Closed
            mobj_DestTable_EventList.Rows.Add(DestRow)

            'ADD EVENT PRICE
            DestRow_eventPrice = mobj_DestTable_EventPrice.NewRow
            DestRow_eventPrice.EventID = DestRow.EventId
            DestRow_eventPrice.EventPriceID = DestRow.EventId
            DestRow_eventPrice.DateChanged = System.DateTime.Now
            DestRow_eventPrice.DateCreated = System.DateTime.Now
            ' Every price row uses revenue item 4 and counts one attendee.
            DestRow_eventPrice.ItemNum = 4
            DestRow_eventPrice.Descr = DestRow.EventName
            DestRow_eventPrice.AttendeesForItem = 1
            ' EventType is set after the row was added; the row object is already in the table, so
            ' the value still reaches the write below, cut to the column's MaxLength.
            DestRow.EventType = Left(Drow("eventtype").ToString.Trim, mobj_DestTable_EventList.EventTypeColumn.MaxLength)
            mobj_DestTable_EventPrice.Rows.Add(DestRow_eventPrice)

        Next

        If mobj_DestTable_EventList.Rows.Count > 0 Then
            mobj_ConversionGateway.PopulateEventListTable(mobj_DestTable_EventList, True, True, Nothing)
        End If

        If mobj_DestTable_EventPrice.Rows.Count > 0 Then
            mobj_ConversionGateway.PopulateEventPriceTable(mobj_DestTable_EventPrice, True, True, Nothing)
        End If
    End Function

    ''' <summary>
    ''' Converts one rep's event registrations into sign-up and attendee rows and writes each pair
    ''' at once; the sign-up profile is the organization when intOrgID is positive, otherwise the
    ''' rep, while the attendee is always the rep.
    ''' </summary>
    Private Sub AddEventHistory(SourceRepRow As DataRow, intOrgID As Integer)

        Dim DestTable_EventSignUps As dsEventSignUps.EventSignUpsDataTable = New dsEventSignUps.EventSignUpsDataTable
        Dim DestTable_EventAttendee As dsEventAttendees.EventAttendeesDataTable = New dsEventAttendees.EventAttendeesDataTable

        Dim DestRow_EventSignUps As dsEventSignUps.EventSignUpsRow
        Dim DestRow_EventAttendee As dsEventAttendees.EventAttendeesRow

        Dim sourceTable_EventSU As DataTable = New DataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from evtrep where repid = " & SourceRepRow("id")
        sourceTable_EventSU.Clear()
        mobj_SourceDataAdapter.Fill(sourceTable_EventSU)

        For Each Drow As DataRow In sourceTable_EventSU.Rows
            'Loop through the event registrations of the rep

            DestRow_EventSignUps = DestTable_EventSignUps.NewEventSignUpsRow
            DestRow_EventSignUps.EventSignUpID = mint_EventSignUpID
            DestRow_EventSignUps.EventID = mobj_ConversionGateway.IFNull(Drow("evtid"), 0)
            DestRow_EventSignUps.ProfileID = IIf(intOrgID > 0, intOrgID, mint_RepID)
            DestRow_EventSignUps.OrgProfileID = intOrgID
            DestRow_EventSignUps.FName = Left(mobj_ConversionGateway.IFNull(SourceRepRow("fname"), "").ToString.Trim, 254)
            DestRow_EventSignUps.LName = Left(mobj_ConversionGateway.IFNull(SourceRepRow("lname"), "").ToString.Trim, 254)
            ' EventPriceID equals the event id, matching the single price row AddEventList makes
            ' per event.
            DestRow_EventSignUps.EventPriceID = DestRow_EventSignUps.EventID
            DestRow_EventSignUps.Quantity = 1   'Always one, but can be blank so OK to make default value 1
            DestRow_EventSignUps.Amount = mobj_ConversionGateway.IFNull(Drow("amt"), 0)

            DestRow_EventSignUps.DateCreated = System.DateTime.Now
            DestRow_EventSignUps.DateChanged = System.DateTime.Now
            DestRow_EventSignUps.ReminderType = ""
            DestTable_EventSignUps.Rows.Add(DestRow_EventSignUps)

            ' Add EventAttendees
            DestRow_EventAttendee = DestTable_EventAttendee.NewEventAttendeesRow
            ' Attendee and sign-up share the id taken from mint_EventSignUpID.
            DestRow_EventAttendee.AttendeeID = DestRow_EventSignUps.EventSignUpID
            DestRow_EventAttendee.EventSignUpID = DestRow_EventSignUps.EventSignUpID
            DestRow_EventAttendee.ProfileID = mint_RepID
            DestRow_EventAttendee.EventID = DestRow_EventSignUps.EventID
            DestRow_EventAttendee.Attended = True ' All is assumed true.
            DestRow_EventAttendee.FName = Left(DestRow_EventSignUps.FName, 100)
            DestRow_EventAttendee.LName = Left(DestRow_EventSignUps.LName, 100)
            DestTable_EventAttendee.Rows.Add(DestRow_EventAttendee)

            ' The tables hold one row each here, so every registration is written on its own and
            ' then cleared; only the first write of the run passes True for overwrite.
            If DestTable_EventSignUps.Rows.Count > 0 Then
                Dim bolOverWrite As Boolean = False
                If mbol_FirstEventSignUpsInsert = True Then
                    bolOverWrite = True
                Else
                    bolOverWrite = False
                End If
                mobj_ConversionGateway.PopulateEventSignUpsTable(DestTable_EventSignUps, bolOverWrite, True, Nothing)
                mobj_ConversionGateway.PopulateEventAttendeesTable(DestTable_EventAttendee, bolOverWrite, False, Nothing)
                mbol_FirstEventSignUpsInsert = False
                DestTable_EventSignUps.Clear()
                DestTable_EventAttendee.Clear()
            End If


            ' Increment Event SignUpID
            mint_EventSignUpID = mint_EventSignUpID + 1
        Next


    End Sub


End Class
