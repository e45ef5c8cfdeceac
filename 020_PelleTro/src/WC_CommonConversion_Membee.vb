' Converts a folder of XML exports from a membership system into rows of a SQL Server destination
' database. Each export is loaded into a DataSet with an inferred schema and mapped onto typed
' DataTables, which ConversionGateway writes out. The host calls InitializeSettings and
' InitializeDynamicSettings to collect the folder, the connection values and one choice per source
' status code, then InitializeConversion and RunConversion. RunConversion turns the status choices
' into code lists, writes revenue items, and builds organization and individual profiles with
' their addresses, relationships, committees and affiliations in memory; PopulateTargetDatabase
' then writes those tables and adds contacts, billing, transactions and events. Later steps read
' datasets, lookup hashtables and de-duplication lists filled by earlier ones, and many lookups
' reset the RowFilter on a table's shared DefaultView, replacing whatever filter was set before.
Imports WelviNo
Imports System.IO
Imports System
Imports System.Data.SqlClient

''' <summary>
''' An instance holds all intermediate state of one run in its fields. None of the lists or
''' hashtables is ever cleared, and Hashtable.Add throws on a key left over from an earlier run. A
''' second RunConversion on the same instance therefore fails at its first Hashtable.Add, in
''' AddRevenueItems.
''' </summary>
Public Class WC_CommonConversion_MemBee
    Inherits WC_ConversionBase
    Implements IWC_Conversion


#Region "Conversion Settings Enum"

    ''' <summary>
    ''' Member names double as setting names: GetConversionSettingFromEnum and
    ''' CreateConversionSettingFromEnum both go through System.Enum.GetName. Renaming a member
    ''' therefore changes the name a setting is created under and looked up by, and settings saved
    ''' under the old name would no longer be found. Custom is the one member whose name is never
    ''' given to a setting.
    ''' </summary>
    Public Enum ConversionSettingEnum
        None = 0
        Custom = 1
        Source_Data_Folder_Path = 2
        Member_Status_Codes_To_Convert = 3
        Prospect_Status_Codes_To_Convert = 5
        Other_Status_Codes_To_Convert = 7
        Destination_Database_ServerName = 9
        Destination_Database_Catalog_Name = 10
        Destination_Database_Username = 11
        Destination_Database_Password = 12
        Events_Convert_Events = 13
    End Enum
#End Region
    ''' <summary>
    ''' Looks a setting up by the text name of the enum member, so Destination_Database_Password
    ''' finds the setting named "Destination_Database_Password". Callers read .Value straight off
    ''' the result, so every member passed here must already have a setting of that exact name in
    ''' ConversionSettings.
    ''' </summary>
    Public Overridable Function GetConversionSettingFromEnum(objEnum As ConversionSettingEnum) As WelviNo.WC_ConversionSetting
        Dim objConversionSetting As New WelviNo.WC_ConversionSetting
        Return GetConversionSetting(System.Enum.GetName(GetType(ConversionSettingEnum), objEnum))
    End Function
    ''' <summary>
    ''' Creates a new setting named after the enum member but does not add it to ConversionSettings;
    ''' InitializeSettings adds each one itself after filling in its description, type and default.
    ''' For Custom the name is left unset so the caller can assign its own.
    ''' </summary>
    Public Overridable Function CreateConversionSettingFromEnum(objEnum As ConversionSettingEnum) As WC_ConversionSetting
        Dim objConversionSetting As New WelviNo.WC_ConversionSetting

        If objEnum <> ConversionSettingEnum.Custom Then objConversionSetting.Name = System.Enum.GetName(GetType(ConversionSettingEnum), objEnum)

        Return objConversionSetting
    End Function

