' Converts membership data from a source SQL Server database into the destination's typed profile
' tables and hands each table to the Belbenix_Conversion gateway for writing. A caller sets both
' connection strings, calls InitializeConversion and SetStatusMessage, then RunConversion.
' RunConversion loads lookup hashtables, writes listings and committees, maps organization rows
' and then individual rows into profile rows, adds sponsor links, and finally pushes every
' accumulated table. Side rows such as billing, addresses, notes, relations and affiliations
' gather in class-level tables while profiles are mapped. Shared counters and hashtables carry IDs
' between steps, so the call order inside RunConversion matters.
Imports System.Data.SqlClient
Imports PelleTro.Belbenix_ConversionExt
Imports BraraLin

''' <summary>
''' All lookup hashtables, ID counters and destination tables live on the instance and are never
''' cleared, so one instance supports one RunConversion; a second run would make the Hashtable.Add
''' calls in Fill_HashTables throw on duplicate keys.
''' </summary>
Public Class Conv_GarreRex
	Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

	''' <summary>
	''' Registers the component in the given container, so the container disposes it along with its
	''' other components.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New(ByVal Container As System.ComponentModel.IContainer)
		MyClass.New()

		'Required for Windows.Forms Class Composition Designer support
		Container.Add(Me)
	End Sub

	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()

		'This call is required by the Component Designer.
		InitializeComponent()

	End Sub

	'Component overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		' Owned components are released only on an explicit Dispose, not when called from a
		' finalizer.
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Component Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Component Designer
	'It can be modified using the Component Designer.  Do not modify it
	'using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		components = New System.ComponentModel.Container()
	End Sub

