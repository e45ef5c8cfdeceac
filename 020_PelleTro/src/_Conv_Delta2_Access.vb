' Reads a source database over OLE DB and reshapes its contacts, addresses, relations, attributes,
' notes, committees and open invoices into typed destination DataTables. Each table is then handed
' to the conversion gateway, which writes it to the destination database. InitializeConversion
' must run first because it builds the connection, the shared adapter and the gateway that every
' other method uses, and SetStatusMessage must supply the message sink before RunConversion.
' RunConversion loads lookup data and standalone tables, then passes each source contact through
' MapProfileDataRow, which fans out into class-level tables for notes, attributes, affiliations,
' members, listings and billing. Hashtables and the affiliation list filled in early steps are
' read by later ones, so the call order matters, and the accumulated tables are written in a fixed
' sequence at the end.
Imports System.Data.OleDb
Imports System.ComponentModel

''' <summary>
''' Converts Delta2 access database to SQL BelbeNix database
''' </summary>
Public Class _Conv_Delta2_Access

#Region "Class Variables"

    'Conversion Gateway
    Private mobj_ConversionGateway As Belbenix_Conversion

    'Connestion Strings
    Private mstr_SourceConnectionString As String = ""
    ''' <summary>
    ''' Passed to the gateway constructor in InitializeConversion, so it has to be assigned before
    ''' that call; changing it afterwards has no effect on the existing gateway.
    ''' </summary>
    Private mstr_DestinationConnectionString As String = ""

    'Source Objects
    Private mobj_SourceConnectionObject As OleDbConnection
    ''' <summary>
    ''' One adapter serves every read in the class. Each method overwrites SelectCommand.CommandText
    ''' and then calls Fill, so reads run strictly one after another, and a command text is only
    ''' meaningful until the next method replaces it.
    ''' </summary>
    Private mobj_SourceDataAdapter As OleDbDataAdapter
    ''' <summary>
    ''' Holds the joined contact and status rows that RunConversion iterates to build profile rows.
    ''' </summary>
    Private mobj_SourceTable_Profile As New Data.DataTable

    'Destination Tables
    Private mobj_DestTable_Profile As New dsProfile.ProfileDataTable
    ''' <summary>
    ''' Collects the home and vacation address rows built by MapAddress; they are written in one
    ''' batch after the profile table.
    ''' </summary>
    Private mobj_DestTableProfileAddress As New dsProfileAddress.ProfileAddressDataTable
    ''' <summary>
    ''' Receives a forward row and an inverse row for each employment relation handled in
    ''' CreateProfileRelations.
    ''' </summary>
    Private mobj_DestTable_ProfileRelations As New dsProfileRelations.ProfileRelationsDataTable
    Private mobj_DestTable_ProfileNotes As New dsProfileNotes.ProfileNotesDataTable

    'Profile Lookups
    Private mhst_IND As New Hashtable
    Private mhst_Address As New Hashtable
    ''' <summary>
    ''' Maps relation definition id, stored as text, to the trimmed relation name; filled by
    ''' Fill_mhst_RelationDef.
    ''' </summary>
    Private mhst_RelationDef As New Hashtable
    ''' <summary>
    ''' Member rows queued by AddMember for profiles flagged as members.
    ''' </summary>
    Private mobj_DestTable_Member As New dsMember.MemberDataTable
    ''' <summary>
    ''' Join, Re-Join and Drop activity rows queued by AddMemberActivity from the dates found in
    ''' Add_Attributes.
    ''' </summary>
    Private mobj_DestTable_MemberActivity As New dsMemberActivity.MemberActivityDataTable
    Private mobj_DestTable_MemberActivityType As New dsMemberActivityType.MemberActivityTypeDataTable
    ''' <summary>
    ''' Category rows built by AddListingCategory with sequential CategoryID values starting at 1.
    ''' </summary>
    Private mobj_DestTable_ListingCategory As New dsListingCategory.ListingCategoryDataTable
    ''' <summary>
    ''' Listing rows queued by AddListing, at most one per profile per call from Add_Attributes.
    ''' </summary>
    Private mobj_DestTable_Listing As New dsListing.ListingDataTable
    ''' <summary>
    ''' Keys are upper-cased category names and values are CategoryIDs; Add_Attributes also
    ''' upper-cases the value it looks up, so the match ignores case.
    ''' </summary>
    Private mhst_ListingCategory As New Hashtable
    Private mobj_DestTable_ProfileCustomFields As New dsProfileCustomFields.ProfileCustomFieldsDataTable
    ''' <summary>
    ''' Profile-to-affiliation link rows, added by MapAffPro and by AddCommitteeMember for active
    ''' committee members.
    ''' </summary>
    Private mobj_DestTable_AffPro As New DsAffPro.AffProDataTable
    ''' <summary>
    ''' Affiliation code definitions; marl_Aff records which codes are already present so each is
    ''' added once.
    ''' </summary>
    Private mobj_DestTable_Affiliation As New dsAffiliation1.AffiliationDataTable
    ''' <summary>
    ''' Note-type contact rows built by AddContacts from notes attached to each profile.
    ''' </summary>
    Private mobj_DestTable_Contacts As New dsContact.ContactDataTable

    'Source Table for RevenueItems
    Private mobj_SourceTable_RevenueItems As New Data.DataTable

    'Destination Tables for Billing
    Private mobj_DestTable_RevenueItem As New DsRevenueItems.RevenueItemsDataTable
    ''' <summary>
    ''' Recurring dues rows built by AddBilling; rows whose yearly amount is not positive are never
    ''' added.
    ''' </summary>
    Private mobj_DestTable_Billing As New dsBilling.BillingDataTable
    Private mobj_DestTable_Accounts As New dsAccounts1.AccountsDataTable

    'Events
    Private mobj_DestTable_EventList As New dsEventList.EventListDataTable
    ''' <summary>
    ''' Event type rows filled and written inside AddEventList.
    ''' </summary>
    Private mobj_DestTable_EventTypes As New dsEventTypes.EventTypesDataTable
    Private mobj_DestTable_EventPrice As New dsEventPrice.EventPriceDataTable
    ''' <summary>
    ''' Keys have the form "&lt;price description&gt;-&lt;EventID&gt;", for example "Sponsor-42",
    ''' and map to EventPriceID. AddEventList writes the keys and AddEventSignUps reads them to link
    ''' a sign-up to its price row.
    ''' </summary>
    Private mhst_EventPrice As New Hashtable
    Private mobj_DestTable_EventSignUps As New dsEventSignUps.EventSignUpsDataTable
    Private mobj_DestTable_EventAttendees As New dsEventAttendees.EventAttendeesDataTable
    ''' <summary>
    ''' Running sign-up id shared across all AddEventSignUps calls; it starts at 1 and grows by one
    ''' per sign-up row.
    ''' </summary>
    Private mint_EventSignUpID As Integer = 1

    'Users
    Private mobj_DestTable_Users As New DsUsers.UsersDataTable

    ''' <summary>
    ''' Maps dues category text to the raw amount from the rate lookup table; AddBilling reads it
    ''' through mstr_DuesCategory.
    ''' </summary>
    Private mhst_BillingRates As New Hashtable
    ''' <summary>
    ''' Dues category of the profile currently being mapped. Add_Attributes clears and sets it, and
    ''' AddBilling reads it, so Add_Attributes must run before AddBilling for the same profile.
    ''' </summary>
    Private mstr_DuesCategory As String
    ''' <summary>
    ''' Affiliation codes already added. "Member" and "All" are stored as written; codes from
    ''' MapAffPro and AddCommittee are stored upper-cased.
    ''' </summary>
    Private marl_Aff As New ArrayList
    ''' <summary>
    ''' Maps committee id to its affiliation code; AddCommittee fills it and AddCommitteeMember
    ''' reads it.
    ''' </summary>
    Private mhst_CommitteeAffCode As New Hashtable

    'Status and Messaging
    Private mobj_Message As StatusMessage

    'Date Fields
    Private mbol_ReceivesCommunication As Boolean = False

#End Region

#Region "Public Properties"

    ''' <summary>
    ''' Gets or sets the connection string for the source OLE DB database
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property SourceConnectionString() As String
        Get
            Return mstr_SourceConnectionString
        End Get
        Set(ByVal Value As String)
            ' Read by InitializeConversion when it builds the OLE DB connection, so it must be set
            ' before that call.
            mstr_SourceConnectionString = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the connection string for the destination SQL BelbeNix 5 database
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property DestinationConnectionString() As String
        Get
            Return mstr_DestinationConnectionString
        End Get
        Set(ByVal Value As String)
            mstr_DestinationConnectionString = Value
        End Set
    End Property

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Initialize conversion
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub InitializeConversion()
        ' Builds the connection and adapter without opening the connection; the adapter's Fill
        ' opens a closed connection for each query and closes it again afterwards.
        Try
            'Create connection object and data adapter for the OLD database to be converted
            mobj_SourceConnectionObject = New System.Data.OleDb.OleDbConnection(mstr_SourceConnectionString)
            mobj_SourceDataAdapter = New System.Data.OleDb.OleDbDataAdapter
            mobj_SourceDataAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            ' Each source query may run for up to 360 seconds before the command times out.
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360

            'Initialize conversion gateway object
            mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Set status message
    ''' </summary>
    ''' <param name="StatusMessage"></param>
    ''' <remarks></remarks>
    Public Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)
        ' Keeps the caller's sink; RunConversion and AddOpenInvoices call AddMessage on it, so it
        ' must be set before a conversion starts.
        mobj_Message = StatusMessage
    End Sub

    ''' <summary>
    ''' Runs the conversion
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub RunConversion()
        Try
            'Get/set status message
            With mobj_Message
                ' Logs the start time and process id. Committees are added before committee
                ' members because AddCommitteeMember looks up each committee's affiliation code in
                ' mhst_CommitteeAffCode.
                .AddMessage("Conversion Started:  " & Date.Now.ToString.Trim & " PID:  " & Process.GetCurrentProcess.Id, StatusMessage.MessageType.Message)
            End With

            'Add Committees
            AddCommittee()

            'Add CommitteeMembers
            AddCommitteeMember()

            'Add Invoices
            AddOpenInvoices()
            ' Billing rates have to be loaded before the profile loop, because AddBilling, which
            ' runs inside MapProfileDataRow, reads them for every profile.
            Fill_mhst_BillingRates()

            ' Loads relation names keyed by definition id text. Hashtable.Add throws on a repeated
            ' id, which the outer Catch turns into a failed conversion.
            Fill_mhst_RelationDef()

            'add listing categories
            AddListingCategory()

            'Create profile relations
            CreateProfileRelations()

            'Select profiles
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select tblcontacts.*, tblstatus.value as status from tblcontacts inner join tblstatus on tblcontacts.statusid = tblstatus.statusid where contactname <> '' and tblcontacts.statusid <> 3 and contactid > 0"
            ' Keeps contacts with a non-empty name, a status id other than 3 and a positive id.
            ' Because of the inner join, contacts whose status id has no row in the status table
            ' are also left out.
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_Profile)

            'Get row count
            Dim lng_RecordCount As Long = mobj_SourceTable_Profile.Rows.Count

            Dim obj_Prow_Org As dsProfile.ProfileRow
            Dim obj_Prow_Ind As dsProfile.ProfileRow

            'Loop through profiles and convert
            For Each dr As DataRow In mobj_SourceTable_Profile.Rows

                ' Source type 2 or 9 is mapped as an organization; every other type is mapped as
                ' an individual.
                If dr("typeid") = 2 OrElse dr("typeid") = 9 Then
                    mobj_Message.AddMessage("ORG " & dr("contactname").ToString.Trim.ToUpper & " " & dr("contactid"), StatusMessage.MessageType.Message)

                    'Create destination row
                    obj_Prow_Org = mobj_DestTable_Profile.NewProfileRow
                    ' Besides filling the row, this call queues the profile's notes, attributes,
                    ' affiliations, member, listing and billing rows in the class-level tables.
                    obj_Prow_Org = MapProfileDataRow(dr, obj_Prow_Org, True)
                    ' The row is added only after mapping, so an exception while mapping leaves no
                    ' profile row for this contact.
                    mobj_DestTable_Profile.Rows.Add(obj_Prow_Org)
                Else
                    mobj_Message.AddMessage("IND " & dr("contactname").ToString.Trim & " " & dr("contactid"), StatusMessage.MessageType.Message)

                    'Create destination row
                    obj_Prow_Ind = mobj_DestTable_Profile.NewProfileRow
                    obj_Prow_Ind = MapProfileDataRow(dr, obj_Prow_Ind, False)
                    mobj_DestTable_Profile.Rows.Add(obj_Prow_Ind)
                End If

            Next

            ' Extra addresses are read in one query after all profiles exist; only address types 2
            ' and 3 are selected.
            Dim obj_AddressTable As New Data.DataTable
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from tbladdress where addrtypeid in (2,3)"
            mobj_SourceDataAdapter.Fill(obj_AddressTable)

            For Each dr As DataRow In obj_AddressTable.Rows

                ' Type 2 becomes a Home address and type 3 a Vacation address; the query's filter
                ' means no other value reaches this Select.
                Select Case dr("addrtypeid")
                    Case 2
                        ' parentid is the owning contact's id and becomes the address row's
                        ' ProfileID.
                        MapAddress(dr("parentid"), dr, "Home")
                    Case 3
                        MapAddress(dr("parentid"), dr, "Vacation")
                End Select

            Next

            ' Existing affiliation link records are cleared before new ones are written.
            mobj_ConversionGateway.ClearAllAffProRecords(Nothing)

            'Populate Profile
            mobj_ConversionGateway.PopulateProfileTable(mobj_DestTable_Profile, True, True, Nothing)

            'Populate ProfileAddress
            mobj_ConversionGateway.PopulateProfileAddressTable(mobj_DestTableProfileAddress, False, False, Nothing)

            'Populate ProfileRelations            
            mobj_ConversionGateway.PopulateProfileRelations(mobj_DestTable_ProfileRelations, True, False, Nothing)

            ' Custom field rows are written between relations and affiliations.
            mobj_ConversionGateway.PopulateProfileCustomFieldsTable(mobj_DestTable_ProfileCustomFields, True, True, Nothing)

            ' Affiliation definitions are written before the link rows that refer to their codes.
            mobj_ConversionGateway.PopulateAffiliationTable(mobj_DestTable_Affiliation, True, False, Nothing)
            mobj_ConversionGateway.PopulateAffProTable(mobj_DestTable_AffPro, False, False, Nothing)

            ' Listings are written after the categories already written by AddListingCategory.
            mobj_ConversionGateway.PopulateListingTable(mobj_DestTable_Listing, True, False, Nothing)

            'Populate Member
            mobj_ConversionGateway.PopulateMemberTable(mobj_DestTable_Member, True, False, Nothing)

            'Populate MemberActivity
            mobj_ConversionGateway.PopulateMemberActivityTable(mobj_DestTable_MemberActivity, True, False, Nothing)

            'Populate Contact()
            mobj_ConversionGateway.PopulateContactTable(mobj_DestTable_Contacts, True, False, Nothing)

            'Poulate ProfileNotes
            mobj_ConversionGateway.PopulateProfileNotesTable(mobj_DestTable_ProfileNotes, True, False, Nothing)

            'Populate Event sign ups and attendees
            mobj_ConversionGateway.PopulateEventSignUpsTable(mobj_DestTable_EventSignUps, True, True, Nothing)
            ' Sign-ups are written before attendees, which carry their EventSignUpID.
            mobj_ConversionGateway.PopulateEventAttendeesTable(mobj_DestTable_EventAttendees, True, False, Nothing)

            'Populate Billing
            mobj_ConversionGateway.PopulateBillingTable(mobj_DestTable_Billing, True, False, Nothing)

            'Get/set status message

            With mobj_Message
                ' Logs completion only after every write above has returned.
                .AddMessage("Conversion Completed:  " & Date.Now.ToString.Trim, StatusMessage.MessageType.Message)
            End With

        Catch ex As Exception
            ' Rewraps the innermost exception's full text, including its stack trace, into a plain
            ' Exception, so callers cannot catch by the original exception type.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Maps profile data fields from source to destination database
    ''' </summary>
    ''' <param name="SourceRow_Profile"></param>
    ''' <param name="DestRow"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function MapProfileDataRow(ByVal SourceRow_Profile As DataRow, _
                                     ByVal DestRow As dsProfile.ProfileRow, _
                                     ByVal blnOrganization As Boolean) As dsProfile.ProfileRow
        ' Fills DestRow in place and returns it. Organizations and individuals differ in name,
        ' status and address handling; the remaining fields are shared. The row's contact id then
        ' drives AddContacts, Add_Attributes and AddBilling.
        Try

            Dim obj_Notes As New dsProfileNotes.ProfileNotesDataTable
            Dim obj_NotesRow As dsProfileNotes.ProfileNotesRow = obj_Notes.NewProfileNotesRow

            'Map the row data
            DestRow.ProfileId = SourceRow_Profile("contactid")
            DestRow.OrgInd = blnOrganization

            'Populate Name Fields
            If DestRow.OrgInd Then
                'Org Name
                DestRow.OrgName = Left(SourceRow_Profile("contactname").ToString.Trim.Replace(vbCrLf, ""), mobj_DestTable_Profile.OrgNameColumn.MaxLength)
                DestRow.ReportName = DestRow.OrgName
                DestRow.ASF = SourceRow_Profile("sort").ToString.Trim
                ' Status comes from the joined status table; a null becomes an empty string before
                ' trimming.
                DestRow.CustStatus = mobj_ConversionGateway.IFNull(SourceRow_Profile("status"), "").ToString.Trim
                ' The first two characters, upper-cased, decide the flags: "Member Active" gives
                ' "ME" and sets Member, while P0, P1, P2 or PM set Prospect. Any other prefix
                ' leaves both flags untouched.
                Select Case DestRow.CustStatus.ToUpper.Substring(0, 2)
                    Case "ME"
                        DestRow.Member = True
                    Case "P0", "P1", "P2", "PM"
                        DestRow.Prospect = True
                End Select
                ' Organizations take their street lines from address1 and address2, whereas
                ' individuals use address2 and address3.
                DestRow.Address1 = SourceRow_Profile("address1").ToString.Trim
                DestRow.Address2 = SourceRow_Profile("address2").ToString.Trim
            Else
                'IND Name
                If SourceRow_Profile("contactname").ToString.Trim.Contains(",") Then
                    ' The name is split at the first comma: "Smith, John" gives FirstName "John"
                    ' and LastName "Smith", and "Smith, John, Jr" gives FirstName "John, Jr".
                    DestRow.FirstName = SourceRow_Profile("contactname").ToString.Trim.Substring(SourceRow_Profile("contactname").ToString.Trim.IndexOf(",") + 1).Trim
                    DestRow.LastName = SourceRow_Profile("contactname").ToString.Trim.Substring(0, SourceRow_Profile("contactname").ToString.Trim.IndexOf(","))
                Else
                    ' Without a comma the whole name becomes LastName, so "Smith" produces
                    ' ReportName " Smith" with a leading space and ASF "Smith, ".
                    DestRow.FirstName = ""
                    DestRow.LastName = SourceRow_Profile("contactname").ToString.Trim
                End If

                DestRow.Title = Left(SourceRow_Profile("title").ToString.Trim, mobj_DestTable_Profile.TitleColumn.MaxLength)
                ' For "Smith, John", ReportName is "John Smith" and ASF is "Smith, John".
                DestRow.ReportName = DestRow.FirstName & " " & DestRow.LastName
                DestRow.ASF = DestRow.LastName & ", " & DestRow.FirstName
                ' Individuals get a status text, but the Member and Prospect flags are set only in
                ' the organization branch.
                DestRow.CustStatus = mobj_ConversionGateway.IFNull(SourceRow_Profile("status"), "").ToString.Trim
                DestRow.Address1 = SourceRow_Profile("address2").ToString.Trim
                DestRow.Address2 = SourceRow_Profile("address3").ToString.Trim

                'If Profile = Legislator, add to "Legislator" AFF
                If SourceRow_Profile("typeid") = 66 Then
                    'Map AFFPRO
                    MapAffPro(DestRow.ProfileId, "Legislator", 0)
                End If


            End If

            ' City, state and country are copied the same way for both profile kinds.
            DestRow.City = SourceRow_Profile("city").ToString.Trim
            DestRow.State = SourceRow_Profile("state").ToString.Trim
            DestRow.Country = SourceRow_Profile("country").ToString.Trim

            ' Values longer than five characters are split: the first five go to Zip and the text
            ' from index 6 on goes to ZipExt, skipping the separator, so "12345-6789" gives
            ' "12345" and "6789".
            If SourceRow_Profile("zipcode").ToString.Trim.Length > 5 Then
                DestRow.Zip = SourceRow_Profile("zipcode").ToString.Trim.Substring(0, 5)
                DestRow.ZipExt = SourceRow_Profile("zipcode").ToString.Trim.Substring(6)
            Else
                DestRow.Zip = SourceRow_Profile("zipcode").ToString.Trim
                DestRow.ZipExt = ""
            End If

            'Populate Email and phone fields
            DestRow.WorkPhone = SourceRow_Profile("phone").ToString.Trim
            DestRow.Fax = SourceRow_Profile("fax").ToString.Trim
            ' altphone becomes the home phone, and PhoneDefault below marks the work phone as the
            ' default.
            DestRow.HomePhone = SourceRow_Profile("altphone").ToString.Trim
            DestRow.Ext = ""
            DestRow.Email = SourceRow_Profile("emailaddress").ToString.Trim
            DestRow.Website = SourceRow_Profile("webaddress").ToString.Trim
            DestRow.PhoneDefault = "Work"

            'Make sure these fields have valid content, as they are required in SQL

            DestRow.DateCreated = Date.Now
            ' Both audit dates are stamped with the run time rather than taken from the source.
            DestRow.DateChanged = Date.Now

            'Add contacts
            AddContacts(DestRow.ProfileId)

            ' Must run before AddBilling: it sets mstr_DuesCategory, which AddBilling prices from.
            ' It may also set NoEmail and EmployeesFT on this row, and it reads the Member flag
            ' set above.
            Add_Attributes(DestRow)

            'add billing record
            AddBilling(DestRow.ProfileId, DestRow.Member)

            'Return new row
            Return DestRow

        Catch ex As Exception
            ' Any failure in the helpers ends up here and is rewrapped again, so the message the
            ' caller sees can contain nested exception text.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Function

    ''' <summary>
    ''' add billing record
    ''' </summary>
    ''' <param name="intProfileID"></param>
    ''' <param name="bolMember"></param>
    ''' <remarks></remarks>
    Private Sub AddBilling(ByVal intProfileID As Integer, ByVal bolMember As Boolean)
        ' Creates one billing row for each recurring transaction of the profile. The anchor month
        ' comes from the transaction, while the amount comes from the profile's dues category
        ' rate.
        Try

            Dim dtbl_Billing As New Data.DataTable

            ' The profile id is an Integer, so the SQL text built here contains only its digits.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select billcycleid from tbltxrecurring where parentid = " & intProfileID
            mobj_SourceDataAdapter.Fill(dtbl_Billing)

            For Each dr As DataRow In dtbl_Billing.Rows

                Dim dr_Bill As dsBilling.BillingRow = mobj_DestTable_Billing.NewBillingRow
                dr_Bill.ProfileID = intProfileID
                ' billcycleid values 1 to 12 become the anchor month, and a null is treated as 1.
                ' Anything outside that range falls back to month 1, so 7 stays 7 while 0 and 15
                ' both become 1.
                If mobj_ConversionGateway.IFNull(dr("billcycleid"), 1) > 0 And mobj_ConversionGateway.IFNull(dr("billcycleid"), 1) < 13 Then
                    dr_Bill.AnchorMonth = CInt(mobj_ConversionGateway.IFNull(dr("billcycleid"), 1))
                Else
                    dr_Bill.AnchorMonth = 1
                End If
                dr_Bill.AnchorDay = 1
                ' The starting year is the year in which the conversion runs.
                dr_Bill.StartingYear = Date.Now.Year
                dr_Bill.ItemNum = 1
                dr_Bill.RevenueItem = "Membership Investment"
                dr_Bill.Quantity = 1
                dr_Bill.DateCreated = Date.Now
                dr_Bill.DateChanged = Date.Now
                dr_Bill.ChangedBy = "wc conversion"
                dr_Bill.SoldBy = 0
                ' The billing row is inactive whenever the profile is not flagged as a member.
                dr_Bill.Inactive = Not (bolMember)
                dr_Bill.BillingCycle = "Every 12 Months"
                ' Every row for a profile gets the same rate, keyed by the dues category set by
                ' Add_Attributes. An unknown category makes the Hashtable return Nothing, which
                ' goes to IFNull with a default of 0.
                dr_Bill.YearlyAmount = mobj_ConversionGateway.IFNull(mhst_BillingRates(mstr_DuesCategory), 0)
                dr_Bill.AmountPerCycle = dr_Bill.YearlyAmount
                dr_Bill.UnitPrice = dr_Bill.AmountPerCycle
                ' Rows with a zero or negative yearly amount are discarded, so profiles without a
                ' priced dues category get no billing rows.
                If dr_Bill.YearlyAmount > 0 Then
                    mobj_DestTable_Billing.Rows.Add(dr_Bill)
                End If
            Next

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' add Member record
    ''' </summary>
    ''' <param name="intProfileID"></param>
    ''' <param name="dteMemberSinceDate"></param>
    ''' <remarks></remarks>
    Private Sub AddMember(ByVal intProfileID As Integer, ByVal dteMemberSinceDate As Date)
        ' MemberSince is the date passed in from Add_Attributes, which is 1/1/1900 when the
        ' profile had no valid date for attribute 36.
        Try

            Dim dr_Member As dsMember.MemberRow = mobj_DestTable_Member.NewMemberRow
            dr_Member.ProfileID = intProfileID
            dr_Member.MemberSince = dteMemberSinceDate
            dr_Member.MemberSource = ""
            dr_Member.DateCreated = Date.Now
            dr_Member.DateChanged = Date.Now
            mobj_DestTable_Member.Rows.Add(dr_Member)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Queues one activity row. Add_Attributes passes matching type id and name pairs: 1 for Join,
    ''' 2 for Re-Join and 3 for Drop.
    ''' </summary>
    Private Sub AddMemberActivity(ByVal intProfileID As Integer, ByVal dteActivityDate As String, _
                                  ByVal strActivityType As String, ByVal intActivityTypeID As Integer, _
                                  Optional ByVal strDescr As String = "")
        Dim dr As dsMemberActivity.MemberActivityRow
        dr = mobj_DestTable_MemberActivity.NewMemberActivityRow
        dr.ProfileID = intProfileID
        dr.ActivityTypeID = intActivityTypeID
        dr.ActivityType = strActivityType
        dr.Descr = strDescr
        dr.ActivityDate = dteActivityDate
        dr.DateChanged = Date.Now
        dr.DateCreated = Date.Now
        dr.ChangedBy = "wc conversion"
        mobj_DestTable_MemberActivity.Rows.Add(dr)

    End Sub

    ''' <summary>
    ''' Adds custom fields
    ''' </summary>
    ''' <param name="intProfileID"></param>
    ''' <param name="strFieldValue"></param>
    ''' <param name="CustomFieldID"></param>
    ''' <remarks></remarks>
    Private Sub AddProfileCustomFields(ByVal intProfileID As Integer, ByVal strFieldValue As String, ByVal CustomFieldID As Integer)

        ' Queues one custom field value for the profile; the rows are written by RunConversion.
        Try
            Dim dr As dsProfileCustomFields.ProfileCustomFieldsRow

            'Create new Profile record
            dr = mobj_DestTable_ProfileCustomFields.NewProfileCustomFieldsRow

            'Map profile record
            dr.CustomFieldID = CustomFieldID
            dr.ProfileID = intProfileID
            dr.FieldValue = strFieldValue

            'Add Listing
            mobj_DestTable_ProfileCustomFields.Rows.Add(dr)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Map AFF and PRO fields
    ''' </summary>
    ''' <param name="intProfileID"></param>
    ''' <param name="strAFFCODE"></param>
    ''' <remarks></remarks>
    Private Sub MapAffPro(ByVal intProfileID As Integer, ByVal strAFFCODE As String, Optional ByVal intAffCodeTypeID As Integer = 0)

        ' Makes sure the definitions exist (first the built-in Member and All codes, then the
        ' requested code), and then always adds one link row from the profile to that code, even
        ' if the same link was added before.
        Try
            Dim dr As dsAffiliation1.AffiliationRow

            ' The Member and All definitions are created on the first call, whatever code was
            ' requested.
            If marl_Aff.Contains("Member") = False Then
                dr = mobj_DestTable_Affiliation.NewAffiliationRow
                dr.AffCode = "Member"
                dr.Descr = "Member Profiles"
                mobj_DestTable_Affiliation.Rows.Add(dr)
                marl_Aff.Add("Member")
            End If

            If marl_Aff.Contains("All") = False Then
                dr = mobj_DestTable_Affiliation.NewAffiliationRow
                dr.AffCode = "All"
                dr.Descr = "All Profiles"
                mobj_DestTable_Affiliation.Rows.Add(dr)
                marl_Aff.Add("All")
            End If

            ' The presence check uses the upper-cased code, so "Receives Mail" and "RECEIVES MAIL"
            ' share one definition, which keeps the casing seen first.
            If marl_Aff.Contains(strAFFCODE.ToUpper) = False Then
                dr = mobj_DestTable_Affiliation.NewAffiliationRow
                ' Codes are clipped to 254 characters both here and in the link row below, so that
                ' a link always names an existing definition.
                If Len(strAFFCODE) > 254 Then
                    dr.AffCode = Left(strAFFCODE, 254)
                Else
                    dr.AffCode = strAFFCODE
                End If
                ' Definitions created here get type 0, whereas committee definitions from
                ' AddCommittee get type 4.
                dr.AffCodeTypeID = 0
                dr.Descr = dr.AffCode
                mobj_DestTable_Affiliation.Rows.Add(dr)
                marl_Aff.Add(strAFFCODE.ToUpper)

            End If

            Dim dr_AP As DsAffPro.AffProRow
            dr_AP = mobj_DestTable_AffPro.NewAffProRow()
            dr_AP.ProfileID = intProfileID
            ' The same 254-character clip as the definition keeps long mail code or dues category
            ' codes matching.
            If Len(strAFFCODE) > 254 Then
                dr_AP.AffCode = Left(strAFFCODE, 254)
            Else
                dr_AP.AffCode = strAFFCODE
            End If

            mobj_DestTable_AffPro.Rows.Add(dr_AP)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Maps Address from source to destination
    ''' </summary>
    ''' <param name="intProfileID"></param>
    ''' <param name="SourceRow"></param>
    ''' <remarks></remarks>
    Private Sub MapAddress(ByVal intProfileID As Integer, ByVal SourceRow As DataRow, ByVal strAddressType As String)

        'Map Address
        Dim dr_ProfileAddress As dsProfileAddress.ProfileAddressRow
        ' Builds one address row for the profile and queues it for the batch write in
        ' RunConversion.
        dr_ProfileAddress = mobj_DestTableProfileAddress.NewProfileAddressRow
        dr_ProfileAddress.AddressType = strAddressType
        ' The type name sets the type id: Home 3, Billing 4, Vacation 5, Branch 6. RunConversion
        ' only passes Home and Vacation.
        Select Case strAddressType
            Case "Home"
                dr_ProfileAddress.AddressTypeID = 3
            Case "Billing"
                dr_ProfileAddress.AddressTypeID = 4
            Case "Vacation"
                dr_ProfileAddress.AddressTypeID = 5
            Case "Branch"
                dr_ProfileAddress.AddressTypeID = 6
        End Select

        ' When address1 is blank, the lines shift up: address2 becomes Address1 and address3
        ' becomes Address2.
        If mobj_ConversionGateway.IFNull(SourceRow("address1"), "").ToString.Trim <> "" Then
            dr_ProfileAddress.Address1 = SourceRow("address1").ToString.Trim
            dr_ProfileAddress.Address2 = SourceRow("address2").ToString.Trim
        Else
            dr_ProfileAddress.Address1 = SourceRow("address2").ToString.Trim
            dr_ProfileAddress.Address2 = SourceRow("address3").ToString.Trim
        End If

        dr_ProfileAddress.City = SourceRow("city").ToString.Trim
        dr_ProfileAddress.State = SourceRow("state").ToString.Trim

        ' The zip code is split by the same rule as MapProfileDataRow, so "12345-6789" gives Zip
        ' "12345" and ZipExt "6789".
        If SourceRow("zipcode").ToString.Trim.Length > 5 Then
            dr_ProfileAddress.Zip = SourceRow("zipcode").ToString.Trim.Substring(0, 5)
            dr_ProfileAddress.ZipExt = SourceRow("zipcode").ToString.Trim.Substring(6)
        Else
            dr_ProfileAddress.Zip = SourceRow("zipcode").ToString.Trim
            dr_ProfileAddress.ZipExt = ""
        End If

        dr_ProfileAddress.Country = SourceRow("country").ToString.Trim
        dr_ProfileAddress.County = ""
        dr_ProfileAddress.DateChanged = Date.Now
        dr_ProfileAddress.DateCreated = Date.Now
        dr_ProfileAddress.Descr = ""
        ' 1/1/1900 is the date this class uses wherever no real date exists.
        dr_ProfileAddress.EndDate = "1/1/1900"
        ' Extra addresses are never marked as the profile default.
        dr_ProfileAddress.ProfileDefault = False
        dr_ProfileAddress.ProfileID = intProfileID
        dr_ProfileAddress.StartDate = "1/1/1900"
        mobj_DestTableProfileAddress.Rows.Add(dr_ProfileAddress)
    End Sub

    ''' <summary>
    ''' Builds event types, then events, then price rows, and writes each group before returning.
    ''' Each event gets one price row per distinct kind of relation found for it, and the price keys
    ''' stored in mhst_EventPrice must exist before AddEventSignUps runs.
    ''' </summary>
    Private Sub AddEventList()

        Dim hst_EventTypes As New Hashtable
        Dim dtbl_EventType As New Data.DataTable
        ' Price ids are numbered from 1 across all events, not per event.
        Dim intEventPriceID As Integer = 1

        mobj_SourceDataAdapter.SelectCommand.CommandText = "select systemid, value from tbltype where targetclass = 'event' and genid = 0"
        mobj_SourceDataAdapter.Fill(dtbl_EventType)

        For Each dr As DataRow In dtbl_EventType.Rows
            Dim dr_EventType As dsEventTypes.EventTypesRow
            dr_EventType = mobj_DestTable_EventTypes.NewEventTypesRow
            dr_EventType.EventType = dr("value").ToString.Trim
            dr_EventType.Descr = dr_EventType.EventType
            dr_EventType.DateChanged = Date.Now
            dr_EventType.DateCreated = Date.Now
            mobj_DestTable_EventTypes.Rows.Add(dr_EventType)
            ' Maps the source type id to its name, so each event below can be given its type name;
            ' Hashtable.Add throws on a repeated id.
            hst_EventTypes.Add(dr("systemid"), dr("value").ToString.Trim)
        Next

        ' Event types are written before any event that names them.
        mobj_ConversionGateway.PopulateEventTypesTable(mobj_DestTable_EventTypes, True, False, Nothing)


        Dim dtbl_Events As New Data.DataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from tblpdo where pdoclass = 'event' and genid = 0 and name is not null"
        mobj_SourceDataAdapter.Fill(dtbl_Events)
        For Each dr As DataRow In dtbl_Events.Rows
            Dim dr_Event As dsEventList.EventListRow
            dr_Event = mobj_DestTable_EventList.NewEventListRow
            dr_Event.EventId = dr("systemid")
            dr_Event.Version = 2
            ' The number column is used as the event date when it parses as a date; otherwise the
            ' event gets 1/1/1900.
            If mobj_ConversionGateway.IsValidDate(dr("number")) Then
                dr_Event.EventDate = dr("number").ToString.Trim
            Else
                dr_Event.EventDate = "1/1/1900"
            End If

            ' Events are treated as single-day: the end date equals the start date.
            dr_Event.EventEndDate = dr_Event.EventDate
            dr_Event.EventName = dr("name").ToString.Trim
            dr_Event.Descr = dr_Event.EventName
            ' A type id with no entry in the lookup yields Nothing here.
            dr_Event.EventType = hst_EventTypes(dr("typesystemid"))
            dr_Event.DateCreated = Date.Now
            dr_Event.DateChanged = Date.Now
            dr_Event.OrgEvent = True
            dr_Event.IsPublic = True
            dr_Event.MembersOnly = False
            dr_Event.Internal = False
            dr_Event.ProfileID = 0
            ' An event is closed when its end date is before the run time, and registration is
            ' disabled to match; any 1/1/1900 event is therefore closed.
            dr_Event.Closed = IIf(dr_Event.EventEndDate < Date.Now, True, False)
            dr_Event.AssignedTo = 0
            dr_Event.DisableRegistration = dr_Event.Closed
            dr_Event.ConfirmationMessage = ""
            mobj_DestTable_EventList.Rows.Add(dr_Event)

            'Now add Event Prices
            Dim dtbl_EventPrice As New Data.DataTable
            ' Finds which of the relation kinds 5, 10, 16, 22, 25 and 45 link this event, with the
            ' event on either side of the relation.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select distinct relationdefsystemid from tblrelation where genid = 0 and relationdefsystemid in (5,10,16,22,25,45) and (strongsystemid = " & dr_Event.EventId & " or weaksystemid = " & dr_Event.EventId & ")"
            mobj_SourceDataAdapter.Fill(dtbl_EventPrice)

            ' Makes kinds 16 and 45 share a single Attendee price row for each event.
            Dim blnAttendee As Boolean = False

            For Each dr_Price As DataRow In dtbl_EventPrice.Rows

                Dim dr_EventPrice As dsEventPrice.EventPriceRow = mobj_DestTable_EventPrice.NewEventPriceRow
                dr_EventPrice.EventID = dr_Event.EventId
                dr_EventPrice.EventPriceID = intEventPriceID
                dr_EventPrice.DateChanged = Date.Now
                dr_EventPrice.DateCreated = Date.Now

                ' Kinds 16 and 45 become Attendee, with one attendee per item. Kind 5 becomes
                ' Sponsor and is flagged as a sponsorship, 10 becomes Exhibitor, 22 Volunteer and
                ' 25 Donor, each with no attendees.
                Select Case dr_Price("relationdefsystemid")
                    Case 16, 45

                        If blnAttendee = False Then
                            dr_EventPrice.Descr = "Attendee"
                            dr_EventPrice.AttendeesForItem = 1
                            mobj_DestTable_EventPrice.Rows.Add(dr_EventPrice)
                            ' Registers the key, for example "Attendee-42", that AddEventSignUps
                            ' builds from the same relation kind.
                            mhst_EventPrice.Add("Attendee" & "-" & dr_EventPrice.EventID.ToString, dr_EventPrice.EventPriceID)
                            blnAttendee = True
                            ' The counter only advances when a row is added, so the price ids stay
                            ' consecutive.
                            intEventPriceID += 1
                        End If

                    Case 5
                        dr_EventPrice.Descr = "Sponsor"
                        dr_EventPrice.AttendeesForItem = 0
                        dr_EventPrice.IsSponsorShip = True
                        mobj_DestTable_EventPrice.Rows.Add(dr_EventPrice)
                        mhst_EventPrice.Add("Sponsor" & "-" & dr_EventPrice.EventID.ToString, dr_EventPrice.EventPriceID)
                        intEventPriceID += 1

                    Case 10
                        dr_EventPrice.Descr = "Exhibitor"
                        dr_EventPrice.AttendeesForItem = 0
                        mobj_DestTable_EventPrice.Rows.Add(dr_EventPrice)
                        mhst_EventPrice.Add("Exhibitor" & "-" & dr_EventPrice.EventID.ToString, dr_EventPrice.EventPriceID)
                        intEventPriceID += 1

                    Case 22
                        dr_EventPrice.Descr = "Volunteer"
                        dr_EventPrice.AttendeesForItem = 0
                        mobj_DestTable_EventPrice.Rows.Add(dr_EventPrice)
                        mhst_EventPrice.Add("Volunteer" & "-" & dr_EventPrice.EventID.ToString, dr_EventPrice.EventPriceID)
                        intEventPriceID += 1

                    Case 25
                        dr_EventPrice.Descr = "Donor"
                        dr_EventPrice.AttendeesForItem = 0
                        mobj_DestTable_EventPrice.Rows.Add(dr_EventPrice)
                        mhst_EventPrice.Add("Donor" & "-" & dr_EventPrice.EventID.ToString, dr_EventPrice.EventPriceID)
                        intEventPriceID += 1

                End Select

            Next

        Next

        'Populate tables
        mobj_ConversionGateway.PopulateEventListTable(mobj_DestTable_EventList, True, True, Nothing)
        ' Events are written before the price rows that reference them.
        mobj_ConversionGateway.PopulateEventPriceTable(mobj_DestTable_EventPrice, True, True, Nothing)

    End Sub

    ''' <summary>
    ''' Both queries fill the same table, so it ends up holding every relation between this contact
    ''' and an event, from either side. The literal source column records which side held the event.
    ''' </summary>
    Private Sub AddEventSignUps(ByVal intSourceID As Integer, ByVal bolOrgInd As Boolean)

        Dim obj_Table As New System.Data.DataTable

        mobj_SourceDataAdapter.SelectCommand.CommandText = "select 'strong' as source, systemid, relationdefsystemid, strongsystemid, weaksystemid, createdt from tblrelation where strongclass = 'event' and relationdefsystemid in (5,10,16,22,25,45) and weaksystemid = " & intSourceID
        mobj_SourceDataAdapter.Fill(obj_Table)
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select 'weak' as source, systemid, relationdefsystemid, strongsystemid, weaksystemid, createdt from tblrelation where weakclass = 'event' and relationdefsystemid in (5,10,16,22,25,45) and strongsystemid = " & intSourceID
        mobj_SourceDataAdapter.Fill(obj_Table)

        For Each dr_DealRelation As DataRow In obj_Table.Rows

            Dim dr_EventSignUp As dsEventSignUps.EventSignUpsRow = mobj_DestTable_EventSignUps.NewRow

            ' When the event was on the strong side its id is strongsystemid; otherwise it is
            ' weaksystemid.
            dr_EventSignUp.EventID = IIf(dr_DealRelation("source") = "strong", dr_DealRelation("strongsystemid"), dr_DealRelation("weaksystemid"))
            dr_EventSignUp.EventSignUpID = mint_EventSignUpID
            dr_EventSignUp.ProfileID = dr_DealRelation("contactid")             'Org ProfileID
            ' Every sign-up is recorded as an organization sign-up, with OrgProfileID equal to
            ' ProfileID.
            dr_EventSignUp.OrgProfileID = dr_EventSignUp.ProfileID
            dr_EventSignUp.OrgInd = True
            dr_EventSignUp.FName = ""
            dr_EventSignUp.LName = ""
            dr_EventSignUp.OrgName = ""
            dr_EventSignUp.Comments = "Delta source record " & dr_DealRelation("systemid").ToString.Trim

            Dim strAttendeeCode As String = ""
            Dim dr_EventAttendees As dsEventAttendees.EventAttendeesRow

            ' Builds the same "<description>-<EventID>" key that AddEventList registered, so kinds
            ' 16 and 45 both resolve to the single Attendee price.
            Select Case dr_DealRelation("relationdefsystemid")
                Case 16, 45
                    strAttendeeCode = "Attendee" & "-" & dr_EventSignUp.EventID.ToString
                Case 5
                    strAttendeeCode = "Sponsor" & "-" & dr_EventSignUp.EventID.ToString
                Case 10
                    strAttendeeCode = "Exhibitor" & "-" & dr_EventSignUp.EventID.ToString
                Case 22
                    strAttendeeCode = "Volunteer" & "-" & dr_EventSignUp.EventID.ToString
                Case 25
                    strAttendeeCode = "Donor" & "-" & dr_EventSignUp.EventID.ToString
            End Select

            ' A key that AddEventList never registered makes the Hashtable return Nothing.
            dr_EventSignUp.EventPriceID = mhst_EventPrice(strAttendeeCode)
            ' The relation's creation date is used as the sign-up date, with 1/1/1900 when it is
            ' null.
            dr_EventSignUp.SignUpDate = mobj_ConversionGateway.IFNull(dr_DealRelation("createdt"), CDate("1/1/1900"))
            dr_EventSignUp.Amount = 0
            dr_EventSignUp.Quantity = 1
            dr_EventSignUp.Attended = True
            dr_EventSignUp.DateCreated = Date.Now
            dr_EventSignUp.DateChanged = Date.Now
            dr_EventSignUp.ReminderType = ""

            ' The counter advances after the id is assigned, which keeps ids unique across calls
            ' for different contacts.
            mint_EventSignUpID += 1

            mobj_DestTable_EventSignUps.Rows.Add(dr_EventSignUp)

            'Add EventAttendees
            dr_EventAttendees = mobj_DestTable_EventAttendees.NewRow
            ' Links the attendee to the sign-up just added, using the same sign-up id.
            dr_EventAttendees.EventSignUpID = dr_EventSignUp.EventSignUpID
            ' The attendee gets the sign-up's profile when bolOrgInd is True and profile 0
            ' otherwise.
            dr_EventAttendees.ProfileID = IIf(bolOrgInd, dr_EventSignUp.ProfileID, 0)
            dr_EventAttendees.EventID = dr_EventSignUp.EventID
            ' Kind 45 relations are recorded as not attended; every other kind counts as attended.
            If dr_DealRelation("relationdefsystemid") = 45 Then
                dr_EventAttendees.Attended = False
            Else
                dr_EventAttendees.Attended = True
            End If
            dr_EventAttendees.MI = ""
            dr_EventAttendees.FName = ""
            dr_EventAttendees.LName = ""
            dr_EventAttendees.Suffix = ""
            dr_EventAttendees.OrgName = ""
            ' Custom4 and Custom5 keep the relation side and source relation id, so a converted
            ' attendee can be traced back to its source row.
            dr_EventAttendees.Custom4 = "Source = " & dr_DealRelation("source")
            dr_EventAttendees.Custom5 = dr_DealRelation("systemid").ToString.Trim
            mobj_DestTable_EventAttendees.Rows.Add(dr_EventAttendees)

        Next

    End Sub

    ''' <summary>
    ''' Converts invoice lines with an unpaid balance into invoices, line items, payments and
    ''' payment headers, and writes all four tables before returning. Lines arrive sorted by invoice
    ''' id, and arl_Invoices makes sure each invoice row is added once.
    ''' </summary>
    Private Sub AddOpenInvoices()

        Dim dtbl_Invoice As New dsInvoice.InvoiceDataTable
        Dim dtbl_InvoiceLineItem As New dsInvoiceLineItem.InvoiceLineItemDataTable
        Dim dtbl_InvoicePayments As New dsInvoicePayments.InvoicePaymentsDataTable
        Dim dtbl_PaymentHeader As New dsPaymentHeader.PaymentHeaderDataTable
        Dim dtbl_Adjustments As New dsAdjustments.AdjustmentsDataTable
        Dim dtbl_Openlines As New Data.DataTable
        Dim arl_Invoices As New ArrayList

        ' Joins invoices to their closed transaction lines, keeps lines billed for more than was
        ' received, and orders them by invoice id.
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select tblinvoices.parentid, tblinvoices.invoiceid, tblinvoices.dateposted , tblinvoices.invoicenumber, tbltxclosed.id, tbltxclosed.dateasbilled, tbltxclosed.dateasrecd, tbltxclosed.amountasbilled , tbltxclosed.amountasrecd, tbltxclosed.description, tbltxclosed.typeid, tbltxclosed.unitsasbilled, tbltxclosed.rateasbilled from tblinvoices inner join tbltxclosed on tblinvoices.invoiceid = tbltxclosed.invoiceid where dateposted >= 1/1/2000 and amountasbilled > amountasrecd order by tblinvoices.invoiceid"
        mobj_SourceDataAdapter.Fill(dtbl_Openlines)


        'loop through all open lines with in an invoice.
        For Each dr_Open As DataRow In dtbl_Openlines.Rows

            'Get/set status message
            mobj_Message.AddMessage("invnum " & dr_Open("invoiceid").ToString.Trim, StatusMessage.MessageType.Message)

            ' These totals are declared inside the loop, so each source line starts from zero and
            ' the invoice row built in this pass carries the current line's figures.
            Dim dbl_InvTotal As Double = 0
            Dim dbl_InvPaidTotal As Double = 0

            'Add invoices
            Dim dr_Invoice As dsInvoice.InvoiceRow = dtbl_Invoice.NewInvoiceRow()
            dr_Invoice.ProfileID = dr_Open("parentid")
            ' The source invoice id becomes InvoiceNum; the printed invoice number survives only
            ' in ReferenceNum, behind a fixed prefix.
            dr_Invoice.InvoiceNum = dr_Open("invoiceid")
            dr_Invoice.InvoiceDate = dr_Open("dateposted")
            dr_Invoice.Batch_Creation = ""
            dr_Invoice.ReferenceNum = "D2 InvoiceNumber " & dr_Open("invoicenumber").ToString.Trim
            dr_Invoice.Attention = ""
            dr_Invoice.DiscountAmount = 0
            ' The due date equals the invoice date.
            dr_Invoice.DateDue = dr_Invoice.InvoiceDate
            dr_Invoice.DateCreated = Date.Now
            dr_Invoice.DateChanged = Date.Now
            dr_Invoice.ChangedBy = "wc conversion"

            Dim dbl_AmountPaid As Double = 0

            'add invoice lines
            Dim dr_LineItem As dsInvoiceLineItem.InvoiceLineItemRow = dtbl_InvoiceLineItem.NewInvoiceLineItemRow
            ' The transaction line id becomes LineItemID and, further down, also the payment and
            ' payment header ids.
            dr_LineItem.LineItemID = dr_Open("id")
            dr_LineItem.InvoiceNum = dr_Invoice.InvoiceNum
            dr_LineItem.Descr = dr_Open("description").ToString.Trim
            ' Type ids 1 and 27 become item 1 (Dues); 2, 3, 25, 26, 29 and 30 become item 2
            ' (Events); everything else becomes item 3 (Other Income).
            Select Case dr_Open("typeid")
                Case 1, 27
                    dr_LineItem.ItemNum = 1
                    dr_LineItem.Item = "Dues"
                Case 2, 3, 25, 26, 29, 30
                    dr_LineItem.ItemNum = 2
                    dr_LineItem.Item = "Events"
                Case Else
                    dr_LineItem.ItemNum = 3
                    dr_LineItem.Item = "Other Income"
            End Select

            dr_LineItem.Amount = dr_Open("amountasbilled")
            dr_LineItem.UnitPrice = dr_Open("rateasbilled")
            dr_LineItem.Quantity = dr_Open("unitsasbilled")
            dr_LineItem.ApplyDate = dr_Invoice.InvoiceDate
            dr_LineItem.ServicePeriod_StartPeriod = dr_LineItem.ApplyDate
            dr_LineItem.ServicePeriod_EndPeriod = dr_LineItem.ApplyDate
            dr_LineItem.DateCreated = Date.Now
            dr_LineItem.DateChanged = Date.Now
            dr_LineItem.ChangedBy = "wc conversion"

            ' Starts as the billed amount and caps the payment below, so a line can never record
            ' more paid than was billed.
            dbl_AmountPaid = dr_LineItem.Amount

            dbl_InvTotal += dr_LineItem.Amount

            'add lines only if some money is due.
            If dbl_InvTotal > 0 Then
                dtbl_InvoiceLineItem.Rows.Add(dr_LineItem)

            End If

            'add Payment Data

            'add Payments only if some money has been paid
            If dr_Open("amountasrecd") > 0 And dbl_AmountPaid > 0 Then

                Dim dr_Payment As dsInvoicePayments.InvoicePaymentsRow = dtbl_InvoicePayments.NewInvoicePaymentsRow()
                Dim dr_PaymentHeader As dsPaymentHeader.PaymentHeaderRow = dtbl_PaymentHeader.NewPaymentHeaderRow()

                dr_Payment.InvoiceNumber = dr_Invoice.InvoiceNum
                dr_Payment.InvoiceLineItemID = dr_LineItem.LineItemID
                dr_Payment.ProfileID = dr_Invoice.ProfileID
                dr_Payment.PaymentDate = dr_Open("dateasrecd")
                dr_Payment.ApplyDate = dr_Payment.PaymentDate
                ' One payment and one header per line, both reusing the line item id, so the line,
                ' payment and header share a single id.
                dr_Payment.PaymentID = dr_Payment.InvoiceLineItemID
                dr_Payment.PaymentHeaderID = dr_Payment.PaymentID
                dr_Payment.Refno = ""
                dr_Payment.PaymentType = ""
                dr_Payment.PaymentTypeID = 2
                dr_Payment.CheckNum = ""

                ' The payment is the smaller of received and billed. Under the query's
                ' billed-over-received filter that is the received amount: billed 100 and received
                ' 40 gives a payment of 40, leaving dbl_AmountPaid at 60.
                If dr_Open("amountasrecd") > dbl_AmountPaid Then
                    dr_Payment.Amount = dbl_AmountPaid
                Else
                    dr_Payment.Amount = dr_Open("amountasrecd")
                End If

                dbl_AmountPaid -= dr_Payment.Amount
                dr_Payment.DateCreated = Date.Now
                dr_Payment.DateChanged = Date.Now
                dr_Payment.ChangedBy = "wc conversion"
                dtbl_InvoicePayments.Rows.Add(dr_Payment)

                'Add Payment Header
                dr_PaymentHeader.Amount = dr_Payment.Amount
                ' The header mirrors the payment's amount, id, type, profile and dates.
                dr_PaymentHeader.PaymentHeaderID = dr_Payment.PaymentID
                dr_PaymentHeader.PaymentTypeID = dr_Payment.PaymentTypeID
                dr_PaymentHeader.ProfileID = dr_Invoice.ProfileID
                dr_PaymentHeader.PaymentDate = dr_Payment.PaymentDate
                dr_PaymentHeader.ApplyDate = dr_Payment.PaymentDate
                dr_PaymentHeader.DateCreated = Date.Now
                dr_PaymentHeader.DateChanged = Date.Now
                dr_PaymentHeader.ChangedBy = "wc conversion"

                dbl_InvPaidTotal += dr_Payment.Amount
                dtbl_PaymentHeader.Rows.Add(dr_PaymentHeader)

            End If

            ' Both totals come from this line alone.
            dr_Invoice.TotalCost = dbl_InvTotal
            dr_Invoice.AmountPaid = dbl_InvPaidTotal

            ' Only the first line seen for an invoice id adds the invoice row; later lines of the
            ' same invoice add line items and payments only.
            If arl_Invoices.Contains(dr_Open("invoiceid").ToString.Trim) = False Then

                ' An invoice with a non-positive total is not added.
                If dr_Invoice.TotalCost > 0 Then
                    dtbl_Invoice.Rows.Add(dr_Invoice)
                End If

                ' The id is recorded even when the invoice row was not added, so later lines of
                ' that invoice cannot add it either.
                arl_Invoices.Add(dr_Open("invoiceid").ToString.Trim)

            End If

        Next

        'Update tables
        mobj_ConversionGateway.PopulateInvoiceTable(dtbl_Invoice, True, True, Nothing)
        mobj_ConversionGateway.PopulateInvoiceLineItemTable(dtbl_InvoiceLineItem, True, True, Nothing)
        mobj_ConversionGateway.PopulateInvoicePaymentsTable(dtbl_InvoicePayments, True, True, Nothing)
        mobj_ConversionGateway.PopulatePaymentHeaderTable(dtbl_PaymentHeader, True, True, Nothing)

    End Sub

    ''' <summary>
    ''' Adds listing
    ''' </summary>
    ''' <param name="intProfileID"></param>
    ''' <param name="intCategoryID"></param>
    ''' <remarks></remarks>
    Public Sub AddListing(ByVal intProfileID As Integer, ByVal intCategoryID As Integer)

        ' Queues one listing with fixed defaults: active, primary, on the web and in print, and
        ' with no expiry. The category id comes from mhst_ListingCategory through Add_Attributes.
        Try
            Dim dr As dsListing.ListingRow

            'Create new Profile record
            dr = mobj_DestTable_Listing.NewListingRow

            'Map profile record
            dr.ProfileID = intProfileID
            dr.CategoryID = intCategoryID
            dr.Descr = ""
            dr.Keywords = ""
            dr.Expires = False
            dr.WebListing = True
            dr.PrintListing = True
            dr.Active = True
            ' Every converted listing gets the same prefix.
            dr.ListingPrefix = "ZZ"
            dr.DefaultAppearance = True
            dr.OverrideProfileSettings = False
            dr.OverrideSystemPreferences = False
            dr.DateCreated = Date.Now
            dr.DateChanged = Date.Now
            dr.ChangedBy = "wc conversion"
            dr.PrimaryListing = True
            'Add Listing
            mobj_DestTable_Listing.Rows.Add(dr)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Turns each distinct non-empty value of attribute definition 37 into a category. Ids are
    ''' numbered from 1 in the order the query returns them, the upper-cased name to id mapping is
    ''' recorded, and the table is written immediately.
    ''' </summary>
    Private Sub AddListingCategory()

        Dim dtbl_ListingCategory As New Data.DataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select distinct value from tblattributevalidation where attributedefinitionid = 37 and value <> ''"
        mobj_SourceDataAdapter.Fill(dtbl_ListingCategory)

        Dim intID As Integer = 1
        For Each dr As DataRow In dtbl_ListingCategory.Rows
            Dim dr_ListingCategory As dsListingCategory.ListingCategoryRow
            'Create new Profile record
            dr_ListingCategory = mobj_DestTable_ListingCategory.NewListingCategoryRow

            'Map profile record
            dr_ListingCategory.CategoryID = intID
            dr_ListingCategory.Category = dr("value").ToString.Trim
            dr_ListingCategory.DateChanged = Date.Now
            dr_ListingCategory.DateCreated = Date.Now
            dr_ListingCategory.ChangedBy = "wc conversion"
            'Add Listing Category
            mobj_DestTable_ListingCategory.Rows.Add(dr_ListingCategory)
            ' Hashtable.Add throws if two values differ only in case, because both map to the same
            ' upper-cased key.
            mhst_ListingCategory.Add(dr_ListingCategory.Category.ToUpper, dr_ListingCategory.CategoryID)
            intID += 1
        Next

        ' This gateway call takes one more Boolean than the other Populate calls in this class.
        mobj_ConversionGateway.PopulateListingCategoryTable(mobj_DestTable_ListingCategory, True, True, True, Nothing)

    End Sub

    ''' <summary>
    ''' Adds EntityAttributes to profile
    ''' </summary>
    ''' <param name="DestRow">Destination row for profile</param>
    ''' <remarks></remarks>
    Public Function Add_Attributes(ByVal DestRow As dsProfile.ProfileRow)

        ' Reads every non-empty attribute of the profile and applies it. Organizations get
        ' employee counts, dates, listing category, mail code and dues category; every profile
        ' gets the communication and mailing flags. Changes are made to DestRow in place, and
        ' MapProfileDataRow ignores the returned value.
        Dim dtbl_Attposition As New Data.DataTable
        ' Reset per profile so a previous profile's value cannot carry over.
        mbol_ReceivesCommunication = False  ' initiallize communication receives flag

        ' The profile id is an Integer, so only digits are concatenated into the query.
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select objectid, attributedefinitionid, attributevalue from tblattributes where attributevalue <> '' and objectid = " & DestRow.ProfileId
        mobj_SourceDataAdapter.Fill(dtbl_Attposition)
        Dim intCountAttributes As Integer = dtbl_Attposition.Rows.Count

        Dim dr As DataRow
        ' 1/1/1900 means "no date"; only later dates produce activity rows below.
        Dim dat_Member_Since As Date = "1/1/1900"
        Dim dat_Dues_Paid As Date = "1/1/1900"
        Dim dat_Rejoin_Date As Date = "1/1/1900"
        Dim dat_Join_Date As Date = "1/1/1900"
        Dim strDropReason As String = ""

        Dim strListingCategory As String = ""
        ' Cleared for each profile so AddBilling never prices this profile with the previous
        ' profile's dues category.
        mstr_DuesCategory = ""
        'Loop through rows
        For Each dr In dtbl_Attposition.Rows
            ' The attributes from here down to the matching End If are applied to organizations
            ' only.
            If DestRow.OrgInd = True Then

                '34 - employees
                If dr("attributedefinitionid") = 34 And IsNumeric(dr("attributevalue").ToString.Trim) Then
                    ' Non-numeric employee counts are skipped, leaving EmployeesFT as it was.
                    DestRow.EmployeesFT = dr("attributevalue")
                End If

                '36 - JOIN_DATE
                If dr("attributedefinitionid") = 36 AndAlso mobj_ConversionGateway.IsValidDate(dr("attributevalue")) Then
                    ' Attribute 36 feeds both the member's MemberSince date and a Join activity.
                    dat_Member_Since = dr("attributevalue")
                End If

                '119 - rejoin_date
                If dr("attributedefinitionid") = 119 AndAlso mobj_ConversionGateway.IsValidDate(dr("attributevalue")) Then
                    dat_Rejoin_Date = dr("attributevalue")
                End If

                '115 - join_date
                If dr("attributedefinitionid") = 115 AndAlso mobj_ConversionGateway.IsValidDate(dr("attributevalue")) Then
                    dat_Join_Date = dr("attributevalue")
                End If

                '59 - drop_date
                If dr("attributedefinitionid") = 59 AndAlso mobj_ConversionGateway.IsValidDate(dr("attributevalue")) Then
                    ' Attribute 59 produces a Drop activity further down, with the attribute 39
                    ' text as its description.
                    dat_Dues_Paid = dr("attributevalue")
                End If

                '39 - grading_info
                If dr("attributedefinitionid") = 39 Then
                    strDropReason = dr("attributevalue")
                End If

                '37 - listing category
                If dr("attributedefinitionid") = 37 And dr("attributevalue").ToString.Trim <> "" Then
                    ' If several rows carry attribute 37, the last one read wins.
                    strListingCategory = dr("attributevalue").ToString.Trim.ToUpper
                End If

                '97 - mail code
                If dr("attributedefinitionid") = 97 And dr("attributevalue").ToString.Trim <> "" Then

                    MapAffPro(DestRow.ProfileId, "Mail Code " & dr("attributevalue").ToString.Trim, 0)

                End If

                '41 - dues category
                If dr("attributedefinitionid") = 41 And dr("attributevalue").ToString.Trim <> "" Then
                    MapAffPro(DestRow.ProfileId, "Dues Category " & dr("attributevalue").ToString.Trim, 0)
                    ' Each attribute 41 row adds a "Dues Category" affiliation; the last value
                    ' read becomes the category that AddBilling prices.
                    mstr_DuesCategory = dr("attributevalue").ToString.Trim
                End If

            End If

            '68 - communication
            If dr("attributedefinitionid") = 68 Then
                ' "TRUE", in any case, adds the Receives Mail affiliation; any other value sets
                ' NoEmail on the profile.
                If dr("attributevalue").ToString.Trim.ToUpper = "TRUE" Then
                    MapAffPro(DestRow.ProfileId, "Receives Mail", 0)
                    mbol_ReceivesCommunication = True
                Else
                    DestRow.NoEmail = True
                End If
            End If

            '49 - mail_newsletter
            If dr("attributedefinitionid") = 49 And dr("attributevalue").ToString.Trim.ToUpper = "YES" Then
                ' The yes checks here and below ignore case because the value is upper-cased
                ' first.
                MapAffPro(DestRow.ProfileId, "Mail Newsletter", 0)
            End If

            '61 - WOW mailing
            If dr("attributedefinitionid") = 61 And dr("attributevalue").ToString.Trim.ToUpper = "YES" Then
                MapAffPro(DestRow.ProfileId, "WOW Mailing", 0)
            End If

            '38 - insurance
            If dr("attributedefinitionid") = 38 And dr("attributevalue").ToString.Trim.ToUpper = "YES" Then
                MapAffPro(DestRow.ProfileId, "Insurance", 0)
            End If

        Next

        'add member record
        If dat_Member_Since > "1/1/1900" Then
            ' Each date still at the 1/1/1900 default is skipped, so only attributes that supplied
            ' a valid date create activities.
            AddMemberActivity(DestRow.ProfileId, dat_Member_Since, "Join", 1)
        End If

        If DestRow.Member = True Then
            ' A member row is created for every profile flagged as a member, even when no join
            ' date was found, in which case MemberSince is 1/1/1900.
            AddMember(DestRow.ProfileId, dat_Member_Since)
        End If

        If dat_Rejoin_Date > "1/1/1900" Then
            AddMemberActivity(DestRow.ProfileId, dat_Rejoin_Date, "Re-Join", 2)
        End If

        If dat_Join_Date > "1/1/1900" Then
            AddMemberActivity(DestRow.ProfileId, dat_Join_Date, "Join", 1)
        End If

        If dat_Dues_Paid > "1/1/1900" Then
            ' The drop activity carries the attribute 39 text as its description.
            AddMemberActivity(DestRow.ProfileId, dat_Dues_Paid, "Drop", 3, strDropReason)
        End If

        If strListingCategory <> "" Then
            ' The upper-cased category name is looked up to get the CategoryID assigned in
            ' AddListingCategory.
            AddListing(DestRow.ProfileId, mhst_ListingCategory(strListingCategory))
        End If

        ' DestRow is the same object MapProfileDataRow passed in, so every change above is already
        ' visible to the caller.
        Return DestRow

    End Function


    ''' <summary>
    ''' Turns source matters of type 1 or 45 with a name into committees, gives each one a type 4
    ''' affiliation code, records the committee id to code mapping, and writes the committee table
    ''' immediately.
    ''' </summary>
    Private Sub AddCommittee()

        Try

            Dim obj_SourceTable As New Data.DataTable
            Dim obj_DestTable_Committee As New DsCommittee.CommitteeDataTable
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from tblmatters where mattername <> '' and typeid in(1,45)"
            mobj_SourceDataAdapter.Fill(obj_SourceTable)

            For Each dr As DataRow In obj_SourceTable.Rows
                Dim dr_Committee As DsCommittee.CommitteeRow = obj_DestTable_Committee.NewCommitteeRow
                dr_Committee.CommitteeID = dr("matterid")
                dr_Committee.Name = dr("mattername").ToString.Trim
                ' The affiliation code is the committee name clipped to the column's MaxLength, so
                ' two long names with the same prefix produce the same code.
                dr_Committee.AffCode = Left(dr_Committee.Name, obj_DestTable_Committee.AffCodeColumn.MaxLength)
                ' Only status id 10 is active, and OnGoing mirrors Active.
                dr_Committee.Active = IIf(dr("statusid") = 10, True, False)
                dr_Committee.OnGoing = dr_Committee.Active
                ' The creation date becomes the start date, with 1/1/1900 when it is null.
                dr_Committee.StartDate = mobj_ConversionGateway.IFNull(dr("createdate"), CDate("1/1/1900"))
                ' Committees are given an open-ended end date.
                dr_Committee.EndDate = "12/31/9999"
                dr_Committee.CommitteeType = ""
                dr_Committee.AssignedTo = ""
                dr_Committee.Notes = ""
                dr_Committee.DateChanged = Date.Now
                dr_Committee.DateCreated = Date.Now
                dr_Committee.ChangedBy = "wc conversion"
                Dim dr_AffRow As dsAffiliation1.AffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
                dr_AffRow.AffCode = dr_Committee.AffCode
                dr_AffRow.Descr = dr("mattername").ToString.Trim
                dr_AffRow.AffCodeTypeID = 4

                ' The presence check uses the trimmed upper-case code, so committees whose codes
                ' match that way share one affiliation definition.
                If Not marl_Aff.Contains(dr_AffRow.AffCode.Trim.ToUpper) Then
                    mobj_DestTable_Affiliation.Rows.Add(dr_AffRow)
                    marl_Aff.Add(dr_AffRow.AffCode.Trim.ToUpper)
                End If


                obj_DestTable_Committee.Rows.Add(dr_Committee)
                ' Hashtable.Add throws if the same committee id appears twice.
                mhst_CommitteeAffCode.Add(dr_Committee.CommitteeID, dr_Committee.AffCode)
            Next

            ' Committees are written here, before RunConversion writes any profile.
            mobj_ConversionGateway.PopulateCommitteeTable(obj_DestTable_Committee, True, True, Nothing)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Turns every relation from a matter to a contact into a committee membership, and links
    ''' active members to the committee's affiliation code.
    ''' </summary>
    Private Sub AddCommitteeMember()
        Try

            Dim obj_SourceTable As New Data.DataTable
            Dim obj_DestTable_CommitteeMember As New DsCommitteeMember.CommitteeMemberDataTable
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select sourcerecordid, targetrecordid, relationname, tblrelations.createdate from tblrelations inner join tblrelationdefinitions on tblrelations.relationdefinitionid = tblrelationdefinitions.relationdefinitionid where sourcetable = 'tblmatters' and targettable = 'tblcontacts'"
            mobj_SourceDataAdapter.Fill(obj_SourceTable)

            For Each dr As DataRow In obj_SourceTable.Rows
                Dim dr_CommitteeMember As DsCommitteeMember.CommitteeMemberRow = obj_DestTable_CommitteeMember.NewCommitteeMemberRow
                ' The matter id on the source side is the committee id, and the target contact id
                ' is the member's profile id.
                dr_CommitteeMember.CommitteeID = dr("sourcerecordid")
                dr_CommitteeMember.ProfileID = dr("targetrecordid")
                dr_CommitteeMember.OrgProfileID = 0
                ' The relation's creation date becomes the member-since date, with 1/1/1900 when
                ' it is null.
                dr_CommitteeMember.MemberSince = mobj_ConversionGateway.IFNull(dr("createdate"), CDate("1/1/1900"))
                dr_CommitteeMember.Title = dr("relationname").ToString.Trim

                ' Relation names starting with "Previous" or "Interest" mark inactive members; the
                ' check is case-sensitive.
                If dr_CommitteeMember.Title.ToString.StartsWith("Previous") Or dr_CommitteeMember.Title.ToString.StartsWith("Interest") Then
                    dr_CommitteeMember.Active = False
                Else
                    dr_CommitteeMember.Active = True
                End If

                If dr_CommitteeMember.Active Then
                    Dim dr_AffPro As DsAffPro.AffProRow = mobj_DestTable_AffPro.NewAffProRow

                    ' Depends on AddCommittee having run first; a committee id missing from the
                    ' map yields Nothing as the code.
                    dr_AffPro.AffCode = mhst_CommitteeAffCode(dr("sourcerecordid"))
                    dr_AffPro.ProfileID = dr_CommitteeMember.ProfileID
                    mobj_DestTable_AffPro.Rows.Add(dr_AffPro)
                End If

                obj_DestTable_CommitteeMember.Rows.Add(dr_CommitteeMember)

            Next

            ' Memberships are written immediately, while the affiliation links are only queued and
            ' written later by RunConversion.
            mobj_ConversionGateway.PopulateCommitteeMemberTable(obj_DestTable_CommitteeMember, True, False, Nothing)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub

    Private Sub Fill_mhst_RelationDef()
        Try

            Dim dtbl_RelationDef As New Data.DataTable
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select relationdefinitionid, relationname from tblrelationdefinitions"
            mobj_SourceDataAdapter.Fill(dtbl_RelationDef)

            For Each dr As DataRow In dtbl_RelationDef.Rows
                ' Ids are stored as text, so a lookup must use the id's string form.
                mhst_RelationDef.Add(dr("relationdefinitionid").ToString, dr("relationname").ToString.Trim)
            Next

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the dues category to amount map that AddBilling reads for every profile; amounts are
    ''' stored as the raw column values.
    ''' </summary>
    Private Sub Fill_mhst_BillingRates()
        Try

            Dim dtbl_BillingRates As New Data.DataTable
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select value, amount from tbltxratelevellookup"
            mobj_SourceDataAdapter.Fill(dtbl_BillingRates)
            For Each dr As DataRow In dtbl_BillingRates.Rows
                ' Hashtable.Add throws on a repeated category value, and the Catch rewraps the
                ' error, ending the conversion.
                mhst_BillingRates.Add(dr("value").ToString, dr("amount"))
            Next

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Creates profile relations
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CreateProfileRelations()

        ' Any exception inside this method is discarded: rows added before the failure stay in the
        ' table and the conversion continues.
        Try
            'IND
            Dim dtbl_Relation As New Data.DataTable
            ' Only relation definitions 1, 14, 24 and 37 are read here.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from tblrelations where relationdefinitionid in (1, 14, 24, 37)"
            mobj_SourceDataAdapter.Fill(dtbl_Relation)
            For Each dr As DataRow In dtbl_Relation.Rows
                Dim dr_ProfileRelation As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
                Dim dr_ProfileRelation_Inv As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow

                ' The forward row belongs to the target record, and the source record is its
                ' related profile.
                dr_ProfileRelation.ProfileID = dr("targetrecordid")
                dr_ProfileRelation.RelProfileID = dr("sourcerecordid")
                ' Definition 14 is stored as Former Employer and Former Employee; the others as
                ' Employer and Employee.
                If dr("relationdefinitionid") = 14 Then
                    dr_ProfileRelation.RelationTypeID = 3
                    dr_ProfileRelation.RelationType = "Former Employer"
                    dr_ProfileRelation.InvRelationTypeID = 4
                    dr_ProfileRelation.InvRelationType = "Former Employee"
                Else
                    dr_ProfileRelation.RelationTypeID = 1
                    dr_ProfileRelation.RelationType = "Employer"
                    dr_ProfileRelation.InvRelationTypeID = 2
                    dr_ProfileRelation.InvRelationType = "Employee"
                End If
                dr_ProfileRelation.DateChanged = Date.Now
                dr_ProfileRelation.DateCreated = Date.Now

                ' The inverse row swaps the two profiles and the two relation types, so each side
                ' sees the relation from its own point of view.
                dr_ProfileRelation_Inv.ProfileID = dr_ProfileRelation.RelProfileID
                dr_ProfileRelation_Inv.RelProfileID = dr_ProfileRelation.ProfileID
                dr_ProfileRelation_Inv.RelationTypeID = dr_ProfileRelation.InvRelationTypeID
                dr_ProfileRelation_Inv.RelationType = dr_ProfileRelation.InvRelationType
                dr_ProfileRelation_Inv.InvRelationTypeID = dr_ProfileRelation.RelationTypeID
                dr_ProfileRelation_Inv.InvRelationType = dr_ProfileRelation.RelationType
                ' The inverse row never marks a main contact or communication receiver.
                dr_ProfileRelation_Inv.MainContact = False
                dr_ProfileRelation_Inv.ReceivesCommunication = False
                dr_ProfileRelation_Inv.DateChanged = Date.Now
                dr_ProfileRelation_Inv.DateCreated = Date.Now

                Select Case dr("relationdefinitionid")
                    ' Definition 37 adds only an Event Contact affiliation for the target; it
                    ' creates no relation rows.
                    Case 37
                        MapAffPro(dr("targetrecordid"), "Event Contact", 0)

                    Case 24
                        ' Definition 24 marks the forward row as the main contact that receives
                        ' communication.
                        dr_ProfileRelation.MainContact = True
                        dr_ProfileRelation.ReceivesCommunication = True
                        mobj_DestTable_ProfileRelations.Rows.Add(dr_ProfileRelation)
                        mobj_DestTable_ProfileRelations.Rows.Add(dr_ProfileRelation_Inv)
                    Case Else
                        mobj_DestTable_ProfileRelations.Rows.Add(dr_ProfileRelation)
                        mobj_DestTable_ProfileRelations.Rows.Add(dr_ProfileRelation_Inv)
                End Select

            Next

        Catch ex As Exception
            'errors are ignored here
        End Try

    End Sub

    ''' <summary>
    ''' Adds contact records to profile
    ''' </summary>
    ''' <param name="intProfileID"></param>
    ''' <remarks></remarks>
    Private Sub AddContacts(ByVal intProfileID As Integer)
        ' Copies every note attached to the profile into a contact row of type Note, keeping the
        ' note's creation date, subject and text.
        Try

            Dim obj_Table As New Data.DataTable
            ' The profile id is an Integer, so only digits are concatenated into the query.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select createdate, notesubject, notetext from tblnotes inner join tblattachednotes on tblnotes.noteid = tblattachednotes.noteid where objectid = " & intProfileID
            mobj_SourceDataAdapter.Fill(obj_Table)

            For Each dr As DataRow In obj_Table.Rows
                Dim dr_Contact As dsContact.ContactRow = mobj_DestTable_Contacts.NewContactRow

                ' The note's creation date becomes the contact date.
                dr_Contact.ContactDate = dr("createdate")
                dr_Contact.ProfileId = intProfileID
                dr_Contact.ContactType = "Note"
                dr_Contact.Descr = dr("notetext").ToString.Trim
                dr_Contact.Subject = dr("notesubject").ToString.Trim
                dr_Contact.DateCreated = Date.Now
                dr_Contact.DateChanged = Date.Now
                dr_Contact.ChangedBy = "wc conversion"
                dr_Contact.TalkedWith = ""
                dr_Contact.Contactee = ""
                ' The reminder date is the run time rather than a value from the source.
                dr_Contact.ReminderDate = Date.Now

                mobj_DestTable_Contacts.Rows.Add(dr_Contact)

            Next


        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Adds Revenue Items
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AddRevenueItem()

        ' Turns ledger models with genid 0 and an id below 1000 into revenue items. Each item
        ' keeps the source id as its item number and is written immediately.
        Dim dtblPdo As New Data.DataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select systemid, name from tblledgermodel where genid = 0 and systemid < 1000"
        mobj_SourceDataAdapter.Fill(dtblPdo)

        'loop through all pdo's and find ledgers were genid=systemid
        For Each dr As DataRow In dtblPdo.Rows
            ' Rows with a blank name are skipped.
            If dr("name").ToString.Trim <> "" Then
                Dim dr_RevenueItem As DsRevenueItems.RevenueItemsRow = mobj_DestTable_RevenueItem.NewRevenueItemsRow

                dr_RevenueItem.ItemNum = dr("systemid")
                dr_RevenueItem.ItemName = dr("name").ToString.Trim
                dr_RevenueItem.Descr = dr_RevenueItem.ItemName
                dr_RevenueItem.CreditAccount = ""
                ' An item counts as dues when its name contains "DUES" in any case, so "Annual
                ' Dues" is a dues item while "Event Fees" is not.
                If dr_RevenueItem.ItemName.ToString.Trim.ToUpper.IndexOf("DUES") >= 0 Then
                    dr_RevenueItem.DuesType = True
                Else
                    dr_RevenueItem.DuesType = False
                End If
                dr_RevenueItem.DateCreated = Date.Now
                dr_RevenueItem.DateChanged = Date.Now

                mobj_DestTable_RevenueItem.Rows.Add(dr_RevenueItem)
            End If
        Next

        'Update RevenueItem Table
        mobj_ConversionGateway.PopulateRevenueItemsTable(mobj_DestTable_RevenueItem, True, True, Nothing)

    End Sub

#End Region

End Class
