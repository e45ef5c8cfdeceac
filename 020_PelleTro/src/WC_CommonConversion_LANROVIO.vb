' Converts a FoxPro member database, read through the Visual FoxPro OLE DB provider, into a SQL
' Server destination. It fills typed DataTables and passes them to ConversionGateway's Populate
' methods. InitializeSettings declares six settings. InitializeConversion turns them into
' connection strings, the gateway and one shared OleDb adapter. RunConversion then converts
' contacts, revenue items, listing categories, listings, committees and profiles, and
' PopulateTargetDatabase writes the collected tables, adds events and deletes orphan rows. Each
' source query replaces the shared adapter's CommandText, so reads run strictly one after another,
' and the counters, first-insert flags and lookup lists that earlier steps fill persist on the
' instance and feed later steps.
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Data.SqlClient
Imports System.Math
Imports WelviNo
Imports BraraLin

''' <summary>
''' Provides the InitializeSettings, InitializeConnectionStrings, InitializeDynamicSettings,
''' InitializeConversion and RunConversion entry points of IWC_Conversion. AddMessage,
''' GetConversionSetting, ConversionSettings, the connection-string properties and ConversionGateway
''' are used from the base class. All conversion state lives in instance fields, so one instance is
''' meant for one pass from InitializeSettings through RunConversion.
''' </summary>
Public Class WC_CommonConversion_LANROVIO
	Inherits WC_ConversionBase
	Implements IWC_Conversion


	''' <summary>
	''' Each member's name, from System.Enum.GetName, is the key stored as a setting's Name.
	''' Renaming a member therefore changes which stored setting GetConversionSettingFromEnum finds.
	''' None is not used by the shown code, and Custom is deliberately left without a name by
	''' CreateConversionSettingFromEnum.
	''' </summary>
	Public Enum ConversionSettingEnum
		None = 0
		Custom
		FoxPro_Data_Folder_Path
		Destination_Database_ServerName
		Destination_Database_Catalog_Name
		Destination_Database_Username
		Destination_Database_Password
		New_Profiles_Starting_ProfileID
	End Enum

	''' <summary>
	''' Turns the enum member into its name and asks the base GetConversionSetting for the setting
	''' with that Name. The New instance created on the first line is replaced right away, so the
	''' result is whatever the lookup returns. InitializeSettings must have added the setting first
	''' for its Value to be read in InitializeConversion.
	''' </summary>
	Public Overridable Function GetConversionSettingFromEnum(ByVal objEnum As WC_CommonConversion_LANROVIO.ConversionSettingEnum) As WelviNo.WC_ConversionSetting
		Dim objSetting As WelviNo.WC_ConversionSetting = New WelviNo.WC_ConversionSetting
		objSetting = Me.GetConversionSetting(System.Enum.GetName(GetType(WC_CommonConversion_LANROVIO.ConversionSettingEnum), objEnum))
		Return objSetting
	End Function

	''' <summary>
	''' Builds a new, unregistered setting whose Name is the member's name, for example
	''' FoxPro_Data_Folder_Path gives "FoxPro_Data_Folder_Path". For Custom the Name is left unset,
	''' so the caller has to supply one. Nothing is added to ConversionSettings here.
	''' InitializeSettings does that after it fills in the description, type and default value.
	''' </summary>
	Public Overridable Function CreateConversionSettingFromEnum(ByVal objEnum As WC_CommonConversion_LANROVIO.ConversionSettingEnum) As WelviNo.WC_ConversionSetting
		Dim objSetting As WelviNo.WC_ConversionSetting = New WelviNo.WC_ConversionSetting
		If objEnum <> WC_CommonConversion_LANROVIO.ConversionSettingEnum.Custom Then
			objSetting.Name = System.Enum.GetName(GetType(WC_CommonConversion_LANROVIO.ConversionSettingEnum), objEnum)
		End If
		Return objSetting
	End Function

#Region " Attributes "
	''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	'Standard Variables
	Private mobj_SourceConnectionObject As OleDb.OleDbConnection
	''' <summary>
	''' Created in InitializeConversion and shared by every source read. Each step sets
	''' SelectCommand.CommandText and then calls Fill. A nested query inside a loop therefore
	''' overwrites the outer query's text, which is harmless only because the outer rows are already
	''' loaded into a DataTable before the loop starts.
	''' </summary>
	Private mobj_SourceDataAdapter As OleDb.OleDbDataAdapter

	''' <summary>
	''' Organization and individual profile rows collect here during AddProfiles. The whole table
	''' goes to the destination in a single PopulateProfileTable call at the start of
	''' PopulateTargetDatabase, after profile-dependent rows such as billing, invoices and relations
	''' have already been written.
	''' </summary>
	Private mobj_DestTable_Profile As New dsProfile.ProfileDataTable()
	Private mobj_SourceTable_Profile As New DataTable
	Private mobj_DestTable_ProfileAddress As New dsProfileAddress.ProfileAddressDataTable()
	Private mobj_DestTable_ProfileCustomFields As New dsProfileCustomFields.ProfileCustomFieldsDataTable()
	''' <summary>
	''' Maps a source contact key (con_pk as a trimmed string) to the ProfileId given to that
	''' individual in MapProfileDataRow. AddEventSignUpHistory reads it to give attendees their
	''' profile. Hashtable.Add throws if the same key is added twice, so one contact mapped twice
	''' aborts the conversion.
	''' </summary>
	Private mhst_IND As New Hashtable

	Private marl_Address As New ArrayList()

	''' <summary>
	''' Source DataTables are filled by appending: calling a step a second time on the same instance
	''' adds the same rows again.
	''' </summary>
	Private mobj_SourceTable_ListingCategory As New DataTable
	Private mobj_DestTable_ListingCategory As New dsListingCategory.ListingCategoryDataTable()
	Private mobj_SourceTable_Listing As New DataTable
	Private mobj_DestTable_Listing As New dsListing.ListingDataTable()

	Private mobj_SourceTable_RevenueItems As New DataTable
	Private mobj_DestTable_RevenueItems As New DsRevenueItems.RevenueItemsDataTable
	Private mobj_SourceTable_Contact As New DataTable
	Private mobj_DestTable_Contact As New dsContact.ContactDataTable()
	Private mobj_SourceTable_Committee As New DataTable()
	Private mobj_DestTable_Committee As New DsCommittee.CommitteeDataTable()
	Private mobj_SourceTable_CommitteeMember As New DataTable()
	Private mobj_DestTable_CommitteeMember As New DsCommitteeMember.CommitteeMemberDataTable()
	''' <summary>
	''' Next CommitteeMemberID to hand out. It starts at 1 and goes up by one for each committee
	''' member row added in AddCommitteeMember.
	''' </summary>
	Private mint_CommitteeMemberID As Integer = 1

	''' <summary>
	''' Join and Drop activities from MapProfileDataRow collect here and are written in
	''' PopulateTargetDatabase.
	''' </summary>
	Private mobj_DestTable_MemberActivity As dsMemberActivity.MemberActivityDataTable = New dsMemberActivity.MemberActivityDataTable
	Private mobj_DestTable_AffPro As New DsAffPro.AffProDataTable()
	Private mobj_DestTable_Affiliation As New dsAffiliation1.AffiliationDataTable()
	''' <summary>
	''' marl_Aff lists the affiliation codes already placed in the affiliation table, so each code
	''' gets only one Affiliation row. It is used by both AddAffPro and AddCommittee. marl_AffPro
	''' lists profile-and-code pairs already linked through AddAffPro.
	''' </summary>
	Private marl_Aff As New ArrayList()
	Private marl_AffPro As New ArrayList()

	Private mobj_SourceTable_Events As New DataTable
	Private mobj_SourceTable_EventPrice As New DataTable
	Private mobj_DestTable_EventList As New dsEventList.EventListDataTable()
	Private mobj_DestTable_EventPrice As New dsEventPrice.EventPriceDataTable()
	''' <summary>
	''' Maps a source event component key (evc_pk as a trimmed string) to the EventPriceID given in
	''' AddEventPrice. AddEventSignUpHistory reads it, so AddEventPrice must run first.
	''' </summary>
	Private mhst_EventPrice As New Hashtable
	Private mint_EventSignUpID As Integer = 1

	Private mobj_SourceTable_Users As New DataTable()
	Private mobj_DestTable_Users As New DsUsers.UsersDataTable()


	''' <summary>
	''' Next ProfileId for an individual profile. InitializeConversion replaces this starting value
	''' with the New_Profiles_Starting_ProfileID setting. Organization profiles keep their source
	''' org_pk, so the setting has to start above every org_pk to keep the two kinds of IDs from
	''' colliding.
	''' </summary>
	Private mint_ProfileAutoNumber As Integer = 3100
	''' <summary>
	''' Set to True before each organization's contacts are mapped and cleared by the first contact
	''' marked con_main = 'Y'. This limits the MainContact flag to one employer relation per
	''' organization.
	''' </summary>
	Private mbol_FirstMainContact As Boolean = False
#End Region

#Region " Custom Conversion Routines "

#Region " Conversion Constructor/Initialization/CloseUp "
#Region " WC_Conversion_CommonConversion_LANROVIO "
	''' <summary>
	''' Sets the display name used in progress messages and the conversion type from the base
	''' class's enum.
	''' </summary>
	Public Sub New()
		MyBase.New()
		Me.Name = "LANROVIO Conversion"
		Me.ConversionType = WC_ConversionBase.ConversionTypeEnum.LANROVIO
	End Sub
#End Region

#Region " InitializeSettings "
	''' <summary>
	''' Registers the six settings with their prompts, types and defaults. The server defaults to
	''' "\\" plus this machine's name, the catalog to a sample name, and the starting profile ID to
	''' 2500. InitializeConversion reads every one of these settings, so this method must run before
	''' it.
	''' </summary>
	Public Overridable Sub InitializeSettings() Implements IWC_Conversion.InitializeSettings
		Dim objSetting As WelviNo.WC_ConversionSetting

		objSetting = Me.CreateConversionSettingFromEnum(WC_CommonConversion_LANROVIO.ConversionSettingEnum.FoxPro_Data_Folder_Path)
		With objSetting
			.Description = "Please enter the folder path to the source FoxPro data files."
			.DataType = GetType(System.String)
			' Marks the value as a folder to be picked, rather than free text.
			.ValueIsFolderLookUp = True
			.Value = ""
		End With

		Dim objSetting_Server As WelviNo.WC_ConversionSetting
		objSetting_Server = Me.CreateConversionSettingFromEnum(WC_CommonConversion_LANROVIO.ConversionSettingEnum.Destination_Database_ServerName)
		With objSetting_Server
			.Description = "Please enter the server name where your destination SQL Server database resides."
			.DataType = GetType(System.String)
			.Value = "\\" + My.Computer.Name
		End With

		Dim objSetting_Catalog As WelviNo.WC_ConversionSetting
		objSetting_Catalog = Me.CreateConversionSettingFromEnum(WC_CommonConversion_LANROVIO.ConversionSettingEnum.Destination_Database_Catalog_Name)
		With objSetting_Catalog
			.Description = "Please enter the catalog name of your destination SQL Server database."
			.DataType = GetType(System.String)
			.Value = "SampleChamberDB"
		End With

		Dim objSetting_User As WelviNo.WC_ConversionSetting
		objSetting_User = Me.CreateConversionSettingFromEnum(WC_CommonConversion_LANROVIO.ConversionSettingEnum.Destination_Database_Username)
		With objSetting_User
			.Description = "Please enter your SQL Server destination database username."
			.DataType = GetType(System.String)
			.Value = ""
		End With

		Dim objSetting_Password As WelviNo.WC_ConversionSetting
		objSetting_Password = Me.CreateConversionSettingFromEnum(WC_CommonConversion_LANROVIO.ConversionSettingEnum.Destination_Database_Password)
		With objSetting_Password
			.Description = "Please enter your SQL Server destination database password."
			.DataType = GetType(System.String)
			.Value = ""
		End With

		Dim objSetting_ProfileAutoNumber As WelviNo.WC_ConversionSetting
		objSetting_ProfileAutoNumber = Me.CreateConversionSettingFromEnum(WC_CommonConversion_LANROVIO.ConversionSettingEnum.New_Profiles_Starting_ProfileID)
		With objSetting_ProfileAutoNumber
			.Description = "Please enter the starting ProfielID for any new profiles that are created that do not already have a memberid in the source data."
			.DataType = GetType(System.Int32)
			.Value = 2500
		End With

		' The settings are added only after all six are fully filled in.
		Me.ConversionSettings.Add(objSetting)
		Me.ConversionSettings.Add(objSetting_Server)
		Me.ConversionSettings.Add(objSetting_Catalog)
		Me.ConversionSettings.Add(objSetting_User)
		Me.ConversionSettings.Add(objSetting_Password)
		Me.ConversionSettings.Add(objSetting_ProfileAutoNumber)
	End Sub
#End Region

#Region " InitializeConnectionStrings "
	''' <summary>
	''' Left empty: both connection strings are built in InitializeConversion from the settings.
	''' </summary>
	Public Overridable Sub InitializeConnectionStrings() Implements IWC_Conversion.InitializeConnectionStrings

	End Sub
#End Region

#Region " InitializeDynamicSettings "
	''' <summary>
	''' Left empty: no settings are computed at run time.
	''' </summary>
	Public Overridable Sub InitializeDynamicSettings() Implements IWC_Conversion.InitializeDynamicSettings

	End Sub
#End Region

#Region " InitializeConversion "
	''' <summary>
	''' Builds both connection strings from the settings, opens nothing yet, prepares the shared
	''' adapter and the gateway, and loads the starting profile number. Any failure is rethrown to
	''' the caller, so RunConversion should not be called when this throws.
	''' </summary>
	Public Overridable Sub InitializeConversion() Implements IWC_Conversion.InitializeConversion
		Try
			Me.AddMessage("Intializing Conversion " + Me.Name)

			' Uses the Visual FoxPro OLE DB provider with the chosen data folder as the data
			' source, so each .dbf in that folder can be queried as a table by name.
			Me.SourceConnectionString = "Provider=vfpoledb.1;Data Source=" + Me.GetConversionSettingFromEnum(WC_CommonConversion_LANROVIO.ConversionSettingEnum.FoxPro_Data_Folder_Path).Value.ToString + ";Collating Sequence=machine;"

			' Assembles a SQL Server connection string with SQL authentication from four settings.
			' Each Value must be set, because calling ToString on a missing value throws.
			Me.DestinationConnectionString = _
				"Data Source=" + Me.GetConversionSettingFromEnum(WC_CommonConversion_LANROVIO.ConversionSettingEnum.Destination_Database_ServerName).Value.ToString + _
				";Initial Catalog=" + Me.GetConversionSettingFromEnum(WC_CommonConversion_LANROVIO.ConversionSettingEnum.Destination_Database_Catalog_Name).Value.ToString + _
				";User ID=" + Me.GetConversionSettingFromEnum(WC_CommonConversion_LANROVIO.ConversionSettingEnum.Destination_Database_Username).Value.ToString + _
				";Password=" + Me.GetConversionSettingFromEnum(WC_CommonConversion_LANROVIO.ConversionSettingEnum.Destination_Database_Password).Value.ToString
			mobj_SourceConnectionObject = New OleDb.OleDbConnection(Me.SourceConnectionString)
			mobj_SourceDataAdapter = New OleDb.OleDbDataAdapter
			mobj_SourceDataAdapter.SelectCommand = New OleDb.OleDbCommand
			mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
			' A 360-second timeout set on the one shared command applies to every source query in
			' the conversion.
			mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360

			' Every destination write and helper call, such as Populate*, IFNull, IsValidDate and
			' CheckDate, goes through this gateway built on the destination connection string.
			Me.ConversionGateway = New Belbenix_Conversion(Me.DestinationConnectionString)

			' The setting's Value is converted implicitly to Integer, so a value that is not
			' numeric throws here, before any data is read.
			Me.mint_ProfileAutoNumber = Me.GetConversionSettingFromEnum(WC_CommonConversion_LANROVIO.ConversionSettingEnum.New_Profiles_Starting_ProfileID).Value

		Catch ex As Exception
			Throw ex
		End Try

	End Sub
#End Region

