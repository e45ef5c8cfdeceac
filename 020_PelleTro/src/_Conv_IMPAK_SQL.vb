' Converts a legacy membership and accounting database into profile-centred destination tables.
' RunConversion first loads the lookup tables: users, activity types, revenue items, listing
' categories, regions and committees. It then turns every organization, and after them every
' individual, into a profile row through MapProfileDataRow, which calls per-record helpers that
' read further source rows and add destination rows. One counter numbers both passes, and mhst_ORG
' and mhst_IND remember which ProfileId each source id received, so later steps can resolve
' cross-references. User numbers, category ids, activity type ids, item numbers and event prices
' are found by linear scans over tables built earlier, so each of those tables must exist before
' anything that searches it.
Imports Microsoft.VisualBasic


''' <summary>
''' Reads the legacy database through one shared SqlDataAdapter, builds typed destination tables in
''' memory and hands them to the Belbenix_Conversion gateway. Call order is SetStatusMessage, both
''' connection strings, InitializeConversion, then RunConversion. MapParentSubsidiaryRelations only
''' works after RunConversion, because it reads mhst_ORG.
''' </summary>
Public Class _Conv_IMPAK_SQL
    Inherits System.ComponentModel.Component

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'VARIABLES
    Private mobj_ConversionGateway As Belbenix_Conversion

    ''' <summary>
    ''' Only InitializeConversion reads the two connection strings, so setting either property
    ''' afterwards changes neither the source connection nor the gateway already built from them.
    ''' </summary>
    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""

    ''' <summary>
    ''' One connection and one adapter serve every source query in the class. Each method overwrites
    ''' SelectCommand.CommandText just before its own Fill. The loops in RunConversion have already
    ''' filled their tables before iterating, so helpers called inside those loops can replace the
    ''' command text without disturbing the rows still being walked.
    ''' </summary>
    Private mobj_SourceConnectionObject As SqlClient.SqlConnection
    Private mobj_SourceDataAdapter As SqlClient.SqlDataAdapter

    ''' <summary>
    ''' Filled once in RunConversion with the organizations to convert, then iterated to create one
    ''' profile per row.
    ''' </summary>
    Private mobj_SourceTable_ORG As DataTable = New DataTable

    ''' <summary>
    ''' Read only after every organization has a profile, so each individual's org_id can be
    ''' resolved to an employer ProfileId through mhst_ORG.
    ''' </summary>
    Private mobj_SourceTable_IND As DataTable = New DataTable
    Private mobj_DestTable_Profile As dsProfile.ProfileDataTable = New dsProfile.ProfileDataTable
    Private mobj_DestTable_ProfileRelations As dsProfileRelations.ProfileRelationsDataTable = New dsProfileRelations.ProfileRelationsDataTable
    Private mobj_DestTable_ProfileNotes As dsProfileNotes.ProfileNotesDataTable = New dsProfileNotes.ProfileNotesDataTable
    Private mobj_DestTableProfileAddress As dsProfileAddress.ProfileAddressDataTable = New dsProfileAddress.ProfileAddressDataTable
    ''' <summary>
    ''' Maps a trimmed source org_id string to the ProfileId given to that organization. It is read
    ''' to link individuals to employers, committee members to organizations, event sign-ups to
    ''' billing organizations, and by MapParentSubsidiaryRelations. Looking up an id that was never
    ''' added returns Nothing, which becomes 0 when stored in an Integer column.
    ''' </summary>
    Private mhst_ORG As New Hashtable
    ''' <summary>
    ''' Maps a trimmed ind_id string to the individual's ProfileId. AddEventSignUps reads it to set
    ''' attendee profiles, which is why events are converted after both profile passes.
    ''' </summary>
    Private mhst_IND As New Hashtable


    ''' <summary>
    ''' Last ProfileId handed out. RunConversion increments it before each MapProfileDataRow call,
    ''' so with 40 organizations they get ids 1 to 40 and the first individual gets 41.
    ''' MapProfileDataRow and AddCommitteeMember both read it as the id of the profile being built
    ''' at that moment.
    ''' </summary>
    Private mint_ProfileNumber As Integer = 0
    Private mobj_DestTable_Member As dsMember.MemberDataTable = New dsMember.MemberDataTable
    Private mobj_DestTable_MemberActivity As dsMemberActivity.MemberActivityDataTable = New dsMemberActivity.MemberActivityDataTable

    Private mobj_SourceTable_Committee As DataTable = New DataTable
    Private mobj_DestTable_Committee As DsCommittee.CommitteeDataTable = New DsCommittee.CommitteeDataTable
    ''' <summary>
    ''' Running CommitteeMemberID across all individuals. It advances for every source membership
    ''' row that has a committee code, including rows later dropped for an unknown committee, so the
    ''' ids can have gaps.
    ''' </summary>
    Private mint_CommitteeMemberID As Integer = 1
    ''' <summary>
    ''' Maps a trimmed source committee_code to the CommitteeID assigned by AddCommittee;
    ''' AddCommitteeMember resolves memberships through it.
    ''' </summary>
    Private mhst_Committee As New Hashtable

    ''' <summary>
    ''' Shared by AddAFFILBIL and AddPREBILL. Each clears it on entry, so the gateway never receives
    ''' billing rows of an earlier organization.
    ''' </summary>
    Private mobj_DestTable_Billing As dsBilling.BillingDataTable = New dsBilling.BillingDataTable

    ''' <summary>
    ''' Source sic rows, cleared right before each load so GetListingCategoryID never scans rows
    ''' from an earlier Fill.
    ''' </summary>
    Private mobj_SourceTable_ListingCategory As DataTable = New DataTable
    Private mobj_DestTable_ListingCategory As dsListingCategory.ListingCategoryDataTable = New dsListingCategory.ListingCategoryDataTable
    ''' <summary>
    ''' Listing rows for all organizations are collected here and handed to the gateway once, near
    ''' the end of RunConversion.
    ''' </summary>
    Private mobj_DestTable_Listing As dsListing.ListingDataTable = New dsListing.ListingDataTable
    Private mobj_DestTable_ProfileCustomFields As dsProfileCustomFields.ProfileCustomFieldsDataTable = New dsProfileCustomFields.ProfileCustomFieldsDataTable

    ''' <summary>
    ''' AffPro links every profile to its affiliation codes, while the Affiliation table below holds
    ''' one row per distinct code; both are filled by MapAffPro.
    ''' </summary>
    Private mobj_DestTable_AffPro As DsAffPro.AffProDataTable = New DsAffPro.AffProDataTable
    Private mobj_DestTable_Affiliation As dsAffiliation1.AffiliationDataTable = New dsAffiliation1.AffiliationDataTable

    Private mobj_SourceTable_RevenueItems As DataTable = New DataTable
    Private mobj_DestTable_RevenueItem As DsRevenueItems.RevenueItemsDataTable = New DsRevenueItems.RevenueItemsDataTable

    ''' <summary>
    ''' One account row is added per revenue item, using the same credit account text.
    ''' </summary>
    Private mobj_DestTable_Accounts As dsAccounts1.AccountsDataTable = New dsAccounts1.AccountsDataTable

    ''' <summary>
    ''' Event tables are built by AddEventList and AddEventSignUps; price rows double as the lookup
    ''' source for sign-up price ids and amounts.
    ''' </summary>
    Private mobj_DestTable_EventList As dsEventList.EventListDataTable = New dsEventList.EventListDataTable
    Private mobj_DestTable_EventPrice As dsEventPrice.EventPriceDataTable = New dsEventPrice.EventPriceDataTable
    Private mobj_DestTable_EventSignUp As dsEventSignUps.EventSignUpsDataTable = New dsEventSignUps.EventSignUpsDataTable
    Private mobj_DestTable_EventAttendees As dsEventAttendees.EventAttendeesDataTable = New dsEventAttendees.EventAttendeesDataTable
    ''' <summary>
    ''' Running EventSignUpID across every meeting; each attendee row copies the id of the sign-up
    ''' created with it.
    ''' </summary>
    Private mint_EventSignUpID As Integer = 1

    ''' <summary>
    ''' Holds converted staff users plus two fixed accounts; GetUserNum scans it to turn staff codes
    ''' into user numbers.
    ''' </summary>
    Private mobj_DestTable_Users As DsUsers.UsersDataTable = New DsUsers.UsersDataTable
    Private mobj_DestTable_MemberActivityType As dsMemberActivityType.MemberActivityTypeDataTable = New dsMemberActivityType.MemberActivityTypeDataTable

    ''' <summary>
    ''' Uppercased affiliation codes that already have an Affiliation row, plus the literal entries
    ''' Member and All. MapAffPro checks it so each code gets one Affiliation row however many
    ''' profiles carry it.
    ''' </summary>
    Private marl_Aff As ArrayList = New ArrayList

    Private mobj_Message As StatusMessage
    ''' <summary>
    ''' Each mbol_First flag starts True and turns False after its kind's first batch reaches the
    ''' gateway. Only the first Populate call of each kind in a run passes True as its second
    ''' argument; every later batch passes False.
    ''' </summary>
    Private mbol_FirstBillingInsert As Boolean = True
    Private mbol_FirstCommitteeMemberInsert As Boolean = True
    Private mbol_FirstContactInsert As Boolean = True

    ''' <summary>
    ''' Payment and adjustment ids keep counting across every organization's financial history. A
    ''' payment's id also serves as the id of its payment header.
    ''' </summary>
    Private mint_PaymentID As Integer = 1
    Private mint_AdjustmentID As Integer = 1
    Private mbol_FirstInvoiceInsert As Boolean = True
    Private mbol_FirstInvoiceLineItemInsert As Boolean = True
    Private mbol_FirstInvoicePaymentInsert As Boolean = True
    Private mbol_FirstPaymentHeaderInsert As Boolean = True
    Private mbol_FirstAdjustmentInsert As Boolean = True

    ''' <summary>
    ''' Trimmed invoice numbers already converted in this run. AddFinHist skips any invoice whose
    ''' number is listed, so a number that appears again for another organization is written only
    ''' once.
    ''' </summary>
    Private marl_InvoiceNum As ArrayList = New ArrayList

    ''' <summary>
    ''' Region code to region description, filled by Fill_mhst_Regions. The description, not the
    ''' code, becomes the affiliation code given to a profile for its region.
    ''' </summary>
    Private mhst_Regions As New Hashtable

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        ' Registers the component with the supplied container, so disposing the container also
        ' disposes this component.
        MyClass.New()
        Container.Add(Me)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Releases the designer container only on an explicit Dispose, not when called during
        ' finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

    'PROPERTIES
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

    'METHODS
    Public Sub InitializeConversion()
        Try

            ' The connection is not opened here. SqlDataAdapter.Fill opens a closed connection for
            ' the length of each call and closes it again, so every query gets its own open and
            ' close.
            mobj_SourceConnectionObject = New SqlClient.SqlConnection(mstr_SourceConnectionString)

            mobj_SourceDataAdapter = New SqlClient.SqlDataAdapter
            mobj_SourceDataAdapter.SelectCommand = New SqlClient.SqlCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            ' Allows each source query up to 360 seconds. The organization and individual loads
            ' run correlated subqueries for every row and can take far longer than the per-record
            ' queries.
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360

            ' The gateway takes the destination connection string once, at construction; a later
            ' change to DestinationConnectionString does not reach it.
            mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)
        ' Must be called before RunConversion. RunConversion logs through this object at start and
        ' end, and MapProfileDataRow logs through it for each record.
        mobj_Message = StatusMessage
    End Sub

    ''' <summary>
    ''' Steps run in a fixed order because later steps read what earlier ones built. Users come
    ''' before profiles for GetUserNum, and activity types before any AddMemberActivity. Revenue
    ''' items precede events for GetItemNum, and listing categories precede AddListing. Regions and
    ''' committees load before the profiles that reference them. Organizations come before
    ''' individuals for mhst_ORG, and events follow both passes for mhst_ORG and mhst_IND. Profiles,
    ''' relations, addresses, members, activities, custom fields, affiliations and listings are
    ''' written together after the events.
    ''' </summary>
    Public Sub RunConversion()
        'MAIN METHOD THAT ACTUALLY RUNS THE CONVERSION

        Try
            ' Records the start time and the id of the current process in the status log.
            mobj_Message.AddMessage("Conversion Started:  " & DateTime.Now.ToString.Trim & " PID:  " & Process.GetCurrentProcess.Id, StatusMessage.MessageType.Message)

            'LOAD USERS TABLE
            AddUsers()

            'LOAD MEMBER ACTIVITY TYPE TABLE
            AddMemberActivityType()

            'LOAD INCOMETYPE TABLE
            AddRevenueItems()

            'PRELOAD LISTING CATEOGRY
            AddListingCategory()

            'PRELOAD REGIONS
            Fill_mhst_Regions()

            'COMMITTEE
            AddCommittee()

            'GET ORGANIZATIONS
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select organiz.*, isnull((select top 1 field_value from additional_data where status_id = organiz.org_id),0) as employeesft from organiz where org_delete_flag = 'N' and org_id > 0 and org_status_flag not in ('M','Y') order by org_id"
            ' Takes organizations not flagged deleted, with a positive org_id and a status other
            ' than M or Y, in org_id order. employeesft is the first additional_data value for the
            ' organization, or 0 when it has none; MapProfileDataRow may replace it with
            ' org_number_of_employees.
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_ORG)
            Dim intRecordCount As Integer = mobj_SourceTable_ORG.Rows.Count

            Dim drowSource As DataRow
            Dim drowDest As dsProfile.ProfileRow
            ' The counter has to advance before MapProfileDataRow runs, because that method reads
            ' mint_ProfileNumber as the new profile's id.
            For Each drowSource In mobj_SourceTable_ORG.Rows

                mint_ProfileNumber += 1
                drowDest = mobj_DestTable_Profile.NewProfileRow
                drowDest = MapProfileDataRow(drowSource, drowDest, True)
                mobj_DestTable_Profile.Rows.Add(drowDest)

                ' Hashtable.Add throws on a repeated key, so two organization rows with the same
                ' trimmed org_id end the run through the catch below.
                mhst_ORG.Add(drowSource.Item("org_id").ToString.Trim, drowDest.ProfileId)
            Next


            'GET INDIVIDUALS
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select individu.*, isnull((select count(ind_id) from orgcont where orgcont.ind_id = individu.ind_id and orgcont.org_id = individu.org_id and function_code like '%PRIM%'), 0) as maincontact, isnull((select top 1 use_company_address from orgcont where orgcont.ind_id = individu.ind_id and orgcont.org_id = individu.org_id),'') as usecompanyaddress from individu where ind_delete_flag = 'N' order by ind_id"
            ' maincontact counts orgcont rows for the same individual and organization whose
            ' function_code contains PRIM; any count above zero makes the individual the
            ' employer's main contact. usecompanyaddress is the first orgcont flag for that pair,
            ' or an empty string when there is none.
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_IND)
            Dim intIndRecordCount As Integer = mobj_SourceTable_IND.Rows.Count

            Dim drowSourceInd As DataRow
            Dim drowDestInd As dsProfile.ProfileRow
            ' Individuals continue the same numbering. Each call also adds the employer and
            ' employee relation rows, which rely on mhst_ORG already holding every organization.
            For Each drowSourceInd In mobj_SourceTable_IND.Rows

                mint_ProfileNumber += 1
                drowDestInd = mobj_DestTable_Profile.NewProfileRow
                drowDestInd = MapProfileDataRow(drowSourceInd, drowDestInd, False)
                mobj_DestTable_Profile.Rows.Add(drowDestInd)

                ' A repeated trimmed ind_id makes Hashtable.Add throw and stops the run.
                mhst_IND.Add(drowSourceInd.Item("ind_id").ToString.Trim, drowDestInd.ProfileId)

            Next

            'MAP EVENTS
            AddEventList()


            'POPULATE DEST TABLES

            mobj_ConversionGateway.ClearAllAffProRecords(Nothing)

            'PROFILE
            mobj_ConversionGateway.PopulateProfileTable(mobj_DestTable_Profile, True, True, Nothing)

            'PROFILERELATIONS
            mobj_ConversionGateway.PopulateProfileRelations(mobj_DestTable_ProfileRelations, True, False, Nothing)


            'PROFILEADDRESS
            mobj_ConversionGateway.PopulateProfileAddressTable(mobj_DestTableProfileAddress, False, False, Nothing)


            'MEMBER
            mobj_ConversionGateway.PopulateMemberTable(mobj_DestTable_Member, True, False, Nothing)

            'MEMBERACTIVITY
            mobj_ConversionGateway.PopulateMemberActivityTable(mobj_DestTable_MemberActivity, True, False, Nothing)

            'PROFILECUSTOMFIELDS
            mobj_ConversionGateway.PopulateProfileCustomFieldsTable(mobj_DestTable_ProfileCustomFields, True, False, Nothing)

            'AFFILIATION
            mobj_ConversionGateway.PopulateAffiliationTable(mobj_DestTable_Affiliation, True, False, Nothing)

            'AFFPRO
            mobj_ConversionGateway.PopulateAffProTable(mobj_DestTable_AffPro, False, False, Nothing)

            'LISTING
            mobj_ConversionGateway.PopulateListingTable(mobj_DestTable_Listing, True, False, Nothing)


            ' Reached only when every step above has succeeded, including all writes to the
            ' gateway.
            mobj_Message.AddMessage("Conversion Completed:  " & DateTime.Now.ToString.Trim, StatusMessage.MessageType.Message)

        Catch ex As Exception
            ' Any failure, including one a helper has already wrapped, is rethrown as a plain
            ' Exception. Its message is the ToString text of the innermost exception, with type,
            ' message and stack, so callers see the text but not the original exception type.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fills DestRow for an organization when blnOrganization is True, or for an individual
    ''' otherwise, and returns the same row for the caller to add. It also adds rows to many
    ''' class-level tables as side effects. For organizations it writes billing, contacts and
    ''' financial history through the gateway at once. The ProfileId comes from mint_ProfileNumber,
    ''' which the caller must already have advanced. bolIndFromSal is not read.
    ''' </summary>
    Public Function MapProfileDataRow(ByVal SourceRow As DataRow, ByVal DestRow As dsProfile.ProfileRow, ByVal blnOrganization As Boolean, Optional ByVal bolIndFromSal As Boolean = False) As dsProfile.ProfileRow
        'MapProfileDataRow() MAPS THE INDIVIDU AND ORGANIZ TABLES TO A SINGLE BELBENIX PROFILE TABLE.  SOME FIELDS GO INTO THE CUSTOMFIELDS TABLE

        Try
            ' OrgInd selects the branch below and, after it, whether the employer relation rows
            ' are created.
            DestRow.OrgInd = blnOrganization


            If DestRow.OrgInd = True Then
                ' Logs the organization's name and source id before any work that could fail, so
                ' the last message shows which record was in progress.
                mobj_Message.AddMessage("ORG " & SourceRow("org_name_1").ToString.Trim & " org_id " & SourceRow("org_id").ToString.Trim, StatusMessage.MessageType.Message)
                'ORGANIZATION
                DestRow.ProfileId = mint_ProfileNumber
                DestRow.UC1 = SourceRow("org_id").ToString.Trim
                ' Custom field 1 stores the source org_id for the profile, alongside the same
                ' value kept in UC1.
                AddProfileCustomFields(DestRow.ProfileId, SourceRow("org_id").ToString.Trim, 1)
                ' Joins org_name_1 and the trimmed org_name_2 with a space and trims the result,
                ' so an empty second name leaves no trailing space: Acme and an empty string give
                ' Acme.
                DestRow.OrgName = (SourceRow("org_name_1") & " " & mobj_ConversionGateway.IFNull(SourceRow("org_name_2").ToString.Trim, "")).ToString.Trim
                DestRow.DBA = ""
                DestRow.ReportName = DestRow.OrgName
                DestRow.ASF = mobj_ConversionGateway.IFNull(SourceRow("org_sort_name"), "").ToString.Trim
                DestRow.WorkPhone = mobj_ConversionGateway.IFNull(SourceRow("phone_number"), "").ToString.Trim
                DestRow.Ext = ""
                DestRow.Fax = mobj_ConversionGateway.IFNull(SourceRow("fax_number"), "").ToString.Trim
                DestRow.HomePhone = mobj_ConversionGateway.IFNull(SourceRow("org_secondary_phone"), "").ToString.Trim
                DestRow.Email = mobj_ConversionGateway.IFNull(SourceRow("email"), "").ToString.Trim
                DestRow.Website = mobj_ConversionGateway.IFNull(SourceRow("web_address"), "").ToString.Trim
                DestRow.TaxID = mobj_ConversionGateway.IFNull(SourceRow("ein"), "").ToString.Trim
                ' Starting employee count from the subquery column; it is replaced further down
                ' when org_number_of_employees holds a number.
                DestRow.EmployeesFT = CDec(SourceRow("employeesft"))

                ' The staff code is uppercased to match the uppercased UserName stored by
                ' AddUsers. An empty or unknown code yields user number 0, and AssignedTo copies
                ' whatever SoldBy received.
                DestRow.SoldBy = GetUserNum(mobj_ConversionGateway.IFNull(SourceRow("staff_id"), "").ToString.Trim.ToUpper)
                DestRow.AssignedTo = DestRow.SoldBy

                ' AddDBA takes an Integer, so the org_id text held in UC1 is converted on the
                ' call.
                AddDBA(DestRow.UC1, DestRow.ProfileId)

                ' An address_id of 0 means no primary address, and every address field stays
                ' unset; otherwise the address row is read with its own query.
                If SourceRow("address_id") > 0 Then
                    Dim drowSourceAddress As DataRow
                    Dim tblSourceAddress As New DataTable
                    mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from address where address_id = " & SourceRow("address_id")
                    mobj_SourceDataAdapter.Fill(tblSourceAddress)

                    For Each drowSourceAddress In tblSourceAddress.Rows
                        ' When the primary address starts with PO and a second address exists
                        ' (address_id_1 above 0), the PO box is kept as a separate Mailing
                        ' address. The profile's own address fields then come from the second
                        ' address; otherwise they come from the primary one. StartsWith is
                        ' case-sensitive, so a line starting Po Box takes the second path.
                        If mobj_ConversionGateway.IFNull(drowSourceAddress("address_line_1"), "").ToString.StartsWith("PO") And mobj_ConversionGateway.IFNull(SourceRow("address_id_1"), 0) > 0 Then

                            MapAddress(DestRow.ProfileId, drowSourceAddress, "Mailing")

                            Dim drowSourceAddress2 As DataRow
                            Dim tblSourceAddress2 As New DataTable
                            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from address where address_id = " & SourceRow("address_id_1")
                            mobj_SourceDataAdapter.Fill(tblSourceAddress2)

                            For Each drowSourceAddress2 In tblSourceAddress2.Rows
                                DestRow.Address1 = drowSourceAddress2("address_line_1").ToString.Trim
                                DestRow.Address2 = drowSourceAddress2("address_line_2").ToString.Trim
                                DestRow.City = drowSourceAddress2("address_city").ToString.Trim
                                DestRow.Country = mobj_ConversionGateway.IFNull(drowSourceAddress2("country_name"), "").ToString.Trim
                                DestRow.County = mobj_ConversionGateway.IFNull(drowSourceAddress2("county"), "").ToString.Trim

                                ' Falls back to address_province when the state code is blank,
                                ' which covers addresses that carry a province instead.
                                If drowSourceAddress2("address_state_code").ToString.Trim <> "" Then
                                    DestRow.State = drowSourceAddress2("address_state_code").ToString.Trim
                                Else
                                    DestRow.State = drowSourceAddress2("address_province").ToString.Trim
                                End If

                                ' A zip longer than five characters is split: the first five
                                ' characters go to Zip and everything from index 6 on goes to
                                ' ZipExt. So 12345-6789 gives Zip 12345 and ZipExt 6789, while a
                                ' five-character zip leaves ZipExt empty.
                                If drowSourceAddress2("address_zip").ToString.Trim.Length > 5 Then
                                    DestRow.Zip = drowSourceAddress2("address_zip").ToString.Trim.Substring(0, 5)
                                    DestRow.ZipExt = drowSourceAddress2("address_zip").ToString.Trim.Substring(6)
                                Else
                                    DestRow.Zip = drowSourceAddress2("address_zip").ToString.Trim
                                    DestRow.ZipExt = ""
                                End If
                            Next
                        Else
                            ' Without a usable PO-box pair the primary address fills the profile
                            ' fields, with the same state fallback and zip split as above.
                            DestRow.Address1 = drowSourceAddress("address_line_1").ToString.Trim
                            DestRow.Address2 = drowSourceAddress("address_line_2").ToString.Trim
                            DestRow.City = drowSourceAddress("address_city").ToString.Trim
                            DestRow.Country = mobj_ConversionGateway.IFNull(drowSourceAddress("country_name"), "").ToString.Trim
                            DestRow.County = mobj_ConversionGateway.IFNull(drowSourceAddress("county"), "").ToString.Trim

                            If drowSourceAddress("address_state_code").ToString.Trim <> "" Then
                                DestRow.State = drowSourceAddress("address_state_code").ToString.Trim
                            Else
                                DestRow.State = drowSourceAddress("address_province").ToString.Trim
                            End If

                            If drowSourceAddress("address_zip").ToString.Trim.Length > 5 Then
                                DestRow.Zip = drowSourceAddress("address_zip").ToString.Trim.Substring(0, 5)
                                DestRow.ZipExt = drowSourceAddress("address_zip").ToString.Trim.Substring(6)
                            Else
                                DestRow.Zip = drowSourceAddress("address_zip").ToString.Trim
                                DestRow.ZipExt = ""
                            End If
                        End If

                        ' A non-empty region code adds an affiliation whose code is the region
                        ' description from mhst_Regions, with type 5 for organizations;
                        ' individuals use 6.
                        If mobj_ConversionGateway.IFNull(drowSourceAddress("region_code"), "").ToString.Trim <> "" Then
                            MapAffPro(DestRow.ProfileId, mhst_Regions.Item(drowSourceAddress("region_code").ToString.Trim), 5)
                        End If
                    Next

                End If

                'PROCESS EMPLOYEES
                If mobj_ConversionGateway.IFNull(SourceRow("org_number_of_employees"), "").ToString.Trim <> "" Then
                    ' Only numeric text replaces EmployeesFT, so a value such as 10-20 leaves the
                    ' subquery count in place.
                    If IsNumeric(SourceRow("org_number_of_employees").ToString.Trim) Then
                        DestRow.EmployeesFT = CInt(SourceRow("org_number_of_employees").ToString.Trim)
                    End If
                End If

                'CUSTSTATUS AND MEMBERACTIVITY PROCESSING
                DestRow.CustStatus = mobj_ConversionGateway.IFNull(SourceRow("org_status_flag"), "").ToString.Trim

                ' Turns the source status letter into a descriptive status. Only N and R set
                ' Member, and only B, L and P set Prospect. Member later decides whether listings
                ' are active and whether billing rows are inactive. A letter not listed here stays
                ' in CustStatus as the raw trimmed code.
                Select Case DestRow.CustStatus
                    Case "B"
                        DestRow.CustStatus = "Current Prospect"
                        DestRow.Prospect = True
                    Case "C"
                        DestRow.CustStatus = "Cancel"

                        ' A cancellation dated after 1/1/1900 records an activity named by the
                        ' uppercased delete_reason, with NORE as the IFNull default. The activity
                        ' type id is found by exact text match, so a reason with no matching type
                        ' gets id 0.
                        If SourceRow("org_status_date") > CDate("1/1/1900") Then
                            AddMemberActivity(DestRow.ProfileId, CDate(SourceRow("org_status_date")), mobj_ConversionGateway.IFNull(SourceRow("delete_reason"), "NORE").ToString.Trim.ToUpper)
                        End If

                    Case "I"
                        DestRow.CustStatus = "Inactive"
                    Case "L", "P"
                        DestRow.CustStatus = "Prospect"
                        DestRow.Prospect = True
                    Case "N"
                        DestRow.CustStatus = "New Member"
                        DestRow.Member = True
                    Case "R"
                        DestRow.CustStatus = "Existing Member"
                        DestRow.Member = True
                    Case "Z"
                        DestRow.CustStatus = "MEDA"
                End Select

                ' Members get one Member row. An invalid date added is stored as 1/1/1900, so
                ' MemberSince is filled either way.
                If DestRow.Member = True Then
                    If mobj_ConversionGateway.IsValidDate(SourceRow("org_date_added")) = True Then
                        AddMember(DestRow.ProfileId, CDate(SourceRow("org_date_added")))
                    Else
                        AddMember(DestRow.ProfileId, CDate("1/1/1900"))
                    End If
                End If

                ' Every organization with a valid date added gets a Join activity, member or not;
                ' Join is the first type AddMemberActivityType creates.
                If mobj_ConversionGateway.IsValidDate(SourceRow("org_date_added")) = True Then
                    AddMemberActivity(DestRow.ProfileId, CDate(SourceRow("org_date_added")), "Join")
                End If

                'LISTING
                Dim drowSourceORGSICS1 As DataRow
                Dim tblSourceORGSICS As New DataTable
                ' Each SIC code of the organization becomes a listing when it matches a
                ' six-character code loaded by AddListingCategory. primary_sic Y marks the primary
                ' listing, and the listing is active only for members.
                mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from orgsics where org_id = " & SourceRow("org_id")
                mobj_SourceDataAdapter.Fill(tblSourceORGSICS)
                For Each drowSourceORGSICS1 In tblSourceORGSICS.Rows
                    AddListing(drowSourceORGSICS1("sic_code").ToString.Trim, DestRow.ProfileId, IIf(drowSourceORGSICS1("primary_sic").ToString.Trim.ToUpper = "Y", True, False), DestRow.Member)
                Next

                'BILLING
                AddAFFILBIL(CInt(SourceRow("org_id")), DestRow.ProfileId, Not DestRow.Member)
                ' Both billing sources go straight to the gateway. Their rows are flagged inactive
                ' for every organization that is not a member, prospects included.
                AddPREBILL(CInt(SourceRow("org_id")), DestRow.ProfileId, Not DestRow.Member)

                'CONTACTS
                AddContact(CInt(SourceRow("org_id")), DestRow.ProfileId)

                'FINANCIAL HISTORY
                AddFinHist(CInt(SourceRow("org_id")), DestRow.ProfileId)

                'MAIL CODES
                AddMailingLists(CInt(SourceRow("org_id")), DestRow.ProfileId)

                'ISSUES
                AddIssues(CInt(SourceRow("org_id")), DestRow.ProfileId)

                'ACTIVITIES
                AddORGActiv(CInt(SourceRow("org_id")), DestRow.ProfileId)

                'INSURANCE
                AddORGSTATINS(CInt(SourceRow("org_id")), DestRow.ProfileId)

                'REFUNDS
                AddORGSTATIREF(CInt(SourceRow("org_id")), DestRow.ProfileId)

            Else
                ' Logs the individual's id and name before mapping; the id and first name are
                ' joined with no space between them.
                mobj_Message.AddMessage("IND " & SourceRow("ind_id").ToString.Trim() & SourceRow("ind_first_name").ToString.Trim() & " " & SourceRow("ind_last_name").ToString.Trim(), StatusMessage.MessageType.Message)
                'INDIVIDUAL
                DestRow.ProfileId = mint_ProfileNumber
                DestRow.UC1 = SourceRow("ind_id").ToString.Trim
                ' The raw ind_status_flag is stored first and replaced by the Select Case below
                ' when it matches a known letter.
                DestRow.CustStatus = SourceRow("ind_status_flag").ToString.Trim
                DestRow.FirstName = SourceRow("ind_first_name").ToString.Trim
                DestRow.LastName = SourceRow("ind_last_name").ToString.Trim
                DestRow.Mi = SourceRow("ind_middle_initial").ToString.Trim
                DestRow.Prefix = SourceRow("ind_prefix").ToString.Trim
                DestRow.Suffix = SourceRow("ind_suffix").ToString.Trim
                DestRow.SalFormal = SourceRow("ind_salutation").ToString.Trim
                DestRow.SalInformal = SourceRow("nickname").ToString.Trim
                ' Display and sort names come from the first and last name: Ann and Lee give the
                ' report name Ann Lee and the sort name Lee, Ann.
                DestRow.ReportName = DestRow.FirstName & " " & DestRow.LastName
                DestRow.ASF = DestRow.LastName & ", " & DestRow.FirstName
                ' Titles longer than 100 characters are cut to the first 100; shorter titles pass
                ' unchanged.
                DestRow.Title = Microsoft.VisualBasic.Left(SourceRow("title_description").ToString.Trim, 100)

                DestRow.WorkPhone = mobj_ConversionGateway.IFNull(SourceRow("phone_number"), "").ToString.Trim
                DestRow.Ext = mobj_ConversionGateway.IFNull(SourceRow("ind_extension"), "").ToString.Trim
                DestRow.Fax = mobj_ConversionGateway.IFNull(SourceRow("fax_number"), "").ToString.Trim
                DestRow.HomePhone = mobj_ConversionGateway.IFNull(SourceRow("home_phone"), "").ToString.Trim

                DestRow.Email = mobj_ConversionGateway.IFNull(SourceRow("email"), "").ToString.Trim
                DestRow.Website = mobj_ConversionGateway.IFNull(SourceRow("web"), "").ToString.Trim

                DestRow.Gender = mobj_ConversionGateway.IFNull(SourceRow("gender"), "").ToString.Trim
                DestRow.UserName = mobj_ConversionGateway.IFNull(SourceRow("username"), "").ToString.Trim
                DestRow.Password = mobj_ConversionGateway.IFNull(SourceRow("password"), "").ToString.Trim
                ' A null birth date becomes 1/1/1900 through the IFNull default, so BirthDate is
                ' filled either way.
                DestRow.BirthDate = mobj_ConversionGateway.IFNull(SourceRow("ind_dob"), CDate("1/1/1900"))
                DestRow.SSN = mobj_ConversionGateway.IFNull(SourceRow("ind_ssn"), "").ToString.Trim
                DestRow.PreferedContact = mobj_ConversionGateway.IFNull(SourceRow("preferred_communications"), "").ToString.Trim

                ' Uses the same primary and second address rule as organizations, but the second
                ' address comes from address_id_2, and Country and County are not set.
                If SourceRow("address_id") > 0 Then
                    Dim drowSourceAddress As DataRow
                    Dim tblSourceAddress As New DataTable
                    mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from address where address_id = " & SourceRow("address_id")
                    mobj_SourceDataAdapter.Fill(tblSourceAddress)

                    For Each drowSourceAddress In tblSourceAddress.Rows
                        If mobj_ConversionGateway.IFNull(drowSourceAddress("address_line_1"), "").ToString.StartsWith("PO") And mobj_ConversionGateway.IFNull(SourceRow("address_id_2"), 0) > 0 Then

                            MapAddress(DestRow.ProfileId, drowSourceAddress, "Mailing")

                            Dim drowSourceAddress2 As DataRow
                            Dim tblSourceAddress2 As New DataTable
                            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from address where address_id = " & SourceRow("address_id_2")
                            mobj_SourceDataAdapter.Fill(tblSourceAddress2)

                            For Each drowSourceAddress2 In tblSourceAddress2.Rows
                                DestRow.Address1 = drowSourceAddress2("address_line_1").ToString.Trim
                                DestRow.Address2 = drowSourceAddress2("address_line_2").ToString.Trim
                                DestRow.City = drowSourceAddress2("address_city").ToString.Trim


                                ' State falls back to the province; the zip below is split the
                                ' same way as for organizations.
                                If drowSourceAddress2("address_state_code").ToString.Trim <> "" Then
                                    DestRow.State = drowSourceAddress2("address_state_code").ToString.Trim
                                Else
                                    DestRow.State = drowSourceAddress2("address_province").ToString.Trim
                                End If

                                If drowSourceAddress2("address_zip").ToString.Trim.Length > 5 Then
                                    DestRow.Zip = drowSourceAddress2("address_zip").ToString.Trim.Substring(0, 5)
                                    DestRow.ZipExt = drowSourceAddress2("address_zip").ToString.Trim.Substring(6)
                                Else
                                    DestRow.Zip = drowSourceAddress2("address_zip").ToString.Trim
                                    DestRow.ZipExt = ""
                                End If
                            Next
                        Else
                            DestRow.Address1 = drowSourceAddress("address_line_1").ToString.Trim
                            DestRow.Address2 = drowSourceAddress("address_line_2").ToString.Trim
                            DestRow.City = drowSourceAddress("address_city").ToString.Trim


                            If drowSourceAddress("address_state_code").ToString.Trim <> "" Then
                                DestRow.State = drowSourceAddress("address_state_code").ToString.Trim
                            Else
                                DestRow.State = drowSourceAddress("address_province").ToString.Trim
                            End If


                            If drowSourceAddress("address_zip").ToString.Trim.Length > 5 Then
                                DestRow.Zip = drowSourceAddress("address_zip").ToString.Trim.Substring(0, 5)
                                DestRow.ZipExt = drowSourceAddress("address_zip").ToString.Trim.Substring(6)
                            Else
                                DestRow.Zip = drowSourceAddress("address_zip").ToString.Trim
                                DestRow.ZipExt = ""
                            End If
                        End If

                        If mobj_ConversionGateway.IFNull(drowSourceAddress("region_code"), "").ToString.Trim <> "" Then
                            ' Region affiliations for individuals use type 6, the same type
                            ' AddIssues uses for issue titles.
                            MapAffPro(DestRow.ProfileId, mhst_Regions.Item(drowSourceAddress("region_code").ToString.Trim), 6)
                        End If
                    Next
                End If

                ' Uses the same letter mapping as organizations, but individuals never get the
                ' Member or Prospect flags, a Member row, listings or billing.
                Select Case DestRow.CustStatus
                    Case "B"
                        DestRow.CustStatus = "Current Prospect"
                    Case "C"
                        DestRow.CustStatus = "Cancel"
                    Case "I"
                        DestRow.CustStatus = "Inactive"
                    Case "L", "P"
                        DestRow.CustStatus = "Prospect"
                    Case "N"
                        DestRow.CustStatus = "New Member"
                    Case "R"
                        DestRow.CustStatus = "Existing Member"
                    Case "Z"
                        DestRow.CustStatus = "MEDA"
                End Select


                'COMMITTEES
                AddCommitteeMember(SourceRow("ind_id"))

                'MAIL CODES
                AddMailingLists(SourceRow("ind_id"), DestRow.ProfileId)

                'ISSUES
                AddIssues(SourceRow("ind_id"), DestRow.ProfileId)

            End If

            'DUES CATEGORY
            If mobj_ConversionGateway.IFNull(SourceRow("dues_category"), "").ToString.Trim <> "" Then
                ' Runs for both kinds of profile: a non-empty dues category becomes an affiliation
                ' of type 3, using the raw trimmed code as the affiliation code.
                MapAffPro(DestRow.ProfileId, SourceRow("dues_category").ToString.Trim, 3)
            End If

            ' Work is the default phone for every converted profile, whichever phone numbers are
            ' filled.
            DestRow.PhoneDefault = "Work"

            DestRow.DateCreated = Date.Now
            DestRow.DateChanged = Date.Now

            'EMPLOYER / EMPLOYEE RELATIONSHIP FOR EACH IND RECORD
            If DestRow.OrgInd = False Then
                ' Each individual gets a pair of relation rows. The first runs from the employer
                ' organization to the individual as Employer (type 1, inverse 2) and carries
                ' MainContact and Title. The second runs back from the individual to the
                ' organization as Employee (type 2, inverse 1).
                Dim drowNewORG As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
                Dim drowNewIND As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow

                ' The employer is found through mhst_ORG. An org_id whose organization was
                ' filtered out of the conversion returns Nothing, which is stored as 0.
                drowNewORG.ProfileID = mhst_ORG(SourceRow("org_id").ToString.Trim)
                ' At this point the counter equals this individual's ProfileId, because the caller
                ' advanced it just before the call.
                drowNewORG.RelProfileID = mint_ProfileNumber
                drowNewORG.RelationTypeID = 1
                drowNewORG.RelationType = "Employer"
                drowNewORG.InvRelationTypeID = 2
                drowNewORG.InvRelationType = "Employee"

                ' Any positive count of PRIM orgcont rows marks the individual as the
                ' organization's main contact.
                drowNewORG.MainContact = IIf(SourceRow("maincontact") > 0, True, False)

                drowNewORG.ReceivesCommunication = True
                drowNewORG.Title = DestRow.Title
                drowNewORG.DateChanged = Date.Now
                drowNewORG.DateCreated = Date.Now

                ' When orgcont says the individual uses the company address, the profile inherits
                ' its address from the employer profile.
                If SourceRow("usecompanyaddress").ToString.Trim.ToUpper = "Y" Then
                    DestRow.InheritAddressFrom = drowNewORG.ProfileID
                End If

                mobj_DestTable_ProfileRelations.Rows.Add(drowNewORG)

                ' The inverse row swaps the two profile ids and the relation types. It carries no
                ' title and leaves MainContact and ReceivesCommunication off.
                drowNewIND.ProfileID = drowNewORG.RelProfileID
                drowNewIND.RelProfileID = drowNewORG.ProfileID
                drowNewIND.RelationTypeID = 2
                drowNewIND.RelationType = "Employee"
                drowNewIND.InvRelationTypeID = 1
                drowNewIND.InvRelationType = "Employer"
                drowNewIND.MainContact = False
                drowNewIND.ReceivesCommunication = False
                drowNewIND.DateChanged = Date.Now
                drowNewIND.DateCreated = Date.Now
                mobj_DestTable_ProfileRelations.Rows.Add(drowNewIND)

            End If

            ' The caller adds the returned row to the profile table; this method adds it to no
            ' table itself.
            Return DestRow

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Converts the organization's most recent non-deleted affilbil record, the one with the latest
    ''' next_bill_date, into a single billing row and sends it straight to the gateway.
    ''' </summary>
    Private Sub AddAFFILBIL(ByVal intOrg_ID As Integer, ByVal intProfileID As Integer, ByVal bolInactive As Boolean)
        Try

            Dim tblSourceAFFILBIL As DataTable = New DataTable

            ' Clearing first means the gateway receives only this organization's billing row, not
            ' rows left from earlier organizations.
            mobj_DestTable_Billing.Clear()

            ' top 1 together with the descending next_bill_date order picks the latest billing
            ' record; an organization with none gets no billing row from this source.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select top 1 enroll_date, billing_frequency, dues_billed_current, staff_id, dues_category, dues_sub_category from affilbil where delete_flag = 'N' and status_id = " & intOrg_ID & " order by next_bill_date desc"
            mobj_SourceDataAdapter.Fill(tblSourceAFFILBIL)

            For Each drowSourceAFFILBIL As DataRow In tblSourceAFFILBIL.Rows
                Dim drowDestBilling As dsBilling.BillingRow = mobj_DestTable_Billing.NewBillingRow

                drowDestBilling.ProfileID = intProfileID
                ' Anchor month and starting year come from enroll_date, and the anchor day is
                ' fixed at 1: an enroll date in mid-March 2015 gives month 3, day 1, year 2015.
                drowDestBilling.AnchorMonth = CDate(drowSourceAFFILBIL.Item("enroll_date")).Month
                drowDestBilling.AnchorDay = 1
                drowDestBilling.StartingYear = CDate(drowSourceAFFILBIL.Item("enroll_date")).Year
                ' Billing from both sources uses item 2 and the same revenue item name whatever
                ' the dues category; the source category and subcategory are kept only in Notes.
                drowDestBilling.ItemNum = 2
                drowDestBilling.RevenueItem = "Sustaining Dues-50"
                drowDestBilling.Quantity = 1
                drowDestBilling.DateCreated = Date.Now
                drowDestBilling.DateChanged = Date.Now
                drowDestBilling.ChangedBy = "wc conversion"
                drowDestBilling.SoldBy = GetUserNum(drowSourceAFFILBIL.Item("staff_id").ToString.Trim.ToUpper)
                drowDestBilling.Inactive = bolInactive
                ' Notes begins with AFFILBIL so these rows can be told apart from the PREBILL rows
                ' that share the table.
                drowDestBilling.Notes = "AFFILBIL " & drowSourceAFFILBIL.Item("dues_category").ToString.Trim & " " & drowSourceAFFILBIL.Item("dues_sub_category").ToString.Trim
                drowDestBilling.AmountPerCycle = drowSourceAFFILBIL.Item("dues_billed_current")

                ' The yearly amount is derived from the per-cycle amount by frequency: Q means 4
                ' cycles, S 2 and M 12. Any other code, empty included, is treated as yearly. For
                ' example, 125 billed quarterly gives a YearlyAmount of 500.
                Select Case drowSourceAFFILBIL.Item("billing_frequency").ToString.Trim.ToUpper
                    Case "Q"
                        drowDestBilling.BillingCycle = "Every 3 Months"
                        drowDestBilling.YearlyAmount = drowDestBilling.AmountPerCycle * 4
                    Case "S"
                        drowDestBilling.BillingCycle = "Every 6 Months"
                        drowDestBilling.YearlyAmount = drowDestBilling.AmountPerCycle * 2
                    Case "M"
                        drowDestBilling.BillingCycle = "Every Month"
                        drowDestBilling.YearlyAmount = drowDestBilling.AmountPerCycle * 12
                    Case Else
                        drowDestBilling.BillingCycle = "Every 12 Months"
                        drowDestBilling.YearlyAmount = drowDestBilling.AmountPerCycle
                End Select

                ' Quantity is 1, so the unit price equals the per-cycle amount.
                drowDestBilling.UnitPrice = drowDestBilling.AmountPerCycle


                mobj_DestTable_Billing.Rows.Add(drowDestBilling)

                ' Sends the table to the gateway after the row is added. The second argument is
                ' True only for the first billing batch of the run, whether that batch came from
                ' AFFILBIL or PREBILL.
                If mobj_DestTable_Billing.Rows.Count > 0 Then

                    Dim bolFirstBillingInsert As Boolean = False

                    If mbol_FirstBillingInsert = True Then
                        bolFirstBillingInsert = True
                    Else
                        bolFirstBillingInsert = False
                    End If

                    mobj_ConversionGateway.PopulateBillingTable(mobj_DestTable_Billing, bolFirstBillingInsert, False, Nothing)
                    ' The flag is shared with AddPREBILL, so once either method has sent a batch,
                    ' every later billing batch passes False.
                    mbol_FirstBillingInsert = False
                End If
            Next

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Converts each active prebill record of the organization into a yearly billing row. Unlike
    ''' AddAFFILBIL it takes every active row, not just the latest.
    ''' </summary>
    Private Sub AddPREBILL(ByVal intOrg_ID As Integer, ByVal intProfileID As Integer, ByVal bolInactive As Boolean)
        Try
            Dim tblSourcePREBILL As DataTable = New DataTable

            ' Clearing drops the rows sent for the previous organization, including those left by
            ' AddAFFILBIL just before.
            mobj_DestTable_Billing.Clear()

            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from prebill where active_yn = 'Y' and status_id = " & intOrg_ID
            mobj_SourceDataAdapter.Fill(tblSourcePREBILL)

            For Each drowSourcePREBILL As DataRow In tblSourcePREBILL.Rows
                Dim drowDestBilling As dsBilling.BillingRow = mobj_DestTable_Billing.NewBillingRow

                drowDestBilling.ProfileID = intProfileID
                ' The bill-to name is copied as stored; BTName is the only billing field filled
                ' from the source name.
                drowDestBilling.BTName = drowSourcePREBILL.Item("name_1")
                ' Anchor month and starting year come straight from bill_month and bill_year
                ' rather than from a date.
                drowDestBilling.AnchorMonth = drowSourcePREBILL.Item("bill_month")
                drowDestBilling.AnchorDay = 1
                drowDestBilling.StartingYear = drowSourcePREBILL.Item("bill_year")
                drowDestBilling.ItemNum = 2
                drowDestBilling.RevenueItem = "Sustaining Dues-50"
                drowDestBilling.Quantity = 1
                drowDestBilling.DateCreated = Date.Now
                drowDestBilling.DateChanged = Date.Now
                drowDestBilling.ChangedBy = "wc conversion"
                drowDestBilling.SoldBy = GetUserNum(drowSourcePREBILL.Item("sales_id").ToString.Trim.ToUpper)
                drowDestBilling.Inactive = bolInactive
                drowDestBilling.Notes = "PREBILL " & drowSourcePREBILL.Item("dues_category").ToString.Trim & " " & drowSourcePREBILL.Item("dues_sub_category").ToString.Trim
                ' last_paid becomes the per-cycle amount, the yearly amount and the unit price,
                ' because every prebill row is billed every 12 months.
                drowDestBilling.AmountPerCycle = drowSourcePREBILL.Item("last_paid")
                drowDestBilling.BillingCycle = "Every 12 Months"
                drowDestBilling.YearlyAmount = drowDestBilling.AmountPerCycle
                drowDestBilling.UnitPrice = drowDestBilling.AmountPerCycle

                mobj_DestTable_Billing.Rows.Add(drowDestBilling)

                If mobj_DestTable_Billing.Rows.Count > 0 Then

                    Dim bolFirstBillingInsert As Boolean = False

                    If mbol_FirstBillingInsert = True Then
                        bolFirstBillingInsert = True
                    Else
                        bolFirstBillingInsert = False
                    End If

                    ' Uses the same shared first-batch flag as AddAFFILBIL.
                    mobj_ConversionGateway.PopulateBillingTable(mobj_DestTable_Billing, bolFirstBillingInsert, False, Nothing)
                    mbol_FirstBillingInsert = False
                End If
            Next
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Adds the member row for one profile; MapProfileDataRow calls it only for organizations whose
    ''' status set Member.
    ''' </summary>
    Private Sub AddMember(ByVal intProfileID As Integer, ByVal dteMemberSinceDate As Date)
        Try

            Dim drowNew As dsMember.MemberRow = mobj_DestTable_Member.NewMemberRow

            drowNew.ProfileID = intProfileID
            drowNew.MemberSince = dteMemberSinceDate
            drowNew.DateCreated = Date.Now
            drowNew.DateChanged = Date.Now

            mobj_DestTable_Member.Rows.Add(drowNew)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one activity row for the profile. The type id comes from an exact text match against
    ''' the activity type table, and is 0 when nothing matches. Without an explicit description the
    ''' type's own description is used. The start and end dates are fixed at 1/1/1900 for every
    ''' converted activity.
    ''' </summary>
    Private Sub AddMemberActivity(ByVal intProfileID As Integer, ByVal dteActivityDate As Date, ByVal strActivityType As String, Optional ByVal strDescr As String = "")

        Dim drowNew As dsMemberActivity.MemberActivityRow = mobj_DestTable_MemberActivity.NewMemberActivityRow

        drowNew.ProfileID = intProfileID
        drowNew.ActivityTypeID = GetActivityTypeID(strActivityType)
        drowNew.ActivityType = strActivityType
        ' An empty description counts as no description, so the type's description fills the gap.
        If strDescr <> "" Then
            drowNew.Descr = strDescr
        Else
            drowNew.Descr = GetActivityTypeDescr(drowNew.ActivityTypeID)
        End If
        drowNew.ActivityDate = dteActivityDate
        drowNew.ActivityStartDate = "1/1/1900"
        drowNew.ActivityEndDate = "1/1/1900"
        drowNew.DateChanged = Date.Now
        drowNew.DateCreated = Date.Now
        drowNew.ChangedBy = "wc conversion"

        mobj_DestTable_MemberActivity.Rows.Add(drowNew)

    End Sub


    ''' <summary>
    ''' Adds one custom-field value. The field ids used in this class are 1 for the source org_id, 2
    ''' for the refund summary and 3 for the DBA names.
    ''' </summary>
    Private Sub AddProfileCustomFields(ByVal intProfileID As Integer, ByVal strFieldValue As String, ByVal CustomFieldID As Integer)
        Try

            Dim drowNew As dsProfileCustomFields.ProfileCustomFieldsRow = mobj_DestTable_ProfileCustomFields.NewProfileCustomFieldsRow

            drowNew.CustomFieldID = CustomFieldID
            drowNew.ProfileID = intProfileID
            drowNew.FieldValue = strFieldValue

            mobj_DestTable_ProfileCustomFields.Rows.Add(drowNew)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Links a profile to an affiliation code and creates the Affiliation row for that code the
    ''' first time it appears. The Member and All affiliations are created on the first call of the
    ''' run, whatever code is passed. Callers pass type 3 for dues categories, 4 for committees, 5
    ''' for organization regions, 6 for individual regions and issues, and 7 for mailing codes.
    ''' </summary>
    Private Sub MapAffPro(ByVal intProfileID As Integer, ByVal strAffCode As String, Optional ByVal intAffCodeTypeID As Integer = 0, Optional ByVal strAffDesc As String = "")

        Try

            If marl_Aff.Contains("Member") = False Then
                Dim drowMemberAff As dsAffiliation1.AffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
                drowMemberAff.AffCode = "Member"
                drowMemberAff.Descr = "Member Profiles"
                mobj_DestTable_Affiliation.Rows.Add(drowMemberAff)
                marl_Aff.Add("Member")
            End If


            If marl_Aff.Contains("All") = False Then
                Dim drowAllAff As dsAffiliation1.AffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
                drowAllAff.AffCode = "All"
                drowAllAff.Descr = "All Profiles"
                mobj_DestTable_Affiliation.Rows.Add(drowAllAff)
                marl_Aff.Add("All")
            End If

            ' Codes are deduplicated on their uppercase form, so Golf and GOLF share one
            ' Affiliation row, named with whichever casing came first. Each AffPro row keeps the
            ' casing it was given. Codes over 254 characters are cut to the first 254 in both
            ' tables.
            If marl_Aff.Contains(strAffCode.ToUpper) = False Then
                Dim drowNewAff As dsAffiliation1.AffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
                If Len(strAffCode) > 254 Then
                    drowNewAff.AffCode = Microsoft.VisualBasic.Left(strAffCode, 254)
                Else
                    drowNewAff.AffCode = strAffCode
                End If
                drowNewAff.AffCodeTypeID = intAffCodeTypeID
                drowNewAff.Descr = strAffDesc
                mobj_DestTable_Affiliation.Rows.Add(drowNewAff)
                marl_Aff.Add(strAffCode.ToUpper)
            End If

            ' An AffPro row is added on every call, so the same code passed twice for one profile
            ' gives two link rows.
            Dim drowNewAffPro As DsAffPro.AffProRow = mobj_DestTable_AffPro.NewAffProRow
            drowNewAffPro.ProfileID = intProfileID
            If Len(strAffCode) > 254 Then
                drowNewAffPro.AffCode = Microsoft.VisualBasic.Left(strAffCode, 254)
            Else
                drowNewAffPro.AffCode = strAffCode
            End If

            mobj_DestTable_AffPro.Rows.Add(drowNewAffPro)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a secondary address row for the profile. Only the Mailing type fills the address fields
    ''' and sets AddressTypeID 2; any other type gets only the common fields set after the Select
    ''' Case.
    ''' </summary>
    Private Sub MapAddress(ByVal intProfileID As Integer, ByVal SourceRow As DataRow, ByVal strAddressType As String)

        Dim drowNewAddress As dsProfileAddress.ProfileAddressRow = mobj_DestTableProfileAddress.NewProfileAddressRow
        drowNewAddress.AddressType = strAddressType

        Select Case strAddressType
            Case "Mailing"
                drowNewAddress.AddressTypeID = 2
                drowNewAddress.Address1 = SourceRow("address_line_1").ToString.Trim
                drowNewAddress.Address2 = SourceRow("address_line_2").ToString.Trim
                drowNewAddress.City = SourceRow("address_city").ToString.Trim
                drowNewAddress.Country = mobj_ConversionGateway.IFNull(SourceRow("country_name"), "").ToString.Trim
                drowNewAddress.County = mobj_ConversionGateway.IFNull(SourceRow("county"), "").ToString.Trim


                ' Same state fallback and zip split as the profile address in MapProfileDataRow.
                If SourceRow("address_state_code").ToString.Trim <> "" Then
                    drowNewAddress.State = SourceRow("address_state_code").ToString.Trim
                Else
                    drowNewAddress.State = SourceRow("address_province").ToString.Trim
                End If

                If SourceRow("address_zip").ToString.Trim.Length > 5 Then
                    drowNewAddress.Zip = SourceRow("address_zip").ToString.Trim.Substring(0, 5)
                    drowNewAddress.ZipExt = SourceRow("address_zip").ToString.Trim.Substring(6)
                Else
                    drowNewAddress.Zip = SourceRow("address_zip").ToString.Trim
                    drowNewAddress.ZipExt = ""
                End If
                drowNewAddress.Country = ""
                drowNewAddress.County = ""
        End Select


        drowNewAddress.DateChanged = Date.Now
        drowNewAddress.DateCreated = Date.Now
        drowNewAddress.Descr = ""
        ' Start and end dates are fixed at 1/1/1900 and the row is not the profile default, so the
        ' profile's own address fields stay its primary address.
        drowNewAddress.EndDate = CDate("1/1/1900")
        drowNewAddress.ProfileDefault = False
        drowNewAddress.ProfileID = intProfileID
        drowNewAddress.StartDate = CDate("1/1/1900")

        mobj_DestTableProfileAddress.Rows.Add(drowNewAddress)

    End Sub

    ''' <summary>
    ''' Adds a listing only when the SIC code is in the listing category table. Codes not loaded
    ''' there, which includes every code not six characters long, return 0 and are skipped without
    ''' error.
    ''' </summary>
    Public Sub AddListing(ByVal strSICCode As String, ByVal intProfileId As Integer, ByVal bolPrimary As Boolean, ByVal bolActive As Boolean)
        Try

            Dim intCategoryID As Integer = GetListingCategoryID(strSICCode)

            If intCategoryID <= 0 Then
                Exit Sub
            End If

            Dim drowNew As dsListing.ListingRow = mobj_DestTable_Listing.NewListingRow

            drowNew.ProfileID = intProfileId
            drowNew.CategoryID = intCategoryID
            drowNew.SubCategoryID = 0
            drowNew.Descr = ""
            drowNew.Expires = False
            drowNew.WebListing = True
            drowNew.PrintListing = True
            drowNew.PrimaryListing = bolPrimary
            drowNew.Active = bolActive
            drowNew.Directions = ""
            drowNew.ListingPrefix = "ZZ"
            drowNew.DefaultAppearance = True
            drowNew.OverrideProfileSettings = False
            drowNew.OverrideSystemPreferences = False
            drowNew.DateCreated = Date.Now
            drowNew.DateChanged = Date.Now
            drowNew.ChangedBy = "wc conversion"

            ' Listings are written to the gateway once, at the end of RunConversion.
            mobj_DestTable_Listing.Rows.Add(drowNew)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub


    ''' <summary>
    ''' Builds the listing categories from all non-empty sic codes, keeping only codes exactly six
    ''' characters long after trimming. Ids are consecutive among the kept codes: codes 123456, 12
    ''' and 654321 in that order get ids 1 and 2, and 12 is dropped. The table stays in memory for
    ''' GetListingCategoryID.
    ''' </summary>
    Private Sub AddListingCategory()
        'LOAD ALL SICS INTO LISTING CATEGORY TABLE

        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from sic where sic_code <> ''"

        ' Fill appends to a table that already has rows, so clearing first keeps
        ' GetListingCategoryID from scanning rows of an earlier load.
        mobj_SourceTable_ListingCategory.Clear()
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_ListingCategory)
        Dim intCurrentCategoryID As Integer = 1

        Dim drowSource As DataRow
        For Each drowSource In mobj_SourceTable_ListingCategory.Rows
            If Len(drowSource.Item("sic_code").ToString.Trim) = 6 Then
                Dim drowNew As dsListingCategory.ListingCategoryRow = mobj_DestTable_ListingCategory.NewListingCategoryRow
                drowNew.CategoryID = intCurrentCategoryID
                ' The category label joins code and description with a spaced hyphen: code 123456
                ' with description Retail gives 123456 - Retail.
                drowNew.Category = drowSource.Item("sic_code").ToString.Trim & " - " & drowSource.Item("sic_description").ToString.Trim
                drowNew.Descr = drowSource.Item("sic_description").ToString.Trim
                drowNew.SICCode = drowSource.Item("sic_code").ToString.Trim
                drowNew.DateChanged = Date.Now
                drowNew.DateCreated = Date.Now
                drowNew.ChangedBy = "wc conversion"

                mobj_DestTable_ListingCategory.Rows.Add(drowNew)

                intCurrentCategoryID += 1
            End If
        Next


        ' Sent to the gateway before any profile is mapped; AddListing needs only the in-memory
        ' table, not the written one.
        mobj_ConversionGateway.PopulateListingCategoryTable(mobj_DestTable_ListingCategory, True, True, True, Nothing)
    End Sub

    ''' <summary>
    ''' Scans in table order for the first category whose SICCode equals the given code exactly,
    ''' including case and spacing. Returns 0 when none matches, which AddListing treats as a reason
    ''' to skip.
    ''' </summary>
    Public Function GetListingCategoryID(ByVal strSICCode As String) As Integer
        Try

            Dim i As Integer

            Dim intCategoryID As Integer = 0

            For i = 0 To mobj_DestTable_ListingCategory.Rows.Count - 1
                If strSICCode = mobj_DestTable_ListingCategory.Rows(i).Item("siccode").ToString.Trim Then
                    intCategoryID = mobj_DestTable_ListingCategory.Rows(i).Item("categoryid")
                    Exit For
                End If
            Next

            Return intCategoryID
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Turns each account whose org_2_id starts with 3 into a revenue item and a matching account
    ''' row, with ItemNum counting from 1 in source order. CreditAccount joins the five trimmed org
    ''' segment ids with hyphens. AddEventList builds the same string from meettype rows and
    ''' GetItemNum matches them exactly, so the two formats must change together.
    ''' </summary>
    Private Sub AddRevenueItems()

        Dim tblSourceAccounts As DataTable = New DataTable
        Dim intItemNum As Integer = 1

        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from account where org_2_id like '3%'"
        mobj_SourceDataAdapter.Fill(tblSourceAccounts)

        Dim drowSource As DataRow
        For Each drowSource In tblSourceAccounts.Rows
            Dim drowDest As DsRevenueItems.RevenueItemsRow = mobj_DestTable_RevenueItem.NewRevenueItemsRow

            drowDest.ItemNum = intItemNum
            ' The item name is the account name, a hyphen and org_3_id; a null account name leaves
            ' the name starting with the hyphen.
            drowDest.ItemName = mobj_ConversionGateway.IFNull(drowSource.Item("account_name"), "").ToString.Trim & "-" & drowSource.Item("org_3_id").ToString.Trim
            drowDest.Descr = drowDest.ItemName
            drowDest.CreditAccount = drowSource.Item("org_1_id").ToString.Trim & "-" & drowSource.Item("org_2_id").ToString.Trim & "-" & drowSource.Item("org_3_id").ToString.Trim & "-" & drowSource.Item("org_4_id").ToString.Trim & "-" & drowSource.Item("org_5_id").ToString.Trim
            drowDest.DebitAccount = ""

            drowDest.GLAccountNum = ""
            ' Only an uppercase-insensitive Y in the dues column makes the item a dues type; any
            ' other value, empty included, gives False.
            If drowSource.Item("dues").ToString.Trim.ToUpper = "Y" Then
                drowDest.DuesType = True
            Else
                drowDest.DuesType = False
            End If

            drowDest.DateCreated = Date.Now
            drowDest.DateChanged = Date.Now
            mobj_DestTable_RevenueItem.Rows.Add(drowDest)
            intItemNum = intItemNum + 1

            ' Each revenue item also becomes an account whose number is the same hyphen-joined
            ' credit account text.
            Dim drowNewAccount As dsAccounts1.AccountsRow = mobj_DestTable_Accounts.NewAccountsRow
            drowNewAccount.AccountNum = drowDest.CreditAccount
            drowNewAccount.Descr = drowDest.Descr
            drowNewAccount.AccountingPackageID = 1
            drowNewAccount.CheckbookID = 0
            mobj_DestTable_Accounts.Rows.Add(drowNewAccount)

        Next

        ' Both tables are written before events are mapped; GetItemNum reads the in-memory revenue
        ' items.
        mobj_ConversionGateway.PopulateRevenueItemsTable(mobj_DestTable_RevenueItem, True, False, Nothing)
        mobj_ConversionGateway.PopulateAccountsTable(mobj_DestTable_Accounts, True, False, Nothing)
    End Sub

    ''' <summary>
    ''' Creates one committee per source row that has a non-null committee_code. intCommitteeID
    ''' advances for every source row, skipped ones included, so ids follow source position: if the
    ''' second of three rows has no code, the other two get ids 1 and 3.
    ''' </summary>
    Private Sub AddCommittee()
        Try

            Dim intCommitteeID As Integer

            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from committe"

            mobj_SourceDataAdapter.Fill(mobj_SourceTable_Committee)

            intCommitteeID = 1

            Dim drowSource As DataRow
            For Each drowSource In mobj_SourceTable_Committee.Rows

                Dim drowNewCommittee As DsCommittee.CommitteeRow

                ' Rows with a null committee code get no committee, and no membership can point to
                ' them.
                If IsDBNull(drowSource.Item("committee_code")) = False Then


                    'CREATE RECORD IN DESTINATIN COMMITTEE TABLE
                    drowNewCommittee = mobj_DestTable_Committee.NewCommitteeRow
                    drowNewCommittee.CommitteeID = intCommitteeID
                    drowNewCommittee.CommitteeType = mobj_ConversionGateway.IFNull(drowSource.Item("comm_type"), "").ToString.Trim
                    drowNewCommittee.Name = drowSource.Item("committee_description").ToString.Trim
                    ' The committee name doubles as its affiliation code, cut to the first 254
                    ' characters when longer, the same limit MapAffPro applies.
                    If Len(drowNewCommittee.Name) > 254 Then
                        drowNewCommittee.AffCode = Microsoft.VisualBasic.Left(drowNewCommittee.Name.ToString.Trim, 254)
                    Else
                        drowNewCommittee.AffCode = drowNewCommittee.Name
                    End If
                    drowNewCommittee.Active = True
                    drowNewCommittee.OnGoing = True
                    drowNewCommittee.StartDate = CDate("1/1/1900")
                    drowNewCommittee.EndDate = CDate("1/1/1900")
                    ' AssignedTo receives the raw staff_id text, not a user number from
                    ' GetUserNum.
                    drowNewCommittee.AssignedTo = drowSource.Item("staff_id").ToString.Trim
                    drowNewCommittee.Notes = ""
                    drowNewCommittee.DateChanged = Date.Now
                    drowNewCommittee.DateCreated = Date.Now
                    drowNewCommittee.ChangedBy = "wc conversion"

                    mobj_DestTable_Committee.Rows.Add(drowNewCommittee)

                    ' The trimmed code becomes the lookup key for memberships; a repeated code
                    ' makes Hashtable.Add throw and ends the run.
                    mhst_Committee.Add(drowSource.Item("committee_code").ToString.Trim, drowNewCommittee.CommitteeID)

                End If
                intCommitteeID += 1
            Next

            mobj_ConversionGateway.PopulateCommitteeTable(mobj_DestTable_Committee, True, True, Nothing)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Converts the committee memberships of the individual currently being mapped. The member's
    ''' ProfileID is taken from mint_ProfileNumber, which at that moment is this individual's
    ''' ProfileId, so this must only be called from MapProfileDataRow. Memberships go to the gateway
    ''' in one batch per individual, and active ones also add a committee affiliation.
    ''' </summary>
    Private Sub AddCommitteeMember(ByVal intRep_Id As Integer)
        Try

            Dim tblSourceCommitteeMember As DataTable = New DataTable

            ' Reads the memberships whose status_id equals the individual's source id, excluding
            ' rows with an empty committee code.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from commembr where committee_code <> '' and status_id = " & intRep_Id

            Dim destTable As DsCommitteeMember.CommitteeMemberDataTable = New DsCommitteeMember.CommitteeMemberDataTable

            mobj_SourceDataAdapter.Fill(tblSourceCommitteeMember)

            For Each drowSourceComm As DataRow In tblSourceCommitteeMember.Rows
                If IsDBNull(drowSourceComm.Item("committee_code")) = False Then

                    Dim drowDest As DsCommitteeMember.CommitteeMemberRow = destTable.NewCommitteeMemberRow

                    drowDest.CommitteeMemberID = mint_CommitteeMemberID

                    ' A committee code absent from mhst_Committee returns Nothing, which is stored
                    ' as 0, and the CommitteeID check further down then drops the row.
                    drowDest.CommitteeID = mhst_Committee.Item(drowSourceComm.Item("committee_code"))
                    drowDest.ProfileID = mint_ProfileNumber
                    ' The membership's organization is resolved through mhst_ORG from the row's
                    ' own org_id, independently of the individual's employer.
                    drowDest.OrgProfileID = mhst_ORG.Item(drowSourceComm.Item("org_id").ToString.Trim)
                    drowDest.Title = ""
                    drowDest.Notes = mobj_ConversionGateway.IFNull(drowSourceComm.Item("comments"), "").ToString.Trim
                    drowDest.DateChanged = Date.Now
                    drowDest.DateCreated = Date.Now
                    drowDest.ChangedBy = "wc conversion"
                    drowDest.MemberSince = mobj_ConversionGateway.CheckDate(drowSourceComm.Item("member_from"), CDate("1/1/1900"))
                    drowDest.TermExpires = mobj_ConversionGateway.CheckDate(drowSourceComm.Item("member_to"), CDate("1/1/1900"))

                    ' A term that ended before now makes the membership inactive, with the term
                    ' end as DateInactive. When CheckDate returns its 1/1/1900 default, the
                    ' membership therefore counts as expired.
                    If drowDest.TermExpires < Date.Now Then
                        drowDest.Active = False
                        drowDest.DateInactive = drowDest.TermExpires
                    Else
                        drowDest.Active = True
                    End If

                    If drowDest.CommitteeID > 0 Then
                        destTable.Rows.Add(drowDest)

                        If drowDest.Active = True Then
                            ' Only active memberships add a committee affiliation of type 4, using
                            ' the committee's AffCode as the affiliation code.
                            MapAffPro(drowDest.ProfileID, GetCommitteeAffCode(drowDest.CommitteeID), intAffCodeTypeID:=4)
                        End If
                    End If
                    ' The membership id advances even when the row was dropped, so ids stay unique
                    ' but can have gaps.
                    mint_CommitteeMemberID += 1
                End If
            Next

            If destTable.Rows.Count > 0 Then

                Dim bolFirstCommitteeMemberInsert As Boolean = False

                If mbol_FirstCommitteeMemberInsert = True Then
                    bolFirstCommitteeMemberInsert = True
                Else
                    bolFirstCommitteeMemberInsert = False
                End If
                ' The batch holds only this individual's memberships, and the shared flag marks
                ' the first batch of the run.
                mobj_ConversionGateway.PopulateCommitteeMemberTable(destTable, bolFirstCommitteeMemberInsert, True, Nothing)
                mbol_FirstCommitteeMemberInsert = False
            End If

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Scans the committee table for the first row with the given CommitteeID and returns its
    ''' AffCode trimmed.
    ''' </summary>
    Public Function GetCommitteeAffCode(ByVal intCommitteeID As Integer) As String
        Try

            Dim i As Integer

            Dim strAffCode As String

            For i = 0 To mobj_DestTable_Committee.Rows.Count - 1

                If intCommitteeID = mobj_DestTable_Committee.Rows(i).Item("committeeid") Then
                    strAffCode = mobj_DestTable_Committee.Rows(i).Item("affcode").ToString.Trim
                    Exit For
                End If
            Next

            Return strAffCode
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Function

    ''' <summary>
    ''' For every non-deleted organization with a parent, adds a Parent row (type 5, inverse 6) from
    ''' the parent's profile to the child's, and a mirrored Subsidiary row back. Profile ids come
    ''' from mhst_ORG, so this must run after RunConversion has mapped the organizations. The query
    ''' does not repeat RunConversion's status filter, so an organization that was not converted
    ''' resolves to Nothing and is stored as 0.
    ''' </summary>
    Public Sub MapParentSubsidiaryRelations()

        Dim dtblProfileRelations As dsProfileRelations.ProfileRelationsDataTable = New dsProfileRelations.ProfileRelationsDataTable
        Dim tblSourceOrg As DataTable = New DataTable
        Dim drowSource As DataRow
        Dim drowDest As dsProfileRelations.ProfileRelationsRow
        Dim drowDest_Inverse As dsProfileRelations.ProfileRelationsRow

        mobj_SourceDataAdapter.SelectCommand.CommandText = "select org_id, org_parent_id from organiz where org_parent_id > 0 and org_delete_flag = 'N'"
        mobj_SourceDataAdapter.Fill(tblSourceOrg)

        For Each drowSource In tblSourceOrg.Rows
            drowDest = dtblProfileRelations.NewProfileRelationsRow
            ' The parent becomes ProfileID and the subsidiary RelProfileID, the same direction as
            ' the organization-to-individual Employer rows.
            drowDest.ProfileID = mhst_ORG.Item(drowSource.Item("org_parent_id").ToString.Trim)
            drowDest.RelProfileID = mhst_ORG.Item(drowSource.Item("org_id").ToString.Trim)
            drowDest.RelationTypeID = 5
            drowDest.RelationType = "Parent"
            drowDest.InvRelationType = "Subsidiary"
            drowDest.InvRelationTypeID = 6
            drowDest.DateChanged = Date.Now
            drowDest.DateCreated = Date.Now

            dtblProfileRelations.Rows.Add(drowDest)

            drowDest_Inverse = dtblProfileRelations.NewProfileRelationsRow
            ' The inverse row swaps the two ids and the two relation types.
            drowDest_Inverse.ProfileID = drowDest.RelProfileID
            drowDest_Inverse.RelProfileID = drowDest.ProfileID
            drowDest_Inverse.RelationTypeID = 6
            drowDest_Inverse.InvRelationTypeID = 5
            drowDest_Inverse.RelationType = "Subsidiary"
            drowDest_Inverse.InvRelationType = "Parent"
            drowDest_Inverse.DateChanged = Date.Now
            drowDest_Inverse.DateCreated = Date.Now
            dtblProfileRelations.Rows.Add(drowDest_Inverse)
        Next

        Dim intRelationRecordCount As Integer = dtblProfileRelations.Rows.Count

        ' Written through its own gateway call, separate from the employer and employee relations
        ' RunConversion writes.
        mobj_ConversionGateway.PopulateProfileRelations(dtblProfileRelations, False, False, Nothing)

    End Sub

    ''' <summary>
    ''' Converts every meeting into an event, its meettype rows into event prices, and its
    ''' registrations into sign-ups and attendees. EventIDs count from 1 in source order, while
    ''' EventPriceIDs keep counting across all meetings. Each meeting's prices are added before
    ''' AddEventSignUps runs for it, because sign-ups find their price through the code and
    ''' registrant text stored in Teasermessage.
    ''' </summary>
    Private Sub AddEventList()
        Dim tblSourceMeetings As DataTable = New DataTable
        Dim drowSource As DataRow
        Dim intEventID As Integer = 1
        Dim intEventPriceID As Integer = 1
        Dim strEventPrice As String = ""

        'GET ALL EVENTS
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from meetings"
        mobj_SourceDataAdapter.Fill(tblSourceMeetings)

        'LOAD EVENTLIST TABLE
        For Each drowSource In tblSourceMeetings.Rows
            Dim tblSourceMeettype As DataTable = New DataTable
            Dim drowSourceMeettype As DataRow

            Dim drowDest As dsEventList.EventListRow = mobj_DestTable_EventList.NewEventListRow

            drowDest.EventId = intEventID
            drowDest.Version = 2

            'EVENTDATE
            If mobj_ConversionGateway.IsValidDate(drowSource.Item("start_date")) = True Then
                ' An invalid or empty start date becomes 1/1/1900.
                drowDest.EventDate = CDate(drowSource.Item("start_date").ToString.Trim)
            Else
                drowDest.EventDate = CDate("1/1/1900")
            End If


            'EVENTENDDATE
            If mobj_ConversionGateway.IsValidDate(drowSource.Item("end_date")) = True Then
                drowDest.EventEndDate = CDate(drowSource.Item("end_date").ToString.Trim)
            Else
                ' Without a valid end date the event ends on its start date, so a one-day event
                ' needs only start_date.
                drowDest.EventEndDate = drowDest.EventDate
            End If


            'EVENTNAME
            drowDest.EventName = drowSource.Item("meeting_name_1").ToString.Trim
            drowDest.Descr = mobj_ConversionGateway.IFNull(drowSource.Item("description"), "").ToString.Trim
            ' The raw meeting code becomes the event type; the same code links the meeting to its
            ' meettype and registr rows.
            drowDest.EventType = drowSource.Item("meeting_code")
            drowDest.DateCreated = Date.Now
            drowDest.DateChanged = Date.Now
            drowDest.Location = mobj_ConversionGateway.IFNull(drowSource.Item("location_1"), "").ToString.Trim
            drowDest.City = mobj_ConversionGateway.IFNull(drowSource.Item("address_city"), "").ToString.Trim
            drowDest.State = mobj_ConversionGateway.IFNull(drowSource.Item("address_state_code"), "").ToString.Trim
            drowDest.Zip = mobj_ConversionGateway.IFNull(drowSource.Item("address_zip"), "").ToString.Trim

            drowDest.OrgEvent = True
            drowDest.IsPublic = False
            drowDest.MembersOnly = False
            drowDest.Internal = False
            drowDest.ProfileID = 0
            ' Events that ended before now are closed and have registration disabled: an event
            ' that ended yesterday gets both flags True.
            drowDest.Closed = IIf(drowDest.EventEndDate < Date.Now, True, False)
            drowDest.AssignedTo = 0
            drowDest.DisableRegistration = drowDest.Closed
            drowDest.ConfirmationMessage = ""

            mobj_DestTable_EventList.Rows.Add(drowDest)

            'LOAD EVENTPRICE TABLE

            'MEETTPYE TABLE LOGIC
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from meettype where meeting_code = @meeting_code "
            ' This query is parameterised. The parameter list is cleared before and after the Fill
            ' so neither a stale value nor a leftover parameter reaches the concatenated queries
            ' that other methods run on the shared command.
            mobj_SourceDataAdapter.SelectCommand.Parameters.Clear()
            mobj_SourceDataAdapter.SelectCommand.Parameters.AddWithValue("@meeting_code", drowSource.Item("meeting_code").ToString.Trim)
            mobj_SourceDataAdapter.Fill(tblSourceMeettype)
            mobj_SourceDataAdapter.SelectCommand.Parameters.Clear()

            For Each drowSourceMeettype In tblSourceMeettype.Rows
                Dim drowDestMeetType As dsEventPrice.EventPriceRow = mobj_DestTable_EventPrice.NewEventPriceRow

                ' The price key, for example ANNUAL-MEM for meeting code ANNUAL and registrant
                ' type MEM, is stored in Teasermessage. GetEventPriceID and GetEventSignUpAmount
                ' search for this same text.
                strEventPrice = drowSourceMeettype.Item("meeting_code").ToString.Trim & "-" & drowSourceMeettype.Item("registrant_type").ToString.Trim

                drowDestMeetType.EventID = intEventID
                drowDestMeetType.EventPriceID = intEventPriceID
                ' The revenue item is found by rebuilding the hyphen-joined account text exactly
                ' as AddRevenueItems does; an account with no revenue item gives item 0.
                drowDestMeetType.ItemNum = GetItemNum(drowSourceMeettype.Item("org_1_id").ToString.Trim & "-" & drowSourceMeettype.Item("org_2_id").ToString.Trim & "-" & drowSourceMeettype.Item("org_3_id").ToString.Trim & "-" & drowSourceMeettype.Item("org_4_id").ToString.Trim & "-" & drowSourceMeettype.Item("org_5_id").ToString.Trim)
                drowDestMeetType.Descr = drowSourceMeettype.Item("description").ToString.Trim
                drowDestMeetType.AttendeesForItem = 1
                ' The meettype's standard fee becomes the unit price that sign-ups later take as
                ' their amount.
                drowDestMeetType.UnitPrice = drowSourceMeettype.Item("standard_fee")
                drowDestMeetType.Teasermessage = strEventPrice
                drowDestMeetType.DateCreated = Date.Now
                drowDestMeetType.DateChanged = Date.Now

                mobj_DestTable_EventPrice.Rows.Add(drowDestMeetType)

                intEventPriceID = intEventPriceID + 1
            Next

            'SIGNUPS TABLE LOGIC
            AddEventSignUps(intEventID, drowSource.Item("meeting_code").ToString.Trim)


            ' Advanced after the sign-ups so they receive this meeting's id.
            intEventID = intEventID + 1
        Next

        'POPULATE DEST EVENTPRICE & EVENTLIST TABLES
        mobj_ConversionGateway.PopulateEventPriceTable(mobj_DestTable_EventPrice, True, True, Nothing)
        ' Prices and events are written once, after all meetings are processed; sign-ups and
        ' attendees were sent for each meeting inside the loop.
        mobj_ConversionGateway.PopulateEventListTable(mobj_DestTable_EventList, True, True, Nothing)

    End Sub

    ''' <summary>
    ''' Turns each registration for one meeting into a sign-up billed to the registering
    ''' organization, plus an attendee row for the individual who registered.
    ''' </summary>
    Private Sub AddEventSignUps(ByVal intEventID As Integer, ByVal str_meeting_code As String)

        Dim tblSourceRegistr As DataTable = New DataTable
        ' Parameterised like the meettype query; the parameters are cleared again after the Fill
        ' so later concatenated queries run without them.
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from registr where meeting_code = @meeting_code order by meeting_code, reg_bill_org_id, registrant_type"
        mobj_SourceDataAdapter.SelectCommand.Parameters.Clear()
        mobj_SourceDataAdapter.SelectCommand.Parameters.AddWithValue("@meeting_code", str_meeting_code)
        mobj_SourceDataAdapter.Fill(tblSourceRegistr)
        mobj_SourceDataAdapter.SelectCommand.Parameters.Clear()

        Dim strEventCode As String = ""
        Dim drowSourceRegistr As DataRow

        For Each drowSourceRegistr In tblSourceRegistr.Rows

            Dim drowDest As dsEventSignUps.EventSignUpsRow = mobj_DestTable_EventSignUp.NewRow

            ' Builds the same meeting-code and registrant-type text that AddEventList stored in
            ' Teasermessage, so price lookups succeed only when both use identical trimmed values.
            strEventCode = drowSourceRegistr.Item("meeting_code").ToString.Trim & "-" & drowSourceRegistr.Item("registrant_type").ToString.Trim

            drowDest.EventSignUpID = mint_EventSignUpID
            drowDest.EventID = intEventID
            ' The sign-up belongs to the billing organization from mhst_ORG, keyed by
            ' reg_bill_org_id as text; a key absent from the map gives Nothing, stored as 0.
            drowDest.ProfileID = mhst_ORG(drowSourceRegistr.Item("reg_bill_org_id").ToString)

            drowDest.OrgProfileID = drowDest.ProfileID
            drowDest.OrgInd = True
            drowDest.FName = Microsoft.VisualBasic.Left(mobj_ConversionGateway.IFNull(drowSourceRegistr.Item("ind_first_name"), "").ToString.Trim, 254)
            drowDest.LName = Microsoft.VisualBasic.Left(mobj_ConversionGateway.IFNull(drowSourceRegistr.Item("ind_last_name"), "").ToString.Trim, 254)
            drowDest.OrgName = mobj_ConversionGateway.IFNull(drowSourceRegistr.Item("org_name_1"), "").ToString.Trim
            ' The price id and amount come from the price row with matching text; with no match
            ' both are 0.
            drowDest.EventPriceID = GetEventPriceID(strEventCode)
            drowDest.SignUpDate = CDate(drowSourceRegistr.Item("date_added"))
            drowDest.Amount = GetEventSignUpAmount(strEventCode)
            drowDest.Quantity = 1
            ' Every sign-up is marked attended, while the attendee row below takes its Attended
            ' flag from the registration's attend column.
            drowDest.Attended = True
            drowDest.DateCreated = Date.Now
            drowDest.DateChanged = Date.Now
            drowDest.ReminderType = ""

            mobj_DestTable_EventSignUp.Rows.Add(drowDest)

            Dim drowDestAttend As dsEventAttendees.EventAttendeesRow = mobj_DestTable_EventAttendees.NewRow
            drowDestAttend.EventSignUpID = drowDest.EventSignUpID
            ' The attendee profile is the individual from mhst_IND, keyed by the registration's
            ' status_id.
            drowDestAttend.ProfileID = mhst_IND(drowSourceRegistr.Item("status_id").ToString)
            drowDestAttend.EventID = intEventID
            drowDestAttend.Attended = IIf(drowSourceRegistr.Item("attend") = "Y", True, False)
            ' Names are cut to the attendee columns' limits: 10 characters for the middle initial,
            ' 100 for first and last name, 150 for the organization name.
            drowDestAttend.MI = Microsoft.VisualBasic.Left(CStr(mobj_ConversionGateway.IFNull(drowSourceRegistr.Item("ind_middle_initial").ToString.Trim, "")), 10)
            drowDestAttend.FName = Microsoft.VisualBasic.Left(mobj_ConversionGateway.IFNull(drowSourceRegistr.Item("ind_first_name"), "").ToString.Trim, 100)
            drowDestAttend.LName = Microsoft.VisualBasic.Left(mobj_ConversionGateway.IFNull(drowSourceRegistr.Item("ind_last_name"), "").ToString.Trim, 100)
            drowDestAttend.Suffix = ""
            drowDestAttend.OrgName = Microsoft.VisualBasic.Left(mobj_ConversionGateway.IFNull(drowSourceRegistr.Item("org_name_1"), "").ToString.Trim, 150)
            mobj_DestTable_EventAttendees.Rows.Add(drowDestAttend)

            ' The counter is class-level, so sign-up ids keep increasing across meetings.
            mint_EventSignUpID = mint_EventSignUpID + 1
        Next

        ' Called once per meeting, with the class-level sign-up and attendee tables.
        mobj_ConversionGateway.PopulateEventSignUpsTable(mobj_DestTable_EventSignUp, True, True, Nothing)
        mobj_ConversionGateway.PopulateEventAttendeesTable(mobj_DestTable_EventAttendees, True, False, Nothing)
    End Sub

    ''' <summary>
    ''' Scans the event list for the first row whose event_type text matches and returns its
    ''' eventid, or 0 when none does.
    ''' </summary>
    Public Function GetEventID(ByVal strMeeting As String) As Integer

        Try

            Dim i As Integer

            Dim intEventID As Integer = 0

            For i = 0 To mobj_DestTable_EventList.Rows.Count - 1
                If strMeeting = mobj_DestTable_EventList.Rows(i).Item("event_type").ToString.Trim Then
                    intEventID = mobj_DestTable_EventList.Rows(i).Item("eventid")
                    Exit For
                End If
            Next

            Return intEventID
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Returns the EventPriceID of the first price row whose Teasermessage equals the given text,
    ''' or 0 when none matches.
    ''' </summary>
    Public Function GetEventPriceID(ByVal strEventPriceDesc As String) As Integer

        Try

            Dim i As Integer

            Dim intEventPriceID As Integer = 0

            For i = 0 To mobj_DestTable_EventPrice.Rows.Count - 1
                If strEventPriceDesc = mobj_DestTable_EventPrice.Rows(i).Item("teasermessage").ToString.Trim Then
                    intEventPriceID = mobj_DestTable_EventPrice.Rows(i).Item("eventpriceid")
                    Exit For
                End If
            Next
            Return intEventPriceID
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Returns the unit price of the first price row whose Teasermessage matches, or 0 when none
    ''' does, since an unassigned Double is 0.
    ''' </summary>
    Public Function GetEventSignUpAmount(ByVal strEventPriceDesc As String) As Double

        Try

            Dim i As Integer

            Dim dblUnitPrice As Double

            For i = 0 To mobj_DestTable_EventPrice.Rows.Count - 1
                If strEventPriceDesc = mobj_DestTable_EventPrice.Rows(i).Item("teasermessage").ToString.Trim Then
                    dblUnitPrice = mobj_DestTable_EventPrice.Rows(i).Item("unitprice")
                    Exit For
                End If
            Next
            Return dblUnitPrice
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Creates one user per distinct non-empty trimmed staff_code, numbered from 1 in source order,
    ''' then two fixed accounts with the next two numbers. With three distinct staff codes, the
    ''' staff users get 1 to 3 and the fixed accounts 4 and 5. Duplicates are detected on the
    ''' trimmed code as written, while UserName is stored uppercased, the form GetUserNum expects.
    ''' </summary>
    Private Sub AddUsers()

        Dim tblSourceStaff As DataTable = New DataTable
        Dim intUserNum As Integer = 1
        Dim drowSourceStaff As DataRow
        Dim drowDestUsers As DsUsers.UsersRow
        Dim strUser As String = ""
        Dim arlUsers As ArrayList = New ArrayList


        'LOAD USERS TABLE
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from staff"
        ' Reads every staff row; blank codes and repeats are filtered in the loop rather than in
        ' the query.
        mobj_SourceDataAdapter.Fill(tblSourceStaff)


        For Each drowSourceStaff In tblSourceStaff.Rows
            If drowSourceStaff.Item("staff_code").ToString.Trim <> "" Then
                If arlUsers.Contains(drowSourceStaff.Item("staff_code").ToString.Trim) = False Then
                    drowDestUsers = mobj_DestTable_Users.NewUsersRow
                    drowDestUsers.ProfileId = 0
                    drowDestUsers.UserNum = intUserNum
                    ' Stored uppercased so that lookups, which callers also uppercase, match
                    ' regardless of the source casing.
                    drowDestUsers.UserName = drowSourceStaff.Item("staff_code").ToString.Trim.ToUpper
                    drowDestUsers.FullName = drowSourceStaff.Item("staff_name").ToString.Trim
                    drowDestUsers.Pass = "<default-password>"

                    ' Department codes map to ids 1 to 7. Any other code, empty included, leaves
                    ' DepartmentID unset.
                    Select Case mobj_ConversionGateway.IFNull(drowSourceStaff.Item("department_code"), "").ToString.Trim.ToUpper
                        Case "ADM"
                            drowDestUsers.DepartmentID = 1
                        Case "COMM"
                            drowDestUsers.DepartmentID = 2
                        Case "GA"
                            drowDestUsers.DepartmentID = 3
                        Case "MBR"
                            drowDestUsers.DepartmentID = 4
                        Case "MS"
                            drowDestUsers.DepartmentID = 5
                        Case "REFL"
                            drowDestUsers.DepartmentID = 6
                        Case "TELE"
                            drowDestUsers.DepartmentID = 7

                    End Select

                    drowDestUsers.DateCreated = Date.Now
                    drowDestUsers.DateChanged = Date.Now

                    mobj_DestTable_Users.Rows.Add(drowDestUsers)
                    arlUsers.Add(drowSourceStaff.Item("staff_code").ToString.Trim)
                    intUserNum = intUserNum + 1
                End If
            End If

        Next

        'ADD WLCADMIN ACCOUNT
        Dim drowNew As DsUsers.UsersRow = mobj_DestTable_Users.NewUsersRow
        ' The first fixed account takes the number after the last staff user.
        drowNew.ProfileId = 0
        drowNew.UserNum = intUserNum
        drowNew.UserName = "wlcadmin"
        drowNew.FullName = "Belbenix Support Account"
        drowNew.Pass = "<support-password>"
        drowNew.DateCreated = Date.Now
        drowNew.DateChanged = Date.Now

        intUserNum = intUserNum + 1

        mobj_DestTable_Users.Rows.Add(drowNew)

        'ADD ADMIN ACCOUNT
        Dim drowAdminAccount As DsUsers.UsersRow = mobj_DestTable_Users.NewUsersRow
        ' The second fixed account takes the number after the first; neither fixed account has a
        ' department.
        drowAdminAccount.ProfileId = 0
        drowAdminAccount.UserNum = intUserNum
        drowAdminAccount.UserName = "admin"
        drowAdminAccount.FullName = "Administrator - Inactivate this account."
        drowAdminAccount.Pass = "<admin-password>"
        drowAdminAccount.DateCreated = Date.Now
        drowAdminAccount.DateChanged = Date.Now
        mobj_DestTable_Users.Rows.Add(drowAdminAccount)

        'POPULATE DESTINATION TABLE
        mobj_ConversionGateway.PopulateUsersTable(mobj_DestTable_Users, True, True, Nothing)
    End Sub

    ''' <summary>
    ''' Scans for an exact UserName match; callers pass trimmed, uppercased staff codes. Returns 0
    ''' for empty or unknown codes, so those profiles, billings and sales get user 0.
    ''' </summary>
    Public Function GetUserNum(ByVal strStaffCode As String) As Integer
        Try

            Dim i As Integer

            Dim intUserNum As Integer = 0

            For i = 0 To mobj_DestTable_Users.Rows.Count - 1

                If strStaffCode = mobj_DestTable_Users.Rows(i).Item("username").ToString.Trim Then
                    intUserNum = mobj_DestTable_Users.Rows(i).Item("usernum")
                    Exit For
                End If
            Next

            Return intUserNum
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Builds the activity type table. Id 1 is Join and id 2 is Insurance Start, which other
    ''' methods request by name; drop codes and then activity codes follow, numbered from 3. A code
    ''' already taken from either source is not added again, so an activity code equal to a drop
    ''' code keeps the drop code's row.
    ''' </summary>
    Private Sub AddMemberActivityType()
        Dim intCurrentProfileActivityTypeID As Integer = 1
        Dim arlMemberActivityType As ArrayList = New ArrayList

        'MEMBER
        Dim drowNewActivity As dsMemberActivityType.MemberActivityTypeRow = mobj_DestTable_MemberActivityType.NewMemberActivityTypeRow

        ' Join is requested by name in MapProfileDataRow for every organization with a valid date
        ' added.
        drowNewActivity.ActivityTypeID = intCurrentProfileActivityTypeID
        drowNewActivity.ActivityType = "Join"
        drowNewActivity.Descr = "Initial Member Signup"
        drowNewActivity.AddCode = True
        drowNewActivity.DateCreated = Date.Now
        drowNewActivity.DateChanged = Date.Now

        mobj_DestTable_MemberActivityType.Rows.Add(drowNewActivity)

        intCurrentProfileActivityTypeID = intCurrentProfileActivityTypeID + 1

        'INSURANCE START
        Dim drowNewActivity1 As dsMemberActivityType.MemberActivityTypeRow = mobj_DestTable_MemberActivityType.NewMemberActivityTypeRow

        ' Insurance Start is requested by name in AddORGSTATINS for every insurance row with a
        ' valid start date.
        drowNewActivity1.ActivityTypeID = intCurrentProfileActivityTypeID
        drowNewActivity1.ActivityType = "Insurance Start"
        drowNewActivity1.Descr = "Insurance Plan Start Date"
        drowNewActivity1.AddCode = True
        drowNewActivity1.DateCreated = Date.Now
        drowNewActivity1.DateChanged = Date.Now

        mobj_DestTable_MemberActivityType.Rows.Add(drowNewActivity1)

        intCurrentProfileActivityTypeID = intCurrentProfileActivityTypeID + 1

        'ACTIVITIES
        Dim arl As ArrayList = New ArrayList
        Dim tblSource As DataTable = New DataTable

        'MAP ALL DROP CODES AS MEMBER ACTIVITY CODES.

        mobj_SourceDataAdapter.SelectCommand.CommandText = "select 'D' as source, drop_code as code, drop_code_description as descr from dropcode"

        ' Both queries alias their columns to source, code and descr, so the second Fill appends
        ' the activity rows after the drop codes under the same columns.
        mobj_SourceDataAdapter.Fill(tblSource)

        ' Activity codes are limited to three or four characters, exclude the EMAL and LABL types,
        ' and must appear in at least one activ row with a positive org_id. AddORGActiv applies
        ' the same type and length filter when it reads activities.
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select 'A' as source, code, description as descr from activity where type not in ('EMAL', 'LABL') and (len(code) = 4 or len(code) = 3) and code in(select activity_code from activ where org_id > 0)"

        mobj_SourceDataAdapter.Fill(tblSource)


        'INSERT INTO MEMBERACTIVITYTYPE TABLE
        Dim drowSource As DataRow

        For Each drowSource In tblSource.Rows
            If drowSource.Item("code").ToString.Trim <> "" Then

                ' Rows from the drop code query are flagged DropCode; rows from the activity query
                ' are not.
                If drowSource.Item("source") = "D" Then

                    If arl.Contains(drowSource.Item("code").ToString.Trim) = False Then
                        Dim drowDest As dsMemberActivityType.MemberActivityTypeRow = mobj_DestTable_MemberActivityType.NewMemberActivityTypeRow

                        drowDest.ActivityTypeID = intCurrentProfileActivityTypeID
                        ' The type is stored uppercased, while the duplicate list keeps the
                        ' trimmed code as read, so duplicates are judged on the original casing.
                        drowDest.ActivityType = drowSource.Item("code").ToString.Trim.ToUpper
                        drowDest.Descr = drowSource.Item("descr").ToString.Trim
                        drowDest.DropCode = True
                        drowDest.DateCreated = Date.Now
                        drowDest.DateChanged = Date.Now

                        mobj_DestTable_MemberActivityType.Rows.Add(drowDest)

                        arl.Add(drowSource.Item("code").ToString.Trim)

                        intCurrentProfileActivityTypeID = intCurrentProfileActivityTypeID + 1
                    End If
                Else
                    ' Activity codes starting with L are skipped here and also in AddORGActiv, so
                    ' no converted activity needs a type that was never created.
                    If drowSource.Item("code").ToString.StartsWith("L") = False Then

                        If arl.Contains(drowSource.Item("code").ToString.Trim) = False Then
                            Dim drowDest As dsMemberActivityType.MemberActivityTypeRow = mobj_DestTable_MemberActivityType.NewMemberActivityTypeRow

                            drowDest.ActivityTypeID = intCurrentProfileActivityTypeID
                            drowDest.ActivityType = drowSource.Item("code").ToString.Trim.ToUpper
                            drowDest.Descr = drowSource.Item("descr").ToString.Trim
                            drowDest.DateCreated = Date.Now
                            drowDest.DateChanged = Date.Now

                            mobj_DestTable_MemberActivityType.Rows.Add(drowDest)

                            arl.Add(drowSource.Item("code").ToString.Trim)

                            intCurrentProfileActivityTypeID = intCurrentProfileActivityTypeID + 1
                        End If
                    End If
                End If
            End If
        Next

        'POPULATE MEMBERACTIVITYTYPE TABLE
        mobj_ConversionGateway.PopulateMemberActivityTypeTable(mobj_DestTable_MemberActivityType, True, True, Nothing)
    End Sub

    ''' <summary>
    ''' Returns the id of the first activity type whose ActivityType text equals the argument
    ''' exactly, including case. A lowercase code therefore finds nothing against the uppercased
    ''' stored codes and gets 0.
    ''' </summary>
    Public Function GetActivityTypeID(ByVal strActivityType As String) As Integer

        Try

            Dim i As Integer
            Dim intActivityTypeID As Integer = 0

            For i = 0 To mobj_DestTable_MemberActivityType.Rows.Count - 1

                If strActivityType = mobj_DestTable_MemberActivityType.Rows(i).Item("activitytype").ToString.Trim Then
                    intActivityTypeID = mobj_DestTable_MemberActivityType.Rows(i).Item("activitytypeid")
                    Exit For
                End If
            Next

            Return intActivityTypeID
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Returns the description of the first activity type with the given id; AddMemberActivity uses
    ''' it when no description was passed.
    ''' </summary>
    Public Function GetActivityTypeDescr(ByVal intActivityTypeID As Integer) As String

        Try

            Dim i As Integer
            Dim strActivityDescr As String

            For i = 0 To mobj_DestTable_MemberActivityType.Rows.Count - 1

                If intActivityTypeID = mobj_DestTable_MemberActivityType.Rows(i).Item("activitytypeid") Then
                    strActivityDescr = mobj_DestTable_MemberActivityType.Rows(i).Item("descr")
                    Exit For
                End If
            Next

            Return strActivityDescr
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Converts the organization's notes into contact rows and writes them to the gateway as one
    ''' batch per organization.
    ''' </summary>
    Private Sub AddContact(ByVal intOrg_ID As Integer, ByVal intProfileID As Integer)
        Try

            Dim tblSourceContact As DataTable
            Dim drowSourceContact As DataRow

            Dim tblDestContact As dsContact.ContactDataTable

            Dim drowDestContact As dsContact.ContactRow

            tblSourceContact = New DataTable
            tblDestContact = New dsContact.ContactDataTable

            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from notes where status_id = " & intOrg_ID
            mobj_SourceDataAdapter.Fill(tblSourceContact)

            For Each drowSourceContact In tblSourceContact.Rows
                drowDestContact = tblDestContact.NewContactRow
                drowDestContact.ProfileId = intProfileID
                ' ContactDate is set only when datez holds a valid date; otherwise the column
                ' keeps its default.
                If mobj_ConversionGateway.IsValidDate(drowSourceContact.Item("datez")) = True Then
                    drowDestContact.ContactDate = drowSourceContact.Item("datez")
                End If
                drowDestContact.ContactType = mobj_ConversionGateway.IFNull(drowSourceContact.Item("category"), "").ToString.Trim
                drowDestContact.Descr = mobj_ConversionGateway.IFNull(drowSourceContact.Item("comment"), "").ToString.Trim
                drowDestContact.DateCreated = Date.Now
                drowDestContact.DateChanged = Date.Now
                drowDestContact.ReminderDate = CDate("1/1/1900")
                drowDestContact.ChangedBy = "wc conversion"
                drowDestContact.TalkedWith = ""
                ' The author recorded in added_by becomes the contactee; TalkedWith and Subject
                ' stay empty.
                drowDestContact.Contactee = mobj_ConversionGateway.IFNull(drowSourceContact.Item("added_by"), "").ToString.Trim
                drowDestContact.Subject = ""
                tblDestContact.Rows.Add(drowDestContact)
            Next

            If tblDestContact.Rows.Count > 0 Then

                Dim bolFirstContactInsert As Boolean = False

                If mbol_FirstContactInsert = True Then
                    bolFirstContactInsert = True
                Else
                    bolFirstContactInsert = False
                End If


                ' The shared flag makes the second argument True only for the first contact batch
                ' of the run.
                mobj_ConversionGateway.PopulateContactTable(tblDestContact, bolFirstContactInsert, False, Nothing)
                mbol_FirstContactInsert = False
            End If
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the ItemNum of the first revenue item whose CreditAccount equals the given text
    ''' exactly, or 0 when none does.
    ''' </summary>
    Public Function GetItemNum(ByVal strCreditAccount As String) As Integer
        Try

            Dim i As Integer

            Dim intItemNum As Integer = 0

            For i = 0 To mobj_DestTable_RevenueItem.Rows.Count - 1
                If strCreditAccount = mobj_DestTable_RevenueItem.Rows(i).Item("creditaccount").ToString.Trim Then
                    intItemNum = mobj_DestTable_RevenueItem.Rows(i).Item("itemnum")
                    Exit For
                End If
            Next

            Return intItemNum
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds one organization's invoice history from finhist. Each invoice row (type I, positive
    ''' amount) becomes an invoice with a single line item. Its payments (type P, negative amounts)
    ''' and negative adjustments (type A) are then applied against a running balance, while positive
    ''' adjustments are folded into the invoice total. Rows collect in local tables and are written
    ''' in up to five batches at the end, each with its own first-batch flag.
    ''' </summary>
    Private Sub AddFinHist(ByVal intStatusID As Integer, ByVal intProfileID As Integer)
        Dim dstInvoice As dsInvoice.InvoiceDataTable = New dsInvoice.InvoiceDataTable
        Dim drowInvoice As dsInvoice.InvoiceRow
        Dim dstInvoiceLineItems As dsInvoiceLineItem.InvoiceLineItemDataTable = New dsInvoiceLineItem.InvoiceLineItemDataTable
        Dim drowInvoiceLineItem As dsInvoiceLineItem.InvoiceLineItemRow
        Dim dstInvoicePayments As dsInvoicePayments.InvoicePaymentsDataTable = New dsInvoicePayments.InvoicePaymentsDataTable
        Dim drowInvoicePayments As dsInvoicePayments.InvoicePaymentsRow
        Dim dstPaymentHeader As dsPaymentHeader.PaymentHeaderDataTable = New dsPaymentHeader.PaymentHeaderDataTable
        Dim drowPaymentHeader As dsPaymentHeader.PaymentHeaderRow

        Dim dstAdjustments As dsAdjustments.AdjustmentsDataTable = New dsAdjustments.AdjustmentsDataTable
        Dim drowAdjustments As dsAdjustments.AdjustmentsRow

        'BUILD INVOICE AND INVOICELINETIEM TABLES
        Dim tblFinHist As DataTable = New DataTable
        ' Invoices with a positive number and amount are read newest first for this organization.
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from finhist where type = 'I' and invoice_number > 0 and amount > 0 and status_id = " & intStatusID & " order by datez desc"
        mobj_SourceDataAdapter.Fill(tblFinHist)
        Dim count As Integer = tblFinHist.Rows.Count
        For Each drowFinHist As DataRow In tblFinHist.Rows
            Dim dblInvoiceAmount As Double = drowFinHist.Item("amount")

            Dim tblFinHistAdj As DataTable = New DataTable

            ' Positive adjustments raise the invoice total: an invoice of 100 with an adjustment
            ' of 25 gets a total of 125.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from finhist where type = 'A' and amount > 0 and invoice_number = " & drowFinHist.Item("invoice_number")
            mobj_SourceDataAdapter.Fill(tblFinHistAdj)

            For Each drowFinHistAdj As DataRow In tblFinHistAdj.Rows
                dblInvoiceAmount += drowFinHistAdj.Item("amount")
            Next

            'POPULATE INVOICE TABLE
            drowInvoice = dstInvoice.NewInvoiceRow

            ' The duplicate check spans the whole run, so an invoice number already converted for
            ' an earlier organization is skipped here.
            If marl_InvoiceNum.Contains(drowFinHist.Item("invoice_number").ToString.Trim) = False Then

                drowInvoice.ProfileID = intProfileID
                drowInvoice.InvoiceNum = drowFinHist.Item("invoice_number")
                drowInvoice.InvoiceDate = drowFinHist.Item("datez")
                drowInvoice.ReferenceNum = drowFinHist.Item("source").ToString.Trim & " DUES " & mobj_ConversionGateway.IFNull(drowFinHist.Item("dues_related"), "").ToString.Trim
                drowInvoice.Attention = ""
                drowInvoice.TotalCost = dblInvoiceAmount
                drowInvoice.DiscountAmount = 0
                drowInvoice.DateDue = drowInvoice.InvoiceDate
                drowInvoice.DateCreated = Date.Now
                drowInvoice.DateChanged = Date.Now
                drowInvoice.ChangedBy = "wc conversion"

                'POPULATE INVOICELINEITEM
                drowInvoiceLineItem = dstInvoiceLineItems.NewInvoiceLineItemRow

                ' The running balance starts at the full total, positive adjustments included, and
                ' decides below whether payments and adjustments still apply.
                Dim dblInvoiceRunningBalance As Double = drowInvoice.TotalCost

                ' Each invoice has exactly one line item, whose id is the invoice number and whose
                ' amount is the whole total.
                drowInvoiceLineItem.LineItemID = drowInvoice.InvoiceNum
                drowInvoiceLineItem.InvoiceNum = drowInvoice.InvoiceNum
                drowInvoiceLineItem.Descr = drowFinHist.Item("description").ToString.Trim
                drowInvoiceLineItem.ItemNum = 0
                drowInvoiceLineItem.Item = ""
                drowInvoiceLineItem.Amount = drowInvoice.TotalCost
                drowInvoiceLineItem.UnitPrice = drowInvoiceLineItem.Amount
                drowInvoiceLineItem.Quantity = 1
                drowInvoiceLineItem.ApplyDate = drowInvoice.InvoiceDate
                drowInvoiceLineItem.ServicePeriod_StartPeriod = drowInvoice.InvoiceDate
                drowInvoiceLineItem.ServicePeriod_EndPeriod = drowInvoice.InvoiceDate
                drowInvoiceLineItem.DateCreated = Date.Now
                drowInvoiceLineItem.DateChanged = Date.Now
                drowInvoiceLineItem.ChangedBy = "wc conversion"

                dstInvoiceLineItems.Rows.Add(drowInvoiceLineItem)

                'FIND ALL INVOICE PAYMENTS ON INVOICE
                Dim tblSourceFinHistPayment As DataTable = New DataTable
                ' Payment rows carry negative amounts and are matched to the invoice by number
                ' only, not by organization.
                mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from finhist where type = 'P' and amount < 0 and invoice_number = " & drowFinHist.Item("invoice_number")
                mobj_SourceDataAdapter.Fill(tblSourceFinHistPayment)
                Dim intRecordCount As Integer = tblSourceFinHistPayment.Rows.Count
                For Each drowSourceFinHistPayment As DataRow In tblSourceFinHistPayment.Rows
                    ' Payments apply only while the balance is positive. With a total of 125 and
                    ' payments of -100, -25 and -10, the first two leave 25 and then 0, and the
                    ' third is skipped.
                    If dblInvoiceRunningBalance > 0 Then
                        drowInvoicePayments = dstInvoicePayments.NewInvoicePaymentsRow
                        drowPaymentHeader = dstPaymentHeader.NewPaymentHeaderRow

                        drowInvoicePayments.InvoiceNumber = drowInvoice.InvoiceNum
                        drowInvoicePayments.InvoiceLineItemID = drowInvoiceLineItem.LineItemID
                        drowInvoicePayments.ProfileID = drowInvoice.ProfileID
                        drowInvoicePayments.PaymentDate = drowSourceFinHistPayment.Item("datez")
                        drowInvoicePayments.ApplyDate = drowInvoicePayments.PaymentDate
                        drowInvoicePayments.PaymentID = mint_PaymentID
                        drowInvoicePayments.PaymentHeaderID = drowInvoicePayments.PaymentID
                        drowInvoicePayments.Refno = drowSourceFinHistPayment.Item("source").ToString.Trim

                        ' The payment counts as a credit card when the uppercased check number
                        ' contains VISA, MC, MASTER, CC or AMEX: Visa 1234 gives Credit Card, type
                        ' 3. Anything else is a check, type 2.
                        If mobj_ConversionGateway.IFNull(drowSourceFinHistPayment.Item("check_number"), "").ToString.Trim.ToUpper.Contains("VISA") = True Or mobj_ConversionGateway.IFNull(drowSourceFinHistPayment.Item("check_number"), "").ToString.Trim.ToUpper.Contains("MC") = True Or mobj_ConversionGateway.IFNull(drowSourceFinHistPayment.Item("check_number"), "").ToString.Trim.ToUpper.Contains("MASTER") = True Or mobj_ConversionGateway.IFNull(drowSourceFinHistPayment.Item("check_number"), "").ToString.Trim.ToUpper.Contains("CC") = True Or mobj_ConversionGateway.IFNull(drowSourceFinHistPayment.Item("check_number"), "").ToString.Trim.ToUpper.Contains("AMEX") = True Then
                            drowInvoicePayments.PaymentType = "Credit Card"
                            drowInvoicePayments.PaymentTypeID = 3
                        Else
                            drowInvoicePayments.PaymentType = "Check"
                            drowInvoicePayments.PaymentTypeID = 2
                        End If

                        drowInvoicePayments.CheckNum = mobj_ConversionGateway.IFNull(drowSourceFinHistPayment.Item("check_number"), "").ToString.Trim

                        ' The payment's sign is flipped and the result is capped at the line item
                        ' amount, the full invoice total: a payment of -150 on a 125 invoice is
                        ' stored as 125.
                        If -drowSourceFinHistPayment.Item("amount") > drowInvoiceLineItem.Amount Then
                            drowInvoicePayments.Amount = drowInvoiceLineItem.Amount
                        Else
                            drowInvoicePayments.Amount = -drowSourceFinHistPayment.Item("amount")
                        End If

                        ' AmountPaid accumulates over the payments applied to this invoice.
                        drowInvoice.AmountPaid = drowInvoice.AmountPaid + drowInvoicePayments.Amount

                        dblInvoiceRunningBalance = dblInvoiceRunningBalance - drowInvoicePayments.Amount

                        drowInvoicePayments.DateCreated = Date.Now
                        drowInvoicePayments.DateChanged = Date.Now
                        drowInvoicePayments.ChangedBy = "wc conversion"

                        dstInvoicePayments.Rows.Add(drowInvoicePayments)

                        drowPaymentHeader.Amount = drowInvoicePayments.Amount
                        ' Each payment gets its own header with the same id, amount, type and
                        ' date.
                        drowPaymentHeader.PaymentHeaderID = drowInvoicePayments.PaymentID
                        drowPaymentHeader.PaymentTypeID = drowInvoicePayments.PaymentTypeID
                        drowPaymentHeader.ProfileID = drowInvoice.ProfileID
                        drowPaymentHeader.PaymentDate = drowInvoicePayments.PaymentDate
                        drowPaymentHeader.ApplyDate = drowInvoicePayments.PaymentDate
                        drowPaymentHeader.DateCreated = Date.Now
                        drowPaymentHeader.DateChanged = Date.Now
                        drowPaymentHeader.ChangedBy = "wc conversion"

                        dstPaymentHeader.Rows.Add(drowPaymentHeader)

                        mint_PaymentID += 1
                    End If
                Next

                'FIND ALL FINHIST ADJUSTMENTS ON INVOICE
                Dim tblSourceFinHistAdjustment As DataTable = New DataTable
                ' Negative adjustments are read after the payments, so they apply only to whatever
                ' balance the payments left.
                mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from finhist where type = 'A' and amount < 0 and invoice_number = " & drowFinHist.Item("invoice_number")
                mobj_SourceDataAdapter.Fill(tblSourceFinHistAdjustment)
                Dim intRecordCountAdj As Integer = tblSourceFinHistAdjustment.Rows.Count
                For Each drowSourceFinHistAdjustment As DataRow In tblSourceFinHistAdjustment.Rows

                    ' Like payments, adjustments stop once the balance is no longer positive.
                    If dblInvoiceRunningBalance > 0 Then

                        drowAdjustments = dstAdjustments.NewAdjustmentsRow

                        drowAdjustments.AdjustmentID = mint_AdjustmentID
                        drowAdjustments.AdjustmentTypeID = 1
                        drowAdjustments.AdjustmentType = ""
                        drowAdjustments.ReferenceNum = drowSourceFinHistAdjustment.Item("source").ToString.Trim
                        drowAdjustments.InvoiceNum = drowInvoice.InvoiceNum
                        drowAdjustments.InvoiceLineItemID = drowInvoiceLineItem.LineItemID
                        drowAdjustments.ReferenceNum = ""
                        drowAdjustments.ProfileID = drowInvoice.ProfileID

                        ' An adjustment larger than the remaining balance is cut to exactly minus
                        ' that balance, bringing it to 0. With 25 left, an adjustment of -40 is
                        ' stored as -25, while one of -10 stays -10 and leaves 15.
                        If -drowSourceFinHistAdjustment.Item("amount") > dblInvoiceRunningBalance Then
                            drowAdjustments.AdjustmentAmount = -dblInvoiceRunningBalance
                        Else
                            drowAdjustments.AdjustmentAmount = drowSourceFinHistAdjustment.Item("amount")
                        End If

                        dblInvoiceRunningBalance = dblInvoiceRunningBalance + drowAdjustments.AdjustmentAmount


                        drowAdjustments.AdjustmentDate = drowSourceFinHistAdjustment.Item("datez")
                        drowAdjustments.ApplyDate = drowAdjustments.AdjustmentDate
                        drowAdjustments.Descr = drowSourceFinHistAdjustment.Item("description")
                        drowAdjustments.DateCreated = Date.Now
                        drowAdjustments.DateChanged = Date.Now
                        drowAdjustments.ChangedBy = "wc conversion"

                        dstAdjustments.Rows.Add(drowAdjustments)

                        mint_AdjustmentID = mint_AdjustmentID + 1
                    End If
                Next

                ' The invoice is added after its payments so the row carries the final AmountPaid.
                dstInvoice.Rows.Add(drowInvoice)

                ' Recording the number after the invoice is added keeps any later occurrence of
                ' the same number from being converted.
                marl_InvoiceNum.Add(drowFinHist.Item("invoice_number").ToString.Trim)

            End If
        Next

        ' Each batch is sent only when it has rows, and each kind keeps its own first-batch flag
        ' for the run.
        If dstInvoice.Rows.Count > 0 Then

            Dim bolFirstInvoiceInsert As Boolean = False

            If mbol_FirstInvoiceInsert = True Then
                bolFirstInvoiceInsert = True
            Else
                bolFirstInvoiceInsert = False
            End If

            mobj_ConversionGateway.PopulateInvoiceTable(dstInvoice, bolFirstInvoiceInsert, True, Nothing)
            mbol_FirstInvoiceInsert = False
        End If

        If dstInvoiceLineItems.Rows.Count > 0 Then

            Dim bolFirstInvoiceLineItemInsert As Boolean = False

            If mbol_FirstInvoiceLineItemInsert = True Then
                bolFirstInvoiceLineItemInsert = True
            Else
                bolFirstInvoiceLineItemInsert = False
            End If

            mobj_ConversionGateway.PopulateInvoiceLineItemTable(dstInvoiceLineItems, bolFirstInvoiceLineItemInsert, True, Nothing)
            mbol_FirstInvoiceLineItemInsert = False
        End If

        If dstInvoicePayments.Rows.Count > 0 Then

            Dim bolFirstInvoicePaymentInsert As Boolean = False

            If mbol_FirstInvoicePaymentInsert = True Then
                bolFirstInvoicePaymentInsert = True
            Else
                bolFirstInvoicePaymentInsert = False
            End If

            mobj_ConversionGateway.PopulateInvoicePaymentsTable(dstInvoicePayments, bolFirstInvoicePaymentInsert, True, Nothing)
            mbol_FirstInvoicePaymentInsert = False
        End If

        If dstPaymentHeader.Rows.Count > 0 Then

            Dim bolFirstPaymentHeaderInsert As Boolean = False

            If mbol_FirstPaymentHeaderInsert = True Then
                bolFirstPaymentHeaderInsert = True
            Else
                bolFirstPaymentHeaderInsert = False
            End If

            mobj_ConversionGateway.PopulatePaymentHeaderTable(dstPaymentHeader, bolFirstPaymentHeaderInsert, True, Nothing)
            mbol_FirstPaymentHeaderInsert = False
        End If

        If dstAdjustments.Rows.Count > 0 Then

            Dim bolFirstAdjustmentInsert As Boolean = False

            If mbol_FirstAdjustmentInsert = True Then
                bolFirstAdjustmentInsert = True
            Else
                bolFirstAdjustmentInsert = False
            End If

            mobj_ConversionGateway.PopulateAdjustmentsTable(dstAdjustments, bolFirstAdjustmentInsert, True, Nothing)
            mbol_FirstAdjustmentInsert = False
        End If
    End Sub

    ''' <summary>
    ''' Converts the profile's mailing codes into affiliations of type 7, described by the mailing
    ''' list description.
    ''' </summary>
    Private Sub AddMailingLists(ByVal intStatusID As Integer, ByVal intProfileID As Integer)
        Dim tblSource As DataTable = New DataTable

        mobj_SourceDataAdapter.SelectCommand.CommandText = "select membmail.mail_code, mail_description from membmail inner join mailings on membmail.mail_code = mailings.mail_code where status_id = " & intStatusID
        mobj_SourceDataAdapter.Fill(tblSource)

        For Each drowSource As DataRow In tblSource.Rows
            If mobj_ConversionGateway.IFNull(drowSource.Item("mail_code"), "").ToString.Trim <> "" Then
                ' Rows with an empty mail code are skipped; the code becomes the affiliation code
                ' and its description the affiliation description.
                MapAffPro(intProfileID, drowSource.Item("mail_code").ToString.Trim, 7, drowSource.Item("mail_description").ToString.Trim)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Converts the profile's issue interests into affiliations of type 6, using the issue title as
    ''' the affiliation code.
    ''' </summary>
    Private Sub AddIssues(ByVal intStatusID As Integer, ByVal intProfileID As Integer)
        Dim tblSource As DataTable = New DataTable

        mobj_SourceDataAdapter.SelectCommand.CommandText = "select issues.title from issinter inner join issues on issue_code = code where status_id = " & intStatusID
        mobj_SourceDataAdapter.Fill(tblSource)

        For Each drowSource As DataRow In tblSource.Rows
            If mobj_ConversionGateway.IFNull(drowSource.Item("title"), "").ToString.Trim <> "" Then
                MapAffPro(intProfileID, drowSource.Item("title").ToString.Trim, 6)
            End If
        Next
    End Sub

    Private Sub AddORGActiv(ByVal intORGID As Integer, ByVal intProfileID As Integer)
        Dim tblSource As DataTable = New DataTable

        ' Uses the same type and length filter as the activity types, plus a non-null date, so
        ' each converted activity has a date.
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select activity_code, activ.datez, activ.description, code from activ inner join activity on activity_code = code where activ.type not in ('EMAL', 'LABL') and (len(activity_code) = 4 or len(activity_code) = 3) and activ.datez is not null and status_id = " & intORGID
        mobj_SourceDataAdapter.Fill(tblSource)

        For Each drowSource As DataRow In tblSource.Rows
            ' Codes starting with L are skipped, as in AddMemberActivityType. The source
            ' description is passed on, so it replaces the type's own description.
            If drowSource.Item("activity_code").ToString.StartsWith("L") = False Then
                AddMemberActivity(intProfileID, drowSource.Item("datez"), drowSource.Item("activity_code").ToString.Trim, mobj_ConversionGateway.IFNull(drowSource.Item("description"), "").ToString.Trim)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Records insurance plan starts and cancellations for the organization as member activities,
    ''' described by the plan name.
    ''' </summary>
    Private Sub AddORGSTATINS(ByVal intORGID As Integer, ByVal intProfileID As Integer)

        Dim tblSource As DataTable = New DataTable

        mobj_SourceDataAdapter.SelectCommand.CommandText = "select status_id, org_id, ind_id, planz, start_date, cancel_date, drop_code from statins where planz is not null and status_id = " & intORGID
        mobj_SourceDataAdapter.Fill(tblSource)

        For Each drowSource As DataRow In tblSource.Rows
            ' A valid start date adds an Insurance Start activity.
            If mobj_ConversionGateway.IsValidDate(mobj_ConversionGateway.IFNull(drowSource.Item("start_date"), "")) = True Then
                AddMemberActivity(intProfileID, drowSource.Item("start_date"), "Insurance Start", mobj_ConversionGateway.IFNull(drowSource.Item("planz"), "").ToString.Trim)
            End If
            ' A cancellation needs both a valid cancel date and a non-empty drop code. The drop
            ' code itself is the activity type, so it must match a drop code row created by
            ' AddMemberActivityType to get a type id.
            If mobj_ConversionGateway.IsValidDate(mobj_ConversionGateway.IFNull(drowSource.Item("cancel_date"), "")) = True And mobj_ConversionGateway.IFNull(drowSource.Item("drop_code"), "") <> "" Then
                AddMemberActivity(intProfileID, drowSource.Item("cancel_date"), drowSource.Item("drop_code"), mobj_ConversionGateway.IFNull(drowSource.Item("planz"), "").ToString.Trim)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Summarises every refund of the organization into a single custom field 2 value, with no row
    ''' added when there are none.
    ''' </summary>
    Private Sub AddORGSTATIREF(ByVal intORGID As Integer, ByVal intProfileID As Integer)
        Dim tblSource As DataTable = New DataTable
        Dim strRefund As String = ""

        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from statiref where status_id = " & intORGID
        mobj_SourceDataAdapter.Fill(tblSource)

        For Each drowSource As DataRow In tblSource.Rows
            If strRefund = "" Then
                ' Each refund reads carrier-plan, date, then the amount after a dollar sign.
                ' Entries are joined with a semicolon and a space: two refunds give A-P1 date
                ' $150.5; B-P2 date $20. A null amount prints as $0.
                strRefund = drowSource.Item("carrier").ToString.Trim & "-" & drowSource.Item("planz").ToString.Trim & " " & drowSource.Item("refund_date").ToString.Trim & " $" & CDbl(mobj_ConversionGateway.IFNull(drowSource.Item("refund_amount"), "0")).ToString.Trim
            Else
                strRefund = strRefund & "; " & drowSource.Item("carrier").ToString.Trim & "-" & drowSource.Item("planz").ToString.Trim & " " & drowSource.Item("refund_date").ToString.Trim & " $" & CDbl(mobj_ConversionGateway.IFNull(drowSource.Item("refund_amount"), "0")).ToString.Trim
            End If
        Next

        ' The summary is written only when at least one refund exists.
        If strRefund <> "" Then
            AddProfileCustomFields(intProfileID, strRefund, 2)
        End If
    End Sub

    ''' <summary>
    ''' Loads every region into mhst_Regions before any profile is mapped; a repeated region code
    ''' makes Hashtable.Add throw and ends the run.
    ''' </summary>
    Public Function Fill_mhst_Regions()

        'GET ALL REGIONS 
        Dim tblSourceRegions As DataTable = New DataTable

        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from regions"
        mobj_SourceDataAdapter.Fill(tblSourceRegions)

        ' Codes and descriptions are trimmed, so lookups must use the trimmed region code, as
        ' MapProfileDataRow does.
        For Each drowSourceRegions As DataRow In tblSourceRegions.Rows

            'ADD CODE INTO REGIONS LOOKUP
            mhst_Regions.Add(drowSourceRegions.Item("region_code").ToString.Trim, drowSourceRegions.Item("description").ToString.Trim)
        Next
    End Function

    ''' <summary>
    ''' Collects the names of source status rows that point to this organization through dba_xref_id
    ''' and stores them in custom field 3.
    ''' </summary>
    Private Sub AddDBA(ByVal intStatusID As Integer, ByVal intProfileID As Integer)

        Dim tblSourceDBA As DataTable = New DataTable
        Dim strDBA As String = ""

        mobj_SourceDataAdapter.SelectCommand.CommandText = "select status_name_key from status where dba_xref_id = " & intStatusID
        mobj_SourceDataAdapter.Fill(tblSourceDBA)

        For Each drowSourceDBA As DataRow In tblSourceDBA.Rows
            If mobj_ConversionGateway.IFNull(drowSourceDBA.Item("status_name_key"), "").ToString.Trim <> "" Then
                If strDBA = "" Then
                    strDBA = drowSourceDBA.Item("status_name_key").ToString.Trim
                Else
                    ' Names are joined one per line with a carriage return and line feed, and
                    ' blank names are skipped.
                    strDBA = strDBA & vbCrLf & drowSourceDBA.Item("status_name_key").ToString.Trim
                End If
            End If
        Next

        ' The custom field is written only when at least one non-blank name exists.
        If strDBA <> "" Then
            AddProfileCustomFields(intProfileID, strDBA, 3)
        End If
    End Sub

End Class
