' Converts name, member, event and billing records from a SQL Server source into destination
' tables. The settings become connection strings; InitializeConversion then builds one reusable
' source SqlDataAdapter and the Belbenix_Conversion gateway. RunConversion loads revenue items,
' events with their prices, and profiles, and PopulateTargetDatabase then hands the accumulated
' tables to the gateway. Each mapping method overwrites the shared adapter's CommandText and
' parameter before filling a fresh DataTable, so source queries run strictly one after another.
' Hashtables and lists filled early are read by later steps, and a running counter gives
' ProfileIDs to individuals.
Imports WC = WelviNo
Imports System.Data.SqlClient
Imports PrisaLin.WC_UniversalConversion
Imports BraraLin

''' <summary>
''' Reads the source database through one shared SqlDataAdapter, builds destination rows in typed
''' in-memory tables, and writes them through Belbenix_Conversion. Lookup tables and counters below
''' are filled during a run and never reset.
''' </summary>
Public Class WC_CommonConversion_iMIS
    Inherits WC_ConversionBase
    Implements IWC_Conversion

    ''' <summary>
    ''' Member names double as setting names. CreateConversionSettingFromEnum stores Enum.GetName of
    ''' the member as the setting's Name, and GetConversionSettingFromEnum looks the setting up by
    ''' that same string. Renaming a member therefore changes which setting is found.
    ''' </summary>
    Public Enum ConversionSettingEnum
        None = 0
        Custom = 1
        Source_Database_ServerName = 5
        Source_Database_Catalog_Name = 6
        Source_Database_Username = 7
        Source_Database_Password = 8
        Destination_Database_ServerName = 9
        Destination_Database_Catalog_Name = 10
        Destination_Database_Username = 11
        Destination_Database_Password = 12
        New_Profiles_Starting_ProfileID = 13

    End Enum

    ''' <summary>
    ''' Next ProfileID for an individual profile. InitializeConversion replaces this initial value
    ''' with the New_Profiles_Starting_ProfileID setting. MapProfileDataRow adds one after each
    ''' individual, so every row built while mapping that individual reads the current value before
    ''' it moves on.
    ''' </summary>
    Private mint_INDNumber As Integer = 14000

    ''' <summary>
    ''' Destination gateway, created in InitializeConversion from DestinationConnectionString. Every
    ''' Populate call and the IFNull and IsValidDate helpers go through it, so no mapping method can
    ''' run before InitializeConversion.
    ''' </summary>
    Private mobj_ConversionGateway As Belbenix_Conversion
    Private mstr_SourceConnectionString As String = ""
    Private mstr_DestinationConnectionString As String = ""

    Private mobj_SourceConnectionObject As SqlConnection
    ''' <summary>
    ''' Single adapter shared by every source query. Each method sets CommandText, and at most one
    ''' parameter, just before Fill. A caller must therefore hold its results in its own DataTable
    ''' before the next query replaces the command.
    ''' </summary>
    Private mobj_SourceDataAdapter As SqlDataAdapter

    Private mobj_SourceTable_Profile As New DataTable
    ''' <summary>
    ''' Destination rows that MapProfileDataRow and its helpers add to. Most class-level destination
    ''' tables below are held in memory until PopulateTargetDatabase. RevenueItems, EventPrice and
    ''' ListingCategory are the exceptions: their own Add methods send them.
    ''' </summary>
    Private mobj_DestTable_Profile As New dsProfile.ProfileDataTable
    Private mobj_DestTable_ProfileRelations As New dsProfileRelations.ProfileRelationsDataTable
    Private mobj_DestTableProfileAddress As New dsProfileAddress.ProfileAddressDataTable

    ''' <summary>
    ''' Maps a trimmed company name to the source id used as that organisation's ProfileID.
    ''' Hashtable keys compare case-sensitively by default, so 'North Co' and 'NORTH CO' would
    ''' become two organisations. MapProfileDataRow reads it to link individuals to their employer
    ''' and to pass an organisation id to AddEventHistory.
    ''' </summary>
    Private mhst_ORG As New Hashtable
    ''' <summary>
    ''' Upper-cased, trimmed dup_match_key values that have already become individual profiles. Both
    ''' passes of AddProfiles check it, so a person met in the company pass is not added again in
    ''' the unrelated pass.
    ''' </summary>
    Private marl_IND As New ArrayList
    ''' <summary>
    ''' Hand-off from Add_Name_Demo_IND to MapProfileDataRow. Each call resets it to an empty
    ''' string, and MapProfileDataRow reads it immediately afterwards as the individual's cell
    ''' phone.
    ''' </summary>
    Private mstr_CellPhone As String = ""

    Private mobj_DestTable_ProfileNotes As New dsProfileNotes.ProfileNotesDataTable

    Private mobj_DestTable_Billing As New dsBilling.BillingDataTable

    Private mobj_DestTable_Member As New dsMember.MemberDataTable

    Private mobj_DestTable_ProfileCustomFields As New dsProfileCustomFields.ProfileCustomFieldsDataTable

    Private mobj_DestTable_AffPro As New DsAffPro.AffProDataTable
    Private mobj_DestTable_Affiliation As New dsAffiliation1.AffiliationDataTable
    ''' <summary>
    ''' Affiliation codes already added to the Affiliation table. Other codes are stored
    ''' upper-cased; the two fixed codes 'Member' and 'All' are stored as written.
    ''' </summary>
    Private marl_Aff As New ArrayList

    Private mobj_DestTable_RevenueItems As New DsRevenueItems.RevenueItemsDataTable

    Private mobj_DestTable_EventPrice As New dsEventPrice.EventPriceDataTable
    Private mobj_DestTable_EventSignUps As New dsEventSignUps.EventSignUpsDataTable
    Private mobj_DestTable_EventAttendees As New dsEventAttendees.EventAttendeesDataTable
    ''' <summary>
    ''' Next EventPriceID. It increases across all events, so price IDs are unique for the whole run
    ''' rather than per event.
    ''' </summary>
    Private mint_EventPriceID As Integer = 1
    ''' <summary>
    ''' Maps an upper-cased meeting code to the EventId assigned by AddEventList. AddEventHistory
    ''' resolves sign-ups through it, so events must be loaded before profiles.
    ''' </summary>
    Private mhst_Event As New Hashtable
    ''' <summary>
    ''' The key is the upper-cased meeting code followed directly by the trimmed, upper-cased
    ''' registrant_class. For example, meeting 'ANN' with class 'M' gives the key 'ANNM'. The value
    ''' is the EventPriceID.
    ''' </summary>
    Private mhst_EventPrice As New Hashtable
    ''' <summary>
    ''' order_number values already turned into sign-ups. An order returned by more than one bt_id
    ''' lookup is only converted the first time.
    ''' </summary>
    Private marl_EventSignUpID As New ArrayList

    Private mobj_DestTable_MemberActivity As New dsMemberActivity.MemberActivityDataTable
    Private mobj_SourceTable_Committee As New DataTable
    Private mobj_DestTable_Committee As New DsCommittee.CommitteeDataTable
    Private mobj_SourceTable_CommitteeMember As New DataTable
    Private mobj_DestTable_CommitteeMember As New DsCommitteeMember.CommitteeMemberDataTable

    Private mobj_DestTable_ListingCategory As New dsListingCategory.ListingCategoryDataTable

    ''' <summary>
    ''' Set when AddProfiles creates a new organisation and cleared after the next employer relation
    ''' is built. So only the first individual linked after each new organisation becomes its main
    ''' contact. When the row that creates the organisation also has a first and last name, that
    ''' same row's individual is the one.
    ''' </summary>
    Private mbol_MainContact As Boolean = False

    Private mint_InvoiceNum As Integer = 1
    ''' <summary>
    ''' Next LineItemID, counted across all profiles. Payment and adjustment rows reuse the ID of
    ''' the line item they are applied to, so each line item gets at most one of each.
    ''' </summary>
    Private mint_LineItemID As Integer = 1


    ''' <summary>
    ''' There is one flag per invoice-related table. AddTransactionsFromTrans passes True as the
    ''' gateway's second argument only for the first non-empty batch of that table during this
    ''' object's life, then sets the flag False.
    ''' </summary>
    Private mbol_FirstInvoiceInsert As Boolean = True
    Private mbol_FirstInvoiceLineItemInsert As Boolean = True
    Private mbol_FirstInvoicePaymentInsert As Boolean = True
    Private mbol_FirstPaymentHeaderInsert As Boolean = True
    Private mbol_FirstAdjustmentInsert As Boolean = True

    ''' <summary>
    ''' Resolves a setting by the enum member's name; for example, Source_Database_Catalog_Name
    ''' looks up the setting named 'Source_Database_Catalog_Name'. It only finds settings that carry
    ''' that exact name, such as those made by CreateConversionSettingFromEnum.
    ''' </summary>
    Public Function GetConversionSettingFromEnum(ByVal objEnum As ConversionSettingEnum) As WC.WC_ConversionSetting
        Dim objSetting As New WC.WC_ConversionSetting

        GetConversionSettingFromEnum = GetConversionSetting([Enum].GetName(GetType(ConversionSettingEnum), objEnum))

    End Function

    ''' <summary>
    ''' Builds a setting that is not yet registered; its Name is the enum member's name. Custom
    ''' leaves Name unset, so the caller must name it. The caller must still add the result to
    ''' ConversionSettings.
    ''' </summary>
    Public Function CreateConversionSettingFromEnum(ByVal objEnum As ConversionSettingEnum) As WC.WC_ConversionSetting
        Dim objSetting As New WC.WC_ConversionSetting
        If Not objEnum = ConversionSettingEnum.Custom Then
            objSetting.Name = [Enum].GetName(GetType(ConversionSettingEnum), objEnum)
        End If
        CreateConversionSettingFromEnum = objSetting
    End Function

    ''' <summary>
    ''' Sets the display Name and a fixed ConversionType. Settings are registered separately by
    ''' InitializeSettings.
    ''' </summary>
    Public Sub New()
        Name = "Sample Conversion"
        ConversionType = WC_ConversionBase.ConversionTypeEnum.CCAssist_FoxPro
    End Sub

    ''' <summary>
    ''' Registers every setting this conversion reads, with defaults. Both servers default to '\\'
    ''' plus the local machine name, and both catalogs default to SampleChamberDB.
    ''' InitializeConnectionStrings and InitializeConversion read these by name, so they depend on
    ''' this method having run first.
    ''' </summary>
    Public Overridable Sub InitializeSettings() Implements IWC_Conversion.InitializeSettings

        AddMessage("Initializing Settings " & Me.DisplayName)
        Dim objSetting_SourceServer As WC.WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Source_Database_ServerName)
        objSetting_SourceServer.Description = "Please enter the server name where your destination SQL Server database resides."
        objSetting_SourceServer.DataType = GetType(String)
        objSetting_SourceServer.Value = "\\" & My.Computer.Name

        Dim objSetting_SourceDatabase As WC.WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Source_Database_Catalog_Name)
        objSetting_SourceDatabase.Description = "Please enter the catalog name of your destination SQL Server database."
        objSetting_SourceDatabase.DataType = GetType(String)
        objSetting_SourceDatabase.Value = "SampleChamberDB"

        Dim objSetting_SourceUsername As WC.WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Source_Database_Username)
        objSetting_SourceUsername.Description = "Please enter your SQL Server destination database username."
        objSetting_SourceUsername.DataType = GetType(String)
        objSetting_SourceUsername.Value = ""

        Dim objSetting_SourcePassword As WC.WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Source_Database_Password)
        objSetting_SourcePassword.Description = "Please enter your SQL Server destination database password."
        objSetting_SourcePassword.DataType = GetType(String)
        objSetting_SourcePassword.Value = ""

        Dim objSetting_DestionationServer As WC.WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_ServerName)
        objSetting_DestionationServer.Description = "Please enter the server name where your destination SQL Server database resides."
        objSetting_DestionationServer.DataType = GetType(String)
        objSetting_DestionationServer.Value = "\\" & My.Computer.Name

        Dim objSetting_DestinationDatabase As WC.WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Catalog_Name)
        objSetting_DestinationDatabase.Description = "Please enter the catalog name of your destination SQL Server database."
        objSetting_DestinationDatabase.DataType = GetType(String)
        objSetting_DestinationDatabase.Value = "SampleChamberDB"

        Dim objSetting_DestinationUsername As WC.WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Username)
        objSetting_DestinationUsername.Description = "Please enter your SQL Server destination database username."
        objSetting_DestinationUsername.DataType = GetType(String)
        objSetting_DestinationUsername.Value = ""

        Dim objSetting_DestinationPassword As WC.WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Password)
        objSetting_DestinationPassword.Description = "Please enter your SQL Server destination database password."
        objSetting_DestinationPassword.DataType = GetType(String)
        objSetting_DestinationPassword.Value = ""

        Dim objSetting_NewProfilesStartingID As WC.WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.New_Profiles_Starting_ProfileID)
        objSetting_NewProfilesStartingID.Description = "Please enter the starting ProfielID for any new profiles that are created that do not already have a memberid in the source data."
        objSetting_NewProfilesStartingID.DataType = GetType(Integer)
        ' Default first ProfileID for individuals. InitializeConversion copies this value into
        ' mint_INDNumber.
        objSetting_NewProfilesStartingID.Value = 2500

        Me.ConversionSettings.Add(objSetting_SourceServer)
        Me.ConversionSettings.Add(objSetting_SourceDatabase)
        Me.ConversionSettings.Add(objSetting_SourceUsername)
        Me.ConversionSettings.Add(objSetting_SourcePassword)
        Me.ConversionSettings.Add(objSetting_DestionationServer)
        Me.ConversionSettings.Add(objSetting_DestinationDatabase)
        Me.ConversionSettings.Add(objSetting_DestinationUsername)
        Me.ConversionSettings.Add(objSetting_DestinationPassword)
        Me.ConversionSettings.Add(objSetting_NewProfilesStartingID)

    End Sub

    ''' <summary>
    ''' Builds both connection strings by joining the server, catalog, user and password settings as
    ''' Data Source, Initial Catalog, User ID and Password pairs separated by semicolons. All eight
    ''' settings registered by InitializeSettings must be present.
    ''' </summary>
    Public Sub InitializeConnectionStrings() Implements IWC_Conversion.InitializeConnectionStrings

        Me.SourceConnectionString = "Data Source=" & Me.GetConversionSettingFromEnum(ConversionSettingEnum.Source_Database_ServerName).Value &
                                ";Initial Catalog=" & Me.GetConversionSettingFromEnum(ConversionSettingEnum.Source_Database_Catalog_Name).Value &
                                ";User ID=" & Me.GetConversionSettingFromEnum(ConversionSettingEnum.Source_Database_Username).Value &
                                ";Password=" & Me.GetConversionSettingFromEnum(ConversionSettingEnum.Source_Database_Password).Value

        Me.DestinationConnectionString = "Data Source=" & Me.GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_ServerName).Value.ToString &
                                ";Initial Catalog=" & Me.GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Catalog_Name).Value.ToString &
                                ";User ID=" & Me.GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Username).Value.ToString &
                                ";Password=" & Me.GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Password).Value.ToString

    End Sub

    Sub InitializeDynamicSettings() Implements IWC_Conversion.InitializeDynamicSettings

    End Sub

    ''' <summary>
    ''' Creates the source connection without opening it; SqlDataAdapter.Fill opens a closed
    ''' connection and closes it again after each query. The CommandTimeout of 360 is in seconds and
    ''' applies to every source query, because they all share this SelectCommand. This must follow
    ''' InitializeConnectionStrings, since both connection strings are read here.
    ''' </summary>
    Public Overridable Sub InitializeConversion() Implements IWC_Conversion.InitializeConversion

        Try
            AddMessage("Intializing Conversion " & Me.Name)
            mobj_SourceConnectionObject = New SqlConnection(Me.SourceConnectionString)
            mobj_SourceDataAdapter = New SqlDataAdapter
            mobj_SourceDataAdapter.SelectCommand = New SqlCommand
            mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
            mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360

            mobj_ConversionGateway = New Belbenix_Conversion(DestinationConnectionString)
            Me.ConversionGateway = mobj_ConversionGateway
            ' Reads the starting ProfileID last. The setting's Value is converted implicitly to
            ' Integer, so a non-numeric value fails here.
            mint_INDNumber = GetConversionSettingFromEnum(ConversionSettingEnum.New_Profiles_Starting_ProfileID).Value
        Catch errInitialize As Exception
            Throw errInitialize
        End Try


    End Sub

    ''' <summary>
    ''' The order matters. Revenue items must exist before AddProfiles, because line items look up
    ''' their ItemNum and description in the revenue table. Events and prices must also exist first,
    ''' because sign-ups are resolved through mhst_Event and mhst_EventPrice. PopulateTargetDatabase
    ''' comes last, once every in-memory table is complete.
    ''' </summary>
    Public Overridable Sub RunConversion() Implements IWC_Conversion.RunConversion

        Try

            AddMessage("Running Conversion " & Me.Name)
            AddRevenueItem()
            AddEventList()
            AddProfiles()
            PopulateTargetDatabase()
            AddMessage("Conversion Completed")

        Catch err As Exception
            ' Only the innermost exception's full ToString text is kept, as the message of a new
            ' Exception. The helpers below wrap errors the same way, so that text can already
            ' contain an earlier wrapped exception's output.
            Throw New Exception(err.GetBaseException.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Clears all parameters before adding one, so each query here can use exactly one parameter.
    ''' Nothing becomes DBNull.Value, so the parameter is sent as SQL NULL rather than left without
    ''' a value.
    ''' </summary>
    Private Sub SetSourceParameter(ByVal strName As String, ByVal objValue As Object)
        mobj_SourceDataAdapter.SelectCommand.Parameters.Clear()
        mobj_SourceDataAdapter.SelectCommand.Parameters.AddWithValue(strName, If(objValue, DBNull.Value))
    End Sub

    'Stage 4 of conversion
    Public Overridable Sub PopulateTargetDatabase()

        ' Sends the accumulated tables in a fixed order: profiles first, then the tables whose
        ' rows carry a ProfileID. AffPro records are cleared through the gateway before the new
        ' ones are sent. Invoices, payments, adjustments, revenue items, events and prices have
        ' already been sent by their own methods, so only these tables go out here.
        mobj_ConversionGateway.ClearAllAffProRecords(Nothing)
        mobj_ConversionGateway.PopulateProfileTable(mobj_DestTable_Profile, True, True, Nothing)
        mobj_ConversionGateway.PopulateProfileRelations(mobj_DestTable_ProfileRelations, True, False, Nothing)
        mobj_ConversionGateway.PopulateMemberActivityTable(mobj_DestTable_MemberActivity, True, False, Nothing)
        mobj_ConversionGateway.PopulateBillingTable(mobj_DestTable_Billing, True, False, Nothing)
        mobj_ConversionGateway.PopulateMemberTable(mobj_DestTable_Member, True, False, Nothing)
        mobj_ConversionGateway.PopulateProfileCustomFieldsTable(mobj_DestTable_ProfileCustomFields, True, False, Nothing)
        mobj_ConversionGateway.PopulateProfileAddressTable(mobj_DestTableProfileAddress, False, False, Nothing)
        mobj_ConversionGateway.PopulateProfileNotesTable(mobj_DestTable_ProfileNotes, True, False, Nothing)
        mobj_ConversionGateway.PopulateAffiliationTable(mobj_DestTable_Affiliation, True, False, Nothing)
        mobj_ConversionGateway.PopulateAffProTable(mobj_DestTable_AffPro, False, False, Nothing)

        mobj_ConversionGateway.PopulateCommitteeMemberTable(mobj_DestTable_CommitteeMember, True, False, Nothing)

        mobj_ConversionGateway.PopulateEventSignUpsTable(mobj_DestTable_EventSignUps, True, True, Nothing)
        mobj_ConversionGateway.PopulateEventAttendeesTable(mobj_DestTable_EventAttendees, True, False, Nothing)

    End Sub

    ''' <summary>
    ''' Works in two passes over the source name table. The first pass, ordered by co_id and
    ''' company, creates one organisation per distinct trimmed company name. It also creates an
    ''' individual for each named person whose dup_match_key is new. Rows with member_type or status
    ''' 'ZZZ', or an id not above zero, are left out. The second pass takes people with an empty
    ''' company and adds only those whose key was not seen before.
    ''' </summary>
    Public Overridable Sub AddProfiles()

        Dim intCount As Integer = 0

        mobj_SourceDataAdapter.SelectCommand.CommandText = "select name.*, member_types.description, name_note.note, name_fin.renew_months, name_fin.renewed_thru" &
                    " from name left outer join member_types on member_types.member_type = name.member_type" &
                    " left outer join name_note on name_note.id = name.id" &
                    " left outer join name_fin on name_fin.id = name.id" &
                    " where name.member_type not in ('ZZZ') and name.status not in ('ZZZ') and (cast(name.id as integer) > 0)" &
                    " order by name.co_id, name.company"
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_Profile)

        intCount = mobj_SourceTable_Profile.Rows.Count

        For Each objSourceRow As DataRow In mobj_SourceTable_Profile.Rows
            ' Rows with a blank company are skipped here; the second query picks such people up
            ' later.
            If mobj_ConversionGateway.IFNull(objSourceRow("company"), "").ToString.Trim <> "" Then
                ' The organisation is created from the first row seen with its company name, and
                ' its ProfileID is that row's id. Later rows with the same name only add
                ' individuals.
                If Not mhst_ORG.Contains(mobj_ConversionGateway.IFNull(objSourceRow("company"), "").ToString.Trim) Then
                    AddMessage("ORG " & objSourceRow("id").ToString & " " & objSourceRow("company").ToString.Trim)
                    Dim objDestRow As dsProfile.ProfileRow = mobj_DestTable_Profile.NewProfileRow
                    objDestRow = MapProfileDataRow(objSourceRow, objDestRow, True)
                    mobj_DestTable_Profile.Rows.Add(objDestRow)
                    ' Recording the name right after mapping lets the individual on this same row,
                    ' mapped next, find its employer in mhst_ORG.
                    mhst_ORG.Add(mobj_ConversionGateway.IFNull(objSourceRow("company"), "").ToString.Trim, CInt(objSourceRow("id")))
                    mbol_MainContact = True
                End If
                ' An individual needs non-blank first and last names. Duplicates are judged only
                ' on the upper-cased, trimmed dup_match_key, so two rows with the same key but
                ' different names still yield one profile.
                If mobj_ConversionGateway.IFNull(objSourceRow("first_name"), "").ToString.Trim <> "" And mobj_ConversionGateway.IFNull(objSourceRow("last_name"), "").ToString.Trim <> "" Then
                    If Not marl_IND.Contains(objSourceRow("dup_match_key").ToString.ToUpper.Trim) Then
                        AddMessage("IND " & objSourceRow("first_name").ToString.Trim & " " & objSourceRow("last_name").ToString.Trim)
                        Dim objDestRow As dsProfile.ProfileRow = mobj_DestTable_Profile.NewProfileRow
                        objDestRow = MapProfileDataRow(objSourceRow, objDestRow, False)
                        mobj_DestTable_Profile.Rows.Add(objDestRow)
                        marl_IND.Add(objSourceRow("dup_match_key").ToString.ToUpper.Trim)
                    End If

                End If
            End If
        Next

        'Add Unrelated INDs Now
        Dim dtIND As New DataTable
        ' Unlike the first query, this one has no 'ZZZ' filter and no name_fin join.
        ' MapProfileDataRow does not read the name_fin columns, so their absence is harmless.
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select name.*, name_note.note, member_types.description from name left outer join member_types on member_types.member_type = name.member_type" &
                    " left outer join name_note on name_note.id = name.id" &
                    " where company = '' and (cast(name.id as integer) > 0)"
        mobj_SourceDataAdapter.Fill(dtIND)
        For Each objSourceRow As DataRow In dtIND.Rows
            If mobj_ConversionGateway.IFNull(objSourceRow("first_name"), "").ToString.Trim <> "" And mobj_ConversionGateway.IFNull(objSourceRow("last_name"), "").ToString.Trim <> "" Then
                If Not marl_IND.Contains(objSourceRow("dup_match_key").ToString.ToUpper.Trim) Then
                    Dim objDestRow As dsProfile.ProfileRow = mobj_DestTable_Profile.NewProfileRow
                    ' Passing bolINDUnrelated as True makes MapProfileDataRow also convert this
                    ' person's transactions. Individuals linked to a company do not get that.
                    objDestRow = MapProfileDataRow(objSourceRow, objDestRow, False, True)
                    mobj_DestTable_Profile.Rows.Add(objDestRow)
                    marl_IND.Add(objSourceRow("dup_match_key").ToString.ToUpper.Trim)
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Fills one destination profile row and, as side effects, the rows keyed by its ProfileID.
    ''' These include member activity, member and billing rows, affiliations, addresses, notes,
    ''' transactions and, for individuals, custom fields, event history and employer relations.
    ''' Organisations keep their source id as ProfileID. Individuals take mint_INDNumber and keep
    ''' their source id in UC1. The counter only advances at the end, so every side row for an
    ''' individual uses the same number.
    ''' </summary>
    Public Overridable Function MapProfileDataRow(ByVal SourceRow As DataRow, ByVal DestRow As dsProfile.ProfileRow,
                                                 ByVal blnOrganization As Boolean, Optional ByVal bolINDUnrelated As Boolean = False) As dsProfile.ProfileRow

        Try

            DestRow.OrgInd = blnOrganization

            DestRow.CustStatus = mobj_ConversionGateway.IFNull(SourceRow("member_type"), "").ToString.Trim
            DestRow.UC2 = mobj_ConversionGateway.IFNull(SourceRow("description"), "").ToString.Trim

            DestRow.UC3 = mobj_ConversionGateway.IFNull(SourceRow("org_code"), "").ToString.Trim

            ' exclude_mail and member_record are converted implicitly to Boolean. A true
            ' exclude_mail sets PreferedContact to 'None', which later also turns off
            ' ReceivesCommunication on the employer relation.
            If SourceRow("exclude_mail") Then
                DestRow.PreferedContact = "None"
            End If

            If SourceRow("member_record") Then
                DestRow.Member = True
            End If

            ' In the organisation branch, all name fields come from company, and toll_free, when
            ' present, is formatted into HomePhone.
            If DestRow.OrgInd Then
                DestRow.ProfileId = SourceRow("id")
                DestRow.OrgName = SourceRow("company").ToString.Trim
                DestRow.ReportName = SourceRow("company").ToString.Trim
                DestRow.ASF = SourceRow("company").ToString.Trim
                If SourceRow("toll_free").ToString.Trim <> "" Then
                    DestRow.HomePhone = FormatPhone(SourceRow("toll_free").ToString.Trim)
                End If

                ' A valid join_date adds a Join activity. For members it also adds a Member row
                ' with that date and a Billing row anchored on its month; a join date in March
                ' gives AnchorMonth 3. Members without a valid date get MemberSince 1/1/1900 and
                ' AnchorMonth 1.
                If mobj_ConversionGateway.IsValidDate(SourceRow("join_date")) Then
                    AddMemberActivity(DestRow.ProfileId, 1, "Join", SourceRow("join_date"), "Initial Member Signup")
                    If DestRow.Member Then
                        AddMember(DestRow.ProfileId, SourceRow("Join_Date"))
                        AddBilling(DestRow.ProfileId, (CType(SourceRow("Join_Date"), Date)).Month)
                    End If
                Else
                    If DestRow.Member Then
                        AddMember(DestRow.ProfileId, CDate("1/1/1900"))
                        AddBilling(DestRow.ProfileId, 1)
                    End If
                End If

                ' Member status 'D' adds a Drop activity dated with member_status_date.
                If mobj_ConversionGateway.IFNull(SourceRow("member_status"), "").ToString.Trim = "D" Then
                    AddMemberActivity(DestRow.ProfileId, 3, "Drop", SourceRow("member_status_date"), "Drop Membership")
                End If

                ' A non-blank chapter becomes an affiliation with AffCodeTypeID 5, linked to this
                ' profile.
                If mobj_ConversionGateway.IFNull(SourceRow("chapter"), "").ToString.Trim <> "" Then
                    MapAffPro(DestRow.ProfileId, SourceRow("chapter").ToString.Trim, 5)
                End If
            Else
                ' In the individual branch, the counter value, not the source id, becomes the
                ' ProfileID. OrgName stays empty, because the link to the company is made through
                ' ProfileRelations further down.
                DestRow.ProfileId = mint_INDNumber
                DestRow.UC1 = SourceRow("id").ToString.Trim
                DestRow.OrgName = "" 'Taking out orgname to allow for creating of the organization relationship for contacts
                ' Title, the middle_name value and Website are cut to their destination column's
                ' MaxLength with Left, so longer source values are shortened rather than rejected.
                DestRow.Title = Left(mobj_ConversionGateway.IFNull(SourceRow("title"), "").ToString.Trim, mobj_DestTable_Profile.TitleColumn.MaxLength)
                DestRow.Email = mobj_ConversionGateway.IFNull(SourceRow("email"), "").ToString.Trim
                DestRow.HomePhone = FormatPhone(mobj_ConversionGateway.IFNull(SourceRow("home_phone"), "").ToString.Trim)
                DestRow.Prefix = mobj_ConversionGateway.IFNull(SourceRow("prefix"), "").ToString.Trim
                DestRow.Suffix = mobj_ConversionGateway.IFNull(SourceRow("suffix"), "").ToString.Trim
                DestRow.Mi = Left(mobj_ConversionGateway.IFNull(SourceRow("middle_name"), "").ToString.Trim, mobj_DestTable_Profile.MiColumn.MaxLength)
                DestRow.FirstName = mobj_ConversionGateway.IFNull(SourceRow("first_name"), "").ToString.Trim
                DestRow.LastName = mobj_ConversionGateway.IFNull(SourceRow("last_name"), "").ToString.Trim
                ' Builds the name from an optional prefix, the first name, the middle_name value
                ' and the last name, with ', ' before any suffix. For example, 'Dr', 'Ann', 'B',
                ' 'Lee' and 'Jr' give 'Dr Ann B Lee, Jr', and ASF below becomes 'Lee, Ann'.
                DestRow.ReportName = IIf(DestRow.Prefix = "", "", DestRow.Prefix & " ") &
                                     mobj_ConversionGateway.IFNull(SourceRow("first_name"), "").ToString.Trim &
                                     IIf(DestRow.Mi = "", "", " " & DestRow.Mi & " ") &
                                     SourceRow("last_name").ToString.Trim &
                                     IIf(DestRow.Suffix = "", "", ", " & DestRow.Suffix)
                DestRow.ASF = DestRow.LastName & ", " & DestRow.FirstName
                DestRow.Gender = mobj_ConversionGateway.IFNull(SourceRow("gender"), "").ToString.Trim
                DestRow.SalInformal = mobj_ConversionGateway.IFNull(SourceRow("informal"), "").ToString.Trim
                ' BirthDate is set only for a valid birth_date; otherwise the column keeps the
                ' row's default.
                If mobj_ConversionGateway.IsValidDate(SourceRow("birth_date")) Then
                    DestRow.BirthDate = SourceRow("birth_date")
                End If

                If mobj_ConversionGateway.IFNull(SourceRow("functional_title"), "").ToString.Trim <> "" Then
                    MapAffPro(DestRow.ProfileId, SourceRow("functional_title").ToString.Trim, 0)
                End If

                If mobj_ConversionGateway.IsValidDate(SourceRow("join_date")) Then
                    AddMemberActivity(DestRow.ProfileId, 1, "Join", SourceRow("join_date"), "Initial Member Signup")
                    If DestRow.Member Then
                        AddMember(DestRow.ProfileId, CType(SourceRow("Join_Date"), Date))
                        AddBilling(DestRow.ProfileId, (CType(SourceRow("Join_Date"), Date)).Month)
                    End If
                Else
                    If DestRow.Member Then
                        AddMember(DestRow.ProfileId, CDate("1/1/1900"))
                        AddBilling(DestRow.ProfileId, 1)
                    End If
                End If

                If mobj_ConversionGateway.IFNull(SourceRow("member_status"), "").ToString.Trim = "D" Then
                    AddMemberActivity(DestRow.ProfileId, 3, "Drop", SourceRow("member_status_date"), "Drop Membership")
                End If

                If mobj_ConversionGateway.IFNull(SourceRow("chapter"), "").ToString.Trim <> "" Then
                    MapAffPro(DestRow.ProfileId, SourceRow("chapter").ToString.Trim, 5)
                End If

                ' Must run before CellPhone is read. Add_Name_Demo_IND fills mstr_CellPhone and
                ' adds affiliations and custom fields for this ProfileID.
                Add_Name_Demo_IND(DestRow.UC1, DestRow.ProfileId)
                DestRow.CellPhone = mstr_CellPhone

                Dim intOrgID As Integer = 0
                ' A Hashtable returns Nothing for an unknown key, which becomes 0 here. Unrelated
                ' individuals have a blank company, so they pass 0, and AddEventHistory then files
                ' their sign-ups under their own ProfileID.
                intOrgID = mhst_ORG(SourceRow("company").ToString.Trim)

                ' Runs while mint_INDNumber still equals this individual's ProfileID;
                ' AddEventHistory reads that value for attendee rows.
                AddEventHistory(DestRow.UC1, intOrgID)

            End If

            ' The main address, found by address_num_1, goes onto the profile row itself. Only the
            ' first matching name_address row is used. With no match, the address fields keep
            ' their defaults.
            Dim dtAddresses As New DataTable
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from name_address where name_address.address_num = @address_num"
            SetSourceParameter("@address_num", SourceRow("address_num_1"))
            mobj_SourceDataAdapter.Fill(dtAddresses)
            If dtAddresses.Rows.Count > 0 Then
                Dim objAddressRow As DataRow = dtAddresses.Rows(0)
                DestRow.Address1 = mobj_ConversionGateway.IFNull(objAddressRow("address_1"), "").ToString.Trim
                DestRow.Address2 = mobj_ConversionGateway.IFNull(objAddressRow("address_2"), "")
                DestRow.City = mobj_ConversionGateway.IFNull(objAddressRow("city"), "")
                DestRow.State = mobj_ConversionGateway.IFNull(objAddressRow("state_province"), "")
                DestRow.Country = mobj_ConversionGateway.IFNull(objAddressRow("country"), "")
                DestRow.County = mobj_ConversionGateway.IFNull(objAddressRow("county"), "")

                ' Splits the ZIP code. The first five characters go to Zip. If the trimmed value
                ' is longer than six, the part after the fifth character, with dashes removed,
                ' goes to ZipExt. So '12345-6789' gives '12345' and '6789', '123456' gives '12345'
                ' and '', and anything shorter than five characters clears both.
                If Len(objAddressRow("zip").ToString.Trim) >= 5 Then
                    DestRow.Zip = objAddressRow("zip").ToString.Trim.Substring(0, 5)
                    If Len(objAddressRow("zip").ToString.Trim) > 6 Then
                        DestRow.ZipExt = (objAddressRow("zip").ToString.Trim.Replace("-", "")).Substring(5)
                    Else
                        DestRow.ZipExt = ""
                    End If
                Else
                    DestRow.Zip = ""
                    DestRow.ZipExt = ""
                End If

            End If

            ' Mailing and billing addresses become separate ProfileAddress rows only when their
            ' number differs from address_num_1. When the numbers match, that address is already
            ' the one on the profile row.
            If SourceRow("address_num_1") <> SourceRow("mail_address_num") Then
                MapAddress("Mailing", SourceRow("mail_address_num"), DestRow.ProfileId)
            End If

            If SourceRow("address_num_1") <> SourceRow("bill_address_num") Then
                MapAddress("Billing", SourceRow("bill_address_num"), DestRow.ProfileId)
            End If

            ' WorkPhone is always formatted and marked as the default phone, even when the source
            ' value is empty.
            DestRow.WorkPhone = FormatPhone(SourceRow("work_phone").ToString.Trim)
            DestRow.PhoneDefault = "Work"
            DestRow.Fax = FormatPhone(mobj_ConversionGateway.IFNull(SourceRow("fax"), "").ToString.Trim)
            DestRow.Website = Left(mobj_ConversionGateway.IFNull(SourceRow("website"), "").ToString.Trim, mobj_DestTable_Profile.WebsiteColumn.MaxLength)

            ' A non-blank note from name_note becomes one ProfileNotes row under this ProfileID.
            If mobj_ConversionGateway.IFNull(SourceRow("note"), "").ToString.Trim <> "" Then
                Dim objProfileNoteRow As dsProfileNotes.ProfileNotesRow = mobj_DestTable_ProfileNotes.NewProfileNotesRow
                objProfileNoteRow.ProfileID = DestRow.ProfileId
                objProfileNoteRow.Notes = SourceRow("note").ToString.Trim
                mobj_DestTable_ProfileNotes.Rows.Add(objProfileNoteRow)
            End If

            ' Transactions are converted only for organisations and unrelated individuals. They
            ' are found by this row's source id, used as bt_id. The address fields above must
            ' already be set, because invoices copy them.
            If DestRow.OrgInd Or bolINDUnrelated Then
                AddTransactionsFromTrans(DestRow, SourceRow("id"))
            End If

            DestRow.DateCreated = Date.Now
            DestRow.DateChanged = Date.Now

            ' An individual with a company gets a pair of relation rows. The first marks the
            ' organisation as Employer of the individual; the second is the inverse Employee row,
            ' with IDs and types swapped. intOrgID is 0 when the company is not in mhst_ORG, and
            ' then no relation is made.
            If Not blnOrganization And (mobj_ConversionGateway.IFNull(SourceRow("company"), "").ToString.Trim <> "") Then
                'This is an INDVIDUAL record associated to an organization record
                Dim intOrgID As Integer = mhst_ORG.Item(SourceRow("company").ToString.Trim)
                If intOrgID > 0 Then
                    Dim objRelationRowA As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
                    Dim objRelationRowB As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow

                    objRelationRowA.ProfileID = intOrgID
                    ' mint_INDNumber still holds this individual's ProfileID here, because it is
                    ' only incremented further down.
                    objRelationRowA.RelProfileID = mint_INDNumber
                    objRelationRowA.RelationTypeID = 1 'Employer
                    objRelationRowA.RelationType = "Employer"
                    objRelationRowA.InvRelationTypeID = 2 'Employee
                    objRelationRowA.InvRelationType = "Employee"
                    objRelationRowA.Title = DestRow.Title
                    objRelationRowA.DateChanged = Date.Now
                    objRelationRowA.DateCreated = Date.Now
                    ' Only the first individual linked after a new organisation gets MainContact
                    ' True. Clearing the flag immediately stops later employees from getting it.
                    objRelationRowA.MainContact = mbol_MainContact
                    mbol_MainContact = False
                    ' The employee receives communication unless exclude_mail set PreferedContact
                    ' to 'None'.
                    objRelationRowA.ReceivesCommunication = IIf(DestRow.PreferedContact = "None", False, True)
                    mobj_DestTable_ProfileRelations.Rows.Add(objRelationRowA)

                    objRelationRowB.ProfileID = objRelationRowA.RelProfileID
                    objRelationRowB.RelProfileID = objRelationRowA.ProfileID
                    objRelationRowB.RelationTypeID = objRelationRowA.InvRelationTypeID
                    objRelationRowB.RelationType = objRelationRowA.InvRelationType
                    objRelationRowB.InvRelationTypeID = objRelationRowA.RelationTypeID
                    objRelationRowB.InvRelationType = objRelationRowA.RelationType
                    ' The inverse row never has a title, a main contact or communication set.
                    objRelationRowB.Title = ""
                    objRelationRowB.DateChanged = Date.Now
                    objRelationRowB.DateCreated = Date.Now
                    objRelationRowB.MainContact = False
                    objRelationRowB.ReceivesCommunication = False

                    mobj_DestTable_ProfileRelations.Rows.Add(objRelationRowB)

                End If
            End If


            ' Advances the individual counter last, after every side row has used the current
            ' value. Organisations do not use up a number: starting at 2500, the first two
            ' individuals get 2500 and 2501 however many organisations come between them.
            If Not blnOrganization Then
                mint_INDNumber = mint_INDNumber + 1
            End If

            Return DestRow


        Catch err As Exception
            Throw New Exception(err.GetBaseException.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Adds a yearly membership billing row that starts this calendar year on day 1 of
    ''' intAnchorMonth. ItemNum, amount per cycle and yearly amount are all 0, so no price is
    ''' carried over from the source.
    ''' </summary>
    Public Overridable Sub AddBilling(ByVal intProfileID As Integer, ByVal intAnchorMonth As Integer)

        Try


            Dim dblAmountPerCycle As Double = 0
            Dim dblYearlyCost As Double = 0


            Dim objBillingRow As dsBilling.BillingRow = mobj_DestTable_Billing.NewBillingRow
            objBillingRow.ProfileID = intProfileID
            objBillingRow.AnchorDay = 1
            objBillingRow.StartingYear = Date.Now.Year
            objBillingRow.ItemNum = 0
            objBillingRow.RevenueItem = "Membership Investment"
            objBillingRow.Quantity = 1
            objBillingRow.BillingCycle = "Every 12 Months"
            objBillingRow.AnchorMonth = intAnchorMonth
            objBillingRow.DateCreated = Date.Now
            objBillingRow.DateChanged = Date.Now
            objBillingRow.AmountPerCycle = dblAmountPerCycle
            objBillingRow.YearlyAmount = dblYearlyCost
            mobj_DestTable_Billing.Rows.Add(objBillingRow)

        Catch err As Exception
            Throw New Exception(err.GetBaseException.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Adds one Member row. MemberSince is the join date, or 1/1/1900 when MapProfileDataRow found
    ''' no valid join date.
    ''' </summary>
    Public Overridable Sub AddMember(ByVal intProfileID As Integer, ByVal dteMemberSince As DateTime)

        Try
            Dim objMemberRow As dsMember.MemberRow = mobj_DestTable_Member.NewMemberRow
            objMemberRow.ProfileID = intProfileID
            objMemberRow.MemberSince = dteMemberSince
            objMemberRow.DateCreated = Date.Now
            objMemberRow.DateChanged = Date.Now

            mobj_DestTable_Member.Rows.Add(objMemberRow)
        Catch err As Exception
            Throw New Exception(err.GetBaseException.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds invoices for one source id, used as bt_id. Each distinct invoice_reference_num
    ''' among AR/IN transactions dated from 1/1/2000 with a positive amount becomes one invoice. Its
    ''' DIST/IN charges become line items, and its payment and adjustment totals are spread over
    ''' those line items in order. The five tables are local and sent at the end of each call, so
    ''' each profile's financial rows are written as soon as that profile is mapped.
    ''' </summary>
    Public Overridable Sub AddTransactionsFromTrans(ByVal DestRow As dsProfile.ProfileRow, ByVal strSourceID As String)

        Dim objInvoiceTable As New dsInvoice.InvoiceDataTable
        Dim objInvoiceLineItemTable As New dsInvoiceLineItem.InvoiceLineItemDataTable
        Dim objInvoicePaymentsTable As New dsInvoicePayments.InvoicePaymentsDataTable
        Dim objPaymentHeaderTable As New dsPaymentHeader.PaymentHeaderDataTable
        Dim objAdjustmentsTable As New dsAdjustments.AdjustmentsDataTable

        Dim dtAR As New DataTable
        Dim arlARN As New ArrayList
        Dim objPaymentsRow As DataRow = Nothing
        Dim objAdjustmentSourceRow As DataRow = Nothing
        ' Ordering by invoice_reference_num and trans_number means the first row of each invoice
        ' has its lowest trans_number, and that row supplies the invoice date.
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from trans where transaction_type = 'AR' and journal_type = 'IN' and transaction_date >= '1/1/2000' and amount > 0 and bt_id = @bt_id" &
                                                           " order by invoice_reference_num, trans_number"
        SetSourceParameter("@bt_id", strSourceID)
        mobj_SourceDataAdapter.Fill(dtAR)

        Dim intARCount As Integer = dtAR.Rows.Count

        For Each objRow As DataRow In dtAR.Rows
            ' arlARN stops later rows of an invoice already handled from creating a second one. It
            ' is local to this call, so the same reference under another bt_id still becomes a new
            ' invoice.
            If Not arlARN.Contains(objRow("invoice_reference_num").ToString.Trim) Then
                arlARN.Add(objRow("invoice_reference_num").ToString.Trim)
                Dim objInvoiceRow As dsInvoice.InvoiceRow = objInvoiceTable.NewInvoiceRow

                AddMessage("bt_id " & objRow("bt_id") & " INV trans_number " & objRow("trans_number").ToString.Trim & " invoice_reference_num " & mobj_ConversionGateway.IFNull(objRow("invoice_reference_num"), "").ToString.Trim)

                Dim dblBalPayments As Double = 0
                Dim dtPayments As New DataTable
                ' The outer loop already holds its results in dtAR, so reusing the shared adapter
                ' for these per-invoice queries does not disturb it.
                mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from trans" &
                                                                   " where ((transaction_type = 'AR' and journal_type = 'PAY') or (transaction_type = 'TR' and journal_type = 'IN')) and invoice_credits > 0 and invoice_reference_num = @invoice_reference_num"
                SetSourceParameter("@invoice_reference_num", objRow("invoice_reference_num"))
                mobj_SourceDataAdapter.Fill(dtPayments)
                Dim intTempPayments As Integer = dtPayments.Rows.Count
                ' dblBalPayments is the sum of invoice_credits over all payment rows. After the
                ' loop, objPaymentsRow still refers to the last of them, and that row's check
                ' number and date label every payment row this invoice produces.
                For Each objPaymentsRow In dtPayments.Rows
                    dblBalPayments += objPaymentsRow("invoice_credits")
                Next

                Dim dblBalAdjustments As Double = 0
                Dim dtAdjustments As New DataTable
                mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from trans where (journal_type in ('CM', 'DM') or (journal_type = 'IN' and invoice_charges < 0)) and" &
                                                                   " transaction_type = 'DIST' and invoice_reference_num = @invoice_reference_num"
                SetSourceParameter("@invoice_reference_num", objRow("invoice_reference_num"))
                mobj_SourceDataAdapter.Fill(dtAdjustments)
                Dim intTempAdjustments As Integer = dtAdjustments.Rows.Count
                ' The net adjustment is charges minus credits over the adjustment rows, so a
                ' single credit of 30 gives -30. objAdjustmentSourceRow is left on the last row
                ' and supplies the adjustment date.
                For Each objAdjustmentSourceRow In dtAdjustments.Rows
                    dblBalAdjustments -= objAdjustmentSourceRow("invoice_credits")
                    dblBalAdjustments += objAdjustmentSourceRow("invoice_charges")
                Next

                AddMessage("Payments:  " & dblBalPayments & " Adjustments:  " & dblBalAdjustments)

                objInvoiceRow.ProfileID = DestRow.ProfileId
                ' The source reference number is kept as InvoiceNum, and line items, payments and
                ' adjustments refer to it.
                objInvoiceRow.InvoiceNum = objRow("invoice_reference_num")

                If mobj_ConversionGateway.IsValidDate(objRow("transaction_date")) Then
                    objInvoiceRow.InvoiceDate = objRow("transaction_date")
                Else
                    objInvoiceRow.InvoiceDate = CDate("1/1/1900")
                End If

                ' DateDue equals the invoice date. Without a valid transaction_date, both are
                ' 1/1/1900.
                objInvoiceRow.DateDue = objInvoiceRow.InvoiceDate

                objInvoiceRow.Attention = ""

                objInvoiceRow.BillToName = DestRow.ReportName

                ' The bill-to fields copy the address that MapProfileDataRow has already put on
                ' the profile row.
                objInvoiceRow.BillToAddress1 = DestRow.Address1
                objInvoiceRow.BillToAddress2 = DestRow.Address2
                objInvoiceRow.BillToCity = DestRow.City
                objInvoiceRow.BillToState = DestRow.State
                objInvoiceRow.BillToZip = DestRow.Zip
                objInvoiceRow.BillToZipExt = DestRow.ZipExt
                objInvoiceRow.DiscountAmount = 0
                objInvoiceRow.AmountPaid = 0
                objInvoiceRow.DateCreated = Date.Now
                objInvoiceRow.DateChanged = Date.Now

                ' TotalCost starts at 0 and grows by each line item's amount below.
                objInvoiceRow.TotalCost = 0
                objInvoiceRow.ReferenceNum = "iMIS Reference:  " & mobj_ConversionGateway.IFNull(objRow("invoice_reference_num"), "").ToString.Trim

                Dim dtInvoiceLineItems As New DataTable
                mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from trans" &
                                                                   " where transaction_type = 'DIST' and journal_type = 'IN' and invoice_charges > 0 and invoice_reference_num = @invoice_reference_num"
                SetSourceParameter("@invoice_reference_num", objRow("invoice_reference_num"))
                mobj_SourceDataAdapter.Fill(dtInvoiceLineItems)
                Dim intCount = dtInvoiceLineItems.Rows.Count

                ' Line items keep source order. The query keeps only positive invoice_charges, so
                ' TotalCost is positive once a line's amount is added. As a result, every line is
                ' kept, and so is every invoice that has at least one line item.
                For Each objLineItemRow As DataRow In dtInvoiceLineItems.Rows
                    Dim objInvoiceLineItemRow As dsInvoiceLineItem.InvoiceLineItemRow = objInvoiceLineItemTable.NewInvoiceLineItemRow
                    Dim dblLineItemRemainingAmount As Double = 0

                    AddMessage("LI trans_number " & objLineItemRow("trans_number").ToString.Trim & " invoice_reference_num " & mobj_ConversionGateway.IFNull(objLineItemRow("invoice_reference_num"), "").ToString.Trim & " " & objLineItemRow("invoice_charges").ToString)

                    objInvoiceLineItemRow.LineItemID = mint_LineItemID
                    objInvoiceLineItemRow.InvoiceNum = objInvoiceRow.InvoiceNum
                    objInvoiceLineItemRow.Descr = (mobj_ConversionGateway.IFNull(objLineItemRow("description"), "").ToString.Trim & " " & mobj_ConversionGateway.IFNull(objLineItemRow("reference_1"), "").ToString.Trim).Trim
                    ' ItemNum and Item come from the revenue table built by AddRevenueItem,
                    ' matched on product_code. An unknown code gives 0 and an empty string.
                    objInvoiceLineItemRow.ItemNum = GetRevenueItemNum(objLineItemRow("product_code").ToString.Trim)
                    objInvoiceLineItemRow.Item = GetRevenueItemDesc(objLineItemRow("product_code").ToString.Trim)
                    objInvoiceLineItemRow.Amount = objLineItemRow("invoice_charges")

                    dblLineItemRemainingAmount = objInvoiceLineItemRow.Amount

                    objInvoiceRow.TotalCost += objInvoiceLineItemRow.Amount
                    objInvoiceLineItemRow.UnitPrice = objLineItemRow("unit_price")
                    ' Quantities that are not positive become 1.
                    objInvoiceLineItemRow.Quantity = IIf(objLineItemRow("quantity") > 0, objLineItemRow("quantity"), 1)
                    ' ApplyDate is the effective_date or, failing that, the invoice date. The
                    ' service period runs from ApplyDate to paid_thru, or ends at ApplyDate itself
                    ' when paid_thru is invalid.
                    If mobj_ConversionGateway.IsValidDate(objLineItemRow("effective_date")) Then
                        objInvoiceLineItemRow.ApplyDate = objLineItemRow("effective_date")
                    Else
                        objInvoiceLineItemRow.ApplyDate = objInvoiceRow.InvoiceDate
                    End If
                    objInvoiceLineItemRow.ServicePeriod_StartPeriod = objInvoiceLineItemRow.ApplyDate
                    If mobj_ConversionGateway.IsValidDate(objLineItemRow("paid_thru")) Then
                        objInvoiceLineItemRow.ServicePeriod_EndPeriod = objLineItemRow("paid_thru")
                    Else
                        objInvoiceLineItemRow.ServicePeriod_EndPeriod = objInvoiceLineItemRow.ApplyDate
                    End If
                    objInvoiceLineItemRow.DateCreated = Date.Now
                    objInvoiceLineItemRow.DateChanged = Date.Now

                    ' Payments are allocated per line. Each line gets at most one payment row, for
                    ' the smaller of the line amount and the remaining payment balance. For lines
                    ' of 100 and 50 with payments of 120, the first line gets 100 (balance 20),
                    ' the second gets 20 (balance 0), and AmountPaid ends at 120.
                    If dblBalPayments > 0 And dblLineItemRemainingAmount > 0 Then
                        Dim objPaymentHeaderRow As dsPaymentHeader.PaymentHeaderRow = objPaymentHeaderTable.NewPaymentHeaderRow
                        Dim objInvoicePaymentsRow As dsInvoicePayments.InvoicePaymentsRow = objInvoicePaymentsTable.NewInvoicePaymentsRow

                        AddMessage("PAY transaction_date " & objPaymentsRow("transaction_date").ToString.Trim & " dblBalPayments " & dblBalPayments.ToString)
                        ' PaymentID and PaymentHeaderID reuse the LineItemID, which pairs each
                        ' payment row one-to-one with its header row and its line item.
                        objInvoicePaymentsRow.PaymentID = objInvoiceLineItemRow.LineItemID
                        objInvoicePaymentsRow.PaymentHeaderID = objInvoicePaymentsRow.PaymentID

                        ' A check_number starting with 'V', 'M' or 'A' is recorded as payment type
                        ' 3, 'Credit Card'. Anything else is type 2, 'Check'.
                        If objPaymentsRow("check_number").ToString.StartsWith("V") Or objPaymentsRow("check_number").ToString.StartsWith("M") Or objPaymentsRow("check_number").ToString.StartsWith("A") Then
                            objInvoicePaymentsRow.PaymentTypeID = 3
                            objInvoicePaymentsRow.PaymentType = "Credit Card"
                        Else
                            objInvoicePaymentsRow.PaymentTypeID = 2
                            objInvoicePaymentsRow.PaymentType = "Check"
                        End If
                        objInvoicePaymentsRow.CheckNum = objPaymentsRow("check_number").ToString.Trim
                        objInvoicePaymentsRow.ProfileID = objInvoiceRow.ProfileID
                        If dblBalPayments > objInvoiceLineItemRow.Amount Then
                            objInvoicePaymentsRow.Amount = objInvoiceLineItemRow.Amount
                        Else
                            objInvoicePaymentsRow.Amount = dblBalPayments
                        End If
                        dblBalPayments -= objInvoicePaymentsRow.Amount
                        dblLineItemRemainingAmount -= objInvoicePaymentsRow.Amount

                        objInvoiceRow.AmountPaid += objInvoicePaymentsRow.Amount

                        objInvoicePaymentsRow.InvoiceNumber = objInvoiceRow.InvoiceNum
                        objInvoicePaymentsRow.InvoiceLineItemID = objInvoiceLineItemRow.LineItemID
                        ' The payment date is the last payment row's transaction_date, or the
                        ' invoice's due date when that is invalid.
                        If mobj_ConversionGateway.IsValidDate(objPaymentsRow("transaction_date")) Then
                            objInvoicePaymentsRow.ApplyDate = objPaymentsRow("transaction_date")
                        Else
                            objInvoicePaymentsRow.ApplyDate = objInvoiceRow.DateDue
                        End If
                        objInvoicePaymentsRow.PaymentDate = objInvoicePaymentsRow.ApplyDate
                        objInvoicePaymentsRow.DateCreated = Date.Now
                        objInvoicePaymentsRow.DateChanged = Date.Now
                        objInvoicePaymentsTable.Rows.Add(objInvoicePaymentsRow)

                        objPaymentHeaderRow.PaymentHeaderID = objInvoicePaymentsRow.PaymentID
                        objPaymentHeaderRow.PaymentTypeID = objInvoicePaymentsRow.PaymentTypeID
                        objPaymentHeaderRow.ProfileID = objInvoiceRow.ProfileID
                        objPaymentHeaderRow.PaymentDate = objInvoicePaymentsRow.PaymentDate
                        objPaymentHeaderRow.ApplyDate = objInvoicePaymentsRow.PaymentDate
                        objPaymentHeaderRow.Amount = objInvoicePaymentsRow.Amount
                        objPaymentHeaderRow.DateCreated = Date.Now
                        objPaymentHeaderRow.DateChanged = Date.Now
                        objPaymentHeaderTable.Rows.Add(objPaymentHeaderRow)

                    End If


                    ' Adjustments are allocated after payments, against what is left of the line.
                    ' A positive net adjustment is applied whole to the first line that still has
                    ' a remaining amount. A negative one is capped at the remaining amount. For a
                    ' line of 100 paid 80 with a net of -30, the 30 exceeds the 20 left, so this
                    ' line gets -20 and -10 carries on to the next line with money remaining.
                    If dblBalAdjustments <> 0 And dblLineItemRemainingAmount > 0 Then
                        AddMessage("ADJ transaction_date " & objAdjustmentSourceRow("transaction_date").ToString.Trim & " dblBalAdjustments " & dblBalAdjustments.ToString)
                        Dim objAdjustmentsRow As dsAdjustments.AdjustmentsRow = objAdjustmentsTable.NewAdjustmentsRow
                        ' AdjustmentID also reuses the LineItemID, so a line item has at most one
                        ' adjustment row.
                        objAdjustmentsRow.AdjustmentID = objInvoiceLineItemRow.LineItemID
                        objAdjustmentsRow.AdjustmentTypeID = 1
                        objAdjustmentsRow.AdjustmentType = "Line Item Adjustment"
                        objAdjustmentsRow.ProfileID = objInvoiceRow.ProfileID
                        If dblBalAdjustments > 0 Then
                            objAdjustmentsRow.AdjustmentAmount = dblBalAdjustments
                        Else
                            If -dblBalAdjustments > dblLineItemRemainingAmount Then
                                objAdjustmentsRow.AdjustmentAmount = -dblLineItemRemainingAmount
                            Else
                                objAdjustmentsRow.AdjustmentAmount = dblBalAdjustments
                            End If
                        End If
                        dblBalAdjustments -= objAdjustmentsRow.AdjustmentAmount
                        dblLineItemRemainingAmount += objAdjustmentsRow.AdjustmentAmount

                        objAdjustmentsRow.InvoiceNum = objInvoiceRow.InvoiceNum
                        objAdjustmentsRow.InvoiceLineItemID = objInvoiceLineItemRow.LineItemID
                        If mobj_ConversionGateway.IsValidDate(objAdjustmentSourceRow("transaction_date")) Then
                            objAdjustmentsRow.ApplyDate = objAdjustmentSourceRow("transaction_date")
                        Else
                            objAdjustmentsRow.ApplyDate = objInvoiceRow.DateDue
                        End If
                        objAdjustmentsRow.AdjustmentDate = objAdjustmentsRow.ApplyDate
                        objAdjustmentsRow.DateCreated = Date.Now
                        objAdjustmentsRow.DateChanged = Date.Now
                        objAdjustmentsTable.Rows.Add(objAdjustmentsRow)
                    End If


                    ' mint_LineItemID advances only when a line is kept, so kept line items get
                    ' consecutive IDs across all profiles.
                    If objInvoiceRow.TotalCost > 0 Then
                        objInvoiceLineItemTable.Rows.Add(objInvoiceLineItemRow)
                        mint_LineItemID += 1
                    End If


                Next

                If objInvoiceRow.TotalCost > 0 Then
                    objInvoiceTable.Rows.Add(objInvoiceRow)
                    mint_InvoiceNum += 1
                End If

            End If
        Next

        ' Each non-empty local table goes to the gateway, with the second argument True only on
        ' the first such call for that table during the run. An empty table, such as one for an
        ' invoice with no payments, is skipped and does not use up its first-call flag.
        If objInvoiceTable.Rows.Count > 0 Then

            Dim bolIbserLocal As Boolean = False

            If mbol_FirstInvoiceInsert Then
                bolIbserLocal = True
            Else
                bolIbserLocal = False
            End If

            mobj_ConversionGateway.PopulateInvoiceTable(objInvoiceTable, bolIbserLocal, True, Nothing)
            mbol_FirstInvoiceInsert = False

        End If
        If objInvoiceLineItemTable.Rows.Count > 0 Then
            Dim bolIbserLocal As Boolean = False

            If mbol_FirstInvoiceLineItemInsert Then
                bolIbserLocal = True
            Else
                bolIbserLocal = False
            End If

            mobj_ConversionGateway.PopulateInvoiceLineItemTable(objInvoiceLineItemTable, bolIbserLocal, True, Nothing)
            mbol_FirstInvoiceLineItemInsert = False

        End If
        If objInvoicePaymentsTable.Rows.Count > 0 Then
            Dim bolIbserLocal As Boolean = False

            If mbol_FirstInvoicePaymentInsert Then
                bolIbserLocal = True
            Else
                bolIbserLocal = False
            End If


            mobj_ConversionGateway.PopulateInvoicePaymentsTable(objInvoicePaymentsTable, bolIbserLocal, True, Nothing)
            mbol_FirstInvoicePaymentInsert = False

        End If
        If objPaymentHeaderTable.Rows.Count > 0 Then
            Dim bolIbserLocal As Boolean = False

            If mbol_FirstPaymentHeaderInsert Then
                bolIbserLocal = True
            Else
                bolIbserLocal = False
            End If


            mobj_ConversionGateway.PopulatePaymentHeaderTable(objPaymentHeaderTable, bolIbserLocal, True, Nothing)
            mbol_FirstPaymentHeaderInsert = False

        End If
        If objAdjustmentsTable.Rows.Count > 0 Then
            Dim bolIbserLocal As Boolean = False

            If mbol_FirstAdjustmentInsert Then
                bolIbserLocal = True
            Else
                bolIbserLocal = False
            End If

            mobj_ConversionGateway.PopulateAdjustmentsTable(objAdjustmentsTable, bolIbserLocal, True, Nothing)
            mbol_FirstAdjustmentInsert = False

        End If
    End Sub

    ''' <summary>
    ''' Adds a secondary address row of the given type, matched case-insensitively: Mailing is 2,
    ''' Home is 3, Billing is 4. Any other type leaves AddressTypeID unset. Nothing is added when no
    ''' name_address row has that address number.
    ''' </summary>
    Public Overridable Sub MapAddress(ByVal strAddressType As String, ByVal intAddressNum As Integer, ByVal intProfileID As Integer)


        Dim dtAddresses As New DataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from name_address where address_num = " & intAddressNum.ToString
        mobj_SourceDataAdapter.Fill(dtAddresses)
        If dtAddresses.Rows.Count > 0 Then
            Dim objAddressRow As DataRow = dtAddresses.Rows(0)
            Dim objProfileAdressRow As dsProfileAddress.ProfileAddressRow = mobj_DestTableProfileAddress.NewProfileAddressRow
            Select Case strAddressType.ToUpper
                Case "MAILING"
                    objProfileAdressRow.AddressTypeID = 2
                Case "HOME"
                    objProfileAdressRow.AddressTypeID = 3
                Case "BILLING"
                    objProfileAdressRow.AddressTypeID = 4
            End Select
            objProfileAdressRow.AddressType = strAddressType
            objProfileAdressRow.Address1 = mobj_ConversionGateway.IFNull(objAddressRow("address_1"), "").ToString.Trim
            objProfileAdressRow.Address2 = mobj_ConversionGateway.IFNull(objAddressRow("address_2"), "").ToString.Trim
            objProfileAdressRow.City = mobj_ConversionGateway.IFNull(objAddressRow("city"), "").ToString.Trim
            objProfileAdressRow.State = mobj_ConversionGateway.IFNull(objAddressRow("state_province"), "")
            objProfileAdressRow.Country = mobj_ConversionGateway.IFNull(objAddressRow("country"), "")
            objProfileAdressRow.County = mobj_ConversionGateway.IFNull(objAddressRow("county"), "")
            ' Uses the same five-character ZIP split as the address on the profile row.
            If Len(objAddressRow("zip").ToString.Trim) >= 5 Then
                objProfileAdressRow.Zip = objAddressRow("zip").ToString.Trim.Substring(0, 5)
                If Len(objAddressRow("zip").ToString.Trim) > 6 Then
                    objProfileAdressRow.ZipExt = (objAddressRow("zip").ToString.Trim.Replace("-", "")).Substring(5)
                Else
                    objProfileAdressRow.ZipExt = ""
                End If
            Else
                objProfileAdressRow.Zip = ""
                objProfileAdressRow.ZipExt = ""
            End If
            objProfileAdressRow.DateChanged = Date.Now
            objProfileAdressRow.DateCreated = Date.Now
            objProfileAdressRow.Descr = ""
            ' StartDate and EndDate are both 1/1/1900, and the row is never the profile default;
            ' the main address stays on the profile row.
            objProfileAdressRow.EndDate = CDate("1/1/1900")
            objProfileAdressRow.ProfileDefault = False
            objProfileAdressRow.ProfileID = intProfileID
            objProfileAdressRow.StartDate = CDate("1/1/1900")

            mobj_DestTableProfileAddress.Rows.Add(objProfileAdressRow)
        End If


    End Sub

    ''' <summary>
    ''' Adds one custom-field value for a profile, trimmed. strFieldValue must not be Nothing,
    ''' because Trim is called on it.
    ''' </summary>
    Public Overridable Sub AddProfileCustomFields(ByVal intProfileID As Integer, ByVal strFieldValue As String, ByVal intCustomFieldID As Integer)


        Dim dt As Data.DataTable
        Try

            dt = New DataTable
            Dim objRow As dsProfileCustomFields.ProfileCustomFieldsRow = mobj_DestTable_ProfileCustomFields.NewProfileCustomFieldsRow
            objRow.ProfileID = intProfileID
            objRow.CustomFieldID = intCustomFieldID
            objRow.FieldValue = strFieldValue.Trim
            mobj_DestTable_ProfileCustomFields.Rows.Add(objRow)

            Dim temp As Integer = mobj_DestTable_ProfileCustomFields.Rows.Count

        Catch err As Exception
            Throw New Exception(err.GetBaseException.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Links a profile to an affiliation code and creates Affiliation rows only when first needed.
    ''' The fixed 'Member' and 'All' codes are added on first use. strAffCode gets its own row the
    ''' first time its upper-case form is seen, keeping that first spelling and the type given then.
    ''' The AffPro link row is added on every call, even when the affiliation already existed.
    ''' </summary>
    Public Overridable Sub MapAffPro(ByVal intProfileid As Integer, ByVal strAffCode As String, intAffCodeTypeID As Integer)


        Try

            If Not marl_Aff.Contains("Member") Then
                Dim objAffiliationRow As dsAffiliation1.AffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
                objAffiliationRow.AffCode = "Member"
                objAffiliationRow.Descr = "Member Profiles"
                objAffiliationRow.AffCodeTypeID = 0

                mobj_DestTable_Affiliation.Rows.Add(objAffiliationRow)
                marl_Aff.Add("Member")
            End If

            If Not marl_Aff.Contains("All") Then
                Dim objAffiliationRow As dsAffiliation1.AffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
                objAffiliationRow.AffCode = "All"
                objAffiliationRow.Descr = "All Profiles"
                objAffiliationRow.AffCodeTypeID = 0

                mobj_DestTable_Affiliation.Rows.Add(objAffiliationRow)
                marl_Aff.Add("All")
            End If

            ' The check uses ToUpper, so 'Chapter 1' and 'CHAPTER 1' share one Affiliation row.
            If Not marl_Aff.Contains(strAffCode.ToUpper) Then
                Dim objAffiliationRow As dsAffiliation1.AffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
                objAffiliationRow.AffCode = strAffCode
                objAffiliationRow.Descr = strAffCode
                objAffiliationRow.AffCodeTypeID = intAffCodeTypeID
                mobj_DestTable_Affiliation.Rows.Add(objAffiliationRow)
                marl_Aff.Add(strAffCode.ToUpper)
            End If

            Dim objAffProRow As DsAffPro.AffProRow = mobj_DestTable_AffPro.NewAffProRow
            objAffProRow.AffCode = strAffCode
            objAffProRow.ProfileID = intProfileid
            mobj_DestTable_AffPro.Rows.Add(objAffProRow)

        Catch err As Exception
            Throw New Exception(err.GetBaseException.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Turns source activity rows of type 'e-mail' or 'call' into contact records and sends them
    ''' straight to the gateway. ProfileId is taken directly from the source id. TalkedWith comes
    ''' from the joined name, which is blank when the left join finds no name row.
    ''' </summary>
    Public Overridable Sub AddContact()

        Dim dtActivity As DataTable
        Dim objContactTable As dsContact.ContactDataTable
        Try

            dtActivity = New DataTable
            objContactTable = New dsContact.ContactDataTable

            mobj_SourceDataAdapter.SelectCommand.CommandText = "select first_name, last_name, activity.*  from activity left outer join name on activity.id = name.id " &
                                                               " where activity_type in ('e-mail', 'call')"
            mobj_SourceDataAdapter.Fill(dtActivity)

            For Each objRow As DataRow In dtActivity.Rows
                Dim objContactRow As dsContact.ContactRow = objContactTable.NewContactRow
                objContactRow.ProfileId = objRow("id")
                ' Without a valid transaction_date, ContactDate and the ReminderDate copied from
                ' it keep the row's defaults.
                If mobj_ConversionGateway.IsValidDate(objRow("transaction_date")) Then
                    objContactRow.ContactDate = objRow("transaction_date")
                End If

                objContactRow.ReminderDate = objContactRow.ContactDate
                ' ContactType joins activity_type and product_code with a space and trims the
                ' result, so 'call' with an empty code gives 'call'.
                objContactRow.ContactType = (objRow("activity_type") & " " & objRow("product_code")).ToString.Trim
                objContactRow.Descr = objRow("note").ToString.Trim
                objContactRow.DateCreated = Date.Now
                objContactRow.DateChanged = Date.Now
                objContactRow.TalkedWith = (mobj_ConversionGateway.IFNull(objRow("first_name"), "").ToString.Trim & " " & mobj_ConversionGateway.IFNull(objRow("last_name"), "").ToString.Trim).ToString.Trim
                objContactRow.Contactee = ""
                objContactRow.Subject = objRow("note_2").ToString.Trim

                objContactTable.Rows.Add(objContactRow)

            Next

            mobj_ConversionGateway.PopulateContactTable(objContactTable, True, False, Nothing)

        Catch err As Exception
            Throw New Exception(err.GetBaseException.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Strips dashes, parentheses, dots and spaces, then formats the result. Exactly ten characters
    ''' become '(AAA) BBB-CCCC'; longer values also get a space and the remainder; shorter ones stay
    ''' as stripped. For example, '(555) 123.4567' becomes '5551234567' and then '(555) 123-4567'.
    ''' '555-123-4567 x12' becomes '5551234567x12' and then '(555) 123-4567 x12'. An empty input
    ''' comes back empty.
    ''' </summary>
    Public Overridable Function FormatPhone(ByVal strPhone As Object) As String

        ' Dashes and spaces are removed only when one appears after the first character of the
        ' trimmed value; parentheses and dots are removed wherever they appear.
        If strPhone.ToString.Trim.IndexOf("-") > 0 Then
            strPhone = strPhone.ToString.Trim.Replace("-", "")
        End If

        If strPhone.ToString.Trim.IndexOf("(") > -1 Then
            strPhone = strPhone.ToString.Trim.Replace("(", "")
        End If

        If strPhone.ToString.Trim.IndexOf(")") > -1 Then
            strPhone = strPhone.ToString.Trim.Replace(")", "")
        End If

        If strPhone.ToString.Trim.IndexOf(".") > -1 Then
            strPhone = strPhone.ToString.Trim.Replace(".", "")
        End If

        If strPhone.ToString.Trim.IndexOf(" ") > 0 Then
            strPhone = strPhone.ToString.Trim.Replace(" ", "")
        End If

        ' The longer-than-ten check runs first, and its result is always at least 16 characters
        ' long, so the ten-character rule below never reformats it.
        If strPhone.ToString.Trim.Length > 10 Then
            strPhone = "(" & Left(strPhone, 3) & ") " & Mid(strPhone, 4, 3) & "-" & Mid(strPhone, 7, 4) & " " & Mid(strPhone, 11)
        End If

        If strPhone.ToString.Trim.Length = 10 Then
            strPhone = "(" & Left(strPhone, 3) & ") " & Mid(strPhone, 4, 3) & "-" & Mid(strPhone, 7, 4)
        End If
        Return strPhone
    End Function

    ''' <summary>
    ''' Adds one activity row. Callers use type 1 'Join' and type 3 'Drop' with source dates.
    ''' </summary>
    Public Overridable Sub AddMemberActivity(ByVal intProfileid As Integer, ByVal intActivityTypeID As Integer, ByVal strActivityType As String,
                                             ByVal dteActivityDate As DateTime, ByVal strDescr As String)


        Dim objMemberActivityRow As dsMemberActivity.MemberActivityRow = mobj_DestTable_MemberActivity.NewMemberActivityRow
        objMemberActivityRow.ProfileID = intProfileid
        objMemberActivityRow.ActivityTypeID = intActivityTypeID
        objMemberActivityRow.ActivityType = strActivityType
        objMemberActivityRow.ActivityDate = dteActivityDate
        objMemberActivityRow.Descr = strDescr
        objMemberActivityRow.DateChanged = Date.Now
        objMemberActivityRow.DateCreated = Date.Now
        mobj_DestTable_MemberActivity.Rows.Add(objMemberActivityRow)

    End Sub

    ''' <summary>
    ''' Builds listings from both category views into one table, then sends them. Each row gets the
    ''' category whose OtherCode1 equals its code, so AddListingCategory must fill the category
    ''' table first; otherwise GetCategoryID returns 0. ListingPrefix is always 'ZZ', and every
    ''' listing is set for both web and print.
    ''' </summary>
    Public Overridable Sub AddListing()


        Dim dtSource As DataTable
        Dim objListingTable As dsListing.ListingDataTable
        Try

            dtSource = New DataTable
            objListingTable = New dsListing.ListingDataTable

            mobj_SourceDataAdapter.SelectCommand.CommandText = "select *, isnull((select top 1 dir_desc from name_demo where name_demo.id = vw_agency_cat.id),'') as strdescr from vw_agency_cat order by id"
            mobj_SourceDataAdapter.Fill(dtSource)

            mobj_SourceDataAdapter.SelectCommand.CommandText = "select *, isnull((select top 1 dir_desc from name_demo where name_demo.id = vw_assoc_cat.id),'') as strdescr from vw_assoc_cat order by id"
            ' The second Fill appends this view's rows after the first view's, in the same table.
            mobj_SourceDataAdapter.Fill(dtSource)

            Dim prevID As Integer = 0 ' done to check for primary listing get one category primary flag

            For Each objRow As DataRow In dtSource.Rows

                Dim objListingRow As dsListing.ListingRow = objListingTable.NewListingRow
                objListingRow.ProfileID = objRow("id")
                objListingRow.CategoryID = GetCategoryID(objRow("code").ToString.Trim)
                objListingRow.Descr = objRow("strdescr").ToString.Trim

                objListingRow.WebListing = True


                ' A row is the primary listing when its ProfileID differs from the previous row's;
                ' IDs 7, 7, 9 give True, False, True. prevID carries over between the two views'
                ' rows. A profile in both views therefore gets a primary row in each, unless it is
                ' both the last row of the first view and the first of the second.
                If (objListingRow.ProfileID <> prevID) Then
                    objListingRow.PrimaryListing = True
                Else
                    objListingRow.PrimaryListing = False
                End If

                prevID = objListingRow.ProfileID

                objListingRow.PrintListing = True
                objListingRow.ListingPrefix = "ZZ"

                objListingRow.DateCreated = Date.Now
                objListingRow.DateChanged = Date.Now

                objListingTable.Rows.Add(objListingRow)

            Next

            mobj_ConversionGateway.PopulateListingTable(objListingTable, True, False, Nothing)

        Catch err As Exception
            Throw New Exception(err.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' For each name row with a numeric co_id, adds a Parent relation from co_id to id and its
    ''' inverse Subsidiary row. These rows use source ids on both sides and go into the same
    ''' relations table as the employer links.
    ''' </summary>
    Public Overridable Sub MapParentSubsidiaryRelation()

        Try

            Dim dtSource As New DataTable
            Dim objRelationParent As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
            Dim objRelationSub As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select co_id, id from name order by name.co_id, name.company"
            mobj_SourceDataAdapter.Fill(dtSource)
            Dim intCount As Integer = dtSource.Rows.Count

            For Each objRow As DataRow In dtSource.Rows
                If IsNumeric(objRow("co_id")) Then
                    objRelationParent = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
                    objRelationSub = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
                    objRelationParent.ProfileID = objRow("co_id")
                    objRelationParent.RelProfileID = objRow("id")
                    objRelationParent.RelationTypeID = 3
                    objRelationParent.RelationType = "Parent"
                    objRelationParent.InvRelationType = "Subsidiary"
                    objRelationParent.InvRelationTypeID = 4
                    objRelationParent.DateChanged = Date.Now
                    objRelationParent.DateCreated = Date.Now
                    objRelationParent.MainContact = False
                    objRelationParent.ReceivesCommunication = False

                    mobj_DestTable_ProfileRelations.Rows.Add(objRelationParent)

                    objRelationSub.ProfileID = objRelationParent.RelProfileID
                    objRelationSub.RelProfileID = objRelationParent.ProfileID
                    objRelationSub.RelationTypeID = objRelationParent.InvRelationTypeID
                    objRelationSub.RelationType = objRelationParent.InvRelationType
                    objRelationSub.InvRelationTypeID = objRelationParent.RelationTypeID
                    objRelationSub.InvRelationType = objRelationParent.RelationType
                    objRelationSub.MainContact = False
                    objRelationSub.ReceivesCommunication = False
                    objRelationSub.DateChanged = Date.Now
                    objRelationSub.DateCreated = Date.Now

                    mobj_DestTable_ProfileRelations.Rows.Add(objRelationSub)

                End If
            Next

        Catch err As Exception
            Throw New Exception(err.GetBaseException.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Reads the name_demo rows for one source id. Four flag columns each add a fixed affiliation,
    ''' and eight text columns each become a custom field with a fixed CustomFieldID from 1 to 8
    ''' when not blank. The last non-blank cell_phone wins. The flag columns are cast straight to
    ''' Boolean, so they must not be null.
    ''' </summary>
    Public Overridable Sub Add_Name_Demo_IND(ByVal strSourceID As String, ByVal intProfileID As Integer)

        Dim dtSource As New DataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from name_demo where id = @id"
        SetSourceParameter("@id", strSourceID)
        mobj_SourceDataAdapter.Fill(dtSource)
        ' Reset before the loop so that a person with no name_demo row does not inherit the
        ' previous person's cell phone.
        mstr_CellPhone = ""
        For Each objRow As DataRow In dtSource.Rows
            If CType(objRow("afoma"), Boolean) Then
                MapAffPro(intProfileID, "Auxiliary", 0)
            End If

            If CType(objRow("foma_committee"), Boolean) Then
                MapAffPro(intProfileID, "Association Committee", 0)
            End If

            If CType(objRow("omm_omt_provider"), Boolean) Then
                MapAffPro(intProfileID, "OMM OMT Provider", 0)
            End If

            If CType(objRow("referral_service"), Boolean) Then
                MapAffPro(intProfileID, "Referral Service", 0)
            End If

            If mobj_ConversionGateway.IFNull(objRow("college"), "").ToString.Trim <> "" Then
                AddProfileCustomFields(intProfileID, objRow("college").ToString.Trim, 1)
            End If

            If mobj_ConversionGateway.IFNull(objRow("year_grad"), "").ToString.Trim <> "" Then
                AddProfileCustomFields(intProfileID, objRow("year_grad").ToString.Trim, 2)
            End If

            If mobj_ConversionGateway.IFNull(objRow("fl_license_num"), "").ToString.Trim <> "" Then
                AddProfileCustomFields(intProfileID, objRow("fl_license_num").ToString.Trim, 3)
            End If

            If mobj_ConversionGateway.IFNull(objRow("spouse_name"), "").ToString.Trim <> "" Then
                AddProfileCustomFields(intProfileID, objRow("spouse_name").ToString.Trim, 4)
            End If

            If mobj_ConversionGateway.IFNull(objRow("opf"), "").ToString.Trim <> "" Then
                AddProfileCustomFields(intProfileID, objRow("opf").ToString.Trim, 5)
            End If

            If mobj_ConversionGateway.IFNull(objRow("party"), "").ToString.Trim <> "" Then
                AddProfileCustomFields(intProfileID, objRow("party").ToString.Trim, 6)
            End If

            If mobj_ConversionGateway.IFNull(objRow("specialty"), "").ToString.Trim <> "" Then
                AddProfileCustomFields(intProfileID, objRow("specialty").ToString.Trim, 7)
            End If

            If mobj_ConversionGateway.IFNull(objRow("certified"), "").ToString.Trim <> "" Then
                AddProfileCustomFields(intProfileID, objRow("certified").ToString.Trim, 8)
            End If

            If mobj_ConversionGateway.IFNull(objRow("cell_phone"), "").ToString.Trim <> "" Then
                mstr_CellPhone = objRow("cell_phone").ToString.Trim
            End If
        Next

    End Sub

    ''' <summary>
    ''' Converts meet_master rows with a non-empty meeting code into events numbered 1, 2, 3 and so
    ''' on in result order. It adds each event's prices, then sends both tables. AddEventHistory
    ''' later relies on the code-to-EventId map filled here.
    ''' </summary>
    Public Overridable Sub AddEventList()

        Dim dtSourceMain As New DataTable
        Dim objEventListTable As New dsEventList.EventListDataTable

        Dim intEventID As Integer = 1

        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from meet_master where meeting <> ''"
        mobj_SourceDataAdapter.Fill(dtSourceMain)

        For Each objRow As DataRow In dtSourceMain.Rows
            Dim objEventListRow As dsEventList.EventListRow = objEventListTable.NewRow

            objEventListRow.EventId = intEventID
            objEventListRow.EventName = mobj_ConversionGateway.IFNull(objRow("title"), "").ToString.Trim
            objEventListRow.EventType = mobj_ConversionGateway.IFNull(objRow("meeting_type"), "").ToString.Trim.ToUpper
            ' EventDate uses begin_date first, then end_date, then the current time.
            If mobj_ConversionGateway.IsValidDate(mobj_ConversionGateway.IFNull(objRow("begin_date"), "")) Then
                objEventListRow.EventDate = objRow("begin_date").ToString.Trim
            ElseIf mobj_ConversionGateway.IsValidDate(mobj_ConversionGateway.IFNull(objRow("end_date"), "")) Then
                objEventListRow.EventDate = objRow("end_date").ToString.Trim
            Else
                objEventListRow.EventDate = Date.Now
            End If

            ' EventEndDate is end_date only when it is valid and later than 1/1/1900; otherwise it
            ' equals EventDate.
            If mobj_ConversionGateway.IsValidDate(objRow("end_date")) Then
                If objRow("end_date") > CDate("1/1/1900") Then
                    objEventListRow.EventEndDate = objRow("end_date").ToString.Trim
                Else
                    objEventListRow.EventEndDate = objEventListRow.EventDate
                End If
            Else
                objEventListRow.EventEndDate = objEventListRow.EventDate
            End If

            objEventListRow.EventTime = ""
            objEventListRow.EndTime = ""
            objEventListRow.Descr = mobj_ConversionGateway.IFNull(objRow("description"), "").ToString.Trim
            objEventListRow.Location = mobj_ConversionGateway.IFNull(objRow("directions"), "").ToString.Trim
            objEventListRow.Address1 = mobj_ConversionGateway.IFNull(objRow("address_1"), "").ToString.Trim
            objEventListRow.Address2 = mobj_ConversionGateway.IFNull(objRow("address_2"), "").ToString.Trim
            objEventListRow.City = mobj_ConversionGateway.IFNull(objRow("city"), "").ToString.Trim
            objEventListRow.State = mobj_ConversionGateway.IFNull(objRow("state_province"), "").ToString.Trim


            If Len(mobj_ConversionGateway.IFNull(objRow("zip"), "").ToString.Trim) >= 5 Then
                objEventListRow.Zip = mobj_ConversionGateway.IFNull(objRow("zip"), "").ToString.Trim.Substring(0, 5)
                If Len(mobj_ConversionGateway.IFNull(objRow("zip"), "").ToString.Trim) > 6 Then
                    objEventListRow.ZipExt = (mobj_ConversionGateway.IFNull(objRow("zip"), "").ToString.Trim.Replace("-", "")).Substring(5)
                Else
                    objEventListRow.ZipExt = ""
                End If
            Else
                objEventListRow.Zip = ""
                objEventListRow.ZipExt = ""
            End If
            objEventListRow.Zip = mobj_ConversionGateway.IFNull(objRow("zip"), "").ToString.Trim

            objEventListRow.MaxAttendees = objRow("max_registrants")

            objEventListRow.OrgEvent = True


            ' Events dated before now are closed, with registration disabled to match.
            objEventListRow.Closed = IIf(objEventListRow.EventDate < Date.Now, True, False)
            objEventListRow.DisableRegistration = objEventListRow.Closed

            objEventListRow.DateCreated = Date.Now
            objEventListRow.DateChanged = Date.Now

            ' Prices are added using the EventId already set on the row, before the row itself
            ' joins the table.
            AddEventPrice(objRow("meeting").ToString.Trim.ToUpper, objEventListRow.EventId)

            objEventListTable.Rows.Add(objEventListRow)
            ' Hashtable.Add throws ArgumentException if two meetings have the same trimmed,
            ' upper-case code.
            mhst_Event.Add(objRow("meeting").ToString.Trim.ToUpper, objEventListRow.EventId)
            intEventID += 1

        Next

        If objEventListTable.Rows.Count > 0 Then
            mobj_ConversionGateway.PopulateEventListTable(objEventListTable, True, True, Nothing)
        End If

        If mobj_DestTable_EventPrice.Rows.Count > 0 Then
            mobj_ConversionGateway.PopulateEventPriceTable(mobj_DestTable_EventPrice, True, True, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Adds one EventPrice row for each distinct registrant class ordered for the meeting, with
    ''' item 3 and a unit price of 0. The class description becomes Descr and marks the row as a
    ''' sponsorship when it contains 'SPONSOR' in any case. IDs come from the run-wide
    ''' mint_EventPriceID.
    ''' </summary>
    Public Overridable Sub AddEventPrice(ByVal strMeeting As String, ByVal intEventID As Integer)

        Dim dtSourceReg As New DataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select distinct order_meet.registrant_class, description from order_meet inner join meet_reg_class on" &
                                                           " order_meet.registrant_class = meet_reg_class.registrant_class where meeting = @meeting"
        SetSourceParameter("@meeting", strMeeting)
        mobj_SourceDataAdapter.Fill(dtSourceReg)

        For Each objRegRow As DataRow In dtSourceReg.Rows
            Dim objEventPriceRow As dsEventPrice.EventPriceRow = mobj_DestTable_EventPrice.NewRow
            objEventPriceRow.EventID = intEventID
            objEventPriceRow.EventPriceID = mint_EventPriceID
            objEventPriceRow.ItemNum = 3
            objEventPriceRow.Descr = mobj_ConversionGateway.IFNull(objRegRow("description"), "").ToString.Trim
            objEventPriceRow.Teasermessage = ""
            objEventPriceRow.UnitPrice = 0
            objEventPriceRow.IsPublic = True
            objEventPriceRow.IsSponsorShip = IIf(objEventPriceRow.Descr.ToUpper.ToUpper.Contains("SPONSOR"), True, False)
            objEventPriceRow.AttendeesForItem = 1
            objEventPriceRow.MaxItemsAvail = 0
            objEventPriceRow.DateChanged = Date.Now
            objEventPriceRow.DateCreated = Date.Now
            mobj_DestTable_EventPrice.Rows.Add(objEventPriceRow)
            ' Hashtable.Add throws on a repeated key, so each meeting-plus-class key must occur
            ' only once.
            mhst_EventPrice.Add(strMeeting & objRegRow("registrant_class").ToString.Trim.ToUpper, objEventPriceRow.EventPriceID)
            mint_EventPriceID += 1
        Next

    End Sub

    ''' <summary>
    ''' Converts orders placed under one source id, used as bt_id, into sign-ups, each with a
    ''' matching attendee row. The sign-up's ProfileID is the organisation when intOrgID is
    ''' positive, otherwise the current individual. The attendee always gets the current
    ''' individual's number. EventID and EventPriceID are looked up in the maps built by
    ''' AddEventList and AddEventPrice.
    ''' </summary>
    Public Overridable Sub AddEventHistory(ByVal strSourceID As String, ByVal intOrgID As Integer)


        Dim dtSourceEvents As New DataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select orders.order_number, meeting, first_name, last_name, registrant_class, total_charges, company," &
                                                           " address_1, address_2, city, state_province, zip from orders inner join order_meet on orders.order_number = order_meet.order_number where bt_id = @bt_id"
        SetSourceParameter("@bt_id", strSourceID)
        mobj_SourceDataAdapter.Fill(dtSourceEvents)

        For Each objRow As DataRow In dtSourceEvents.Rows
            ' Each order_number is converted only once per run, the first time any profile's
            ' lookup returns it, and that number is also the EventSignUpID.
            If Not marl_EventSignUpID.Contains(objRow("order_number").ToString.Trim) Then
                Dim objEventSignUpRow As dsEventSignUps.EventSignUpsRow = mobj_DestTable_EventSignUps.NewEventSignUpsRow
                objEventSignUpRow.EventSignUpID = objRow("order_number")
                objEventSignUpRow.EventID = mhst_Event.Item(objRow("meeting").ToString.Trim.ToUpper)
                objEventSignUpRow.ProfileID = IIf(intOrgID > 0, intOrgID, mint_INDNumber)
                objEventSignUpRow.OrgProfileID = intOrgID
                objEventSignUpRow.Attendees = 1
                ' First and last names are cut to the destination columns' MaxLength.
                objEventSignUpRow.FName = Left(objRow("first_name").ToString.Trim, mobj_DestTable_EventSignUps.FNameColumn.MaxLength)
                objEventSignUpRow.LName = Left(objRow("last_name").ToString.Trim, mobj_DestTable_EventSignUps.LNameColumn.MaxLength)
                objEventSignUpRow.OrgName = mobj_ConversionGateway.IFNull(objRow("company"), "").ToString.Trim
                objEventSignUpRow.Address1 = mobj_ConversionGateway.IFNull(objRow("address_1"), "").ToString.Trim
                objEventSignUpRow.Address2 = mobj_ConversionGateway.IFNull(objRow("address_2"), "").ToString.Trim
                objEventSignUpRow.City = mobj_ConversionGateway.IFNull(objRow("city"), "").ToString.Trim
                objEventSignUpRow.State = mobj_ConversionGateway.IFNull(objRow("state_province"), "").ToString.Trim

                If Len(mobj_ConversionGateway.IFNull(objRow("zip"), "").ToString.Trim) >= 5 Then
                    objEventSignUpRow.Zip = mobj_ConversionGateway.IFNull(objRow("zip"), "").ToString.Trim.Substring(0, 5)
                    If Len(mobj_ConversionGateway.IFNull(objRow("zip"), "").ToString.Trim) > 6 Then
                        objEventSignUpRow.ZipExt = (mobj_ConversionGateway.IFNull(objRow("zip"), "").ToString.Trim.Replace("-", "")).Substring(5)
                    Else
                        objEventSignUpRow.ZipExt = ""
                    End If
                Else
                    objEventSignUpRow.Zip = ""
                    objEventSignUpRow.ZipExt = ""
                End If

                ' Looks up the price with the same meeting-plus-class key that AddEventPrice
                ' built.
                objEventSignUpRow.EventPriceID = mhst_EventPrice.Item(objRow("meeting").ToString.Trim.ToUpper & objRow("registrant_class").ToString.Trim.ToUpper)
                objEventSignUpRow.Quantity = 1
                objEventSignUpRow.Amount = objRow("total_charges")
                objEventSignUpRow.Comments = ""
                objEventSignUpRow.DateCreated = Date.Now
                objEventSignUpRow.DateChanged = Date.Now

                marl_EventSignUpID.Add(objEventSignUpRow.EventSignUpID.ToString.Trim)
                mobj_DestTable_EventSignUps.Rows.Add(objEventSignUpRow)

                'Also add attendee record
                Dim objAttendeeRow As dsEventAttendees.EventAttendeesRow = mobj_DestTable_EventAttendees.NewEventAttendeesRow
                objAttendeeRow.EventSignUpID = objEventSignUpRow.EventSignUpID
                ' mint_INDNumber is read before MapProfileDataRow advances it, so it is the
                ' individual being mapped.
                objAttendeeRow.ProfileID = mint_INDNumber
                objAttendeeRow.EventID = objEventSignUpRow.EventID
                objAttendeeRow.Attended = True
                objAttendeeRow.FName = Left(objEventSignUpRow.FName, mobj_DestTable_EventAttendees.FNameColumn.MaxLength)
                objAttendeeRow.LName = Left(objEventSignUpRow.LName, mobj_DestTable_EventAttendees.LNameColumn.MaxLength)
                objAttendeeRow.OrgName = objEventSignUpRow.OrgName
                objAttendeeRow.Address1 = objEventSignUpRow.Address1
                objAttendeeRow.Address2 = objEventSignUpRow.Address2
                objAttendeeRow.City = objEventSignUpRow.City
                objAttendeeRow.State = objEventSignUpRow.State
                objAttendeeRow.Zip = objEventSignUpRow.Zip
                objAttendeeRow.ZipExt = objEventSignUpRow.ZipExt
                mobj_DestTable_EventAttendees.Rows.Add(objAttendeeRow)

            End If
        Next

    End Sub

    ''' <summary>
    ''' Turns each product, other than CHAPT and COMMITTEE types, into a revenue item and sends the
    ''' table. ItemNum counts every source row, so a row skipped because its trimmed product_code is
    ''' blank still uses up a number. Products of type DUES are marked as dues and deferred revenue.
    ''' The product code is stored as both ItemName and GLAccountNum, and the lookups below match on
    ''' GLAccountNum.
    ''' </summary>
    Public Overridable Sub AddRevenueItem()

        Dim dtSource As New DataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select product_code, prod_type, category, title, income_account, org_code" &
                                                           " from product where product_code <> '' and prod_type <> 'CHAPT' and prod_type <> 'COMMITTEE'"
        mobj_SourceDataAdapter.Fill(dtSource)

        Dim intCounter As Integer = 1
        For Each objRow As DataRow In dtSource.Rows
            If objRow("product_code").ToString.Trim <> "" Then
                Dim objRevenueItemRow As DsRevenueItems.RevenueItemsRow = mobj_DestTable_RevenueItems.NewRevenueItemsRow
                objRevenueItemRow.ItemNum = intCounter
                objRevenueItemRow.ItemName = objRow("product_code").ToString.Trim
                objRevenueItemRow.Descr = objRow("title").ToString.Trim
                objRevenueItemRow.CreditAccount = objRow("income_account").ToString.Trim
                objRevenueItemRow.GLAccountNum = objRow("product_code").ToString.Trim
                If objRow("prod_type").ToString.Trim = "DUES" Then
                    objRevenueItemRow.DuesType = True
                    objRevenueItemRow.DeferredRevenue = True
                Else
                    objRevenueItemRow.DuesType = False
                    objRevenueItemRow.DeferredRevenue = False
                End If
                objRevenueItemRow.DateCreated = DateTime.Now
                objRevenueItemRow.DateChanged = DateTime.Now
                mobj_DestTable_RevenueItems.Rows.Add(objRevenueItemRow)
            End If

            intCounter += 1
        Next

        mobj_ConversionGateway.PopulateRevenueItemsTable(mobj_DestTable_RevenueItems, True, True, Nothing)

    End Sub

    ''' <summary>
    ''' A linear scan that returns the ItemNum of the first revenue item whose trimmed GLAccountNum
    ''' equals the trimmed product code, or 0 if none does. It depends on AddRevenueItem having
    ''' filled the table.
    ''' </summary>
    Public Overridable Function GetRevenueItemNum(ByVal strProdCode As String) As Integer

        GetRevenueItemNum = 0
        Dim intCount As Integer = mobj_DestTable_RevenueItems.Rows.Count - 1

        For intCounter As Integer = 0 To intCount
            If mobj_DestTable_RevenueItems.Rows(intCounter).Item("glaccountnum").ToString.Trim = strProdCode.Trim Then
                GetRevenueItemNum = mobj_DestTable_RevenueItems.Rows(intCounter).Item("itemnum")
                Exit For
            End If
        Next


    End Function

    ''' <summary>
    ''' The same scan as GetRevenueItemNum, but it returns Descr, the product title, or an empty
    ''' string when no item matches.
    ''' </summary>
    Public Overridable Function GetRevenueItemDesc(ByVal strProdCode As String) As String

        GetRevenueItemDesc = ""
        Dim intCount As Integer = mobj_DestTable_RevenueItems.Rows.Count - 1

        For intCounter As Integer = 0 To intCount
            If mobj_DestTable_RevenueItems.Rows(intCounter).Item("glaccountnum").ToString.Trim = strProdCode.Trim Then
                GetRevenueItemDesc = mobj_DestTable_RevenueItems.Rows(intCounter).Item("descr")
                Exit For
            End If
        Next

    End Function

    ''' <summary>
    ''' Adds one listing category for each distinct code and description pair from each view,
    ''' numbered from 1 in result order, and keeps the code in OtherCode1 for GetCategoryID.
    ''' DISTINCT runs separately per view, so a pair found in both views becomes two categories.
    ''' </summary>
    Public Overridable Sub AddListingCategory()


        Try

            Dim dtSource As New DataTable
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select distinct code, description from vw_agency_cat"
            mobj_SourceDataAdapter.Fill(dtSource)

            mobj_SourceDataAdapter.SelectCommand.CommandText = "select distinct code, description from vw_assoc_cat"
            mobj_SourceDataAdapter.Fill(dtSource)

            Dim intCounter As Integer = 1
            For Each objRow As DataRow In dtSource.Rows
                Dim objListingCategoryRow As dsListingCategory.ListingCategoryRow = mobj_DestTable_ListingCategory.NewListingCategoryRow
                objListingCategoryRow.CategoryID = intCounter
                objListingCategoryRow.Category = objRow("description").ToString.Trim
                objListingCategoryRow.Descr = objListingCategoryRow.Category
                objListingCategoryRow.DateChanged = DateTime.Now
                objListingCategoryRow.DateCreated = DateTime.Now
                objListingCategoryRow.ChangedBy = "wc conversion"
                objListingCategoryRow.OtherCode1 = objRow("code").ToString.Trim

                mobj_DestTable_ListingCategory.Rows.Add(objListingCategoryRow)
                intCounter += 1
            Next

            mobj_ConversionGateway.PopulateListingCategoryTable(mobj_DestTable_ListingCategory, True, True, True, Nothing)

        Catch err As Exception
            Throw New Exception(err.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the CategoryID of the first category whose OtherCode1 equals the trimmed code. It
    ''' returns 0 when nothing matches or when the table is still empty.
    ''' </summary>
    Public Overridable Function GetCategoryID(ByVal ID As String) As Integer
        GetCategoryID = 0
        Dim intCount As Integer = mobj_DestTable_ListingCategory.Rows.Count - 1

        For intCounter As Integer = 0 To intCount
            If mobj_DestTable_ListingCategory.Rows(intCounter).Item("othercode1").ToString.Trim = ID.Trim Then
                GetCategoryID = mobj_DestTable_ListingCategory.Rows(intCounter).Item("categoryid")
                Exit For
            End If
        Next
    End Function


End Class