#Region " RunConversion "
	''' <summary>
	''' The order of these steps carries dependencies. AddRevenueItem fills marl_ItemNum and
	''' mint_MiscRevItemNum, which the billing and invoice code inside AddProfiles uses.
	''' AddCommittee registers committee codes in marl_Aff before members are mapped.
	''' PopulateTargetDatabase needs every profile to be mapped first.
	''' </summary>
	Public Overridable Sub RunConversion() Implements IWC_Conversion.RunConversion
		Try
			Me.AddMessage("Running Conversion " + Me.Name)

			' Contacts and listings are written keyed on org_pk before any profile exists. Rows
			' whose organization never becomes a profile are deleted later by
			' DeleteContactWithoutProfile and DeleteListingWithoutProfile.
			AddContacts()
			AddRevenueItem()
			AddListingCategory()
			AddListing()
			AddCommittee()
			AddProfiles()
			PopulateTargetDatabase()

			Me.AddMessage("Conversion Completed:  " + Date.Now.ToString.Trim)
		Catch ex As System.Exception
			Me.AddErrorMessage("Error Captured:  " + ex.ToString + " " + Date.Now.ToString.Trim, 0, 0, Date.Now, 0)
		End Try
	End Sub
#End Region


#End Region

#Region " PopulateTargetDatabase "
	''' <summary>
	''' Clears existing AffPro rows first, then writes profiles before the tables that refer to
	''' them. It then builds events: AddSubEvents also runs AddEventPrice, which fills
	''' mhst_EventPrice, and AddEventSignUpHistory needs both that and mhst_IND. The deletes run
	''' last so they can compare against the profiles just written.
	''' </summary>
	Public Overridable Sub PopulateTargetDatabase()

		' The AffPro table is emptied before the accumulated AffPro rows are written on the next
		' lines, so rerunning the conversion does not stack duplicate links.
		Me.ConversionGateway.ClearAllAffProRecords(Nothing)
		Me.ConversionGateway.PopulateProfileTable(mobj_DestTable_Profile, True, True, Nothing)
		Me.ConversionGateway.PopulateAffProTable(mobj_DestTable_AffPro, False, False, Nothing)
		Me.ConversionGateway.PopulateAffiliationTable(mobj_DestTable_Affiliation, True, False, Nothing)
		Me.ConversionGateway.PopulateMemberActivityTable(mobj_DestTable_MemberActivity, True, False, Nothing)

		Me.ConversionGateway.PopulateProfileAddressTable(mobj_DestTable_ProfileAddress, False, False, Nothing)
		Me.ConversionGateway.PopulateProfileCustomFieldsTable(mobj_DestTable_ProfileCustomFields, True, False, Nothing)
		Me.ConversionGateway.PopulateCommitteeMemberTable(mobj_DestTable_CommitteeMember, True, True, Nothing)
		' Event conversion runs here rather than in RunConversion so the attendee mapping can use
		' the individual profile IDs stored in mhst_IND during AddProfiles.
		AddSubEvents()
		Me.AddEventSignUpHistory()
		DeleteListingWithoutProfile()
		DeleteContactWithoutProfile()
		Me.CleanEventHistory()

	End Sub
#End Region


#Region " AddProfiles "
	''' <summary>
	''' Loads active organizations joined to their status, skipping status key 999 and non-positive
	''' org_pk, in org_pk order. Each one with a non-blank name becomes an organization profile,
	''' gets its invoice history, and then has each active contact with both first and last names
	''' mapped to an individual profile.
	''' </summary>
	Public Overridable Sub AddProfiles()

		mobj_SourceDataAdapter.SelectCommand.CommandText = "select mmorg.*, ost_name from mmorg, mmorgsta where org_active = 'Y' and org_ostfk = ost_pk and cast(org_pk as integer) > 0 and ost_pk not in (999) order by org_pk"
		mobj_SourceDataAdapter.Fill(mobj_SourceTable_Profile)

		For Each SourceRow_Profile As DataRow In mobj_SourceTable_Profile.Rows
			If Me.ConversionGateway.IFNull(SourceRow_Profile("org_name"), "").ToString.Trim <> "" Then
				Dim drNewProfile As dsProfile.ProfileRow = mobj_DestTable_Profile.NewProfileRow
				' CustStatus takes the joined status name. Only status key 1 makes the
				' organization a Member, and a null status counts as 0, so it is not one.
				drNewProfile.CustStatus = Me.ConversionGateway.IFNull(SourceRow_Profile("ost_name"), "").ToString.Trim
				If Me.ConversionGateway.IFNull(SourceRow_Profile("org_ostfk"), 0) = 1 Then
					drNewProfile.Member = True
				End If

				' MapProfileDataRow does much more than fill fields. For an organization it also
				' writes billing, address, member and relation rows and queues activities and
				' affiliations. Member must already be set, because AddBilling and the member
				' branch read it.
				drNewProfile = MapProfileDataRow(SourceRow_Profile, drNewProfile, True)
				mobj_DestTable_Profile.Rows.Add(drNewProfile)
				' Invoices, line items, payments and adjustments for this organization are
				' converted and written right away, one organization at a time.
				Me.AddTransactions(SourceRow_Profile)

				Dim dtIndividual As New DataTable()
				' Contacts are fetched per organization with their position name through a left
				' join, so a contact without a position still appears. Running this query replaces
				' the outer query text on the shared adapter, but the outer rows are already in
				' mobj_SourceTable_Profile.
				mobj_SourceDataAdapter.SelectCommand.CommandText = "select mmcon.*, mmconpos.cps_name from mmcon left outer join mmconpos on mmcon.con_cpsfk = mmconpos.cps_pk where con_active = 'Y' and con_orgfk = " & CLng(SourceRow_Profile("org_pk"))
				mobj_SourceDataAdapter.Fill(dtIndividual)
				mbol_FirstMainContact = True
				For Each SourceRow_Individual As DataRow In dtIndividual.Rows
					If SourceRow_Individual("con_firstname").ToString.Trim <> "" And SourceRow_Individual("con_lastName").ToString.Trim <> "" Then
						Dim drNewIndividualProfile As dsProfile.ProfileRow = mobj_DestTable_Profile.NewProfileRow
						' Committee rows are created before MapProfileDataRow because they use the
						' current mint_ProfileAutoNumber as the individual's ID. MapProfileDataRow
						' assigns that same number and then increments it. Swapping the two calls
						' would attach these committee rows to the next contact's profile.
						AddCommitteeMember(SourceRow_Individual("con_pk"), SourceRow_Profile("org_pk"), mint_ProfileAutoNumber)
						drNewIndividualProfile = MapProfileDataRow(SourceRow_Profile, drNewIndividualProfile, False, SourceRow_Individual)
						mobj_DestTable_Profile.Rows.Add(drNewIndividualProfile)
					End If
				Next
			End If
		Next

	End Sub
#End Region

