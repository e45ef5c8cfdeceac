' Converts member data stored as FoxPro tables, read through the OLE DB provider, into a SQL
' Server database by filling typed DataTables in memory and passing them to ConversionGateway for
' upload. InitializeSettings creates the fixed settings, InitializeDynamicSettings adds one
' setting per source status code, and InitializeConversion builds the connections and seeds the
' individual profile ID counter and the billing address type. RunConversion then turns the
' status-code choices into filter lists and runs the Add steps in a fixed order, because later
' steps read maps, item numbers and counters that earlier steps fill. Lookup tables such as users,
' revenue items, activity types, events and listings are uploaded as soon as they are built.
' Profiles and the records hanging off them stay in memory until PopulateTargetDatabase uploads
' them together, and several helpers read the shared mint_RepID, which AddProfiles must set to the
' current representative before calling them.
Option Explicit On
Option Compare Binary
Imports System.ComponentModel
Imports PelleTro.Message
Imports WelviNo
Imports PrisaLin

''' <summary>
''' Converts from a ChamberWare FoxPro database to Belbenix CONNECT
''' </summary>
<Serializable()> Public Class WC_CommonConversion_ChamberWare : Inherits WC_ConversionBase : Implements IWC_Conversion

    ''' <summary>
    ''' Settings are stored and found by the text of the member name, not by the number, so renaming
    ''' a member changes which setting is read. Custom is the one member that never becomes a name;
    ''' the numeric values have gaps but only serve as identities when converting back to a name.
    ''' </summary>
    Public Enum ConversionSettingEnum
        None = 0
        Custom = 1
        [FoxPro_Data_Folder_Path] = 2
        [Member_Status_Codes_To_Convert] = 3
        [Prospect_Status_Codes_To_Convert] = 5
        [Other_Status_Codes_To_Convert] = 7
        [Destination_Database_ServerName] = 9
        [Destination_Database_Catalog_Name] = 10
        [Destination_Database_Username] = 11
        [Destination_Database_Password] = 12
        [Overwrite_Existing_Data] = 14
        [Convert_Users] = 15
    End Enum
    ''' <summary>
    ''' Finds a setting by the enum member's name, for example ConversionSettingEnum.Convert_Users
    ''' becomes the string Convert_Users passed to GetConversionSetting. The object created on the
    ''' next line is replaced by the lookup result, so the caller gets exactly what
    ''' GetConversionSetting returns for that name.
    ''' </summary>
    Public Function GetConversionSettingFromEnum(ByVal objEnum As ConversionSettingEnum) As WC_ConversionSetting
        Dim objConversionSetting As New WC_ConversionSetting
        objConversionSetting = GetConversionSetting(System.Enum.GetName(GetType(ConversionSettingEnum), objEnum))
        Return objConversionSetting
    End Function
    ''' <summary>
    ''' Creates a setting that is not yet attached anywhere, named after the enum member so that
    ''' GetConversionSettingFromEnum finds it once it has been added to ConversionSettings. For
    ''' Custom the Name is left unset, so the caller has to name it.
    ''' </summary>
    Public Function CreateConversionSettingFromEnum(ByVal objEnum As ConversionSettingEnum) As WC_ConversionSetting
        Dim objConversionSetting As New WC_ConversionSetting
        If objEnum <> ConversionSettingEnum.Custom Then
            objConversionSetting.Name = System.Enum.GetName(GetType(ConversionSettingEnum), objEnum)
        End If
        Return objConversionSetting
    End Function

    ''' <summary>
    ''' ConversionType and the display name identify this conversion; HasDynamicSettings is set
    ''' because InitializeDynamicSettings adds one setting per status code read from the source
    ''' data.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Name = "ChamberWare Conversion"
        ConversionType = ConversionTypeEnum.ChamberWare
        HasDynamicSettings = True
    End Sub
    ''' <summary>
    ''' AddProfilePhone stores these values with Convert.ToInt32, so Work is saved as 1, Fax as 2
    ''' and Home as 3; changing a value changes what ends up in ProfilePhone.PhoneType.
    ''' </summary>
    Public Enum ProfilePhoneType
        Work = 1
        Fax = 2
        Home = 3
    End Enum
    ' destination SQL Server connection objects
    Dim mobj_DestinationConnectionObject As New SqlClient.SqlConnection
    ''' <summary>
    ''' Created by InitializeConnectionStrings. GetBillAddressTypeID runs its query through this
    ''' adapter, so it cannot be used before connection strings are initialized.
    ''' </summary>
    Dim mobj_DestinationDataAdapter As SqlClient.SqlDataAdapter

    ''' <summary>
    ''' Seeded by SetAutoNumber with the largest source memid and then incremented once per
    ''' representative, so individual profile IDs start above every organization ID, since
    ''' organizations keep their memid as ProfileId. Example: with a highest memid of 500 the first
    ''' representative gets 501.
    ''' </summary>
    Dim mint_ProfileAutoNumber As Integer = 0

    ' source FoxPro connection objects
    Dim mobj_SourceConnectionObject As OleDb.OleDbConnection
    ''' <summary>
    ''' Reused by AddTransactions for every per-invoice query; it keeps one command object, so its
    ''' parameters have to be cleared before each reuse.
    ''' </summary>
    Dim mobj_SourceDataAdapter As OleDb.OleDbDataAdapter

    ''' <summary>
    ''' Receives the source member rows selected by AddProfiles, joined with their status
    ''' description.
    ''' </summary>
    Dim mobj_SourceTable_Profile As New DataTable
    ''' <summary>
    ''' The destination tables from here down are filled in memory by the Add and Map methods and
    ''' uploaded by PopulateTargetDatabase, except revenue items, accounts, listing categories and
    ''' listings, which are uploaded by the methods that build them.
    ''' </summary>
    Dim mobj_DestTable_Profile As New dsProfile.ProfileDataTable
    Dim mobj_DestTable_ProfileRelations As New dsProfileRelations.ProfileRelationsDataTable
    Dim mobj_DestTable_Member As New dsMember.MemberDataTable
    Dim mobj_DestTable_Billing As New dsBilling.BillingDataTable
    ''' <summary>
    ''' Holds one member type per distinct status text; marl_MemberType on the next line keeps the
    ''' uppercased texts already added, which prevents duplicates.
    ''' </summary>
    Dim mobj_DestTable_MemberType As New dsMemberType.MemberTypeDataTable
    Dim marl_MemberType As New ArrayList
    ''' <summary>
    ''' Trimmed repid values already converted. AddProfiles skips a representative whose repid is
    ''' already here, so a repid that turns up again is converted only the first time.
    ''' </summary>
    Dim marl_INDID As New ArrayList
    Dim mobj_DestTable_ProfileAddress As New dsProfileAddress.ProfileAddressDataTable
    ''' <summary>
    ''' Address type ID given to the billing addresses that MapAddress writes; set by
    ''' GetBillAddressTypeID during InitializeConversion and 0 before that.
    ''' </summary>
    Dim mint_BillAddressTypeID As Integer = 0
    Dim mobj_DestTable_ProfilePhone As New dsProfilePhone.ProfilePhoneDataTable
    Dim mobj_DestTable_ProfileNotes As New dsProfileNotes.ProfileNotesDataTable
    Dim mobj_DestTable_AffPro As New DsAffPro.AffProDataTable
    Dim mobj_DestTable_Affiliation As New dsAffiliation1.AffiliationDataTable
    ''' <summary>
    ''' Affiliation codes already added to mobj_DestTable_Affiliation by MapAffPro, used to keep a
    ''' single affiliation row per code.
    ''' </summary>
    Dim marl_Aff As New ArrayList
    Dim mobj_DestTable_MemberActivity As New dsMemberActivity.MemberActivityDataTable
    ''' <summary>
    ''' Keyed by JOIN, DROP followed by a drop code, DROP - MISC and ESTAB. mhst_ActivityTypeID
    ''' gives the numeric type ID and mhst_ActivityType the display text. AddMemberActivityType
    ''' fills both and MapProfileDataRow reads them, so AddMemberActivityType has to run first.
    ''' </summary>
    Dim mhst_ActivityTypeID As New Hashtable
    Dim mhst_ActivityType As New Hashtable
    Dim mobj_DestTable_RevenueItem As New DsRevenueItems.RevenueItemsDataTable
    Dim mobj_DestTable_Accounts As New dsAccounts1.AccountsDataTable
    Dim mobj_SourceTable_ListingCategory As New DataTable
    Dim mobj_DestTable_ListingCategory As New dsListingCategory.ListingCategoryDataTable
    Dim mobj_DestTable_Listing As New dsListing.ListingDataTable
    Dim mobj_DestTable_Committee As New DsCommittee.CommitteeDataTable
    Dim mobj_DestTable_CommitteeMember As New DsCommitteeMember.CommitteeMemberDataTable
    Dim mobj_DestTable_EventSignUps As New dsEventSignUps.EventSignUpsDataTable
    Dim mobj_DestTable_EventAttendees As New dsEventAttendees.EventAttendeesDataTable
    Dim mobj_DestTable_Invoice As New dsInvoice.InvoiceDataTable
    Dim mobj_DestTable_InvoiceLineItem As New dsInvoiceLineItem.InvoiceLineItemDataTable
    Dim mobj_DestTable_InvoicePayments As New dsInvoicePayments.InvoicePaymentsDataTable
    Dim mobj_DestTable_PaymentHeader As New dsPaymentHeader.PaymentHeaderDataTable
    Dim mobj_DestTable_Adjustments As New dsAdjustments.AdjustmentsDataTable
    ''' <summary>
    ''' Profile ID of the representative being converted. AddProfiles sets it before calling
    ''' AddEventHistory, AddCommitteeMember, MapAffPro and MapProfileDataRow for that
    ''' representative, and those methods read it instead of taking the ID as an argument.
    ''' </summary>
    Dim mint_RepID As Integer = 0
    ''' <summary>
    ''' Item number of the first revenue item whose name contains DUES. AddRevenueItems sets it and
    ''' AddBilling uses it; it stays 0 when no item name contains DUES.
    ''' </summary>
    Dim mint_DuesItemNum As Integer = 0
    ''' <summary>
    ''' Running IDs for invoice line items, payments and adjustments. They are kept across all
    ''' members, so each generated ID is unique within one run, and each starts at 1.
    ''' </summary>
    Dim mint_InvoiceLineItemID As Integer = 1
    Dim mint_PaymentID As Integer = 1
    Dim mint_AdjustmentID As Integer = 1
    ''' <summary>
    ''' Invoice numbers, as trimmed text, already converted; an ar_ivn met again is not added a
    ''' second time.
    ''' </summary>
    Dim marl_InvoiceNum As New ArrayList
    Dim mbol_FirstInvoiceInsert As Boolean = True
    Dim mbol_FirstInvoiceLineItemInsert As Boolean = True
    Dim mbol_FirstInvoicePaymentInsert As Boolean = True
    Dim mbol_FirstPaymentHeaderInsert As Boolean = True
    Dim mbol_FirstAdjustmentInsert As Boolean = True
    ''' <summary>
    ''' Item number of the events revenue item created at the end of AddRevenueItems; AddEventList
    ''' puts it on every event price.
    ''' </summary>
    Dim mint_EventItemNum As Integer = 0
    ''' <summary>
    ''' Next sign-up ID. AddEventHistory also uses it as the attendee ID, so sign-ups and attendees
    ''' share numbers one for one.
    ''' </summary>
    Dim mint_EventSignUpID As Integer = 1
    Dim mbol_FirstEventSignUpsInsert As Boolean = True
    ''' <summary>
    ''' Filled by RunConversion from the status-code settings. The first list holds every code not
    ''' set to None, and the other three split those codes into Member, Prospect and Other.
    ''' AddProfiles filters source rows on the first list, while MapProfileDataRow, AddBilling and
    ''' AddListing read the member and prospect lists.
    ''' </summary>
    Dim mobj_ListStatusCodesToConvert As New List(Of String)
    Dim mobj_ListMemberStatusCodesToConvert As New List(Of String)
    Dim mobj_ListPropsectStatusCodesToConvert As New List(Of String)
    Dim mobj_ListOtherStatusCodesToConvert As New List(Of String)

    ''' <summary>
    ''' Adds the seven fixed settings in the order listed below. Each is created through
    ''' CreateConversionSettingFromEnum, so its Name matches the enum member that
    ''' GetConversionSettingFromEnum later looks up.
    ''' </summary>
    Public Overridable Sub InitializeSettings() Implements IWC_Conversion.InitializeSettings


        AddMessage("Intializing Settings " & Name)


        ' Defaults to True. PopulateTargetDatabase passes this value to most of its upload calls.
        Dim objConversionSetting_OverwriteExistingData As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.[Overwrite_Existing_Data])
        objConversionSetting_OverwriteExistingData.Description = "Please specify true if you want to clear all tables before doing the conversion."
        objConversionSetting_OverwriteExistingData.DataType = GetType(Boolean)
        objConversionSetting_OverwriteExistingData.Value = True

        ' Defaults to True. RunConversion calls AddUsers only when this value is a Boolean that
        ' reads True.
        Dim objConversionSetting_ConvertUsers As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.[Convert_Users])
        objConversionSetting_ConvertUsers.Description = "Please specify true if you want to convert system users from ChamberWare."
        objConversionSetting_ConvertUsers.DataType = GetType(Boolean)
        objConversionSetting_ConvertUsers.Value = True

        ' Marked as a folder lookup that is not editable as text. InitializeConversion stops with
        ' a message when the chosen folder does not exist.
        Dim objConversionSetting_FoxProDataFolderPath As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.[FoxPro_Data_Folder_Path])
        objConversionSetting_FoxProDataFolderPath.Description = "Please enter the folder path to the source FoxPro data files."
        objConversionSetting_FoxProDataFolderPath.DataType = GetType(String)
        objConversionSetting_FoxProDataFolderPath.ValueIsFolderLookUp = True
        objConversionSetting_FoxProDataFolderPath.ValueIsEditable = False
        objConversionSetting_FoxProDataFolderPath.Value = ""

        Dim objConversionSetting_DestinationServerName As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.[Destination_Database_ServerName])
        objConversionSetting_DestinationServerName.Description = "Please enter the server name where your Belbenix Connect SQL Server database resides."
        objConversionSetting_DestinationServerName.DataType = GetType(String)
        ' Defaults to the name of the computer running the conversion.
        objConversionSetting_DestinationServerName.Value = My.Computer.Name

        Dim objConversionSetting_DestCatalogName As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.[Destination_Database_Catalog_Name])
        objConversionSetting_DestCatalogName.Description = "Please enter the catalog name of your Belbenix Connect SQL Server database."
        objConversionSetting_DestCatalogName.DataType = GetType(String)
        objConversionSetting_DestCatalogName.Value = ""

        Dim objConversionSetting_DestUsername As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.[Destination_Database_Username])
        objConversionSetting_DestUsername.Description = "Please enter your Belbenix Connect SQL Server database username."
        objConversionSetting_DestUsername.DataType = GetType(String)
        objConversionSetting_DestUsername.Value = ""

        Dim objConversionSetting_DestPassword As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.[Destination_Database_Password])
        objConversionSetting_DestPassword.Description = "Please enter your Belbenix Connect SQL Server database password."
        objConversionSetting_DestPassword.DataType = GetType(String)
        objConversionSetting_DestPassword.Value = ""


        ConversionSettings.Add(objConversionSetting_OverwriteExistingData)
        ConversionSettings.Add(objConversionSetting_ConvertUsers)
        ConversionSettings.Add(objConversionSetting_FoxProDataFolderPath)
        ConversionSettings.Add(objConversionSetting_DestinationServerName)
        ConversionSettings.Add(objConversionSetting_DestCatalogName)
        ConversionSettings.Add(objConversionSetting_DestUsername)
        ConversionSettings.Add(objConversionSetting_DestPassword)



    End Sub

    ''' <summary>
    ''' Builds both connection strings from the current setting values, so it must run after the
    ''' settings are filled in. InitializeDynamicSettings and InitializeConversion both call it, and
    ''' each call replaces the connection objects, the adapters and ConversionGateway.
    ''' </summary>
    Public Overridable Sub InitializeConnectionStrings() Implements IWC_Conversion.InitializeConnectionStrings

        ' Source Foxpro database connection strings
        Me.SourceConnectionString = "Provider=vfpoledb.1;Data Source=" & GetConversionSettingFromEnum(ConversionSettingEnum.[FoxPro_Data_Folder_Path]).Value.ToString & ";Collating Sequence=machine;"

        ' Builds a SQL Server connection string with a user ID and password. Example: server SRV1
        ' and catalog Members give Data Source=SRV1;Initial Catalog=Members followed by the user
        ' and password parts.
        Me.DestinationConnectionString = "Data Source=" & GetConversionSettingFromEnum(ConversionSettingEnum.[Destination_Database_ServerName]).Value.ToString & ";" & _
                                         "Initial Catalog=" & GetConversionSettingFromEnum(ConversionSettingEnum.[Destination_Database_Catalog_Name]).Value.ToString & ";" & _
                                         "User ID=" & GetConversionSettingFromEnum(ConversionSettingEnum.[Destination_Database_Username]).Value.ToString & ";" & _
                                         "Password=" & GetConversionSettingFromEnum(ConversionSettingEnum.[Destination_Database_Password]).Value.ToString


        ' The source connection uses the OLE DB provider named in the source connection string,
        ' pointed at the folder of data files chosen in the settings.
        mobj_SourceConnectionObject = New OleDb.OleDbConnection(Me.SourceConnectionString)
        mobj_SourceDataAdapter = New OleDb.OleDbDataAdapter
        mobj_SourceDataAdapter.SelectCommand = New OleDb.OleDbCommand
        mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
        ' CommandTimeout is in seconds, so each query through this adapter may run for up to 360
        ' seconds before it fails.
        mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360


        mobj_DestinationConnectionObject = New SqlClient.SqlConnection(Me.DestinationConnectionString)
        mobj_DestinationDataAdapter = New SqlClient.SqlDataAdapter
        mobj_DestinationDataAdapter.SelectCommand = New SqlClient.SqlCommand
        mobj_DestinationDataAdapter.SelectCommand.Connection = mobj_DestinationConnectionObject
        mobj_DestinationDataAdapter.SelectCommand.CommandTimeout = 360

        ' ConversionGateway does all writes to the destination and also supplies the IFNull,
        ' IsValidDate and CheckDate helpers used while mapping, so no Add step works until this
        ' line has run.
        ConversionGateway = New Belbenix_Conversion(Me.DestinationConnectionString)

    End Sub

    ''' <summary>
    ''' Prepares a run by checking the data folder, rebuilding the connections and seeding the two
    ''' values that AddProfiles and MapAddress depend on. Any exception is rethrown to the caller.
    ''' An invalid folder only adds a message and returns, which leaves mint_ProfileAutoNumber and
    ''' mint_BillAddressTypeID at their earlier values.
    ''' </summary>
    Public Overridable Sub InitializeConversion() Implements IWC_Conversion.InitializeConversion

        Try
            ' check folder for the foxpro files path
            Dim strFoxProFolderPath As String = GetConversionSettingFromEnum(ConversionSettingEnum.[FoxPro_Data_Folder_Path]).Value.ToString
            ' Directory.Exists also returns False for an empty path, so the empty default folder
            ' setting stops the method here.
            If Not System.IO.Directory.Exists(strFoxProFolderPath) Then
                AddMessage("The path " & strFoxProFolderPath & " is invalid.")
                Exit Sub
            End If

            ' initialize connection strings
            InitializeConnectionStrings()

            ' initialize the array list status codes
            Dim objlistStatusCodes As New List(Of WC_StringValue)
            For Each objStatusCode As WC_StringValue In GetConversionSettingFromEnum(ConversionSettingEnum.[Member_Status_Codes_To_Convert]).Values
                objlistStatusCodes.Add(objStatusCode)
            Next
            For Each objStatusCode As WC_StringValue In GetConversionSettingFromEnum(ConversionSettingEnum.[Prospect_Status_Codes_To_Convert]).Values
                objlistStatusCodes.Add(objStatusCode)
            Next
            For Each objStatusCode As WC_StringValue In GetConversionSettingFromEnum(ConversionSettingEnum.[Other_Status_Codes_To_Convert]).Values
                objlistStatusCodes.Add(objStatusCode)
            Next

            ' initialize global autonumber variables
            mint_ProfileAutoNumber = SetAutoNumber()
            ' SetAutoNumber reads the source and GetBillAddressTypeID reads the destination's
            ' AddressType table, so both databases must be reachable by this point.
            mint_BillAddressTypeID = GetBillAddressTypeID()

        Catch ex As Exception
            Throw ex
        End Try


    End Sub

    ''' <summary>
    ''' Reads the member status codes, the cwsc rows with sc_type M, and adds one picklist setting
    ''' per code. The setting name carries the code right after the Status Code prefix, and
    ''' RunConversion parses it back from that position, so the name format has to stay as built
    ''' here. Each setting starts as None, which means the code is not converted until a user picks
    ''' another choice.
    ''' </summary>
    Public Overridable Sub InitializeDynamicSettings() Implements IWC_Conversion.InitializeDynamicSettings

        ' initialize connection strings
        Me.InitializeConnectionStrings()

        ' load the status codes from the source foxpro database
        Dim dt_StatusCodes As New DataTable
        ' Uses its own adapter with a new connection, leaving the shared source adapter untouched.
        Dim da_StatusCodes As OleDb.OleDbDataAdapter = GetSourceDataAdapter()
        da_StatusCodes.SelectCommand.CommandText = "select sc_code, sc_text from cwsc where sc_type = 'M' order by sc_code"
        da_StatusCodes.Fill(dt_StatusCodes)
        da_StatusCodes.Dispose()


        ' loop through the status codes from the source foxpro and dynamically add each status code as a conversion setting
        Dim dr_StatusCode As DataRow = Nothing
        ' Example: a row with sc_code A and sc_text Active produces a setting named Status Code A
        ' - Active whose value is one of Member, Prospect, Other or None.
        For Each dr_StatusCode In dt_StatusCodes.Rows

            ' create a conversion setting for this status code
            Dim objConversionSetting_StatusCode As New WC_ConversionSetting("Status Code " & dr_StatusCode.Item("sc_code").ToString.Trim & " - " & dr_StatusCode.Item("sc_text").ToString.Trim, False, "    How would you like to convert status code " & dr_StatusCode.Item("sc_code").ToString)
            objConversionSetting_StatusCode.DynamicSetting = True
            objConversionSetting_StatusCode.DataType = GetType(String)
            objConversionSetting_StatusCode.Value = "None"

            ' create the picklist values for this status code
            Dim objWCOServableCollection_PickListValues As New WC_ObservableCollection(Of WC_NameValue)
            ' The second value of each pair is what gets stored. RunConversion lowercases it and
            ' compares it with member, prospect, other and none.
            objWCOServableCollection_PickListValues.Add(New WC_NameValue("As a Member", "Member"))
            objWCOServableCollection_PickListValues.Add(New WC_NameValue("As a Prospect", "Prospect"))
            objWCOServableCollection_PickListValues.Add(New WC_NameValue("As Neither a Prospect Nor a Member", "Other"))
            objWCOServableCollection_PickListValues.Add(New WC_NameValue("Do Not Convert", "None"))
            objConversionSetting_StatusCode.ValuesPicklist = objWCOServableCollection_PickListValues

            ' add this conversion setting to the list of conversion settings
            Me.ConversionSettings.Add(objConversionSetting_StatusCode)


        Next

        ' Nothing in this method removes settings added earlier, so calling it a second time adds
        ' a second set of status-code settings.
        Me.DynamicSettingsLoaded = True

    End Sub

    ''' <summary>
    ''' Turns the status-code choices into filter lists and then runs the Add steps in an order that
    ''' later steps rely on. Activity types and revenue items fill the maps and item numbers read by
    ''' billing, events and profile mapping, listing categories come before listings, and everything
    ''' held in memory is uploaded last. Any exception is logged with its full text and the current
    ''' time and is not passed on, so a failed run ends with that message instead of an exception.
    ''' </summary>
    Public Overridable Sub RunConversion() Implements IWC_Conversion.RunConversion
        Try
            AddMessage("Running Conversion " & Name)

            ' loop through each dynamic conversion setting
            For Each objconversionsetting As WC_ConversionSetting In Me.ConversionSettings
                ' Only the settings made by InitializeDynamicSettings carry this prefix, so the
                ' fixed settings are passed over.
                If objconversionsetting.Name.ToLower.StartsWith("status code") Then

                    ' get the status code that follows the "Status Code " text
                    objconversionsetting.Name.Replace("status code", "").Trim()
                    ' Index 12 is the first character after the 12-character prefix Status Code
                    ' followed by a space, and only that one character is taken. Example: Status
                    ' Code A - Active gives A.
                    Dim strStatusCode As String = objconversionsetting.Name.Substring(12, 1)
                    ' Lowercased and trimmed so the comparisons below match the picklist values
                    ' whatever their case.
                    Dim strConversionType As String = objconversionsetting.Value.tolower.trim

                    ' add this status code to the list of status codes to convert
                    If strConversionType <> "none" Then
                        ' The lists are only appended to, so running the conversion twice on the
                        ' same instance repeats codes in them.
                        mobj_ListStatusCodesToConvert.Add(strStatusCode)
                    End If

                    ' determine the type of status code (Member, Prospect or Other) and then add it to the appropriate list
                    If strConversionType = "member" Then
                        mobj_ListMemberStatusCodesToConvert.Add(strStatusCode)
                    End If
                    If strConversionType = "prospect" Then
                        mobj_ListPropsectStatusCodesToConvert.Add(strStatusCode)
                    End If
                    If strConversionType = "other" Then
                        mobj_ListOtherStatusCodesToConvert.Add(strStatusCode)
                    End If
                End If
            Next


            Dim objConversionSetting_ConvertUsers As WC_ConversionSetting = GetConversionSettingFromEnum(ConversionSettingEnum.[Convert_Users])
            Dim blnConvertUsers As Boolean
            ' When the value is not a Boolean the flag stays False and no users are converted.
            If objConversionSetting_ConvertUsers.ValueIsBoolean Then blnConvertUsers = Convert.ToBoolean(objConversionSetting_ConvertUsers.Value)
            If blnConvertUsers Then
                ' AddUsers writes its users to the destination immediately instead of waiting for
                ' PopulateTargetDatabase.
                AddUsers()
            End If

            ' Must come before AddProfiles, which looks up JOIN, DROP and ESTAB in the activity
            ' maps filled here.
            AddMemberActivityType()
            ' Must come before AddBilling, which needs the dues item number, AddEventList, which
            ' needs the events item number, and AddProfiles, whose transaction step matches line
            ' item codes against the revenue items built here.
            AddRevenueItems()
            AddBilling()
            AddEventList()
            ' Categories are written before AddListing writes listings that refer to them by
            ' CategoryID.
            AddListingCategory()
            AddListing()
            ' Builds organizations, their representatives and all of their child rows in memory;
            ' none of it reaches the destination until PopulateTargetDatabase.
            AddProfiles()
            PopulateTargetDatabase()

        Catch ex As Exception
            AddMessage("Error Captured:  " & ex.ToString & " " & Date.Now.ToString.Trim, 0, 0, Date.Now, 0)
        End Try
    End Sub


    ''' <summary>
    ''' Uploads the in-memory tables in a fixed order, affiliations and profiles first and their
    ''' dependent records after, and reports progress after each table as the running row count
    ''' against the grand total. The overwrite setting goes to every upload except ProfileAddress,
    ''' ProfilePhone and AffPro, which always get False. An exception from any upload ends the
    ''' method and is caught by RunConversion.
    ''' </summary>
    Public Overridable Sub PopulateTargetDatabase()

        ' find out if we are to clear the target database
        Dim objConversionSetting_OverwriteExistingData As WC_ConversionSetting = GetConversionSettingFromEnum(ConversionSettingEnum.[Overwrite_Existing_Data])
        Dim blnOverwriteExistingData As Boolean
        If objConversionSetting_OverwriteExistingData.ValueIsBoolean Then blnOverwriteExistingData = Convert.ToBoolean(objConversionSetting_OverwriteExistingData.Value)

        ' The grand total is the sum of every table's row count. Example: 10 affiliations, 200
        ' profiles and 50 notes add 260, and intCount rises by each table's count once that table
        ' has been uploaded.
        Dim intTotal As Integer = 0 ' total number of rows to process
        intTotal += mobj_DestTable_Affiliation.Rows.Count
        intTotal += mobj_DestTable_Profile.Rows.Count
        intTotal += mobj_DestTable_MemberType.Count
        intTotal += mobj_DestTable_ProfileRelations.Count
        intTotal += mobj_DestTable_ProfileNotes.Count
        intTotal += mobj_DestTable_Member.Count
        intTotal += mobj_DestTable_Billing.Count
        intTotal += mobj_DestTable_MemberActivity.Count
        intTotal += mobj_DestTable_ProfileAddress.Count
        intTotal += mobj_DestTable_ProfilePhone.Count
        intTotal += mobj_DestTable_Committee.Count
        intTotal += mobj_DestTable_CommitteeMember.Count
        intTotal += mobj_DestTable_AffPro.Count
        intTotal += mobj_DestTable_EventSignUps.Count
        intTotal += mobj_DestTable_EventAttendees.Count
        intTotal += mobj_DestTable_InvoiceLineItem.Count
        intTotal += mobj_DestTable_Invoice.Count
        intTotal += mobj_DestTable_InvoicePayments.Count
        intTotal += mobj_DestTable_PaymentHeader.Count
        intTotal += mobj_DestTable_Adjustments.Count
        Dim intCount As Integer = 0 ' count of total rows processed 
        Dim dte_startdatetime As Date = Date.Now

        AddMessage("Populating target database. This may take some time", intTotal, intCount, dte_startdatetime, 90)

        ' AffPro rows are cleared whatever the overwrite setting says; the AffPro upload further
        ' down is called with overwrite False.
        ConversionGateway.ClearAllAffProRecords(Nothing)

        AddMessage("Uploading Affiliations : " & mobj_DestTable_Affiliation.Count.ToString, intTotal, intCount, dte_startdatetime, 90)
        ' Affiliations are uploaded before the profiles and before the AffPro rows that use their
        ' codes.
        ConversionGateway.PopulateAffiliationTable(Me.mobj_DestTable_Affiliation, blnOverwriteExistingData, False, Nothing)
        intCount += mobj_DestTable_Affiliation.Count

        AddMessage("Uploading Profiles : " & mobj_DestTable_Profile.Count.ToString, intTotal, intCount, dte_startdatetime, 90)         '  this upload order shouldn't be changed, profiles must exist before their related records
        ConversionGateway.PopulateProfileTable(Me.mobj_DestTable_Profile, blnOverwriteExistingData, True, Nothing)
        intCount += mobj_DestTable_Profile.Count

        AddMessage("Uploading MemberTypes : " & mobj_DestTable_MemberType.Count.ToString, intTotal, intCount, dte_startdatetime, 90)
        ConversionGateway.PopulateMemberTypeTable(Me.mobj_DestTable_MemberType, blnOverwriteExistingData, False, Nothing)
        intCount += mobj_DestTable_MemberType.Count

        AddMessage("Uploading ProfileRelations : " & mobj_DestTable_ProfileRelations.Count.ToString, intTotal, intCount, dte_startdatetime, 90)
        ConversionGateway.PopulateProfileRelations(Me.mobj_DestTable_ProfileRelations, blnOverwriteExistingData, False, Nothing)
        intCount += mobj_DestTable_ProfileRelations.Count

        AddMessage("Uploading ProfileNotes : " & mobj_DestTable_ProfileNotes.Count.ToString, intTotal, intCount, dte_startdatetime, 90)
        ConversionGateway.PopulateProfileNotesTable(Me.mobj_DestTable_ProfileNotes, blnOverwriteExistingData, False, Nothing)
        intCount += mobj_DestTable_ProfileNotes.Count

        AddMessage("Uploading Member : " & mobj_DestTable_Member.Count.ToString, intTotal, intCount, dte_startdatetime, 90)
        ConversionGateway.PopulateMemberTable(Me.mobj_DestTable_Member, blnOverwriteExistingData, False, Nothing)
        intCount += mobj_DestTable_Member.Count

        AddMessage("Uploading Billing : " & mobj_DestTable_Billing.Count.ToString, intTotal, intCount, dte_startdatetime, 90)
        ConversionGateway.PopulateBillingTable(Me.mobj_DestTable_Billing, blnOverwriteExistingData, False, Nothing)
        intCount += mobj_DestTable_Billing.Count

        AddMessage("Uploading MemberActivity : " & mobj_DestTable_MemberActivity.Count.ToString, intTotal, intCount, dte_startdatetime, 90)
        ConversionGateway.PopulateMemberActivityTable(Me.mobj_DestTable_MemberActivity, blnOverwriteExistingData, False, Nothing)
        intCount += mobj_DestTable_MemberActivity.Count

        AddMessage("Uploading ProfileAddress : " & mobj_DestTable_ProfileAddress.Count.ToString, intTotal, intCount, dte_startdatetime, 90)
        ConversionGateway.PopulateProfileAddressTable(Me.mobj_DestTable_ProfileAddress, False, False, Nothing)
        intCount += mobj_DestTable_ProfileAddress.Count

        AddMessage("Uploading ProfilePhone : " & mobj_DestTable_ProfilePhone.Count.ToString, intTotal, intCount, dte_startdatetime, 90)
        ConversionGateway.PopulateProfilePhoneTable(Me.mobj_DestTable_ProfilePhone, False, False, Nothing)
        intCount += mobj_DestTable_ProfilePhone.Count

        AddMessage("Uploading Committee : " & mobj_DestTable_Committee.Count.ToString, intTotal, intCount, dte_startdatetime, 90)
        ConversionGateway.PopulateCommitteeTable(Me.mobj_DestTable_Committee, blnOverwriteExistingData, True, Nothing)
        intCount += mobj_DestTable_Committee.Count

        AddMessage("Uploading CommitteeMember : " & mobj_DestTable_CommitteeMember.Count.ToString, intTotal, intCount, dte_startdatetime, 90)
        ConversionGateway.PopulateCommitteeMemberTable(Me.mobj_DestTable_CommitteeMember, blnOverwriteExistingData, False, Nothing)
        intCount += mobj_DestTable_CommitteeMember.Count

        AddMessage("Uploading AffPro : " & mobj_DestTable_AffPro.Count.ToString, intTotal, intCount, dte_startdatetime, 90)
        ConversionGateway.PopulateAffProTable(Me.mobj_DestTable_AffPro, False, False, Nothing)
        intCount += mobj_DestTable_AffPro.Count

        AddMessage("Uploading EventSignUps : " & mobj_DestTable_EventSignUps.Count.ToString, intTotal, intCount, dte_startdatetime, 90)
        ConversionGateway.PopulateEventSignUpsTable(Me.mobj_DestTable_EventSignUps, blnOverwriteExistingData, True, Nothing)
        intCount += mobj_DestTable_EventSignUps.Count

        AddMessage("Uploading Event Attendees : " & Me.mobj_DestTable_EventAttendees.Count.ToString, intTotal, intCount, dte_startdatetime, 90)
        ConversionGateway.PopulateEventAttendeesTable(Me.mobj_DestTable_EventAttendees, blnOverwriteExistingData, False, Nothing)
        intCount += mobj_DestTable_EventAttendees.Count

        ' Invoices are uploaded before their line items, payments, payment headers and
        ' adjustments, which carry the invoice number and line item ID.
        AddMessage("Uploading Invoice : " & mobj_DestTable_Invoice.Count.ToString, intTotal, intCount, dte_startdatetime, 90)
        ConversionGateway.PopulateInvoiceTable(Me.mobj_DestTable_Invoice, blnOverwriteExistingData, True, Nothing)
        intCount += mobj_DestTable_Invoice.Count

        AddMessage("Uploading InvoiceLineItem : " & mobj_DestTable_InvoiceLineItem.Count.ToString, intTotal, intCount, dte_startdatetime, 90)
        ConversionGateway.PopulateInvoiceLineItemTable(Me.mobj_DestTable_InvoiceLineItem, blnOverwriteExistingData, True, Nothing)
        intCount += mobj_DestTable_InvoiceLineItem.Count

        AddMessage("Uploading InvoicePayments : " & mobj_DestTable_InvoicePayments.Count.ToString, intTotal, intCount, dte_startdatetime, 90)
        ConversionGateway.PopulateInvoicePaymentsTable(Me.mobj_DestTable_InvoicePayments, blnOverwriteExistingData, True, Nothing)
        intCount += mobj_DestTable_InvoicePayments.Count

        AddMessage("Uploading PaymentHeader : " & mobj_DestTable_PaymentHeader.Count.ToString, intTotal, intCount, dte_startdatetime, 90)
        ConversionGateway.PopulatePaymentHeaderTable(Me.mobj_DestTable_PaymentHeader, blnOverwriteExistingData, True, Nothing)
        intCount += mobj_DestTable_PaymentHeader.Count

        AddMessage("Uploading Adjustments : " & mobj_DestTable_Adjustments.Count.ToString, intTotal, intCount, dte_startdatetime, 90)
        ConversionGateway.PopulateAdjustmentsTable(Me.mobj_DestTable_Adjustments, blnOverwriteExistingData, True, Nothing)
        intCount += mobj_DestTable_Adjustments.Count

        Message.AddMessage("Conversion Completed:  " & Date.Now.ToString.Trim)
    End Sub


    ''' <summary>
    ''' Reads the source organizations whose status is in the convert list, or only the test IDs
    ''' when TestMode is on, maps each one to a profile, then reads its representatives and maps
    ''' each to an individual profile with its events, committees and group affiliations.
    ''' Organizations keep their memid as profile ID, while representatives get numbers from
    ''' mint_ProfileAutoNumber. Every row is added to the in-memory tables, with each profile added
    ''' before the rows that refer to it.
    ''' </summary>
    Public Overridable Sub AddProfiles()

        ' retrieve the member records with the status codes to convert from the source database
        Dim strSourceSQLString As String = ""
        If TestMode = True Then
            ' The join with cwsc supplies sc_text, the status description used as customer status
            ' and member type. A member whose status has no M-type cwsc entry drops out of the
            ' join.
            strSourceSQLString = "select m.*, sc.sc_text from cwmems m, cwsc sc WHERE sc_code = status and sc_type = 'M' AND memid in(" & Me.TestModeIDs_CommaSeperatedStrings & ") and status in (" & BelreNo.WC_ListHelper.ConvertListToCommaSeperatedString(mobj_ListStatusCodesToConvert, True) & ") order by memid"
        Else
            ' memid > 0 removes rows without a usable member ID, and ordering by memid processes
            ' organizations in ID order.
            strSourceSQLString = "select m.*, sc.sc_text from cwmems m, cwsc sc WHERE sc_code = status and sc_type = 'M' AND memid > 0 and status in (" & BelreNo.WC_ListHelper.ConvertListToCommaSeperatedString(mobj_ListStatusCodesToConvert, True) & ") order by memid"
        End If
        ' The same adapter is reused below for the per-organization and per-representative
        ' queries, with its command text and parameters changed each time.
        Dim da_SourceAddress As OleDb.OleDbDataAdapter = GetSourceDataAdapter()
        da_SourceAddress.SelectCommand.CommandText = strSourceSQLString
        da_SourceAddress.Fill(mobj_SourceTable_Profile)
        Dim i1 As Integer = mobj_SourceTable_Profile.Rows.Count
        AddMessage("  Source CWMEMS count:  " & i1)

        Dim intTotal As Integer = mobj_SourceTable_Profile.Rows.Count
        Dim intCount As Integer = 0
        Dim DStartDt As Date = Date.Now
        Dim memberIDList As New List(Of Integer)

        Dim profileAutoNumber As Integer
        For Each dr As DataRow In mobj_SourceTable_Profile.Rows
            profileAutoNumber = 0
            ' CInt needs memid to be numeric. A row with memid 0 or less is counted in intCount
            ' but produces no profile.
            profileAutoNumber = CInt(dr.Item("memid"))

            If profileAutoNumber > 0 Then

                Dim drNewProfile As dsProfile.ProfileRow = mobj_DestTable_Profile.NewProfileRow

                AddMessage("ORG " & profileAutoNumber & " " & dr.Item("company"))
                ' Organization profile: MapProfileDataRow also adds its notes, member type, member
                ' row, activities and transactions.
                drNewProfile = MapProfileDataRow(profileAutoNumber, dr, drNewProfile, True, intTotal, intCount, 40, DStartDt, Nothing)
                mobj_DestTable_Profile.Rows.Add(drNewProfile)


                ' now grab the individuals associated to this organization
                Dim dt_sourcetable_individual As New DataTable
                Dim iStartingRepID As Integer = 0
                ' OLE DB binds ? markers by position, so the parameter name is ignored. Clear is
                ' needed because the same command carried another parameter on the previous pass,
                ' and a leftover one would shift the values.
                da_SourceAddress.SelectCommand.CommandText = "select * from cwreps where r_memid = ? order by repid"
                da_SourceAddress.SelectCommand.Parameters.Clear()
                da_SourceAddress.SelectCommand.Parameters.AddWithValue("r_memid", dr.Item("memid"))
                da_SourceAddress.Fill(dt_sourcetable_individual)
                For Each dr_SourceIndiv As DataRow In dt_sourcetable_individual.Rows
                    ' Takes the next free individual ID. Example: with the counter at 500 the next
                    ' representative gets 501, and 501 is skipped if it is already in
                    ' memberIDList.
                    Me.mint_ProfileAutoNumber += 1
                    Do While memberIDList.Contains(Me.mint_ProfileAutoNumber)
                        Me.mint_ProfileAutoNumber += 1
                    Loop
                    ' mint_RepID is set before the representative is mapped, because the event,
                    ' committee, affiliation and profile helpers called below all read it.
                    Me.mint_RepID = Me.mint_ProfileAutoNumber
                    ' The ID is recorded and used up even when the representative is skipped
                    ' below, so skipped representatives leave gaps in the individual IDs.
                    memberIDList.Add(Me.mint_RepID)

                    ' A representative is converted only if its trimmed repid has not been
                    ' converted yet and its ID differs from the previous representative's ID kept
                    ' in iStartingRepID. Event history comes first and receives the organization
                    ' ID, which becomes the profile on the sign-ups.
                    If Me.marl_INDID.Contains(dr_SourceIndiv.Item("repid").ToString.Trim) = False And iStartingRepID <> Me.mint_RepID Then
                        ' rep information here
                        AddEventHistory(dr_SourceIndiv, profileAutoNumber)

                        ' create affpro, company committee is in
                        Dim dt_committee As New DataTable
                        ' Group memberships of the representative, ordered by group name so that
                        ' repeated names sit next to each other and can be skipped by comparing
                        ' with the previous name.
                        da_SourceAddress.SelectCommand.CommandText = "select * from cwgm, cwgd where g_pk = gd_g_pk and gd_repid = ? order by g_name"
                        da_SourceAddress.SelectCommand.Parameters.Clear()
                        da_SourceAddress.SelectCommand.Parameters.AddWithValue("gd_repid", dr_SourceIndiv.Item("repid"))
                        da_SourceAddress.Fill(dt_committee)
                        Dim strPreviousGName As String = ""
                        For Each dr_Committee As DataRow In dt_committee.Rows
                            ' Example: rows for Golf, Golf and Finance Committee give one Golf
                            ' affiliation and one committee, because a repeated name is processed
                            ' only once.
                            If dr_Committee.Item("g_name").ToString.Trim <> strPreviousGName Then
                                ' Names containing COMMITTEE or BOARD OF, in any letter case,
                                ' become committees with the representative as member. Every other
                                ' group name becomes an affiliation code on the representative
                                ' through MapAffPro.
                                If dr_Committee.Item("g_name").ToString.Trim.ToUpper.IndexOf("COMMITTEE") >= 0 Or dr_Committee.Item("g_name").ToString.Trim.ToUpper.IndexOf("BOARD OF") >= 0 Then
                                    AddCommittee(dr_Committee)
                                    AddCommitteeMember(dr_Committee, profileAutoNumber)
                                Else
                                    MapAffPro(Me.mint_RepID, dr_Committee.Item("g_name").ToString.Trim, 0)
                                End If
                                strPreviousGName = dr_Committee.Item("g_name").ToString.Trim
                            End If
                        Next

                        ' ****************************MAP PROFILES TO TARGET DATABASE******************************
                        drNewProfile = mobj_DestTable_Profile.NewProfileRow
                        ' Individual profile: the organization row is passed as well, supplying
                        ' the fallback address and phone and the billing-rep and main-contact
                        ' checks. The organization ID is used for the relations and the billing
                        ' address.
                        drNewProfile = MapProfileDataRow(profileAutoNumber, dr, drNewProfile, False, intTotal, intCount, 40, DStartDt, dr_SourceIndiv)
                        mobj_DestTable_Profile.Rows.Add(drNewProfile) ' add the profile here so we have the profiles inserted before the child records
                        '***********************************************************************************

                        marl_INDID.Add(dr_SourceIndiv.Item("repid").ToString.Trim)
                        ' Remembers this representative's ID for the check at the top of the next
                        ' pass.
                        iStartingRepID = Me.mint_RepID
                    End If
                Next
            End If
            ' Counts source organization rows processed, including those skipped because memid is
            ' not positive.
            intCount += 1
        Next

        da_SourceAddress.Dispose()

    End Sub

    ''' <summary>
    ''' Fills DestRow for an organization (blnOrganization True, read from SourceRow) or for one of
    ''' its representatives (False, read from IndivSourceRow, with SourceRow as the organization).
    ''' It also adds the side rows each case needs: member types, notes, member row, activities and
    ''' transactions for organizations; billing-rep affiliation, billing addresses and notes for
    ''' individuals; and a pair of employer and employee relations for every individual. Errors are
    ''' rethrown as a new exception holding the base exception's text.
    ''' </summary>
    Public Overridable Function MapProfileDataRow(ByVal intOrgProfileID As Integer, ByVal SourceRow As DataRow, ByVal DestRow As dsProfile.ProfileRow, ByVal blnOrganization As Boolean, ByVal iTotal As Integer, ByVal iCount As Integer, ByVal iTotalProgress As Integer, ByVal dte_ConvStartDate As Date, Optional ByVal IndivSourceRow As DataRow = Nothing) As dsProfile.ProfileRow

        Try
            DestRow.OrgInd = blnOrganization

            If DestRow.OrgInd = True Then
                DestRow.ProfileId = intOrgProfileID
                ' UC1 and UC2 keep the source status code and memid. The Member and Prospect flags
                ' that follow are set only when the status is in the member or prospect list
                ' chosen in the settings.
                DestRow.UC1 = SourceRow.Item("status")
                DestRow.UC2 = SourceRow.Item("memid")

                ' set profile to member status
                If mobj_ListMemberStatusCodesToConvert.Contains(SourceRow.Item("status")) Then DestRow.Member = True

                ' set profile to prospect status
                If mobj_ListPropsectStatusCodesToConvert.Contains(SourceRow.Item("status")) Then DestRow.Prospect = True

                ' set profile status here
                DestRow.CustStatus = SourceRow.Item("sc_text").ToString.Trim

                ' Member types are keyed on the trimmed, uppercased status text, so Active and
                ' ACTIVE share one member type, which is named with the spelling seen first.
                If marl_MemberType.Contains(SourceRow.Item("sc_text").ToString.Trim.ToUpper) = False Then
                    marl_MemberType.Add(SourceRow.Item("sc_text").ToString.Trim.ToUpper)
                    ' each unique status text is added as a member type

                    Dim drMemberType As dsMemberType.MemberTypeRow
                    drMemberType = mobj_DestTable_MemberType.NewMemberTypeRow
                    drMemberType.MemberType = SourceRow.Item("sc_text").ToString.Trim
                    drMemberType.MemberTypeDescr = drMemberType.MemberType
                    drMemberType.DateChanged = System.DateTime.Now
                    drMemberType.DateCreated = System.DateTime.Now
                    mobj_DestTable_MemberType.Rows.Add(drMemberType)
                End If

                ' An empty company name falls back to sortname for OrgName, and ReportName copies
                ' OrgName.
                If SourceRow.Item("company").ToString.Trim <> "" Then
                    DestRow.OrgName = SourceRow.Item("company").ToString.Trim
                Else
                    DestRow.OrgName = SourceRow.Item("sortname").ToString.Trim
                End If
                DestRow.ReportName = DestRow.OrgName
                ' ASF takes sortname whether or not a company name exists.
                DestRow.ASF = SourceRow.Item("sortname").ToString.Trim

                ' CInt on the trimmed text requires fulltime and parttime to hold numbers;
                ' anything else throws, and the catch at the end rethrows it.
                DestRow.EmployeesFT = CInt(SourceRow.Item("fulltime").ToString.Trim)
                DestRow.EmployeesPT = CInt(SourceRow.Item("parttime").ToString.Trim)

                DestRow.SoldBy = 0
                DestRow.AssignedTo = 0
                DestRow.Address1 = SourceRow.Item("address").ToString.Trim
                DestRow.Address2 = SourceRow.Item("address2").ToString.Trim
                DestRow.City = SourceRow.Item("city").ToString.Trim
                DestRow.State = SourceRow.Item("state").ToString.Trim
                DestRow.Country = ConversionGateway.IFNull(SourceRow.Item("countrycode"), "").ToString.Trim
                DestRow.County = ""

                ' Splits the zip: at least 5 characters give Zip as the first five, and text
                ' longer than 6 gives ZipExt from index 6, which skips the separator at index 5.
                ' Example: 12345-6789 gives 12345 and 6789, 123456 gives 12345 and an empty
                ' extension, and 1234 leaves both empty.
                If Len(SourceRow.Item("zip").ToString.Trim) >= 5 Then
                    DestRow.Zip = SourceRow.Item("zip").ToString.Trim.Substring(0, 5)
                    If Len(SourceRow.Item("zip").ToString.Trim) > 6 Then
                        DestRow.ZipExt = SourceRow.Item("zip").ToString.Trim.Substring(6)
                    Else
                        DestRow.ZipExt = ""
                    End If
                Else
                    DestRow.Zip = ""
                    DestRow.ZipExt = ""
                End If

                ' Phone, second phone and fax are normalized by FormatPhone; the second phone goes
                ' to HomePhone, and Ext keeps extn as stored.
                DestRow.WorkPhone = FormatPhone(ConversionGateway.IFNull(SourceRow.Item("phone"), "").ToString.Trim)
                DestRow.HomePhone = FormatPhone(ConversionGateway.IFNull(SourceRow.Item("phone2"), "").ToString.Trim)
                DestRow.Ext = ConversionGateway.IFNull(SourceRow.Item("extn").ToString.Trim, "")
                DestRow.Fax = FormatPhone(ConversionGateway.IFNull(SourceRow.Item("fax"), "").ToString.Trim)

                ' website fields
                If ConversionGateway.IFNull(SourceRow.Item("website"), "").ToString.Trim <> "" Then
                    ' Website comes from website, or from website2 when website is empty, cut to
                    ' the column's MaxLength so the typed row accepts it.
                    DestRow.Website = Microsoft.VisualBasic.Left(SourceRow.Item("website").ToString.Trim, mobj_DestTable_Profile.WebsiteColumn.MaxLength)
                Else
                    DestRow.Website = Microsoft.VisualBasic.Left(ConversionGateway.IFNull(SourceRow.Item("website2"), "").ToString.Trim, mobj_DestTable_Profile.WebsiteColumn.MaxLength)
                End If
                DestRow.Email = Microsoft.VisualBasic.Left(ConversionGateway.IFNull(SourceRow.Item("webemail"), "").ToString.Trim, mobj_DestTable_Profile.EmailColumn.MaxLength)

                ' profile note field
                Dim strNotes As String = ""
                ' Notes and memos are joined with a line break into one ProfileNotes row, and no
                ' row is added when both are empty. Example: notes Pays late and memos Call first
                ' give those two texts on separate lines.
                If SourceRow.Item("notes").ToString.Trim <> "" Then strNotes = SourceRow.Item("notes").ToString.Trim
                If SourceRow.Item("memos").ToString.Trim <> "" Then
                    If strNotes <> "" Then
                        strNotes = strNotes & vbNewLine & SourceRow.Item("memos").ToString.Trim
                    Else
                        strNotes = SourceRow.Item("memos").ToString.Trim
                    End If
                End If
                If strNotes <> "" Then
                    Dim dr_profilenote As dsProfileNotes.ProfileNotesRow = mobj_DestTable_ProfileNotes.NewProfileNotesRow
                    dr_profilenote.ProfileID = DestRow.ProfileId
                    dr_profilenote.Notes = strNotes
                    mobj_DestTable_ProfileNotes.Rows.Add(dr_profilenote)
                End If

                ' * * * *  Member Activity * * * * 
                ' CWMEMS.joindate is converted to a join activity and sets the member since date

                If ConversionGateway.IsValidDate(SourceRow.Item("joindate")) = True Then
                    ' A valid join date after 1900 gives a JOIN activity and, for members, a
                    ' Member row with that date. A missing, invalid or earlier date still gives
                    ' members a Member row dated at the start of 1900, but no JOIN activity.
                    If SourceRow.Item("joindate") > CDate("01/01/1900") Then
                        AddMemberActivity(DestRow.ProfileId, mhst_ActivityType.Item("JOIN"), CDate(SourceRow.Item("joindate")), mhst_ActivityTypeID.Item("JOIN"), "")

                        If DestRow.Member = True Then
                            AddMember(DestRow.ProfileId, CDate(SourceRow.Item("joindate")))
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

                ' add invoices, payments and adjustments
                ' cwar/cwod > tg_invoice/tg_invoicelineitem/tg_invoicepayments
                AddTransactions(SourceRow)


                ' termination activity 
                ' CWMEMS.dropdate is converted to a drop activity based on CWMEMS.dropcode
                If ConversionGateway.IsValidDate(SourceRow.Item("dropdate")) = True Then
                    ' A drop date after 1900 gives a drop activity. Drop codes are looked up as
                    ' DROP followed by the uppercased code, the same keys AddMemberActivityType
                    ' builds, and an empty code uses DROP - MISC. Example: dropcode r gives the
                    ' key DROPR. dropreason becomes the activity description.
                    If SourceRow.Item("dropdate") > CDate("01/01/1900") Then
                        Dim strActivityType As String = ""
                        If ConversionGateway.IFNull(SourceRow.Item("dropcode"), "").ToString.Trim.ToUpper = "" Then
                            strActivityType = "DROP" & " - " & "MISC"
                        Else
                            strActivityType = "DROP" & SourceRow.Item("dropcode").ToString.Trim.ToUpper
                        End If
                        AddMemberActivity(DestRow.ProfileId, mhst_ActivityType.Item(strActivityType), CDate(SourceRow.Item("dropdate")), mhst_ActivityTypeID.Item(strActivityType), SourceRow.Item("dropreason").ToString.Trim)
                    End If
                End If

                ' "established" activity to indicate when the company was established
                If ConversionGateway.IsValidDate(SourceRow.Item("establishd")) = True Then
                    ' Established dates past the start of 1901 give an ESTAB activity described as
                    ' Company Began Operations.
                    If SourceRow.Item("establishd") > "1/1/1901" Then
                        AddMemberActivity(DestRow.ProfileId, mhst_ActivityType.Item("ESTAB"), CDate(SourceRow.Item("establishd")), mhst_ActivityTypeID.Item("ESTAB"), "Company Began Operations")
                    End If
                End If
            Else
                ' * * * * * * * * * * *  ADD INDIVIDUAL SOURCE INFORMATION * * * * * * * * * * 
                DestRow.ProfileId = mint_RepID
                ' The individual's ProfileId comes from mint_RepID, which AddProfiles sets just
                ' before this call; UC1 keeps the source repid.
                DestRow.UC1 = IndivSourceRow.Item("repid").ToString.Trim
                DestRow.FirstName = ConversionGateway.IFNull(IndivSourceRow.Item("firstname"), "").ToString.Trim
                DestRow.LastName = ConversionGateway.IFNull(IndivSourceRow.Item("lastname"), "").ToString.Trim
                ' ASF is built as last name, comma, first name, for example Smith, Ann.
                DestRow.ASF = IndivSourceRow.Item("lastname").ToString.Trim & ", " & IndivSourceRow.Item("firstname").ToString.Trim

                ' convert no email and no fax fields
                DestRow.NoEmail = CBool(ConversionGateway.IFNull(IndivSourceRow.Item("noemail"), "").ToString.Trim)
                ' CBool accepts text such as True, False or a number; any other text throws and is
                ' rethrown as a new exception.
                DestRow.NoFax = CBool(IndivSourceRow.Item("nofax").ToString.Trim)

                ' map cell phone field - FOXPRO repcell to SQL cellphone
                DestRow.CellPhone = IndivSourceRow.Item("repcell").ToString.Trim

                DestRow.Fax = FormatPhone(ConversionGateway.IFNull(IndivSourceRow.Item("repfax"), "").ToString.Trim)

                ' The representative's own phone and extension are used when a phone is present.
                ' Otherwise the organization's phone is used and Ext is left unset.
                If ConversionGateway.IFNull(IndivSourceRow.Item("repphone"), "").ToString.Trim <> "" Then
                    DestRow.WorkPhone = FormatPhone(IndivSourceRow.Item("repphone").ToString.Trim)
                    DestRow.Ext = ConversionGateway.IFNull(IndivSourceRow.Item("repextn"), "").ToString.Trim
                Else
                    DestRow.WorkPhone = FormatPhone(ConversionGateway.IFNull(SourceRow.Item("phone"), "").ToString.Trim)
                End If
                ' Prefix takes at most the first 20 characters of title, while Title takes
                ' position.
                DestRow.Prefix = Microsoft.VisualBasic.Left(CStr(ConversionGateway.IFNull(IndivSourceRow.Item("title"), "")), 20).ToString.Trim
                DestRow.Title = ConversionGateway.IFNull(IndivSourceRow.Item("position"), "").ToString.Trim

                DestRow.Email = Microsoft.VisualBasic.Left(ConversionGateway.IFNull(IndivSourceRow.Item("email"), "").ToString.Trim, mobj_DestTable_Profile.EmailColumn.MaxLength)

                ' A representative with any r_address text uses its own address fields. Otherwise
                ' every address field is copied from the organization, and Country and County are
                ' only set in that fallback branch.
                If IndivSourceRow.Item("r_address").ToString.Trim <> "" Then
                    ' use the rep's own address
                    DestRow.Address1 = ConversionGateway.IFNull(IndivSourceRow.Item("r_address"), "").ToString.Trim
                    DestRow.Address2 = ConversionGateway.IFNull(IndivSourceRow.Item("r_address2"), "").ToString.Trim
                    DestRow.City = ConversionGateway.IFNull(IndivSourceRow.Item("r_city"), "").ToString.Trim
                    DestRow.State = ConversionGateway.IFNull(IndivSourceRow.Item("r_state"), "").ToString.Trim
                    If Len(IndivSourceRow.Item("r_Zip").ToString.Trim) >= 5 Then
                        DestRow.Zip = IndivSourceRow.Item("r_Zip").ToString.Trim.Substring(0, 5)
                        If Len(IndivSourceRow.Item("r_Zip").ToString.Trim) > 6 Then
                            DestRow.ZipExt = IndivSourceRow.Item("r_Zip").ToString.Trim.Substring(6)
                        Else
                            DestRow.ZipExt = ""
                        End If
                    Else
                        DestRow.Zip = ""
                        DestRow.ZipExt = ""
                    End If

                Else
                    ' the rep has no address of its own, so use the organization's address
                    DestRow.Address1 = ConversionGateway.IFNull(SourceRow.Item("address"), "").ToString.Trim
                    DestRow.Address2 = ConversionGateway.IFNull(SourceRow.Item("address2"), "").ToString.Trim
                    DestRow.City = ConversionGateway.IFNull(SourceRow.Item("city"), "").ToString.Trim
                    DestRow.State = ConversionGateway.IFNull(SourceRow.Item("state"), "").ToString.Trim
                    DestRow.Country = ConversionGateway.IFNull(SourceRow.Item("countrycode"), "").ToString.Trim
                    DestRow.County = ""
                    If Len(SourceRow.Item("zip").ToString.Trim) >= 5 Then
                        DestRow.Zip = SourceRow.Item("zip").ToString.Trim.Substring(0, 5)
                        If Len(SourceRow.Item("zip").ToString.Trim) > 6 Then
                            DestRow.ZipExt = SourceRow.Item("zip").ToString.Trim.Substring(6)
                        Else
                            DestRow.ZipExt = ""
                        End If
                    Else
                        DestRow.Zip = ""
                        DestRow.ZipExt = ""
                    End If

                End If


                ' the rep whose repid matches CWMEMS.bill_repid is marked as the billing rep
                If IndivSourceRow.Item("repid") = SourceRow.Item("bill_repid") Then
                    ' The billing representative, the one whose repid equals the organization's
                    ' bill_repid, gets the Billing Rep affiliation. If it has its own address,
                    ' that address is added as a billing address to both the representative and
                    ' the organization.
                    MapAffPro(DestRow.ProfileId, "Billing Rep", 0)

                    If ConversionGateway.IFNull(IndivSourceRow.Item("r_address"), "").ToString.Trim <> "" Then
                        ' add the rep billing address to both the rep and the organization
                        MapAddress("Rep Billing", DestRow.ProfileId, IndivSourceRow)
                        MapAddress("Rep Billing", intOrgProfileID, IndivSourceRow)
                    End If
                End If

                ' cwreps.rnotes mapped to profilenotes.notes 
                If IndivSourceRow.Item("rnotes").ToString.Trim <> "" Then
                    ' Representative notes become a separate ProfileNotes row under the
                    ' representative's ID.
                    Dim drProfilenote As dsProfileNotes.ProfileNotesRow
                    drProfilenote = mobj_DestTable_ProfileNotes.NewProfileNotesRow
                    drProfilenote.ProfileID = mint_RepID
                    drProfilenote.Notes = IndivSourceRow.Item("rnotes").ToString.Trim
                    mobj_DestTable_ProfileNotes.Rows.Add(drProfilenote)
                End If
            End If

            ' Organizations and individuals alike get Work as their default phone.
            DestRow.PhoneDefault = "Work" ' no default phone in source

            DestRow.DateCreated = Date.Now
            DestRow.DateChanged = Date.Now

            ' map relationship
            If DestRow.OrgInd = False And Not IndivSourceRow Is Nothing Then
                ' Two rows are written per representative: the organization as employer of the
                ' representative, and the inverse with the representative as employee of the
                ' organization. Type IDs 1 and 2 and their names swap places between the two rows.
                Dim drProfileRelation As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
                Dim drProfileRelationInverse As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow

                ' org is the employer of the indiv
                drProfileRelation.ProfileID = intOrgProfileID
                drProfileRelation.RelProfileID = mint_RepID
                drProfileRelation.RelationTypeID = 1              ' 1 = employer
                drProfileRelation.RelationType = "Employer"
                drProfileRelation.InvRelationType = "Employee"    ' defined in the ProfileRelationTypes.xml
                drProfileRelation.InvRelationTypeID = 2           ' 2 = Employee
                drProfileRelation.ReceivesCommunication = True
                ' Reads the Title value that was filled from position above.
                drProfileRelation.Title = DestRow("title").ToString.Trim
                drProfileRelation.DateCreated = DateTime.Now
                drProfileRelation.DateChanged = DateTime.Now
                ' The representative whose repid equals main_repid is marked as main contact, and
                ' only on the employer row.
                If IndivSourceRow.Item("repid") = SourceRow.Item("main_repid") Then
                    drProfileRelation.MainContact = True
                    drProfileRelation.ReceivesCommunication = True
                Else
                    drProfileRelation.MainContact = False
                End If
                mobj_DestTable_ProfileRelations.Rows.Add(drProfileRelation)

                ' indiv is an employee of the org
                drProfileRelationInverse.ProfileID = drProfileRelation.RelProfileID
                ' The inverse row takes the first row's IDs and types crosswise.
                drProfileRelationInverse.RelProfileID = drProfileRelation.ProfileID
                drProfileRelationInverse.RelationTypeID = drProfileRelation.InvRelationTypeID
                drProfileRelationInverse.InvRelationTypeID = drProfileRelation.RelationTypeID
                drProfileRelationInverse.RelationType = drProfileRelation.InvRelationType
                drProfileRelationInverse.InvRelationType = drProfileRelation.RelationType
                drProfileRelationInverse.DateCreated = DateTime.Now
                drProfileRelationInverse.DateChanged = DateTime.Now
                mobj_DestTable_ProfileRelations.Rows.Add(drProfileRelationInverse)
            End If

            Return DestRow
        Catch ex As Exception
            ' ToString of the base exception includes its type and stack trace, so the new message
            ' keeps the full detail of the root cause.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Creates one dues billing row for every source member with dues above 0, whatever its status;
    ''' the status only decides Inactive. The item is the dues item found by AddRevenueItems, so
    ''' that step must run first. Rows stay in memory until PopulateTargetDatabase.
    ''' </summary>
    Public Overridable Sub AddBilling()

        Try
            Dim dt_cwmems As New DataTable

            ' Create default dues billing for each member with dues:
            ' Billing.ItemNum is set to the dues revenue item number
            ' Billing.Quantity is set to 1
            ' Billing.AnchorMonth >> cwmems.nextbill month
            ' Billing.YearlyAmount >> cwmems.dues
            ' Billing.AmountPerCycle = cwmems.dues divided by the number of cycles per year from cwmems.billfreq

            Dim da_SourceBilling As OleDb.OleDbDataAdapter = Me.GetSourceDataAdapter()
            da_SourceBilling.SelectCommand.CommandText = "select memid, nextbill, billfreq, status, dues from cwmems where dues > 0"
            da_SourceBilling.Fill(dt_cwmems)
            da_SourceBilling.Dispose()
            Message.AddMessage("  Source Billing Count " & dt_cwmems.Rows.Count)

            For Each dr As DataRow In dt_cwmems.Rows

                Dim dr_Billing As dsBilling.BillingRow = Me.mobj_DestTable_Billing.NewBillingRow
                ' ProfileID is the memid, the same ID an organization keeps as its profile ID. The
                ' next step applies CDate to nextbill, so a null or invalid value throws and the
                ' whole step fails through the catch.
                dr_Billing.ProfileID = CInt(dr.Item("memid"))

                ' assign the anchor month based on the cwmems.nextbill month
                dr_Billing.AnchorMonth = CDate(dr.Item("nextbill")).Month

                ' assign the anchor day to 1 for most common option
                dr_Billing.AnchorDay = 1

                ' the starting year is the current year
                dr_Billing.StartingYear = Date.Now.Year

                ' there is just one item and that is dues
                dr_Billing.ItemNum = Me.mint_DuesItemNum

                ' dues revenue name
                dr_Billing.RevenueItem = "Dues Revenue"

                ' quantity of 1 for most cases
                dr_Billing.Quantity = 1

                ' billing is active only if the status is one of the member status codes to convert
                If mobj_ListMemberStatusCodesToConvert.Contains(dr.Item("status")) Then
                    dr_Billing.Inactive = False
                Else
                    dr_Billing.Inactive = True
                End If

                ' Dues are rounded to two decimals before the per-cycle amount is worked out.
                dr_Billing.YearlyAmount = Math.Round(dr.Item("dues"), 2)

                ' billfreq gives the months per cycle: 6 means two cycles a year, 3 means four, 1
                ' means twelve, and anything else is billed yearly. Example: dues of 1200 with
                ' billfreq 3 give 300 per cycle, and dues of 100 with billfreq 1 give 8.33.
                Select Case dr.Item("billfreq").ToString.Trim.ToUpper
                    Case "6"
                        dr_Billing.BillingCycle = "Every 6 Months"
                        dr_Billing.AmountPerCycle = Math.Round((dr_Billing.YearlyAmount / 2), 2)
                    Case "3"
                        dr_Billing.BillingCycle = "Every 3 Months"
                        dr_Billing.AmountPerCycle = Math.Round((dr_Billing.YearlyAmount / 4), 2)
                    Case "1"
                        dr_Billing.BillingCycle = "Every Month"
                        dr_Billing.AmountPerCycle = Math.Round((dr_Billing.YearlyAmount / 12), 2)
                    Case Else
                        dr_Billing.BillingCycle = "Every 12 Months"
                        dr_Billing.AmountPerCycle = Math.Round(dr_Billing.YearlyAmount, 2)
                End Select

                dr_Billing.DateCreated = DateTime.Now
                dr_Billing.DateChanged = DateTime.Now
                dr_Billing.ChangedBy = "wc conversion"
                ' UnitPrice equals the per-cycle amount, so with quantity 1 each cycle bills
                ' exactly AmountPerCycle.
                dr_Billing.UnitPrice = dr_Billing.AmountPerCycle
                Me.mobj_DestTable_Billing.Rows.Add(dr_Billing)

            Next

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub


    ''' <summary>
    ''' Adds one Member row. MapProfileDataRow calls it only for organizations flagged as members,
    ''' passing the start of 1900 when no usable join date exists.
    ''' </summary>
    Public Overridable Sub AddMember(ByVal intProfileID As Integer, ByVal dteMemberSince As Date)

        Try
            Dim drMember As dsMember.MemberRow = Me.mobj_DestTable_Member.NewMemberRow
            drMember.ProfileID = intProfileID
            drMember.MemberSince = dteMemberSince
            drMember.DateCreated = DateTime.Now
            drMember.DateChanged = DateTime.Now
            Me.mobj_DestTable_Member.Rows.Add(drMember)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Normalizes the number with the same phone utility that FormatPhone uses and stores the enum
    ''' value as the integer phone type.
    ''' </summary>
    Public Overridable Sub AddProfilePhone(ByVal intProfileID As Integer, ByVal strPhone As String, ByVal phoneType As ProfilePhoneType)

        Dim drProfilePhone As dsProfilePhone.ProfilePhoneRow = Me.mobj_DestTable_ProfilePhone.NewProfilePhoneRow
        Dim ObjPhoneNumber As New BelreNo.WC_PhoneNumber
        ObjPhoneNumber = BelreNo.WC_PhoneUtilities.GetFullProperPhoneFromString(strPhone)
        drProfilePhone.ProfileID = intProfileID
        drProfilePhone.Phone = ObjPhoneNumber.PhoneNumberWithExt
        drProfilePhone.PhoneType = Convert.ToInt32(phoneType)
        Me.mobj_DestTable_ProfilePhone.Rows.Add(drProfilePhone)

    End Sub

    ''' <summary>
    ''' Adds one AffPro row linking the profile to strAffCode and, the first time a code is used, an
    ''' Affiliation row for it; the Member and All affiliations are created on the first call of a
    ''' run. Example: two calls with Billing Rep give one Billing Rep affiliation and two AffPro
    ''' rows. intAffCodeTypeID only reaches the affiliation row created on first use.
    ''' </summary>
    Public Overridable Sub MapAffPro(ByVal intProfileID As Integer, ByVal strAffCode As String, ByVal intAffCodeTypeID As Integer)
        Try
            ' ensure existence of the default "Member" affiliation
            If marl_Aff.Contains("Member") = False Then
                Dim drAffiliation As dsAffiliation1.AffiliationRow
                drAffiliation = Me.mobj_DestTable_Affiliation.NewAffiliationRow
                drAffiliation.AffCode = "Member"
                drAffiliation.Descr = "Member Profiles"
                Me.mobj_DestTable_Affiliation.Rows.Add(drAffiliation)
                marl_Aff.Add("Member")
            End If

            ' ensure existence of the default "All" affiliation
            If marl_Aff.Contains("All") = False Then
                Dim drAffiliation As dsAffiliation1.AffiliationRow
                drAffiliation = Me.mobj_DestTable_Affiliation.NewAffiliationRow
                drAffiliation.AffCode = "All"
                drAffiliation.Descr = "All Profiles"
                Me.mobj_DestTable_Affiliation.Rows.Add(drAffiliation)
                marl_Aff.Add("All")
            End If

            ' Codes are tracked in upper case, so codes that differ only in case share one
            ' Affiliation row, which keeps the spelling seen first.
            If marl_Aff.Contains(strAffCode.ToUpper) = False Then
                Dim drAffiliation As dsAffiliation1.AffiliationRow
                drAffiliation = Me.mobj_DestTable_Affiliation.NewAffiliationRow
                drAffiliation.AffCode = strAffCode

                drAffiliation.Descr = strAffCode

                drAffiliation.AffCodeTypeID = intAffCodeTypeID

                Me.mobj_DestTable_Affiliation.Rows.Add(drAffiliation)
                marl_Aff.Add(strAffCode.ToUpper)
            End If

            Dim drAffPro As DsAffPro.AffProRow = Me.mobj_DestTable_AffPro.NewAffProRow
            drAffPro.AffCode = strAffCode
            drAffPro.ProfileID = intProfileID
            Me.mobj_DestTable_AffPro.Rows.Add(drAffPro)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Copies business categories with a non-empty code and text into ListingCategory, using the
    ''' numeric bc_code as CategoryID, and uploads them at once for AddListing, which runs next. A
    ''' non-numeric bc_code makes CInt throw, and the error is rethrown with the base exception's
    ''' text.
    ''' </summary>
    Public Overridable Sub AddListingCategory()

        ' cwtc > tg_listingcategory

        Try

            Dim da_ListingCategory As OleDb.OleDbDataAdapter = GetSourceDataAdapter()
            da_ListingCategory.SelectCommand.CommandText = "select bc_code, bc_text from cwtc where bc_text <> ''"
            da_ListingCategory.Fill(mobj_SourceTable_ListingCategory)
            da_ListingCategory.Dispose()

            Dim i As Integer = 0
            Dim DStartDt As Date = Date.Now
            Dim dr As DataRow
            For Each dr In mobj_SourceTable_ListingCategory.Rows
                ' the source bc_code is used as the category ID
                If dr("bc_code").ToString.Trim <> "" Then
                    Dim drListingCategory As dsListingCategory.ListingCategoryRow
                    drListingCategory = mobj_DestTable_ListingCategory.NewListingCategoryRow
                    drListingCategory.CategoryID = CInt(dr("bc_code"))
                    drListingCategory.Category = dr("bc_text").ToString.Trim
                    drListingCategory.Descr = dr("bc_text").ToString.Trim
                    drListingCategory.DateChanged = DateTime.Now
                    drListingCategory.DateCreated = DateTime.Now
                    drListingCategory.ChangedBy = "wc conversion"
                    mobj_DestTable_ListingCategory.Rows.Add(drListingCategory)
                    i += 1
                End If
            Next

            ConversionGateway.PopulateListingCategoryTable(Me.mobj_DestTable_ListingCategory, True, True, True, Nothing)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Makes one listing for each cwcd row joined to its member, for every member whatever the
    ''' chosen status codes; the member's status only decides Active. Listings are uploaded at the
    ''' end of this method, not in PopulateTargetDatabase.
    ''' </summary>
    Public Overridable Sub AddListing()

        ' **** FOXPRO TO SQL MAPPING
        ' CWMEMS.webtext maps to tg_listing.descr
        ' cwcd > tg_listing

        Try
            Dim dtListing As New DataTable

            Dim da_SourceListing As OleDb.OleDbDataAdapter = GetSourceDataAdapter()
            da_SourceListing.SelectCommand.CommandText = "select cwmems.webtext, cwmems.maincode, cwmems.status, cwcd.* from cwmems, cwcd where cwcd.cd_memid = cwmems.memid"
            da_SourceListing.Fill(dtListing)
            da_SourceListing.Dispose()
            Message.AddMessage("  Source Listing Count " & dtListing.Rows.Count)

            Dim intTotal As Integer = dtListing.Rows.Count
            Dim intCount As Integer = 0
            Dim DStartDt As Date = Date.Now

            For Each dr As DataRow In dtListing.Rows
                AddMessage("Processing listings", intTotal, intCount, DStartDt, 25)

                ' Val returns 0 for empty or non-numeric text, so such rows are skipped but still
                ' counted for progress.
                If Val(dr.Item("cd_memid").ToString.Trim) > 0 Then
                    Dim drListing As dsListing.ListingRow
                    drListing = mobj_DestTable_Listing.NewListingRow
                    ' CategoryID is cd_bccode, the code AddListingCategory used as category ID,
                    ' and a listing whose code equals the member's maincode is marked as the
                    ' primary listing.
                    drListing.CategoryID = CInt(dr.Item("cd_bccode"))
                    drListing.ProfileID = CInt(dr.Item("cd_memid"))

                    ' The source listing descriptions is the webtext field
                    drListing.Descr = dr.Item("webtext")

                    ' tg_listing.ListingPrefix prefix all source listings with "ZZ"
                    drListing.ListingPrefix = "ZZ"

                    ' The primary listing is the business category in CWMEMS.maincode
                    If CInt(dr.Item("cd_bccode")) = CInt(dr.Item("maincode")) Then drListing.PrimaryListing = True

                    ' Listings are web listings
                    drListing.WebListing = True

                    drListing.PrintListing = True

                    ' active if status is one of the member status codes
                    If mobj_ListMemberStatusCodesToConvert.Contains(dr.Item("status")) Then
                        drListing.Active = True
                    Else
                        drListing.Active = False
                    End If
                    drListing.ChangedBy = "wc conversion"

                    drListing.DateCreated = Date.Now
                    drListing.DateChanged = Date.Now

                    Me.mobj_DestTable_Listing.Rows.Add(drListing)

                End If

                intCount += 1
            Next

            ConversionGateway.PopulateListingTable(Me.mobj_DestTable_Listing, True, False, Nothing)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one activity row; the callers take the type text and ID from the maps filled by
    ''' AddMemberActivityType.
    ''' </summary>
    Public Overridable Sub AddMemberActivity(ByVal intProfileID As Integer, ByVal strActivityType As String, ByVal dteActivityDate As Date, ByVal intActivityTypeID As Integer, ByVal strDescr As String)

        Dim drMemberActivity As dsMemberActivity.MemberActivityRow = Me.mobj_DestTable_MemberActivity.NewMemberActivityRow
        drMemberActivity.ProfileID = intProfileID
        drMemberActivity.ActivityTypeID = intActivityTypeID
        drMemberActivity.ActivityType = strActivityType
        drMemberActivity.ActivityDate = dteActivityDate
        drMemberActivity.Descr = strDescr
        drMemberActivity.DateChanged = Date.Now
        drMemberActivity.DateCreated = Date.Now
        drMemberActivity.ChangedBy = "wc conversion"
        Me.mobj_DestTable_MemberActivity.Rows.Add(drMemberActivity)

    End Sub


    ''' <summary>
    ''' The REP BILLING case, matched in any letter case, fills the row from the representative's r_
    ''' columns with the billing address type ID and start and end dates at the start of 1900.
    ''' mint_BillAddressTypeID must already be set by InitializeConversion.
    ''' </summary>
    Public Overridable Sub MapAddress(ByVal strAddressType As String, ByVal intProfileID As Integer, ByVal SourceRow As DataRow)

        ' The rep's r_address/r_city/r_state/r_zip are mapped to the billing address type on the ProfileAddress table.
        ' The address type ID is the highest address type ID flagged as the billing default.

        Dim drProfileAddress As dsProfileAddress.ProfileAddressRow = Me.mobj_DestTable_ProfileAddress.NewProfileAddressRow

        Select Case strAddressType.ToUpper
            Case "REP BILLING"
                drProfileAddress.AddressTypeID = mint_BillAddressTypeID
                drProfileAddress.Address1 = SourceRow.Item("r_address").ToString.Trim
                drProfileAddress.Address2 = SourceRow.Item("r_address2").ToString.Trim
                drProfileAddress.AddressType = "Billing"
                drProfileAddress.City = SourceRow.Item("r_city").ToString.Trim
                drProfileAddress.State = SourceRow.Item("r_state").ToString.Trim
                drProfileAddress.Country = ""
                drProfileAddress.County = ""
                drProfileAddress.Descr = ""
                drProfileAddress.EndDate = CDate("1/1/1900")
                drProfileAddress.ProfileID = intProfileID
                drProfileAddress.StartDate = CDate("1/1/1900")
                drProfileAddress.ProfileDefault = False

                drProfileAddress.DateCreated = Date.Now
                drProfileAddress.DateChanged = Date.Now

                ' Same zip split as in MapProfileDataRow: first five characters as Zip, text after
                ' index 6 as ZipExt.
                If Len(SourceRow.Item("r_Zip").ToString.Trim) >= 5 Then
                    drProfileAddress.Zip = SourceRow.Item("r_Zip").ToString.Trim.Substring(0, 5)
                    If Len(SourceRow.Item("r_Zip").ToString.Trim) > 6 Then
                        drProfileAddress.ZipExt = SourceRow.Item("r_Zip").ToString.Trim.Substring(6)
                    Else
                        drProfileAddress.ZipExt = ""
                    End If
                Else
                    drProfileAddress.Zip = ""
                    drProfileAddress.ZipExt = ""
                End If
        End Select

        Me.mobj_DestTable_ProfileAddress.Rows.Add(drProfileAddress)

    End Sub

    ''' <summary>
    ''' Adds a mailing address with type ID 2 for a profile, taking the street from line1 when
    ''' intUseLine is 1 and from line2 for any other value; city, state and zip come from the same
    ''' source row. BeginEdit and EndEdit wrap the assignments before the row is added to the table.
    ''' </summary>
    Public Overridable Sub MapMailingPOBOX(ByVal intProfileID As Integer, ByVal SourceRow As DataRow, ByVal intUseLine As Integer)

        ' mailing address type
        Dim drProfileAddress As dsProfileAddress.ProfileAddressRow = Me.mobj_DestTable_ProfileAddress.NewProfileAddressRow
        drProfileAddress.BeginEdit()
        drProfileAddress.AddressTypeID = 2
        drProfileAddress.AddressType = "Mailing"
        If intUseLine = 1 Then
            drProfileAddress.Address1 = SourceRow.Item("line1").ToString.Trim
        Else
            drProfileAddress.Address1 = SourceRow.Item("line2").ToString.Trim
        End If
        drProfileAddress.Address2 = ""
        drProfileAddress.City = SourceRow.Item("city").ToString.Trim
        drProfileAddress.Country = ""
        drProfileAddress.County = ""
        drProfileAddress.DateChanged = Date.Now
        drProfileAddress.DateCreated = Date.Now
        drProfileAddress.Descr = ""
        drProfileAddress.EndDate = CDate("1/1/1900")
        drProfileAddress.ProfileDefault = False
        drProfileAddress.ProfileID = intProfileID
        drProfileAddress.StartDate = CDate("1/1/1900")
        drProfileAddress.State = SourceRow.Item("state").ToString.Trim
        ' Same zip split as the other address mappings, for example 12345-6789 gives 12345 and
        ' 6789.
        If Len(SourceRow.Item("zip").ToString.Trim) >= 5 Then
            drProfileAddress.Zip = SourceRow.Item("zip").ToString.Trim.Substring(0, 5)
            If Len(SourceRow.Item("zip").ToString.Trim) > 6 Then
                drProfileAddress.ZipExt = SourceRow.Item("zip").ToString.Trim.Substring(6)
            Else
                drProfileAddress.ZipExt = ""
            End If
        Else
            drProfileAddress.Zip = ""
            drProfileAddress.ZipExt = ""
        End If
        drProfileAddress.EndEdit()
        Me.mobj_DestTable_ProfileAddress.Rows.Add(drProfileAddress)
    End Sub
    ''' <summary>
    ''' Converts one organization's open invoices, the cwar IV rows with positive amount and
    ''' balance, into invoice, line item, payment, payment header and adjustment rows. For each
    ''' invoice it first totals the payments (PA rows) and adjustments (CR credits plus negative
    ''' cwod lines), then walks the positive, non-voluntary cwod line items, paying each one in turn
    ''' from the payment total and reducing what is left with the adjustment total. Line item,
    ''' payment and adjustment IDs come from class-wide counters.
    ''' </summary>
    Public Overridable Sub AddTransactions(SourceRow_Profile As DataRow)

        ' retrieve all the open invoices of this member
        Dim dt_InvoicesCwar As New DataTable
        Dim da_InvoicesCwar As OleDb.OleDbDataAdapter = GetSourceDataAdapter()
        ' The left join brings in the representative's title and names for the Attention line; an
        ' invoice without a matching representative still appears, with those fields DBNull.
        da_InvoicesCwar.SelectCommand.CommandText = "select * from cwar left outer join cwreps on cwar.ar_repid = cwreps.repid where ar_typetx = 'IV' and ar_amount > 0 and ar_balance > 0 and ar_memid = ? order by ar_ivn"
        ' This adapter is new for each call, so its single parameter is added without clearing
        ' first.
        da_InvoicesCwar.SelectCommand.Parameters.AddWithValue("ar_memid", SourceRow_Profile.Item("memid"))
        da_InvoicesCwar.Fill(dt_InvoicesCwar)

        ' invoices are CWAR rows with ar_typetx = "IV", a positive amount and a positive balance
        ' cwar, cwod > tg_Invoice, tg_InvoiceLineItem, tg_InvoicePayments, tg_PaymentHeader, tg_Adjustments

        For Each dr1 As DataRow In dt_InvoicesCwar.Rows

            ' compute total payments first by looping through all the PAYMENTS of this invoice
            Dim dec_AmtPaid As Decimal = 0
            Dim dbl_PayTotal As Double = 0
            Dim dbl_PayApplied As Double = 0
            Dim str_PayRef As String = ""
            ' Stays at the start of 1900 when no payment has a valid date; otherwise it is
            ' replaced by the date of the last valid payment read.
            Dim dte_PayDate As Date = "1/1/1900"
            Dim dt_PaymentsCwar As New DataTable
            ' The shared source adapter is reused for every query below, so its parameters are
            ' cleared before each one; OLE DB binds the ? markers by position, and a leftover
            ' parameter would shift the values.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from cwar where ar_typetx = 'PA' and ar_ivn = ? order by ar_txdate"
            mobj_SourceDataAdapter.SelectCommand.Parameters.Clear()
            mobj_SourceDataAdapter.SelectCommand.Parameters.AddWithValue("ar_ivn", dr1.Item("ar_ivn"))
            mobj_SourceDataAdapter.Fill(dt_PaymentsCwar)

            ' payments are stored as negative amounts, so the total is negated
            For Each dr2 As DataRow In dt_PaymentsCwar.Rows
                ' Payments are stored as negative amounts, so subtracting them builds a positive
                ' total. Example: payments of -50 and -30 give 80.
                dbl_PayTotal = dbl_PayTotal - dr2.Item("ar_amount")
                If str_PayRef = "" Then
                    ' Reference types are joined with commas, for example CHK, VISA, and later
                    ' decide the payment type.
                    str_PayRef = dr2.Item("ar_reftype").ToString.Trim
                Else
                    str_PayRef = str_PayRef & ", " & dr2.Item("ar_reftype").ToString.Trim
                End If
                If ConversionGateway.IsValidDate(dr2.Item("ar_txdate")) = True Then dte_PayDate = CDate(dr2.Item("ar_txdate"))
            Next

            ' compute total adjustments now
            Dim dbl_AdjTotal As Double = 0
            Dim dbl_AdjApplied As Double = 0
            Dim str_AdjRef As String = ""
            Dim dte_AdjDate As Date = "1/1/1900"
            ' adjustments are (1) Credits on CWAR with negative amounts (2) Invoice reversals in the CWOD table 
            Dim dt_CRCwar As New DataTable
            ' Credits are CR rows with negative amounts, selected under aliased column names so
            ' the cwod query below can fill the same table.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select ar_amount as adjamount, ar_reftype as adjref, ar_txdate as adjdate from cwar where ar_typetx = 'CR' and ar_amount < 0 and ar_ivn = ? order by ar_txdate"
            mobj_SourceDataAdapter.SelectCommand.Parameters.Clear()
            mobj_SourceDataAdapter.SelectCommand.Parameters.AddWithValue("ar_ivn", dr1.Item("ar_ivn"))
            mobj_SourceDataAdapter.Fill(dt_CRCwar)
            ' add the negative cwod line items to the same adjustments table
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select (li_qty * li_price) as adjamount, 'CWOD Reversal' as adjref, li_lastchange as adjdate from cwod where li_price < 0 and li_ivn = ? order by li_lastchange"
            mobj_SourceDataAdapter.SelectCommand.Parameters.Clear()
            mobj_SourceDataAdapter.SelectCommand.Parameters.AddWithValue("li_ivn", dr1.Item("ar_ivn"))
            mobj_SourceDataAdapter.Fill(dt_CRCwar)

            For Each dr2 As DataRow In dt_CRCwar.Rows
                dbl_AdjTotal = dbl_AdjTotal + dr2.Item("adjamount")
                If str_AdjRef = "" Then
                    str_AdjRef = dr2.Item("adjref").ToString.Trim
                Else
                    str_AdjRef = str_AdjRef & ", " & dr2.Item("adjref").ToString.Trim
                End If
                ' Rows come in date order, so the last valid date read is the latest one.
                If ConversionGateway.IsValidDate(dr2.Item("adjdate")) = True Then dte_AdjDate = CDate(dr2.Item("adjdate"))
            Next

            ' add only if the invoice number is not already added
            If CInt(dr1.Item("ar_ivn").ToString.Trim) > 0 And Not marl_InvoiceNum.Contains(dr1.Item("ar_ivn").ToString.Trim) Then
                ' arraylist of the invoices
                marl_InvoiceNum.Add(dr1.Item("ar_ivn").ToString.Trim)
                ' Each invoice is created once per run and only for positive invoice numbers;
                ' marl_InvoiceNum holds the numbers already taken.
                Dim dr_Invoice As dsInvoice.InvoiceRow = mobj_DestTable_Invoice.NewInvoiceRow
                dr_Invoice.ProfileID = CInt(SourceRow_Profile.Item("memid"))
                dr_Invoice.InvoiceNum = CInt(dr1.Item("ar_ivn"))

                ' CheckDate gives the start of 1900 for an unusable transaction date, and the due
                ' date is set to the same invoice date.
                dr_Invoice.InvoiceDate = (ConversionGateway.CheckDate(dr1.Item("ar_txdate"), CDate("1/1/1900")))
                dr_Invoice.ReferenceNum = ""
                ' Title, first and last name are joined with spaces and the result is trimmed, so
                ' a missing representative leaves an empty Attention.
                dr_Invoice.Attention = (dr1.Item("title").ToString.Trim & " " & dr1.Item("firstname").ToString.Trim & " " & dr1.Item("lastname").ToString.Trim).Trim
                dr_Invoice.Batch_Creation = ""
                dr_Invoice.Batch_Posting = dr_Invoice.Batch_Creation
                ' Bill-to name and address always come from the organization row, not from the
                ' representative.
                dr_Invoice.BillToName = SourceRow_Profile.Item("company").ToString.Trim
                dr_Invoice.BillToAddress1 = SourceRow_Profile.Item("address").ToString.Trim
                dr_Invoice.BillToAddress2 = SourceRow_Profile.Item("address2").ToString.Trim
                dr_Invoice.BillToCity = SourceRow_Profile.Item("city").ToString.Trim
                dr_Invoice.BillToState = SourceRow_Profile.Item("state").ToString.Trim
                If Len(SourceRow_Profile.Item("zip").ToString.Trim) >= 5 Then
                    dr_Invoice.BillToZip = SourceRow_Profile.Item("zip").ToString.Trim.Substring(0, 5)
                    If Len(SourceRow_Profile.Item("zip").ToString.Trim) > 6 Then
                        dr_Invoice.BillToZipExt = SourceRow_Profile.Item("zip").ToString.Trim.Substring(6)
                    Else
                        dr_Invoice.BillToZipExt = ""
                    End If
                Else
                    dr_Invoice.BillToZip = ""
                    dr_Invoice.BillToZipExt = ""
                End If
                dr_Invoice.DiscountAmount = 0
                dr_Invoice.DateDue = dr_Invoice.InvoiceDate
                dr_Invoice.DateCreated = Date.Now
                dr_Invoice.DateChanged = Date.Now
                dr_Invoice.ChangedBy = "wc conversion"

                ' check to see if there are line items associated with this invoice
                Dim dt_LineItem As New DataTable
                ' Only non-voluntary lines with a positive price become line items; the
                ' negative-price lines were counted as adjustments above.
                mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from cwod where li_volntry = 0 and li_price > 0 and li_ivn = ?"
                mobj_SourceDataAdapter.SelectCommand.Parameters.Clear()
                mobj_SourceDataAdapter.SelectCommand.Parameters.AddWithValue("li_ivn", dr1.Item("ar_ivn"))
                mobj_SourceDataAdapter.Fill(dt_LineItem)

                For Each dr_LineItem As DataRow In dt_LineItem.Rows
                    ' if there are line items then add them all here
                    Dim dr_InvoiceLineitem As dsInvoiceLineItem.InvoiceLineItemRow = Me.mobj_DestTable_InvoiceLineItem.NewInvoiceLineItemRow

                    dr_InvoiceLineitem.LineItemID = mint_InvoiceLineItemID
                    dr_InvoiceLineitem.InvoiceNum = dr_Invoice.InvoiceNum

                    ' revenue item lookup by the line item code
                    Dim strRevItem As String = ""
                    strRevItem = dr_LineItem.Item("li_code").ToString.Trim
                    dr_InvoiceLineitem.Descr = strRevItem
                    ' The line code is matched against the revenue items by GetRevenueItemNum, and
                    ' a code with no match gives item number 0.
                    dr_InvoiceLineitem.ItemNum = GetRevenueItemNum(strRevItem)
                    dr_InvoiceLineitem.Item = strRevItem
                    ' Amount is price times quantity, for example 25 times 2 gives 50.
                    dr_InvoiceLineitem.Amount = Val(dr_LineItem.Item("li_price")) * Val(dr_LineItem.Item("li_qty"))
                    dr_InvoiceLineitem.UnitPrice = CDbl(dr_LineItem.Item("li_price"))
                    ' A null quantity becomes 1.
                    dr_InvoiceLineitem.Quantity = Val(ConversionGateway.IFNull(dr_LineItem.Item("li_qty"), 1))
                    dr_InvoiceLineitem.ApplyDate = dr_Invoice.InvoiceDate
                    dr_InvoiceLineitem.ServicePeriod_StartPeriod = dr_InvoiceLineitem.ApplyDate
                    dr_InvoiceLineitem.ServicePeriod_EndPeriod = dr_InvoiceLineitem.ApplyDate

                    dr_InvoiceLineitem.DateCreated = Date.Now
                    dr_InvoiceLineitem.DateChanged = Date.Now
                    dr_InvoiceLineitem.ChangedBy = "wc conversion"
                    ' dec_AmtPaid adds up the line amounts and ends up as the invoice's TotalCost.
                    dec_AmtPaid = dec_AmtPaid + dr_InvoiceLineitem.Amount
                    Dim dbl_Invoiceamt As Double = dr_InvoiceLineitem.Amount
                    Me.mobj_DestTable_InvoiceLineItem.Rows.Add(dr_InvoiceLineitem)

                    ' now match payments to invoice line item here
                    ' THIS SECTION ADDS PAYMENT HEADERS AND PAYMENTS TO THE LINE ITEM CREATED ABOVE
                    If dbl_PayTotal > 0 And dbl_Invoiceamt > 0 Then
                        ' Each line takes as much of the remaining payment total as it can.
                        ' Example: with payments of 80 and lines of 60 and 50, the first line gets
                        ' 60, the second gets 20, and later lines get nothing. Each applied amount
                        ' gets its own payment row and a matching header sharing mint_PaymentID.
                        Dim dr_InvoicePayment As dsInvoicePayments.InvoicePaymentsRow = mobj_DestTable_InvoicePayments.NewInvoicePaymentsRow
                        Dim dr_PaymentHeader As dsPaymentHeader.PaymentHeaderRow = mobj_DestTable_PaymentHeader.NewPaymentHeaderRow

                        dr_InvoicePayment.PaymentID = mint_PaymentID
                        dr_InvoicePayment.PaymentHeaderID = dr_InvoicePayment.PaymentID
                        dr_InvoicePayment.Refno = ""
                        dr_InvoicePayment.Notes = str_PayRef

                        ' The payment type is read from text in the joined reference types: VISA,
                        ' MASTER, AMERICAN, MC, AMEX or DISCOVER anywhere gives credit card with
                        ' ID 3, otherwise CASH gives cash with ID 1, and anything else is a check
                        ' with ID 2.
                        If dr_InvoicePayment.Notes.ToUpper.Contains("VISA") Or dr_InvoicePayment.Notes.ToUpper.Contains("MASTER") Or dr_InvoicePayment.Notes.ToUpper.Contains("AMERICAN") Or dr_InvoicePayment.Notes.ToUpper.Contains("MC") Or dr_InvoicePayment.Notes.ToUpper.Contains("AMEX") Or dr_InvoicePayment.Notes.ToUpper.Contains("DISCOVER") Then
                            dr_InvoicePayment.PaymentTypeID = 3
                            dr_InvoicePayment.PaymentType = "Credit Card"
                        ElseIf dr_InvoicePayment.Notes.ToUpper.Contains("CASH") Then
                            dr_InvoicePayment.PaymentTypeID = 1
                            dr_InvoicePayment.PaymentType = "Cash"
                        Else
                            dr_InvoicePayment.PaymentTypeID = 2
                            dr_InvoicePayment.PaymentType = "Check"
                        End If

                        dr_InvoicePayment.ProfileID = dr_Invoice.ProfileID

                        ' if amount exceed the value in the invoice, then it is applied to the next line item 
                        If dbl_PayTotal > dbl_Invoiceamt Then
                            dr_InvoicePayment.Amount = dbl_Invoiceamt
                        Else
                            dr_InvoicePayment.Amount = dbl_PayTotal
                        End If
                        dbl_PayApplied = dbl_PayApplied + dr_InvoicePayment.Amount
                        dbl_PayTotal = dbl_PayTotal - dr_InvoicePayment.Amount
                        dbl_Invoiceamt = dbl_Invoiceamt - dr_InvoicePayment.Amount
                        dr_InvoicePayment.InvoiceNumber = dr_Invoice.InvoiceNum
                        dr_InvoicePayment.InvoiceLineItemID = dr_InvoiceLineitem.LineItemID
                        ' Uses the latest valid payment date, or the invoice date when none was
                        ' found.
                        If dte_PayDate > CDate("1/1/1900") Then
                            dr_InvoicePayment.PaymentDate = dte_PayDate
                        Else
                            dr_InvoicePayment.PaymentDate = dr_Invoice.InvoiceDate
                        End If
                        dr_InvoicePayment.ApplyDate = dr_InvoicePayment.PaymentDate
                        dr_InvoicePayment.DateCreated = Date.Now
                        dr_InvoicePayment.DateChanged = Date.Now
                        dr_InvoicePayment.ChangedBy = "wc conversion"
                        Me.mobj_DestTable_InvoicePayments.Rows.Add(dr_InvoicePayment)

                        ' The header ID equals the payment ID, giving one header per applied
                        ' payment.
                        dr_PaymentHeader.PaymentHeaderID = dr_InvoicePayment.PaymentID
                        dr_PaymentHeader.PaymentTypeID = dr_InvoicePayment.PaymentTypeID
                        dr_PaymentHeader.ProfileID = dr_Invoice.ProfileID
                        dr_PaymentHeader.Amount = dr_InvoicePayment.Amount
                        dr_PaymentHeader.PaymentDate = dr_InvoicePayment.PaymentDate
                        dr_PaymentHeader.ApplyDate = dr_InvoicePayment.PaymentDate
                        dr_PaymentHeader.DateCreated = Date.Now
                        dr_PaymentHeader.DateChanged = Date.Now
                        dr_PaymentHeader.ChangedBy = "wc conversion"
                        Me.mobj_DestTable_PaymentHeader.Rows.Add(dr_PaymentHeader)

                        mint_PaymentID = mint_PaymentID + 1
                    End If

                    ' THIS SECTION ADDS ADJUSTMENTS
                    If dbl_AdjTotal < 0 And dbl_Invoiceamt > 0 Then
                        ' Adjustments apply only to what the line still owes after payments.
                        ' Continuing the example, the second line owes 30 after its 20 payment: an
                        ' adjustment total of -40 gives an adjustment of -30 and leaves -10 for
                        ' the next line, while a total of -25 is applied in full.
                        Dim dr_Adjustment As dsAdjustments.AdjustmentsRow = Me.mobj_DestTable_Adjustments.NewAdjustmentsRow
                        dr_Adjustment.AdjustmentID = mint_AdjustmentID
                        dr_Adjustment.ProfileID = dr_Invoice.ProfileID
                        dr_Adjustment.InvoiceNum = dr_Invoice.InvoiceNum
                        dr_Adjustment.InvoiceLineItemID = dr_InvoiceLineitem.LineItemID
                        dr_Adjustment.AdjustmentTypeID = 1
                        dr_Adjustment.AdjustmentType = "CWAR CR"
                        dr_Adjustment.ReferenceNum = str_AdjRef
                        dr_Adjustment.AdjustmentDate = dte_AdjDate
                        dr_Adjustment.ApplyDate = dr_Adjustment.AdjustmentDate
                        dr_Adjustment.Descr = ""

                        If dbl_AdjTotal < (-dbl_Invoiceamt) Then
                            dr_Adjustment.AdjustmentAmount = -dbl_Invoiceamt
                        Else
                            dr_Adjustment.AdjustmentAmount = dbl_AdjTotal
                        End If
                        dbl_AdjTotal = dbl_AdjTotal - dr_Adjustment.AdjustmentAmount
                        dbl_Invoiceamt = dbl_Invoiceamt + dr_Adjustment.AdjustmentAmount

                        dr_Adjustment.DateCreated = DateTime.Now
                        dr_Adjustment.DateChanged = DateTime.Now
                        dr_Adjustment.ChangedBy = "wc conversion"
                        Me.mobj_DestTable_Adjustments.Rows.Add(dr_Adjustment)
                        mint_AdjustmentID = mint_AdjustmentID + 1
                    End If

                    ' The line item counter advances for every line, whether or not it received a
                    ' payment or adjustment.
                    mint_InvoiceLineItemID = mint_InvoiceLineItemID + 1
                Next

                ' AmountPaid is the sum actually applied to lines, which is less than the payments
                ' read when the lines add up to less.
                dr_Invoice.AmountPaid = dbl_PayApplied
                dr_Invoice.TotalCost = dec_AmtPaid

                Me.mobj_DestTable_Invoice.Rows.Add(dr_Invoice)
            End If
        Next
        da_InvoicesCwar.Dispose()
    End Sub

    ''' <summary>
    ''' Builds an account and a revenue item from each cwgs row, adds one extra item for events, and
    ''' uploads both tables at once. Item numbers follow the row position starting at 1 and also
    ''' advance for rows with an empty gs_code that produce no item, and the events item takes the
    ''' next number. Example: codes DUES, blank, EVENTS give items 1 and 3 and the events item 4.
    ''' Sets mint_DuesItemNum and mint_EventItemNum for AddBilling and AddEventList.
    ''' </summary>
    Public Overridable Sub AddRevenueItems()

        ' cwgs > tg_accounts, tg_revenueitems
        ' ItemName/Descr/CreditAccount = gs_code, GLAccountNum = gs_pk

        Dim i1 As Integer = 0
        Dim i2 As Integer = 0
        Dim DStartDt As Date = Date.Now

        ' add the revenue items from the cwgs table
        Dim dt_FPAccountNums As New DataTable
        Dim da_FPAccountNums As OleDb.OleDbDataAdapter = GetSourceDataAdapter()
        da_FPAccountNums.SelectCommand.CommandText = "select * from cwgs"
        da_FPAccountNums.Fill(dt_FPAccountNums)
        da_FPAccountNums.Dispose()
        i2 = dt_FPAccountNums.Rows.Count
        AddMessage("ACCT Count " & i2)

        ' populate account numbers first so we can base the revenue item accounts off of the accounts
        For Each dr As DataRow In dt_FPAccountNums.Rows
            AddMessage("Processing accounts", i2, i1, DStartDt, 15)

            ' An account is added for every row, including those with an empty code.
            Dim dr_Account As dsAccounts1.AccountsRow = mobj_DestTable_Accounts.NewAccountsRow
            dr_Account.Descr = dr.Item("gs_text").ToString.Trim
            dr_Account.AccountNum = dr.Item("gs_code").ToString.Trim
            dr_Account.CheckbookID = 0
            dr_Account.AccountingPackageID = 0
            mobj_DestTable_Accounts.Rows.Add(dr_Account)
        Next

        Dim iCurrentItemNum As Integer = 1
        i2 = dt_FPAccountNums.Rows.Count
        i1 = 0
        For Each dr As DataRow In dt_FPAccountNums.Rows
            AddMessage("Processing revenue items", i2, i1, DStartDt, 15)

            If dr.Item("gs_code").ToString.Trim <> "" Then
                Dim dr_RevenueItemsRow As DsRevenueItems.RevenueItemsRow = mobj_DestTable_RevenueItem.NewRevenueItemsRow
                dr_RevenueItemsRow.ItemNum = iCurrentItemNum
                dr_RevenueItemsRow.ItemName = dr.Item("gs_code").ToString.Trim
                dr_RevenueItemsRow.Descr = dr_RevenueItemsRow.ItemName
                dr_RevenueItemsRow.CreditAccount = dr.Item("gs_code").ToString.Trim
                ' GLAccountNum holds the cwgs key gs_pk, so GetRevenueItemNum can match a line
                ' code against either the code or the key.
                dr_RevenueItemsRow.GLAccountNum = dr.Item("gs_pk").ToString.Trim
                dr_RevenueItemsRow.AccountingPackageID = 0
                ' Inactive is True only when gs_inactive reads T, in any letter case.
                dr_RevenueItemsRow.Inactive = IIf(dr.Item("gs_inactive").ToString.Trim.ToUpper = "T", True, False)

                ' the unit price is used to generate invoices
                dr_RevenueItemsRow.UnitPrice = CDbl(dr.Item("gs_price").ToString.Trim)

                ' the first item whose name contains DUES is the dues item
                If dr_RevenueItemsRow.ItemName.ToString.Trim.ToUpper.IndexOf("DUES") >= 0 Then
                    ' Every item whose name contains DUES is a dues type, but only the first one
                    ' becomes the dues item used for billing.
                    dr_RevenueItemsRow.DuesType = True
                    If Me.mint_DuesItemNum = 0 Then Me.mint_DuesItemNum = dr_RevenueItemsRow.ItemNum
                Else
                    dr_RevenueItemsRow.DuesType = False
                End If

                dr_RevenueItemsRow.DateCreated = DateTime.Now
                dr_RevenueItemsRow.DateChanged = DateTime.Now
                mobj_DestTable_RevenueItem.Rows.Add(dr_RevenueItemsRow)
            End If

            iCurrentItemNum = iCurrentItemNum + 1
            i1 = i1 + 1
        Next

        ' add item for events
        Dim drRevenueItem As DsRevenueItems.RevenueItemsRow = mobj_DestTable_RevenueItem.NewRevenueItemsRow
        drRevenueItem.ItemNum = iCurrentItemNum
        drRevenueItem.ItemName = "Converted VCWare Events"
        drRevenueItem.Descr = drRevenueItem.ItemName
        drRevenueItem.CreditAccount = ""
        drRevenueItem.GLAccountNum = ""
        drRevenueItem.AccountingPackageID = 0
        drRevenueItem.DuesType = False
        drRevenueItem.DateCreated = DateTime.Now
        drRevenueItem.DateChanged = DateTime.Now
        Me.mint_EventItemNum = drRevenueItem.ItemNum
        mobj_DestTable_RevenueItem.Rows.Add(drRevenueItem)

        ' populate these tables in the customer's database
        ConversionGateway.PopulateRevenueItemsTable(mobj_DestTable_RevenueItem, True, True, Nothing)
        ConversionGateway.PopulateAccountsTable(mobj_DestTable_Accounts, True, False, Nothing)

    End Sub

    ''' <summary>
    ''' Scans the revenue items in table order and returns the item number of the first row whose
    ''' credit account or GL account number equals the trimmed source text, or 0 when nothing
    ''' matches. Because the credit account holds gs_code and the GL number holds gs_pk, a line code
    ''' in either form is found.
    ''' </summary>
    Public Overridable Function GetRevenueItemNum(ByVal strSource As String) As Integer
        Dim i1 As Integer = 0
        Dim iRevenueItemNum As Integer = 0
        For i1 = 0 To mobj_DestTable_RevenueItem.Rows.Count - 1
            If mobj_DestTable_RevenueItem.Rows(i1).Item("creditaccount").ToString.Trim = strSource.Trim Then
                iRevenueItemNum = CInt(mobj_DestTable_RevenueItem.Rows(i1).Item("itemnum"))
                Exit For
            ElseIf mobj_DestTable_RevenueItem.Rows(i1).Item("glaccountnum").ToString.Trim = strSource.Trim Then
                iRevenueItemNum = CInt(mobj_DestTable_RevenueItem.Rows(i1).Item("itemnum"))
                Exit For
            End If
        Next
        Return iRevenueItemNum
    End Function

    ''' <summary>
    ''' Same search as GetRevenueItemNum, returning the item name instead, or an empty string when
    ''' nothing matches.
    ''' </summary>
    Public Overridable Function GetRevenueItemName(ByVal strSource As String) As String
        Dim i1 As Integer = 0
        Dim strRevenueItemName As String = ""
        For i1 = 0 To mobj_DestTable_RevenueItem.Rows.Count - 1
            If mobj_DestTable_RevenueItem.Rows(i1).Item("creditaccount").ToString.Trim = strSource.Trim Then
                strRevenueItemName = CStr(mobj_DestTable_RevenueItem.Rows(i1).Item("itemname"))
                Exit For
            ElseIf mobj_DestTable_RevenueItem.Rows(i1).Item("glaccountnum").ToString.Trim = strSource.Trim Then
                strRevenueItemName = CStr(mobj_DestTable_RevenueItem.Rows(i1).Item("itemname"))
                Exit For
            End If
        Next
        Return strRevenueItemName
    End Function
    ''' <summary>
    ''' Copies every source user, keeping usr_pk as the user number, then adds two fixed accounts
    ''' numbered after the last source user and uploads the table at once. All users get ProfileId 0
    ''' and are active.
    ''' </summary>
    Public Overridable Sub AddUsers()

        ' cwusys > tg_users 
        ' Field mapping is as follows: 
        'usr_lanid > username 
        'usr_firstname (space) usr_lastname > fullname

        Dim dtSourceUsers As New DataTable
        Dim dtDestUsers As New DsUsers.UsersDataTable
        Dim da_sourceusers As OleDb.OleDbDataAdapter = GetSourceDataAdapter()
        da_sourceusers.SelectCommand.CommandText = "select * from cwusys order by usr_pk"
        da_sourceusers.Fill(dtSourceUsers)
        da_sourceusers.Dispose()

        Dim iNextUserNum As Integer = 0

        For Each dr1 As DataRow In dtSourceUsers.Rows
            AddMessage("Processing users")

            Dim drUsers As DsUsers.UsersRow = dtDestUsers.NewUsersRow
            drUsers.UserName = dr1.Item("usr_lanid").ToString.Trim
            drUsers.FullName = dr1.Item("usr_firstname").ToString.Trim & " " & dr1.Item("usr_lastname").ToString.Trim
            drUsers.DateCreated = DateTime.Now()
            drUsers.DateChanged = DateTime.Now()
            drUsers.Inactive = False
            drUsers.UserNum = CInt(dr1.Item("usr_pk").ToString.Trim)
            drUsers.ProfileId = 0
            dtDestUsers.Rows.Add(drUsers)
            ' Rows are read in usr_pk order, so after the loop this is one past the highest user
            ' number, or 0 when there are no source users. Example: users 1, 2 and 7 put the admin
            ' account at 8 and the support account at 9.
            iNextUserNum = drUsers.UserNum + 1
        Next

        ' add default user accounts
        Dim drUsers2 As DsUsers.UsersRow = dtDestUsers.NewUsersRow
        drUsers2.UserName = "admin"
        drUsers2.Pass = "<ADMIN_PASSWORD>"
        drUsers2.FullName = "Temporary Admin Account - INACTIVATE"
        drUsers2.DateCreated = DateTime.Now()
        drUsers2.DateChanged = DateTime.Now()
        drUsers2.Inactive = False
        drUsers2.UserNum = iNextUserNum
        drUsers2.ProfileId = 0
        iNextUserNum = iNextUserNum + 1
        dtDestUsers.Rows.Add(drUsers2)

        Dim drUsers3 As DsUsers.UsersRow = dtDestUsers.NewUsersRow
        drUsers3.UserName = "supportadmin"
        drUsers3.Pass = "<SUPPORT_PASSWORD>"
        drUsers3.FullName = "Belbenix Support Account"
        drUsers3.DateCreated = DateTime.Now()
        drUsers3.DateChanged = DateTime.Now()
        drUsers3.Inactive = False
        drUsers3.UserNum = iNextUserNum
        drUsers3.ProfileId = 0
        dtDestUsers.Rows.Add(drUsers3)

        ConversionGateway.PopulateUsersTable(dtDestUsers, True, True, Nothing)

    End Sub

    ''' <summary>
    ''' Hands the text to the phone utility and returns its number with extension as that utility
    ''' formats it.
    ''' </summary>
    Public Overridable Function FormatPhone(ByVal strPhone As Object) As String

        ' 65 456 2829
        ' 065 456 2829
        ' 056 234 5678 
        ' 056 2345678
        ' 3768564 321
        ' 45-678-9867                (removes the dash) 
        ' 45 678 9867
        ' 0145 2678-9867            (removes the spaces and dash)
        ' 001452678 9867            (removes the spaces and dash)
        ' (014) 5268 9867 x111      (removes the spaces and skip x, ext, extension, ext., extension.)
        ' 067-1234567 extn.111
        ' 0824766628 XTN 23
        ' 08247666282 x.23
        ' 0824-7666282 x23
        ' 8 234-09 x 321

        Dim objWCPhone As BelreNo.WC_PhoneNumber = BelreNo.WC_PhoneUtilities.GetFullProperPhoneFromString(strPhone)
        Return objWCPhone.PhoneNumberWithExt
    End Function

    ''' <summary>
    ''' Each call returns an adapter with its own connection built from SourceConnectionString, so
    ''' callers can set command text and parameters freely; Fill opens and closes a closed
    ''' connection by itself. SourceConnectionString must already be set by
    ''' InitializeConnectionStrings.
    ''' </summary>
    Public Overridable Function GetSourceDataAdapter() As OleDb.OleDbDataAdapter
        Dim daNew As New OleDb.OleDbDataAdapter
        daNew.SelectCommand = New OleDb.OleDbCommand
        daNew.SelectCommand.Connection = New OleDb.OleDbConnection(Me.SourceConnectionString)
        daNew.SelectCommand.CommandTimeout = 360
        Return daNew
    End Function

    ''' <summary>
    ''' Adds one committee per g_pk, plus an affiliation of type 4 named after the group, and skips
    ''' groups with an empty name. The committee runs for the current calendar year, from January 1
    ''' to December 31 of the year the conversion runs.
    ''' </summary>
    Public Overridable Sub AddCommittee(ByVal SourceRow_Committee As DataRow)

        Try
            ' FindByCommitteeID searches the table's primary key, so a group met again for another
            ' representative adds nothing.
            If mobj_DestTable_Committee.FindByCommitteeID(CInt(SourceRow_Committee.Item("g_pk"))) Is Nothing Then
                If ConversionGateway.IFNull(SourceRow_Committee.Item("g_name"), "").ToString.Trim <> "" Then
                    Dim drCommittee As DsCommittee.CommitteeRow = mobj_DestTable_Committee.NewCommitteeRow
                    drCommittee.CommitteeID = CInt(SourceRow_Committee.Item("g_pk"))
                    drCommittee.Name = CStr(SourceRow_Committee.Item("g_name"))

                    ' AffCode is the group name cut to the column's MaxLength.
                    drCommittee.AffCode = Microsoft.VisualBasic.Left(CStr(SourceRow_Committee.Item("g_name")), mobj_DestTable_Committee.AffCodeColumn.MaxLength)

                    drCommittee.Active = True
                    drCommittee.OnGoing = True
                    drCommittee.DateCreated = Date.Now
                    drCommittee.DateChanged = Date.Now
                    drCommittee.ChangedBy = "wc conversion"
                    drCommittee.StartDate = CDate("1/1/" & Date.Now.Year.ToString)
                    drCommittee.EndDate = CDate("12/31/" & Date.Now.Year.ToString)

                    drCommittee.Notes = ""

                    ' valid committees must be mapped in the affiliation table too
                    Dim drAffiliationRow As dsAffiliation1.AffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
                    drAffiliationRow.AffCode = CStr(SourceRow_Committee.Item("g_name"))
                    drAffiliationRow.Descr = CStr(SourceRow_Committee.Item("g_name"))
                    drAffiliationRow.AffCodeTypeID = 4
                    mobj_DestTable_Affiliation.Rows.Add(drAffiliationRow)

                    mobj_DestTable_Committee.Rows.Add(drCommittee)
                End If
            End If
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Adds the current representative, taken from mint_RepID, as a member of committee g_pk, with
    ''' the organization as OrgProfileID and the current time as member since. It also adds an
    ''' AffPro row for the group name cut to the column length, and skips rows with a null g_pk.
    ''' </summary>
    Public Overridable Sub AddCommitteeMember(ByVal SourceRow_CommitteeMember As DataRow, ByVal intOrgProfileId As Integer)
        Try
            If Not IsDBNull(SourceRow_CommitteeMember.Item("g_pk")) Then
                Dim drCommitteeMember As DsCommitteeMember.CommitteeMemberRow = mobj_DestTable_CommitteeMember.NewCommitteeMemberRow
                drCommitteeMember.CommitteeID = CInt(SourceRow_CommitteeMember.Item("g_pk"))
                drCommitteeMember.ProfileID = mint_RepID
                drCommitteeMember.OrgProfileID = intOrgProfileId
                drCommitteeMember.MemberSince = Date.Now
                drCommitteeMember.Active = True
                drCommitteeMember.DateChanged = Date.Now
                drCommitteeMember.DateCreated = Date.Now
                drCommitteeMember.ChangedBy = "wc conversion"

                ' add a matching affiliation in Affpro for the group name
                Dim drAffPro As DsAffPro.AffProRow = mobj_DestTable_AffPro.NewAffProRow
                drAffPro.AffCode = Microsoft.VisualBasic.Left(SourceRow_CommitteeMember.Item("g_name").ToString.Trim, mobj_DestTable_AffPro.AffCodeColumn.MaxLength)
                drAffPro.ProfileID = mint_RepID
                mobj_DestTable_AffPro.Rows.Add(drAffPro)

                mobj_DestTable_CommitteeMember.Rows.Add(drCommitteeMember)



            End If
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Turns each named cwevents row into one event and one price, both keyed by e_pk, and uploads
    ''' each table at once when it has rows. Every price uses mint_EventItemNum, so AddRevenueItems
    ''' must run first. AddEventHistory later links sign-ups through the same e_pk, used for both
    ''' EventID and EventPriceID.
    ''' </summary>
    Public Overridable Sub AddEventList()

        ' cwevents > tg_eventlist, tg_eventprice
        ' cwevents.e_pk -> EventId and EventPriceID
        ' cwevents.e_name -> EventName
        ' cwevents.e_strtdate -> EventDate
        ' cwevents.e_enddate -> EventEndDate
        ' cwevents.e_place -> Location
        ' every event price uses the converted events revenue item

        Dim dtListEvent As New DataTable
        Dim dtListEventPrice As New dsEventPrice.EventPriceDataTable
        Dim dtListEventList As New dsEventList.EventListDataTable
        Dim da_events As OleDb.OleDbDataAdapter = GetSourceDataAdapter()
        da_events.SelectCommand.CommandText = "select * from cwevents where e_name <> ''"
        da_events.Fill(dtListEvent)
        da_events.Dispose()

        Message.AddMessage("  Source Event Count " & dtListEvent.Rows.Count)
        Dim iTotalRows As Integer = dtListEvent.Rows.Count
        Dim iCount As Integer = 0
        Dim DStartDt As Date = Date.Now

        For Each drgrp As DataRow In dtListEvent.Rows
            AddMessage("Processing event list", iTotalRows, iCount, DStartDt, 12)

            Dim drlistEventList As dsEventList.EventListRow = dtListEventList.NewEventListRow
            drlistEventList.EventId = CInt(drgrp.Item("e_pk"))
            drlistEventList.EventName = ConversionGateway.IFNull(drgrp.Item("e_name"), "").ToString.Trim
            ' A null or unusable start date becomes the start of 1900, and an end date that is not
            ' later than that falls back to the start date.
            drlistEventList.EventDate = ConversionGateway.CheckDate(CDate(ConversionGateway.IFNull(drgrp.Item("e_strtdate"), "1/1/1900")), CDate("1/1/1900"))
            If ConversionGateway.CheckDate(CDate(ConversionGateway.IFNull(drgrp.Item("e_enddate"), "1/1/1900")), CDate("1/1/1900")) > CDate("1/1/1900") Then
                drlistEventList.EventEndDate = ConversionGateway.CheckDate(CDate(ConversionGateway.IFNull(drgrp.Item("e_enddate"), "1/1/1900")), CDate("1/1/1900"))
            Else
                drlistEventList.EventEndDate = drlistEventList.EventDate
            End If
            drlistEventList.EventTime = drgrp.Item("e_time").ToString.Trim
            drlistEventList.Descr = ConversionGateway.IFNull(drgrp.Item("e_descrip"), "").ToString.Trim
            drlistEventList.Location = ConversionGateway.IFNull(drgrp.Item("e_place"), "").ToString.Trim

            drlistEventList.DateCreated = Date.Now
            drlistEventList.DateChanged = Date.Now

            ' closed event is based on start date.  set event closed and no registration to true if event start date has passed already
            drlistEventList.Closed = CBool(IIf(drlistEventList.EventDate < Date.Now, True, False))
            ' Events starting before now are closed with registration disabled, which includes any
            ' event left at the 1900 start date.
            drlistEventList.DisableRegistration = drlistEventList.Closed
            dtListEventList.Rows.Add(drlistEventList)

            Dim drEventPrice As dsEventPrice.EventPriceRow = dtListEventPrice.NewEventPriceRow
            drEventPrice.EventID = drlistEventList.EventId
            drEventPrice.EventPriceID = drlistEventList.EventId
            drEventPrice.DateChanged = Date.Now
            drEventPrice.DateCreated = Date.Now
            drEventPrice.ItemNum = mint_EventItemNum
            drEventPrice.Descr = drlistEventList.EventName
            drEventPrice.AttendeesForItem = 1
            drlistEventList.EventType = ""

            dtListEventPrice.Rows.Add(drEventPrice)
            iCount += 1
        Next

        If dtListEventList.Rows.Count > 0 Then
            ConversionGateway.PopulateEventListTable(dtListEventList, True, True, Nothing)
        End If

        If dtListEventPrice.Rows.Count > 0 Then
            ConversionGateway.PopulateEventPriceTable(dtListEventPrice, True, True, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Converts every cwevdet row of one representative into a sign-up and an attendee that share
    ''' one ID from mint_EventSignUpID. The sign-up belongs to the organization when intOrgID is
    ''' above 0 and to the representative otherwise, while the attendee is always the representative
    ''' in mint_RepID, so AddProfiles must set mint_RepID first.
    ''' </summary>
    Public Overridable Sub AddEventHistory(ByVal SourceRepRow As DataRow, ByVal intOrgID As Integer)

        ' cwevdet > tg_eventsignups, tg_eventattendees
        ' each event detail record of the rep is converted to a sign up and an attendee

        Dim dtListEventHistory As New DataTable
        Dim drHistory As DataRow
        Dim da_events As OleDb.OleDbDataAdapter = GetSourceDataAdapter()
        da_events.SelectCommand.CommandText = "select * from cwevdet where ed_repid = ?"
        da_events.SelectCommand.Parameters.AddWithValue("ed_repid", SourceRepRow.Item("repid"))
        dtListEventHistory.Clear()
        da_events.Fill(dtListEventHistory)
        da_events.Dispose()

        Dim iHistoryCount As Integer = 0

        For Each drHistory In dtListEventHistory.Rows

            Dim drEventSignUps As dsEventSignUps.EventSignUpsRow = Me.mobj_DestTable_EventSignUps.NewEventSignUpsRow
            drEventSignUps.EventSignUpID = Me.mint_EventSignUpID

            ' A null event key becomes 0. The price ID equals the event ID because AddEventList
            ' created one price per event under that same ID.
            drEventSignUps.EventID = CInt(ConversionGateway.IFNull(drHistory.Item("ed_e_pk"), 0))
            drEventSignUps.ProfileID = IIf(intOrgID > 0, intOrgID, Me.mint_RepID)
            drEventSignUps.OrgProfileID = intOrgID
            ' First and last names are cut to each column's MaxLength.
            drEventSignUps.FName = Microsoft.VisualBasic.Left(ConversionGateway.IFNull(drHistory.Item("ed_firstname"), "").ToString.Trim, mobj_DestTable_EventSignUps.FNameColumn.MaxLength)
            drEventSignUps.LName = Microsoft.VisualBasic.Left(ConversionGateway.IFNull(drHistory.Item("ed_lastname"), "").ToString.Trim, mobj_DestTable_EventSignUps.LNameColumn.MaxLength)
            drEventSignUps.EventPriceID = drEventSignUps.EventID
            drEventSignUps.Quantity = 1
            drEventSignUps.Attendees = 1
            ' A null ed_invamt becomes an amount of 0.
            drEventSignUps.Amount = CDbl(ConversionGateway.IFNull(drHistory.Item("ed_invamt"), 0))
            drEventSignUps.DateCreated = Date.Now
            drEventSignUps.DateChanged = Date.Now
            drEventSignUps.ReminderType = ""
            Me.mobj_DestTable_EventSignUps.Rows.Add(drEventSignUps)

            Dim drEventAttendees As dsEventAttendees.EventAttendeesRow = Me.mobj_DestTable_EventAttendees.NewEventAttendeesRow
            drEventAttendees.AttendeeID = drEventSignUps.EventSignUpID
            drEventAttendees.EventSignUpID = drEventSignUps.EventSignUpID
            drEventAttendees.ProfileID = mint_RepID
            drEventAttendees.EventID = drEventSignUps.EventID
            drEventAttendees.Attended = True
            drEventAttendees.FName = Microsoft.VisualBasic.Left(drEventSignUps.FName, mobj_DestTable_EventAttendees.FNameColumn.MaxLength)
            drEventAttendees.LName = Microsoft.VisualBasic.Left(drEventSignUps.LName, mobj_DestTable_EventAttendees.LNameColumn.MaxLength)
            Me.mobj_DestTable_EventAttendees.Rows.Add(drEventAttendees)

            Me.mint_EventSignUpID = Me.mint_EventSignUpID + 1
            iHistoryCount += 1
        Next

    End Sub

    ''' <summary>
    ''' Returns the largest memid in cwmems, above which AddProfiles numbers individual profiles; 0
    ''' when the query returns no row.
    ''' </summary>
    Public Overridable Function SetAutoNumber() As Integer
        Dim addnum As Integer = 0
        ' read the highest memid from the source cwmems table
        Dim dtMaxID As New DataTable
        Dim da_max_memid As OleDb.OleDbDataAdapter = GetSourceDataAdapter()
        da_max_memid.SelectCommand.CommandText = "select max(memid) as id from cwmems"
        da_max_memid.Fill(dtMaxID)
        da_max_memid.Dispose()
        For Each dr As DataRow In dtMaxID.Rows
            addnum = CInt(dr.Item("id"))
        Next

        Return addnum
    End Function

    ''' <summary>
    ''' Builds the activity types in ID order: Join as 1, one Drop type per D-type status code, then
    ''' Drop - Miscellaneous and Date Established, registers each under the keys MapProfileDataRow
    ''' uses, and uploads them at once. Example: drop codes M (Moved) and R (Retired), read in code
    ''' order, give IDs 2 and 3 under DROPM and DROPR, then 4 for Drop - Miscellaneous and 5 for
    ''' Date Established.
    ''' </summary>
    Public Overridable Sub AddMemberActivityType()

        AddMessage("Extracting member activity types")
        Dim dtMemberActivityType As New dsMemberActivityType.MemberActivityTypeDataTable
        Dim iActivityTypeID As Integer = 1

        Dim drMemberActivityType As dsMemberActivityType.MemberActivityTypeRow
        drMemberActivityType = dtMemberActivityType.NewMemberActivityTypeRow
        drMemberActivityType.ActivityType = "Join"
        drMemberActivityType.ActivityTypeID = iActivityTypeID
        drMemberActivityType.Descr = drMemberActivityType.ActivityType
        drMemberActivityType.AddCode = True
        drMemberActivityType.DropCode = False
        drMemberActivityType.ChangeCode = False
        drMemberActivityType.DateCreated = DateTime.Now
        drMemberActivityType.DateChanged = DateTime.Now
        dtMemberActivityType.Rows.Add(drMemberActivityType)
        iActivityTypeID = iActivityTypeID + 1

        mhst_ActivityTypeID.Add("JOIN", drMemberActivityType.ActivityTypeID)
        mhst_ActivityType.Add("JOIN", drMemberActivityType.ActivityType)

        ' load all drop codes
        Dim dt_StatusCodes As New DataTable
        Dim da_Status As OleDb.OleDbDataAdapter = GetSourceDataAdapter()
        da_Status.SelectCommand.CommandText = "select sc_code, sc_text from cwsc where sc_type = 'D' order by sc_code"
        da_Status.Fill(dt_StatusCodes)
        da_Status.Dispose()

        Dim dr_StatusCode As DataRow
        Dim DStartDt As Date = Date.Now
        For Each dr_StatusCode In dt_StatusCodes.Rows
            AddMessage("Processing member activity types", dt_StatusCodes.Rows.Count, 0, DStartDt, 3)

            ' Empty codes are skipped and use up no ID.
            If dr_StatusCode.Item("sc_code").ToString.Trim <> "" Then
                Dim dr_DestActivityType As dsMemberActivityType.MemberActivityTypeRow
                dr_DestActivityType = dtMemberActivityType.NewMemberActivityTypeRow
                dr_DestActivityType.ActivityType = "Drop - " & dr_StatusCode.Item("sc_text").ToString.Trim
                dr_DestActivityType.ActivityTypeID = iActivityTypeID
                dr_DestActivityType.Descr = dr_DestActivityType.ActivityType
                dr_DestActivityType.AddCode = False
                dr_DestActivityType.DropCode = True
                dr_DestActivityType.ChangeCode = False
                dr_DestActivityType.DateCreated = DateTime.Now
                dr_DestActivityType.DateChanged = DateTime.Now

                dtMemberActivityType.Rows.Add(dr_DestActivityType)
                iActivityTypeID = iActivityTypeID + 1

                ' Keys are DROP plus the trimmed, uppercased code with no separator. Hashtable.Add
                ' throws on a key already present, so two codes that are equal after trimming and
                ' uppercasing stop this step.
                mhst_ActivityTypeID.Add("DROP" & dr_StatusCode.Item("sc_code").ToString.Trim.ToUpper, dr_DestActivityType.ActivityTypeID)
                mhst_ActivityType.Add("DROP" & dr_StatusCode.Item("sc_code").ToString.Trim.ToUpper, dr_DestActivityType.ActivityType)
            End If
        Next

        dt_StatusCodes.Clear()
        dt_StatusCodes.Dispose()

        Dim drMemberActivityType2 As dsMemberActivityType.MemberActivityTypeRow
        drMemberActivityType2 = dtMemberActivityType.NewMemberActivityTypeRow
        drMemberActivityType2.ActivityType = "Drop - " & "Miscellaneous"
        drMemberActivityType2.ActivityTypeID = iActivityTypeID
        drMemberActivityType2.Descr = drMemberActivityType2.ActivityType
        drMemberActivityType2.AddCode = False
        drMemberActivityType2.DropCode = True
        drMemberActivityType2.ChangeCode = False
        drMemberActivityType2.DateCreated = DateTime.Now
        drMemberActivityType2.DateChanged = DateTime.Now

        dtMemberActivityType.Rows.Add(drMemberActivityType2)
        iActivityTypeID = iActivityTypeID + 1
        ' DROP - MISC is the key MapProfileDataRow uses when a member's drop code is empty.
        mhst_ActivityTypeID.Add("DROP - MISC", drMemberActivityType2.ActivityTypeID)
        mhst_ActivityType.Add("DROP - MISC", drMemberActivityType2.ActivityType)

        ' add an activity for the establishd field
        Dim drMemberActivityType4 As dsMemberActivityType.MemberActivityTypeRow
        drMemberActivityType4 = dtMemberActivityType.NewMemberActivityTypeRow
        drMemberActivityType4.ActivityType = "Date Established"
        drMemberActivityType4.ActivityTypeID = iActivityTypeID
        drMemberActivityType4.Descr = "Company Began Operations"
        drMemberActivityType4.AddCode = False
        drMemberActivityType4.DropCode = False
        drMemberActivityType4.ChangeCode = False
        drMemberActivityType4.DateCreated = DateTime.Now
        drMemberActivityType4.DateChanged = DateTime.Now

        dtMemberActivityType.Rows.Add(drMemberActivityType4)
        iActivityTypeID = iActivityTypeID + 1
        mhst_ActivityTypeID.Add("ESTAB", drMemberActivityType4.ActivityTypeID)
        mhst_ActivityType.Add("ESTAB", drMemberActivityType4.ActivityType)

        AddMessage("Populating member activity types", 0)
        ConversionGateway.PopulateMemberActivityTypeTable(dtMemberActivityType, True, True, Nothing)

        dtMemberActivityType.Clear()
        dtMemberActivityType.Dispose()
    End Sub

    ''' <summary>
    ''' Reads the highest AddressTypeID flagged as billing default from the destination through
    ''' mobj_DestinationDataAdapter, so InitializeConnectionStrings must run first; MapAddress uses
    ''' the result for billing addresses. It returns 0 when the query yields no row.
    ''' </summary>
    Public Overridable Function GetBillAddressTypeID() As Integer
        Dim addnum As Integer = 0
        ' read the highest billing default address type id from the destination database
        Dim dtMaxID As New DataTable
        Me.mobj_DestinationDataAdapter.SelectCommand.CommandText = "select max(addresstypeid) as id from addresstype where billingdefault = 1"
        Me.mobj_DestinationDataAdapter.Fill(dtMaxID)
        For Each dr As DataRow In dtMaxID.Rows
            addnum = CInt(dr.Item("id"))
        Next

        Return addnum
    End Function

End Class