#End Region


	'local conversion variables
	Private mobj_ConversionGateway As Belbenix_Conversion
	''' <summary>
	''' Both connection strings must be set before InitializeConversion, because the connection
	''' objects and the gateway capture their values at that point.
	''' </summary>
	Private mstr_SourceConnectionString As String = ""
	''' <summary>
	''' Every query in this class reuses the single SelectCommand of these adapters, changing only
	''' its CommandText, so queries must run one after another.
	''' </summary>
	Private mobj_SourceConnectionObject As SqlConnection
	Private mobj_SourceDataAdapter As SqlDataAdapter
	Private mstr_DestinationConnectionString As String = ""
	Private mobj_DestinationConnectionObject As SqlConnection
	Private mobj_DestinationDataAdapter As SqlDataAdapter

	'Source Tables
	Private mobj_SourceTable_ORG As System.Data.DataTable = New system.Data.DataTable()
	''' <summary>
	''' Individuals are filled after organizations so that organization profile IDs already exist
	''' when relationships to them are added.
	''' </summary>
	Private mobj_SourceTable_IND As System.Data.DataTable = New system.Data.DataTable()

	'Destination Tables
	Private mobj_DestTable_Profile As New dsProfile.ProfileDataTable
	''' <summary>
	''' These destination tables collect rows across all mapping calls and are written only at the
	''' end of RunConversion.
	''' </summary>
	Private mobj_DestTable_ProfileAddress As New dsProfileAddress.ProfileAddressDataTable
	Private mobj_DestTable_ProfileRelations As New dsProfileRelations.ProfileRelationsDataTable
	Private mobj_DestTable_ProfileNotes As New dsProfileNotes.ProfileNotesDataTable
	Private mobj_DestTable_Billing As New dsBilling.BillingDataTable
	Private mobj_DestTable_Member As New dsMember.MemberDataTable
	Private mobj_DestTable_MemberActivity As New dsMemberActivity.MemberActivityDataTable
	Private mobj_DestTable_CommitteeMember As New DsCommitteeMember.CommitteeMemberDataTable
	Private mobj_DestTable_ProfileCustomFields As New dsProfileCustomFields.ProfileCustomFieldsDataTable
	Private mobj_DestTable_AffPro As New DsAffPro.AffProDataTable
	Private mobj_DestTable_Affiliation As New dsAffiliation1.AffiliationDataTable

	'properties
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

	'Misc Tables and variables
	Private marl_Aff As New ArrayList
	''' <summary>
	''' Holds keys formed from the profile ID text followed by the upper-cased code, for example
	''' profile 42 with "Division A" gives "42DIVISION A", so each profile gets a given code at most
	''' once.
	''' </summary>
	Private marl_AffPro As New ArrayList
	Private mobj_Message As StatusMessage
	''' <summary>
	''' Individual profile IDs are assigned from this counter, which is incremented before each
	''' individual is mapped, so the first individual gets 10001.
	''' </summary>
	Private mint_IndID As Int32 = 10000
	''' <summary>
	''' Maps a source individual id (trimmed text) to the profile ID assigned to it; AddSponsors
	''' depends on it, so it must be filled before sponsors are added.
	''' </summary>
	Private mhst_IND As New Hashtable
	''' <summary>
	''' Status descriptions keyed by "O" plus the organization status code or "I" plus the
	''' individual status code, keeping both code sets in one table without collisions.
	''' </summary>
	Private mhst_Status As New Hashtable
	''' <summary>
	''' Active dues categories, keyed by category code, with the category description as value.
	''' </summary>
	Private mhst_Dues As New Hashtable
	''' <summary>
	''' Trimmed ids of individuals who are named as primary contacts on any member organization.
	''' </summary>
	Private marl_MainContacts As New ArrayList
	''' <summary>
	''' Both committee maps are keyed by the source committee id text; one gives the new sequential
	''' CommitteeID and the other the committee name used as the affiliation code.
	''' </summary>
	Private mhst_CommitteeID As New Hashtable
	Private mhst_CommitteeName As New Hashtable
	''' <summary>
	''' Chapter descriptions keyed by chapter code id, used to turn an organization's primary
	''' chapter into an affiliation code.
	''' </summary>
	Private mhst_Chapters As New Hashtable

	''' <summary>
	''' Builds the source and destination connection and adapter objects and the gateway; it must
	''' run before RunConversion or any other method that queries.
	''' </summary>
	Public Sub InitializeConversion()
		Try
			'create database connection objects
			mobj_SourceConnectionObject = New SqlConnection(mstr_SourceConnectionString)
			mobj_SourceDataAdapter = New SqlDataAdapter
			mobj_SourceDataAdapter.SelectCommand = New SqlCommand
			mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
			' Allows each query up to 360 seconds, since some queries read whole tables.
			mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360

			mobj_DestinationConnectionObject = New SqlConnection(mstr_SourceConnectionString)
			mobj_DestinationDataAdapter = New SqlDataAdapter
			mobj_DestinationDataAdapter.SelectCommand = New SqlCommand
			mobj_DestinationDataAdapter.SelectCommand.Connection = mobj_DestinationConnectionObject
			mobj_DestinationDataAdapter.SelectCommand.CommandTimeout = 360

			'initialize conversion gateway
			mobj_ConversionGateway = New Belbenix_Conversion(mstr_DestinationConnectionString)

		Catch ex As Exception
			Throw ex
		End Try

	End Sub

	''' <summary>
	''' Set reference to the StatusMessage control in the form that is running the conversion
	''' </summary>
	''' <param name="StatusMessage"></param>
	''' <remarks></remarks>
	Public Sub SetStatusMessage(ByVal StatusMessage As StatusMessage)
		' Keeps the reference used for progress and completion messages; it must be set before
		' RunConversion, which writes to it unconditionally.
		mobj_Message = StatusMessage
	End Sub

	''' <summary>
	''' Runs the whole conversion in a fixed order: lookups, listings and committees first, then
	''' organizations, individuals and sponsors, and finally writes all accumulated tables through
	''' the gateway.
	''' </summary>
	Public Sub RunConversion()
		Try
			' Must come first, because profile mapping reads the status, dues, chapter and main
			' contact tables it fills.
			Fill_HashTables()
			' Listings and committees are written before profiles are mapped; AddCommittees must
			' also precede individuals, because AddCommitteeMember resolves committee IDs through
			' the committee hashtables.
			AddListings()
			AddCommittees()
			'******************************ORGANIZATIONS************************************************************************
			mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from members where status <> 'X'"
			mobj_SourceDataAdapter.Fill(mobj_SourceTable_ORG)

			Dim intRowCount As Integer = mobj_SourceTable_ORG.Rows.Count

			Dim mrowORG As System.Data.DataRow
			For Each mrowORG In mobj_SourceTable_ORG.Rows
				' Organizations with a blank or null company name are skipped and get no profile
				' or side rows.
				If mobj_ConversionGateway.IFNull(mrowORG("company"), "").ToString().Trim() <> "" Then
					Dim mrowBelbenix_Profile As dsProfile.ProfileRow = mobj_DestTable_Profile.NewProfileRow
					mrowBelbenix_Profile = MapProfileDataRow(mrowORG, mrowBelbenix_Profile, True)
					mobj_DestTable_Profile.Rows.Add(mrowBelbenix_Profile)
				End If

			Next

			' The source rows are no longer needed once mapped into profile rows.
			mobj_SourceTable_ORG.Dispose()

			'**************INDIVIDUALS*****************************************************
			mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from individuals where [contact level] <> 'X'"
			mobj_SourceDataAdapter.Fill(mobj_SourceTable_IND)

			Dim mrowIND As System.Data.DataRow

			' Individuals with both first and last name blank are skipped, and in that case the ID
			' counter is not advanced.
			For Each mrowIND In mobj_SourceTable_IND.Rows
				'check name
				If mobj_ConversionGateway.IFNull(mrowIND("first name"), "").ToString().Trim() <> "" Or mobj_ConversionGateway.IFNull(mrowIND("last name"), "").ToString().Trim() <> "" Then
					Dim mrowBelbenix_Profile As dsProfile.ProfileRow = mobj_DestTable_Profile.NewProfileRow
					' The counter is advanced before mapping because MapProfileDataRow and
					' AddCommitteeMember both read it as the current individual's profile ID.
					mint_IndID = mint_IndID + 1
					mrowBelbenix_Profile = MapProfileDataRow(mrowIND, mrowBelbenix_Profile, False)
					mobj_DestTable_Profile.Rows.Add(mrowBelbenix_Profile)
				End If

			Next

			mobj_SourceTable_IND.Dispose()

			' Runs only after all individuals are mapped, since it resolves sponsor individuals
			' through the id map filled during that pass.
			addSponsors()
			' Existing affiliation-profile links are cleared before any table is written, so the
			' new links are not mixed with earlier ones.
			mobj_ConversionGateway.ClearAllAffProRecords(Nothing)
			' Profiles are written before the tables that refer to them by ProfileID.
			mobj_ConversionGateway.PopulateProfileTable(mobj_DestTable_Profile, True, True, Nothing)
			mobj_ConversionGateway.PopulateProfileAddressTable(mobj_DestTable_ProfileAddress, False, False, Nothing)
			mobj_ConversionGateway.PopulateProfileRelations(mobj_DestTable_ProfileRelations, True, False, Nothing)
			mobj_ConversionGateway.PopulateProfileCustomFieldsTable(mobj_DestTable_ProfileCustomFields, True, False, Nothing)
			mobj_ConversionGateway.PopulateProfileNotesTable(mobj_DestTable_ProfileNotes, True, False, Nothing)
			mobj_ConversionGateway.PopulateBillingTable(mobj_DestTable_Billing, True, False, Nothing)
			mobj_ConversionGateway.PopulateMemberTable(mobj_DestTable_Member, True, False, Nothing)
			mobj_ConversionGateway.PopulateMemberActivityTable(mobj_DestTable_MemberActivity, True, False, Nothing)
			mobj_ConversionGateway.PopulateAffiliationTable(mobj_DestTable_Affiliation, True, False, Nothing)
			mobj_ConversionGateway.PopulateAffProTable(mobj_DestTable_AffPro, False, False, Nothing)
			mobj_ConversionGateway.PopulateCommitteeMemberTable(mobj_DestTable_CommitteeMember, True, False, Nothing)


			' Reached only when every step above has completed without an exception.
			mobj_Message.AddMessage("Conversion Completed", StatusMessage.MessageType.Message)
		Catch ex As Exception
			' Wraps the innermost exception's full text, stack trace included, in a plain
			' Exception, so callers see the root cause but not its original type.
			Throw New Exception(ex.GetBaseException.ToString)
		End Try

	End Sub

	''' <summary>
	''' Fills one profile row from an organization or individual source row, chosen by
	''' bolOrganization, and as a side effect adds billing, activity, address, note, custom field,
	''' affiliation, relationship and committee rows for it.
	''' </summary>
	Public Function MapProfileDataRow(ByVal SourceRow As DataRow, ByVal DestRow As DsProfile.ProfileRow, ByVal bolOrganization As Boolean) As dsProfile.ProfileRow
		Try
			' OrgInd is set first because the branch below reads it back from the row.
			DestRow.OrgInd = bolOrganization
			If DestRow.OrgInd Then
				' Emits a status message only for the source row with this id; it does not change
				' the mapping.
				If SourceRow("id") = 5108 Then
					mobj_Message.AddMessage("ORG " & SourceRow("id").ToString.Trim & " " & SourceRow("company").ToString.Trim & " pc " & SourceRow("primarychapter").ToString.Trim, StatusMessage.MessageType.Message)
				End If
				' Organizations keep their source id as ProfileId, while individuals get IDs from
				' the counter, which starts above 10000.
				DestRow.ProfileId = SourceRow("id")
				DestRow.OrgName = SourceRow("company").ToString.Trim
				DestRow.ReportName = DestRow.OrgName
				DestRow.DBA = SourceRow("dba").ToString.Trim
				' Hashtable.Item returns Nothing for a status code absent from the lookup.
				DestRow.CustStatus = mhst_Status.Item("O" & SourceRow("status").ToString.Trim)
				DestRow.Email = SourceRow("email address").ToString.Trim
				DestRow.Website = SourceRow("murl").ToString.Trim
				DestRow.ASF = SourceRow("sort").ToString.Trim
				DestRow.WorkPhone = FormatPhone(mobj_ConversionGateway.IFNull(SourceRow("phone - primary"), "").ToString.Trim)
				DestRow.Ext = mobj_ConversionGateway.IFNull(SourceRow("primary - extension"), "").ToString.Trim
				DestRow.Fax = FormatPhone(mobj_ConversionGateway.IFNull(SourceRow("fax"), "").ToString.Trim)
				DestRow.Address1 = SourceRow("address 1").ToString.Trim
				DestRow.Address2 = SourceRow("address 2").ToString.Trim
				DestRow.City = SourceRow("city").ToString.Trim
				DestRow.State = SourceRow("state").ToString.Trim
				DestRow.County = SourceRow("mcounty").ToString.Trim
				' A zip such as "12345-6789" gives Zip "12345" and, by skipping the character at
				' index 5, ZipExt "6789"; a 6-character zip gives an empty ZipExt, and anything
				' shorter than 5 leaves both empty.
				If Len(SourceRow("zip").ToString.Trim) >= 5 Then
					DestRow.Zip = SourceRow("zip").ToString.Trim.Substring(0, 5)
					If Len(SourceRow("zip").ToString.Trim) > 6 Then
						DestRow.ZipExt = SourceRow("zip").ToString.Trim.Substring(6)
					Else : DestRow.ZipExt = ""
					End If
				Else
					DestRow.Zip = ""
					DestRow.ZipExt = ""
				End If
				' Only "A" and "P" set a flag; any other status leaves both Member and Prospect at
				' their defaults.
				Select Case SourceRow("status").ToString.Trim.ToUpper
					Case "A"
						DestRow.Member = True
					Case "P"
						DestRow.Prospect = True
				End Select


				' Each positive dues amount becomes a billing line, with item numbers 1, 3 and 4
				' matching the revenue names in AddBilling; the line is inactive when the
				' organization is not a member.
				If mobj_ConversionGateway.IFNull(SourceRow("chapterdues"), 0) > 0 Then AddBilling(DestRow.ProfileId, 1, SourceRow("chapterdues"), DestRow.Member)
				If mobj_ConversionGateway.IFNull(SourceRow("nationaldues"), 0) > 0 Then AddBilling(DestRow.ProfileId, 3, SourceRow("nationaldues"), DestRow.Member)
				If mobj_ConversionGateway.IFNull(SourceRow("statedues"), 0) > 0 Then AddBilling(DestRow.ProfileId, 4, SourceRow("statedues"), DestRow.Member)

				'member activity
				If mobj_ConversionGateway.IsValidDate(SourceRow("date joined")) Then
					AddMemberActivity(DestRow.ProfileId, SourceRow("date joined"), 1)
					If DestRow.Member Then
						AddMember(DestRow.ProfileId, SourceRow("date joined"))
					End If
				End If
				If mobj_ConversionGateway.IsValidDate(SourceRow("date reinstated")) Then AddMemberActivity(DestRow.ProfileId, SourceRow("date reinstated"), 2)
				If mobj_ConversionGateway.IsValidDate(SourceRow("date dropped")) Then AddMemberActivity(DestRow.ProfileId, SourceRow("date dropped"), 3)
				If mobj_ConversionGateway.IsValidDate(SourceRow("date renewed")) Then AddMemberActivity(DestRow.ProfileId, SourceRow("date renewed"), 8)

				'Map addresses
				If mobj_ConversionGateway.IFNull(SourceRow("mail - address 1"), "").ToString.Trim <> "" And mobj_ConversionGateway.IFNull(SourceRow("mail - address 1"), "").ToString.Trim <> mobj_ConversionGateway.IFNull(SourceRow("address 1"), "").ToString.Trim Then MapAddress(DestRow.ProfileID, SourceRow, "Mailing")
				If mobj_ConversionGateway.IFNull(SourceRow("bill-address1"), "").ToString.Trim <> "" And mobj_ConversionGateway.IFNull(SourceRow("bill-address1"), "").ToString.Trim <> mobj_ConversionGateway.IFNull(SourceRow("address 1"), "").ToString.Trim Then MapAddress(DestRow.ProfileID, SourceRow, "Billing")

				'national id
				If mobj_ConversionGateway.IFNull(SourceRow("nationalid"), "").ToString.Trim <> "" Then AddProfileCustomFields(DestRow.ProfileId, SourceRow("nationalid").ToString.Trim, 1)

				'nofax
				If mobj_ConversionGateway.IFNull(SourceRow("mfaxflag"), "").ToString.Trim.ToUpper <> "Y" Then DestRow.NoFax = True

				'Add Notes
				If mobj_ConversionGateway.IFNull(SourceRow("mmemo"), "").ToString.Trim.ToUpper <> "" Then
					' A non-blank memo becomes one notes row linked to this profile.
					Dim mrowNotes As dsProfileNotes.ProfileNotesRow = mobj_DestTable_ProfileNotes.NewProfileNotesRow
					mrowNotes.ProfileID = DestRow.ProfileID
					mrowNotes.Notes = SourceRow("mmemo").ToString.Trim
					mobj_DestTable_profileNotes.Rows.Add(mrowNotes)
				End If

				'communication preference
				Select Case mobj_ConversionGateway.IFNull(SourceRow("preferredcomm"), "").ToString.Trim.ToUpper
					' The communication code is trimmed and upper-cased, so "e" maps to "E-Mail";
					' a blank or unknown code becomes "None".
					Case "E"
						DestRow.PreferedContact = "E-Mail"
					Case "F"
						DestRow.PreferedContact = "Fax"
					Case "M"
						DestRow.PreferedContact = "Standard Mail"
					Case Else
						DestRow.PreferedContact = "None"
				End Select

				'member type
				Select Case mobj_ConversionGateway.IFNull(SourceRow("type"), "").ToString.Trim.ToUpper
					' Member types C, N and L each become a member-type affiliation code with the
					' default code type 0; other types add nothing.
					Case "C"
						MapAffPro(DestRow.ProfileId, "Member Type - Chapter")
					Case "N"
						MapAffPro(DestRow.ProfileId, "Member Type - National")
					Case "L"
						MapAffPro(DestRow.ProfileID, "Member Type - Life")
				End Select

				'dues codes
				If mhst_Dues.Item(mobj_ConversionGateway.IFNull(SourceRow("category"), "").ToString.Trim) <> "" Then MapAffPro(DestRow.ProfileId, "Dues Level = " & mhst_Dues.Item(SourceRow("category").ToString.Trim), 3)

				'chapters
				If mhst_Dues.Item(mobj_ConversionGateway.IFNull(SourceRow("chapter"), 0)) > 0 Then MapAffPro(DestRow.ProfileId, "Harbor Valley Chapter")

				'relationship
				If mobj_ConversionGateway.IFNull(SourceRow("mmainlocation"), 0) > 0 Then AddRelationShip(SourceRow("mmainlocation"), DestRow.ProfileID, 5)

				'chapter
				If mobj_ConversionGateway.IFNull(SourceRow("primarychapter"), 0) > 0 Then MapAffPro(DestRow.ProfileId, mhst_Chapters.Item(SourceRow("primarychapter").ToString.Trim), 5)
			Else
				' Individuals take their main address from the mail address columns and their
				' profile ID from the counter, while the source id is kept in UC1 and in the id
				' map.
				mobj_Message.AddMessage("IND " & SourceRow("first name").ToString.Trim & " " & SourceRow("last name").ToString.Trim, StatusMessage.MessageType.Message)
				DestRow.ProfileId = mint_IndID
				DestRow.UC1 = SourceRow("id").ToString.Trim

				' Hashtable.Add throws if two individual source rows share an id, which stops the
				' conversion through the surrounding handler.
				mhst_IND.Add(SourceRow("id").ToString.Trim, DestRow.ProfileId)
				' The "I" prefix selects the individual status entries loaded in Fill_HashTables.
				DestRow.CustStatus = mhst_Status.Item("I" & SourceRow("contact level").ToString.Trim)
				DestRow.FirstName = SourceRow("first name").ToString.Trim
				DestRow.LastName = SourceRow("last name").ToString.Trim
				DestRow.Mi = mobj_ConversionGateway.IFNull(SourceRow("middle initial"), "").ToString.Trim
				DestRow.Prefix = mobj_ConversionGateway.IFNull(SourceRow("prefix"), "").ToString.Trim
				DestRow.Suffix = mobj_ConversionGateway.IFNull(SourceRow("suffix"), "").ToString.Trim
				DestRow.SalInformal = mobj_ConversionGateway.IFNull(SourceRow("nickname"), "").ToString.Trim
				' ReportName and the sort field are built from the trimmed names, for example
				' "Jane Smith" and "Smith, Jane".
				DestRow.ReportName = DestRow.FirstName & " " & DestRow.LastName
				DestRow.ASF = DestRow.LastName & ", " & DestRow.FirstName
				DestRow.Email = SourceRow("email address").ToString.Trim
				DestRow.Address1 = SourceRow("mail address 1").ToString.Trim
				DestRow.Address2 = SourceRow("mail address 2").ToString.Trim
				DestRow.City = SourceRow("city").ToString.Trim
				DestRow.State = SourceRow("state").ToString.Trim

				If Len(SourceRow("zip").ToString.Trim) >= 5 Then
					DestRow.Zip = SourceRow("zip").ToString.Trim.Substring(0, 5)
					If Len(SourceRow("zip").ToString.Trim) > 6 Then
						DestRow.ZipExt = SourceRow("zip").ToString.Trim.Substring(6)
					Else : DestRow.ZipExt = ""
					End If
				Else
					DestRow.Zip = ""
					DestRow.ZipExt = ""
				End If

				DestRow.WorkPhone = FormatPhone(mobj_ConversionGateway.IFNull(SourceRow("phone number"), "").ToString.Trim)
				DestRow.Fax = FormatPhone(mobj_ConversionGateway.IFNull(SourceRow("fax number"), "").ToString.Trim)
				DestRow.CellPhone = FormatPhone(mobj_ConversionGateway.IFNull(SourceRow("mobilephone"), "").ToString.Trim)
				' Individuals store their national id under custom field 2, whereas organizations
				' use field 1.
				If mobj_ConversionGateway.IFNull(SourceRow("indnationalid"), "").ToString.Trim <> "" Then AddProfileCustomFields(DestRow.ProfileId, SourceRow("indnationalid").ToString.Trim, 2)

				'addresses
				If mobj_ConversionGateway.IFNull(SourceRow("homeaddress1"), "").ToString.Trim <> "" And mobj_ConversionGateway.IFNull(SourceRow("homeaddress1"), "").ToString.Trim <> mobj_ConversionGateway.IFNull(SourceRow("mail address 1"), "").ToString.Trim Then MapAddress(DestRow.ProfileID, SourceRow, "Home")

				'relationship
				If SourceRow("member id") > 0 Then
					'default contact type to normal employee
					Dim intRelationTypeID As Int32 = 1
					'if individual is inactive, make relationship former
					If SourceRow("contact level").ToString.Trim = "I" Then
						' Contact level "I" turns the employer link into a former-employer link
						' (type 3), so the inverse row becomes Former Employee.
						intRelationTypeID = 3
					End If
					'determine if primary contact
					AddRelationShip(SourceRow("member id"), DestRow.ProfileId, intRelationTypeID, DestRow.Title, IIf(marl_MainContacts.Contains(SourceRow("id").ToString.Trim), True, False))
				End If

				' Runs one committee query per mapped individual, using the source id, and links
				' any committee rows found to this individual's new profile ID.
				AddCommitteeMember(SourceRow("id"), SourceRow("member id"))
			End If

			' Both branches end here, so every profile defaults its phone to Work and is stamped
			' with the current time.
			DestRow.PhoneDefault = "Work"
			DestRow.DateCreated = DateTime.Now()
			DestRow.DateChanged = DateTime.Now()
			Return DestRow
		Catch ex As Exception
			Throw New Exception(ex.GetBaseException.ToString)
		End Try
	End Function

	''' <summary>
	''' Adds one yearly billing row anchored on January 1 of the current year; the amount fills the
	''' per-cycle, yearly and unit prices alike, with a quantity of 1.
	''' </summary>
	Private Sub AddBilling(ByVal intProfileID As Integer, ByVal intItemNum As Integer, ByVal dblAmount As Double, ByVal bolActive As Boolean)
		Try
			Dim mrowBilling As dsBilling.BillingRow
			mrowBilling = mobj_DestTable_Billing.NewBillingRow
			mrowBilling.ProfileID = intProfileID
			mrowBilling.AnchorMonth = 1
			mrowBilling.AnchorDay = 1
			mrowBilling.StartingYear = DateTime.Now().Year
			mrowBilling.ItemNum = intItemNum

			' Only item numbers 1, 3 and 4 get a revenue name; any other number leaves RevenueItem
			' unset.
			Select Case mrowBilling.ItemNum
				Case 1
					mrowBilling.RevenueItem = "Chapter Dues"
				Case 3
					mrowBilling.RevenueItem = "National Dues"
				Case 4
					mrowBilling.RevenueItem = "State Dues"
			End Select
			mrowBilling.Quantity = 1
			mrowBilling.BillingCycle = "Every 12 Months"
			mrowBilling.DateCreated = Date.Now
			mrowBilling.DateChanged = Date.Now
			mrowBilling.ChangedBy = "wc conversion"
			mrowBilling.AmountPerCycle = dblAmount
			mrowBilling.YearlyAmount = mrowBilling.AmountPerCycle
			mrowBilling.unitPrice = mrowBilling.amountPerCycle
			' bolActive is the organization's Member flag, so dues for non-members are carried
			' over as inactive billing.
			mrowBilling.Inactive = Not bolActive
			mobj_DestTable_Billing.Rows.Add(mrowBilling)
		Catch ex As Exception
			Throw New Exception(ex.GetBaseException.ToString)
		End Try

	End Sub

	''' <summary>
	''' Records the membership start date for an active member organization; it is called only when
	''' the join date is valid.
	''' </summary>
	Private Sub AddMember(ByVal intProfileID As Integer, ByVal dteMemberSinceDate As Date)
		Try
			Dim mrowMember As dsMember.MemberRow
			mrowMember = mobj_DestTable_Member.NewMemberRow
			mrowMember.ProfileID = intProfileID
			mrowMember.MemberSince = dteMemberSinceDate
			mrowMember.DateCreated = DateTime.Now()
			mrowMember.DateChanged = DateTime.Now()
			mobj_DestTable_Member.Rows.Add(mrowMember)
		Catch ex As Exception
			Throw New Exception(ex.GetBaseException.ToString)
		End Try
	End Sub


	''' <summary>
	''' Has no handler of its own, so a failure here reaches the wrapper in MapProfileDataRow.
	''' </summary>
	Private Sub AddMemberActivity(ByVal intProfileID As Integer, ByVal dteActivityDate As DATE, ByVal intActivityTypeID As Int32)
		Dim mrowMemberActivity As dsMemberActivity.MemberActivityRow
		mrowMemberActivity = mobj_DestTable_MemberActivity.NewMemberActivityRow
		mrowMemberActivity.ProfileID = intProfileID
		mrowMemberActivity.ActivityTypeID = intActivityTypeID

		' Type IDs 1, 2, 3 and 8 set both the activity name and its description; other IDs leave
		' both unset.
		Select Case mrowMemberActivity.ActivityTypeID
			Case 1
				mrowMemberActivity.ActivityType = "Joined"
				mrowMemberActivity.Descr = "Initial Member Signup"
			Case 2
				mrowMemberActivity.ActivityType = "Reinstated"
				mrowMemberActivity.Descr = "Date Reinstated"
			Case 3
				mrowMemberActivity.ActivityType = "Dropped"
				mrowMemberActivity.Descr = "Member Dropped"
			Case 8
				mrowMemberActivity.ActivityType = "Renewed"
				mrowMemberActivity.Descr = "Date Renewed"
		End Select

		mrowMemberActivity.ActivityDate = dteActivityDate
		mrowMemberActivity.DateChanged = DateTime.Now()
		mrowMemberActivity.DateCreated = DateTime.Now()
		mrowMemberActivity.ChangedBy = "wc conversion"
		mobj_DestTable_MemberActivity.Rows.Add(mrowMemberActivity)

	End Sub

	''' <summary>
	''' Adds one custom field value for a profile; the field ID tells which custom field the value
	''' belongs to.
	''' </summary>
	Private Sub AddProfileCustomFields(ByVal intProfileID As Integer, ByVal strFieldValue As String, ByVal CustomFieldID As Integer)
		Try
			Dim mrowProfileCustomFields As dsProfileCustomFields.ProfileCustomFieldsRow
			mrowProfileCustomFields = mobj_DestTable_ProfileCustomFields.NewProfileCustomFieldsRow()
			mrowProfileCustomFields.CustomFieldID = CustomFieldID
			mrowProfileCustomFields.ProfileID = intProfileID
			mrowProfileCustomFields.FieldValue = strFieldValue
			mobj_DestTable_ProfileCustomFields.Rows.Add(mrowProfileCustomFields)
		Catch ex As Exception
			Throw New Exception(ex.GetBaseException.ToString)
		End Try
	End Sub

	''' <summary>
	''' Makes sure the "Member" and "All" affiliations and the given code each exist once in the
	''' affiliation table, then links the profile to the code at most once.
	''' </summary>
	Private Sub MapAffPro(ByVal intProfileID As Integer, ByVal strAffCode As String, Optional ByVal intAffCodeTypeID As Int32 = 0)
		Try
			Dim mrowAffiliation As dsAffiliation1.AffiliationRow
			If Not marl_Aff.Contains("Member") Then
				mrowAffiliation = mobj_DestTable_Affiliation.NewAffiliationRow
				mrowAffiliation.AffCode = "Member"
				mrowAffiliation.Descr = "Member Profiles"
				mobj_DestTable_Affiliation.Rows.Add(mrowAffiliation)
				marl_Aff.Add("Member")
			End If

			If Not marl_Aff.Contains("All") Then
				mrowAffiliation = mobj_DestTable_Affiliation.NewAffiliationRow
				mrowAffiliation.AffCode = "All"
				mrowAffiliation.Descr = "All Profiles"
				mobj_DestTable_Affiliation.Rows.Add(mrowAffiliation)
				marl_Aff.Add("All")
			End If
			' Codes are tracked upper-cased, so "Division a" and "Division A" share one
			' affiliation row, whose text is taken from the first call.
			If Not marl_Aff.Contains(strAffCode.ToUpper) Then
				mrowAffiliation = mobj_DestTable_Affiliation.NewAffiliationRow
				mrowAffiliation.AffCode = strAffCode
				' The code type is set only when the affiliation is first created; later calls
				' with another type ID do not change it.
				mrowAffiliation.AffCodeTypeID = intAffCodeTypeID
				mrowAffiliation.Descr = strAffCode
				mobj_DestTable_Affiliation.Rows.Add(mrowAffiliation)
				marl_Aff.Add(strAffCode.ToUpper)
			End If

			' Duplicate links for the same profile and code are skipped, so repeated calls for one
			' profile add a single row.
			If Not marl_AffPro.Contains(intProfileID.ToString.Trim & strAffCode.ToUpper) Then
				Dim mrowAffPro As DsAffPro.AffProRow = mobj_DestTable_AffPro.NewAffProRow
				mrowAffPro.AffCode = strAffCode
				mrowAffPro.ProfileID = intProfileID
				mobj_DestTable_AffPro.Rows.Add(mrowAffPro)
				marl_AffPro.Add(intProfileID.ToString.Trim & strAffCode.ToUpper)
			End If
		Catch ex As Exception
			Throw New Exception(ex.GetBaseException.ToString)
		End Try
	End Sub

	''' <summary>
	''' Adds a secondary address of type Mailing (ID 2), Home (ID 3) or Billing (ID 4), each read
	''' from its own set of source columns, with the same zip split as the profile address.
	''' </summary>
	Private Sub MapAddress(ByVal intProfileID As Integer, ByVal SourceRow As DataRow, ByVal strAddressType As String)
		Dim mrowProfileAddress As dsProfileAddress.ProfileAddressRow

		'map addresses
		mrowProfileAddress = mobj_DestTable_ProfileAddress.NewProfileAddressRow
		mrowProfileAddress.AddressType = strAddressType
		mrowProfileAddress.ProfileID = intProfileID
		' A type outside these three adds a row with only the common fields set.
		Select Case strAddressType
			Case "Mailing"
				mrowProfileAddress.AddressTypeID = 2
				mrowProfileAddress.Address1 = SourceRow("mail - address 1").ToString.Trim
				mrowProfileAddress.Address2 = mobj_ConversionGateway.IFNull(SourceRow("mail - address 2"), "").ToString.Trim
				mrowProfileAddress.City = SourceRow("mail - city").ToString.Trim
				mrowProfileAddress.State = SourceRow("mail - state").ToString.Trim
				mrowProfileAddress.County = SourceRow("mmailcounty").ToString.Trim
				If Len(SourceRow("mail - zip").ToString.Trim) >= 5 Then
					mrowProfileAddress.Zip = SourceRow("mail - zip").ToString.Trim.Substring(0, 5)
					If Len(SourceRow("mail - zip").ToString.Trim) > 6 Then
						mrowProfileAddress.ZipExt = SourceRow("mail - zip").ToString.Trim.Substring(6)
					Else : mrowProfileAddress.ZipExt = ""
					End If
				Else
					mrowProfileAddress.Zip = ""
					mrowProfileAddress.ZipExt = ""
				End If
				mrowProfileAddress.Country = ""
			Case "Home"
				mrowProfileAddress.AddressTypeID = 3
				mrowProfileAddress.Address1 = SourceRow("homeaddress1").ToString.Trim
				mrowProfileAddress.Address2 = mobj_ConversionGateway.IFNull(SourceRow("homeaddress2"), "").ToString.Trim
				mrowProfileAddress.City = SourceRow("homecity").ToString.Trim
				mrowProfileAddress.State = SourceRow("homestate").ToString.Trim
				If Len(SourceRow("homezip").ToString.Trim) >= 5 Then
					mrowProfileAddress.Zip = SourceRow("homezip").ToString.Trim.Substring(0, 5)
					If Len(SourceRow("homezip").ToString.Trim) > 6 Then
						mrowProfileAddress.ZipExt = SourceRow("homezip").ToString.Trim.Substring(6)
					Else : mrowProfileAddress.ZipExt = ""
					End If
				Else
					mrowProfileAddress.Zip = ""
					mrowProfileAddress.ZipExt = ""
				End If
				mrowProfileAddress.Country = ""
				mrowProfileAddress.County = ""
			Case "Billing"
				mrowProfileAddress.AddressTypeID = 4
				mrowProfileAddress.Address1 = SourceRow("bill-address1").ToString.Trim
				mrowProfileAddress.Address2 = mobj_ConversionGateway.IFNull(SourceRow("bill-address2"), "").ToString.Trim
				mrowProfileAddress.City = SourceRow("bill-city").ToString.Trim
				mrowProfileAddress.State = SourceRow("bill-state").ToString.Trim
				If Len(SourceRow("bill-zip").ToString.Trim) >= 5 Then
					mrowProfileAddress.Zip = SourceRow("bill-zip").ToString.Trim.Substring(0, 5)
					If Len(SourceRow("bill-zip").ToString.Trim) > 6 Then
						mrowProfileAddress.ZipExt = SourceRow("bill-zip").ToString.Trim.Substring(6)
					Else : mrowProfileAddress.ZipExt = ""
					End If
				Else
					mrowProfileAddress.Zip = ""
					mrowProfileAddress.ZipExt = ""
				End If
				mrowProfileAddress.Country = ""
				mrowProfileAddress.County = ""
		End Select

		mrowProfileAddress.DateChanged = DateTime.Now
		mrowProfileAddress.DateCreated = DateTime.Now
		mrowProfileAddress.Descr = ""
		' The text "1/1/1900" is converted to a date using the current culture; it serves as the
		' no-date value for start and end.
		mrowProfileAddress.EndDate = "1/1/1900"
		mrowProfileAddress.ProfileDefault = False
		mrowProfileAddress.StartDate = "1/1/1900"
		mobj_DestTable_ProfileAddress.Rows.Add(mrowProfileAddress)
	End Sub

	''' <summary>
	''' Builds listing categories and listings from trade rows and writes them right away, while
	''' also adding a Division affiliation for each listed member.
	''' </summary>
	Public Sub AddListings()
		Try
			Dim tblListingCategory As New dsListingCategory.ListingCategoryDataTable
			Dim tblListing As New dsListing.ListingDataTable
			Dim tblSource As New DataTable
			Dim hstCategory As New Hashtable
			' The ordering by member id is required, because the loop marks a listing as primary
			' only when the member id changes from the previous row.
			mobj_DestinationDataAdapter.SelectCommand.CommandText = "select memberid, tradecode, tradedspecdesc from trades where memberid in(select id from members) and tradedspecdesc <> '' order by memberid, tradecode"
			mobj_DestinationDataAdapter.Fill(tblSource)
			Dim intFirstMember As Integer = 0
			Dim intCounter As Integer = 0
			For Each mrowSource As DataRow In tblSource.Rows
				' Categories are numbered 1, 2, 3 in the order new trade codes appear, and each
				' takes its text from the first row with that code.
				If Not hstCategory.Contains(mrowSource("tradecode").ToString.Trim) Then
					Dim mrowCategory As dsListingCategory.ListingCategoryRow = tblListingCategory.NewListingCategoryRow
					intCounter = intCounter + 1
					mrowCategory.CategoryID = intCounter
					mrowCategory.Category = mrowSource("tradedspecdesc").ToString.Trim
					mrowCategory.OtherCode1 = mrowSource("tradecode").ToString.Trim
					mrowCategory.DateChanged = Date.Now
					mrowCategory.DateCreated = Date.Now
					mrowCategory.ChangedBy = "wc conversion"
					tblListingCategory.Rows.Add(mrowCategory)
					hstCategory.Add(mrowSource("tradecode").ToString.Trim, mrowCategory.CategoryID)
				End If

				' Each trade row becomes one listing, shown on the web and in print and never
				' expiring.
				Dim mrowListing As dsListing.ListingRow = tblListing.NewListingRow
				mrowListing.ProfileID = mrowSource("memberid")
				mrowListing.CategoryID = hstCategory.Item(mrowSource("tradecode").ToString.Trim)
				mrowListing.SubCategoryID = 0
				mrowListing.Descr = ""
				mrowListing.Expires = False
				mrowListing.WebListing = True
				mrowListing.PrintListing = True
				mrowListing.Active = True
				mrowListing.Directions = ""
				mrowListing.ListingPrefix = "ZZ"
				mrowListing.DefaultAppearance = True
				mrowListing.OverrideProfileSettings = False
				mrowListing.OverrideSystemPreferences = False
				mrowListing.ListingTypeID = 0
				mrowListing.DetailsListingTypeID = mrowListing.ListingTypeID
				mrowListing.DateCreated = Date.Now
				mrowListing.DateChanged = Date.Now
				mrowListing.ChangedBy = "wc conversion"

				'set primary listing
				If mrowSource("memberid") <> intFirstMember Then mrowListing.PrimaryListing = True : intFirstMember = mrowSource("memberid")
				' For a member with trades "A12" and "B07", only the A12 listing is primary; both
				' trades then add affiliations "Division A" and "Division B" from the code's first
				' character.
				tblListing.Rows.Add(mrowListing)

				'setup affpro code
				MapAffPro(mrowListing.ProfileID, "Division " & mrowSource("tradecode").ToString.Trim.Substring(0, 1), 0)
			Next

			' Categories are written before listings, which refer to them by CategoryID.
			mobj_ConversionGateway.PopulateListingCategoryTable(tblListingCategory, True, True, True, Nothing)
			mobj_ConversionGateway.PopulateListingTable(tblListing, True, False, Nothing)
			tblSource.Dispose()
		Catch ex As Exception
			Throw New Exception(ex.GetBaseException.ToString)
		End Try
	End Sub

	''' <summary>
	''' Numbers the source committees from 1, writes them, and adds an affiliation of type 4 named
	''' after each one, filling the hashtables that AddCommitteeMember relies on.
	''' </summary>
	Private Sub AddCommittees()
		Try
			Dim tblSource As New DataTable
			Dim tblDest As New DsCommittee.CommitteeDataTable
			Dim intID As Integer = 0
			mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from [params - committees]"
			mobj_SourceDataAdapter.Fill(tblSource)
			For Each mrowSource As DataRow In tblSource.Rows
				'add affiliations
				intID = intID + 1
				Dim mrowCommittee As DsCommittee.CommitteeRow = tblDest.NewCommitteeRow
				mrowCommittee.CommitteeID = intID
				mrowCommittee.Name = mrowSource("committedescription").ToString.Trim
				' The affiliation code is cut to 254 characters, while the committee keeps its
				' full name.
				If Len(mrowCommittee.Name) > 254 Then
					mrowCommittee.AffCode = Left(mrowCommittee.Name, 254)
				Else
					mrowCommittee.AffCode = mrowCommittee.Name
				End If
				mrowCommittee.Active = True
				mrowCommittee.OnGoing = True
				mrowCommittee.DateChanged = DateTime.Now
				mrowCommittee.DateCreated = DateTime.Now
				mrowCommittee.ChangedBy = "wc conversion"

				Dim mrowAffiliation As dsAffiliation1.AffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
				mrowAffiliation.AffCode = mrowCommittee.AffCode
				mrowAffiliation.Descr = mrowCommittee.AffCode
				mrowAffiliation.AffCodeTypeID = 4
				' The affiliation row is added only if no affiliation with the same upper-cased
				' code has been recorded, so two committees with the same name share one.
				If Not marl_Aff.Contains(mrowAffiliation.AffCode.Trim.ToUpper) Then
					mobj_DestTable_Affiliation.Rows.Add(mrowAffiliation)
					marl_Aff.Add(mrowAffiliation.AffCode.Trim.ToUpper)
				End If
				tblDest.Rows.Add(mrowCommittee)
				' Hashtable.Add throws if two source committees share an id.
				mhst_CommitteeID.Add(mrowSource("committeid").ToString.Trim, mrowCommittee.CommitteeID)
				mhst_CommitteeName.Add(mrowSource("committeid").ToString.Trim, mrowCommittee.Name)
			Next

			tblSource.Dispose()

			' Committees are written here, before any profiles exist, while their affiliation rows
			' wait in the shared table until the end of RunConversion.
			mobj_ConversionGateway.PopulateCommitteeTable(tblDest, True, True, Nothing)
		Catch ex As Exception
			Throw New Exception(ex.GetBaseException.ToString)
		End Try
	End Sub

	''' <summary>
	''' Adds committee memberships for one individual; intIND_ID is the source id used in the query,
	''' while ProfileID comes from the counter, which holds the current individual's new ID because
	''' this is called right after it is incremented.
	''' </summary>
	Private Sub AddCommitteeMember(ByVal intIND_ID As Integer, ByVal intOrgProfileId As Integer)
		Dim mrowSource As DataRow
		Try
			Dim tblSource As New DataTable
			mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from committees where commcommittee in(select committeid from [params - committees]) and commindid = " & intIND_ID
			mobj_SourceDataAdapter.Fill(tblSource)
			For Each mrowSource In tblSource.Rows
				Dim mrowCommitteeMember As DsCommitteeMember.CommitteeMemberRow = mobj_DestTable_CommitteeMember.NewCommitteeMemberRow
				mrowCommitteeMember.CommitteeID = mhst_CommitteeID.Item(mrowSource("commcommittee").ToString.Trim)
				mrowCommitteeMember.ProfileID = mint_IndID
				mrowCommitteeMember.OrgProfileID = intOrgProfileId
				' Titles longer than the destination column are cut to its maximum length.
				mrowCommitteeMember.Title = Left(mrowSource("commposition").ToString.Trim, mobj_DestTable_CommitteeMember.TitleColumn.MaxLength)
				' A valid begin date after 1900 is kept; a valid earlier date leaves MemberSince
				' unset; a missing or invalid date uses the current time.
				If mobj_ConversionGateway.IsValidDate(mrowSource("commbegin date")) Then
					If CDate(mrowSource("commbegin date")) > "01/01/1900" Then
						mrowCommitteeMember.MemberSince = mrowSource("commbegin date")
					End If
				Else
					mrowCommitteeMember.MemberSince = Date.Now
				End If
				' An end date in the future makes the membership active with the 1900 no-date
				' value as DateInactive; a past end date makes it inactive from that date; no
				' valid end date makes it inactive.
				If mobj_ConversionGateway.IsValidDate(mrowSource("commend date")) Then
					mrowCommitteeMember.TermExpires = mrowSource("commend date")
					If CDate(mrowSource("commend date")) > DATE.Now Then
						mrowCommitteeMember.Active = True
						mrowCommitteeMember.DateInactive = "01/01/1900"
					Else
						mrowCommitteeMember.Active = False
						mrowCommitteeMember.DateInactive = mrowSource("commend date")
					End If
				Else
					mrowCommitteeMember.Active = False
					mrowCommitteeMember.DateInactive = "1/1/1900"
				End If
				' The source committee id is kept in Notes.
				mrowCommitteeMember.Notes = mrowSource("commcommittee").ToString.Trim
				mobj_DestTable_CommitteeMember.Rows.Add(mrowCommitteeMember)

				'affpro
				If mrowCommitteeMember.Active Then
					' Only active memberships add an affiliation, named after the committee with
					' type 4 to match the committee affiliations from AddCommittees.
					Dim strCode As String = mhst_CommitteeName.Item(mrowSource("commcommittee").ToString.Trim)
					MapAffPro(mrowCommitteeMember.ProfileID, strCode, 4)
				End If

			Next

			' Temporary table for this individual's committee rows.
			tblSource.Dispose()
		Catch ex As Exception
			Throw New Exception(ex.GetBaseException.ToString)
		End Try
	End Sub

	''' <summary>
	''' Loads the status, main contact, dues category and chapter lookups from the source parameter
	''' tables and writes one member type per status description; it is declared as a Function but
	''' returns no value.
	''' </summary>
	Public Function Fill_HashTables()
		'member status
		Dim tblSource As New DataTable
		Dim tblMemberType As New dsMemberType.MemberTypeDataTable
		mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from [params - memstatus]"
		mobj_SourceDataAdapter.Fill(tblSource)
		For Each mrowSource As DataRow In tblSource.Rows
			Dim mrowMemberType As dsMemberType.MemberTypeRow = tblMemberType.NewMemberTypeRow
			mrowMemberType.MemberType = mrowSource("memstatdesc").ToString.Trim
			tblMemberType.Rows.Add(mrowMemberType)
			' Organization status codes are stored with an "O" prefix, so they cannot clash with
			' individual codes that equal them.
			mhst_Status.Add("O" & mrowSource("memstat").ToString.Trim, mrowSource("memstatdesc").ToString.Trim)
		Next
		tblSource.Dispose()

		Dim tblSourceInd As New DataTable
		mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from [params - indstatus]"
		mobj_SourceDataAdapter.Fill(tblSourceInd)
		For Each mrowSource As DataRow In tblSourceInd.Rows
			Dim mrowMemberType As dsMemberType.MemberTypeRow = tblMemberType.NewMemberTypeRow
			mrowMemberType.MemberType = mrowSource("indstatdesc").ToString.Trim
			tblMemberType.Rows.Add(mrowMemberType)
			' A duplicate code within either status table makes Hashtable.Add throw here, and this
			' method has no handler.
			mhst_Status.Add("I" & mrowSource("indstat").ToString.Trim, mrowSource("indstatdesc").ToString.Trim)
		Next
		tblSourceInd.Dispose()

		' Member types from both status tables are written in one batch.
		mobj_ConversionGateway.PopulateMemberTypeTable(tblMemberType, True, False, Nothing)

		'main contact
		Dim tblOrgPhones As New DataTable
		' Every distinct primary contact id is recorded as trimmed text, because individual ids
		' are compared in that form when main contacts are flagged.
		mobj_SourceDataAdapter.SelectCommand.CommandText = "select distinct mprimaryid from members"
		mobj_SourceDataAdapter.Fill(tblOrgPhones)
		For Each mrowSource As DataRow In tblOrgPhones.Rows
			marl_MainContacts.Add(mrowSource("mprimaryid").ToString.Trim)
		Next
		tblOrgPhones.Dispose()

		'dues categories
		Dim tblDuesCategories As New DataTable
		' Only categories whose dues status is 'Active' are loaded, so organizations in other
		' categories get no dues level affiliation.
		mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from [params - category] where duesstatus = 'Active'"
		mobj_SourceDataAdapter.Fill(tblDuesCategories)
		For Each mrowSource As DataRow In tblDuesCategories.Rows
			mhst_Dues.Add(mrowSource("cat").ToString.Trim, mrowSource("description").ToString.Trim)
		Next
		tblDuesCategories.Dispose()

		'chapters
		Dim tblChapters As New DataTable
		' Only chapter codes with type 'Chpt' are loaded.
		mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from [params - membercodes] where codetype = 'Chpt'"
		mobj_SourceDataAdapter.Fill(tblChapters)
		For Each mrowSource As DataRow In tblChapters.Rows
			mhst_Chapters.Add(mrowSource("codeid").ToString.Trim, mrowSource("codedesc").ToString.Trim)
		Next
		tblChapters.Dispose()

	End Function

	''' <summary>
	''' Removes parentheses, dashes, dots and spaces, then formats exactly 10 characters as "(555)
	''' 123-4567"; longer input keeps the rest as a suffix, so "555.123.4567 x12" becomes "(555)
	''' 123-4567 x12".
	''' </summary>
	Private Function FormatPhone(ByVal strPhone) As String
		Dim intPhoneLen As Int32

		strPhone = strPhone.ToString.Trim.Replace("(", "")
		strPhone = strPhone.ToString.Trim.Replace(")", "")
		strPhone = strPhone.ToString.Trim.Replace("-", "")
		strPhone = strPhone.ToString.Trim.Replace(".", "")
		strPhone = strPhone.ToString.Trim.Replace(" ", "")

		intPhoneLen = strPhone.ToString.Trim.Length
		If intPhoneLen > 10 Then
			strPhone = "(" & Left(strPhone, 3) & ") " & Mid(strPhone, 4, 3) & "-" & Mid(strPhone, 7, 4) & " " & Mid(strPhone, 11)
		Else
			If intPhoneLen = 10 Then
				strPhone = "(" & Left(strPhone, 3) & ") " & Mid(strPhone, 4, 3) & "-" & Mid(strPhone, 7, 4)
			Else
				' Inputs shorter than 10 characters are returned stripped but not formatted.
				strPhone = strPhone
			End If
		End If
		Return strPhone
	End Function

	''' <summary>
	''' Adds a forward relationship row and its inverse, so each link can be read from either
	''' profile.
	''' </summary>
	Private Sub AddRelationShip(ByVal intProfileID As Integer, ByVal intRelProfileID As Integer, ByVal intRelationTypeID As Int32, Optional ByVal strTitle As String = "", Optional ByVal bolMain As Boolean = False)
		Dim mrowRelationShip As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
		Dim mrowRelationShip_Inv As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow

		mrowRelationShip.ProfileID = intProfileID
		mrowRelationShip.RelProfileID = intRelProfileID
		mrowRelationShip.RelationTypeID = intRelationTypeID
		mrowRelationShip.ReceivesCommunication = True
		mrowRelationShip.Title = strTitle
		mrowRelationShip.DateChanged = DateTime.Now
		mrowRelationShip.DateCreated = DateTime.Now

		' Types 1, 3, 5 and 7 pair with inverse types 2, 4, 6 and 8; any other type leaves the
		' inverse type and both names unset.
		Select Case mrowRelationShip.RelationTypeID
			Case 1
				mrowRelationShip.RelationType = "Employer"
				mrowRelationShip.InvRelationTypeID = 2
				mrowRelationShip.InvRelationType = "Employee"
				' The main contact flag is kept only for employer and former-employer links, and
				' only on the forward row.
				mrowRelationShip.MainContact = bolMain
			Case 3
				mrowRelationShip.RelationType = "Former Employer"
				mrowRelationShip.InvRelationTypeID = 4
				mrowRelationShip.InvRelationType = "Former Employee"
				mrowRelationShip.MainContact = bolMain
			Case 5
				mrowRelationShip.RelationType = "Parent"
				mrowRelationShip.InvRelationTypeID = 6
				mrowRelationShip.InvRelationType = "Subsidiary"
			Case 7
				mrowRelationShip.RelationType = "Sponsored Company"
				mrowRelationShip.InvRelationTypeID = 8
				mrowRelationShip.InvRelationType = "Sponsoring Individual"
		End Select

		mobj_DestTable_ProfileRelations.Rows.Add(mrowRelationShip)

		'add inverse relationship
		mrowRelationShip_Inv.ProfileID = mrowRelationShip.RelProfileID
		' The inverse row swaps the two profile IDs and the type pair; title, main contact and
		' ReceivesCommunication are not copied to it.
		mrowRelationShip_Inv.RelProfileID = mrowRelationShip.ProfileID
		mrowRelationShip_Inv.RelationTypeID = mrowRelationShip.InvRelationTypeID
		mrowRelationShip_Inv.InvRelationTypeID = mrowRelationShip.RelationTypeID
		mrowRelationShip_Inv.RelationType = mrowRelationShip.InvRelationType
		mrowRelationShip_Inv.InvRelationType = mrowRelationShip.RelationType
		mrowRelationShip_Inv.DateChanged = DateTime.Now()
		mrowRelationShip_Inv.DateCreated = DateTime.Now()
		mobj_DestTable_ProfileRelations.Rows.Add(mrowRelationShip_Inv)
	End Sub

	''' <summary>
	''' Links each organization with a positive mbeam1 to the sponsoring individual as type 7,
	''' looking the individual's new profile ID up from the source id; an id not in the map gives
	''' Nothing.
	''' </summary>
	Private Function AddSponsors()
		Dim mrowSource As DataRow
		Dim tblSource As New DataTable
		mobj_SourceDataAdapter.SelectCommand.CommandText = "select id, mbeam1 from members where mbeam1 > 0 and status <> 'X'"
		mobj_SourceDataAdapter.Fill(tblSource)
		For Each mrowSource In tblSource.Rows
			AddRelationShip(mrowSource("id"), mhst_IND.Item(mrowSource("mbeam1").ToString.Trim), 7)
		Next
		tblSource.Dispose()

	End Function

	''' <summary>
	''' Builds invoices numbered from 1 from open dues rows, with up to three line items each
	''' (chapter 1, national 3, state 4) whose amounts add up to the invoice total, then writes
	''' invoices and line items.
	''' </summary>
	Private Sub AddOpenInvoices()
		Dim mtblInvoice As New dsInvoice.InvoiceDataTable
		Dim mtblInvoiceLineItem As New dsInvoiceLineItem.InvoiceLineItemDataTable
		Dim mrowOpenInvoice As DataRow
		Dim tblOpenInvoices As New DataTable
		Dim intInvoiceNum As Int32 = 0
		mobj_DestinationDataAdapter.SelectCommand.CommandText = "select * from _openinvoices"
		mobj_DestinationDataAdapter.Fill(tblOpenInvoices)
		For Each mrowOpenInvoice In tblOpenInvoices.Rows
			Dim mrowInvoice As dsInvoice.InvoiceRow = mtblInvoice.NewInvoiceRow
			intInvoiceNum = intInvoiceNum + 1
			mrowInvoice.ProfileID = mrowOpenInvoice("duesmemberid")
			mrowInvoice.AmountPaid = 0
			mrowInvoice.InvoiceNum = intInvoiceNum
			mrowInvoice.DiscountAmount = 0
			mrowInvoice.TotalCost = 0
			mrowInvoice.InvoiceDate = mrowOpenInvoice("duescreatedate")
			mrowInvoice.DateDue = mrowInvoice.InvoiceDate
			mrowInvoice.DateCreated = DateTime.Now
			mrowInvoice.DateChanged = DateTime.Now
			mrowInvoice.ChangedBy = "wc conversion"
			mtblInvoice.Rows.Add(mrowInvoice)

			'add line items
			'chapter
			If mrowOpenInvoice("dueschptonlytot") > 0 Then
				Dim mrowLineItem As dsInvoiceLineItem.InvoiceLineItemRow = mtblInvoiceLineItem.NewInvoiceLineItemRow
				mrowLineItem.InvoiceNum = mrowInvoice.InvoiceNum
				' Chapter and state amounts add their credit columns, each rounded to 2 places, so
				' a total of 100.004 with a credit of 25 gives 125.
				mrowLineItem.Amount = Math.Round(mrowOpenInvoice("dueschptonlytot"), 2) + Math.Round(mrowOpenInvoice("dueschaptercredit"), 2)
				mrowLineItem.Item = "Chapter Dues"
				mrowLineItem.ItemNum = 1
				mrowLineItem.Descr = mrowLineItem.Item
				mrowLineItem.UnitPrice = mrowLineItem.Amount
				mrowLineItem.Quantity = 1
				mrowLineItem.EventSignUpID = 0
				mrowLineItem.ApplyDate = mrowInvoice.InvoiceDate
				mrowLineItem.ServicePeriod_StartPeriod = mrowLineItem.ApplyDate
				mrowLineItem.ServicePeriod_EndPeriod = mrowLineItem.ApplyDate
				mrowLineItem.DateCreated = DateTime.Now
				mrowLineItem.DateChanged = DateTime.Now
				mrowLineItem.ChangedBy = "wc conversion"
				' The chapter line sets the total from its starting 0, and the national and state
				' lines add to it; when there is no chapter line the total is the sum of the other
				' two.
				mrowInvoice.TotalCost = mrowLineItem.Amount
				mtblInvoiceLineItem.Rows.Add(mrowLineItem)
			End If


			'national
			If mrowOpenInvoice("duesnationaltot") > 0 Then
				Dim mrowLineItem As dsInvoiceLineItem.InvoiceLineItemRow = mtblInvoiceLineItem.NewInvoiceLineItemRow
				mrowLineItem.InvoiceNum = mrowInvoice.InvoiceNum
				mrowLineItem.Amount = Math.Round(mrowOpenInvoice("duesnationaltot"), 2)
				mrowLineItem.Item = "National Dues"
				mrowLineItem.ItemNum = 3
				mrowLineItem.Descr = mrowLineItem.Item
				mrowLineItem.UnitPrice = mrowLineItem.Amount
				mrowLineItem.Quantity = 1
				mrowLineItem.EventSignUpID = 0
				mrowLineItem.ApplyDate = mrowInvoice.InvoiceDate
				mrowLineItem.ServicePeriod_StartPeriod = mrowLineItem.ApplyDate
				mrowLineItem.ServicePeriod_EndPeriod = mrowLineItem.ApplyDate
				mrowLineItem.DateCreated = DateTime.Now
				mrowLineItem.DateChanged = DateTime.Now
				mrowLineItem.ChangedBy = "wc conversion"
				mrowInvoice.TotalCost = mrowInvoice.TotalCost + mrowLineItem.Amount
				mtblInvoiceLineItem.Rows.Add(mrowLineItem)
			End If

			'state
			If mrowOpenInvoice("duesstatetot") > 0 Then
				Dim mrowLineItem As dsInvoiceLineItem.InvoiceLineItemRow = mtblInvoiceLineItem.NewInvoiceLineItemRow
				mrowLineItem.InvoiceNum = mrowInvoice.InvoiceNum
				mrowLineItem.Amount = Math.Round(mrowOpenInvoice("duesstatetot"), 2) + Math.Round(mrowOpenInvoice("duesstatecredit"), 2)
				mrowLineItem.Item = "State Dues"
				mrowLineItem.ItemNum = 4
				mrowLineItem.Descr = mrowLineItem.Item
				mrowLineItem.UnitPrice = mrowLineItem.Amount
				mrowLineItem.Quantity = 1
				mrowLineItem.EventSignUpID = 0
				mrowLineItem.ApplyDate = mrowInvoice.InvoiceDate
				mrowLineItem.ServicePeriod_StartPeriod = mrowLineItem.ApplyDate
				mrowLineItem.ServicePeriod_EndPeriod = mrowLineItem.ApplyDate
				mrowLineItem.DateCreated = DateTime.Now
				mrowLineItem.DateChanged = DateTime.Now
				mrowLineItem.ChangedBy = "wc conversion"
				mrowInvoice.TotalCost = mrowInvoice.TotalCost + mrowLineItem.Amount
				mtblInvoiceLineItem.Rows.Add(mrowLineItem)
			End If
		Next
		tblOpenInvoices.Dispose()
		' Invoices are written before their line items, which refer to them by InvoiceNum.
		mobj_ConversionGateway.PopulateInvoiceTable(mtblInvoice, True, True, Nothing)
		mobj_ConversionGateway.PopulateInvoiceLineItemTable(mtblInvoiceLineItem, True, False, Nothing)
	End Sub

End Class
