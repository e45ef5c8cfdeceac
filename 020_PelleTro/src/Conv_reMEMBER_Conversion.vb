' Converts a membership database read over ODBC into a set of typed destination tables, then hands
' those tables to the conversion gateway to be written. RunConversion first calls AddIntCodes,
' which writes the code tables and fills the hashtables that the later mapping reads. It then
' builds one organization profile per source member and one individual profile per contact of that
' member, and MapProfileDataRow fans each profile out into billing, member, activity, listing,
' address, notes, affiliation and relation rows. Every row collects in the class-level DataTables,
' and nothing is written until the loop ends. One OdbcDataAdapter serves every query, so each step
' overwrites its CommandText before calling Fill, and InitializeConversion and SetStatusMessage
' must run before RunConversion.
Imports WelviNo
Imports System.Data.Odbc

Public Class Conv_reMEMBER_Conversion


#Region "Properties and Their Defaults"

    ''' <summary>
    ''' RunConversion adds 1 before each contact, so the first contact in a run gets 1001 and the
    ''' next gets 1002, across all members. Organization IDs are the source member_no, so the two
    ''' ranges stay apart only while member numbers stay at or below this starting value.
    ''' </summary>
    Private mint_INDProfileID As Integer = 1000 'CAUTION WHEN HARDCODING VALUES THAT THIS COULD MESS WITH IDENTITY TABLES OR AUTO INCREMENTING FIELDS.  REAL DATA ENTERING SYSTEM MAY CONFLICT WITH NUMBERS SET HERE.
    ''' <summary>
    ''' Matching is an exact string comparison against the trimmed status text, so a status of " 2 "
    ''' matches "2", but an entry stored as the number 2 would not.
    ''' </summary>
    Private marl_MemberCodes As New ArrayList(New Object() {"1", "2"}) 'Member status codes in the source database for active members.  Any code in this list will cause the member field to be set to True and a member record will be added.
    Private marl_ProspectCodes As New ArrayList(New Object() {"3"}) 'Codes for non-members but interested in membership.
    ''' <summary>
    ''' Only changes which of the two select statements RunConversion uses. Both return a column
    ''' named business_desc, which becomes the description of every listing.
    ''' </summary>
    Private mbol_UseMembersBusDesc As Boolean = False 'Determines which business description is read.  True=members.business_desc; False=member_info.business_desc
    Private mbol_UseContactCategories As Boolean = True 'Determines whether contact categories are read and added as affcodes.
    ''' <summary>
    ''' AddContactCategories compares this against the untrimmed description column with a plain
    ''' equality test.
    ''' </summary>
    Private mstr_MainContactDescr As String = "Primary Contact" 'Determines what category denotes the main contact.
    ''' <summary>
    ''' When True, AddBilling drops the base price, forces Quantity to 1 and uses the yearly dues as
    ''' the unit price, so YearlyAmount equals yearly_dues_amt.
    ''' </summary>
    Private mbol_UseBillingInfoAmount As Boolean = False 'Determines which field to use for the billing amount.  True=use billing_info.yearly_dues_amt; False=use members.cost
    ''' <summary>
    ''' AddListing copies this into both ListingTypeID and DetailsListingTypeID.
    ''' </summary>
    Private mint_ListingTypeID As Integer = 3 'Used to put the correct listing type id in WC_Data.Listing
    ''''  NOTES ON PROPERTY AND STRUCTURE ASSIGNMENTS  '''
    ''''  Person.UC1 is populated with the contact_no of the source contact
    ''''  Prefix and Suffix are truncated to the column length
    ''''  Title column is only 50 long; truncates source data

#End Region

#Region " Private & Public Variable Declarations for Class "

    ''' <summary>
    ''' Created by InitializeConversion. Provides the IFNull and IsValidDate helpers used during
    ''' mapping, and the Populate methods that write the tables.
    ''' </summary>
    Private mobj_ConversionGateway As Belbenix_Conversion

    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""

    Private mobj_SourceConnectionObject As OdbcConnection
    ''' <summary>
    ''' Shared by every query in the class. Nested helpers (AddBilling, AddProfileNotes,
    ''' AddContactCategories) replace its CommandText while RunConversion is still looping over rows
    ''' it already filled.
    ''' </summary>
    Private mobj_SourceDataAdapter As OdbcDataAdapter

    ''' <summary>
    ''' These destination tables collect rows for the whole run and are passed to the gateway only
    ''' at the end of RunConversion.
    ''' </summary>
    Private mobj_DestTable_Profile As New dsProfile.ProfileDataTable
    Private mobj_DestTableProfileAddress As New dsProfileAddress.ProfileAddressDataTable
    Private mobj_DestTable_ProfileRelations As New dsProfileRelations.ProfileRelationsDataTable
    Private mobj_DestTable_ProfileNotes As New dsProfileNotes.ProfileNotesDataTable
    Private mobj_DestTable_Billing As New dsBilling.BillingDataTable
    Private mobj_DestTable_Member As New dsMember.MemberDataTable
    Private mobj_DestTable_MemberActivity As New dsMemberActivity.MemberActivityDataTable
    ''' <summary>
    ''' Keyed by trimmed drop-reason code, plus the fixed key "Drop". The value is the activity type
    ''' text. Filled by AddIntCodes and read by AddMemberActivity.
    ''' </summary>
    Private mhst_ActivityTypes As New Hashtable
    ''' <summary>
    ''' Same keys as mhst_ActivityTypes, but each maps to the numeric ActivityTypeID assigned in
    ''' AddIntCodes.
    ''' </summary>
    Private mhst_ActivityTypeIDs As New Hashtable
    ''' <summary>
    ''' Maps a trimmed MEM_STATUS code to its description. MapProfileDataRow reads it to set
    ''' CustStatus.
    ''' </summary>
    Private mhst_MemberType As New Hashtable
    Private mobj_DestTable_Listing As New dsListing.ListingDataTable
    Private mobj_DestTable_ProfileCustomFields As New dsProfileCustomFields.ProfileCustomFieldsDataTable
    Private mobj_DestTable_AffPro As New DsAffPro.AffProDataTable
    Private mobj_DestTable_Affiliation As New dsAffiliation1.AffiliationDataTable
    ''' <summary>
    ''' Affiliation codes already given an Affiliation row. "Member" and "All" are stored as
    ''' written; other codes are stored uppercased, so later spellings that differ only in case do
    ''' not add a second row.
    ''' </summary>
    Private marl_Aff As New ArrayList
    Private mobj_Message As StatusMessage

    ''' <summary>
    ''' Per-contact flag. RunConversion resets it before each contact, AddContactCategories or the
    ''' contact_no test sets it, and it is read when the Employer relation row is built.
    ''' </summary>
    Private mbol_MainContact As Boolean = False

#End Region

#Region " Property Declarations "

    Public Property SourceConnectionString() As String
        Get
            Return mstr_SourceConnectionString
        End Get
        Set(ByVal Value As String)
            mstr_SourceConnectionString = Value
        End Set
    End Property

    Public Property DestinationConnectionString() As String

        Get
            Return mstr_DestinationConnectionString
        End Get
        Set(ByVal Value As String)
            mstr_DestinationConnectionString = Value
        End Set

    End Property


#End Region


#Region " Public Sub Routines "

    ''' <summary>
    ''' Reads both connection strings once, so they must be set first; changing the properties
    ''' afterwards has no effect on this run. The connection is not opened here, because
    ''' OdbcDataAdapter.Fill opens and closes a closed connection by itself.
    ''' </summary>
    Public Sub InitializeConversion()
        Try


            mobj_SourceConnectionObject = New OdbcConnection(mstr_SourceConnectionString)
            mobj_SourceDataAdapter = New OdbcDataAdapter
            mobj_SourceDataAdapter.SelectCommand = New OdbcCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            ' Timeout is in seconds and applies to every query, because all of them reuse this one
            ' command.
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360

            mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)

        Catch ex As Exception
            Throw ex

        End Try
    End Sub
    ''' <summary>
    ''' Must be called before RunConversion, since RunConversion and MapProfileDataRow write
    ''' progress lines to this object without checking it.
    ''' </summary>
    Public Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)
        mobj_Message = StatusMessage
    End Sub
    ''' <summary>
    ''' Order matters here. The code tables and hashtables are built first, then every profile and
    ''' its dependent rows are mapped in memory, and only then are all tables written.
    ''' </summary>
    Public Sub RunConversion()

        Try
            ' Logs the process ID so that runs can be told apart in the status output.
            mobj_Message.AddMessage("Conversion Started:  " & Date.Now.ToString.Trim & " PID:  " & System.Diagnostics.Process.GetCurrentProcess.Id, StatusMessage.MessageType.Message)

            'this handles the integer codes (MemberType, ActivityType, ListingCategory)
            AddIntCodes()

            'Drives the population of profile and affpro
            Dim tblMEMBERS As New DataTable
            ' The two statements are identical except for the table that supplies business_desc.
            ' The join to membership_level supplies type, cost and unit_cost, which billing and
            ' the affiliation code read.
            If mbol_UseMembersBusDesc Then
                mobj_SourceDataAdapter.SelectCommand.CommandText = "select members.*, type, cost, unit_cost, members.business_desc, no_of_employees, no_of_employees_pt from members left outer join membership_level on membership_level = level_no left outer join member_info on members.member_no = member_info.member_no where members.member_no > 0 order by members.member_no"
            Else
                mobj_SourceDataAdapter.SelectCommand.CommandText = "select members.*, type, cost, unit_cost, member_info.business_desc, no_of_employees, no_of_employees_pt from members left outer join membership_level on membership_level = level_no left outer join member_info on members.member_no = member_info.member_no where members.member_no > 0 order by members.member_no"

            End If
            ' The filter "member_no > 0" skips zero and negative member numbers. The ordering
            ' makes organization profiles arrive in ascending ID order.
            mobj_SourceDataAdapter.Fill(tblMEMBERS)


            For Each MemberRow As DataRow In tblMEMBERS.Rows
                ' MapProfileDataRow fills this detached row and returns the same object, which is
                ' then added to the table.
                Dim NewOrgProfileRow As dsProfile.ProfileRow = mobj_DestTable_Profile.NewProfileRow()
                NewOrgProfileRow = MapProfileDataRow(MemberRow, NewOrgProfileRow, True, Nothing)
                mobj_DestTable_Profile.Rows.Add(NewOrgProfileRow)

                Dim tblCONTACTS As New DataTable
                ' The member number is concatenated into the SQL text. Contacts are ordered by
                ' contact_no, so the individual IDs follow that order within each member.
                mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from contacts where member_no = " & MemberRow("member_no") & " order by contact_no"
                mobj_SourceDataAdapter.Fill(tblCONTACTS)
                For Each PersonRow As DataRow In tblCONTACTS.Rows
                    ' Incremented before mapping because MapProfileDataRow reads this field both
                    ' for the individual's ProfileId and for the relation rows.
                    mint_INDProfileID += 1
                    ' Cleared for each contact so that a main-contact flag set for one contact
                    ' does not carry over to the next.
                    mbol_MainContact = False
                    Dim NewINDProfileRow As dsProfile.ProfileRow = mobj_DestTable_Profile.NewProfileRow()
                    NewINDProfileRow = MapProfileDataRow(MemberRow, NewINDProfileRow, False, PersonRow)
                    mobj_DestTable_Profile.Rows.Add(NewINDProfileRow)
                Next
            Next

            'from v13.1, we are no longer clearing previous data.  data can be wiped from the WC_Admin site instead when appropriate
            mobj_ConversionGateway.ClearAllAffProRecords(Nothing)

            'Now, populate the prepared datatables into the database
            mobj_ConversionGateway.PopulateProfileTable(mobj_DestTable_Profile, True, True, Nothing)
            ' Profiles are written first, ahead of every table whose rows carry a ProfileID.
            mobj_ConversionGateway.PopulateProfileAddressTable(mobj_DestTableProfileAddress, False, False, Nothing)
            mobj_ConversionGateway.PopulateProfileRelations(mobj_DestTable_ProfileRelations, True, False, Nothing)
            mobj_ConversionGateway.PopulateProfileCustomFieldsTable(mobj_DestTable_ProfileCustomFields, True, False, Nothing)
            mobj_ConversionGateway.PopulateProfileNotesTable(mobj_DestTable_ProfileNotes, True, False, Nothing)
            mobj_ConversionGateway.PopulateBillingTable(mobj_DestTable_Billing, True, False, Nothing)
            mobj_ConversionGateway.PopulateMemberTable(mobj_DestTable_Member, True, False, Nothing)
            mobj_ConversionGateway.PopulateMemberActivityTable(mobj_DestTable_MemberActivity, True, False, Nothing)
            ' Affiliations are written before AffPro, whose rows refer to the AffCode values
            ' created alongside them in MapAffPro.
            mobj_ConversionGateway.PopulateAffiliationTable(mobj_DestTable_Affiliation, True, False, Nothing)
            mobj_ConversionGateway.PopulateAffProTable(mobj_DestTable_AffPro, False, False, Nothing)
            mobj_ConversionGateway.PopulateListingTable(mobj_DestTable_Listing, True, False, Nothing)

            mobj_Message.AddMessage("Conversion Completed:  " & Date.Now.ToString.Trim, StatusMessage.MessageType.Message)

        Catch ex As Exception
            ' Rethrows only the base exception's text inside a plain Exception, so callers lose
            ' the original exception type.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub


#End Region

#Region " Private Sub Routines "

    ''' <summary>
    ''' Works in two modes. With blnOrganization True it maps the member row, and SourceRowIND may
    ''' be Nothing. With False, both rows are needed, because the website and the fallback phone and
    ''' fax come from the member row. Besides filling DestRow, it adds rows to the member, billing,
    ''' activity, listing, address, notes, affiliation and relation tables, and it returns the same
    ''' row it was given.
    ''' </summary>
    Public Function MapProfileDataRow(ByVal SourceRowORG As DataRow, ByVal DestRow As dsProfile.ProfileRow, ByVal blnOrganization As Boolean, Optional ByVal SourceRowIND As DataRow = Nothing) As dsProfile.ProfileRow

        Try

            DestRow.OrgInd = blnOrganization
            If DestRow.OrgInd = True Then

                mobj_Message.AddMessage("ORG " & SourceRowORG.Item("member_no").ToString.Trim & " " & SourceRowORG.Item("name").ToString.Trim, StatusMessage.MessageType.Message)

                ' Organization IDs equal the source member numbers. AddBilling and AddProfileNotes
                ' query the source by this value as member_no.
                DestRow.ProfileId = SourceRowORG.Item("member_no")
                DestRow.OrgName = SourceRowORG.Item("name").ToString.Trim
                DestRow.ReportName = DestRow.OrgName
                ' A case-sensitive prefix test, so "The Corner Shop" sorts as "Corner Shop" but
                ' "the corner shop" keeps its article.
                If DestRow.OrgName.StartsWith("The ") Then
                    DestRow.ASF = DestRow.OrgName.Substring(4)
                Else
                    DestRow.ASF = DestRow.OrgName
                End If

                If mobj_ConversionGateway.IFNull(SourceRowORG.Item("type"), "").ToString.Trim <> "" Then
                    ' The membership level type becomes an affiliation code with type ID 2.
                    MapAffPro(DestRow.ProfileId, SourceRowORG.Item("type").ToString.Trim, 2)
                End If


                ' A Hashtable returns Nothing for a missing key, so a status code that AddIntCodes
                ' did not load looks up Nothing here.
                DestRow.CustStatus = mhst_MemberType.Item(SourceRowORG.Item("status").ToString.Trim)

                ' The member and prospect tests are independent, so a code listed in both would
                ' set both flags.
                If marl_MemberCodes.Contains(SourceRowORG.Item("status").ToString.Trim) = True Then
                    DestRow.Member = True
                End If
                If marl_ProspectCodes.Contains(SourceRowORG.Item("status").ToString.Trim) = True Then
                    DestRow.Prospect = True
                End If

                If DestRow.Member = True Then
                    ' January is the fallback anchor month when date_joined is not a valid date.
                    Dim intMemberAnchorMonth As Integer = 1
                    If mobj_ConversionGateway.IsValidDate(SourceRowORG.Item("date_joined")) = True Then
                        AddMember(DestRow.ProfileId, CDate(SourceRowORG.Item("date_joined")))
                        intMemberAnchorMonth = CDate(SourceRowORG.Item("date_joined")).Month
                    Else
                        ' A fixed placeholder member-since date is used when date_joined is not
                        ' valid, so every member still gets a Member row.
                        AddMember(DestRow.ProfileId, CDate("1/1/1900"))
                    End If

                    Dim dblBase As Double = 0
                    Dim dblUnitCost As Double = 0
                    Dim dblUnits As Double = 0
                    ' Null cost, unit_cost or no_of_units values are treated as 0.
                    If Not IsDBNull(SourceRowORG.Item("cost")) Then dblBase = SourceRowORG.Item("cost")
                    If Not IsDBNull(SourceRowORG.Item("unit_cost")) Then dblUnitCost = SourceRowORG.Item("unit_cost")
                    If Not IsDBNull(SourceRowORG.Item("no_of_units")) Then dblUnits = SourceRowORG.Item("no_of_units")

                    ' Unit cost alone does not create billing. For example, cost 0, units 0 and
                    ' unit_cost 50 produce no Billing row.
                    If dblBase > 0 Or dblUnits > 0 Then
                        AddBilling(DestRow.ProfileId, intMemberAnchorMonth, dblBase, dblUnitCost, dblUnits)
                    End If
                End If

                ' The full-time employee count is taken from no_of_units, not from the
                ' no_of_employees column that the query also selects.
                If mobj_ConversionGateway.IFNull(SourceRowORG.Item("no_of_units"), 0) > 0 Then
                    DestRow.EmployeesFT = SourceRowORG.Item("no_of_units")
                End If

                ' Join and Drop activities depend only on valid dates, not on member status, so
                ' non-members can get activity rows too.
                If mobj_ConversionGateway.IsValidDate(SourceRowORG.Item("date_joined")) = True Then
                    AddMemberActivity(DestRow.ProfileId, SourceRowORG.Item("date_joined"), "Join", "")
                End If
                If mobj_ConversionGateway.IsValidDate(SourceRowORG.Item("date_dropped")) = True Then
                    ' drop_reason is passed as the hashtable key. An empty or null reason falls
                    ' back to the key "Drop", which AddIntCodes registers as the miscellaneous
                    ' drop type.
                    AddMemberActivity(DestRow.ProfileId, SourceRowORG.Item("date_dropped"), "Drop", mobj_ConversionGateway.IFNull(SourceRowORG.Item("drop_reason"), "Drop").ToString.Trim)
                End If

                ' Each of the three business type codes that is positive becomes a listing. Only
                ' the first is marked primary, and all three share the same description.
                If mobj_ConversionGateway.IFNull(SourceRowORG.Item("business_type_1"), 0) > 0 Then
                    AddListing(SourceRowORG.Item("business_type_1"), DestRow.ProfileId, True, SourceRowORG.Item("business_desc").ToString.Trim)
                End If
                If mobj_ConversionGateway.IFNull(SourceRowORG.Item("business_type_2"), 0) > 0 Then
                    AddListing(SourceRowORG.Item("business_type_2"), DestRow.ProfileId, False, SourceRowORG.Item("business_desc").ToString.Trim)
                End If
                If mobj_ConversionGateway.IFNull(SourceRowORG.Item("business_type_3"), 0) > 0 Then
                    AddListing(SourceRowORG.Item("business_type_3"), DestRow.ProfileId, False, SourceRowORG.Item("business_desc").ToString.Trim)
                End If

                ' When addr_2 is filled, the physical address becomes the profile's main address,
                ' and addr_1, city, state and zip go into a separate Mailing address row through
                ' MapAddress.
                If SourceRowORG.Item("addr_2").ToString.Trim <> "" Then
                    DestRow.Address1 = SourceRowORG.Item("addr_2").ToString.Trim
                    DestRow.Address2 = ""
                    DestRow.City = SourceRowORG.Item("physical_city").ToString.Trim
                    DestRow.State = SourceRowORG.Item("physical_state").ToString.Trim
                    ' Zip split: "12345-6789" gives Zip "12345" and, being longer than 6
                    ' characters and containing a dash, ZipExt "6789". "123456789" gives ZipExt
                    ' from position 5, also "6789". "12345-" (length 6) gives an empty ZipExt, and
                    ' anything shorter than 5 characters clears both fields.
                    If Len(SourceRowORG.Item("physical_zip").ToString.Trim) >= 5 Then
                        DestRow.Zip = SourceRowORG.Item("physical_zip").ToString.Trim.Substring(0, 5)
                        If Len(SourceRowORG.Item("physical_zip").ToString.Trim) > 6 Then
                            If SourceRowORG.Item("physical_zip").ToString.Trim.Contains("-") Then
                                DestRow.ZipExt = SourceRowORG.Item("physical_zip").ToString.Trim.Substring(6)
                            Else
                                DestRow.ZipExt = SourceRowORG.Item("physical_zip").ToString.Trim.Substring(5)
                            End If
                        Else
                            DestRow.ZipExt = ""
                        End If
                    Else
                        DestRow.Zip = ""
                        DestRow.ZipExt = ""
                    End If
                    MapAddress(DestRow.ProfileId, SourceRowORG, "Mailing")

                Else
                    ' Without addr_2, the profile keeps addr_1 as its main address and no extra
                    ' address row is added.
                    DestRow.Address1 = SourceRowORG.Item("addr_1").ToString.Trim
                    DestRow.Address2 = ""
                    DestRow.City = SourceRowORG.Item("city").ToString.Trim
                    DestRow.State = SourceRowORG.Item("state").ToString.Trim
                    If Len(SourceRowORG.Item("zip").ToString.Trim) >= 5 Then
                        DestRow.Zip = SourceRowORG.Item("zip").ToString.Trim.Substring(0, 5)
                        If Len(SourceRowORG.Item("zip").ToString.Trim) > 6 Then
                            If SourceRowORG.Item("zip").ToString.Trim.Contains("-") Then
                                DestRow.ZipExt = SourceRowORG.Item("zip").ToString.Trim.Substring(6)
                            Else
                                DestRow.ZipExt = SourceRowORG.Item("zip").ToString.Trim.Substring(5)
                            End If
                        Else
                            DestRow.ZipExt = ""
                        End If
                    Else
                        DestRow.Zip = ""
                        DestRow.ZipExt = ""
                    End If
                End If

                ' For organizations, phone_no_1 is the work phone and phone_no_2 the home phone,
                ' each run through FormatPhone.
                DestRow.WorkPhone = FormatPhone(mobj_ConversionGateway.IFNull(SourceRowORG.Item("phone_no_1"), "").ToString.Trim)
                DestRow.Ext = ""

                DestRow.Fax = FormatPhone(mobj_ConversionGateway.IFNull(SourceRowORG.Item("fax_no"), "").ToString.Trim)

                DestRow.HomePhone = FormatPhone(mobj_ConversionGateway.IFNull(SourceRowORG.Item("phone_no_2"), "").ToString.Trim)

                DestRow.Email = SourceRowORG.Item("email_address").ToString.Trim

                ' Notes are gathered only for organization profiles, keyed by member number.
                AddProfileNotes(DestRow.ProfileId)

            Else

                mobj_Message.AddMessage("IND " & SourceRowIND.Item("first_name").ToString.Trim & " " & SourceRowIND.Item("last_name").ToString.Trim, StatusMessage.MessageType.Message)

                ' Uses the counter that RunConversion just incremented.
                DestRow.ProfileId = mint_INDProfileID
                DestRow.UC1 = SourceRowIND.Item("contact_no").ToString.Trim
                DestRow.FirstName = SourceRowIND.Item("first_name").ToString.Trim
                DestRow.LastName = SourceRowIND.Item("last_name").ToString.Trim
                DestRow.Prefix = Left(SourceRowIND.Item("prefix").ToString.Trim, mobj_DestTable_Profile.PrefixColumn.MaxLength)
                DestRow.Suffix = Left(SourceRowIND.Item("suffix").ToString.Trim, mobj_DestTable_Profile.SuffixColumn.MaxLength)
                ' For example, first name "Pat" and last name "Lee" give ReportName "Pat Lee" and
                ' ASF "Lee, Pat".
                DestRow.ReportName = DestRow.FirstName & " " & DestRow.LastName
                DestRow.ASF = DestRow.LastName & ", " & DestRow.FirstName

                DestRow.Title = Left(SourceRowIND.Item("title").ToString.Trim, 50)

                ' contact_method 3 means FAX; every other value gives EMail.
                If SourceRowIND.Item("contact_method") = 3 Then
                    DestRow.PreferedContact = "FAX"
                Else
                    DestRow.PreferedContact = "EMail"
                End If

                ' Same address and zip rules as the organization branch, applied to the contact's
                ' own columns.
                If SourceRowIND.Item("addr_2").ToString.Trim <> "" Then
                    DestRow.Address1 = SourceRowIND.Item("addr_2").ToString.Trim
                    DestRow.Address2 = ""
                    DestRow.City = SourceRowIND.Item("physical_city").ToString.Trim
                    DestRow.State = SourceRowIND.Item("physical_state").ToString.Trim
                    If Len(SourceRowIND.Item("physical_zip").ToString.Trim) >= 5 Then
                        DestRow.Zip = SourceRowIND.Item("physical_zip").ToString.Trim.Substring(0, 5)
                        If Len(SourceRowIND.Item("physical_zip").ToString.Trim) > 6 Then
                            If SourceRowIND.Item("physical_zip").ToString.Trim.Contains("-") Then
                                DestRow.ZipExt = SourceRowIND.Item("physical_zip").ToString.Trim.Substring(6)
                            Else
                                DestRow.ZipExt = SourceRowIND.Item("physical_zip").ToString.Trim.Substring(5)
                            End If
                        Else
                            DestRow.ZipExt = ""
                        End If
                    Else
                        DestRow.Zip = ""
                        DestRow.ZipExt = ""
                    End If

                    MapAddress(DestRow.ProfileId, SourceRowIND, "Mailing")
                Else
                    DestRow.Address1 = SourceRowIND.Item("addr_1").ToString.Trim
                    DestRow.Address2 = ""
                    DestRow.City = SourceRowIND.Item("city").ToString.Trim
                    DestRow.State = SourceRowIND.Item("state").ToString.Trim
                    If Len(SourceRowIND.Item("zip").ToString.Trim) >= 5 Then
                        DestRow.Zip = SourceRowIND.Item("zip").ToString.Trim.Substring(0, 5)
                        If Len(SourceRowIND.Item("zip").ToString.Trim) > 6 Then
                            If SourceRowIND.Item("zip").ToString.Trim.Contains("-") Then
                                DestRow.ZipExt = SourceRowIND.Item("zip").ToString.Trim.Substring(6)
                            Else
                                DestRow.ZipExt = SourceRowIND.Item("zip").ToString.Trim.Substring(5)
                            End If
                        Else
                            DestRow.ZipExt = ""
                        End If
                    Else
                        DestRow.Zip = ""
                        DestRow.ZipExt = ""
                    End If

                End If

                ' Cell and home phones are cleared first, so only the phone type cases below fill
                ' them.
                DestRow.CellPhone = ""

                DestRow.HomePhone = ""

                ' A null phone_type_1 counts as 0 (work). A work type with an empty number falls
                ' back to the organization's phone_no_1. Type 1 sets nothing, and types 1 and 2
                ' leave WorkPhone unassigned. A type 2 number is stored as trimmed text without
                ' FormatPhone.
                Select Case mobj_ConversionGateway.IFNull(SourceRowIND.Item("phone_type_1"), 0)
                    Case 0 'work phone
                        If mobj_ConversionGateway.IFNull(SourceRowIND.Item("phone_no"), "").ToString.Trim <> "" Then
                            DestRow.WorkPhone = FormatPhone(mobj_ConversionGateway.IFNull(SourceRowIND.Item("phone_no"), "").ToString.Trim)
                            DestRow.Ext = mobj_ConversionGateway.IFNull(SourceRowIND.Item("extension"), "").ToString.Trim
                        Else
                            DestRow.WorkPhone = FormatPhone(mobj_ConversionGateway.IFNull(SourceRowORG.Item("phone_no_1"), "").ToString.Trim)
                            DestRow.Ext = ""
                        End If

                    Case 1 'home phone
                    Case 2 'cell phone
                        DestRow.CellPhone = mobj_ConversionGateway.IFNull(SourceRowIND.Item("phone_no"), "").ToString.Trim
                End Select

                ' phone_type_2 type 0 is ignored. A type 2 number here replaces any cell phone set
                ' from the first number.
                Select Case mobj_ConversionGateway.IFNull(SourceRowIND.Item("phone_type_2"), 0)
                    Case 0 'work phone
                    Case 1 'home phone
                        DestRow.HomePhone = FormatPhone(mobj_ConversionGateway.IFNull(SourceRowIND.Item("phone_no_2"), "").ToString.Trim)
                    Case 2 'cell phone
                        DestRow.CellPhone = FormatPhone(mobj_ConversionGateway.IFNull(SourceRowIND.Item("phone_no_2"), "").ToString.Trim)
                End Select

                ' An empty contact fax falls back to the organization's fax.
                If mobj_ConversionGateway.IFNull(SourceRowIND.Item("fax_no"), "").ToString.Trim <> "" Then
                    DestRow.Fax = FormatPhone(mobj_ConversionGateway.IFNull(SourceRowIND.Item("fax_no"), "").ToString.Trim)
                Else
                    DestRow.Fax = FormatPhone(mobj_ConversionGateway.IFNull(SourceRowORG.Item("fax_no"), "").ToString.Trim)
                End If

                DestRow.Email = SourceRowIND.Item("email_address").ToString.Trim

                ' With categories on, only a "Primary Contact" category marks the main contact.
                ' With categories off, contact_no 1 is the main contact.
                If mbol_UseContactCategories = True Then
                    AddContactCategories(DestRow.ProfileId, SourceRowIND.Item("contact_no"), SourceRowIND.Item("member_no"))
                ElseIf SourceRowIND.Item("contact_no") = 1 Then
                    mbol_MainContact = True
                End If

            End If

            ' Set for both modes from the organization row, so every contact shares its member's
            ' web site.
            DestRow.Website = SourceRowORG.Item("web_site").ToString.Trim

            ' Both profile kinds default to the work phone.
            DestRow.PhoneDefault = "Work"

            DestRow.DateCreated = Date.Now
            DestRow.DateChanged = Date.Now


            ' Each individual gets two relation rows: member to person as Employer/Employee, and
            ' the mirror row. Only the first carries MainContact, ReceivesCommunication and Title.
            If DestRow.OrgInd = False Then
                Dim NewPRFirstRow As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow()
                Dim NewPRSecondRow As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow()
                ' The contact's member_no equals the organization's ProfileId, because
                ' organization IDs are member numbers.
                NewPRFirstRow.ProfileID = SourceRowIND.Item("member_no")
                ' At this point this holds the same value as DestRow.ProfileId.
                NewPRFirstRow.RelProfileID = mint_INDProfileID
                NewPRFirstRow.RelationTypeID = 1
                NewPRFirstRow.RelationType = "Employer"
                NewPRFirstRow.InvRelationTypeID = 2
                NewPRFirstRow.InvRelationType = "Employee"
                NewPRFirstRow.MainContact = mbol_MainContact
                NewPRFirstRow.ReceivesCommunication = True
                NewPRFirstRow.Title = DestRow.Title
                NewPRFirstRow.DateChanged = Date.Now
                NewPRFirstRow.DateCreated = Date.Now
                mobj_DestTable_ProfileRelations.Rows.Add(NewPRFirstRow)

                ' Swaps the IDs and types. For example, 5→1001 Employer (type 1) becomes 1001→5
                ' Employee (type 2).
                NewPRSecondRow.ProfileID = NewPRFirstRow.RelProfileID
                NewPRSecondRow.RelProfileID = NewPRFirstRow.ProfileID
                NewPRSecondRow.RelationTypeID = NewPRFirstRow.InvRelationTypeID
                NewPRSecondRow.InvRelationTypeID = NewPRFirstRow.RelationTypeID
                NewPRSecondRow.RelationType = NewPRFirstRow.InvRelationType
                NewPRSecondRow.InvRelationType = NewPRFirstRow.RelationType
                NewPRSecondRow.DateChanged = Date.Now
                NewPRSecondRow.DateCreated = Date.Now
                mobj_DestTable_ProfileRelations.Rows.Add(NewPRSecondRow)
            End If

            Return DestRow

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Looks up billing_info by member number. When there are several rows, the last one's cycle,
    ''' attention and yearly amount win, but every row flagged "Y" adds its own Billing address row.
    ''' Then one Billing row is built, with per-cycle prices derived from the yearly total.
    ''' </summary>
    Private Sub AddBilling(ByVal intProfileID As Integer, ByVal intAnchorMonth As Integer, ByVal dblBase As Double, ByVal dblUnitCost As Double, ByVal dblUnits As Double)
        Try
            ' With no billing_info row, "Y" falls to the Case Else below, giving a 12-month cycle.
            Dim strBillingCycle As String = "Y"
            Dim strAttention As String = ""
            Dim dblBilledPerYear As Double = 0

            Dim tblBillingInfo As New DataTable
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from billing_info where member_no = " & intProfileID
            mobj_SourceDataAdapter.Fill(tblBillingInfo)

            If tblBillingInfo.Rows.Count > 0 Then
                For Each BillingRow As DataRow In tblBillingInfo.Rows
                    strBillingCycle = BillingRow.Item("billing_schedule").ToString.Trim
                    strAttention = BillingRow.Item("bill_attn").ToString.Trim
                    ' Read on every row, but used only when mbol_UseBillingInfoAmount is True.
                    dblBilledPerYear = BillingRow.Item("yearly_dues_amt")

                    If BillingRow.Item("bill_address_flag").ToString.Trim.ToUpper = "Y" Then
                        MapAddress(intProfileID, BillingRow, "Billing")
                    End If
                Next
            End If

            Dim NewBillingRow As dsBilling.BillingRow = mobj_DestTable_Billing.NewBillingRow()
            NewBillingRow.ProfileID = intProfileID
            NewBillingRow.Attention = strAttention
            NewBillingRow.AnchorMonth = intAnchorMonth
            NewBillingRow.AnchorDay = 1
            ' The starting year is the year the conversion runs, not a year taken from the source
            ' data.
            NewBillingRow.StartingYear = Date.Now.Year
            NewBillingRow.ItemNum = 1
            NewBillingRow.RevenueItem = "Member Dues"
            ' IIf evaluates both branches and returns Object, which is converted when assigned to
            ' the typed column.
            NewBillingRow.BasePrice = IIf(mbol_UseBillingInfoAmount = True, 0, dblBase)
            NewBillingRow.Quantity = IIf(mbol_UseBillingInfoAmount = True, 1, dblUnits)
            NewBillingRow.UnitPrice = IIf(mbol_UseBillingInfoAmount = True, dblBilledPerYear, dblUnitCost)
            ' Example: base 100, unit price 25 and quantity 4 give a YearlyAmount of 200.
            NewBillingRow.YearlyAmount = Math.Round(NewBillingRow.BasePrice + (NewBillingRow.UnitPrice * NewBillingRow.Quantity), 2)

            ' Codes are compared after Trim and are case-sensitive, so "q" gets the 12-month
            ' cycle. Example with a yearly amount of 200, base 100 and unit price 25 on "Q":
            ' AmountPerCycle 50, BasePrice 25, UnitPrice 6.25. The per-cycle prices replace the
            ' yearly ones, while YearlyAmount stays yearly.
            Select Case strBillingCycle
                Case "Q"
                    NewBillingRow.BillingCycle = "Every 3 Months"
                    NewBillingRow.AmountPerCycle = Math.Round(NewBillingRow.YearlyAmount / 4, 2)
                    NewBillingRow.BasePrice = Math.Round(NewBillingRow.BasePrice / 4, 2)
                    NewBillingRow.UnitPrice = Math.Round(NewBillingRow.UnitPrice / 4, 2)
                Case "S"
                    NewBillingRow.BillingCycle = "Every 6 Months"
                    NewBillingRow.AmountPerCycle = Math.Round(NewBillingRow.YearlyAmount / 2, 2)
                    NewBillingRow.BasePrice = Math.Round(NewBillingRow.BasePrice / 2, 2)
                    NewBillingRow.UnitPrice = Math.Round(NewBillingRow.UnitPrice / 2, 2)
                Case "M"
                    NewBillingRow.BillingCycle = "Every Month"
                    NewBillingRow.AmountPerCycle = Math.Round(NewBillingRow.YearlyAmount / 12, 2)
                    NewBillingRow.BasePrice = Math.Round(NewBillingRow.BasePrice / 12, 2)
                    NewBillingRow.UnitPrice = Math.Round(NewBillingRow.UnitPrice / 12, 2)
                Case Else
                    NewBillingRow.BillingCycle = "Every 12 Months"
                    NewBillingRow.AmountPerCycle = NewBillingRow.YearlyAmount
            End Select

            NewBillingRow.DateCreated = Date.Now
            NewBillingRow.DateChanged = Date.Now
            NewBillingRow.ChangedBy = "wc conversion"

            mobj_DestTable_Billing.Rows.Add(NewBillingRow)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Called once for each organization flagged as a member.
    ''' </summary>
    Private Sub AddMember(ByVal intProfileID As Integer, ByVal dteMemberSinceDate As Date)
        Try
            Dim NewMemberRow As dsMember.MemberRow = mobj_DestTable_Member.NewMemberRow

            NewMemberRow.ProfileID = intProfileID
            NewMemberRow.MemberSince = dteMemberSinceDate
            NewMemberRow.DateCreated = Date.Now
            NewMemberRow.DateChanged = Date.Now

            mobj_DestTable_Member.Rows.Add(NewMemberRow)


        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Join uses the fixed ID 1, matching the first activity type written by AddIntCodes. Every
    ''' other type is looked up by strDropCode, not by strActivityType, and a missing key gives
    ''' Nothing.
    ''' </summary>
    Private Sub AddMemberActivity(ByVal intProfileID As Integer, ByVal dteActivityDate As String, ByVal strActivityType As String, Optional ByVal strDropCode As String = "")
        Dim NewMARow As dsMemberActivity.MemberActivityRow = mobj_DestTable_MemberActivity.NewMemberActivityRow
        NewMARow.ProfileID = intProfileID
        Select Case strActivityType
            Case "Join"
                NewMARow.ActivityTypeID = 1
                NewMARow.ActivityType = "Joined"
                NewMARow.Descr = "Initial Member Signup"
            Case Else
                NewMARow.ActivityTypeID = mhst_ActivityTypeIDs(strDropCode)
                NewMARow.ActivityType = mhst_ActivityTypes(strDropCode)
                NewMARow.Descr = NewMARow.ActivityType
        End Select
        ' The date parameter is a String, so the source date goes through its string form before
        ' CDate parses it back.
        NewMARow.ActivityDate = CDate(dteActivityDate)
        NewMARow.DateChanged = Date.Now
        NewMARow.DateCreated = Date.Now
        NewMARow.ChangedBy = "wc conversion"


        mobj_DestTable_MemberActivity.Rows.Add(NewMARow)

    End Sub

    ''' <summary>
    ''' Adds one custom field value for a profile, kept in the table that RunConversion writes at
    ''' the end.
    ''' </summary>
    Private Sub AddProfileCustomFields(ByVal intProfileID As Integer, ByVal strFieldValue As String, ByVal CustomFieldID As Integer)
        Try
            Dim NewCustomFields As dsProfileCustomFields.ProfileCustomFieldsRow = mobj_DestTable_ProfileCustomFields.NewProfileCustomFieldsRow

            NewCustomFields.CustomFieldID = CustomFieldID
            NewCustomFields.ProfileID = intProfileID
            NewCustomFields.FieldValue = strFieldValue
            mobj_DestTable_ProfileCustomFields.Rows.Add(NewCustomFields)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Ensures the "Member" and "All" affiliations exist once per run, and adds the given code's
    ''' affiliation once, with a case-insensitive check. It then always adds a link row, so the same
    ''' code given twice for one profile yields two links.
    ''' </summary>
    Private Sub MapAffPro(ByVal intProfileID As Integer, ByVal strAffCode As String, Optional ByVal intAffCodeTypeID As Integer = 0)
        Try
            Dim NewAffProRow As DsAffPro.AffProRow

            If marl_Aff.Contains("Member") = False Then
                Dim AffiliationRow As dsAffiliation1.AffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
                AffiliationRow.AffCode = "Member"
                AffiliationRow.Descr = "Member Profiles"
                mobj_DestTable_Affiliation.Rows.Add(AffiliationRow)
                marl_Aff.Add("Member")
            End If
            If marl_Aff.Contains("All") = False Then
                Dim AffiliationRow As dsAffiliation1.AffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
                AffiliationRow.AffCode = "All"
                AffiliationRow.Descr = "All Profiles"
                mobj_DestTable_Affiliation.Rows.Add(AffiliationRow)
                marl_Aff.Add("All")
            End If
            ' The first spelling seen is the one stored. For example, "Retail" then "RETAIL" give
            ' one Affiliation row, "Retail", and AffPro rows that each keep their own spelling.
            If marl_Aff.Contains(strAffCode.ToUpper) = False Then
                Dim AffiliationRow As dsAffiliation1.AffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
                AffiliationRow.AffCode = strAffCode
                ' The type ID is 2 for membership level types and 0 for contact categories; the
                ' "Member" and "All" rows leave it unset.
                AffiliationRow.AffCodeTypeID = intAffCodeTypeID
                AffiliationRow.Descr = strAffCode
                mobj_DestTable_Affiliation.Rows.Add(AffiliationRow)
                marl_Aff.Add(strAffCode.ToUpper)
            End If

            NewAffProRow = mobj_DestTable_AffPro.NewAffProRow
            NewAffProRow.AffCode = strAffCode
            NewAffProRow.ProfileID = intProfileID
            mobj_DestTable_AffPro.Rows.Add(NewAffProRow)




        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' "Mailing" reads addr_1, city, state and zip from a member or contact row. "Billing" reads
    ''' the bill_* columns from a billing_info row. Both get fixed placeholder start and end dates
    ''' and are never the profile default.
    ''' </summary>
    Private Sub MapAddress(ByVal intProfileID As Integer, ByVal SourceRow As DataRow, ByVal strAddressType As String)
        Dim ProfileAddressRow As dsProfileAddress.ProfileAddressRow = mobj_DestTableProfileAddress.NewProfileAddressRow
        ProfileAddressRow.AddressType = strAddressType
        ProfileAddressRow.ProfileID = intProfileID
        Select Case strAddressType
            Case "Mailing"
                ProfileAddressRow.AddressTypeID = 2
                ProfileAddressRow.Address1 = SourceRow.Item("addr_1").ToString.Trim
                ProfileAddressRow.Address2 = ""
                ProfileAddressRow.City = SourceRow.Item("city").ToString.Trim
                ProfileAddressRow.State = SourceRow.Item("state").ToString.Trim
                If Len(SourceRow.Item("zip").ToString.Trim) >= 5 Then
                    ProfileAddressRow.Zip = SourceRow.Item("zip").ToString.Trim.Substring(0, 5)
                    If Len(SourceRow.Item("zip").ToString.Trim) > 6 Then
                        If SourceRow.Item("zip").ToString.Trim.Contains("-") Then
                            ProfileAddressRow.ZipExt = SourceRow.Item("zip").ToString.Trim.Substring(6)
                        Else
                            ProfileAddressRow.ZipExt = SourceRow.Item("zip").ToString.Trim.Substring(5)
                        End If
                    Else
                        ProfileAddressRow.ZipExt = ""
                    End If
                Else
                    ProfileAddressRow.Zip = ""
                    ProfileAddressRow.ZipExt = ""
                End If
            Case "Billing"
                ' Address type IDs are fixed: 2 for Mailing and 4 for Billing.
                ProfileAddressRow.AddressTypeID = 4
                ProfileAddressRow.Address1 = SourceRow.Item("bill_address1").ToString.Trim
                ProfileAddressRow.Address2 = SourceRow.Item("bill_address2").ToString.Trim
                ProfileAddressRow.City = SourceRow.Item("bill_city").ToString.Trim
                ProfileAddressRow.State = SourceRow.Item("bill_state").ToString.Trim
                If Len(SourceRow.Item("bill_zip").ToString.Trim) >= 5 Then
                    ProfileAddressRow.Zip = SourceRow.Item("bill_zip").ToString.Trim.Substring(0, 5)
                    If Len(SourceRow.Item("bill_zip").ToString.Trim) > 6 Then
                        If SourceRow.Item("bill_zip").ToString.Trim.Contains("-") Then
                            ProfileAddressRow.ZipExt = SourceRow.Item("bill_zip").ToString.Trim.Substring(6)
                        Else
                            ProfileAddressRow.ZipExt = SourceRow.Item("bill_zip").ToString.Trim.Substring(5)
                        End If
                    Else
                        ProfileAddressRow.ZipExt = ""
                    End If
                Else
                    ProfileAddressRow.Zip = ""
                    ProfileAddressRow.ZipExt = ""
                End If
        End Select
        ProfileAddressRow.Country = ""
        ProfileAddressRow.County = ""
        ProfileAddressRow.DateChanged = Date.Now
        ProfileAddressRow.DateCreated = Date.Now
        ProfileAddressRow.Descr = ""
        ProfileAddressRow.EndDate = CDate("1/1/1900")
        ProfileAddressRow.ProfileDefault = False
        ProfileAddressRow.StartDate = CDate("1/1/1900")
        mobj_DestTableProfileAddress.Rows.Add(ProfileAddressRow)

    End Sub

    ''' <summary>
    ''' The category ID is the source business type code, the same value AddIntCodes used as
    ''' CategoryID for BUS_TYPE rows. Every listing is active, shown on the web and in print, and
    ''' never expires.
    ''' </summary>
    Public Sub AddListing(ByVal intCategoryID As Integer, ByVal intProfileId As Integer, ByVal bolPrimary As Boolean, ByVal strDescr As String)
        Try

            Dim NewListingRow As dsListing.ListingRow = mobj_DestTable_Listing.NewListingRow
            NewListingRow.ProfileID = intProfileId
            NewListingRow.CategoryID = intCategoryID
            NewListingRow.SubCategoryID = 0
            NewListingRow.Descr = strDescr
            NewListingRow.Expires = False
            NewListingRow.WebListing = True
            NewListingRow.PrintListing = True
            NewListingRow.PrimaryListing = bolPrimary
            NewListingRow.Active = True
            NewListingRow.Directions = ""
            NewListingRow.ListingPrefix = "ZZ"
            NewListingRow.ListingTypeID = mint_ListingTypeID
            NewListingRow.DetailsListingTypeID = NewListingRow.ListingTypeID
            NewListingRow.DefaultAppearance = True
            NewListingRow.OverrideProfileSettings = False
            NewListingRow.OverrideSystemPreferences = False

            NewListingRow.DateCreated = Date.Now
            NewListingRow.DateChanged = Date.Now
            NewListingRow.ChangedBy = "wc conversion"

            mobj_DestTable_Listing.Rows.Add(NewListingRow)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Writes three code tables before any profile is mapped, and fills the hashtables that mapping
    ''' reads. Activity IDs count from 1: Join is 1, miscellaneous Drop is 2, and drop reasons
    ''' follow from 3. Hashtable.Add throws on a duplicate key, so a repeated DROP_RSN or MEM_STATUS
    ''' code, or a drop code of "Drop", stops the run. A second call on the same instance would also
    ''' throw.
    ''' </summary>
    Private Sub AddIntCodes()


        '-------------------------------------------------------------------------------------------------------------
        'Activity Types
        '-------------------------------------------------------------------------------------------------------------
        Dim MAT_DT As New dsMemberActivityType.MemberActivityTypeDataTable
        Dim intActivityTypeID As Integer = 1

        '-------------------------------------------------------------------------------------------------------------
        'Member Type
        '-------------------------------------------------------------------------------------------------------------
        Dim MT_DT As New dsMemberType.MemberTypeDataTable


        '-------------------------------------------------------------------------------------------------------------
        'Listing Categories
        '-------------------------------------------------------------------------------------------------------------
        Dim LC_DT As New dsListingCategory.ListingCategoryDataTable

        'Hardcode activity types:  Join, Drop (misc)
        'Join
        Dim NewMAT_Join As dsMemberActivityType.MemberActivityTypeRow = MAT_DT.NewMemberActivityTypeRow
        NewMAT_Join.ActivityTypeID = intActivityTypeID
        NewMAT_Join.ActivityType = "Joined"
        NewMAT_Join.Descr = "Initial Member Signup"
        NewMAT_Join.AddCode = True
        NewMAT_Join.DateCreated = Date.Now
        NewMAT_Join.DateChanged = Date.Now
        MAT_DT.Rows.Add(NewMAT_Join)
        intActivityTypeID += 1

        'Drop
        Dim NewMAT_Drop As dsMemberActivityType.MemberActivityTypeRow = MAT_DT.NewMemberActivityTypeRow
        NewMAT_Drop.ActivityTypeID = intActivityTypeID
        NewMAT_Drop.ActivityType = "Dropped - Miscellaneous"
        NewMAT_Drop.Descr = "Member Dropped"
        NewMAT_Drop.DropCode = True
        NewMAT_Drop.DateCreated = Date.Now
        NewMAT_Drop.DateChanged = Date.Now
        MAT_DT.Rows.Add(NewMAT_Drop)
        ' Join is not added to the hashtables because AddMemberActivity sets its ID and text
        ' directly.
        mhst_ActivityTypeIDs.Add("Drop", NewMAT_Drop.ActivityTypeID)
        mhst_ActivityTypes.Add("Drop", NewMAT_Drop.ActivityType)
        intActivityTypeID += 1


        '-------------------------------------------------------------------------------------------------------------
        'Query code tables
        '-------------------------------------------------------------------------------------------------------------
        Dim tblCodes As New DataTable
        ' Rows with an empty type or description are skipped. Sorting by code_type groups the
        ' types, but IDs among drop reasons follow whatever row order the source returns within
        ' that type.
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from code_table_int where code_type <> '' and description <> '' order by code_type"
        mobj_SourceDataAdapter.Fill(tblCodes)

        For Each DescriptionRow As DataRow In tblCodes.Rows

            ' The type match ignores case and surrounding spaces, and rows of any other type are
            ' ignored.
            Select Case DescriptionRow.Item("code_type").ToString.Trim.ToUpper
                Case "DROP_RSN"
                    Dim NewMAT As dsMemberActivityType.MemberActivityTypeRow = MAT_DT.NewMemberActivityTypeRow
                    NewMAT.ActivityTypeID = intActivityTypeID
                    NewMAT.ActivityType = "Drop - " & DescriptionRow.Item("description").ToString.Trim
                    NewMAT.Descr = NewMAT.ActivityType
                    NewMAT.DropCode = True
                    NewMAT.DateCreated = Date.Now
                    NewMAT.DateChanged = Date.Now
                    MAT_DT.Rows.Add(NewMAT)
                    ' The key is the trimmed code text. AddMemberActivity looks up the trimmed
                    ' drop_reason, so the two must match as strings.
                    mhst_ActivityTypeIDs.Add(DescriptionRow.Item("code").ToString.Trim, NewMAT.ActivityTypeID)
                    mhst_ActivityTypes.Add(DescriptionRow.Item("code").ToString.Trim, NewMAT.ActivityType)
                    intActivityTypeID += 1

                Case "MEM_STATUS"
                    Dim NewMT As dsMemberType.MemberTypeRow = MT_DT.NewMemberTypeRow
                    NewMT.MemberType = DescriptionRow.Item("description").ToString.Trim
                    NewMT.MemberTypeDescr = NewMT.MemberType
                    NewMT.DateCreated = Date.Now
                    NewMT.DateChanged = Date.Now
                    MT_DT.Rows.Add(NewMT)
                    ' The same trimmed code text that MapProfileDataRow uses for the CustStatus
                    ' lookup.
                    mhst_MemberType.Add(DescriptionRow.Item("code").ToString.Trim, NewMT.MemberType)

                Case "BUS_TYPE"
                    ' Catches descriptions that are blank only after Trim, which the query's
                    ' comparison with '' may let through.
                    If DescriptionRow.Item("description").ToString.Trim <> "" Then 'Do not add a category if there is no description
                        Dim NewLC As dsListingCategory.ListingCategoryRow = LC_DT.NewListingCategoryRow
                        ' The code becomes the category ID directly, so BUS_TYPE codes must
                        ' convert to integers.
                        NewLC.CategoryID = DescriptionRow.Item("code")
                        NewLC.Category = DescriptionRow.Item("description").ToString.Trim
                        NewLC.DateChanged = Date.Now
                        NewLC.DateCreated = Date.Now
                        NewLC.ChangedBy = "wc conversion"
                        LC_DT.Rows.Add(NewLC)
                    End If
                Case Else

            End Select

        Next

        'now populate the data into the tables
        mobj_ConversionGateway.PopulateMemberActivityTypeTable(MAT_DT, True, True, Nothing)
        mobj_ConversionGateway.PopulateMemberTypeTable(MT_DT, True, False, Nothing)
        mobj_ConversionGateway.PopulateListingCategoryTable(LC_DT, True, True, True, Nothing)

    End Sub

    ''' <summary>
    ''' Strips dashes and spaces, then formats by digit count. For example, "555-123-4567" becomes
    ''' "(555) 123-4567", "555123456789" becomes "(555) 123-4567 89", and "1234567" becomes "(XXX)
    ''' 123-4567". Any other length is returned unformatted. Each formatted result is longer than
    ''' the next test's length, so at most one format applies.
    ''' </summary>
    Private Function FormatPhone(ByVal strPhone As Object) As String
        ' The replace runs only when a dash appears after the first character, but once it runs it
        ' removes every dash; the space check below works the same way.
        If strPhone.ToString.Trim.IndexOf("-") > 0 Then
            strPhone = strPhone.ToString.Trim.Replace("-", "")
        End If
        If strPhone.ToString.Trim.IndexOf(" ") > 0 Then
            strPhone = strPhone.ToString.Trim.Replace(" ", "")
        End If

        If strPhone.ToString.Trim.Length > 10 Then
            strPhone = "(" & Left(strPhone, 3) & ") " & Mid(strPhone, 4, 3) & "-" & Mid(strPhone, 7, 4) & " " & Mid(strPhone, 11)
        End If
        If strPhone.ToString.Trim.Length = 10 Then
            strPhone = "(" & Left(strPhone, 3) & ") " & Mid(strPhone, 4, 3) & "-" & Mid(strPhone, 7)
        End If
        If strPhone.ToString.Trim.Length = 7 Then
            strPhone = "(XXX) " & Left(strPhone, 3) & "-" & Mid(strPhone, 4)
        End If
        Return strPhone
    End Function

    ''' <summary>
    ''' Joins all of a member's notes into one text, separated by a blank line, and adds a row only
    ''' when the result is not empty. The query has no ORDER BY, so the note order is whatever the
    ''' source returns.
    ''' </summary>
    Private Sub AddProfileNotes(ByVal intProfileID As Integer)
        Try
            Dim tblNotes As New DataTable
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select notes from member_notes where member_no = " & intProfileID
            mobj_SourceDataAdapter.Fill(tblNotes)

            Dim intNoteCount As Integer = 1
            Dim strNotes As String = ""
            For Each NotesRow As DataRow In tblNotes.Rows
                ' The counter only tells the first note apart, so no separator comes before the
                ' first note.
                If intNoteCount = 1 Then
                    strNotes = NotesRow.Item("notes").ToString.Trim
                    intNoteCount += 1
                Else
                    strNotes &= vbCrLf & vbCrLf & NotesRow.Item("notes").ToString.Trim
                    intNoteCount += 1
                End If
            Next

            If strNotes <> "" Then
                Dim NewNotesRow As dsProfileNotes.ProfileNotesRow = mobj_DestTable_ProfileNotes.NewProfileNotesRow
                NewNotesRow.ProfileID = intProfileID
                NewNotesRow.Notes = strNotes
                mobj_DestTable_ProfileNotes.Rows.Add(NewNotesRow)
            End If

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Reads the contact's category descriptions. The main-contact description sets the flag, and
    ''' every other description becomes an affiliation code with type 0. The comparison uses the
    ''' untrimmed description, while the affiliation code is trimmed.
    ''' </summary>
    Private Sub AddContactCategories(ByVal intProfileID As Integer, ByVal intContactNo As Integer, ByVal intMemberNo As Integer)
        Try
            Dim tblContactCategories As New DataTable
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select description from categories inner join contact_categories on categories.category_no = contact_categories.category_no where contact_no = " & intContactNo & " and member_no = " & intMemberNo
            mobj_SourceDataAdapter.Fill(tblContactCategories)

            For Each CatRow As DataRow In tblContactCategories.Rows
                If CatRow.Item("description") = mstr_MainContactDescr Then
                    mbol_MainContact = True
                Else
                    MapAffPro(intProfileID, CatRow.Item("description").ToString.Trim, 0)
                End If
            Next

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)

        End Try
    End Sub

#End Region

End Class