#Region " MapProfileDataRow "
	''' <summary>
	''' The first-insert flags below follow one pattern. Each is True until its table's first
	''' Populate call, which receives True as the second argument. Every later call for that table
	''' receives False. They live on the instance because the matching tables are written many
	''' times, once per organization or contact.
	''' </summary>
	Private mbol_FirstProfileRelationInsert As Boolean = True
	Private mbol_FirstMemberInsert As Boolean = True
	Private mbol_FirstBillingInsert As Boolean = True
	Private mbol_FirstInvoiceInsert As Boolean = True
	Private mbol_FirstInvoiceLineItemInsert As Boolean = True
	Private mbol_FirstInvoicePaymentInsert As Boolean = True
	Private mbol_FirstPaymentHeaderInsert As Boolean = True
	Private mbol_FirstAdjustmentInsert As Boolean = True
	Private mbol_FirstListingInsert As Boolean = True
	Private mbol_FirstMemberActivityInsert As Boolean = True
	Private mbol_FirstContactInsert As Boolean = True
	Private mbol_FirstProfileCustomFieldsInsert As Boolean = True
	Private mbol_FirstProfileAddressInsert As Boolean = True
	Private mbol_FirstProfilePhoneInsert As Boolean = True
	Private mbol_FirstCommitteeMemberInsert As Boolean = True
	Private mbol_FirstProfileNotesInsert As Boolean = True
	Private mbol_FirstEventSignUpsInsert As Boolean = True
	''' <summary>
	''' mint_InvoiceNum and mint_AdjustmentID are running ID counters that start at 1 and are shared
	''' across all organizations processed by AddTransactions.
	''' </summary>
	Private mint_InvoiceNum As Integer = 1
	Private mint_AdjustmentID As Integer = 1
	''' <summary>
	''' Item number of the catch-all revenue item. AddRevenueItem sets it to one more than the last
	''' item number it read. Billing, invoice lines and event prices fall back to it whenever a
	''' source item number is not in marl_ItemNum.
	''' </summary>
	Private mint_MiscRevItemNum As Integer = 0
	''' <summary>
	''' String forms of every revenue item number converted, used to check whether a source item can
	''' be referenced directly.
	''' </summary>
	Private marl_ItemNum As New ArrayList()

	''' <summary>
	''' Fills DestRow as an organization (source org row) or an individual (source org row plus
	''' IndivSourceRow), running side lookups along the way. Relations and notes built in this call
	''' are written immediately through the gateway, while the profile row itself is only returned
	''' for the caller to add. Any failure is rethrown with the base exception's text.
	''' </summary>
	Public Overridable Function MapProfileDataRow(ByVal SourceRow As DataRow, ByVal DestRow As dsProfile.ProfileRow, ByVal blnOrganization As Boolean, Optional ByVal IndivSourceRow As DataRow = Nothing) As dsProfile.ProfileRow
		Try
			' Local tables: relations and notes are built fresh for each profile and written at
			' the end of this call. This is unlike addresses and custom fields, which build up in
			' instance tables.
			Dim mobj_RelationTable As New dsProfileRelations.ProfileRelationsDataTable()
			Dim dr_Relation As dsProfileRelations.ProfileRelationsRow = mobj_RelationTable.NewProfileRelationsRow
			Dim dr_Relation_Reciprocal As dsProfileRelations.ProfileRelationsRow = mobj_RelationTable.NewProfileRelationsRow
			Dim drRel_Parent As dsProfileRelations.ProfileRelationsRow = mobj_RelationTable.NewProfileRelationsRow
			Dim drRel_Sub As dsProfileRelations.ProfileRelationsRow = mobj_RelationTable.NewProfileRelationsRow
			Dim mobj_ProfileNotesTable As New dsProfileNotes.ProfileNotesDataTable()

			DestRow.OrgInd = blnOrganization
			If DestRow.OrgInd Then
				' If Organization
				AddMessage("ORGPK " + SourceRow("org_pk").ToString.Trim)
				' Organization profiles keep the source primary key as ProfileId. Later steps such
				' as contacts, listings, billing and invoices rely on this, because they write
				' org_pk directly as the profile ID.
				DestRow.ProfileId = SourceRow("org_pk")
				DestRow.OrgName = SourceRow("org_name").ToString.Trim
				DestRow.ReportName = DestRow.OrgName
				DestRow.ASF = SourceRow("org_sortname").ToString.Trim
				DestRow.UC1 = SourceRow("org_number").ToString.Trim
				' The organization number is stored both in UC1 and as custom field 1 for this
				' profile.
				AddProfileCustomFields(DestRow.ProfileId, SourceRow("org_number").ToString.Trim, 1)
				DestRow.DBA = SourceRow("org_dba").ToString.Trim
				' The sales representative's user key becomes both SoldBy and AssignedTo, with 0
				' when it is null.
				DestRow.SoldBy = ConversionGateway.IFNull(SourceRow("org_repusrfk"), 0)
				DestRow.AssignedTo = DestRow.SoldBy

				' Billing is written now, keyed on the org_pk profile ID. It is marked inactive
				' for non-members because DestRow.Member was set by AddProfiles before this call.
				AddBilling(DestRow.ProfileId, SourceRow("org_joined"), DestRow.Member)
				' Organizations set to pay by bank draft get the "Auto Debit" affiliation.
				If ConversionGateway.IFNull(SourceRow("org_bankdrafts"), "").ToString.Trim = "Y" Then
					Me.AddAffPro(DestRow.ProfileId, "Auto Debit", 0)
				End If

				' Code to grab main address (mailing)

				Dim ads1 As New DataTable
				' Takes address rows of type 'A' belonging to this organization, with the city
				' name and state code joined in. Only the first row returned is used.
				mobj_SourceDataAdapter.SelectCommand.CommandText = "select mmaddad1.*, mmcty.cty_name as city, mmspr.spr_code from mmaddad1 left outer join mmcty on mmaddad1.ad1_ctyfk = mmcty.cty_pk left outer join mmspr ON mmspr.spr_pk = mmcty.cty_sprfk where alltrim(ad1_table) = 'MMORG' and mmaddad1.ad1_ad1type = 'A' and ad1_parfk = " & CLng(SourceRow("org_pk"))
				mobj_SourceDataAdapter.Fill(ads1)

				If ads1.Rows.Count > 0 Then
					Dim ads1Row As DataRow = ads1.Rows(0)
					If ads1Row("ad1_address2").ToString.Trim <> "" And (ads1Row("ad1_address1").ToString.ToUpper.StartsWith("PO") Or ads1Row("ad1_address1").ToString.ToUpper.StartsWith("P.O.")) Then
						' create the address record for mailing
						DestRow.Address1 = ads1Row("ad1_address2").ToString.Trim
						DestRow.Address2 = ""
						Dim destAddRow As dsProfileAddress.ProfileAddressRow = mobj_DestTable_ProfileAddress.NewProfileAddressRow
						destAddRow.ProfileID = DestRow.ProfileId
						destAddRow.AddressType = "Mailing"
						' Address type ID 2 is Mailing, the same ID MapAddress uses for Mailing.
						destAddRow.AddressTypeID = 2
						destAddRow.Address1 = ads1Row("ad1_address1").ToString.Trim
						destAddRow.Address2 = ""
						destAddRow.City = ads1Row("city").ToString.Trim
						destAddRow.State = ads1Row("spr_code").ToString.Trim
						' Zip takes the first five characters. ZipExt takes everything from index
						' 6, which skips a separator at index 5. "12345-6789" gives "12345" and
						' "6789", "123456" gives "12345" and "", and anything shorter than five
						' characters leaves both blank.
						If Len(ads1Row("ad1_postalcode").ToString.Trim) >= 5 Then
							destAddRow.Zip = ads1Row("ad1_postalcode").ToString.Trim.Substring(0, 5)
							If Len(ads1Row("ad1_postalcode").ToString.Trim) > 6 Then
								destAddRow.ZipExt = ads1Row("ad1_postalcode").ToString.Trim.Substring(6)
							Else
								destAddRow.ZipExt = ""
							End If
						Else
							destAddRow.Zip = ""
							destAddRow.ZipExt = ""
						End If
						destAddRow.Country = ""
						destAddRow.County = ""
						destAddRow.DateChanged = Date.Now
						destAddRow.DateCreated = Date.Now
						destAddRow.Descr = ""
						' 1/1/1900 fills both dates, the same value used elsewhere in this class
						' for an unset date.
						destAddRow.EndDate = "1/1/1900"
						destAddRow.ProfileDefault = False
						destAddRow.StartDate = "1/1/1900"
						mobj_DestTable_ProfileAddress.Rows.Add(destAddRow)
						' Now add the mailing address to the arraylist of addresses for checking in the mapaddress function so we don't have duplicate entries
						marl_Address.Add(destAddRow.Address1.ToUpper + destAddRow.ProfileID.ToString())
					Else
						DestRow.Address1 = ads1Row("ad1_address1").ToString.Trim
						If ads1Row("ad1_address2").ToString.ToUpper.StartsWith("PO") Or ads1Row("ad1_address2").ToString.ToUpper.StartsWith("P.O.") Then
							DestRow.Address2 = ""
							' create the address record for mailing
							Dim destAddRow As dsProfileAddress.ProfileAddressRow = mobj_DestTable_ProfileAddress.NewProfileAddressRow
							destAddRow.ProfileID = DestRow.ProfileId
							destAddRow.AddressType = "Mailing"
							destAddRow.AddressTypeID = 2
							destAddRow.Address1 = ads1Row("ad1_address2").ToString.Trim
							destAddRow.Address2 = ""
							destAddRow.City = ads1Row("city").ToString.Trim
							destAddRow.State = ads1Row("spr_code").ToString.Trim
							If Len(ads1Row("ad1_postalcode").ToString.Trim) >= 5 Then
								destAddRow.Zip = ads1Row("ad1_postalcode").ToString.Trim.Substring(0, 5)
								If Len(ads1Row("ad1_postalcode").ToString.Trim) > 6 Then
									destAddRow.ZipExt = ads1Row("ad1_postalcode").ToString.Trim.Substring(6)
								Else
									destAddRow.ZipExt = ""
								End If
							Else
								destAddRow.Zip = ""
								destAddRow.ZipExt = ""
							End If

							destAddRow.Country = ""
							destAddRow.County = ""
							destAddRow.DateChanged = Date.Now
							destAddRow.DateCreated = Date.Now
							destAddRow.Descr = ""
							destAddRow.EndDate = "1/1/1900"
							destAddRow.ProfileDefault = False
							destAddRow.StartDate = "1/1/1900"
							mobj_DestTable_ProfileAddress.Rows.Add(destAddRow)
							' Now add the mailing address to the arraylist of addresses for checking in the mapaddress function so we don't have duplicate entries
							marl_Address.Add(destAddRow.Address1.ToUpper + destAddRow.ProfileID.ToString())
						Else
							DestRow.Address2 = ads1Row("ad1_address2").ToString.Trim
						End If
					End If

					' City, state and zip come from the same first address row whichever branch
					' ran above.
					DestRow.City = ads1Row("city").ToString.Trim
					DestRow.State = ads1Row("spr_code").ToString.Trim
					' A null postal code leaves the profile's Zip and ZipExt untouched. The
					' Mailing rows above instead treat null as an empty string and set both to "".
					If Not IsDBNull(ads1Row("ad1_postalcode")) Then
						If Len(ads1Row("ad1_postalcode").ToString.Trim) >= 5 Then
							DestRow.Zip = ads1Row("ad1_postalcode").ToString.Trim.Substring(0, 5)
							If Len(ads1Row("ad1_postalcode").ToString.Trim) > 6 Then
								DestRow.ZipExt = ads1Row("ad1_postalcode").ToString.Trim.Substring(6)
							Else
								DestRow.ZipExt = ""
							End If
						Else
							DestRow.Zip = ""
							DestRow.ZipExt = ""
						End If
					End If
					marl_Address.Add(DestRow.Address1.ToUpper + DestRow.ProfileId.ToString())
				End If

				' call function to add first mailing address if one exists
				Me.MapAddress("Mailing", SourceRow("org_pk"), DestRow.ProfileId, "C")
				' call function to add first billing address if one exists
				Me.MapAddress("Billing", SourceRow("org_pk"), DestRow.ProfileId, "B")

				Dim ads2 As New DataTable
				' Phone, fax, website and email come from the first contact-details row of type
				' 'A' for this organization.
				mobj_SourceDataAdapter.SelectCommand.CommandText = "select mmaddad2.* from mmaddad2 where ALLTRIM(ad2_table) = " & Chr(34) & "MMORG" & Chr(34) & " and ad2_parfk = " & CLng(SourceRow("Org_pk")) & " and mmaddad2.ad2_ad2type = " & Chr(34) & "A" & Chr(34)
				mobj_SourceDataAdapter.Fill(ads2)
				If ads2.Rows.Count > 0 Then
					Dim ads2Row As DataRow = ads2.Rows(0)
					DestRow.WorkPhone = ads2Row("ad2_phone1").ToString.Trim
					DestRow.Ext = ads2Row("ad2_phone1ext").ToString.Trim
					DestRow.Fax = ads2Row("ad2_fax").ToString.Trim
					DestRow.Website = ads2Row("ad2_url").ToString.Trim
					DestRow.Email = ads2Row("ad2_email").ToString.Trim
					' The toll number is put in HomePhone and the cellular number in CellPhone,
					' each only when longer than five characters, so short filler values are
					' dropped.
					If Len(ads2Row("ad2_toll").ToString.Trim) > 5 Then
						DestRow.HomePhone = ads2Row("ad2_toll").ToString.Trim
					End If
					If Len(ads2Row("ad2_cellular").ToString.Trim) > 5 Then
						DestRow.CellPhone = ads2Row("ad2_cellular").ToString.Trim
					End If
					' Maps the preferred-contact key: 1 is Standard Mail, 2 is Fax, 3 is E-Mail,
					' and any other value gives an empty string.
					Select Case ads2Row("ad2_pmcfk").ToString.Trim
						Case "1"
							DestRow.PreferedContact = "Standard Mail"
						Case "2"
							DestRow.PreferedContact = "Fax"
						Case "3"
							DestRow.PreferedContact = "E-Mail"
						Case Else
							DestRow.PreferedContact = ""
					End Select
					' Key 4 sets NoFax, and any other value clears it.
					Select Case ads2Row("ad2_fwnfk").ToString.Trim
						Case "4"
							DestRow.NoFax = True
						Case Else
							DestRow.NoFax = False
					End Select
					' The inactive date is taken only when a contact-details row was found,
					' because this check sits inside that branch.
					If Me.ConversionGateway.IsValidDate(SourceRow("org_inactive")) Then
						DestRow.DateInactive = SourceRow("org_inactive")
					End If
				End If
				'you can store other fields in the above table

				If SourceRow("org_comments").ToString.Trim <> "" Then
					' Organization comments become one profile note, written with the relations at
					' the end of this call.
					Dim drProfileNotes As dsProfileNotes.ProfileNotesRow = mobj_ProfileNotesTable.NewProfileNotesRow
					drProfileNotes.ProfileID = DestRow.ProfileId
					drProfileNotes.Notes = SourceRow("org_comments").ToString.Trim
					mobj_ProfileNotesTable.Rows.Add(drProfileNotes)
				End If


				' Members get a Member row, dated from org_joined when it is a valid date and
				' otherwise from now. Members and non-members alike get a Join activity (type 1)
				' when org_joined is valid.
				If DestRow.Member Then

					' Add Member record for this Organization

					Dim MemberSource As String = ""
					If Me.ConversionGateway.IsValidDate(SourceRow("org_joined")) Then
						' MemberSource is always empty here. The join date is passed as a string,
						' so AddMember's length and date checks apply to its text form.
						Me.AddMember(DestRow, CDate(SourceRow("org_joined")).ToString, MemberSource)
						Me.AddMemberActivity(DestRow.ProfileId, "Join", 1, SourceRow("org_joined"))
					Else
						Me.AddMember(DestRow, CStr(Date.Now), MemberSource)
					End If
				Else

					' Add Inactive activity to profile
					If Me.ConversionGateway.IsValidDate(SourceRow("org_joined")) Then
						Me.AddMemberActivity(DestRow.ProfileId, "Join", 1, SourceRow("org_joined"))
					End If
				End If
				' A move date after 1/1/1900 adds a Drop activity (type 3) dated on that move.
				If Me.ConversionGateway.IsValidDate(SourceRow("org_moved")) AndAlso SourceRow("org_moved") > CDate("1/1/1900") Then
					Me.AddMemberActivity(DestRow.ProfileId, "Drop", 3, SourceRow("org_moved"))
				End If

				' Full-time count takes org_empfull when positive and falls back to org_emptotal.
				' For example empfull 0 and emptotal 8 give 8. Part-time always comes from
				' org_emppart.
				If CInt(SourceRow("org_empfull").ToString.Trim) > 0 Then
					DestRow.EmployeesFT = CInt(SourceRow("org_empfull").ToString.Trim)
				Else
					DestRow.EmployeesFT = CInt(SourceRow("org_emptotal").ToString.Trim)
				End If

				DestRow.EmployeesPT = CInt(SourceRow("org_emppart").ToString.Trim)

			Else

				'Individual

				DestRow.ProfileId = mint_ProfileAutoNumber
				' The individual branch takes mint_ProfileAutoNumber as ProfileId, the same number
				' AddCommitteeMember already used and the relation code below uses. The counter
				' advances only at the end of this function.
				DestRow.Prefix = IndivSourceRow("con_prefix").ToString.Trim
				DestRow.FirstName = IndivSourceRow("con_firstname").ToString.Trim
				DestRow.Mi = IndivSourceRow("con_Initial").ToString.Trim
				DestRow.LastName = IndivSourceRow("con_lastname").ToString.Trim
				DestRow.Suffix = IndivSourceRow("con_suffix").ToString.Trim
				' Joins name parts, with the middle initial padded by a space on each side. Prefix
				' "Dr", first "Ann", initial "B", last "Lee", suffix "Jr" gives "Dr Ann  B Lee,
				' Jr", keeping the double space, because Trim only strips the ends.
				DestRow.ReportName = (IIf(DestRow.Prefix <> "", DestRow.Prefix + " ", "") & DestRow.FirstName & " " & IIf(DestRow.Mi <> "", " " + DestRow.Mi + " ", "") & DestRow.LastName & IIf(DestRow.Suffix <> "", ", " + DestRow.Suffix, "")).ToString.Trim
				' The sort name is "Last, First", for example "Lee, Ann".
				DestRow.ASF = DestRow.LastName + ", " + DestRow.FirstName
				DestRow.SalFormal = IndivSourceRow("con_formalsalutation").ToString.Trim
				DestRow.SalInformal = IndivSourceRow("con_salutation").ToString.Trim
				' The title is cut to its first 50 characters. The same value is copied into the
				' employer relation's Title further down.
				DestRow.Title = Left(IndivSourceRow("con_title").ToString.Trim, 50)
				DestRow.UC1 = IndivSourceRow("con_pk").ToString.Trim

				' Records contact key to profile ID for AddEventSignUpHistory. A second contact
				' row with the same con_pk would make Hashtable.Add throw.
				mhst_IND.Add(IndivSourceRow("con_pk").ToString.Trim, DestRow.ProfileId)

				If Me.ConversionGateway.IsValidDate(IndivSourceRow("con_birthday").ToString.Trim) Then
					DestRow.BirthDate = IndivSourceRow("con_birthday").ToString.Trim
				End If

				' Mailing-list memberships become affiliations of type 7 and program memberships
				' affiliations of type 0, both through AddAffPro's duplicate checks.
				Me.AddAffFromMMMAL(DestRow.ProfileId, IndivSourceRow("con_pk"))
				Me.AddAffFromMMPRG(DestRow.ProfileId, IndivSourceRow("con_pk"))

				Dim ads1 As New DataTable
				' Individuals take the first type 'A' address as is, with no PO box split and no
				' entry in marl_Address.
				mobj_SourceDataAdapter.SelectCommand.CommandText = "select mmaddad1.*, mmcty.cty_name as city, mmspr.spr_code from mmaddad1 left outer join mmcty on ad1_ctyfk = mmcty.cty_pk left outer join mmspr on mmcty.cty_sprfk = mmspr.spr_pk where ad1_table = " & Chr(34) & "MMCON" & Chr(34) & " and ad1_ad1type = " & Chr(34) & "A" & Chr(34) & " and ad1_parfk = " & CLng(IndivSourceRow("con_pk"))
				mobj_SourceDataAdapter.Fill(ads1)
				If ads1.Rows.Count > 0 Then
					Dim ads1Row As DataRow = ads1.Rows(0)
					DestRow.Address1 = ads1Row("ad1_address1").ToString.Trim
					DestRow.Address2 = ads1Row("ad1_address2").ToString.Trim
					DestRow.City = ads1Row("city").ToString.Trim
					DestRow.State = ads1Row("spr_code").ToString.Trim
					If Len(ads1Row("ad1_postalcode").ToString.Trim) >= 5 Then
						DestRow.Zip = ads1Row("ad1_postalcode").ToString.Trim.Substring(0, 5)
						If Len(ads1Row("ad1_postalcode").ToString.Trim) > 6 Then
							DestRow.ZipExt = ads1Row("ad1_postalcode").ToString.Trim.Substring(6)
						Else
							DestRow.ZipExt = ""
						End If
					Else
						DestRow.Zip = ""
						DestRow.ZipExt = ""
					End If
				End If
				Dim ads2 As New DataTable
				mobj_SourceDataAdapter.SelectCommand.CommandText = "select mmaddad2.* from mmaddad2 where ALLTRIM(ad2_table) = " & Chr(34) & "MMCON" & Chr(34) & " and ad2_parfk = " & CLng(IndivSourceRow("con_pk")) & " and mmaddad2.ad2_ad2type = " & Chr(34) & "A" & Chr(34)
				mobj_SourceDataAdapter.Fill(ads2)
				If ads2.Rows.Count > 0 Then
					Dim ads2Row As DataRow = ads2.Rows(0)
					DestRow.WorkPhone = ads2Row("ad2_phone1").ToString.Trim
					DestRow.Ext = ads2Row("ad2_phone1ext").ToString.Trim
					DestRow.Fax = ads2Row("ad2_fax").ToString.Trim
					DestRow.Website = ads2Row("ad2_url").ToString.Trim
					DestRow.Email = ads2Row("ad2_email").ToString.Trim
					If Len(ads2Row("ad2_toll").ToString.Trim) > 5 Then
						DestRow.HomePhone = ads2Row("ad2_toll").ToString.Trim
					End If
					If Len(ads2Row("ad2_cellular").ToString.Trim) > 5 Then
						DestRow.CellPhone = ads2Row("ad2_cellular").ToString.Trim
					End If
				End If

				'Track these LANROVIO specific items with internal affiliations (to distinguish from AffPro created from CommiteeMember)
				If IndivSourceRow("con_maindues").ToString.Trim.ToUpper = "Y" Then
					' Each contact flag set to 'Y' links the individual to a fixed-name
					' affiliation of type 0. AddAffPro creates the affiliation code the first time
					' it is seen.
					Me.AddAffPro(DestRow.ProfileId, "Dues Contact", 0)
				End If
				If IndivSourceRow("con_mainadv").ToString.Trim.ToUpper = "Y" Then
					Me.AddAffPro(DestRow.ProfileId, "Advertising Contact", 0)
				End If
				If IndivSourceRow("con_mainevent").ToString.Trim.ToUpper = "Y" Then
					Me.AddAffPro(DestRow.ProfileId, "Events Contact", 0)
				End If
				If IndivSourceRow("con_mainbenefit").ToString.Trim.ToUpper = "Y" Then
					Me.AddAffPro(DestRow.ProfileId, "Benefits Contact", 0)
				End If
				If IndivSourceRow("con_rolstateml").ToString.Trim.ToUpper = "Y" Then
					Me.AddAffPro(DestRow.ProfileId, "Receives Referral Stats", 0)
				End If
				If IndivSourceRow("con_volorgeml").ToString.Trim.ToUpper = "Y" Then
					Me.AddAffPro(DestRow.ProfileId, "Receives Organization Verification", 0)
				End If
				If IndivSourceRow("con_volconeml").ToString.Trim.ToUpper = "Y" Then
					Me.AddAffPro(DestRow.ProfileId, "Receives Contact Verification", 0)
				End If
				If IndivSourceRow("con_vollisteml").ToString.Trim.ToUpper = "Y" Then
					Me.AddAffPro(DestRow.ProfileId, "Receives Listing Verification", 0)
				End If
				If IndivSourceRow("con_inetadmin").ToString.Trim.ToUpper = "Y" Then
					Me.AddAffPro(DestRow.ProfileId, "Internet Admin", 0)
				End If
				If IndivSourceRow("con_inetaccess").ToString.Trim.ToUpper = "Y" Then
					Me.AddAffPro(DestRow.ProfileId, "Internet Access", 0)
				End If

			End If

			' Work is the default phone for every profile. The created and changed dates record
			' the conversion time, not any date from the source.
			DestRow.PhoneDefault = "Work"
			DestRow.DateCreated = Date.Now
			DestRow.DateChanged = Date.Now

			' Individuals are linked to their organization with a pair of rows. The organization
			' to the person is Employer/Employee (types 1 and 2), and the reciprocal row swaps the
			' profile IDs, types and labels.
			If Not DestRow.OrgInd And Not IndivSourceRow Is Nothing Then

				dr_Relation.ProfileID = SourceRow("org_pk")
				' RelProfileID uses the counter, which still equals this individual's ProfileId
				' because the increment happens at the end of the function.
				dr_Relation.RelProfileID = mint_ProfileAutoNumber
				dr_Relation.RelationTypeID = 1
				dr_Relation.RelationType = "Employer"
				dr_Relation.InvRelationType = "Employee"
				dr_Relation.InvRelationTypeID = 2
				dr_Relation.DateChanged = Date.Now
				dr_Relation.DateCreated = Date.Now
				dr_Relation.Title = DestRow.Title
				' Only the first contact flagged con_main = 'Y' for an organization becomes
				' MainContact. Later 'Y' contacts leave MainContact at its default, and other
				' contacts get False explicitly.
				If IndivSourceRow("con_main").ToString.Trim.ToUpper = "Y" Then
					If mbol_FirstMainContact Then
						dr_Relation.MainContact = True
						mbol_FirstMainContact = False
					End If
				Else
					dr_Relation.MainContact = False
				End If
				' ReceivesCommunication follows con_mailstatus. Only 'Y' turns it on, and it is
				' set only on the employer-side row, not on the reciprocal.
				If IndivSourceRow("con_mailstatus").ToString.Trim.ToUpper = "Y" Then
					dr_Relation.ReceivesCommunication = True
				Else
					dr_Relation.ReceivesCommunication = False
				End If
				mobj_RelationTable.Rows.Add(dr_Relation)

				dr_Relation_Reciprocal.ProfileID = dr_Relation.RelProfileID
				dr_Relation_Reciprocal.RelProfileID = dr_Relation.ProfileID
				dr_Relation_Reciprocal.RelationTypeID = dr_Relation.InvRelationTypeID
				dr_Relation_Reciprocal.InvRelationTypeID = dr_Relation.RelationTypeID
				dr_Relation_Reciprocal.RelationType = dr_Relation.InvRelationType
				dr_Relation_Reciprocal.InvRelationType = dr_Relation.RelationType
				dr_Relation_Reciprocal.DateChanged = Date.Now
				dr_Relation_Reciprocal.DateCreated = Date.Now
				mobj_RelationTable.Rows.Add(dr_Relation_Reciprocal)
			End If

			If blnOrganization Then

				' Add any parent/sub relationships

				Dim intparorgfk As Integer = CInt(Me.ConversionGateway.IFNull(SourceRow("org_parorgfk"), 0))
				If intparorgfk > 0 Then
					' Add child parent relationship

					drRel_Parent.ProfileID = intparorgfk
					drRel_Parent.RelProfileID = SourceRow("org_pk")
					drRel_Parent.RelationTypeID = 5
					drRel_Parent.RelationType = "Parent"
					drRel_Parent.InvRelationTypeID = 6
					drRel_Parent.InvRelationType = "Subsidiary"
					drRel_Parent.ReceivesCommunication = True
					mobj_RelationTable.Rows.Add(drRel_Parent)

					drRel_Sub.ProfileID = drRel_Parent.RelProfileID
					drRel_Sub.RelProfileID = drRel_Parent.ProfileID
					drRel_Sub.RelationTypeID = drRel_Parent.InvRelationTypeID
					drRel_Sub.InvRelationTypeID = drRel_Parent.RelationTypeID
					drRel_Sub.RelationType = drRel_Parent.InvRelationType
					drRel_Sub.InvRelationType = drRel_Parent.RelationType
					mobj_RelationTable.Rows.Add(drRel_Sub)
				End If
			End If

			' Relations are written through the gateway per profile, as soon as they are built.
			' This happens before PopulateTargetDatabase writes the profiles they point to.
			If mobj_RelationTable.Rows.Count > 0 Then
				Dim blnAddRelation As Boolean = False
				If mbol_FirstProfileRelationInsert Then
					blnAddRelation = True
				Else
					blnAddRelation = False
				End If
				ConversionGateway.PopulateProfileRelations(mobj_RelationTable, blnAddRelation, False, Nothing)
				mbol_FirstProfileRelationInsert = False
			End If
			' Notes follow the same write-now pattern as relations, with their own first-insert
			' flag.
			If mobj_ProfileNotesTable.Rows.Count > 0 Then
				Dim blnAddNotes As Boolean = False
				If mbol_FirstProfileNotesInsert Then
					blnAddNotes = True
				Else
					blnAddNotes = False
				End If
				ConversionGateway.PopulateProfileNotesTable(mobj_ProfileNotesTable, blnAddNotes, False, Nothing)
				mbol_FirstProfileNotesInsert = False
			End If

			' Only individuals consume a number. For example, with the counter at 2500 an
			' organization's two contacts become 2500 and 2501, and the next organization's first
			' contact gets 2502.
			If Not blnOrganization Then
				mint_ProfileAutoNumber = mint_ProfileAutoNumber + 1
			End If

		Catch ex As Exception
			Throw New System.Exception(ex.GetBaseException.ToString)
		End Try

		Return DestRow
	End Function
#End Region

#Region " AddRevenueItem "
	''' <summary>
	''' Converts active billing items of the organization-billing group in ascending key order. Each
	''' name is cut to 100 characters. DuesType is set when the name contains "Dues", with matching
	''' case. A catch-all item is then added and the whole table is written at once.
	''' </summary>
	Public Overridable Sub AddRevenueItem()
		Try
			mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from mmitm where itm_active = 'Y' and itm_parid = 'MMORGBIL' order by itm_pk"
			mobj_SourceDataAdapter.Fill(mobj_SourceTable_RevenueItems)
			For Each SourceRow As DataRow In mobj_SourceTable_RevenueItems.Rows
				Dim drNewRecord As DsRevenueItems.RevenueItemsRow = mobj_DestTable_RevenueItems.NewRevenueItemsRow
				Dim strItemName As String = ""
				drNewRecord.ItemNum = SourceRow("itm_pk")
				If SourceRow("itm_name").ToString.Trim.Length > 100 Then
					strItemName = Left(SourceRow("itm_name").ToString.Trim, 100)
				Else
					strItemName = SourceRow("itm_name").ToString.Trim
				End If
				drNewRecord.ItemName = strItemName
				drNewRecord.Descr = strItemName

				If SourceRow("itm_name").ToString.Trim.IndexOf("Dues") >= 0 Then
					drNewRecord.DuesType = True
				Else
					drNewRecord.DuesType = False
				End If
				drNewRecord.DateCreated = Date.Now
				drNewRecord.DateChanged = Date.Now

				'Add the item num to the arraylist to make sure we have a proper item when we try an add billing records later
				mint_MiscRevItemNum = drNewRecord.ItemNum + 1
				' Item numbers are stored as strings, and later code compares them with ToString
				' of the source key.
				marl_ItemNum.Add(drNewRecord.ItemNum.ToString)
				mobj_DestTable_RevenueItems.Rows.Add(drNewRecord)
			Next

			'Add the last misc item

			Dim drNewMiscItem As DsRevenueItems.RevenueItemsRow = mobj_DestTable_RevenueItems.NewRevenueItemsRow
			' The catch-all item is added even when no source items exist. It takes whatever
			' number mint_MiscRevItemNum holds.
			drNewMiscItem.ItemNum = mint_MiscRevItemNum
			drNewMiscItem.ItemName = "Miscellaneous Converted Transactions"
			drNewMiscItem.Descr = drNewMiscItem.ItemName
			drNewMiscItem.DuesType = False
			drNewMiscItem.DateCreated = Date.Now
			drNewMiscItem.DateChanged = Date.Now
			mobj_DestTable_RevenueItems.Rows.Add(drNewMiscItem)


			Me.ConversionGateway.PopulateRevenueItemsTable(mobj_DestTable_RevenueItems, True, True, Nothing)

		Catch ex As Exception
			Throw New System.Exception(ex.GetBaseException.ToString)
		End Try

	End Sub