#Region "Properties"

    ''' <summary>
    ''' State codes whose postal codes are stored whole. For any state not in this list, the address
    ''' mapping splits the postal code into a five-character Zip and an extension taken from
    ''' position 6 onward.
    ''' </summary>
    Dim marl_NonUSPostal As New ArrayList(New String() {"AB", "BC", "MB", "NB", "NL", "NT", "NS", "NU", "ON", "PE", "QC", "SK", "YT"})
    ''' <summary>
    ''' Replaced in InitializeConnectionStrings by a connection built from the entered settings. The
    ''' select command of mobj_DestinationDataAdapter uses it for the queries in
    ''' InsertPhysicalAddressType and UpdateBillingRecords.
    ''' </summary>
    Dim mobj_DestinationConnectionObject As New SqlConnection
    Dim mobj_DestinationDataAdapter As SqlDataAdapter
    ''' <summary>
    ''' Next ProfileId for individuals. SetAutoNumber seeds it with the highest active type-T
    ''' org_pk, and AddProfiles increments it before each contact row, so individual IDs start just
    ''' above the organization IDs and never collide with them.
    ''' </summary>
    Dim mint_ProfileAutoNumber As Integer = 0
    ''' <summary>
    ''' Appended after "tra_effective" in the transaction RowFilter. It limits invoices to effective
    ''' dates after the 1/1/1900 placeholder that the rest of the class uses for a missing date.
    ''' </summary>
    Dim mstr_TRA_EFFECTIVE_Filter As String = "> #12/31/1900#"


    'DataTables
    Dim mobj_DestTable_Profile As New dsProfile.ProfileDataTable
    ''' <summary>
    ''' These destination tables are built in memory and handed to ConversionGateway. Most are
    ''' filled during AddProfiles and written in PopulateTargetDatabase. The committee and listing
    ''' tables are written as soon as AddCommittee and AddListings have built them.
    ''' </summary>
    Dim mobj_DestTable_ProfileAddress As New dsProfileAddress.ProfileAddressDataTable
    Dim mobj_DestTable_ProfileRelations As New dsProfileRelations.ProfileRelationsDataTable
    Dim mobj_DestTable_ProfileCustomFields As New dsProfileCustomFields.ProfileCustomFieldsDataTable
    Dim mobj_DestTable_ProfileNotes As New dsProfileNotes.ProfileNotesDataTable
    Dim mobj_DestTable_Member As New dsMember.MemberDataTable
    Dim mobj_DestTable_MemberActivity As New dsMemberActivity.MemberActivityDataTable
    Dim mobj_DestTable_Committee As New DsCommittee.CommitteeDataTable
    Dim mobj_DestTable_CommitteeMember As New DsCommitteeMember.CommitteeMemberDataTable
    Dim mobj_DestTable_RevenueItems As New DsRevenueItems.RevenueItemsDataTable
    Dim mobj_DestTable_Contact As New dsContact.ContactDataTable
    Dim mobj_DestTable_AffPro As New DsAffPro.AffProDataTable
    Dim mobj_DestTable_Affiliation As New dsAffiliation1.AffiliationDataTable
    Dim mobj_DestTable_Listing As New dsListing.ListingDataTable


    'Membee Sources
    Dim mobj_SourceDataset_ORG As New DataSet
    ''' <summary>
    ''' Filled by ReadXml with XmlReadMode.InferSchema, so each table's columns come only from the
    ''' XML elements present and are typed as strings. Every lookup uses Tables(0) of its dataset,
    ''' and numeric comparisons on these values in code rely on late-bound conversion.
    ''' </summary>
    Dim mobj_SourceDataset_CON As New DataSet
    Dim mobj_SourceDataset_REL As New DataSet
    Dim mobj_SourceDataset_REP As New DataSet
    Dim mobj_SourceDataset_CTL As New DataSet
    Dim mobj_SourceDataset_COL As New DataSet
    Dim mobj_SourceDataset_COP As New DataSet
    Dim mobj_SourceDataset_AD1 As New DataSet
    Dim mobj_SourceDataset_ORGAD1 As New DataSet
    Dim mobj_SourceDataset_RELAD1 As New DataSet
    Dim mobj_SourceDataset_AD2 As New DataSet
    Dim mobj_SourceDataset_ORGAD2 As New DataSet
    Dim mobj_SourceDataset_RELAD2 As New DataSet
    Dim mobj_SourceDataset_GRP As New DataSet
    Dim mobj_SourceDataset_CTY As New DataSet
    Dim mobj_SourceDataset_SPR As New DataSet
    Dim mobj_SourceDataset_ITM As New DataSet
    Dim mobj_SourceDataset_BIG As New DataSet
    Dim mobj_SourceDataset_BIN As New DataSet
    Dim mobj_SourceDataset_BIL As New DataSet
    Dim mobj_SourceDataset_BIH As New DataSet
    Dim mobj_SourceDataset_BIR As New DataSet

    'Hashtables
    Dim mhst_OST As New Hashtable
    ''' <summary>
    ''' Code-to-name lookups keyed by source primary key. FillHashTables fills mhst_OST (status
    ''' names), mhst_AT1 (address type names), mhst_GRT (group type names used as affiliation
    ''' codes), mhst_CMP (committee position titles) and mhst_OLR (names used as the description of
    ''' a Dropped activity). AddContacts fills mhst_TCT and mhst_TCC.
    ''' </summary>
    Dim mhst_AT1 As New Hashtable
    Dim mhst_TCT As New Hashtable
    Dim mhst_TCC As New Hashtable
    Dim mhst_RPV As New Hashtable
    Dim mhst_GRT As New Hashtable
    Dim mhst_CMP As New Hashtable
    Dim mhst_OLR As New Hashtable
    ''' <summary>
    ''' Committee ID mapped to the committee's Active value as text. AddCommittee fills it and
    ''' AddCommitteeMember reads it, so committees must be built before any profile is mapped.
    ''' </summary>
    Dim mhst_CommitteeActive As New Hashtable
    ''' <summary>
    ''' Maps a trimmed itm_pk, as text, to the item name, for organization billing items only. A
    ''' missing key yields Nothing from the Hashtable indexer, which AddTransactions detects to fall
    ''' back to the catch-all item.
    ''' </summary>
    Dim mhst_RevItems As New Hashtable
    ''' <summary>
    ''' Keyed by con_orgfk text and filled while contacts are mapped; AddEventHistory reads both
    ''' name tables to name the person behind a sign-up. Hashtable.Add throws if two converted
    ''' contacts share a con_orgfk.
    ''' </summary>
    Dim mhst_INDFName As New Hashtable
    Dim mhst_INDLName As New Hashtable
    ''' <summary>
    ''' Maps a trimmed itm_pk to the sequential EventPriceID assigned in AddEventPrice, so
    ''' AddEventHistory can link a billing line to its event price.
    ''' </summary>
    Dim mhst_EventPrice As New Hashtable

    'ARRAYLISTS
    Dim marl_Address As New ArrayList
    ''' <summary>
    ''' De-duplication keys kept across all profiles. marl_Address holds upper-cased Address1
    ''' followed by ProfileId, marl_Aff holds affiliation codes, marl_AffPro holds an upper-cased
    ''' code followed by ProfileId, and marl_CommitteeMember holds the committee key followed by the
    ''' individual's ProfileId.
    ''' </summary>
    Dim marl_Aff As New ArrayList
    Dim marl_AffPro As New ArrayList
    Dim marl_CommitteeMember As New ArrayList


    ''' <summary>
    ''' Set by InsertPhysicalAddressType to the ID of an existing or newly inserted Physical Address
    ''' type.
    ''' </summary>
    Dim mint_PhysicalAddressTypeID As Integer = 0
    ''' <summary>
    ''' ItemNum of the catch-all revenue item created in AddRevenueItems. AddTransactions uses it
    ''' for unknown items and AddEventPrice for every event price, so AddRevenueItems must run
    ''' before both.
    ''' </summary>
    Dim mint_MiscRevItem = 0
    ''' <summary>
    ''' The tra_number of the invoice AddTransactions is building. It becomes the InvoiceNum, the
    ''' PaymentHeaderID and the InvoiceNumber on its payments.
    ''' </summary>
    Dim mint_InvoiceNumber As Integer = 0
    ''' <summary>
    ''' Status code lists filled in RunConversion from the dynamic settings. The combined list
    ''' drives the organization filter in AddProfiles; the member and prospect lists set the Member
    ''' and Prospect flags in MapProfileDataRow.
    ''' </summary>
    Dim mobj_ListStatusCodesToConvert As List(Of String) = New List(Of String)
    Dim mobj_ListMemberStatusCodesToConvert As List(Of String) = New List(Of String)
    Dim mobj_ListPropsectStatusCodesToConvert As List(Of String) = New List(Of String)
    Dim mobj_ListOtherStatusCodesToConvert As List(Of String) = New List(Of String)
    ''' <summary>
    ''' In TestMode, the rel_childfk values of relationships whose parent is a test ID. Contacts are
    ''' then limited to those whose con_orgfk is in this list.
    ''' </summary>
    Dim mobj_ListTestModeIndividuals As List(Of String) = New List(Of String)
    ''' <summary>
    ''' Copied from the Events_Convert_Events setting in InitializeConversion. When False, the three
    ''' event steps at the end of PopulateTargetDatabase are skipped.
    ''' </summary>
    Dim mbol_ConvertEvents As Boolean = True
#End Region

#Region "Constructor"

    ''' <summary>
    ''' Sets the display name and conversion type. HasDynamicSettings marks that
    ''' InitializeDynamicSettings adds settings beyond the six fixed ones.
    ''' </summary>
    Public Sub New()
        Name = "Membee XML Conversion"
        ConversionType = ConversionTypeEnum.Membee
        HasDynamicSettings = True
    End Sub
#End Region

#Region "Interface Conversion Subs"

    ''' <summary>
    ''' Builds the six fixed settings with their prompts and defaults and appends them in display
    ''' order. Their names come from the enum, so InitializeConnectionStrings and
    ''' InitializeConversion find them under the same names. The server defaults to this computer's
    ''' name, the event flag to True, and the rest to empty strings.
    ''' </summary>
    Public Overridable Sub InitializeSettings() Implements IWC_Conversion.InitializeSettings

        AddMessage("Initializing Settings " & DisplayName)

        Dim objFirstConversionSetting As WC_ConversionSetting
        objFirstConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Source_Data_Folder_Path)
        objFirstConversionSetting.Description = "Please enter the folder path to the source XML files."
        objFirstConversionSetting.DataType = GetType(String)
        ' The value is a folder chosen through a lookup. Every ReadXml call later appends a
        ' backslash and a file name to it, so it must be a directory path without a trailing
        ' backslash.
        objFirstConversionSetting.ValueIsFolderLookUp = True
        objFirstConversionSetting.Value = ""

        Dim objSecondConversionSetting As WC_ConversionSetting
        objSecondConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_ServerName)

        objSecondConversionSetting.Description =
            "Please enter the server name where your destination SQL Server database resides."

        objSecondConversionSetting.DataType = GetType(String)
        objSecondConversionSetting.Value = My.Computer.Name

        Dim objThirdConversionSetting As WC_ConversionSetting
        objThirdConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Catalog_Name)

        objThirdConversionSetting.Description =
            "Please enter the catalog name of your destination SQL Server database."

        objThirdConversionSetting.DataType = GetType(String)
        objThirdConversionSetting.Value = ""

        Dim objFourthConversionSetting As WC_ConversionSetting
        objFourthConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Username)

        objFourthConversionSetting.Description =
            "Please enter your SQL Server destination database username."

        objFourthConversionSetting.DataType = GetType(String)
        objFourthConversionSetting.Value = ""

        Dim objFifthConversionSetting As WC_ConversionSetting
        objFifthConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Password)

        objFifthConversionSetting.Description =
            "Please enter your SQL Server destination database password."

        objFifthConversionSetting.DataType = GetType(String)
        objFifthConversionSetting.Value = ""

        Dim objSixthSetting As WC_ConversionSetting
        objSixthSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Events_Convert_Events)

        objSixthSetting.Description =
            "Would you like to convert event data?."

        objSixthSetting.DataType = GetType(Boolean)
        objSixthSetting.Value = True


        ConversionSettings.Add(objFirstConversionSetting)
        ConversionSettings.Add(objSecondConversionSetting)
        ConversionSettings.Add(objThirdConversionSetting)
        ConversionSettings.Add(objFourthConversionSetting)
        ConversionSettings.Add(objFifthConversionSetting)
        ConversionSettings.Add(objSixthSetting)

        Return

    End Sub

    ''' <summary>
    ''' Builds the SQL Server connection string from the four destination settings and prepares the
    ''' shared connection, data adapter and ConversionGateway. SourceConnectionString holds the
    ''' source folder path, not a connection string.
    ''' </summary>
    Public Overridable Sub InitializeConnectionStrings() Implements IWC_Conversion.InitializeConnectionStrings

        SourceConnectionString = GetConversionSettingFromEnum(ConversionSettingEnum.Source_Data_Folder_Path).Value.ToString

        ' With server S, catalog C, user U and password P this gives "Data Source=S;Initial
        ' Catalog=C;User ID=U;Password=P". The values are concatenated as entered, so none of them
        ' may contain a semicolon.
        DestinationConnectionString =
            "Data Source=" &
            GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_ServerName).Value.ToString &
            ";Initial Catalog=" &
            GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Catalog_Name).Value.ToString &
            ";User ID=" &
            GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Username).Value.ToString &
            ";Password=" &
            GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Password).Value.ToString
        mobj_DestinationConnectionObject = New SqlConnection(DestinationConnectionString)
        mobj_DestinationDataAdapter = New SqlDataAdapter

        mobj_DestinationDataAdapter.SelectCommand = New SqlClient.SqlCommand

        mobj_DestinationDataAdapter.SelectCommand.Connection = mobj_DestinationConnectionObject

        ' A 360-second timeout for selects run through the adapter, which include the per-item
        ' billing lookups in UpdateBillingRecords.
        mobj_DestinationDataAdapter.SelectCommand.CommandTimeout = 360
        ' Every Populate call and every IFNull call goes through this gateway, so
        ' InitializeConnectionStrings must run before any other step of the conversion.
        ConversionGateway = New Belbenix_Conversion(DestinationConnectionString)

    End Sub

    ''' <summary>
    ''' Prepares a run: rebuilds the connections from the current settings, reads the event flag,
    ''' and makes sure a Physical Address type exists in the destination. InsertPhysicalAddressType
    ''' queries through mobj_DestinationDataAdapter, so it must come after
    ''' InitializeConnectionStrings. Any failure propagates to the caller.
    ''' </summary>
    Public Overridable Sub InitializeConversion() Implements IWC_Conversion.InitializeConversion
        Try
            AddMessage("Intializing Conversion " & Name)
            InitializeConnectionStrings()

            Dim lstStatusCodes As New List(Of WelviNo.WC_StringValue)

            'Load Status Codes
            For Each strFound As WC_StringValue In GetConversionSettingFromEnum(ConversionSettingEnum.Member_Status_Codes_To_Convert).Values
                lstStatusCodes.Add(strFound)
            Next
            For Each strFound As WC_StringValue In GetConversionSettingFromEnum(ConversionSettingEnum.Prospect_Status_Codes_To_Convert).Values
                lstStatusCodes.Add(strFound)
            Next
            For Each strFound As WC_StringValue In GetConversionSettingFromEnum(ConversionSettingEnum.Other_Status_Codes_To_Convert).Values
                lstStatusCodes.Add(strFound)
            Next
            ' Assigned from the setting's Value through late binding. A value that cannot convert
            ' to Boolean throws here, and the Catch passes the exception on.
            mbol_ConvertEvents = GetConversionSettingFromEnum(ConversionSettingEnum.Events_Convert_Events).Value

            InsertPhysicalAddressType()

        Catch ex As Exception
            Throw ex
        End Try


    End Sub

    ''' <summary>
    ''' Reads the status code export and adds one dynamic setting per status row. Each setting
    ''' defaults to None and offers a picklist of Member, Prospect, Other or None. RunConversion
    ''' later picks these settings out by their name prefix.
    ''' </summary>
    Public Overridable Sub InitializeDynamicSettings() Implements IWC_Conversion.InitializeDynamicSettings

        ' Needed first because SourceConnectionString, the folder path, is only set by
        ' InitializeConnectionStrings.
        InitializeConnectionStrings()

        'MEMBER STATUS CODES
        Dim objDataSet As New DataSet
        objDataSet.ReadXml(SourceConnectionString & "\imorgsta.xml", XmlReadMode.InferSchema)
        For Each objDataRow As DataRow In objDataSet.Tables(0).Rows
            ' ost_pk is a string column under InferSchema and is converted to Integer by late
            ' binding here, so a non-numeric key throws.
            Dim strStatusCode As Integer = objDataRow("ost_pk")
            Dim strDescr As String = objDataRow("ost_name").ToString.Trim()

            ' The name is "Status Code <key> - <name>". RunConversion relies on the "status code"
            ' prefix, so this wording cannot change without changing that check.
            Dim objConversionSetting As New WelviNo.WC_ConversionSetting("Status Code " & strStatusCode.ToString().Trim() & " - " & strDescr, False, "    How would you like to convert status code " & strStatusCode.ToString & "?", GetType(String), strStatusCode.ToString)

            objConversionSetting.DynamicSetting = True
            ' None by default, so a status code is left out of every list unless its setting is
            ' changed.
            objConversionSetting.Value = "None"
            Dim objNewPicklist As New WC_ObservableCollection(Of WC_NameValue)

            objNewPicklist.Add(New WC_NameValue("As a Member", "Member"))
            objNewPicklist.Add(New WC_NameValue("As a Prospect", "Prospect"))
            objNewPicklist.Add(New WC_NameValue("As Neither a Prospect nor a Member", "Other"))
            objNewPicklist.Add(New WC_NameValue("Do Not Convert", "None"))

            objConversionSetting.ValuesPicklist = objNewPicklist

            ConversionSettings.Add(objConversionSetting)
        Next
        DynamicSettingsLoaded = True

    End Sub

    ''' <summary>
    ''' Collects the per-status choices, reads the item and billing exports, then runs
    ''' AddRevenueItems, AddProfiles and PopulateTargetDatabase in that order. Any exception from
    ''' these steps is logged through AddErrorMessage and ends the run at that point. Rows already
    ''' written by earlier gateway calls are not undone here.
    ''' </summary>
    Public Overridable Sub RunConversion() Implements IWC_Conversion.RunConversion

        Try
            AddMessage("Running Conversion " & Name)
            For Each objConversionSetting As WC_ConversionSetting In ConversionSettings
                ' Only the dynamic status settings have this prefix. The name is lower-cased
                ' before the comparison, so the capitalised "Status Code" names match.
                If objConversionSetting.Name.ToLower.StartsWith("status code") Then

                    Dim strStatusCode As String = objConversionSetting.Name.Replace("status code", "").Trim
                    ' AdditonalData supplies the value that MapProfileDataRow later compares with
                    ' org_ostfk. A setting set to Member, for example, adds that value both to the
                    ' combined list and to the member list.
                    Dim strStatusCodeType As String = objConversionSetting.AdditonalData
                    Dim strStatusCodeConversion As String = objConversionSetting.Value.tolower.trim
                    ' Choices are lower-cased and trimmed before comparison, so the picklist
                    ' values Member, Prospect and Other match these literals.
                    If strStatusCodeConversion <> "none" Then
                        mobj_ListStatusCodesToConvert.Add(strStatusCodeType)
                    End If
                    If strStatusCodeConversion = "member" Then
                        mobj_ListMemberStatusCodesToConvert.Add(strStatusCodeType)
                    End If
                    If strStatusCodeConversion = "prospect" Then
                        mobj_ListPropsectStatusCodesToConvert.Add(strStatusCodeType)
                    End If
                    If strStatusCodeConversion = "other" Then
                        mobj_ListOtherStatusCodesToConvert.Add(strStatusCodeType)
                    End If
                End If
            Next

            ' The item export is read before AddRevenueItems, which filters it for billing items.
            ' AddEventPrice later reuses the same dataset for event items.
            mobj_SourceDataset_ITM.ReadXml(SourceConnectionString & "\imitm.xml", XmlReadMode.InferSchema)
            AddMessage("ITM " & DateTime.Now.ToString.Trim)

            ' Billing group, next-bill, line and header exports are read here for AddBilling,
            ' which runs later inside PopulateTargetDatabase.
            mobj_SourceDataset_BIG.ReadXml(SourceConnectionString & "\imbilgrp.xml", XmlReadMode.InferSchema)
            AddMessage("BIG " & DateTime.Now.ToString.Trim)
            mobj_SourceDataset_BIN.ReadXml(SourceConnectionString & "\imbilnxt.xml", XmlReadMode.InferSchema)
            AddMessage("BIN " & DateTime.Now.ToString.Trim)
            mobj_SourceDataset_BIL.ReadXml(SourceConnectionString & "\imbillin.xml", XmlReadMode.InferSchema)
            AddMessage("BIL " & DateTime.Now.ToString.Trim)
            mobj_SourceDataset_BIH.ReadXml(SourceConnectionString & "\imbilhed.xml", XmlReadMode.InferSchema)
            Message.AddMessage("BIH " & DateTime.Now.ToString.Trim)

            AddRevenueItems()
            AddProfiles()
            PopulateTargetDatabase()

            AddMessage("Conversion Completed:  " & DateTime.Now.ToString.Trim)

        Catch ex As Exception
            AddErrorMessage("Error Captured:  " & ex.ToString & " " & DateTime.Now.ToString.Trim, 0, 0, DateTime.Now, 0)
        End Try

        Return
    End Sub

#End Region

#Region "General Subs"

    ''' <summary>
    ''' Writes the in-memory profile-related tables through ConversionGateway, calling
    ''' ClearAllAffProRecords before the AffPro table is written. It then runs the steps that read
    ''' those rows. AddContacts, AddBilling and AddTransactions iterate the in-memory profile rows;
    ''' UpdateBillingRecords and UpdateInvoiceBillTo query tables written earlier. This order must
    ''' be kept.
    ''' </summary>
    Public Overridable Sub PopulateTargetDatabase()
        'Subs that add to DB
        ConversionGateway.ClearAllAffProRecords(Nothing)
        ConversionGateway.PopulateProfileTable(mobj_DestTable_Profile, True, True, Nothing)
        ConversionGateway.PopulateProfileAddressTable(mobj_DestTable_ProfileAddress, False, False, Nothing)
        ConversionGateway.PopulateProfileRelations(mobj_DestTable_ProfileRelations, True, False, Nothing)
        ConversionGateway.PopulateProfileNotesTable(mobj_DestTable_ProfileNotes, True, False, Nothing)
        ConversionGateway.PopulateProfileCustomFieldsTable(mobj_DestTable_ProfileCustomFields, True, False, Nothing)
        ConversionGateway.PopulateMemberTable(mobj_DestTable_Member, True, False, Nothing)
        ConversionGateway.PopulateMemberActivityTable(mobj_DestTable_MemberActivity, True, False, Nothing)
        ConversionGateway.PopulateAffiliationTable(mobj_DestTable_Affiliation, True, False, Nothing)
        ConversionGateway.PopulateAffProTable(mobj_DestTable_AffPro, False, False, Nothing)
        ConversionGateway.PopulateCommitteeMemberTable(mobj_DestTable_CommitteeMember, True, False, Nothing)

        ' From here on, each step writes its own rows, using the profile IDs assigned during
        ' AddProfiles.
        AddContacts()
        AddBilling()
        ' Must follow AddBilling, which writes every billing row as inactive. This step
        ' reactivates the latest row per member profile and item.
        UpdateBillingRecords()
        AddTransactions()
        ' Must follow AddTransactions and the profile and address writes, because its updates join
        ' invoices to profileaddress and profile.
        UpdateInvoiceBillTo()
        ' AddEventPrice needs the catch-all item from AddRevenueItems and fills mhst_EventPrice,
        ' which AddEventHistory reads, so the three must run in this order.
        If mbol_ConvertEvents Then
            AddEventList()
            AddEventPrice()
            AddEventHistory()
        End If

    End Sub

    ''' <summary>
    ''' Builds every organization and individual profile row in memory. Lookups, listings and
    ''' committees come first: MapProfileDataRow needs mhst_OST and mhst_OLR, and AddCommitteeMember
    ''' needs the committee table and mhst_CommitteeActive. The source exports are then loaded in
    ''' the order their consumers need them; organizations are mapped first, then contacts.
    ''' </summary>
    Public Overridable Sub AddProfiles()

        '------------'
        'Fill Hashes'
        '------------'
        FillHashTables()
        ' Listing categories and listings are written to the destination right away by their own
        ' gateway calls, before any profile rows are written.
        AddListingCategory()
        AddListings()
        AddCommittee()

        '-----------------------------'
        'Read in Additional Datasets '
        '-----------------------------'

        mobj_SourceDataset_REL.ReadXml(SourceConnectionString & "\imrelationship.xml", XmlReadMode.InferSchema)
        AddMessage("REL")
        ' Reads the relationship export loaded just above, so it must stay after the REL read.
        If TestMode Then Fill_Marl_TestModeIndividuals()
        mobj_SourceDataset_ORG.ReadXml(SourceConnectionString & "\imorg.xml", XmlReadMode.InferSchema)
        AddMessage("ORG")
        ' Runs before the organization view receives its status filter below, so the seed covers
        ' all active type-T organizations whatever their status. A highest org_pk of 500, for
        ' example, makes the first contact 501.
        mint_ProfileAutoNumber = SetAutoNumber()
        mobj_SourceDataset_CON.ReadXml(SourceConnectionString & "\imcon.xml", XmlReadMode.InferSchema)
        AddMessage("CON")
        mobj_SourceDataset_CTL.ReadXml(SourceConnectionString & "\imcontacttypelink.xml", XmlReadMode.InferSchema)
        AddMessage("CTL")
        mobj_SourceDataset_COP.ReadXml(SourceConnectionString & "\imconparms.xml", XmlReadMode.InferSchema)
        AddMessage("COP")
        mobj_SourceDataset_COL.ReadXml(SourceConnectionString & "\imcomlin.xml", XmlReadMode.InferSchema)
        AddMessage("COL")


        ' The address link and detail exports, and the city and state tables that GetCity,
        ' GetSPRFK and GetState filter, must be loaded before any profile is mapped.
        mobj_SourceDataset_AD1.ReadXml(SourceConnectionString & "\imaddad1.xml", XmlReadMode.InferSchema)
        AddMessage("AD1")
        mobj_SourceDataset_ORGAD1.ReadXml(SourceConnectionString & "\imorgad1.xml", XmlReadMode.InferSchema)
        AddMessage("ORGAD1")
        mobj_SourceDataset_RELAD1.ReadXml(SourceConnectionString & "\imrelationshipad1.xml", XmlReadMode.InferSchema)
        AddMessage("RELAD1")
        mobj_SourceDataset_AD2.ReadXml(SourceConnectionString & "\imaddad2.xml", XmlReadMode.InferSchema)
        AddMessage("AD2")
        mobj_SourceDataset_ORGAD2.ReadXml(SourceConnectionString & "\imorgad2.xml", XmlReadMode.InferSchema)
        AddMessage("ORGAD2")
        mobj_SourceDataset_RELAD2.ReadXml(SourceConnectionString & "\imrelationshipad2.xml", XmlReadMode.InferSchema)
        AddMessage("RELAD2")

        mobj_SourceDataset_GRP.ReadXml(SourceConnectionString & "\imgroup.xml", XmlReadMode.InferSchema)
        AddMessage("GRP")
        mobj_SourceDataset_CTY.ReadXml(SourceConnectionString & "\imcty.xml", XmlReadMode.InferSchema)
        AddMessage("CTY")
        mobj_SourceDataset_SPR.ReadXml(SourceConnectionString & "\imspr.xml", XmlReadMode.InferSchema)
        AddMessage("SPR")

        AddMessage("--------END GLOBAL DATA SETS " & DateTime.Now.ToString.Trim & "---------")

        '----------------------'
        'Populate Member Table '
        '----------------------'

        Dim intRowCount As Integer = mobj_SourceDataset_ORG.Tables(0).Rows.Count
        Dim objDataView As DataView = mobj_SourceDataset_ORG.Tables(0).DefaultView

        ' In TestMode, only test IDs with a chosen status are kept. Otherwise the filter keeps
        ' active type-T organizations with a positive key whose status is in the combined list.
        If TestMode Then objDataView.RowFilter = "org_pk in(" & TestModeIDs_CommaSeperatedStrings & ")" &
        " and org_ostfk in (" &
        BelreNo.WC_ListHelper.ConvertListToCommaSeperatedString(mobj_ListStatusCodesToConvert, True) & ")" Else _
            objDataView.RowFilter = " org_active = 'Y' and org_type = 'T' and org_pk > 0 and org_ostfk in(" & BelreNo.WC_ListHelper.ConvertListToCommaSeperatedString(mobj_ListStatusCodesToConvert, True) & ")"


        For Each objOrgRowView As DataRowView In objDataView
            ' Organizations with a blank name are skipped and get no profile, member, activity,
            ' note or address rows.
            If objOrgRowView.Item("org_name").ToString.Trim() <> "" Then

                AddMessage("ORG " & objOrgRowView.Item("org_pk").ToString.Trim() & " " & objOrgRowView.Item("org_name").ToString.Trim() & " " & DateTime.Now.ToString.Trim)

                Dim objDestRow As dsProfile.ProfileRow = mobj_DestTable_Profile.NewProfileRow()
                ' Besides filling the profile row, MapProfileDataRow adds rows to the member,
                ' activity, notes, custom field, address, relation, affiliation and committee
                ' member tables.
                objDestRow = MapProfileDataRow(objOrgRowView.Row, objDestRow, True)
                mobj_DestTable_Profile.Rows.Add(objDestRow)

            End If
        Next

        '---------------------------'
        'Populate Destination Table'
        '---------------------------'

        intRowCount = mobj_SourceDataset_CON.Tables(0).Rows.Count
        Dim objConView As DataView = mobj_SourceDataset_CON.Tables(0).DefaultView
        ' In TestMode, contacts are limited to those whose con_orgfk was collected by
        ' Fill_Marl_TestModeIndividuals. Otherwise every active contact is converted, whatever its
        ' organization's status.
        If TestMode Then objConView.RowFilter = " con_active = 'Y' and con_orgfk in(" & BelreNo.WC_ListHelper.ConvertListToCommaSeperatedString(mobj_ListTestModeIndividuals, True) & ")" Else _
            objConView.RowFilter = " con_active = 'Y'"

        For Each objConRowView As DataRowView In objConView
            ' Incremented before mapping, so MapProfileDataRow reads the new value as this
            ' individual's ProfileId.
            mint_ProfileAutoNumber = mint_ProfileAutoNumber + 1
            AddMessage(
                "IND " & objConRowView.Item("con_lastname").ToString.Trim() & " con_pk " & objConRowView.Item("con_pk").ToString.Trim() & " " & DateTime.Now.ToString.Trim)


            Dim objDestRow As dsProfile.ProfileRow = mobj_DestTable_Profile.NewProfileRow()
            objDestRow = MapProfileDataRow(objConRowView.Row, objDestRow, False)
            mobj_DestTable_Profile.Rows.Add(objDestRow)
        Next

    End Sub

    ''' <summary>
    ''' Fills one destination profile row from an organization or contact source row;
    ''' blnOrganization selects the branch. Related rows for other destination tables are added
    ''' along the way. Any failure is rethrown as a new exception whose message is the text of the
    ''' innermost exception.
    ''' </summary>
    Public Overridable Function MapProfileDataRow(ByVal SourceRow As DataRow, ByVal DestRow As dsProfile.ProfileRow, ByVal blnOrganization As Boolean, Optional ByVal bolIndFromSal As Boolean = False) As dsProfile.ProfileRow
        Try

            DestRow.OrgInd = blnOrganization

            If DestRow.OrgInd Then
                ' Organizations keep their source key as ProfileId. Other exports reference it
                ' directly through their organization foreign keys, such as ocl_orgfk in listings
                ' and big_orgfk in billing.
                DestRow.ProfileId = SourceRow("org_pk")
                DestRow.OrgName = SourceRow("org_name").ToString.Trim
                DestRow.ReportName = DestRow.OrgName
                DestRow.ASF = SourceRow("org_sortname").ToString.Trim
                ' UC1 through UC5 keep the raw source columns org_number, org_type, org_active,
                ' org_ostfk and org_repusrfk as trimmed text.
                DestRow.UC1 = SourceRow("org_number").ToString.Trim
                DestRow.UC2 = SourceRow("org_type").ToString.Trim
                DestRow.UC3 = SourceRow("org_active").ToString.Trim
                DestRow.UC4 = SourceRow("org_ostfk").ToString.Trim
                DestRow.UC5 = SourceRow("org_repusrfk").ToString.Trim
                DestRow.DBA = SourceRow("org_dba").ToString.Trim
                DestRow.EmployeesFT = SourceRow("org_empfull").ToString.Trim
                DestRow.EmployeesPT = SourceRow("org_emppart").ToString.Trim

                ' Custom field 1 always receives org_number; custom field 2 receives org_sponsor
                ' only when it is not blank.
                AddProfileCustomFields(DestRow.ProfileId, SourceRow("org_number").ToString.Trim, 1)
                If SourceRow("org_sponsor").ToString.Trim <> "" Then AddProfileCustomFields(DestRow.ProfileId, SourceRow("org_sponsor").ToString.Trim, 2)

                Dim strStatusCodeDesc As String = "NO STATUS"


                ' A missing or zero status key leaves "NO STATUS". A positive key absent from
                ' mhst_OST yields Nothing from the Hashtable, and the ToString call on it then
                ' throws.
                If ConversionGateway.IFNull(SourceRow("org_ostfk"), 0) > 0 Then strStatusCodeDesc = mhst_OST.Item(SourceRow("org_ostfk")).ToString.Trim

                DestRow.CustStatus = strStatusCodeDesc

                ' The member and prospect lists hold codes as text, so the key is compared as
                ' trimmed text. A code chosen as Other sets neither flag.
                If mobj_ListMemberStatusCodesToConvert.Contains(ConversionGateway.IFNull(SourceRow("org_ostfk"), "0").ToString.Trim) Then DestRow.Member = True

                If mobj_ListPropsectStatusCodesToConvert.Contains(ConversionGateway.IFNull(SourceRow("org_ostfk"), "0").ToString.Trim) Then DestRow.Prospect = True

                ' Export dates may carry a time after a "T", as in yyyy-mm-ddThh:mm:ss. The text
                ' is cut at the T, ten characters in for that form, so CDate parses only the date
                ' part. A missing value becomes the 1/1/1900 placeholder.
                Dim strJoined As String = ConversionGateway.IFNull(SourceRow("org_joined"), "1/1/1900").ToString.Trim

                If strJoined.ToString.ToUpper.Contains("T") Then strJoined = Left(strJoined, strJoined.ToString.ToUpper.IndexOf("T"))
                ' Members get a Member row dated from the join date plus a Joined activity.
                ' Non-members get only the activity, and only when a real join date exists.
                If DestRow.Member Then
                    AddMember(DestRow.ProfileId, CDate(strJoined))
                    AddMemberActivity(DestRow.ProfileId, CDate(strJoined), 1)
                ElseIf CDate(strJoined) > CDate("1/1/1900") Then
                    AddMemberActivity(DestRow.ProfileId, CDate(strJoined), 1)
                End If
                Dim strMovedNull As String = ConversionGateway.IFNull(SourceRow("org_moved"), "1/1/1900").ToString.Trim
                If strMovedNull.ToString.ToUpper.Contains("T") Then
                    strMovedNull = Left(strMovedNull, strMovedNull.ToString.ToUpper.IndexOf("T"))
                End If
                ' A real moved date that differs from the join date adds a Dropped activity. Its
                ' description is the mhst_OLR name for org_olrfk.
                If CDate(strMovedNull) > CDate("1/1/1900") And CDate(strMovedNull) <> CDate(strJoined) Then
                    Dim strDescr As String = CStr(mhst_OLR.Item(SourceRow("org_olrfk").ToString.Trim))
                    AddMemberActivity(DestRow.ProfileId, CDate(strMovedNull), 3, strDescr)
                End If
                If SourceRow("org_comments").ToString.Trim <> "" Then
                    Dim objProfileNote As dsProfileNotes.ProfileNotesRow = mobj_DestTable_ProfileNotes.NewProfileNotesRow
                    objProfileNote.ProfileID = DestRow.ProfileId
                    objProfileNote.Notes = SourceRow("org_comments").ToString.Trim
                    mobj_DestTable_ProfileNotes.Rows.Add(objProfileNote)
                End If

                ' Address links for this organization, newest ad1 key first. Each link is checked
                ' in turn for an active physical, then mailing, then billing address with that
                ' key.
                Dim objAddressLookupOrg As DataView = mobj_SourceDataset_ORGAD1.Tables(0).DefaultView
                objAddressLookupOrg.RowFilter = " orgad1_orgfk = " & SourceRow("org_pk")
                objAddressLookupOrg.Sort = "orgad1_ad1fk desc"
                Dim objAddressDataView As DataView = mobj_SourceDataset_AD1.Tables(0).DefaultView
                Dim intSprFK As Integer = 0

                Dim strAddress1 As String = ""
                Dim strAddress2 As String = ""
                Dim strCity As String = ""
                Dim strState As String = ""
                Dim strZip As String = ""
                Dim strZipExt As String = ""
                Dim strLastAddressType As String = ""

                ' Set once a physical or mailing address has supplied the profile's summary
                ' address. A later mailing address then no longer replaces the summary, while
                ' another physical address still does.
                Dim physfound As Boolean = False

                For Each objDataRowViewOrg As DataRowView In objAddressLookupOrg

                    ' ad1_at1fk 3 is handled as the physical type; address rows created from it
                    ' use AddressTypeID 5.
                    objAddressDataView.RowFilter = " ad1_at1fk = 3 and ad1_active = 'Y' and ad1_pk = " & objDataRowViewOrg.Item("orgad1_ad1fk")
                    If objAddressDataView.Count > 0 Then
                        physfound = True
                        For Each objDataRowViewAddress As DataRowView In objAddressDataView
                            strAddress1 = objDataRowViewAddress.Item("ad1_address1").ToString.Trim

                            marl_Address.Add(strAddress1.ToUpper & DestRow.ProfileId.ToString)

                            If Not marl_Address.Contains(objDataRowViewAddress.Item("ad1_address1").ToString.ToUpper.Trim & DestRow.ProfileId.ToString) Then
                                Dim objProfileAddressRow As dsProfileAddress.ProfileAddressRow = mobj_DestTable_ProfileAddress.NewProfileAddressRow
                                objProfileAddressRow.ProfileID = DestRow.ProfileId
                                objProfileAddressRow.AddressType = "Physical"
                                objProfileAddressRow.AddressTypeID = 5
                                objProfileAddressRow.Descr = objDataRowViewOrg.Item("orgad1_main")
                                objProfileAddressRow.Address1 = objDataRowViewAddress.Item("ad1_address1").ToString.Trim

                                If objDataRowViewAddress.Item("ad1_address2").ToString.Trim.ToUpper.StartsWith("P.O.") Or objDataRowViewAddress.Item("ad1_address2").ToString().ToUpper.ToUpper.StartsWith("PO") Then
                                    objProfileAddressRow.Address2 = ""
                                Else
                                    objProfileAddressRow.Address2 = objDataRowViewAddress.Item("ad1_address2").ToString.Trim
                                End If

                                objProfileAddressRow.City =
                            GetCity(
                            ConversionGateway.IFNull(objDataRowViewAddress.Item("ad1_ctyfk"), 0))
                                intSprFK =
                            GetSPRFK(
                            ConversionGateway.IFNull(objDataRowViewAddress.Item("ad1_ctyfk"), 0))
                                objProfileAddressRow.State = GetState(intSprFK)

                                If marl_NonUSPostal.Contains(objProfileAddressRow.State) Then
                                    objProfileAddressRow.Zip = objDataRowViewAddress.Item("ad1_postalcode").ToString.Trim
                                    objProfileAddressRow.ZipExt = ""
                                Else
                                    If Len(objDataRowViewAddress.Item("ad1_postalcode").ToString.Trim) >= 5 Then
                                        objProfileAddressRow.Zip =
                                    objDataRowViewAddress.Item("ad1_postalcode").ToString.Trim.Substring(0, 5)
                                        If Len(objDataRowViewAddress.Item("ad1_postalcode").ToString.Trim) > 6 Then
                                            objProfileAddressRow.ZipExt =
                                        objDataRowViewAddress.Item("ad1_postalcode").ToString.Trim.Substring(6)
                                        Else
                                            objProfileAddressRow.ZipExt = ""
                                        End If
                                    Else
                                        objProfileAddressRow.Zip = ""
                                        objProfileAddressRow.ZipExt = ""
                                    End If
                                End If
                                objProfileAddressRow.Country = ""
                                objProfileAddressRow.County = ""
                                objProfileAddressRow.DateChanged = Date.Now
                                objProfileAddressRow.DateCreated = Date.Now
                                objProfileAddressRow.EndDate = CDate("1/1/1900")
                                objProfileAddressRow.ProfileDefault = False
                                objProfileAddressRow.StartDate = CDate("1/1/1900")

                                mobj_DestTable_ProfileAddress.Rows.Add(objProfileAddressRow)
                                marl_Address.Add(objProfileAddressRow.Address1.ToUpper & objProfileAddressRow.ProfileID.ToString)

                            End If


                            ' A post office box in Address2 becomes its own Mailing row with the
                            ' box as Address1, and it is dropped from the summary Address2. The
                            ' prefixes "P.O.", "PO" and "P. O." are recognised.
                            If objDataRowViewAddress.Item("ad1_address2").ToString.ToUpper.StartsWith("P.O.") Or objDataRowViewAddress.Item("ad1_address2").ToString.ToUpper.StartsWith("PO") Or objDataRowViewAddress.Item("ad1_address2").ToString.ToUpper.StartsWith("P. O.") Then
                                strAddress2 = ""
                                Dim objProfileAddressRow As dsProfileAddress.ProfileAddressRow = mobj_DestTable_ProfileAddress.NewProfileAddressRow
                                objProfileAddressRow.ProfileID = DestRow.ProfileId
                                objProfileAddressRow.AddressType = "Mailing"
                                objProfileAddressRow.AddressTypeID = 2
                                objProfileAddressRow.Descr = objDataRowViewOrg.Item("orgad1_main")
                                objProfileAddressRow.Address1 = objDataRowViewAddress.Item("ad1_address2").ToString.Trim
                                objProfileAddressRow.Address2 = ""
                                objProfileAddressRow.City = GetCity(ConversionGateway.IFNull(objDataRowViewAddress.Item("ad1_ctyfk"), 0))
                                intSprFK = GetSPRFK(ConversionGateway.IFNull(objDataRowViewAddress.Item("ad1_ctyfk"), 0))
                                objProfileAddressRow.State = GetState(intSprFK)
                                If marl_NonUSPostal.Contains(objProfileAddressRow.State) Then
                                    objProfileAddressRow.Zip = objDataRowViewAddress.Item("ad1_postalcode").ToString.Trim
                                    objProfileAddressRow.ZipExt = ""
                                Else
                                    If Len(objDataRowViewAddress.Item("ad1_postalcode").ToString.Trim) >= 5 Then
                                        objProfileAddressRow.Zip = objDataRowViewAddress.Item("ad1_postalcode").ToString.Trim.Substring(0, 5)
                                        If Len(objDataRowViewAddress.Item("ad1_postalcode").ToString.Trim) > 6 Then
                                            objProfileAddressRow.ZipExt = objDataRowViewAddress.Item("ad1_postalcode").ToString.Trim.Substring(6)
                                        Else
                                            objProfileAddressRow.ZipExt = ""
                                        End If
                                    Else
                                        objProfileAddressRow.Zip = ""
                                        objProfileAddressRow.ZipExt = ""
                                    End If
                                End If
                                objProfileAddressRow.Country = ""
                                objProfileAddressRow.County = ""
                                objProfileAddressRow.DateChanged = Date.Now
                                objProfileAddressRow.DateCreated = Date.Now
                                objProfileAddressRow.EndDate = CDate("1/1/1900")
                                objProfileAddressRow.ProfileDefault = False
                                objProfileAddressRow.StartDate = CDate("1/1/1900")
                                mobj_DestTable_ProfileAddress.Rows.Add(objProfileAddressRow)
                                marl_Address.Add(objProfileAddressRow.Address1.ToUpper & objProfileAddressRow.ProfileID.ToString)
                            Else
                                strAddress2 = objDataRowViewAddress.Item("ad1_address2").ToString.Trim
                            End If
                            strCity = GetCity(ConversionGateway.IFNull(objDataRowViewAddress.Item("ad1_ctyfk"), 0))
                            intSprFK = GetSPRFK(ConversionGateway.IFNull(objDataRowViewAddress.Item("ad1_ctyfk"), 0))
                            ' The summary city, state and postal code come from the latest
                            ' physical address processed.
                            strState = GetState(intSprFK)
                            ' For a state in marl_NonUSPostal, the postal code is kept whole.
                            ' Otherwise "12345-6789" gives Zip "12345" and, being longer than six
                            ' characters, the extension "6789" from position 6. "12345" or
                            ' "123456" give no extension, and anything shorter than five
                            ' characters leaves both empty.
                            If marl_NonUSPostal.Contains(strState) Then
                                strZip = objDataRowViewAddress.Item("ad1_postalcode").ToString.Trim
                                DestRow.ZipExt = ""
                            Else
                                If Len(objDataRowViewAddress.Item("ad1_postalcode").ToString.Trim) >= 5 Then
                                    strZip = objDataRowViewAddress.Item("ad1_postalcode").ToString.Trim.Substring(0, 5)
                                    If Len(objDataRowViewAddress.Item("ad1_postalcode").ToString.Trim) > 6 Then
                                        strZipExt = objDataRowViewAddress.Item("ad1_postalcode").ToString.Trim.Substring(6)
                                    Else
                                        strZipExt = ""
                                    End If
                                Else
                                    strZip = ""
                                    strZipExt = ""
                                End If
                            End If
                            ' Records which address type supplied the summary; the value ends up
                            ' in UC6.
                            strLastAddressType = "Phys"
                            marl_Address.Add(DestRow.Address1.ToUpper & DestRow.ProfileId.ToString)
                        Next
                    End If

                    ' ad1_at1fk 1 is handled as mailing, with AddressTypeID 2.
                    objAddressDataView.RowFilter = " ad1_at1fk = 1 and ad1_active = 'Y' and ad1_pk = " & objDataRowViewOrg.Item("orgad1_ad1fk")
                    If objAddressDataView.Count > 0 Then
                        For Each objDataRowViewAddress As DataRowView In objAddressDataView
                            ' The first mailing address supplies the summary only when no physical
                            ' address was found before it.
                            If (Not physfound) Then
                                physfound = True
                                strAddress1 = objDataRowViewAddress.Item("ad1_address1").ToString.Trim
                                strAddress2 = objDataRowViewAddress.Item("ad1_address2").ToString.Trim
                                strCity = GetCity(ConversionGateway.IFNull(objDataRowViewAddress.Item("ad1_ctyfk"), 0))
                                intSprFK =
                                        GetSPRFK(
                                        ConversionGateway.IFNull(objDataRowViewAddress.Item("ad1_ctyfk"), 0))
                                strState = GetState(intSprFK)
                                If marl_NonUSPostal.Contains(strState) Then
                                    strZip = objDataRowViewAddress.Item("ad1_postalcode").ToString.Trim
                                    strZipExt = ""
                                Else
                                    If Len(objDataRowViewAddress.Item("ad1_postalcode").ToString.Trim) >= 5 Then
                                        strZip =
                                        objDataRowViewAddress.Item("ad1_postalcode").ToString.Trim.Substring(0, 5)
                                        If Len(objDataRowViewAddress.Item("ad1_postalcode").ToString.Trim) > 6 Then
                                            strZipExt =
                                            objDataRowViewAddress.Item("ad1_postalcode").ToString.Trim.Substring(6)
                                        Else
                                            strZipExt = ""
                                        End If
                                    Else
                                        strZip = ""
                                        strZipExt = ""
                                    End If
                                End If
                                strLastAddressType = "Mail"
                                marl_Address.Add(DestRow.Address1.ToUpper & DestRow.ProfileId.ToString)
                            End If

                            ' A Mailing row is skipped when the upper-cased Address1 plus
                            ' ProfileId is already in marl_Address, whichever address type added
                            ' it.
                            If Not marl_Address.Contains(objDataRowViewAddress.Item("ad1_address1").ToString.ToUpper.Trim & DestRow.ProfileId.ToString) Then
                                Dim objProfileAddressRow As dsProfileAddress.ProfileAddressRow = mobj_DestTable_ProfileAddress.NewProfileAddressRow
                                objProfileAddressRow.ProfileID = DestRow.ProfileId
                                objProfileAddressRow.AddressType = "Mailing"
                                objProfileAddressRow.AddressTypeID = 2
                                objProfileAddressRow.Descr = objDataRowViewOrg.Item("orgad1_main")
                                objProfileAddressRow.Address1 = objDataRowViewAddress.Item("ad1_address1").ToString.Trim
                                objProfileAddressRow.Address2 = objDataRowViewAddress.Item("ad1_address2").ToString.Trim
                                objProfileAddressRow.City =
                            GetCity(
                            ConversionGateway.IFNull(objDataRowViewAddress.Item("ad1_ctyfk"), 0))
                                intSprFK =
                            GetSPRFK(
                            ConversionGateway.IFNull(objDataRowViewAddress.Item("ad1_ctyfk"), 0))
                                objProfileAddressRow.State = GetState(intSprFK)
                                If marl_NonUSPostal.Contains(objProfileAddressRow.State) Then
                                    objProfileAddressRow.Zip = objDataRowViewAddress.Item("ad1_postalcode").ToString.Trim
                                    objProfileAddressRow.ZipExt = ""
                                Else
                                    If Len(objDataRowViewAddress.Item("ad1_postalcode").ToString.Trim) >= 5 Then
                                        objProfileAddressRow.Zip =
                                    objDataRowViewAddress.Item("ad1_postalcode").ToString.Trim.Substring(0, 5)
                                        If Len(objDataRowViewAddress.Item("ad1_postalcode").ToString.Trim) > 6 Then
                                            objProfileAddressRow.ZipExt =
                                        objDataRowViewAddress.Item("ad1_postalcode").ToString.Trim.Substring(6)
                                        Else
                                            objProfileAddressRow.ZipExt = ""
                                        End If
                                    Else
                                        objProfileAddressRow.Zip = ""
                                        objProfileAddressRow.ZipExt = ""
                                    End If
                                End If
                                objProfileAddressRow.Country = ""
                                objProfileAddressRow.County = ""
                                objProfileAddressRow.DateChanged = Date.Now
                                objProfileAddressRow.DateCreated = Date.Now
                                objProfileAddressRow.EndDate = CDate("1/1/1900")
                                objProfileAddressRow.ProfileDefault = False
                                objProfileAddressRow.StartDate = CDate("1/1/1900")
                                mobj_DestTable_ProfileAddress.Rows.Add(objProfileAddressRow)
                                marl_Address.Add(objProfileAddressRow.Address1.ToUpper & objProfileAddressRow.ProfileID.ToString)
                            End If
                        Next
                    End If

                    ' ad1_at1fk 2 is handled as billing with AddressTypeID 4. UpdateInvoiceBillTo
                    ' later joins on type 4 to fill invoice bill-to addresses.
                    objAddressDataView.RowFilter = " ad1_at1fk = 2 and ad1_active = 'Y' and ad1_pk = " & objDataRowViewOrg.Item("orgad1_ad1fk")
                    If objAddressDataView.Count > 0 Then
                        For Each objDataRowViewAddress As DataRowView In objAddressDataView
                            If Not marl_Address.Contains(objDataRowViewAddress.Item("ad1_address1").ToString.ToUpper.Trim & DestRow.ProfileId.ToString) Then
                                Dim objProfileAddressRow As dsProfileAddress.ProfileAddressRow = mobj_DestTable_ProfileAddress.NewProfileAddressRow
                                objProfileAddressRow.ProfileID = DestRow.ProfileId
                                objProfileAddressRow.AddressType = "Billing"
                                objProfileAddressRow.AddressTypeID = 4
                                objProfileAddressRow.Descr = objDataRowViewOrg.Item("orgad1_main")
                                objProfileAddressRow.Address1 = objDataRowViewAddress.Item("ad1_address1").ToString.Trim
                                objProfileAddressRow.Address2 = objDataRowViewAddress.Item("ad1_address2").ToString.Trim
                                objProfileAddressRow.City =
                            GetCity(
                            ConversionGateway.IFNull(objDataRowViewAddress.Item("ad1_ctyfk"), 0))
                                intSprFK =
                            GetSPRFK(
                            ConversionGateway.IFNull(objDataRowViewAddress.Item("ad1_ctyfk"), 0))
                                objProfileAddressRow.State = GetState(intSprFK)
                                If marl_NonUSPostal.Contains(objProfileAddressRow.State) Then
                                    objProfileAddressRow.Zip = objDataRowViewAddress.Item("ad1_postalcode").ToString.Trim
                                    objProfileAddressRow.ZipExt = ""
                                Else
                                    If Len(objDataRowViewAddress.Item("ad1_postalcode").ToString.Trim) >= 5 Then
                                        objProfileAddressRow.Zip =
                                    objDataRowViewAddress.Item("ad1_postalcode").ToString.Trim.Substring(0, 5)
                                        If Len(objDataRowViewAddress.Item("ad1_postalcode").ToString.Trim) > 6 Then
                                            objProfileAddressRow.ZipExt =
                                        objDataRowViewAddress.Item("ad1_postalcode").ToString.Trim.Substring(6)
                                        Else
                                            objProfileAddressRow.ZipExt = ""
                                        End If
                                    Else
                                        objProfileAddressRow.Zip = ""
                                        objProfileAddressRow.ZipExt = ""
                                    End If
                                End If
                                objProfileAddressRow.Country = ""
                                objProfileAddressRow.County = ""
                                objProfileAddressRow.DateChanged = Date.Now
                                objProfileAddressRow.DateCreated = Date.Now
                                objProfileAddressRow.EndDate = CDate("1/1/1900")
                                objProfileAddressRow.ProfileDefault = False
                                objProfileAddressRow.StartDate = CDate("1/1/1900")
                                mobj_DestTable_ProfileAddress.Rows.Add(objProfileAddressRow)
                                marl_Address.Add(objProfileAddressRow.Address1.ToUpper & objProfileAddressRow.ProfileID.ToString)
                            End If
                        Next
                    End If

                Next

                ' The summary fields stay empty strings when no active physical or mailing address
                ' was found.
                DestRow.Address1 = strAddress1
                DestRow.Address2 = strAddress2
                DestRow.City = strCity
                DestRow.State = strState
                DestRow.Zip = strZip
                DestRow.ZipExt = strZipExt
                DestRow.UC6 = strLastAddressType

                Dim objOrgAD2View As DataView = mobj_SourceDataset_ORGAD2.Tables(0).DefaultView

                ' Only main phone and email records are read. If several exist, each overwrites
                ' the previous one, so the last one processed wins.
                objOrgAD2View.RowFilter = " orgad2_main = 'Y' and orgad2_orgfk = " & SourceRow("org_pk")
                For Each objOrgView As DataRowView In objOrgAD2View

                    Dim objAD2View As DataView = mobj_SourceDataset_AD2.Tables(0).DefaultView
                    objAD2View.RowFilter = " ad2_pk = " & objOrgView.Item("ORGAD2_ad2fk")

                    For Each objAD2RowView As DataRowView In objAD2View
                        DestRow.WorkPhone = objAD2RowView.Item("ad2_phone1").ToString.Trim
                        DestRow.Ext = objAD2RowView.Item("ad2_phone1ext").ToString.Trim
                        DestRow.Fax = objAD2RowView.Item("ad2_fax").ToString.Trim
                        ' For organizations, the toll-free number is stored in HomePhone.
                        DestRow.HomePhone = objAD2RowView.Item("ad2_toll").ToString.Trim
                        DestRow.Website = objAD2RowView.Item("ad2_url").ToString.Trim
                        DestRow.Email = objAD2RowView.Item("ad2_email").ToString.Trim
                        Dim intPMCFK As Object = ConversionGateway.IFNull(objAD2RowView.Item("ad2_pmcfk"), 0)

                        ' ad2_pmcfk codes 1 to 4 map to Letter, FAX, E-Mail and Do Not Contact. Do
                        ' Not Contact also sets NoEmail and NoFax; any other value leaves
                        ' PreferedContact unset.
                        Select Case intPMCFK
                            Case 1
                                DestRow.PreferedContact = "Letter"
                            Case 2
                                DestRow.PreferedContact = "FAX"
                            Case 3
                                DestRow.PreferedContact = "E-Mail"
                            Case 4
                                DestRow.PreferedContact = "Do Not Contact"
                                DestRow.NoEmail = True
                                DestRow.NoFax = True
                        End Select

                        ' ad2_fwnfk 4 sets NoFax whatever the preferred contact.
                        If ConversionGateway.IFNull(objAD2RowView.Item("ad2_fwnfk"), 0) = 4 Then
                            DestRow.NoFax = True
                        End If

                    Next
                Next
            Else

                'Individual Rows'
                DestRow.ProfileId = mint_ProfileAutoNumber
                ' UC1 keeps con_pk and UC2 keeps con_orgfk. GetContactName and the name hashtables
                ' later identify individuals by UC2.
                DestRow.UC1 = SourceRow("con_pk").ToString.Trim
                DestRow.UC2 = SourceRow("con_orgfk").ToString.Trim
                DestRow.FirstName = ConversionGateway.IFNull(SourceRow("con_firstname"), "").ToString.Trim
                DestRow.LastName = ConversionGateway.IFNull(SourceRow("con_lastname"), "").ToString.Trim
                DestRow.Prefix = ConversionGateway.IFNull(SourceRow("con_prefix"), "").ToString.Trim
                DestRow.Mi = ConversionGateway.IFNull(SourceRow("con_initial"), "").ToString.Trim
                DestRow.Suffix = ConversionGateway.IFNull(SourceRow("con_suffix"), "").ToString.Trim
                DestRow.SalInformal = ConversionGateway.IFNull(SourceRow("con_salutation"), "").ToString.Trim
                DestRow.SalFormal = ConversionGateway.IFNull(SourceRow("con_formalsalutation"), "").ToString.Trim
                ' Hashtable.Add throws ArgumentException on a repeated key, so two converted
                ' contacts with the same con_orgfk stop the conversion here.
                mhst_INDFName.Add(DestRow.UC2, DestRow.FirstName)
                mhst_INDLName.Add(DestRow.UC2, DestRow.LastName)

                ' InferSchema creates only the columns present in the XML, so the birthday
                ' column's position is checked before it is read.
                If mobj_SourceDataset_CON.Tables(0).Columns.IndexOf("con_birthday") > 0 Then
                    Dim strBirthDateNull As String = ConversionGateway.IFNull(SourceRow("con_birthday"), "1/1/1900").ToString.Trim
                    If strBirthDateNull.ToString.ToUpper.Contains("T") Then strBirthDateNull = Left(strBirthDateNull, strBirthDateNull.ToString.ToUpper.IndexOf("T"))
                    DestRow.BirthDate = strBirthDateNull

                End If
                ' ReportName is "First Last" and ASF is "Last, First"; first name A and last name
                ' B give "A B" and "B, A".
                DestRow.ReportName = DestRow.FirstName & " " & DestRow.LastName
                DestRow.ASF = DestRow.LastName & ", " & DestRow.FirstName
                ' Passes con_orgfk, which AddINDDetails matches against rel_childfk to fill this
                ' person's title, address, phones, relations, affiliations and committee
                ' memberships.
                AddINDDetails(CInt(SourceRow("con_orgfk")), DestRow)
            End If

            ' Set in both branches, so every converted profile defaults to its work phone.
            DestRow.PhoneDefault = "Work"
            DestRow.DateCreated = DateTime.Now
            DestRow.DateChanged = DateTime.Now
            Return DestRow
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try


    End Function

    ''' <summary>
    ''' Adds one member row for a profile. Only organizations whose status was chosen as Member
    ''' reach this call.
    ''' </summary>
    Public Overridable Sub AddMember(ByVal intProfileID As Integer, ByVal dteMemberSinceDate As DateTime)
        Try
            Dim objMemberRow As dsMember.MemberRow = mobj_DestTable_Member.NewMemberRow

            objMemberRow.ProfileID = intProfileID
            objMemberRow.MemberSince = dteMemberSinceDate
            objMemberRow.DateCreated = DateTime.Now
            objMemberRow.DateChanged = DateTime.Now
            mobj_DestTable_Member.Rows.Add(objMemberRow)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Adds one activity row. Type 1 is labelled Joined with a fixed description, type 3 is
    ''' labelled Dropped with strDescr, and any other type gets no label. The date arrives as a
    ''' String and is converted when it is assigned to ActivityDate.
    ''' </summary>
    Public Overridable Sub AddMemberActivity(ByVal intProfileID As Integer, ByVal dteActivityDate As String, ByVal intActivityTypeID As Integer, Optional ByVal strDescr As String = "")
        Dim objMemberActivityRow As dsMemberActivity.MemberActivityRow = mobj_DestTable_MemberActivity.NewMemberActivityRow

        objMemberActivityRow.ProfileID = intProfileID
        objMemberActivityRow.ActivityTypeID = intActivityTypeID
        Select Case objMemberActivityRow.ActivityTypeID
            Case 1 : objMemberActivityRow.ActivityType = "Joined" : objMemberActivityRow.Descr = "Initial Member Signup"
            Case 3 : objMemberActivityRow.ActivityType = "Dropped" : objMemberActivityRow.Descr = strDescr
        End Select

        objMemberActivityRow.ActivityDate = dteActivityDate
        objMemberActivityRow.DateChanged = DateTime.Now
        objMemberActivityRow.DateCreated = DateTime.Now
        objMemberActivityRow.ChangedBy = "wc conversion"
        mobj_DestTable_MemberActivity.Rows.Add(objMemberActivityRow)
    End Sub

    ''' <summary>
    ''' Adds one value for custom field CustomFieldID on a profile. MapProfileDataRow uses ID 1 for
    ''' org_number and ID 2 for the sponsor.
    ''' </summary>
    Public Overridable Sub AddProfileCustomFields(ByVal intProfileID As Integer, ByVal strFieldValue As String, ByVal CustomFieldID As Integer)
        Try
            Dim objProfileCustomFieldsRow As dsProfileCustomFields.ProfileCustomFieldsRow = mobj_DestTable_ProfileCustomFields.NewProfileCustomFieldsRow

            objProfileCustomFieldsRow.CustomFieldID = CustomFieldID
            objProfileCustomFieldsRow.ProfileID = intProfileID
            objProfileCustomFieldsRow.FieldValue = strFieldValue

            mobj_DestTable_ProfileCustomFields.Rows.Add(objProfileCustomFieldsRow)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Links a profile to an affiliation code and creates the code on first use. The Member and All
    ''' affiliations are also created once, on the first call. Codes are remembered upper-cased, so
    ''' "x" and later "X" share one affiliation that keeps the first spelling.
    ''' </summary>
    Public Overridable Sub MapAffPro(ByVal intProfileID As Integer, ByVal strAFFCODE As String, Optional ByVal intAffCodeTypeID As Integer = 0)
        Try
            Dim objAffRow As dsAffiliation1.AffiliationRow

            If Not marl_Aff.Contains("Member") Then
                objAffRow = mobj_DestTable_Affiliation.NewAffiliationRow
                objAffRow.AffCode = "Member"
                objAffRow.Descr = "Member Profiles"
                mobj_DestTable_Affiliation.Rows.Add(objAffRow)
                marl_Aff.Add("Member")
            End If
            If Not marl_Aff.Contains("All") Then
                objAffRow = mobj_DestTable_Affiliation.NewAffiliationRow
                objAffRow.AffCode = "All"
                objAffRow.Descr = "All Profiles"
                mobj_DestTable_Affiliation.Rows.Add(objAffRow)
                marl_Aff.Add("All")
            End If

            If Not marl_Aff.Contains(strAFFCODE.ToUpper) Then
                objAffRow = mobj_DestTable_Affiliation.NewAffiliationRow
                objAffRow.AffCode = strAFFCODE
                objAffRow.AffCodeTypeID = intAffCodeTypeID
                objAffRow.Descr = strAFFCODE

                mobj_DestTable_Affiliation.Rows.Add(objAffRow)

                marl_Aff.Add(strAFFCODE.ToUpper)
            End If

            ' The link key is the upper-cased code followed by the profile ID; code "Event
            ' Contact" and profile 17 give "EVENT CONTACT17", so a repeated link is skipped.
            If Not marl_AffPro.Contains(strAFFCODE.ToUpper & intProfileID.ToString) Then
                Dim objAffProRow As DsAffPro.AffProRow

                objAffProRow = mobj_DestTable_AffPro.NewAffProRow
                objAffProRow.AffCode = strAFFCODE
                objAffProRow.ProfileID = intProfileID
                mobj_DestTable_AffPro.Rows.Add(objAffProRow)
                marl_AffPro.Add(strAFFCODE.ToUpper & intProfileID.ToString)
            End If
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Writes one listing per category link whose organization key is positive, using that key as
    ''' ProfileID and the category key as CategoryID. Every listing is active, shown on the web and
    ''' in print, and of type 3; PrimaryListing follows ocl_main = Y. The table is written
    ''' immediately.
    ''' </summary>
    Public Overridable Sub AddListings()
        Try

            Dim objDataset As New DataSet

            objDataset.ReadXml(SourceConnectionString & "\imocatls.xml", XmlReadMode.InferSchema)

            For Each objDataRow As DataRow In objDataset.Tables(0).Rows
                ' Compared with 0 through late binding, so a non-numeric ocl_orgfk throws.
                If objDataRow("ocl_orgfk") > 0 Then
                    Dim objNewRow As dsListing.ListingRow = mobj_DestTable_Listing.NewListingRow

                    objNewRow.ProfileID = objDataRow("ocl_orgfk")
                    objNewRow.CategoryID = objDataRow("ocl_octfk")
                    objNewRow.SubCategoryID = 0
                    objNewRow.Descr = ""
                    objNewRow.Expires = 0
                    objNewRow.WebListing = 1
                    objNewRow.PrintListing = 1
                    objNewRow.PrimaryListing = IIf(objDataRow("ocl_main").ToString.Trim.ToUpper = "Y", True, False)
                    objNewRow.Active = 1
                    objNewRow.Directions = ""
                    objNewRow.ListingPrefix = "ZZ"
                    objNewRow.ListingTypeID = 3
                    objNewRow.DetailsListingTypeID = objNewRow.ListingTypeID
                    objNewRow.DefaultAppearance = 1
                    objNewRow.OverrideProfileSettings = False
                    objNewRow.OverrideSystemPreferences = False
                    objNewRow.DateCreated = DateTime.Now
                    objNewRow.DateChanged = DateTime.Now
                    objNewRow.ChangedBy = "wc conversion"
                    mobj_DestTable_Listing.Rows.Add(objNewRow)
                End If
            Next
            ConversionGateway.PopulateListingTable(mobj_DestTable_Listing, True, False, Nothing)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Copies internet listing comments onto listings already in the destination. Each qualifying
    ''' listing line is matched through its relationship to a parent profile, and the listing for
    ''' that profile and the line's category gets the comments as its description. Each update opens
    ''' and closes its own connection.
    ''' </summary>
    Public Overridable Sub UpdateBusinessDescription()

        Dim objView As DataView = mobj_SourceDataset_REL.Tables(0).DefaultView

        Dim dsPub As New DataSet

        dsPub.ReadXml(SourceConnectionString & "\impublin.xml", XmlReadMode.InferSchema)
        Dim objViewPub As DataView = dsPub.Tables(0).DefaultView

        ' Only active lines flagged for internet listing, with non-empty comments and a category,
        ' are used.
        objViewPub.RowFilter = " pul_active = 'Y' and pul_inetlisting = 'Y' and pul_inetcomments <> '' and pul_octfk <> ''"

        For Each drv As DataRowView In objViewPub
            objView.RowFilter = " rel_pk = " & drv.Item("pul_relfk")
            For Each dvr1 As DataRowView In objView

                ' Relationships without a positive parent key are skipped.
                If dvr1.Item("rel_parentfk") > 0 Then

                    Dim strDescr As String = drv.Item("pul_inetcomments").ToString.Trim
                    If strDescr.ToString.Trim <> "" Then

                        ' Parameterised, so the comment text goes in as a value. A profile and
                        ' category pair with no listing updates no rows.
                        Dim strSQL As Object = "update listing set descr = @descr where profileid = @profileid and categoryid = @categoryid"
                        AddMessage(strSQL)
                        Dim objconn As New SqlClient.SqlConnection(DestinationConnectionString)
                        objconn.Open()
                        Dim sqlcmd1 As New SqlCommand
                        sqlcmd1.Connection = objconn
                        sqlcmd1.CommandText = strSQL
                        sqlcmd1.Parameters.AddWithValue("@descr", strDescr)
                        sqlcmd1.Parameters.AddWithValue("@profileid", dvr1.Item("rel_parentfk"))
                        sqlcmd1.Parameters.AddWithValue("@categoryid", drv.Item("pul_octfk"))
                        sqlcmd1.CommandTimeout = 30
                        sqlcmd1.ExecuteNonQuery()
                        objconn.Close()
                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Writes one listing category per source row that has a name and a positive key, keeping the
    ''' source key as CategoryID.
    ''' </summary>
    Public Overridable Sub AddListingCategory()
        Dim objListingCategory As New dsListingCategory.ListingCategoryDataTable
        Dim dataset As New DataSet
        Dim objDataRow As DataRow
        dataset.ReadXml(SourceConnectionString & "\imorgcat.xml", XmlReadMode.InferSchema)

        ' A file that yields no table stops the conversion with this message instead of failing at
        ' Tables(0).
        If dataset.Tables.Count = 0 Then Throw New Exception("No IMORGCAT data found.")
        For Each objDataRow In dataset.Tables(0).Rows
            If ConversionGateway.IFNull(objDataRow("oct_name"), "").ToString.Trim <> "" And ConversionGateway.IFNull(objDataRow("oct_pk"), 0) > 0 Then
                Dim objListingCategoryRow As dsListingCategory.ListingCategoryRow = objListingCategory.NewListingCategoryRow
                objListingCategoryRow.CategoryID = objDataRow("oct_pk")
                objListingCategoryRow.Category = objDataRow("oct_name").ToString.Trim
                objListingCategoryRow.DateChanged = DateTime.Now
                objListingCategoryRow.DateCreated = DateTime.Now
                objListingCategoryRow.ChangedBy = "wc conversion"
                objListingCategory.Rows.Add(objListingCategoryRow)
            End If
        Next

        ConversionGateway.PopulateListingCategoryTable(objListingCategory, True, True, True, Nothing)

    End Sub

    ''' <summary>
    ''' Builds committee rows from every committee not marked deleted and records each committee's
    ''' active state for AddCommitteeMember. It also creates one affiliation of type 4 per committee
    ''' code, then writes the committees at once.
    ''' </summary>
    Public Overridable Sub AddCommittee()
        Try

            Dim objDataset As New DataSet

            objDataset.ReadXml(SourceConnectionString & "\imcom.xml", XmlReadMode.InferSchema)
            If objDataset.Tables.Count = 0 Then Throw New Exception("No COM data found.")
            Dim objDataView As DataView = objDataset.Tables(0).DefaultView


            ' Rows with com_active 'D' are excluded. Blank names are filtered here and checked
            ' again after trimming below.
            objDataView.RowFilter = " com_name <> '' and com_active <> 'D'"
            For Each objDataRowView As DataRowView In objDataView
                If objDataRowView.Item("com_name").ToString.Trim <> "" Then
                    Dim objDataRow As DsCommittee.CommitteeRow = mobj_DestTable_Committee.NewCommitteeRow


                    objDataRow.CommitteeID = objDataRowView.Item("com_pk")
                    objDataRow.Name = objDataRowView.Item("com_name")
                    ' AffCode is limited to 254 characters; shorter names are used whole.
                    If Len(objDataRowView.Item("com_name")) > 254 Then
                        objDataRow.AffCode = Left(objDataRowView.Item("com_name"), 254).ToString.Trim
                    Else
                        objDataRow.AffCode = objDataRowView.Item("com_name").ToString.Trim
                    End If
                    objDataRow.DateChanged = DateTime.Now
                    objDataRow.DateCreated = DateTime.Now
                    objDataRow.ChangedBy = "wc conversion"

                    Dim strComStNull As String = ConversionGateway.IFNull(objDataRowView.Item("com_begin"), "1/1/1900").ToString.Trim
                    If strComStNull.ToString.ToUpper.Contains("T") Then strComStNull = Left(strComStNull, strComStNull.ToString.ToUpper.IndexOf("T"))
                    objDataRow.StartDate = CDate(strComStNull)
                    Dim strComEndNull As String = ConversionGateway.IFNull(objDataRowView.Item("com_end"), "1/1/1900").ToString.Trim
                    If strComEndNull.ToString.ToUpper.Contains("T") Then strComEndNull = Left(strComEndNull, strComEndNull.ToString.ToUpper.IndexOf("T"))
                    objDataRow.EndDate = CDate(strComEndNull)
                    objDataRow.Notes = objDataRowView.Item("com_comments")
                    ' A committee is inactive when its end date is real and already past, or when
                    ' com_active is N. An end date in the past gives 0; the 1/1/1900 placeholder
                    ' gives 1.
                    If objDataRow.EndDate <> CDate("1/1/1900") And objDataRow.EndDate < Date.Now Then
                        objDataRow.Active = 0
                    Else
                        objDataRow.Active = 1
                    End If

                    If objDataRowView.Item("com_active").ToString.Trim.ToUpper = "N" Then objDataRow.Active = 0
                    ' Hashtable.Add throws on a repeated com_pk.
                    mhst_CommitteeActive.Add(objDataRow.CommitteeID, objDataRow.Active.ToString)
                    objDataRow.OnGoing = objDataRow.Active

                    ' One affiliation is created per upper-cased code, so two committees whose
                    ' names differ only in case share one affiliation.
                    If Not marl_Aff.Contains(objDataRow.AffCode.ToUpper) Then

                        Dim objNewRow As dsAffiliation1.AffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow

                        objNewRow.AffCode = objDataRow.AffCode
                        objNewRow.Descr = objNewRow.AffCode
                        objNewRow.AffCodeTypeID = 4
                        mobj_DestTable_Affiliation.Rows.Add(objNewRow)
                        marl_Aff.Add(objDataRow.AffCode.ToUpper)
                    End If

                    mobj_DestTable_Committee.Rows.Add(objDataRow)
                End If
            Next

            ConversionGateway.PopulateCommitteeTable(mobj_DestTable_Committee, True, True, Nothing)


        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Adds committee memberships for one relationship. Each committee line for intRelFK not marked
    ''' deleted becomes a membership of intINDProfileID, with intORGProfileID as the organization (0
    ''' for a self relationship). Active memberships also get an AffPro link to the committee's
    ''' AffCode.
    ''' </summary>
    Public Overridable Sub AddCommitteeMember(ByVal intRelFK As Integer, intORGProfileID As Integer, ByVal intINDProfileID As Integer)
        Try
            Dim objView As DataView = mobj_SourceDataset_COL.Tables(0).DefaultView
            objView.RowFilter = " col_active <> 'D' and col_relfk = " & intRelFK
            For Each dvr1 As DataRowView In objView

                ' The key is the committee key text joined to the individual's ProfileId, so a
                ' person reached through several relationships joins each committee once.
                If Not marl_CommitteeMember.Contains(dvr1.Item("col_comfk") & intINDProfileID) Then
                    marl_CommitteeMember.Add(dvr1.Item("col_comfk") & intINDProfileID)

                    Dim objNewRow As DsCommitteeMember.CommitteeMemberRow = mobj_DestTable_CommitteeMember.NewCommitteeMemberRow
                    objNewRow.CommitteeID = dvr1.Item("col_comfk")
                    objNewRow.ProfileID = intINDProfileID

                    objNewRow.OrgProfileID = intORGProfileID
                    ' Optional columns are checked first because InferSchema creates only the
                    ' columns present in the XML.
                    If mobj_SourceDataset_COL.Tables(0).Columns.IndexOf("col_cmpfk") >= 0 Then
                        objNewRow.Title = mhst_CMP.Item(dvr1.Item("col_cmpfk"))
                    End If

                    objNewRow.DateChanged = DateTime.Now
                    objNewRow.DateCreated = DateTime.Now
                    objNewRow.ChangedBy = "wc conversion"

                    If mobj_SourceDataset_COL.Tables(0).Columns.IndexOf("col_termbegin") >= 0 Then
                        Dim strColBeginNull As String = ConversionGateway.IFNull(dvr1.Item("col_termbegin"), "1/1/1900").ToString.Trim
                        If strColBeginNull.ToString.ToUpper.Contains("T") Then strColBeginNull = Left(strColBeginNull, strColBeginNull.ToString.ToUpper.IndexOf("T"))
                        objNewRow.MemberSince = CDate(strColBeginNull)
                    Else
                        objNewRow.MemberSince = CDate("1/1/1900")
                    End If
                    If mobj_SourceDataset_COL.Tables(0).Columns.IndexOf("col_termend") >= 0 Then
                        Dim strColEndNull As String = ConversionGateway.IFNull(dvr1.Item("col_termend"), "1/1/1900").ToString.Trim
                        If strColEndNull.ToString.ToUpper.Contains("T") Then strColEndNull = Left(strColEndNull, strColEndNull.ToString.ToUpper.IndexOf("T"))
                        objNewRow.TermExpires = CDate(strColEndNull)
                    Else
                        objNewRow.TermExpires = CDate("1/1/1900")
                        objNewRow.DateInactive = CDate("1/1/1900")
                        objNewRow.Active = 1
                    End If

                    ' A membership whose term has really ended is inactive, with DateInactive set
                    ' to the term end. The placeholder or a future end leaves it active with the
                    ' placeholder date.
                    If objNewRow.TermExpires <> CDate("1/1/1900") And objNewRow.TermExpires < Date.Now Then
                        objNewRow.Active = 0
                        objNewRow.DateInactive = objNewRow.TermExpires

                    Else
                        objNewRow.Active = 1
                        objNewRow.DateInactive = CDate("1/1/1900")

                    End If
                    ' The membership is also forced inactive when the committee's stored active
                    ' text is "False" or the line's col_active is N.
                    If mhst_CommitteeActive(objNewRow.CommitteeID) = "False" Or dvr1.Item("col_active").ToString.Trim.ToUpper = "N" Then objNewRow.Active = 0

                    ' The AffPro link uses the committee's AffCode and is skipped when this
                    ' profile already has that code.
                    If objNewRow.Active Then

                        Dim objDataRow As DsAffPro.AffProRow = mobj_DestTable_AffPro.NewAffProRow
                        objDataRow.AffCode = GetCommitteeAffCode(objNewRow.CommitteeID)
                        objDataRow.ProfileID = intINDProfileID
                        If Not marl_AffPro.Contains(objDataRow.AffCode.ToUpper & objDataRow.ProfileID.ToString) Then
                            mobj_DestTable_AffPro.Rows.Add(objDataRow)
                            marl_AffPro.Add(objDataRow.AffCode.ToUpper & objDataRow.ProfileID.ToString)
                        End If

                    End If

                    mobj_DestTable_CommitteeMember.Rows.Add(objNewRow)
                End If
            Next
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Scans the committee rows in order and returns the AffCode of the first row whose committeeid
    ''' matches. When committees exist and none matches, the result is an empty string.
    ''' </summary>
    Public Overridable Function GetCommitteeAffCode(ByVal intCommitteeID As Integer) As String

        Try

            Dim strCommitteeAffCode As String
            Dim i As Integer

            For i = 0 To (mobj_DestTable_Committee.Rows.Count - 1)
                If intCommitteeID = mobj_DestTable_Committee.Rows(i).Item("committeeid") Then
                    strCommitteeAffCode = ConversionGateway.IFNull(mobj_DestTable_Committee.Rows(i).Item("affcode").ToString.Trim, "")
                    Exit For
                Else
                    strCommitteeAffCode = ""
                End If
            Next

            Return strCommitteeAffCode
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Returns "First Last" for the first individual profile whose UC2 equals strRelFK, or an empty
    ''' string when none does. Trim removes the stray space left by a missing first or last name.
    ''' Each call scans all profile rows.
    ''' </summary>
    Public Overridable Function GetContactName(ByVal strRelFK As String) As String
        Try
            Dim i As Integer

            Dim strName As String

            strName = ""

            For i = 0 To (mobj_DestTable_Profile.Rows.Count - 1)
                ' orgind = 0 restricts the match to individuals; organizations also have UC2 set,
                ' to org_type.
                If strRelFK = mobj_DestTable_Profile.Rows(i).Item("uc2") And mobj_DestTable_Profile.Rows(i).Item("orgind") = 0 Then
                    strName = Trim(mobj_DestTable_Profile.Rows(i).Item("firstname") & " " & mobj_DestTable_Profile.Rows(i).Item("lastname"))
                    Exit For
                End If
            Next
            GetContactName = strName
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Loads five code-to-name lookups from their exports and throws a named message when an export
    ''' yields no table. Hashtable.Add throws on repeated keys, so a second call on the same
    ''' instance fails.
    ''' </summary>
    Public Overridable Function FillHashTables()

        'IMORGSTA HASH '
        Dim dataSetHashing As New DataSet
        dataSetHashing.ReadXml(SourceConnectionString & "\imorgsta.xml", XmlReadMode.InferSchema)
        If dataSetHashing.Tables.Count = 0 Then Throw New Exception("No IMORGSTA data found.")
        For Each dataRow As DataRow In dataSetHashing.Tables(0).Rows
            mhst_OST.Add(dataRow.Item("ost_pk"), dataRow.Item("ost_name").ToString.Trim())
        Next

        'ADD1TYPE HASH'
        Dim dataSetAT1Hash As New DataSet
        dataSetAT1Hash.ReadXml(SourceConnectionString & "\imaddad1type.xml", XmlReadMode.InferSchema)
        If dataSetAT1Hash.Tables.Count = 0 Then Throw New Exception("No ADD1TYPE data found.")
        For Each dataHashRow As DataRow In dataSetAT1Hash.Tables(0).Rows
            mhst_AT1.Add(dataHashRow.Item("at1_pk"), dataHashRow.Item("at1_name").ToString.Trim)
        Next

        'IMGROUPTYPE HASH'
        Dim datasetGroupTypeHash As New DataSet
        datasetGroupTypeHash.ReadXml(SourceConnectionString & "\imgrouptype.xml", XmlReadMode.InferSchema)

        If datasetGroupTypeHash.Tables.Count = 0 Then Throw New Exception("No group types data found.")
        datasetGroupTypeHash.Tables(0).DefaultView.RowFilter = "grt_active = 'Y'"
        For Each HashRow As DataRow In datasetGroupTypeHash.Tables(0).Rows
            mhst_GRT.Add(HashRow.Item("grt_pk"), HashRow.Item("grt_name").ToString.Trim)
        Next

        'IMCOMPOS HASH'
        Dim dsCMP As New DataSet
        dsCMP.ReadXml(SourceConnectionString & "\imcompos.xml", XmlReadMode.InferSchema)

        If dsCMP.Tables.Count = 0 Then Throw New Exception("No committee positions data found.")
        dsCMP.Tables(0).DefaultView.RowFilter = "cmp_active = 'Y'"
        For Each HashRow As DataRow In dsCMP.Tables(0).Rows
            mhst_CMP.Add(HashRow.Item("cmp_pk"), HashRow.Item("cmp_name").ToString.Trim)
        Next


        'IMOLSTRE HASH'
        Dim dataSetOLRHash As New DataSet
        dataSetOLRHash.ReadXml(SourceConnectionString & "\imolstre.xml", XmlReadMode.InferSchema)
        If dataSetOLRHash.Tables.Count = 0 Then Throw New Exception("No IMOLSTRE data found.")
        For Each dataHashRow As DataRow In dataSetOLRHash.Tables(0).Rows
            mhst_OLR.Add(dataHashRow.Item("olr_pk"), dataHashRow.Item("olr_name").ToString.Trim)
        Next

    End Function

    ''' <summary>
    ''' Returns the city name for a city key, or an empty string when none matches; if several rows
    ''' match, the last one wins. Each call resets the city table's DefaultView filter.
    ''' </summary>
    Public Overridable Function GetCity(ByVal intCtyPK As Integer) As String
        Try
            Dim strCity As String
            strCity = ""
            Dim objDataView As DataView =
                mobj_SourceDataset_CTY.Tables(0).DefaultView
            objDataView.RowFilter = " cty_pk = " & intCtyPK
            For Each objRowView As DataRowView In objDataView
                strCity = objRowView.Item("cty_name").ToString.Trim
            Next

            Return strCity
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)

        End Try

    End Function

    ''' <summary>
    ''' Same lookup as GetCity but returns the city's state key, or 0 when missing; GetState turns
    ''' that key into a state code.
    ''' </summary>
    Public Overridable Function GetSPRFK(ByVal intCtyPK As Integer) As Integer
        Try
            Dim intSPRFK As Integer = 0
            Dim objDataView As DataView =
                mobj_SourceDataset_CTY.Tables(0).DefaultView
            objDataView.RowFilter = " cty_pk = " & intCtyPK
            For Each objRowView As DataRowView In objDataView
                intSPRFK =
                    CInt(ConversionGateway.IFNull(objRowView.Item("cty_sprfk"), 0))
            Next

            Return intSPRFK
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)

        End Try

    End Function

    ''' <summary>
    ''' Returns spr_code for a state key, or an empty string for 0 or an unknown key.
    ''' </summary>
    Public Overridable Function GetState(ByVal intSprPK As Integer) As String
        Try
            Dim strState As String

            strState = ""
            Dim objDV As DataView =
                mobj_SourceDataset_SPR.Tables(0).DefaultView
            objDV.RowFilter = " spr_pk = " & intSprPK
            For Each objRowView As DataRowView In objDV
                strState = objRowView.Item("spr_code").ToString.Trim
            Next


            Return strState
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)

        End Try

    End Function

    ''' <summary>
    ''' Fills an individual's title, address, phones, relations, affiliations and committee
    ''' memberships from the relationships whose child is intChildPK. A type-2 relationship to a
    ''' different parent is treated as employment and produces an Employer/Employee pair plus
    ''' contact-type and group affiliations. A type-1 relationship of a record to itself contributes
    ''' only committee memberships.
    ''' </summary>
    Public Overridable Sub AddINDDetails(ByVal intChildPK As Integer, ByVal DestRow As dsProfile.ProfileRow)

        'Fill Relationship Table from imrelationship
        ' Add child records to profilerelationships

        Dim objView As DataView = mobj_SourceDataset_REL.Tables(0).DefaultView

        ' Only active relationships with a positive parent qualify. Parent 10 with child 25 of
        ' type 2 qualifies, as does parent 25 with child 25 of type 1; type 1 with different keys
        ' does not.
        objView.RowFilter = " ((rel_typfk = 2 and rel_parentfk <> rel_childfk) or (rel_typfk = 1 and rel_parentfk = rel_childfk)) and rel_parentfk > 0 and rel_active = 'Y' and rel_childfk = " & intChildPK
        For Each dvr As DataRowView In objView

            If dvr.Item("rel_typfk") = 2 Then


                Dim objView4 As DataView = mobj_SourceDataset_COP.Tables(0).DefaultView
                ' With several active title rows, the last one processed becomes the title.
                objView4.RowFilter = " cop_active = 'Y' and cop_relfk = " & dvr.Item("rel_pk")
                For Each dvr4 As DataRowView In objView4
                    DestRow.Title = dvr4.Item("cop_title").ToString.Trim
                Next
                Dim objViewAD1S As DataView = mobj_SourceDataset_RELAD1.Tables(0).DefaultView
                ' The relationship's main address; if several main rows exist, the last one wins.
                objViewAD1S.RowFilter = " relad1_main = 'Y' and relad1_relfk = " & dvr.Item("rel_pk")
                For Each dvr40 As DataRowView In objViewAD1S
                    Dim objViewAD1 As DataView = mobj_SourceDataset_AD1.Tables(0).DefaultView
                    objViewAD1.RowFilter = " ad1_pk = " & dvr40.Item("relad1_ad1fk")
                    For Each dvr41 As DataRowView In objViewAD1

                        DestRow.Address1 = dvr41.Item("ad1_address1").ToString.Trim
                        DestRow.Address2 = dvr41.Item("ad1_address2").ToString.Trim
                        DestRow.City = GetCity(ConversionGateway.IFNull(dvr41.Item("ad1_ctyfk"), 0))
                        Dim intSprFK As Integer = GetSPRFK(ConversionGateway.IFNull(dvr41.Item("ad1_ctyfk"), 0))
                        DestRow.State = GetState(intSprFK)

                        If marl_NonUSPostal.Contains(DestRow.State) Then
                            DestRow.Zip = dvr41.Item("ad1_postalcode").ToString.Trim
                            DestRow.ZipExt = ""
                        Else
                            If Len(dvr41.Item("ad1_postalcode").ToString.Trim) >= 5 Then
                                DestRow.Zip = dvr41.Item("ad1_postalcode").ToString.Trim.Substring(0, 5)
                                If Len(dvr41.Item("ad1_postalcode").ToString.Trim) > 6 Then
                                    DestRow.ZipExt = dvr41.Item("ad1_postalcode").ToString.Trim.Substring(6)
                                Else
                                    DestRow.ZipExt = ""
                                End If
                            Else
                                DestRow.Zip = ""
                                DestRow.ZipExt = ""
                            End If
                        End If
                    Next
                Next

                Dim objView42 As DataView = mobj_SourceDataset_RELAD2.Tables(0).DefaultView
                objView42.RowFilter = " relad2_main = 'Y' and relad2_relfk = " & dvr.Item("rel_pk")
                For Each dvr42 As DataRowView In objView42
                    Dim objView43 As DataView =
                        mobj_SourceDataset_AD2.Tables(0).DefaultView
                    objView43.RowFilter = " ad2_pk = " & dvr42.Item("relad2_ad2fk")
                    For Each dvr43 As DataRowView In objView43
                        DestRow.WorkPhone = dvr43.Item("ad2_phone1").ToString.Trim
                        DestRow.Ext = dvr43.Item("ad2_phone1ext").ToString.Trim
                        DestRow.Fax = dvr43.Item("ad2_fax").ToString.Trim
                        ' Unlike organizations, individuals take HomePhone from ad2_phone2 and
                        ' also get a cell phone.
                        DestRow.HomePhone = dvr43.Item("ad2_phone2").ToString.Trim
                        DestRow.CellPhone = dvr43.Item("ad2_cellular").ToString.Trim
                        DestRow.Website = dvr43.Item("ad2_url").ToString.Trim
                        DestRow.Email = dvr43.Item("ad2_email").ToString.Trim
                        Dim intPMCFK As Object = ConversionGateway.IFNull(dvr43.Item("ad2_pmcfk"), 0)
                        If intPMCFK = 1 Then
                            DestRow.PreferedContact = "Letter"
                        ElseIf intPMCFK = 2 Then
                            DestRow.PreferedContact = "FAX"
                        ElseIf intPMCFK = 3 Then
                            DestRow.PreferedContact = "E-Mail"
                        ElseIf intPMCFK = 4 Then
                            DestRow.PreferedContact = "Do Not Contact"
                            DestRow.NoEmail = 1
                            DestRow.NoFax = 1
                        End If
                        If ConversionGateway.IFNull(dvr43.Item("ad2_fwnfk"), 0) = 4 Then
                            DestRow.NoFax = 1
                        End If
                    Next
                Next

                Dim objNewRow As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
                Dim objNewRowInv As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow

                'Fill Profile Relationships
                objNewRow.ProfileID = dvr.Item("rel_parentfk")
                ' The forward row makes the parent the Employer side, with the individual as the
                ' related profile. The inverse row below swaps both IDs and both type pairs.
                objNewRow.RelProfileID = DestRow.ProfileId
                objNewRow.RelationTypeID = 1
                objNewRow.RelationType = "Employer"
                objNewRow.InvRelationTypeID = 2
                objNewRow.InvRelationType = "Employee"
                objNewRow.MainContact = False
                objNewRow.ReceivesCommunication = True 'Receives Communication
                objNewRow.Title = DestRow.Title
                objNewRow.DateChanged = DateTime.Now
                objNewRow.DateCreated = DateTime.Now

                'Map the contact types of the relationship
                Dim objView1 As DataView = mobj_SourceDataset_CTL.Tables(0).DefaultView
                objView1.RowFilter = " ctl_active = 'Y' and ctl_relfk = " & dvr.Item("rel_pk")
                For Each dvr1 As DataRowView In objView1
                    ' ctl_cotfk 1 marks the main contact; codes 2 to 7 add the individual to a
                    ' named contact affiliation through MapAffPro; other codes are ignored.
                    Select Case dvr1.Item("ctl_cotfk")
                        Case 1 : objNewRow.MainContact = True '                      Set Main Contact
                        Case 2                '                                      Billing Contact
                            MapAffPro(objNewRow.RelProfileID, "Dues Contact")
                        Case 3                '                                      Event Registration Contact
                            MapAffPro(objNewRow.RelProfileID, "Event Contact")
                        Case 4                '                                      Advertising Contact
                            MapAffPro(objNewRow.RelProfileID, "Advertising Contact")
                        Case 5                '                                      Second Main Contact
                            MapAffPro(objNewRow.RelProfileID, "Second Main Contact")
                        Case 6                '                                      Benefits Contact
                            MapAffPro(objNewRow.RelProfileID, "Benefits Contact")
                        Case 7                '                                      Who's Who Contact
                            MapAffPro(objNewRow.RelProfileID, "Who's Who")
                        Case Else

                    End Select
                Next

                Dim objView2 As DataView = mobj_SourceDataset_GRP.Tables(0).DefaultView
                objView2.RowFilter = " grp_active = 'Y' and grp_relfk = " & dvr.Item("rel_pk")
                For Each dvr2 As DataRowView In objView2
                    ' Each active group membership becomes an affiliation named by its group type.
                    ' A key missing from mhst_GRT passes Nothing to MapAffPro, whose ToUpper call
                    ' then throws.
                    MapAffPro(DestRow.ProfileId, mhst_GRT.Item(dvr2.Item("grp_grtfk")))
                Next

                objNewRowInv.ProfileID = objNewRow.RelProfileID
                objNewRowInv.RelProfileID = objNewRow.ProfileID
                objNewRowInv.RelationTypeID = objNewRow.InvRelationTypeID
                objNewRowInv.InvRelationTypeID = objNewRow.RelationTypeID
                objNewRowInv.RelationType = objNewRow.InvRelationType
                objNewRowInv.InvRelationType = objNewRow.RelationType
                objNewRowInv.DateChanged = DateTime.Now
                objNewRowInv.DateCreated = DateTime.Now

                ' Relations are added only when both IDs are positive; committee memberships
                ' follow, with the organization ID attached.
                If objNewRow.ProfileID > 0 And objNewRow.RelProfileID > 0 Then
                    mobj_DestTable_ProfileRelations.Rows.Add(objNewRow)
                    mobj_DestTable_ProfileRelations.Rows.Add(objNewRowInv)
                    AddCommitteeMember(dvr.Item("rel_pk"), objNewRow.ProfileID, objNewRow.RelProfileID)
                End If
            Else

                ' Self relationship: memberships are added with no organization.
                AddCommitteeMember(dvr.Item("rel_pk"), 0, DestRow.ProfileId)

            End If
        Next


    End Sub

    ''' <summary>
    ''' Builds contact-history rows. For each profile, every type-3 relationship with the profile as
    ''' parent is matched to its active tasks that have a real begin date and a task type. Each such
    ''' task becomes a contact row naming the related person. The contact table is written at the
    ''' end.
    ''' </summary>
    Public Overridable Sub AddContacts()
        Try
            Dim objDataset As New DataSet
            objDataset.ReadXml(SourceConnectionString & "\imtcetyp.xml", XmlReadMode.InferSchema)

            For Each objDataRow As DataRow In objDataset.Tables(0).Rows
                ' Task type and contact category names; Hashtable.Add throws on repeated keys.
                mhst_TCT.Add(objDataRow.Item("tct_pk"), objDataRow.Item("tct_name").ToString.Trim)
            Next

            Dim objDataset1 As New DataSet
            objDataset1.ReadXml(SourceConnectionString & "\imtcectp.xml", XmlReadMode.InferSchema)

            For Each objDataRow As DataRow In objDataset1.Tables(0).Rows
                mhst_TCC.Add(objDataRow.Item("tcc_pk"), objDataRow.Item("tcc_name").ToString.Trim)
            Next

            Dim objDataset2 As New DataSet
            objDataset2.ReadXml(SourceConnectionString & "\imtce.xml", XmlReadMode.InferSchema)
            Dim objView As DataView = objDataset2.Tables(0).DefaultView

            Dim intProfileID As Integer = 0
            Dim intTCEParentFK As Integer = 0
            Dim intTCERelFK As Integer = 0
            For Each objDestRow As DataRow In mobj_DestTable_Profile.Rows

                intProfileID = 0
                intTCEParentFK = 0
                intTCERelFK = 0

                Dim objView1 As DataView = mobj_SourceDataset_REL.Tables(0).DefaultView
                ' Relationships of type 3 in which this profile is the parent.
                objView1.RowFilter = " rel_typfk = 3 and rel_parentfk = " & objDestRow.Item("profileid")
                If objView1.Count > 0 Then
                    For Each dvr As DataRowView In objView1
                        intProfileID = ConversionGateway.IFNull(dvr.Item("rel_parentfk"), 0)
                        intTCERelFK = ConversionGateway.IFNull(dvr.Item("rel_childfk"), 0)
                        objView.RowFilter = " tce_taskbegin > #1/1/1900# and tce_active = 'Y' and tce_tctfk <> '' and tce_relfk = " & dvr.Item("rel_pk")


                        ' Counter for progress messages, restarted for each relationship.
                        Dim intPopDivide As Integer = 1
                        For Each objTCERowView As DataRowView In objView
                            AddMessage("tce_pk " & objTCERowView.Item("tce_pk") & " tce_relfk " & objTCERowView.Item("tce_relfk"))
                            If intProfileID > 0 Then
                                intPopDivide = intPopDivide + 1
                                Select Case intPopDivide
                                    Case 10000, 20000, 30000, 40000, 50000, 60000, 70000, 80000, 90000, 100000, 120000, 140000, 160000, 180000, 200000
                                        AddMessage(intPopDivide.ToString & " contacts created")
                                End Select

                                Dim objNewRow As dsContact.ContactRow = mobj_DestTable_Contact.NewContactRow

                                objNewRow.ContactId = objTCERowView.Item("tce_pk")

                                ' ContactDate is the results date when it is real; otherwise it
                                ' falls back to the task end date.
                                Dim strBeginNull As String = ConversionGateway.IFNull(objTCERowView.Item("tce_resultsdate"), "1/1/1900").ToString.Trim
                                Dim strEndNull As String = ConversionGateway.IFNull(objTCERowView.Item("tce_taskend"), "1/1/1900").ToString.Trim
                                If strBeginNull.ToString.ToUpper.Contains("T") Then strBeginNull = Left(strBeginNull, strBeginNull.ToString.ToUpper.IndexOf("T"))
                                If strEndNull.ToString.ToUpper.Contains("T") Then strEndNull = Left(strEndNull, strEndNull.ToString.ToUpper.IndexOf("T"))
                                If CDate(strBeginNull) > CDate("1/1/1900") Then
                                    objNewRow.ContactDate = strBeginNull
                                Else
                                    objNewRow.ContactDate = strEndNull
                                End If
                                ' A category name is set only for a positive category key. A key
                                ' absent from mhst_TCC yields Nothing, and ToString then throws.
                                If ConversionGateway.IFNull(objTCERowView.Item("tce_tccfk"), 0) > 0 Then
                                    objNewRow.ContactType = mhst_TCC.Item(objTCERowView.Item("tce_tccfk")).ToString.Trim
                                Else
                                    objNewRow.ContactType = ""
                                End If
                                ' Subject is "<task type> Status:  <status>", trimmed; a null task
                                ' type uses key 10.
                                objNewRow.Subject = (mhst_TCT.Item(ConversionGateway.IFNull(objTCERowView.Item("tce_tctfk"), 10)).ToString.Trim & " Status:  " & ConversionGateway.IFNull(objTCERowView.Item("tce_status"), "").ToString.Trim).Trim
                                objNewRow.Descr = (objTCERowView.Item("tce_results").ToString.Trim & " " & objTCERowView.Item("tce_task").ToString.Trim).Trim
                                objNewRow.DateCreated = DateTime.Now
                                objNewRow.DateChanged = DateTime.Now
                                objNewRow.ChangedBy = "wc conversion from membee"
                                objNewRow.ProfileId = intProfileID
                                ' GetContactName matches intTCERelFK, the relationship child,
                                ' against UC2 of individual profiles.
                                objNewRow.TalkedWith = GetContactName(intTCERelFK)
                                objNewRow.Contactee = ConversionGateway.IFNull(objTCERowView.Item("tce_usrfk"), "").ToString.Trim
                                objNewRow.ReminderDate = DateTime.Now

                                mobj_DestTable_Contact.Rows.Add(objNewRow)
                            End If
                        Next
                    Next

                End If
            Next

            ConversionGateway.PopulateContactTable(mobj_DestTable_Contact, True, False, Nothing)
            AddMessage("Contacts Created " & DateTime.Now.ToString.Trim)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the largest org_pk among active type-T organizations with a positive key, or 0 when
    ''' there are none. It leaves that filter on the organization DefaultView, which AddProfiles
    ''' replaces right after.
    ''' </summary>
    Public Function SetAutoNumber() As Integer
        Dim intProfileID As Integer = 0
        Dim objView4 As DataView = mobj_SourceDataset_ORG.Tables(0).DefaultView
        objView4.RowFilter = " org_active = 'Y' and org_type = 'T' and org_pk > 0"

        For Each objOrgRowView4 As DataRowView In objView4
            ' org_pk is compared numerically with the running integer through late binding.
            If objOrgRowView4.Item("org_pk") > intProfileID Then
                intProfileID = objOrgRowView4.Item("org_pk")
            End If
        Next
        Return intProfileID
    End Function

    ''' <summary>
    ''' Finds the address type named Physical Address in the destination, or creates it with the
    ''' next free ID, and keeps the ID in mint_PhysicalAddressTypeID. With a highest ID of 4 and no
    ''' such type, ID 5 is inserted.
    ''' </summary>
    Public Function InsertPhysicalAddressType()

        Dim dtbResults As New DataTable
        ' An aggregate without GROUP BY, so exactly one row comes back. MAX gives the highest ID,
        ' and the subquery gives the existing type's ID, or 0 through isnull.
        mobj_DestinationDataAdapter.SelectCommand.CommandText = "select max(addresstypeid) as maxid , isnull((select top 1 addresstypeid from addresstype where addresstype = 'Physical Address' order by addresstypeid),0) as de_addresstypeid  from addresstype"
        mobj_DestinationDataAdapter.Fill(dtbResults)

        For Each dtrResultsRow As DataRow In dtbResults.Rows
            If dtrResultsRow.Item("de_addresstypeid") > 0 Then
                mint_PhysicalAddressTypeID = dtrResultsRow.Item("de_addresstypeid")
            Else
                mint_PhysicalAddressTypeID = dtrResultsRow.Item("maxid") + 1
                Dim dtaAddressType As New dsAddressType.AddressTypeDataTable
                Dim dtrAddressType As dsAddressType.AddressTypeRow
                dtrAddressType = dtaAddressType.NewAddressTypeRow
                dtrAddressType.AddressTypeID = mint_PhysicalAddressTypeID
                dtrAddressType.AddressType = "Physical Address"
                dtrAddressType.DateCreated = DateTime.Now
                dtrAddressType.DateChanged = DateTime.Now
                dtrAddressType.Descr = dtrAddressType.AddressType
                dtaAddressType.Rows.Add(dtrAddressType)
                ConversionGateway.PopulateAddressTypeTable(dtaAddressType, False, True, Nothing)
            End If
        Next
    End Function

    ''' <summary>
    ''' Collects, as text, the child keys of every relationship whose parent is one of the test IDs.
    ''' That filter is left on the relationship DefaultView.
    ''' </summary>
    Public Function Fill_Marl_TestModeIndividuals()

        Dim objView1 As DataView = mobj_SourceDataset_REL.Tables(0).DefaultView
        objView1.RowFilter = " rel_parentfk in (" & TestModeIDs_CommaSeperatedStrings & ")"
        For Each dvr As DataRowView In objView1
            mobj_ListTestModeIndividuals.Add(dvr.Item("rel_childfk").ToString())
        Next
    End Function

    ''' <summary>
    ''' Creates recurring billing rows from each profile's active organization billing groups. Each
    ''' active next-bill row supplies the next bill date, its header supplies the cycle code and end
    ''' date, and each header line supplies an item and yearly rate. All rows are written with
    ''' Inactive = True; UpdateBillingRecords later reactivates the most recent one.
    ''' </summary>
    Private Sub AddBilling()
        Try
            Dim dstNew As New dsBilling.BillingDataTable
            For Each objRow As DataRow In mobj_DestTable_Profile.Rows

                Dim objView As DataView = mobj_SourceDataset_BIG.Tables(0).DefaultView

                ' big_parid 'MMORG' restricts this to organization billing groups; AddEventHistory
                ' reads the event groups from the same export.
                objView.RowFilter = " big_active = 'Y' and big_parid = 'MMORG' and big_orgfk = " & objRow.Item("profileid")
                For Each dvBIG As DataRowView In objView

                    Dim newPeriodEndDate As Date = CDate("1/1/1900")
                    Dim newBillingEndDate As Date = CDate("1/1/1900")
                    Dim intBIHFK As Integer = 0

                    Dim objView1 As DataView = mobj_SourceDataset_BIN.Tables(0).DefaultView

                    objView1.RowFilter = " bin_active = 'Y' and bin_bigfk = " & dvBIG.Item("big_pk")
                    For Each dvBIN As DataRowView In objView1

                        Dim intPeriodDays As Integer = 0

                        ' The next bill date, cut at "T". When missing, it falls back to the
                        ' current newBillingEndDate, which is the 1/1/1900 placeholder for the
                        ' first next-bill row of a group.
                        Dim strPeriodEndDateNull As String = ConversionGateway.IFNull(dvBIN.Item("bin_nextbill"), newBillingEndDate).ToString
                        If strPeriodEndDateNull.ToString.ToUpper.Contains("T") Then strPeriodEndDateNull = Left(strPeriodEndDateNull, strPeriodEndDateNull.ToString.ToUpper.IndexOf("T"))
                        newPeriodEndDate = CDate(strPeriodEndDateNull)
                        intBIHFK = dvBIN.Item("bin_bihfk")

                        Dim objHeadView As DataView = mobj_SourceDataset_BIH.Tables(0).DefaultView
                        objHeadView.RowFilter = " bih_pk = " & intBIHFK
                        For Each dvBIH As DataRowView In objHeadView
                            ' bih_bicfk is the cycle code used below, converted to Integer through
                            ' late binding.
                            intPeriodDays = dvBIH.Item("bih_bicfk")

                            Dim strBihEndNull As String = ConversionGateway.IFNull(dvBIH.Item("bih_end"), newBillingEndDate).ToString
                            If strBihEndNull.ToString.ToUpper.Contains("T") Then strBihEndNull = Left(strBihEndNull, strBihEndNull.ToString.ToUpper.IndexOf("T"))
                            newBillingEndDate = CDate(strBihEndNull)
                        Next

                        Dim objLineView As DataView = mobj_SourceDataset_BIL.Tables(0).DefaultView
                        objLineView.RowFilter = " bil_bihfk = " & intBIHFK
                        For Each dvBil As DataRowView In objLineView
                            AddMessage(
                                "ID = " & objRow.Item("profileid") & " bihfk " & intBIHFK.ToString.Trim() & " dteBIHEndDate = " & newBillingEndDate & " " & DateTime.Now.ToString.Trim)
                            Dim dtaRow As dsBilling.BillingRow = dstNew.NewBillingRow
                            dtaRow.ProfileID = CInt(objRow.Item("profileid"))
                            ' The anchor month is the month after the billing end date when one
                            ' exists; an end on the last day of month 6 gives 7. Otherwise it is
                            ' the month of the next bill date.
                            If newBillingEndDate <> CDate("1/1/1900") Then
                                dtaRow.AnchorMonth = DateAdd(DateInterval.Day, 1, newBillingEndDate).Month
                            Else
                                dtaRow.AnchorMonth = newPeriodEndDate.Month
                            End If

                            dtaRow.AnchorDay = 1
                            dtaRow.StartingYear = Date.Now.Year()

                            dtaRow.ItemNum = dvBil.Item("bil_itmfk")

                            ' Item name looked up by the item key as text; an item absent from
                            ' mhst_RevItems gives Nothing.
                            dtaRow.RevenueItem = mhst_RevItems(dtaRow.ItemNum.ToString)
                            dtaRow.Quantity = 1
                            dtaRow.YearlyAmount = dvBil.Item("bil_rate")

                            ' Cycle code 3 bills half-yearly, 4 quarterly, 5 monthly, and anything
                            ' else yearly. A yearly rate of 1200 gives 600, 300, 100 or 1200 per
                            ' cycle, rounded to cents.
                            Select Case intPeriodDays
                                Case 3
                                    dtaRow.BillingCycle = "Every 6 Months"
                                    dtaRow.AmountPerCycle = System.Math.Round(dtaRow.YearlyAmount / 2, 2)
                                Case 4
                                    dtaRow.BillingCycle = "Every 3 Months"
                                    dtaRow.AmountPerCycle = System.Math.Round(dtaRow.YearlyAmount / 4, 2)
                                Case 5
                                    dtaRow.BillingCycle = "Every Month"
                                    dtaRow.AmountPerCycle = System.Math.Round(dtaRow.YearlyAmount / 12, 2)
                                Case Else
                                    dtaRow.BillingCycle = "Every 12 Months"
                                    dtaRow.AmountPerCycle = dtaRow.YearlyAmount
                            End Select
                            dtaRow.Inactive = True
                            dtaRow.UnitPrice = dtaRow.AmountPerCycle
                            ' IIf evaluates both arguments. The expiry is the billing end date
                            ' when real, otherwise the next bill date.
                            dtaRow.BillingExpireDate = IIf(newBillingEndDate <> CDate("1/1/1900"),
                                                           newBillingEndDate,
                                                           newPeriodEndDate)
                            dtaRow.DateCreated = DateTime.Now
                            dtaRow.DateChanged = DateTime.Now
                            dtaRow.ChangedBy = "wc conversion"

                            dstNew.Rows.Add(dtaRow)
                        Next
                    Next
                Next
            Next
            ConversionGateway.PopulateBillingTable(dstNew, True, False, Nothing)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Writes one revenue item per active organization billing item, plus a catch-all item, and
    ''' records each name in mhst_RevItems for billing and invoice lines. Item names are cut to the
    ''' destination column's MaxLength.
    ''' </summary>
    Private Sub AddRevenueItems()
        Try
            Dim objView As DataView = mobj_SourceDataset_ITM.Tables(0).DefaultView
            objView.RowFilter = " itm_active = 'Y' and itm_parid = 'MMORGBIL'"
            Dim intMaxItemNum As Integer = 0
            For Each objRowView As DataRowView In objView
                Dim objNewRow As DsRevenueItems.RevenueItemsRow = mobj_DestTable_RevenueItems.NewRevenueItemsRow
                objNewRow.ItemNum = objRowView.Item("itm_pk")
                objNewRow.ItemName = Left(objRowView.Item("itm_name").ToString.Trim, mobj_DestTable_RevenueItems.ItemNameColumn.MaxLength)
                objNewRow.Descr = objNewRow.ItemName
                ' Items whose name contains DUES or INVESTMENT, in any case, are flagged as dues.
                If objRowView.Item("itm_name").ToString.Trim.ToUpper.Contains("DUES") Or objRowView.Item("itm_name").ToString.Trim.ToUpper.Contains("INVESTMENT") Then objNewRow.DuesType = True Else objNewRow.DuesType = False

                objNewRow.DateCreated = DateTime.Now
                objNewRow.DateChanged = DateTime.Now
                mobj_DestTable_RevenueItems.Rows.Add(objNewRow)

                mhst_RevItems.Add(objRowView.Item("itm_pk").ToString.Trim(), objRowView.Item("itm_name").ToString.Trim())
                intMaxItemNum = objNewRow.ItemNum
            Next

            Dim objnRiMisc As DsRevenueItems.RevenueItemsRow = mobj_DestTable_RevenueItems.NewRevenueItemsRow
            ' The catch-all takes the last item's number plus one, so 42 gives 43; with no items
            ' it is 1. Its number is kept in mint_MiscRevItem.
            objnRiMisc.ItemNum = intMaxItemNum + 1
            objnRiMisc.ItemName = "Miscellaneous Converted Transactions"
            objnRiMisc.Descr = objnRiMisc.ItemName
            mint_MiscRevItem = objnRiMisc.ItemNum
            objnRiMisc.DateCreated = DateTime.Now
            objnRiMisc.DateChanged = DateTime.Now
            mobj_DestTable_RevenueItems.Rows.Add(objnRiMisc)
            ConversionGateway.PopulateRevenueItemsTable(mobj_DestTable_RevenueItems, True, True, Nothing)

            AddMessage("Revenue Items Created.  mhst_RevItems count = " & mhst_RevItems.Count.ToString)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' For each item and member profile in the destination billing table, reactivates the single
    ''' billing row with the latest expiry date, then copies each revenue item's name onto its
    ''' billing rows. Non-member profiles keep all their billing rows inactive.
    ''' </summary>
    Private Sub UpdateBillingRecords()
        Try
            Dim objTable As New DataTable
            mobj_DestinationDataAdapter.SelectCommand.CommandText = "select distinct itemnum from billing"

            mobj_DestinationDataAdapter.Fill(objTable)

            For Each rowFound As DataRow In objTable.Rows
                Dim objResultsTable As New DataTable
                ' The correlated subquery orders by billingexpiredate desc, then billingid desc.
                ' If rows with IDs 3 and 7 share the latest expiry, 7 becomes the active one.
                mobj_DestinationDataAdapter.SelectCommand.CommandText = "select distinct profileid, isnull((select top 1 billingid from billing billingid where billingid.profileid = billing.profileid and billingid.itemnum = billing.itemnum order by billingexpiredate desc, billingid desc),0) as billingid from billing where profileid in(select profileid from profile where member = 1) and itemnum = @itemnum"
                ' Cleared on each pass because the adapter's select command is shared and reused
                ' for every item.
                mobj_DestinationDataAdapter.SelectCommand.Parameters.Clear()
                mobj_DestinationDataAdapter.SelectCommand.Parameters.AddWithValue("@itemnum", rowFound.Item("itemnum"))
                mobj_DestinationDataAdapter.Fill(objResultsTable)
                For Each rowMostRecent As DataRow In objResultsTable.Rows
                    Dim objconn As New SqlClient.SqlConnection(DestinationConnectionString)
                    objconn.Open()
                    Dim sqlcmd1 As New SqlCommand
                    sqlcmd1.Connection = objconn
                    sqlcmd1.CommandText = "update billing set inactive = 0 where billingid = @billingid"
                    sqlcmd1.Parameters.AddWithValue("@billingid", rowMostRecent.Item("billingid"))
                    sqlcmd1.ExecuteNonQuery()
                    objconn.Close()
                Next
            Next
            ' Cleared again so later queries through the shared adapter carry no leftover
            ' @itemnum.
            mobj_DestinationDataAdapter.SelectCommand.Parameters.Clear()
            AddMessage("Active Billings Set " & DateTime.Now.ToString.Trim)
            Dim objconn1 As New SqlClient.SqlConnection(DestinationConnectionString)
            objconn1.Open()
            Dim sqlcmd2 As New SqlCommand
            sqlcmd2.Connection = objconn1
            ' Joins billing to revenueitems by itemnum and overwrites revenueitem with the current
            ' item name.
            sqlcmd2.CommandText = "update b set revenueitem = itemname from billing b, revenueitems r where b.itemnum = r.itemnum"
            sqlcmd2.ExecuteNonQuery()
            objconn1.Close()
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds invoices, line items, payment headers, invoice payments and adjustments from the
    ''' transaction exports. For each profile, every type-A transaction with a positive number and a
    ''' real effective date becomes an invoice numbered by tra_number. Its lines, the payment lines
    ''' and the adjustment lines applied to them decide what is paid and adjusted per line. The five
    ''' tables are written at the end, each only if it has rows.
    ''' </summary>
    Private Sub AddTransactions()
        Try

            Dim dsTRA As New DataSet
            Dim dsTRAL As New DataSet
            Dim dsTRAD As New DataSet

            Dim dstInvoice As New dsInvoice.InvoiceDataTable
            Dim dstInvoiceLineItems As New dsInvoiceLineItem.InvoiceLineItemDataTable
            Dim dstPaymentHeader As New dsPaymentHeader.PaymentHeaderDataTable
            Dim dstInvoicePayments As New dsInvoicePayments.InvoicePaymentsDataTable
            Dim dstAdjustments As New dsAdjustments.AdjustmentsDataTable

            ' Shared across all invoices, so line item IDs are unique for the whole run. Payments
            ' and adjustments reuse their line's ID as their own.
            Dim intLineItemCounter As Integer = 1

            ' Invoice numbers already used. A tra_number seen again, even for another profile, is
            ' skipped.
            Dim arl As New ArrayList
            Dim intProfilerowcount As Integer = mobj_DestTable_Profile.Rows.Count
            Dim objDVTRA As DataView
            Dim objDVTRAL As DataView
            Dim objDVTRAD As DataView


            dsTRA.ReadXml(SourceConnectionString & "\imtra.xml", XmlReadMode.InferSchema)
            AddMessage("TRA " & DateTime.Now.ToString.Trim)
            objDVTRA = dsTRA.Tables(0).DefaultView

            dsTRAL.ReadXml(SourceConnectionString & "\imtralin.xml", XmlReadMode.InferSchema)
            AddMessage("TRALIN " & DateTime.Now.ToString.Trim)
            objDVTRAL = dsTRAL.Tables(0).DefaultView

            dsTRAD.ReadXml(SourceConnectionString & "\imtralds.xml", XmlReadMode.InferSchema)
            AddMessage("TRALDS " & DateTime.Now.ToString.Trim)
            objDVTRAD = dsTRAD.Tables(0).DefaultView

            For Each dvr As DataRow In mobj_DestTable_Profile.Rows
                objDVTRA.RowFilter = " tra_trttypefk = 'A' and tra_orgfk = " & dvr.Item("profileid") & " and tra_number > 0 and tra_effective " & mstr_TRA_EFFECTIVE_Filter
                Dim boolAddInvoice As Boolean

                For Each dvrTRA As DataRowView In objDVTRA

                    boolAddInvoice = True
                    mint_InvoiceNumber = dvrTRA.Item("tra_number")

                    If arl.Contains(mint_InvoiceNumber.ToString) Then
                        boolAddInvoice = False
                    Else
                        arl.Add(mint_InvoiceNumber.ToString)
                    End If
                    If boolAddInvoice Then
                        ' Only transactions with a positive amount and a positive key become
                        ' invoices.
                        If dvrTRA.Item("tra_amount") > 0 And ConversionGateway.IFNull(dvrTRA.Item("tra_pk"), 0) > 0 Then
                            AddMessage(
                                "INV orgfk " & dvrTRA.Item("tra_orgfk") & " tra_pk " & dvrTRA.Item("tra_pk") & " tra_number " & dvrTRA.Item("tra_number") & " " & DateTime.Now.ToString.Trim)

                            Dim objInvoiceRow As dsInvoice.InvoiceRow = dstInvoice.NewInvoiceRow

                            Dim strInvDateNull As String = dvrTRA.Item("tra_effective").ToString.Trim
                            If strInvDateNull.ToString.ToUpper.Contains("T") Then strInvDateNull = Left(strInvDateNull, strInvDateNull.ToString.ToUpper.IndexOf("T"))
                            Dim strInvDueNull As String = dvrTRA.Item("tra_due").ToString.Trim
                            If strInvDueNull.ToString.ToUpper.Contains("T") Then strInvDueNull = Left(strInvDueNull, strInvDueNull.ToString.ToUpper.IndexOf("T"))

                            Dim decInvAmountPaid As Double = 0.0D
                            Dim decNetAmountAllocated As Double = 0.0D
                            Dim dtePaymentDate As DateTime = CDate("1/1/1900")
                            Dim strCheckNum As String = ""
                            Dim strPaymentNote = ""
                            Dim intPaymentTypeID As Integer = 0
                            Dim decPayAmount As Double = 0.00
                            Dim dteAdjDate As Date = CDate("1/1/1900")
                            Dim strAdjNote As String = ""

                            objInvoiceRow.InvoiceNum = mint_InvoiceNumber
                            objInvoiceRow.ReferenceNum = "Membee tra_number " & ConversionGateway.IFNull(dvrTRA.Item("tra_number"), 0) & " tra_pk " & dvrTRA.Item("tra_pk")
                            objInvoiceRow.InvoiceDate = CDate(strInvDateNull)
                            objInvoiceRow.ProfileID = dvr.Item("profileid")
                            objInvoiceRow.DateDue = CDate(strInvDueNull)
                            objInvoiceRow.TotalCost = dvrTRA.Item("tra_amount")
                            objInvoiceRow.Memo = ""
                            objInvoiceRow.Attention = ""
                            ' The bill-to name is the profile's ReportName; address fields are
                            ' left for UpdateInvoiceBillTo.
                            objInvoiceRow.BillToName = dvr.Item("reportname")
                            objInvoiceRow.Batch_Creation = "Conversion"
                            objInvoiceRow.Batch_Posting = "Conversion"
                            objInvoiceRow.DiscountAmount = 0
                            objInvoiceRow.DateCreated = DateTime.Now
                            objInvoiceRow.DateChanged = DateTime.Now
                            objInvoiceRow.ChangedBy = "wc conversion"
                            dstInvoice.Rows.Add(objInvoiceRow)
                            objDVTRAL.RowFilter = " trl_trafk = " & dvrTRA.Item("tra_pk")

                            For Each dvrTRAL As DataRowView In objDVTRAL

                                ' For each positive line, payment lines that point at it through
                                ' trl_trctrlfk1 are gathered, and their transactions supply the
                                ' payment date and reference.
                                If dvrTRAL.Item("trl_amount") > 0 And ConversionGateway.IFNull(dvrTRAL.Item("trl_pk"), 0) > 0 Then
                                    objDVTRAL.RowFilter = " trl_trttypefk = 'P' and trl_trctrlfk1 = " & dvrTRAL.Item("trl_pk")
                                    For Each dvrTRALP As DataRowView In objDVTRAL '                Payment Found
                                        objDVTRA.RowFilter = " tra_trttypefk = 'P' and tra_pk = " & dvrTRALP.Item("trl_trafk")
                                        For Each dvrTRADP As DataRowView In objDVTRA
                                            AddMessage("tra_due " & dvrTRADP.Item("tra_effective").ToString() & " converted " & strInvDueNull)

                                            Dim strDateStr As String = IIf(dvrTRADP.Item("tra_effective").ToString() <> "", dvrTRADP.Item("tra_effective").ToString(), "1/1/1900")
                                            If strDateStr.ToString.ToUpper.Contains("T") Then strDateStr = Left(strDateStr, strDateStr.ToString.ToUpper.IndexOf("T"))
                                            dtePaymentDate = CDate(strDateStr)
                                            AddMessage("PAY tra_effective " & dvrTRADP.Item("tra_effective") & " converted " & strDateStr)

                                            ' Payment dates accumulate as text separated by
                                            ' spaces; the last reference seen becomes
                                            ' strPaymentNote.
                                            strCheckNum = (strCheckNum & " " & dtePaymentDate.ToShortDateString).Trim
                                            strPaymentNote = ConversionGateway.IFNull(dvrTRADP.Item("tra_reference"), "").ToString.Trim
                                        Next
                                        ' Payment line amounts are subtracted, so a payment line
                                        ' of -50 raises the paid total by 50.
                                        decInvAmountPaid = decInvAmountPaid - dvrTRALP.Item("trl_amount")
                                    Next
                                End If
                            Next

                            ' A payment header is created only for a positive paid total, with the
                            ' invoice number as its ID.
                            If decInvAmountPaid > 0 Then
                                Dim objPaymentHeader As dsPaymentHeader.PaymentHeaderRow = dstPaymentHeader.NewPaymentHeaderRow
                                objPaymentHeader.PaymentHeaderID = objInvoiceRow.InvoiceNum
                                objPaymentHeader.PaymentDate = dtePaymentDate
                                objPaymentHeader.ApplyDate = objPaymentHeader.PaymentDate
                                objPaymentHeader.ProfileID = objInvoiceRow.ProfileID
                                objPaymentHeader.Amount = decInvAmountPaid
                                objPaymentHeader.CheckNum = strPaymentNote
                                objPaymentHeader.Notes = Left("Membee Dates:  " & strCheckNum, dstPaymentHeader.NotesColumn.MaxLength)

                                ' References containing card-related keywords map to payment type
                                ' 3, TRADE maps to 5, and anything else to 2.
                                If objPaymentHeader.CheckNum.ToUpper.Contains("AMEX") Or objPaymentHeader.CheckNum.ToUpper.Contains("MC") Or objPaymentHeader.CheckNum.ToUpper.Contains("VISA") Or objPaymentHeader.CheckNum.ToUpper.Contains("CC") Or objPaymentHeader.CheckNum.ToUpper.Contains("DISC") Or objPaymentHeader.CheckNum.ToUpper.Contains("MAST") Or objPaymentHeader.CheckNum.ToUpper.Contains("CREDIT CARD") Then
                                    intPaymentTypeID = 3
                                ElseIf objPaymentHeader.CheckNum.ToUpper.Contains("TRADE") Then
                                    intPaymentTypeID = 5
                                Else
                                    intPaymentTypeID = 2
                                End If

                                objPaymentHeader.PaymentTypeID = intPaymentTypeID
                                objPaymentHeader.Batch_Creation = "Conversion"
                                objPaymentHeader.Batch_Posting = "Conversion"
                                objPaymentHeader.DateCreated = DateTime.Now
                                objPaymentHeader.DateChanged = DateTime.Now
                                objPaymentHeader.ChangedBy = "wc conversion"
                                dstPaymentHeader.Rows.Add(objPaymentHeader)
                            End If


                            objDVTRAL.RowFilter = " trl_trafk = " & dvrTRA.Item("tra_pk")
                            For Each dvrTRAL As DataRowView In objDVTRAL

                                If dvrTRAL.Item("trl_amount") > 0 And ConversionGateway.IFNull(dvrTRAL.Item("trl_pk"), 0) > 0 Then
                                    ' Lines of type C, R or W applied to an invoice line are
                                    ' summed into decNetAmountAllocated, and their dates go into
                                    ' strAdjNote.
                                    objDVTRAL.RowFilter = " trl_trttypefk in ('C','R','W') and trl_trctrlfk1 = " & dvrTRAL.Item("trl_pk")
                                    For Each dvrTRAL1 As DataRowView In objDVTRAL
                                        objDVTRA.RowFilter = " tra_trttypefk in ('C','R','W') and tra_pk = " & dvrTRAL1.Item("trl_trafk")
                                        For Each dvrTRAD As DataRowView In objDVTRA
                                            Dim strAdjDateNull As String = dvrTRAD.Item("tra_effective").ToString
                                            If strAdjDateNull.ToString.ToUpper.Contains("T") Then strAdjDateNull = Left(strAdjDateNull, strAdjDateNull.ToString.ToUpper.IndexOf("T"))
                                            dteAdjDate = CDate(strAdjDateNull)
                                            AddMessage("ADJ tra_effective " & dvrTRAD.Item("tra_effective") & " converted " & strAdjDateNull)

                                            strAdjNote = (strAdjNote & " " & dteAdjDate.ToShortDateString).Trim
                                        Next
                                        decNetAmountAllocated = decNetAmountAllocated + dvrTRAL1.Item("trl_amount")

                                    Next
                                End If
                            Next
                            objDVTRAL.RowFilter = " trl_trafk = " & dvrTRA.Item("tra_pk")
                            Dim decSolesInvAmt As Double = 0
                            For Each dvrTRAL As DataRowView In objDVTRAL

                                If dvrTRAL.Item("trl_amount") > 0 And ConversionGateway.IFNull(dvrTRAL.Item("trl_pk"), 0) > 0 Then

                                    Dim objInvoiceLineItem As dsInvoiceLineItem.InvoiceLineItemRow _
                                                = dstInvoiceLineItems.NewInvoiceLineItemRow
                                    objInvoiceLineItem.LineItemID = intLineItemCounter
                                    objInvoiceLineItem.InvoiceNum = objInvoiceRow.InvoiceNum
                                    objInvoiceLineItem.ItemNum =
                                        ConversionGateway.IFNull(dvrTRAL.Item("trl_itmfk"), 0)

                                    AddMessage(
                                        "itmfk " & dvrTRAL.Item("trl_itmfk").ToString() & " mhst item " &
                                        mhst_RevItems(objInvoiceLineItem.ItemNum.ToString.Trim))

                                    ' Unknown items fall back to the catch-all revenue item, with
                                    ' the source item key kept in the Item text.
                                    If mhst_RevItems(objInvoiceLineItem.ItemNum.ToString.Trim) Is Nothing Then
                                        objInvoiceLineItem.Item = ""
                                    Else
                                        objInvoiceLineItem.Item = mhst_RevItems(objInvoiceLineItem.ItemNum.ToString.Trim)
                                    End If

                                    If objInvoiceLineItem.Item = "" Then

                                        objInvoiceLineItem.ItemNum = mint_MiscRevItem
                                        objInvoiceLineItem.Item =
                                            "Converted From Membee Item " & dvrTRAL.Item("trl_itmfk").ToString
                                    End If

                                    objInvoiceLineItem.UnitPrice = dvrTRAL.Item("trl_rate")
                                    objInvoiceLineItem.Quantity = dvrTRAL.Item("trl_quantity")

                                    Dim strDescr As String = ""

                                    objDVTRAD.RowFilter =
                                    " trd_pk = " & ConversionGateway.IFNull(dvrTRAL.Item("trl_trdfk"), 0)
                                    ' Description from the linked description row; it stays empty
                                    ' when none matches.
                                    For Each dvTRD As DataRowView In objDVTRAD
                                        strDescr = dvTRD.Item("trd_description")
                                    Next
                                    objInvoiceLineItem.Descr = strDescr
                                    objInvoiceLineItem.Amount = dvrTRAL.Item("trl_amount")
                                    decSolesInvAmt = objInvoiceLineItem.Amount

                                    objInvoiceLineItem.ApplyDate = objInvoiceRow.InvoiceDate

                                    ' The service period defaults to the invoice date when
                                    ' trl_begin or trl_end is missing.
                                    Dim strStartPeriodNull As String = ConversionGateway.IFNull(dvrTRAL.Item("trl_begin"), objInvoiceRow.InvoiceDate.ToString())
                                    If strStartPeriodNull.ToString.ToUpper.Contains("T") Then strStartPeriodNull = Left(strStartPeriodNull, strStartPeriodNull.ToString.ToUpper.IndexOf("T")) Else strStartPeriodNull = strStartPeriodNull
                                    objInvoiceLineItem.ServicePeriod_StartPeriod = CDate(strStartPeriodNull)

                                    Dim strEndPeriodNull As String = ConversionGateway.IFNull(dvrTRAL.Item("trl_end"), objInvoiceRow.InvoiceDate.ToString())
                                    If strEndPeriodNull.ToString.ToUpper.Contains("T") Then strEndPeriodNull = Left(strEndPeriodNull, strEndPeriodNull.ToString.ToUpper.IndexOf("T")) Else strEndPeriodNull = strEndPeriodNull
                                    objInvoiceLineItem.ServicePeriod_EndPeriod = CDate(strEndPeriodNull)
                                    objInvoiceLineItem.DateCreated = DateTime.Now
                                    objInvoiceLineItem.DateChanged = DateTime.Now
                                    objInvoiceLineItem.ChangedBy = "wc conversion"
                                    dstInvoiceLineItems.Rows.Add(objInvoiceLineItem)
                                    ' The paid total is applied to lines in order, each line
                                    ' taking at most its own amount. 150 paid over lines of 100
                                    ' and 80 gives payments of 100 and 50.
                                    If decInvAmountPaid > 0 And decSolesInvAmt > 0 Then
                                        Dim objInvoicePayment As dsInvoicePayments.InvoicePaymentsRow _
                                                    = dstInvoicePayments.NewInvoicePaymentsRow
                                        objInvoicePayment.PaymentID = objInvoiceLineItem.LineItemID
                                        objInvoicePayment.PaymentDate = dtePaymentDate
                                        objInvoicePayment.ApplyDate = objInvoicePayment.PaymentDate
                                        objInvoicePayment.ProfileID = objInvoiceRow.ProfileID
                                        objInvoicePayment.PaymentHeaderID = objInvoiceRow.InvoiceNum
                                        objInvoicePayment.PaymentTypeID = intPaymentTypeID
                                        objInvoicePayment.CheckNum = strPaymentNote
                                        objInvoicePayment.Notes = Left(strCheckNum, dstInvoicePayments.NotesColumn.MaxLength)

                                        If decInvAmountPaid > objInvoiceLineItem.Amount Then
                                            objInvoicePayment.Amount = objInvoiceLineItem.Amount

                                        Else
                                            objInvoicePayment.Amount = decInvAmountPaid
                                        End If

                                        decInvAmountPaid = decInvAmountPaid - objInvoicePayment.Amount
                                        decPayAmount = decPayAmount + objInvoicePayment.Amount
                                        decSolesInvAmt = decSolesInvAmt - objInvoicePayment.Amount

                                        ' Payment type names follow the IDs chosen from the
                                        ' reference text above.
                                        Select Case objInvoicePayment.PaymentTypeID

                                            Case 1
                                                objInvoicePayment.PaymentType = "Cash"
                                            Case 3
                                                objInvoicePayment.PaymentType = "Credit Card"
                                            Case 5
                                                objInvoicePayment.PaymentType = "Trade-Out"
                                            Case Else
                                                objInvoicePayment.PaymentType = "Check"
                                        End Select

                                        objInvoicePayment.InvoiceLineItemID = objInvoiceLineItem.LineItemID
                                        objInvoicePayment.InvoiceNumber = objInvoiceRow.InvoiceNum
                                        objInvoicePayment.Batch_Creation = "Conversion"
                                        objInvoicePayment.Batch_Posting = "Conversion"
                                        objInvoicePayment.ChangedBy = "wc conversion"
                                        objInvoicePayment.DateCreated = DateTime.Now
                                        objInvoicePayment.DateChanged = DateTime.Now
                                        dstInvoicePayments.Rows.Add(objInvoicePayment)
                                    End If
                                    ' A negative adjustment total reduces the line's unpaid
                                    ' remainder, capped at that remainder. An 80 line with 50 paid
                                    ' and -40 adjusted gets an adjustment of -30, leaving 0.
                                    If decNetAmountAllocated < 0 And decSolesInvAmt > 0 Then
                                        Dim objAdjustmentPayment As dsAdjustments.AdjustmentsRow _
                                                    = dstAdjustments.NewAdjustmentsRow
                                        objAdjustmentPayment.ProfileID = objInvoiceRow.ProfileID
                                        objAdjustmentPayment.InvoiceLineItemID = objInvoiceLineItem.LineItemID
                                        objAdjustmentPayment.InvoiceNum = objInvoiceRow.InvoiceNum
                                        objAdjustmentPayment.AdjustmentID = objInvoiceLineItem.LineItemID
                                        objAdjustmentPayment.AdjustmentDate = dteAdjDate
                                        objAdjustmentPayment.ApplyDate = objAdjustmentPayment.AdjustmentDate
                                        If decNetAmountAllocated * -1 > decSolesInvAmt Then
                                            objAdjustmentPayment.AdjustmentAmount = decSolesInvAmt * -1
                                        Else
                                            objAdjustmentPayment.AdjustmentAmount = decNetAmountAllocated
                                        End If
                                        decSolesInvAmt = decSolesInvAmt + objAdjustmentPayment.AdjustmentAmount
                                        objAdjustmentPayment.AdjustmentTypeID = 4
                                        objAdjustmentPayment.AdjustmentType = "Invoice Line Item Adjustment"
                                        objAdjustmentPayment.ReferenceNum =
                                            Left("Membee Dates:  " & strAdjNote, dstAdjustments.ReferenceNumColumn.MaxLength)
                                        objAdjustmentPayment.Descr = ""
                                        objAdjustmentPayment.DateCreated = DateTime.Now
                                        objAdjustmentPayment.DateChanged = DateTime.Now
                                        objAdjustmentPayment.ChangedBy = "wc conversion"
                                        objAdjustmentPayment.Batch_Creation = "Conversion"
                                        objAdjustmentPayment.Batch_Posting = "Conversion"

                                        ' Adjustment rows are kept only when the line ID is
                                        ' positive, which holds because the counter starts at 1.
                                        If objAdjustmentPayment.InvoiceLineItemID > 0 Then dstAdjustments.Rows.Add(objAdjustmentPayment)

                                    End If

                                    intLineItemCounter = intLineItemCounter + 1
                                End If
                            Next

                            ' AmountPaid is the sum of payments applied to lines, which can be
                            ' less than the paid total when the lines run out.
                            objInvoiceRow.AmountPaid = decPayAmount
                        End If
                    End If
                Next
            Next

            If dstInvoice.Rows.Count > 0 Then
                ConversionGateway.PopulateInvoiceTable(dstInvoice, True, True, Nothing)
            End If


            If dstInvoiceLineItems.Rows.Count > 0 Then
                ConversionGateway.PopulateInvoiceLineItemTable(dstInvoiceLineItems, True, True, Nothing)
            End If
            If dstInvoicePayments.Rows.Count > 0 Then
                ConversionGateway.PopulateInvoicePaymentsTable(dstInvoicePayments, True, True, Nothing)
            End If
            If dstPaymentHeader.Rows.Count > 0 Then
                ConversionGateway.PopulatePaymentHeaderTable(dstPaymentHeader, True, True, Nothing)
            End If
            If dstAdjustments.Rows.Count > 0 Then
                ConversionGateway.PopulateAdjustmentsTable(dstAdjustments, True, True, Nothing)
            End If
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Writes one event row per row of the event export. If the file is absent, it fails with a
    ''' message giving the expected path.
    ''' </summary>
    Public Sub AddEventList()
        Try
            Dim dtaNew As New dsEventList.EventListDataTable
            Dim dtsXML As New DataSet
            Dim strPathTest As String = SourceConnectionString & "\imevtsub.xml"
            If Not IO.File.Exists(strPathTest) Then Throw New Exception("The path to the xml file for events data was not found at " & strPathTest)
            dtsXML.ReadXml(SourceConnectionString & "\imevtsub.xml", XmlReadMode.InferSchema)
            AddMessage("EVS")
            Dim objView As DataView = dtsXML.Tables(0).DefaultView

            For Each dvXML As DataRowView In objView
                Dim dtaRow As dsEventList.EventListRow = dtaNew.NewEventListRow
                dtaRow.EventId = dvXML.Item("evs_pk")
                dtaRow.Version = 2
                dtaRow.EventName = dvXML.Item("evs_name").ToString.Trim
                Dim strBeginDateNull As String = ConversionGateway.IFNull(dvXML.Item("evs_begin"), "1/1/1900").ToString.Trim
                If strBeginDateNull.ToString.ToUpper.Contains("T") Then strBeginDateNull = Left(strBeginDateNull, strBeginDateNull.ToString.ToUpper.IndexOf("T"))
                Dim strEndDateNull As String = ConversionGateway.IFNull(dvXML.Item("evs_begin"), "1/1/1900").ToString.Trim
                If strEndDateNull.ToString.ToUpper.Contains("T") Then strEndDateNull = Left(strEndDateNull, strEndDateNull.ToString.ToUpper.IndexOf("T"))
                dtaRow.EventDate = CDate(strBeginDateNull)
                dtaRow.EventEndDate = CDate(strEndDateNull)
                ' A missing maximum attendance becomes 0.
                dtaRow.MaxAttendees = CInt(ConversionGateway.IFNull(dvXML.Item("evs_maxattend"), 0))
                dtaRow.Descr = dvXML.Item("evs_inetcomments").ToString.Trim

                dtaRow.DateCreated = DateTime.Now
                dtaRow.DateChanged = DateTime.Now
                dtaNew.Rows.Add(dtaRow)
            Next
            ConversionGateway.PopulateEventListTable(dtaNew, True, True, Nothing)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Creates event prices from items tied to MMEVTSUB or MMEVTCOM parents. Each gets the next
    ''' sequential ID, the catch-all revenue item and the item rate as its price. mhst_EventPrice
    ''' records itm_pk against that ID for AddEventHistory.
    ''' </summary>
    Public Sub AddEventPrice()
        Try
            Dim dtaNew As New dsEventPrice.EventPriceDataTable
            Dim intEventPriceID As Integer = 1
            Dim objView As DataView = mobj_SourceDataset_ITM.Tables(0).DefaultView
            objView.RowFilter = "(itm_parid = 'MMEVTSUB' or itm_parid = 'MMEVTCOM') and itm_parfk <> ''"
            For Each objRowView As DataRowView In objView
                Dim objNewRow As dsEventPrice.EventPriceRow = dtaNew.NewEventPriceRow
                If objRowView.Item("itm_parid").ToString.Trim.ToUpper = "MMEVTSUB" Then
                    ' MMEVTSUB items name the event in itm_parfk; the others name it in
                    ' itm_parfk3.
                    objNewRow.EventID = objRowView.Item("itm_parfk")
                Else
                    objNewRow.EventID = objRowView.Item("itm_parfk3")
                End If
                objNewRow.EventPriceID = intEventPriceID
                objNewRow.ItemNum = mint_MiscRevItem
                objNewRow.Descr = objRowView.Item("itm_name").ToString.Trim
                objNewRow.UnitPrice = objRowView.Item("itm_rate")
                objNewRow.AttendeesForItem = 1
                objNewRow.MaxItemsAvail = 0
                ' A sponsorship when the name contains SPONSOR in any case. Teasermessage keeps
                ' the source item key.
                objNewRow.IsSponsorShip = IIf(objNewRow.Descr.ToUpper.Contains("SPONSOR"), True, False)
                objNewRow.Teasermessage = objRowView.Item("itm_pk")
                objNewRow.DateCreated = DateTime.Now
                objNewRow.DateChanged = DateTime.Now
                ' Hashtable.Add throws on a repeated itm_pk.
                mhst_EventPrice.Add(objRowView.Item("itm_pk").ToString.Trim, objNewRow.EventPriceID)
                dtaNew.Rows.Add(objNewRow)
                intEventPriceID = intEventPriceID + 1
            Next
            ConversionGateway.PopulateEventPriceTable(dtaNew, True, True, Nothing)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Creates one sign-up per billing line of each event billing group. The group supplies the
    ''' profile, event and date, and the line supplies the price and quantity. The billed
    ''' relationship's child key looks up the person's first and last name recorded while contacts
    ''' were mapped.
    ''' </summary>
    Public Sub AddEventHistory()
        Try
            Dim dtaNew As New dsEventSignUps.EventSignUpsDataTable
            Dim intSignUpID As Integer = 1

            mobj_SourceDataset_BIG.ReadXml(SourceConnectionString & "\imbilgrp.xml", XmlReadMode.InferSchema)
            AddMessage("BIG")
            mobj_SourceDataset_BIH.ReadXml(SourceConnectionString & "\imbilhed.xml", XmlReadMode.InferSchema)
            AddMessage("BIH")
            mobj_SourceDataset_BIL.ReadXml(SourceConnectionString & "\imbillin.xml", XmlReadMode.InferSchema)
            AddMessage("BIL")
            mobj_SourceDataset_BIR.ReadXml(SourceConnectionString & "\imbilpar.xml", XmlReadMode.InferSchema)
            AddMessage("BIR")
            mobj_SourceDataset_REL.ReadXml(SourceConnectionString & "\imrelationship.xml", XmlReadMode.InferSchema)
            AddMessage("REL")
            Dim objView As DataView = mobj_SourceDataset_BIG.Tables(0).DefaultView
            ' Event groups with an event key and an organization. The columns are strings, so
            ' big_orgfk > '0' is a text comparison.
            objView.RowFilter = "big_parid = 'MMEVT' and big_parfk2 <> '' and big_orgfk > '0'"

            For Each objrowview As DataRowView In objView
                AddMessage("  big_pk " & objrowview.Item("big_pk") & " big_parfk2 " & objrowview.Item("big_parfk2"))
                Dim objViewH As DataView = mobj_SourceDataset_BIH.Tables(0).DefaultView
                objViewH.RowFilter = "bih_bigfk = '" & objrowview.Item("big_pk") & "'"
                For Each objROWVH As DataRowView In objViewH
                    AddMessage("    bih_pk " & objROWVH.Item("bih_pk"))
                    Dim objViewL As DataView = mobj_SourceDataset_BIL.Tables(0).DefaultView
                    objViewL.RowFilter = "bil_bihfk = '" & objROWVH.Item("bih_pk") & "'"
                    For Each objROWVL As DataRowView In objViewL
                        AddMessage(
                            "      bil_pk " & objROWVL.Item("bil_pk") & " bil_itmfk " & objROWVL.Item("bil_itmfk"))
                        Dim objNewRow As dsEventSignUps.EventSignUpsRow = dtaNew.NewEventSignUpsRow
                        objNewRow.EventSignUpID = intSignUpID
                        objNewRow.ProfileID = objrowview.Item("big_orgfk")
                        objNewRow.OrgProfileID = objNewRow.ProfileID
                        objNewRow.EventID = objrowview.Item("big_parfk2")
                        ' A line item absent from mhst_EventPrice gives Nothing.
                        objNewRow.EventPriceID = mhst_EventPrice(objROWVL.Item("bil_itmfk").ToString.Trim)
                        ' Amount is rate times quantity, so a rate of 25 and a quantity of 3 give
                        ' 75.
                        objNewRow.Amount = objROWVL.Item("bil_rate") * objROWVL.Item("bil_quantity")
                        objNewRow.Quantity = objROWVL.Item("bil_quantity")
                        Dim strSignUpDateNull As String = ConversionGateway.IFNull(objrowview.Item("big_date"), "1/1/1900").ToString.Trim

                        If strSignUpDateNull.ToString.ToUpper.Contains("T") Then strSignUpDateNull = Left(strSignUpDateNull, strSignUpDateNull.ToString.ToUpper.IndexOf("T"))

                        objNewRow.SignUpDate = CDate(strSignUpDateNull)
                        Dim strRelFK As String = ""
                        Dim objVR As DataView = mobj_SourceDataset_REL.Tables(0).DefaultView
                        objVR.RowFilter = "rel_pk = '" & objrowview.Item("big_billrelfk") & "'"
                        For Each objROWVR As DataRowView In objVR
                            strRelFK = objROWVR.Item("rel_childfk")
                        Next

                        ' Names come from the hashtables keyed by con_orgfk; a child key with no
                        ' converted contact gives Nothing.
                        objNewRow.FName = mhst_INDFName(strRelFK)
                        objNewRow.LName = mhst_INDLName(strRelFK)
                        objNewRow.DateCreated = DateTime.Now
                        objNewRow.DateChanged = DateTime.Now
                        dtaNew.Rows.Add(objNewRow)
                        intSignUpID = intSignUpID + 1
                    Next

                Next
            Next
            ConversionGateway.PopulateEventSignUpsTable(dtaNew, True, True, Nothing)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fills empty invoice bill-to addresses in two passes. The first pass uses the profile's
    ''' billing address (type 4); the second uses the profile's summary address for invoices still
    ''' empty. The second update only sees invoices the first left blank, so the order matters.
    ''' </summary>
    Public Overridable Sub UpdateInvoiceBillTo()
        Dim strSQL As String = "update i set billtoaddress1 = address1, billtoaddress2 = address2, billtocity = city, billtostate = state, billtozip = zip, billtozipext = zipext from invoice i, profileaddress pa where pa.profileid = i.profileid and addresstypeid = 4 and billtoaddress1 = ''"
        Dim strSQL2 As String = "update i set billtoaddress1 = address1, billtoaddress2 = address2, billtocity = city, billtostate = state, billtozip = zip, billtozipext = zipext from invoice i, profile p where p.profileid = i.profileid and billtoaddress1 = ''"
        Dim objconn As New SqlClient.SqlConnection(DestinationConnectionString)
        objconn.Open()
        Dim sqlcmd1 As New SqlCommand
        sqlcmd1.Connection = objconn
        sqlcmd1.CommandText = strSQL
        sqlcmd1.CommandTimeout = 30
        Dim intAffectedRows As Integer = sqlcmd1.ExecuteNonQuery()
        objconn.Close()

        ' The same connection object is reopened for the second statement.
        objconn.Open()
        Dim sqlcmd2 As New SqlCommand
        sqlcmd2.Connection = objconn
        sqlcmd2.CommandText = strSQL2
        sqlcmd2.CommandTimeout = 30
        Dim intAffectedRows1 As Integer = sqlcmd2.ExecuteNonQuery()
        objconn.Close()

    End Sub
#End Region

End Class