#End Region

#Region " AddMember "
	''' <summary>
	''' Creates and writes one Member row per call through the gateway. MemberSince is set only when
	''' the string is not empty, parses as a date and is at least 8 characters long. For example
	''' "1/2/2003" qualifies, while "1/2/03" is 6 characters and leaves MemberSince unset.
	''' </summary>
	Public Overridable Sub AddMember(ByVal DestiRow As DataRow, ByVal MemberSinceDate As String, ByVal strMemberSource As String)
		Try
			Dim mobj_DestTable_Member As New dsMember.MemberDataTable
			Dim drMember As dsMember.MemberRow
			drMember = mobj_DestTable_Member.NewMemberRow
			drMember.ProfileID = DestiRow("ProfileID")
			If MemberSinceDate <> "" AndAlso IsDate(MemberSinceDate) And Len(MemberSinceDate) >= 8 Then
				drMember.MemberSince = MemberSinceDate
			End If
			drMember.MemberSource = strMemberSource
			drMember.DateCreated = Date.Now
			drMember.DateChanged = Date.Now
			mobj_DestTable_Member.Rows.Add(drMember)

			If mobj_DestTable_Member.Rows.Count > 0 Then
				Dim blnInsertMember As Boolean = False
				If mbol_FirstMemberInsert Then
					blnInsertMember = True
				Else
					blnInsertMember = False
				End If
				ConversionGateway.PopulateMemberTable(mobj_DestTable_Member, blnInsertMember, False, Nothing)
				mbol_FirstMemberInsert = False
			End If

		Catch ex As Exception
			Throw New System.Exception(ex.GetBaseException.ToString)
		End Try
	End Sub
#End Region

#Region " AddAffPro "
	''' <summary>
	''' Makes sure the "Member" and "All" affiliations exist, then the requested code, each added to
	''' the affiliation table once. It then links the profile to the code unless that pair was
	''' already linked. Rows wait in the instance tables until PopulateTargetDatabase writes them.
	''' </summary>
	Public Overridable Sub AddAffPro(ByVal intProfileID As Integer, ByVal strAFFCODE As String, ByVal intAffCodeTypeID As Integer)
		Try

			'First add all of our required AND currently used  standard affiliations
			If Not marl_Aff.Contains("Member") Then
				Dim drAff As dsAffiliation1.AffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
				drAff.AffCode = "Member"
				drAff.Descr = "Member Profiles"
				drAff.AffCodeTypeID = 0
				mobj_DestTable_Affiliation.Rows.Add(drAff)
				marl_Aff.Add("Member")
			End If
			If Not marl_Aff.Contains("All") Then
				Dim drAff As dsAffiliation1.AffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
				drAff.AffCode = "All"
				drAff.Descr = "All Profiles"
				drAff.AffCodeTypeID = 0
				mobj_DestTable_Affiliation.Rows.Add(drAff)
				marl_Aff.Add("All")
			End If

			' Codes are compared uppercased and trimmed, but the affiliation row keeps the
			' caller's original spelling of the first occurrence.
			If Not marl_Aff.Contains(strAFFCODE.Trim.ToUpper) Then
				Dim drAff As dsAffiliation1.AffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
				drAff.AffCode = strAFFCODE
				drAff.Descr = strAFFCODE
				drAff.AffCodeTypeID = intAffCodeTypeID
				mobj_DestTable_Affiliation.Rows.Add(drAff)
				marl_Aff.Add(strAFFCODE.Trim.ToUpper)
			End If

			' The pair key is the profile ID followed directly by the uppercased code, for example
			' 3105 and "Dues Contact" give "3105DUES CONTACT".
			If Not marl_AffPro.Contains(intProfileID & strAFFCODE.ToUpper()) Then
				marl_AffPro.Add(intProfileID & strAFFCODE.ToUpper())

				Dim drAffPro As DsAffPro.AffProRow = mobj_DestTable_AffPro.NewAffProRow
				drAffPro.AffCode = strAFFCODE
				drAffPro.ProfileID = intProfileID
				mobj_DestTable_AffPro.Rows.Add(drAffPro)
			End If
		Catch ex As Exception
			Throw New System.Exception(ex.GetBaseException.ToString)
		End Try
	End Sub
#End Region

#Region " AddListingCategory "
	''' <summary>
	''' Copies every category with a non-blank name, keeping the source key as CategoryID. The table
	''' is written in one call with four flags, and the listings converted next refer to these IDs.
	''' </summary>
	Public Overridable Sub AddListingCategory()
		mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from mmorgcat"
		mobj_SourceDataAdapter.Fill(mobj_SourceTable_ListingCategory)
		For Each SourceRow As DataRow In mobj_SourceTable_ListingCategory.Rows
			If SourceRow("oct_name").ToString.Trim <> "" Then
				Dim drNewRecord As dsListingCategory.ListingCategoryRow = mobj_DestTable_ListingCategory.NewListingCategoryRow

				drNewRecord.CategoryID = SourceRow("oct_pk")
				drNewRecord.Category = SourceRow("oct_name").ToString.Trim
				drNewRecord.DateChanged = Date.Now
				drNewRecord.DateCreated = Date.Now
				drNewRecord.ChangedBy = "wc conversion from lanrovio"
				mobj_DestTable_ListingCategory.Rows.Add(drNewRecord)
			End If
		Next

		Me.ConversionGateway.PopulateListingCategoryTable(mobj_DestTable_ListingCategory, True, True, True, Nothing)

		AddMessage("Listing Categories Created")

	End Sub
#End Region

#Region " AddListing "
	''' <summary>
	''' Creates one listing per source category link with a positive organization key, ordered by
	''' link key. Each listing's description is the organization's first non-empty publication
	''' comment. Listings use org_pk as ProfileID, so rows for organizations that never become
	''' profiles are deleted later.
	''' </summary>
	Public Overridable Sub AddListing()
		Try
			mobj_SourceDataAdapter.SelectCommand.CommandText = "select mmocatls.* from mmocatls where mmocatls.ocl_orgfk > 0 order by mmocatls.ocl_pk"
			mobj_SourceDataAdapter.Fill(mobj_SourceTable_Listing)
			Dim iLastOrg As Integer = 0
			For Each SourceRow As DataRow In mobj_SourceTable_Listing.Rows
				Dim dtPubLin As New DataTable()
				Dim strListingDescr As String = ""
				' The comment is cast to memo so it is read as full text. Because of TOP 1, the
				' loop below sees at most one row. With no match the description stays empty.
				mobj_SourceDataAdapter.SelectCommand.CommandText = "select top 1 cast(mmpublin.pul_comments as memo) as pul_comments from mmpublin where len(pul_comments) > 0 and mmpublin.pul_orgfk = " & CLng(SourceRow("ocl_orgfk")) & " order by pul_orgfk"
				mobj_SourceDataAdapter.Fill(dtPubLin)
				For Each PubLinSourceRow As DataRow In dtPubLin.Rows
					strListingDescr = PubLinSourceRow("pul_comments").ToString.Trim
				Next
				' A row is skipped only when its link key equals the previous row's link key.
				' Since rows are ordered by that key, this drops back-to-back duplicates only.
				If SourceRow("ocl_pk") <> iLastOrg Then
					Dim drNewRecord As dsListing.ListingRow = mobj_DestTable_Listing.NewListingRow
					drNewRecord.ProfileID = SourceRow("ocl_orgfk")
					drNewRecord.CategoryID = SourceRow("ocl_octfk")
					drNewRecord.Descr = strListingDescr
					drNewRecord.Active = True
					drNewRecord.Expires = False
					drNewRecord.WebListing = True
					drNewRecord.PrintListing = True
					' Every converted listing is active, never expires, is shown on the web and in
					' print, and gets the prefix "ZZ".
					drNewRecord.ListingPrefix = "ZZ"

					' Only a link marked 'Y' becomes the primary listing.
					If SourceRow("ocl_main").ToString.Trim.ToUpper = "Y" Then
						drNewRecord.PrimaryListing = True
					Else
						drNewRecord.PrimaryListing = False
					End If

					drNewRecord.DefaultAppearance = True
					drNewRecord.OverrideProfileSettings = False
					drNewRecord.OverrideSystemPreferences = False
					drNewRecord.DateCreated = Date.Now
					drNewRecord.DateChanged = Date.Now
					drNewRecord.ChangedBy = "wc conversion from lanrovio"
					mobj_DestTable_Listing.Rows.Add(drNewRecord)
				End If
				iLastOrg = SourceRow("ocl_pk")
			Next

			Me.ConversionGateway.PopulateListingTable(mobj_DestTable_Listing, True, False, Nothing)

			AddMessage("Listings Created")
		Catch ex As Exception
			Throw New System.Exception(ex.GetBaseException.ToString)
		End Try
	End Sub
#End Region

#Region " AddCommittee "
	''' <summary>
	''' Converts committees that have a key, using the name cut to 254 characters as the affiliation
	''' code (type 4). A committee is added only when its code is new to marl_Aff, so a second
	''' committee whose name matches an earlier one, ignoring case, is dropped along with its
	''' affiliation.
	''' </summary>
	Public Overridable Sub AddCommittee()
		Try
			mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from mmcom"
			mobj_SourceDataAdapter.Fill(mobj_SourceTable_Committee)
			For Each SourceRow_Committee As DataRow In mobj_SourceTable_Committee.Rows
				If Not IsDBNull(SourceRow_Committee("com_pk")) Then
					Dim drNewRecord As DsCommittee.CommitteeRow = mobj_DestTable_Committee.NewCommitteeRow
					drNewRecord.CommitteeID = SourceRow_Committee("com_pk")
					drNewRecord.Name = SourceRow_Committee("com_name")
					If Len(SourceRow_Committee("Com_NAME")) > 254 Then
						drNewRecord.AffCode = Left(SourceRow_Committee("com_name"), 254).ToString.Trim
					Else
						drNewRecord.AffCode = SourceRow_Committee("com_name").ToString.Trim
					End If
					' Active and OnGoing are set only for active committees. Others keep the row
					' defaults.
					If SourceRow_Committee("com_active").ToString.Trim = "Y" Then
						drNewRecord.Active = True
						drNewRecord.OnGoing = True
					End If
					drNewRecord.DateChanged = Date.Now
					drNewRecord.DateCreated = Date.Now
					drNewRecord.ChangedBy = "wc conversion from lanrovio"
					' CheckDate supplies 1/1/1900 when the begin date is unusable.
					drNewRecord.StartDate = Me.ConversionGateway.CheckDate(SourceRow_Committee("com_begin"), CDate("1/1/1900"))
					drNewRecord.EndDate = "1/1/1900"
					drNewRecord.Notes = SourceRow_Committee("com_comments")

					If Not marl_Aff.Contains(drNewRecord.AffCode.ToUpper) Then
						Dim drAff As dsAffiliation1.AffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
						drAff.AffCode = drNewRecord.AffCode
						drAff.Descr = drAff.AffCode
						drAff.AffCodeTypeID = 4
						mobj_DestTable_Affiliation.Rows.Add(drAff)
						mobj_DestTable_Committee.Rows.Add(drNewRecord)
						marl_Aff.Add(drNewRecord.AffCode.ToUpper)
					End If
				End If
			Next

			Me.ConversionGateway.PopulateCommitteeTable(Me.mobj_DestTable_Committee, True, True, Nothing)

		Catch ex As Exception
			Throw New System.Exception(ex.GetBaseException.ToString)
		End Try
	End Sub
#End Region

#Region " AddCommitteeMember "
	''' <summary>
	''' Converts every committee position held by one source contact. It adds rows keyed to the
	''' individual's and organization's profile IDs, with the title looked up from the position
	''' table. Active positions also link the person to the committee's affiliation code. These rows
	''' are written together in PopulateTargetDatabase.
	''' </summary>
	Public Overridable Sub AddCommitteeMember(ByVal intConPK As Integer, ByVal intOrgProfileID As Integer, ByVal intIndProfileID As Integer)
		Try
			Dim dtPositions As New DataTable()
			mobj_SourceDataAdapter.SelectCommand.CommandText = "select mmcomlin.*, mmcom.com_pk, mmcom.com_name, mmcom.com_begin, (select mmcompos.cmp_name from mmcompos where mmcompos.cmp_pk = mmcomlin.col_cmpfk) as title from mmcomlin, mmcom where mmcomlin.col_comfk = mmcom.com_pk and col_confk = " + CStr(intConPK)
			dtPositions.Clear()
			mobj_SourceDataAdapter.Fill(dtPositions)
			For Each SourceRow_CommitteeMember As DataRow In dtPositions.Rows
				If Not IsDBNull(SourceRow_CommitteeMember("com_pk")) Then
					Dim drNewRecord As DsCommitteeMember.CommitteeMemberRow = mobj_DestTable_CommitteeMember.NewCommitteeMemberRow
					drNewRecord.CommitteeMemberID = mint_CommitteeMemberID
					drNewRecord.CommitteeID = SourceRow_CommitteeMember("com_pk")
					drNewRecord.ProfileID = intIndProfileID
					drNewRecord.OrgProfileID = intOrgProfileID
					drNewRecord.Title = Me.ConversionGateway.IFNull(SourceRow_CommitteeMember("title"), "").ToString.Trim
					drNewRecord.DateChanged = Date.Now
					drNewRecord.DateCreated = Date.Now
					drNewRecord.ChangedBy = "wc conversion from lanrovio"
					' MemberSince uses the committee's begin date when its Len is exactly 8, it
					' parses as a date and it is after 1/1/1900. A date on or before 1900 leaves
					' it unset. Any other length, or a value that is not a date, gives now.
					If Len(SourceRow_CommitteeMember("com_begin")) = 8 Then
						If IsDate(SourceRow_CommitteeMember("com_begin")) Then
							If CDate(SourceRow_CommitteeMember("com_begin")) > CDate("01/01/1900") Then
								drNewRecord.MemberSince = SourceRow_CommitteeMember("com_begin")
							End If
						Else
							drNewRecord.MemberSince = Date.Now
						End If
					Else
						drNewRecord.MemberSince = Date.Now
					End If
					' An end date passing the same three checks sets both DateInactive and
					' TermExpires. Otherwise neither is set.
					If Len(SourceRow_CommitteeMember("col_termend")) = 8 Then
						If IsDate(SourceRow_CommitteeMember("col_termend")) Then
							If CDate(SourceRow_CommitteeMember("col_termend")) > CDate("01/01/1900") Then
								drNewRecord.DateInactive = SourceRow_CommitteeMember("col_termend")
								drNewRecord.TermExpires = SourceRow_CommitteeMember("col_termend")
							End If
						End If
					End If

					If SourceRow_CommitteeMember("col_active").ToString.Trim.ToUpper = "Y" Then
						drNewRecord.Active = True
						' Active memberships add an AffPro row directly, not through AddAffPro, so
						' it is not recorded in marl_AffPro and is not checked for duplicates. The
						' code is cut to 254 characters, matching how AddCommittee built the
						' affiliation code.
						Dim drNewAffPro As DsAffPro.AffProRow = mobj_DestTable_AffPro.NewAffProRow
						If Len(SourceRow_CommitteeMember("com_name").ToString.Trim) > 254 Then
							drNewAffPro.AffCode = Left(SourceRow_CommitteeMember("com_name").ToString.Trim, 254)
						Else
							drNewAffPro.AffCode = SourceRow_CommitteeMember("com_name").ToString.Trim
						End If
						drNewAffPro.ProfileID = intIndProfileID
						mobj_DestTable_AffPro.Rows.Add(drNewAffPro)
					Else
						drNewRecord.Active = False
					End If
					mobj_DestTable_CommitteeMember.Rows.Add(drNewRecord)
					mint_CommitteeMemberID = mint_CommitteeMemberID + 1
				End If
			Next

		Catch ex As Exception
			Throw New System.Exception(ex.GetBaseException.ToString)
		End Try
	End Sub
#End Region

#Region " AddMemberActivity "
	''' <summary>
	''' Queues one activity row, with its description equal to the activity type. Nothing is written
	''' here, because the whole table goes out in PopulateTargetDatabase.
	''' </summary>
	Public Overridable Sub AddMemberActivity(ByVal intProfileID As Integer, ByVal strActivityType As String, ByVal intActivityTypeID As Integer, ByVal dteActivityDate As Date)

		Dim drMemberActivies As dsMemberActivity.MemberActivityRow = mobj_DestTable_MemberActivity.NewMemberActivityRow
		drMemberActivies.ProfileID = intProfileID
		drMemberActivies.ActivityTypeID = intActivityTypeID
		drMemberActivies.ActivityType = strActivityType
		drMemberActivies.ActivityDate = dteActivityDate
		drMemberActivies.Descr = drMemberActivies.ActivityType
		drMemberActivies.DateChanged = Date.Now
		drMemberActivies.DateCreated = Date.Now
		drMemberActivies.ChangedBy = "wc conversion from lanrovio"

		mobj_DestTable_MemberActivity.Rows.Add(drMemberActivies)

	End Sub
#End Region

#Region " AddBilling "
	''' <summary>
	''' Reads the organization's most recent active next-bill line for item key 0, joined to item,
	''' header and billing cycle. Each returned row is turned into a recurring billing row for the
	''' profile, and the rows are written through the gateway once per organization.
	''' </summary>
	Public Overridable Sub AddBilling(ByVal intProfileID As Integer, ByVal dteJoined As Date, ByVal bolMember As Boolean)
		Dim dtSource As New DataTable()
		Dim dtDestination As New dsBilling.BillingDataTable()
		Try

			' Created a new table object for the Next bill and next bill start and end dates
			mobj_SourceDataAdapter.SelectCommand.CommandText = "select top 1 bin_nextbill, itm_name, bil_itmfk, bic_name, bil_rate FROM mmbilnxt" &
			" LEFT OUTER JOIN mmbillin ON mmbilnxt.bin_bihfk = mmbillin.bil_bihfk" &
			" LEFT OUTER JOIN mmitm ON mmbillin.bil_itmfk = mmitm.itm_pk" &
			" LEFT OUTER JOIN mmbilhed ON mmbillin.bil_bihfk = mmbilhed.bih_pk" &
			" LEFT OUTER JOIN mmbilcyc ON mmbilhed.bih_bicfk = mmbilcyc.bic_pk" &
			" WHERE bil_itmfk = 0 and bil_active = 'Y' and bin_orgfk = " + intProfileID.ToString.Trim + " order by bil_pk desc"
			mobj_SourceDataAdapter.Fill(dtSource)

			mobj_SourceDataAdapter.SelectCommand.CommandText = "select top 1 bin_nextbill, itm_name, bil_itmfk, bic_name, bil_rate FROM mmbilnxt" &
			" LEFT OUTER JOIN mmbillin ON mmbilnxt.bin_bihfk = mmbillin.bil_bihfk" &
			" LEFT OUTER JOIN mmitm ON mmbillin.bil_itmfk = mmitm.itm_pk" &
			" LEFT OUTER JOIN mmbilhed ON mmbillin.bil_bihfk = mmbilhed.bih_pk" &
			" LEFT OUTER JOIN mmbilcyc ON mmbilhed.bih_bicfk = mmbilcyc.bic_pk" &
			" WHERE bil_itmfk = 0 and bil_active = 'Y' and bin_orgfk = " + intProfileID.ToString.Trim + " order by bil_pk desc"
			mobj_SourceDataAdapter.Fill(dtSource)

			Dim intRows As Integer = dtSource.Rows.Count
			For Each SourceRow As DataRow In dtSource.Rows
				Dim drDestination As dsBilling.BillingRow = dtDestination.NewBillingRow
				drDestination.ProfileID = intProfileID
				' Billing anchors on the first day of the next bill's month, starting in the join
				' year.
				drDestination.AnchorMonth = CDate(SourceRow("bin_nextbill")).Month
				drDestination.AnchorDay = 1
				drDestination.StartingYear = dteJoined.Year
				drDestination.RevenueItem = SourceRow("itm_name")

				' Item numbers unknown to AddRevenueItem fall back to the catch-all item, so every
				' billing row points at a converted revenue item.
				If marl_ItemNum.Contains(SourceRow("bil_itmfk").ToString()) Then
					drDestination.ItemNum = SourceRow("bil_itmfk")
				Else
					drDestination.ItemNum = mint_MiscRevItemNum
				End If

				drDestination.Quantity = 1
				' Amounts are rounded to cents, and the per-cycle amount is the yearly rate
				' divided by the number of cycles. For example, a rate of 250 quarterly gives 62.5
				' and monthly gives 20.83. Any cycle name other than the three listed is treated
				' as yearly, so the full amount is billed every 12 months.
				drDestination.YearlyAmount = Math.Round(SourceRow("bil_rate"), 2)
				Select Case (SourceRow("bic_name").ToString.Trim.ToUpper)
					Case "SEMI-ANNUAL"
						drDestination.BillingCycle = "Every 6 Months"
						drDestination.AmountPerCycle = Math.Round(drDestination.YearlyAmount / 2, 2)
					Case "QUARTERLY"
						drDestination.BillingCycle = "Every 3 Months"
						drDestination.AmountPerCycle = Math.Round(drDestination.YearlyAmount / 4, 2)
					Case "MONTHLY"
						drDestination.BillingCycle = "Every Month"
						drDestination.AmountPerCycle = Math.Round(drDestination.YearlyAmount / 12, 2)
					Case Else
						drDestination.BillingCycle = "Every 12 Months"
						drDestination.AmountPerCycle = drDestination.YearlyAmount
				End Select
				' Unit price equals the per-cycle amount with quantity 1. Notes keep the raw
				' next-bill value as text.
				drDestination.UnitPrice = drDestination.AmountPerCycle
				drDestination.DateCreated = Date.Now
				drDestination.DateChanged = Date.Now
				drDestination.ChangedBy = "wc conversion from lanrovio"
				drDestination.Notes = SourceRow("bin_nextbill").ToString.Trim
				drDestination.Descr = SourceRow("itm_name")
				' Billing for non-members is converted but marked inactive.
				drDestination.Inactive = Not bolMember

				dtDestination.Rows.Add(drDestination)
			Next
			' Write the table to the Database
			If dtDestination.Rows.Count > 0 Then
				Dim blnAddBilling As Boolean = False
				If mbol_FirstBillingInsert Then
					blnAddBilling = True
				Else
					blnAddBilling = False
				End If
				ConversionGateway.PopulateBillingTable(dtDestination, blnAddBilling, False, Nothing)
				mbol_FirstBillingInsert = False
			End If

		Catch ex As Exception
			Throw New System.Exception(ex.GetBaseException.ToString)
		End Try
	End Sub
#End Region

#Region " AddContacts "
	''' <summary>
	''' Converts task entries joined with their organization, user, task type and contact. Every row
	''' becomes a contact history entry against org_pk, and the whole set is written in one call.
	''' The filter on organization columns drops rows with no matching organization, even though the
	''' join is an outer one.
	''' </summary>
	Public Overridable Sub AddContacts()
		Try
			Dim intRows As Integer = 0
			' Incomming voice mail has tcc_pk = 12
			' Outgoing voice mail has tcc_pk = 7
			' Phone call in has tcc_pk = 11
			' Phone call out has tcc_pk = 8

			mobj_SourceDataAdapter.SelectCommand.CommandText = "select mmtce.*, org_pk, org_ostfk, tcc_name, usr_lanid, usr_firstname, usr_lastname, con_firstname, con_lastname from mmtce left outer join mmorg on tce_orgfk = org_pk left outer join mmusys on tce_usrfk = usr_pk left outer join mmtcectp on tcc_pk = tce_tccfk left outer join mmcon on tce_confk = con_pk where org_ostfk not in (999) and org_active = 'Y' order by org_pk"
			mobj_SourceTable_Contact.Clear()
			mobj_SourceDataAdapter.Fill(mobj_SourceTable_Contact)
			intRows = mobj_SourceTable_Contact.Rows.Count
			For Each SourceRow_Contact As DataRow In mobj_SourceTable_Contact.Rows
				Dim drNewRecord As dsContact.ContactRow = mobj_DestTable_Contact.NewContactRow
				' An invalid task start date falls back to now, and the reminder date is always
				' now.
				If Me.ConversionGateway.IsValidDate(SourceRow_Contact("tce_taskbegin")) Then
					drNewRecord.ContactDate = SourceRow_Contact("tce_taskbegin")
				Else
					drNewRecord.ContactDate = Date.Now
				End If

				' A blank task type name is stored as "Unknown".
				drNewRecord.ContactType = IIf(ConversionGateway.IFNull(SourceRow_Contact("tcc_name").ToString.Trim, "") <> "", SourceRow_Contact("tcc_name").ToString.Trim, "Unknown")
				drNewRecord.Descr = SourceRow_Contact("tce_results").ToString.Trim + " " + SourceRow_Contact("tce_task").ToString.Trim
				drNewRecord.DateCreated = Date.Now
				drNewRecord.DateChanged = Date.Now
				drNewRecord.ChangedBy = "wc conversion from lanrovio"
				' TalkedWith is the source contact's name and Contactee is the user's name. Each
				' is trimmed, so missing halves leave no stray spaces.
				drNewRecord.TalkedWith = Trim(Me.ConversionGateway.IFNull(SourceRow_Contact("con_firstname").ToString.Trim, "") & " " & Me.ConversionGateway.IFNull(SourceRow_Contact("con_lastname").ToString.Trim, ""))
				drNewRecord.ProfileID = SourceRow_Contact("org_pk")
				drNewRecord.Contactee = Trim(Me.ConversionGateway.IFNull(SourceRow_Contact("usr_firstname").ToString.Trim, "") & " " & Me.ConversionGateway.IFNull(SourceRow_Contact("usr_lastname").ToString.Trim, ""))
				drNewRecord.ReminderDate = Date.Now

				Dim tce_resultsdate As String = ""
				tce_resultsdate = Me.ConversionGateway.IFNull(SourceRow_Contact("tce_resultsdate").ToString.Trim, "")
				' The subject reads like "Completed <results date> Status: <status>" and is cut to
				' the Subject column's maximum length.
				drNewRecord.Subject = Left("Completed " + tce_resultsdate + " Status: " + SourceRow_Contact("tce_status").ToString.Trim, drNewRecord.Table.Columns("Subject").MaxLength)
				mobj_DestTable_Contact.Rows.Add(drNewRecord)
			Next


			If mobj_DestTable_Contact.Rows.Count > 0 Then
				Dim blnAddContact As Boolean = False
				If mbol_FirstContactInsert Then
					blnAddContact = True
				Else
					blnAddContact = False
				End If
				ConversionGateway.PopulateContactTable(mobj_DestTable_Contact, blnAddContact, False, Nothing)
				mbol_FirstContactInsert = False
			End If

			AddMessage("Contacts Created")
		Catch ex As Exception
			Throw New System.Exception(ex.GetBaseException.ToString)
		End Try
	End Sub
#End Region

#Region " DeleteListingsWithoutProfile "
	''' <summary>
	''' Deletes destination listings whose ProfileID has no profile, which clears out listings
	''' converted for organizations that were never kept. It must run after PopulateProfileTable.
	''' </summary>
	Public Overridable Sub DeleteListingWithoutProfile()
		Try
			Dim mobj_Connection As New SqlClient.SqlConnection(DestinationConnectionString)
			Dim mobj_Command As New SqlClient.SqlCommand

			mobj_Connection.Open()

			mobj_Command.Connection = mobj_Connection
			mobj_Command.CommandText = "delete from listing where profileid not in (select profileid from profile)"
			mobj_Command.ExecuteNonQuery()

			AddMessage("Unwanted Listings Deleted")

		Catch ex As Exception
			Throw New System.Exception(ex.GetBaseException.ToString)
		End Try
	End Sub
#End Region

#Region " DeleteContactWithoutProfile "
	''' <summary>
	''' Deletes destination contact history whose ProfileID has no profile. Like the listing
	''' cleanup, it depends on profiles already being written.
	''' </summary>
	Public Overridable Sub DeleteContactWithoutProfile()
		Try
			Dim mobj_Connection As New SqlClient.SqlConnection(DestinationConnectionString)
			Dim mobj_Command As New SqlClient.SqlCommand

			mobj_Connection.Open()

			mobj_Command.Connection = mobj_Connection
			mobj_Command.CommandText = "delete from contact where profileid not in (select profileid from profile)"
			mobj_Command.ExecuteNonQuery()

			AddMessage("Unwanted Contacts Deleted")

		Catch ex As Exception
			Throw New System.Exception(ex.GetBaseException.ToString)
		End Try
	End Sub
#End Region

#Region " AddTransactions "
	''' <summary>
	''' Converts one organization's charges, in effective-date order, into invoices with numbers
	''' from mint_InvoiceNum. Each charge line becomes a line item. For each line it then matches
	''' payments, reversals of those payments, and credits or write-offs that share the line's
	''' control key. Amounts are capped by the line's running balance, and the five resulting tables
	''' are written at the end.
	''' </summary>
	Public Overridable Sub AddTransactions(ByVal SourceRow_Profile As DataRow)
		Dim mobj_DestTable_Invoices As New dsInvoice.InvoiceDataTable()
		Dim mobj_DestTable_InvoiceLineItem As New dsInvoiceLineItem.InvoiceLineItemDataTable()
		Dim mobj_InvoicePaymentsTable As New dsInvoicePayments.InvoicePaymentsDataTable()
		Dim mobj_DestTable_PaymentHeader As New dsPaymentHeader.PaymentHeaderDataTable()
		Dim mobj_AdjustmentTable As New dsAdjustments.AdjustmentsDataTable()

		Dim mobj_Source_InvoicesTable As New DataTable()
		' Only positive charges of type 'A' dated on or after 1/1/1900 become invoices.
		mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from mmtra where tra_orgfk = " & CLng(SourceRow_Profile("org_pk")) & " " & _
		"and tra_amount > 0 and tra_trttype = 'A' and tra_effective >= ctod('01/01/1900') order by tra_effective"
		mobj_SourceDataAdapter.Fill(mobj_Source_InvoicesTable)

		Dim intCount As Integer = mobj_Source_InvoicesTable.Rows.Count
		For Each SourceRow_Invoice As DataRow In mobj_Source_InvoicesTable.Rows

			Dim drDestInvoiceRow As dsInvoice.InvoiceRow = mobj_DestTable_Invoices.NewInvoiceRow()
			Dim mdblAmountPaid As Double = 0

			drDestInvoiceRow.ProfileID = SourceRow_Profile("org_pk").ToString.Trim
			drDestInvoiceRow.InvoiceNum = mint_InvoiceNum
			drDestInvoiceRow.TotalCost = SourceRow_Invoice("tra_amount")
			' Effective and due dates on or before 1/1/1900 are replaced with now.
			If CDate(SourceRow_Invoice("tra_effective")) > CDate("1/1/1900") Then
				drDestInvoiceRow.InvoiceDate = SourceRow_Invoice("tra_effective")
			Else
				drDestInvoiceRow.InvoiceDate = Date.Now
			End If
			drDestInvoiceRow.DiscountAmount = 0
			drDestInvoiceRow.ReferenceNum = "LANROVIO tra_number " + SourceRow_Invoice("tra_number").ToString.Trim
			If CDate(SourceRow_Invoice("tra_due")) > CDate("1/1/1900") Then
				drDestInvoiceRow.DateDue = SourceRow_Invoice("tra_due")
			Else
				drDestInvoiceRow.DateDue = Date.Now
			End If
			drDestInvoiceRow.DateCreated = Date.Now
			drDestInvoiceRow.DateChanged = Date.Now
			drDestInvoiceRow.ChangedBy = "wc conversion from lanrovio"
			drDestInvoiceRow.Posted = False
			mobj_DestTable_Invoices.Rows.Add(drDestInvoiceRow)

			Dim dtSource_Items As New DataTable()
			' Line items come from positive charge lines joined to their item. The item name
			' becomes the line text, and the source line key becomes LineItemID.
			mobj_SourceDataAdapter.SelectCommand.CommandText = "select trl_pk, trl_itmfk, trl_amount, trl_begin, trl_end, trl_trctrlfk1, itm_name from mmtralin inner join mmitm on trl_itmfk = itm_pk where trl_amount > 0 and trl_trafk = " & CLng(SourceRow_Invoice("tra_pk"))
			mobj_SourceDataAdapter.Fill(dtSource_Items)
			Dim intCount2 As Integer = dtSource_Items.Rows.Count
			For Each SourceRow_InvoiceItem As DataRow In dtSource_Items.Rows

				Dim drDest_InvoiceItemRow As dsInvoiceLineItem.InvoiceLineItemRow = mobj_DestTable_InvoiceLineItem.NewInvoiceLineItemRow
				Dim dbl_PayAmount As Double = 0

				drDest_InvoiceItemRow.LineItemID = SourceRow_InvoiceItem("trl_pk")

				drDest_InvoiceItemRow.InvoiceNum = drDestInvoiceRow.InvoiceNum

				If marl_ItemNum.Contains(SourceRow_InvoiceItem("trl_itmfk").ToString.Trim) Then
					drDest_InvoiceItemRow.ItemNum = SourceRow_InvoiceItem("trl_itmfk")
				Else
					drDest_InvoiceItemRow.ItemNum = mint_MiscRevItemNum
				End If
				drDest_InvoiceItemRow.Item = SourceRow_InvoiceItem("itm_name").ToString.Trim
				drDest_InvoiceItemRow.Descr = drDest_InvoiceItemRow.Item

				drDest_InvoiceItemRow.Amount = SourceRow_InvoiceItem("trl_amount")
				' dbl_PayAmount is the line's open balance, starting at the full line amount and
				' reduced by each payment applied below.
				dbl_PayAmount = drDest_InvoiceItemRow.Amount
				drDest_InvoiceItemRow.UnitPrice = SourceRow_InvoiceItem("trl_amount")
				drDest_InvoiceItemRow.Quantity = 1
				If Me.ConversionGateway.IsValidDate(SourceRow_InvoiceItem("trl_begin")) Then
					drDest_InvoiceItemRow.ServicePeriod_StartPeriod = CDate(SourceRow_InvoiceItem("trl_begin"))
				End If
				If Me.ConversionGateway.IsValidDate(SourceRow_InvoiceItem("trl_end")) Then
					drDest_InvoiceItemRow.ServicePeriod_EndPeriod = CDate(SourceRow_InvoiceItem("trl_end"))
				End If
				drDest_InvoiceItemRow.ApplyDate = drDestInvoiceRow.InvoiceDate
				drDest_InvoiceItemRow.DateCreated = Date.Now
				drDest_InvoiceItemRow.DateChanged = Date.Now
				drDest_InvoiceItemRow.ChangedBy = "wc conversion from lanrovio"

				mobj_DestTable_InvoiceLineItem.Rows.Add(drDest_InvoiceItemRow)

				Dim dtSource_Before_Payments As New DataTable()
				' Payments are negative lines on type 'P' transactions that carry the same control
				' key as this charge line.
				mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from mmtra left outer join mmtralin on mmtra.tra_pk = mmtralin.trl_trafk where trl_amount < 0 and tra_orgfk = " & CLng(SourceRow_Profile("org_pk")) & " " & _
				"and tra_trttype = 'P' and trl_trctrlfk1 = " & CLng(SourceRow_InvoiceItem("trl_trctrlfk1"))
				mobj_SourceDataAdapter.Fill(dtSource_Before_Payments)
				Dim intCount3 As Integer = dtSource_Before_Payments.Rows.Count

				For Each SourceRow_Payment As DataRow In dtSource_Before_Payments.Rows

					Dim drNewInvoicePayment As dsInvoicePayments.InvoicePaymentsRow = mobj_InvoicePaymentsTable.NewInvoicePaymentsRow
					Dim dbl_Next_PayAmount As Double = 0

					drNewInvoicePayment.PaymentID = SourceRow_Payment("trl_pk")
					drNewInvoicePayment.PaymentHeaderID = drNewInvoicePayment.PaymentID
					drNewInvoicePayment.PaymentTypeID = 2
					drNewInvoicePayment.ProfileID = drDestInvoiceRow.ProfileID

					' Each payment is capped at the open balance. For example, on a 100 line,
					' payments of 60 and 70 apply 60 and then 40, leaving 0. A third payment would
					' apply 0 and be dropped.
					If -CDbl(SourceRow_Payment("trl_amount")) > dbl_PayAmount Then
						drNewInvoicePayment.Amount = dbl_PayAmount
					Else
						drNewInvoicePayment.Amount = -CDbl(SourceRow_Payment("trl_amount"))
					End If

					dbl_PayAmount = dbl_PayAmount - drNewInvoicePayment.Amount
					' dbl_Next_PayAmount tracks how much of this one payment is still applied, and
					' reversals below can undo up to that amount.
					dbl_Next_PayAmount = dbl_Next_PayAmount + drNewInvoicePayment.Amount

					drNewInvoicePayment.InvoiceNumber = drDestInvoiceRow.InvoiceNum
					drNewInvoicePayment.InvoiceLineItemID = drDest_InvoiceItemRow.LineItemID
					drNewInvoicePayment.CheckNum = SourceRow_Payment("tra_reference").ToString.Trim
					If Me.ConversionGateway.IsValidDate(CDate(SourceRow_Payment("tra_effective"))) Then
						drNewInvoicePayment.PaymentDate = CDate(SourceRow_Payment("tra_effective"))
						drNewInvoicePayment.ApplyDate = CDate(SourceRow_Payment("tra_effective"))
					Else
						drNewInvoicePayment.PaymentDate = Date.Now
						drNewInvoicePayment.ApplyDate = Date.Now
					End If
					drNewInvoicePayment.DateCreated = Date.Now
					drNewInvoicePayment.DateChanged = Date.Now
					drNewInvoicePayment.ChangedBy = "wc conversion from lanrovio"
					drNewInvoicePayment.Posted = False

					' AmountPaid on the invoice sums the capped payment amounts over all its
					' lines. Reversals below do not reduce it.
					mdblAmountPaid = mdblAmountPaid + drNewInvoicePayment.Amount

					Dim drNewPaymentHeader As dsPaymentHeader.PaymentHeaderRow = mobj_DestTable_PaymentHeader.NewPaymentHeaderRow
					drNewPaymentHeader.PaymentHeaderID = drNewInvoicePayment.PaymentHeaderID
					drNewPaymentHeader.PaymentTypeID = drNewInvoicePayment.PaymentTypeID
					drNewPaymentHeader.ProfileID = drNewInvoicePayment.ProfileID
					drNewPaymentHeader.Amount = drNewInvoicePayment.Amount
					drNewPaymentHeader.CheckNum = drNewInvoicePayment.CheckNum
					drNewPaymentHeader.PaymentDate = drNewInvoicePayment.PaymentDate
					drNewPaymentHeader.ApplyDate = drNewInvoicePayment.ApplyDate
					drNewPaymentHeader.DateCreated = Date.Now
					drNewPaymentHeader.DateChanged = Date.Now
					drNewPaymentHeader.ChangedBy = "wc conversion from lanrovio"

					' Zero amounts, such as payments against an already settled balance, add
					' neither a payment row nor a header row.
					If drNewInvoicePayment.Amount > 0 Then
						mobj_InvoicePaymentsTable.Rows.Add(drNewInvoicePayment)
						mobj_DestTable_PaymentHeader.Rows.Add(drNewPaymentHeader)
					End If

					Dim dtSource_After_Payments As New DataTable()
					' Reversals are positive lines on 'P' or 'R' transactions whose second control
					' key points at this payment's line key.
					mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from mmtra left outer join mmtralin on mmtra.tra_pk = mmtralin.trl_trafk where tra_orgfk = " & CLng(SourceRow_Profile("org_pk")) & " and trl_amount > 0 and trl_trctrlfk1 = " & CLng(SourceRow_Payment("trl_trctrlfk1")) & " " &
					"and trl_trctrlfk2 = " & CLng(SourceRow_Payment("trl_pk")) & " and tra_trttype in ('P','R')"
					mobj_SourceDataAdapter.Fill(dtSource_After_Payments)
					Dim intCount5 As Integer = dtSource_Before_Payments.Rows.Count
					For Each SourceRow_PayReversal As DataRow In dtSource_After_Payments.Rows
						AddMessage("InvNum " & drDestInvoiceRow.InvoiceNum & " PayAdj " & SourceRow_PayReversal("trl_pk"))

						Dim drNewRecordAdjustment As dsAdjustments.AdjustmentsRow = mobj_AdjustmentTable.NewAdjustmentsRow()
						drNewRecordAdjustment.AdjustmentID = mint_AdjustmentID
						drNewRecordAdjustment.AdjustmentTypeID = 3
						drNewRecordAdjustment.AdjustmentType = "Converted TranType " + SourceRow_PayReversal("tra_trttype").ToString.Trim
						drNewRecordAdjustment.ReferenceNum = "tra_pk " + SourceRow_PayReversal("tra_pk").ToString.Trim
						drNewRecordAdjustment.ProfileID = drDestInvoiceRow.ProfileID


						' A reversal is capped at what remains of the payment and stored as a
						' negative adjustment (type 3) that reopens the balance. For example, a 60
						' payment reversed by 80 gives an adjustment of -60, and the balance rises
						' by 60.
						If CDbl(SourceRow_PayReversal("trl_amount")) > dbl_Next_PayAmount Then
							drNewRecordAdjustment.AdjustmentAmount = -dbl_Next_PayAmount
						Else
							drNewRecordAdjustment.AdjustmentAmount = -CDbl(SourceRow_PayReversal("trl_amount"))
						End If

						dbl_Next_PayAmount = dbl_Next_PayAmount + drNewRecordAdjustment.AdjustmentAmount
						dbl_PayAmount = dbl_PayAmount - drNewRecordAdjustment.AdjustmentAmount


						drNewRecordAdjustment.InvoiceNum = drDestInvoiceRow.InvoiceNum
						drNewRecordAdjustment.PaymentID = drNewInvoicePayment.PaymentID
						If Me.ConversionGateway.IsValidDate(SourceRow_PayReversal("tra_effective")) Then
							drNewRecordAdjustment.AdjustmentDate = CDate(SourceRow_PayReversal("tra_effective"))
						Else
							drNewRecordAdjustment.AdjustmentDate = drDestInvoiceRow.InvoiceDate
						End If
						drNewRecordAdjustment.ApplyDate = drNewRecordAdjustment.AdjustmentDate
						drNewRecordAdjustment.DateCreated = Date.Now
						drNewRecordAdjustment.DateChanged = Date.Now
						drNewRecordAdjustment.ChangedBy = "wc conversion from lanrovio"
						' Zero adjustments are dropped, and the adjustment counter advances only
						' when a row is kept.
						If drNewRecordAdjustment.AdjustmentAmount <> 0 Then
							mobj_AdjustmentTable.Rows.Add(drNewRecordAdjustment)
							mint_AdjustmentID = mint_AdjustmentID + 1
						End If
					Next
				Next

				Dim dtSource_Adjustments As New DataTable()


				' Credits and write-offs ('C' or 'W') sharing the line's control key are read
				' largest amount first, so positive ones raise the balance before negative ones
				' are capped against it.
				mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from mmtra left outer join mmtralin on mmtra.tra_pk = mmtralin.trl_trafk where tra_orgfk = " & CLng(SourceRow_Profile("org_pk")) & " and tra_trttype in ('C','W') and " & _
				"trl_trctrlfk1 = " & CLng(SourceRow_InvoiceItem("trl_trctrlfk1")) & " order by trl_amount desc"
				mobj_SourceDataAdapter.Fill(dtSource_Adjustments)
				Dim intCount4 As Integer = dtSource_Adjustments.Rows.Count
				For Each SourceRow_Adjustment As DataRow In dtSource_Adjustments.Rows

					Dim drNewRecordAdjustment As dsAdjustments.AdjustmentsRow = mobj_AdjustmentTable.NewAdjustmentsRow()
					drNewRecordAdjustment.AdjustmentID = mint_AdjustmentID
					drNewRecordAdjustment.AdjustmentTypeID = 4
					drNewRecordAdjustment.AdjustmentType = "Converted TranType " + SourceRow_Adjustment("tra_trttype").ToString.Trim
					drNewRecordAdjustment.ProfileID = drDestInvoiceRow.ProfileID

					' Positive amounts are kept as they are. A negative amount larger than the
					' open balance is capped at minus the balance. For example, with 40 open a
					' credit of -50 becomes -40, and the balance drops to 0.
					If SourceRow_Adjustment("trl_amount") > 0 Then
						drNewRecordAdjustment.AdjustmentAmount = SourceRow_Adjustment("trl_amount")
					ElseIf -CDbl(SourceRow_Adjustment("trl_amount")) > dbl_PayAmount Then
						drNewRecordAdjustment.AdjustmentAmount = -dbl_PayAmount
					Else
						drNewRecordAdjustment.AdjustmentAmount = SourceRow_Adjustment("trl_amount")
					End If


					dbl_PayAmount = dbl_PayAmount + drNewRecordAdjustment.AdjustmentAmount

					drNewRecordAdjustment.InvoiceNum = drDestInvoiceRow.InvoiceNum
					drNewRecordAdjustment.InvoiceLineItemID = drDest_InvoiceItemRow.LineItemID
					If Me.ConversionGateway.IsValidDate(SourceRow_Adjustment("tra_effective")) Then
						drNewRecordAdjustment.AdjustmentDate = CDate(SourceRow_Adjustment("tra_effective"))
					Else
						drNewRecordAdjustment.AdjustmentDate = drDestInvoiceRow.InvoiceDate
					End If

					drNewRecordAdjustment.ApplyDate = drNewRecordAdjustment.AdjustmentDate

					drNewRecordAdjustment.DateCreated = Date.Now
					drNewRecordAdjustment.DateChanged = Date.Now
					drNewRecordAdjustment.ChangedBy = "wc conversion from lanrovio"

					If drNewRecordAdjustment.AdjustmentAmount <> 0 Then
						mobj_AdjustmentTable.Rows.Add(drNewRecordAdjustment)
						mint_AdjustmentID = mint_AdjustmentID + 1
					End If
				Next


			Next

			' AmountPaid is filled only after all of the invoice's lines are processed, and the
			' invoice number counter advances once per invoice.
			drDestInvoiceRow.AmountPaid = mdblAmountPaid
			mint_InvoiceNum = mint_InvoiceNum + 1
		Next

		' Each of the five tables is written once per organization, and only when it has rows.
		' Each uses its own first-insert flag and True as the third argument.
		If mobj_DestTable_Invoices.Rows.Count > 0 Then
			Dim blnAddInvoice As Boolean = False
			If mbol_FirstInvoiceInsert Then
				blnAddInvoice = True
			Else
				blnAddInvoice = False
			End If
			ConversionGateway.PopulateInvoiceTable(mobj_DestTable_Invoices, blnAddInvoice, True, Nothing)
			mbol_FirstInvoiceInsert = False
		End If
		If mobj_DestTable_InvoiceLineItem.Rows.Count > 0 Then
			Dim blnAddInvoiceLineItem As Boolean = False
			If mbol_FirstInvoiceLineItemInsert Then
				blnAddInvoiceLineItem = True
			Else
				blnAddInvoiceLineItem = False
			End If
			ConversionGateway.PopulateInvoiceLineItemTable(mobj_DestTable_InvoiceLineItem, blnAddInvoiceLineItem, True, Nothing)
			mbol_FirstInvoiceLineItemInsert = False
		End If
		If mobj_InvoicePaymentsTable.Rows.Count > 0 Then
			Dim blnAddPayment As Boolean = False
			If mbol_FirstInvoicePaymentInsert Then
				blnAddPayment = True
			Else
				blnAddPayment = False
			End If
			ConversionGateway.PopulateInvoicePaymentsTable(mobj_InvoicePaymentsTable, blnAddPayment, True, Nothing)
			mbol_FirstInvoicePaymentInsert = False
		End If
		If mobj_DestTable_PaymentHeader.Rows.Count > 0 Then
			Dim blnAddPaymentHeader As Boolean = False
			If mbol_FirstPaymentHeaderInsert Then
				blnAddPaymentHeader = True
			Else
				blnAddPaymentHeader = False
			End If
			ConversionGateway.PopulatePaymentHeaderTable(mobj_DestTable_PaymentHeader, blnAddPaymentHeader, True, Nothing)
			mbol_FirstPaymentHeaderInsert = False
		End If

		If mobj_AdjustmentTable.Rows.Count > 0 Then
			Dim blnAddAdjustment As Boolean = False
			If mbol_FirstAdjustmentInsert Then
				blnAddAdjustment = True
			Else
				blnAddAdjustment = False
			End If
			ConversionGateway.PopulateAdjustmentsTable(mobj_AdjustmentTable, blnAddAdjustment, True, Nothing)
			mbol_FirstAdjustmentInsert = False
		End If

	End Sub
#End Region


#Region " AddUsers "
	Public Overridable Sub AddUsers()
		Dim mobj_AddedInternalUsers As New ArrayList
		Dim dtSource_Users As New DataTable()
		mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from mmusys where usr_active = 'Y' order by usr_lanid"
		mobj_SourceDataAdapter.Fill(dtSource_Users)
		Dim intLastUserID As Integer = 0
		For Each SourceRow_Users As DataRow In dtSource_Users.Rows
			If SourceRow_Users("usr_lanid").ToString.Trim <> "" AndAlso Not mobj_AddedInternalUsers.Contains(SourceRow_Users("usr_lanid").ToString.Trim) Then
				Dim drNewRecord As DsUsers.UsersRow = mobj_DestTable_Users.NewUsersRow

				drNewRecord.ProfileId = 0
				drNewRecord.UserNum = SourceRow_Users("usr_pk")
				drNewRecord.UserName = SourceRow_Users("usr_lanid").ToString.Trim
				drNewRecord.FullName = (SourceRow_Users("usr_firstname").ToString.Trim + " " + SourceRow_Users("usr_lastname").ToString.Trim())
				drNewRecord.Pass = "welcome"
				drNewRecord.Email = SourceRow_Users("usr_email")
				drNewRecord.DateCreated = Date.Now
				drNewRecord.DateChanged = Date.Now
				If (drNewRecord.UserNum > intLastUserID) Then
					intLastUserID = drNewRecord.UserNum
				End If
				mobj_DestTable_Users.Rows.Add(drNewRecord)
				mobj_AddedInternalUsers.Add(SourceRow_Users("usr_lanid").ToString.Trim)
			End If
		Next

		Dim drBelbeNixAdmin As DsUsers.UsersRow = mobj_DestTable_Users.NewUsersRow

		drBelbeNixAdmin.ProfileId = 0
		drBelbeNixAdmin.UserNum = intLastUserID + 1
		drBelbeNixAdmin.UserName = "supportadmin"
		drBelbeNixAdmin.FullName = "Belbenix Administrator Account"
		drBelbeNixAdmin.Pass = "<ADMIN_PASSWORD>"
		drBelbeNixAdmin.DateCreated = Date.Now
		drBelbeNixAdmin.DateChanged = Date.Now
		mobj_DestTable_Users.Rows.Add(drBelbeNixAdmin)

		Dim drAdmin As DsUsers.UsersRow = mobj_DestTable_Users.NewUsersRow

		drAdmin.ProfileId = 0
		drAdmin.UserNum = drBelbeNixAdmin.UserNum + 1
		drAdmin.UserName = "admin"
		drAdmin.FullName = "Administrator **INACTIVATE THIS ACCOUNT**"
		drAdmin.Pass = "admin"
		drAdmin.DateCreated = Date.Now
		drAdmin.DateChanged = Date.Now
		mobj_DestTable_Users.Rows.Add(drAdmin)


		Me.ConversionGateway.PopulateUsersTable(mobj_DestTable_Users, True, True, Nothing)

	End Sub
#End Region

	Public Overridable Sub MapAddress(ByVal strAddressType As String, ByVal intOrg_PK As Integer, ByVal intProfileID As Integer, ByVal strAd1_ad1type As String)
		' 1/1/1900 is used for both the start and end dates, matching the mailing rows built in
		' MapProfileDataRow.
		Dim dtStartDateEndDate As Date = "1/1/1900"
		' Created a new table object for the address table.
		Dim dtAddress As New DataTable()
		' Sets the SQL command
		mobj_SourceDataAdapter.SelectCommand.CommandText = "select mmaddad1.*, mmcty.cty_name as city, mmspr.spr_code from mmaddad1" & _
		" left outer join mmcty on mmaddad1.ad1_ctyfk = mmcty.cty_pk" & _
		" left outer join mmspr on mmspr.spr_pk = mmcty.cty_sprfk" & _
		" where mmaddad1.ad1_ad1type = " & Chr(34) & Replace(strAd1_ad1type, Chr(34), "") & Chr(34) & _
		" and ALLTRIM(ad1_table) = " & Chr(34) & "MMORG" & Chr(34) & " and ad1_parfk = " & intOrg_PK
		' Now we fill that table object with the SQL command.
		mobj_SourceDataAdapter.Fill(dtAddress)
		' Now the conversion starts for each row in the address table for the specific LANROVIO database
		If dtAddress.Rows.Count > 0 Then
			' Only the first matching row is used. Any further addresses of the same type are
			' ignored.
			Dim drAddress As DataRow = dtAddress.Rows(0)
			If Not marl_Address.Contains(drAddress("ad1_address1").ToString.ToUpper.Trim + intProfileID.ToString) Then
				Dim drNewRecord As dsProfileAddress.ProfileAddressRow
				drNewRecord = mobj_DestTable_ProfileAddress.NewProfileAddressRow
				' Type names other than Mailing or Billing leave AddressTypeID and ProfileDefault
				' at their row defaults.
				Select Case strAddressType.ToUpper
					Case "MAILING"
						drNewRecord.AddressTypeID = 2
						drNewRecord.ProfileDefault = False
					Case "BILLING"
						drNewRecord.AddressTypeID = 4
						drNewRecord.ProfileDefault = False
				End Select
				drNewRecord.Address1 = drAddress("ad1_address1").ToString.Trim
				drNewRecord.Address2 = drAddress("ad1_address2").ToString.Trim
				drNewRecord.AddressType = strAddressType
				drNewRecord.City = drAddress("city").ToString.Trim
				drNewRecord.Country = ""
				drNewRecord.County = ""
				drNewRecord.DateChanged = Date.Now
				drNewRecord.DateCreated = Date.Now
				drNewRecord.Descr = ""
				drNewRecord.EndDate = dtStartDateEndDate
				drNewRecord.ProfileID = intProfileID
				drNewRecord.StartDate = dtStartDateEndDate
				drNewRecord.State = drAddress("spr_code").ToString.Trim
				If Len(drAddress("ad1_postalcode").ToString.Trim) >= 5 Then
					drNewRecord.Zip = drAddress("ad1_postalcode").ToString.Trim.Substring(0, 5)
					If Len(drAddress("ad1_postalcode").ToString.Trim) > 6 Then
						drNewRecord.ZipExt = drAddress("ad1_postalcode").ToString.Trim.Substring(6)
					Else
						drNewRecord.ZipExt = ""
					End If
				Else
					drNewRecord.Zip = ""
					drNewRecord.ZipExt = ""
				End If

				mobj_DestTable_ProfileAddress.Rows.Add(drNewRecord)
				marl_Address.Add(drNewRecord.Address1.ToString.ToUpper.Trim & intProfileID.ToString)
			End If
		End If
	End Sub

#Region " GetOPAffCode "
	''' <summary>
	''' Picks one of six lookup tables by intOPCK (1 to 6) and returns the trimmed name stored under
	''' key intOPPK. When no row matches, or the name is null, it returns an empty string.
	''' </summary>
	Public Overridable Function GetOPAffCode(ByVal intOPCK As Integer, ByVal intOPPK As Integer) As Object
		Dim strSQLText As String
		Dim strAffCode As String = ""
		Dim dtAffCode As New DataTable()
		Select Case intOPCK
			Case 1
				strSQLText = "select op1_name from mmopck1 where op1_pk "
			Case 2
				strSQLText = "select op2_name from mmopck2 where op2_pk "
			Case 3
				strSQLText = "select op3_name from mmopck3 where op3_pk "
			Case 4
				strSQLText = "select op4_name from mmopck4 where op4_pk "
			Case 5
				strSQLText = "select op5_name from mmopck5 where op5_pk "
			Case 6
				strSQLText = "select op6_name from mmopck6 where op6_pk "
		End Select
		mobj_SourceDataAdapter.SelectCommand.CommandText = strSQLText + " = " + CStr(intOPPK)

		mobj_SourceDataAdapter.Fill(dtAffCode)
		If dtAffCode.Rows.Count > 0 Then
			strAffCode = Me.ConversionGateway.IFNull(dtAffCode.Rows(0)(0), "").ToString.Trim
		End If
		Return strAffCode
	End Function
#End Region

#Region " AddSubEvents "
	''' <summary>
	''' Converts sub-events beginning on or after 1/1/2000, keeping the source key as EventId. Dates
	''' and times are split from the source date-times. Closed is set when the end is past or
	''' unknown, and registration is disabled whenever an event is closed. The list is written, then
	''' event prices are converted.
	''' </summary>
	Public Overridable Sub AddSubEvents()
		Try
			Dim drNewEvent As dsEventList.EventListRow

			mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from mmevtsub where evs_begin >= ctod('1/1/2000')"
			mobj_SourceDataAdapter.Fill(mobj_SourceTable_Events)
			For Each SourceEventRow As DataRow In mobj_SourceTable_Events.Rows
				drNewEvent = mobj_DestTable_EventList.NewRow
				drNewEvent.EventId = SourceEventRow("evs_pk")
				drNewEvent.Version = 2
				If Me.ConversionGateway.IsValidDate(SourceEventRow("evs_begin")) Then
					' The time part is stored as short time text and the date part separately, and
					' likewise for the end.
					drNewEvent.EventTime = CDate(SourceEventRow("evs_begin")).ToShortTimeString
					drNewEvent.EventDate = CDate(SourceEventRow("evs_begin")).Date
				End If
				If Me.ConversionGateway.IsValidDate(SourceEventRow("evs_end")) Then
					drNewEvent.EndTime = CDate(SourceEventRow("evs_end")).ToShortTimeString
					drNewEvent.EventEndDate = CDate(SourceEventRow("evs_end")).Date
				End If
				drNewEvent.EventName = Me.ConversionGateway.IFNull(SourceEventRow("evs_name"), "").ToString.Trim
				drNewEvent.Descr = Me.ConversionGateway.IFNull(SourceEventRow("evs_inetcomments"), "").ToString.Trim
				drNewEvent.DateCreated = Date.Now
				drNewEvent.DateChanged = Date.Now
				drNewEvent.Phone = ""
				drNewEvent.RelatedWebsite = ""
				drNewEvent.OrgEvent = False
				drNewEvent.IsPublic = True
				drNewEvent.MembersOnly = False
				drNewEvent.Internal = False
				drNewEvent.ProfileID = 0
				' The source attendance limit is copied directly.
				drNewEvent.MaxAttendees = SourceEventRow("evs_maxattend")
				If Me.ConversionGateway.IsValidDate(SourceEventRow("evs_end")) Then
					drNewEvent.Closed = IIf(CDate(SourceEventRow("evs_end").ToString.Trim) < Date.Now, True, False)
				Else
					drNewEvent.Closed = True
				End If
				drNewEvent.DisableRegistration = drNewEvent.Closed
				drNewEvent.SendQuestionsToEmail = ""
				drNewEvent.SpecialRegistrationURL = ""
				drNewEvent.ProjectID = 0
				mobj_DestTable_EventList.Rows.Add(drNewEvent)
			Next

			Me.ConversionGateway.PopulateEventListTable(mobj_DestTable_EventList, True, True, Nothing)

			Me.AddEventPrice()

		Catch ex As Exception
			' On failure a message box shows the error before it is rethrown, so the run waits for
			' someone to dismiss it.
			MsgBox(ex.Message)
			Throw New System.Exception(ex.GetBaseException.ToString)
		End Try
	End Sub
#End Region

#Region " AddEventPrice "
	''' <summary>
	''' Reads event components joined to their priced items and adds one price row per component
	''' key, skipping repeats. IDs are numbered from 1 in key order. Every price points at the
	''' catch-all revenue item. The mapping from component key to price ID is recorded for
	''' AddEventSignUpHistory.
	''' </summary>
	Public Overridable Sub AddEventPrice()
		Dim drNewEventPrice As dsEventPrice.EventPriceRow
		Dim intCounter As Integer = 1

		mobj_SourceDataAdapter.SelectCommand.CommandText = "select evc_evsfk, evc_name, itm_rate, evc_pk, evc_capacity, evc_attendees from mmevtcom inner join mmitm on evc_pk = mmitm.itm_parfk where evc_evsfk > 0 order by evc_pk"

		mobj_SourceDataAdapter.Fill(mobj_SourceTable_EventPrice)
		For Each SourceEventPriceRow As DataRow In mobj_SourceTable_EventPrice.Rows
			If Not mhst_EventPrice.Contains(SourceEventPriceRow("evc_pk").ToString.Trim) Then
				drNewEventPrice = mobj_DestTable_EventPrice.NewRow
				drNewEventPrice.EventID = SourceEventPriceRow("evc_evsfk")
				drNewEventPrice.EventPriceID = intCounter
				drNewEventPrice.ItemNum = mint_MiscRevItemNum
				drNewEventPrice.Descr = Me.ConversionGateway.IFNull(SourceEventPriceRow("evc_name"), "").ToString.Trim
				' The source component key is kept in Teasermessage, so each price can be traced
				' back to its source.
				drNewEventPrice.Teasermessage = SourceEventPriceRow("evc_pk").ToString.Trim
				drNewEventPrice.UnitPrice = Me.ConversionGateway.IFNull(SourceEventPriceRow("itm_rate"), 0)

				drNewEventPrice.IsPublic = True
				' A description containing "SPONSOR", in any case, marks the price as a
				' sponsorship.
				drNewEventPrice.IsSponsorShip = IIf(drNewEventPrice.Descr.ToUpper.Contains("SPONSOR"), True, False)
				' A null attendee count defaults to 1 per item, and a null capacity defaults to 0.
				drNewEventPrice.AttendeesForItem = Me.ConversionGateway.IFNull(SourceEventPriceRow("evc_attendees"), 1)
				drNewEventPrice.MaxItemsAvail = Me.ConversionGateway.IFNull(SourceEventPriceRow("evc_capacity"), 0)
				drNewEventPrice.DateChanged = Date.Now
				drNewEventPrice.DateCreated = Date.Now

				mhst_EventPrice.Add(SourceEventPriceRow("evc_pk").ToString.Trim, drNewEventPrice.EventPriceID)

				mobj_DestTable_EventPrice.Rows.Add(drNewEventPrice)
				intCounter += 1
			End If
		Next
		If mobj_DestTable_EventPrice.Rows.Count > 0 Then
			Me.ConversionGateway.PopulateEventPriceTable(mobj_DestTable_EventPrice, True, True, Nothing)
		End If
	End Sub
#End Region

#Region " AddEventSignUpHistory "
	''' <summary>
	''' Turns billing groups tied to event components into sign-ups for the billed organization,
	''' each with its attendees taken from the billed participants. Sign-up and attendee IDs are
	''' numbered from 1 locally. Both tables are written once at the end, and CleanEventHistory
	''' later removes rows that point to missing profiles or events.
	''' </summary>
	Public Overridable Sub AddEventSignUpHistory()
		Dim dest_EventSignups As New dsEventSignUps.EventSignUpsDataTable()
		Dim dest_EventAttendees As New dsEventAttendees.EventAttendeesDataTable()

		Dim intEventSignUpID As Integer = 1
		Dim intAttendeeID As Integer = 1
		Dim dr_EventSignupRow As dsEventSignUps.EventSignUpsRow
		Dim dr_EventAttendees As dsEventAttendees.EventAttendeesRow

		Dim dtEventHistory As New DataTable()
		' DISTINCT collapses duplicate joins across billing lines, so each group and component
		' pair gives one sign-up.
		mobj_SourceDataAdapter.SelectCommand.CommandText = "select distinct evc_evsfk, evc_pk, itm_pk, itm_rate, big_orgfk, big_pk, big_billconfk, big_date, org_name, con_firstname, con_lastname from mmbilgrp inner join mmbilhed on big_pk = bih_bigfk" & _
		" inner join mmbillin on bih_pk = bil_bihfk" & _
		" inner join mmitm on bil_itmfk = itm_pk" & _
		" inner join mmevtcom on big_parfk2 = evc_evsfk and itm_parfk = evc_pk" & _
		" inner join mmorg on big_orgfk = org_pk" & _
		" left outer join mmcon on big_billconfk = con_pk" & _
		" where big_orgfk > 0 and big_parfk2 > 0 order by big_orgfk"
		mobj_SourceDataAdapter.Fill(dtEventHistory)

		Dim intCount2 As Integer = dtEventHistory.Rows.Count

		For Each sourceRow As DataRow In dtEventHistory.Rows
			dr_EventSignupRow = dest_EventSignups.NewEventSignUpsRow
			dr_EventSignupRow.EventSignUpID = intEventSignUpID
			dr_EventSignupRow.EventID = sourceRow("evc_evsfk")
			dr_EventSignupRow.ProfileID = sourceRow("big_orgfk")
			dr_EventSignupRow.OrgProfileID = dr_EventSignupRow.ProfileID
			dr_EventSignupRow.FName = Me.ConversionGateway.IFNull(sourceRow("con_firstname"), "").ToString.Trim
			dr_EventSignupRow.LName = Me.ConversionGateway.IFNull(sourceRow("con_lastname"), "").ToString.Trim
			dr_EventSignupRow.OrgName = sourceRow("org_name").ToString.Trim
			' The price ID comes from mhst_EventPrice. A component that AddEventPrice did not
			' convert returns Nothing, which becomes 0 here.
			dr_EventSignupRow.EventPriceID = mhst_EventPrice(sourceRow("evc_pk").ToString.Trim)
			dr_EventSignupRow.Quantity = 1
			dr_EventSignupRow.Amount = Me.ConversionGateway.IFNull(sourceRow("itm_rate"), 0)
			dr_EventSignupRow.Comments = ""
			dr_EventSignupRow.SignUpDate = sourceRow("big_date")
			dr_EventSignupRow.DateCreated = Date.Now
			dr_EventSignupRow.DateChanged = Date.Now
			dest_EventSignups.Rows.Add(dr_EventSignupRow)

			Dim dtEventAttendees As New DataTable()
			dtEventAttendees.Clear()
			' Attendees are the participants on this billing group for items of this component,
			' with the contact name joined in when one exists.
			mobj_SourceDataAdapter.SelectCommand.CommandText = "select bir_confk, con_firstname, con_lastname from mmbilpar" & _
																" inner join mmbillin on bir_bilfk = bil_pk" & _
																" inner join mmitm on bil_itmfk = itm_pk" & _
																" inner join mmevtcom on itm_parfk = evc_pk" & _
																" left outer join mmcon on bir_confk = con_pk" & _
																" where bir_bigfk = " & CLng(sourceRow("big_pk")) & " and itm_parfk = " & CLng(sourceRow("evc_pk"))
			mobj_SourceDataAdapter.Fill(dtEventAttendees)
			For Each sourceAttendeesRow As DataRow In dtEventAttendees.Rows
				dr_EventAttendees = dest_EventAttendees.NewEventAttendeesRow
				dr_EventAttendees.AttendeeID = intAttendeeID
				dr_EventAttendees.EventSignUpID = dr_EventSignupRow.EventSignUpID
				' A contact key missing from mhst_IND, such as an inactive contact or one with a
				' blank name, returns Nothing and gives ProfileID 0. The source key is still kept
				' in Custom5.
				dr_EventAttendees.ProfileID = mhst_IND(sourceAttendeesRow("bir_confk").ToString.Trim)
				dr_EventAttendees.EventID = dr_EventSignupRow.EventID
				dr_EventAttendees.Attended = True
				dr_EventAttendees.FName = Me.ConversionGateway.IFNull(sourceAttendeesRow("con_firstname"), "").ToString.Trim
				dr_EventAttendees.LName = Me.ConversionGateway.IFNull(sourceAttendeesRow("con_lastname"), "").ToString.Trim
				dr_EventAttendees.OrgName = dr_EventSignupRow.OrgName
				dr_EventAttendees.Custom5 = sourceAttendeesRow("bir_confk").ToString.Trim
				dr_EventAttendees.DateChanged = Date.Now
				dr_EventAttendees.DateCreated = Date.Now
				dr_EventAttendees.ChangedBy = "wc conversion from LANROVIO"

				dest_EventAttendees.Rows.Add(dr_EventAttendees)
				intAttendeeID += 1
			Next

			intEventSignUpID += 1
		Next
		Me.ConversionGateway.PopulateEventSignUpsTable(dest_EventSignups, True, True, Nothing)
		Me.ConversionGateway.PopulateEventAttendeesTable(dest_EventAttendees, True, True, Nothing)
	End Sub
#End Region

#Region " AddAffFromMMMAL "
	''' <summary>
	''' Each named mailing list the contact belongs to becomes an affiliation of type 7 linked to
	''' the profile. Blank names are skipped, and AddAffPro handles repeats.
	''' </summary>
	Public Overridable Sub AddAffFromMMMAL(ByVal intProfileID As Integer, ByVal intSourceID As Integer)
		Dim dtNewAff As New DataTable()
		mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from mmmal, mmmallin where mmmal.mls_pk = mmmallin.mld_mlsfk and mmmallin.mld_confk = " + CStr(intSourceID)
		mobj_SourceDataAdapter.Fill(dtNewAff)
		For Each sourceRow As DataRow In dtNewAff.Rows
			If Me.ConversionGateway.IFNull(sourceRow("mls_name"), "").ToString.Trim <> "" Then
				Me.AddAffPro(intProfileID, sourceRow("mls_name").ToString.Trim, 7)
			End If
		Next
	End Sub
#End Region

#Region " AddAffFromMMPRG "
	''' <summary>
	''' Each named program the contact belongs to becomes an affiliation of type 0 linked to the
	''' profile. Blank names are skipped, and AddAffPro handles repeats.
	''' </summary>
	Public Overridable Sub AddAffFromMMPRG(ByVal intProfileID As Integer, ByVal intSourceID As Integer)
		Dim dtNewAff As New DataTable()
		mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from mmprg, mmprglin where mmprg.prg_pk = mmprglin.prl_prgfk and mmprglin.prl_confk = " & intSourceID
		mobj_SourceDataAdapter.Fill(dtNewAff)
		For Each sourceRow As DataRow In dtNewAff.Rows
			If Me.ConversionGateway.IFNull(sourceRow("prg_name"), "").ToString.Trim <> "" Then
				Me.AddAffPro(intProfileID, sourceRow("prg_name").ToString.Trim, 0)
			End If
		Next
	End Sub
#End Region

#Region " CleanEventHistory "
	''' <summary>
	''' Runs four deletes in one batch, in a deliberate order. Sign-ups for missing profiles go
	''' first, then attendees whose sign-up no longer exists (including those just removed), then
	''' prices and sign-ups for events that were not converted. It relies on profiles and events
	''' already being written.
	''' </summary>
	Public Overridable Sub CleanEventHistory()
		Try
			Dim mobj_Connection As New SqlClient.SqlConnection(Me.DestinationConnectionString)
			Dim mobj_Command As New SqlClient.SqlCommand

			mobj_Connection.Open()

			mobj_Command.Connection = mobj_Connection

			mobj_Command.CommandText = "delete from eventsignups where profileid not in(select profileid from profile)" & _
			" delete from eventattendees where eventsignupid not in(select eventsignupid from eventsignups)" & _
			" delete from eventprice where eventid not in(select eventid from eventlist)" & _
			" delete from eventsignups where eventid not in(select eventid from eventlist)"
			mobj_Command.ExecuteNonQuery()

		Catch ex As Exception
			Throw New System.Exception(ex.GetBaseException.ToString)
		End Try
	End Sub
#End Region

#Region " Add_MMORGCUS_Fields "
	''' <summary>
	''' Queues the organization's non-blank custom value as custom field 0. The query already
	''' excludes empty values, and the loop checks again after trimming.
	''' </summary>
	Public Overridable Sub Add_MMORGCUS_Fields(ByVal intProfileID As Integer)
		Try
			Dim dtMMORGCUS As New DataTable()

			mobj_SourceDataAdapter.SelectCommand.CommandText = "select ocu_custom010 from mmorgcus where ocu_orgfk = " + CStr(intProfileID) + " and ocu_custom010 <> ''"
			mobj_SourceDataAdapter.Fill(dtMMORGCUS)
			For Each dr_Source As DataRow In dtMMORGCUS.Rows
				If dr_Source("ocu_custom010").ToString.Trim <> "" Then
					Me.AddProfileCustomFields(intProfileID, dr_Source("ocu_custom010").ToString.Trim, 0)
				End If
			Next
		Catch ex As Exception
			Throw New System.Exception(ex.GetBaseException.ToString)
		End Try
	End Sub
#End Region

#Region " Add_MMCONCUS_Fields "
	''' <summary>
	''' Queues the contact's non-blank custom value as custom field 0 on the given profile, filtered
	''' the same way as the organization version.
	''' </summary>
	Public Overridable Sub Add_MMCONCUS_Fields(ByVal intCONPK As Integer, ByVal intProfileID As Integer)
		Try
			Dim dtMMCONCUS As New DataTable()

			mobj_SourceDataAdapter.SelectCommand.CommandText = "select ccu_custom009 from mmconcus where ccu_confk = " + CStr(intCONPK) + " and ccu_custom009 <> ''"
			mobj_SourceDataAdapter.Fill(dtMMCONCUS)
			For Each dr_Source As DataRow In dtMMCONCUS.Rows
				If dr_Source("ccu_custom009").ToString.Trim <> "" Then
					Me.AddProfileCustomFields(intProfileID, dr_Source("ccu_custom009").ToString.Trim, 0)
				End If
			Next
		Catch ex As Exception
			Throw New System.Exception(ex.GetBaseException.ToString)
		End Try
	End Sub
#End Region

#Region " AddProfileCustomFields "
	''' <summary>
	''' Only queues a row in the instance table, with no duplicate check. Nothing reaches the
	''' destination until PopulateTargetDatabase writes the custom fields table.
	''' </summary>
	Public Overridable Sub AddProfileCustomFields(ByVal intProfileID As Integer, ByVal strFieldValue As String, ByVal intCustomFieldID As Integer)
		Try
			Dim dr_Dest As dsProfileCustomFields.ProfileCustomFieldsRow
			dr_Dest = mobj_DestTable_ProfileCustomFields.NewProfileCustomFieldsRow
			dr_Dest.CustomFieldID = intCustomFieldID
			dr_Dest.ProfileID = intProfileID
			dr_Dest.FieldValue = strFieldValue
			mobj_DestTable_ProfileCustomFields.Rows.Add(dr_Dest)
		Catch ex As Exception
			Throw New System.Exception(ex.GetBaseException.ToString)
		End Try
	End Sub
#End Region
#End Region
End Class
