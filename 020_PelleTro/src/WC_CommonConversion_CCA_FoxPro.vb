' Converts a FoxPro membership database, read through the vfpoledb OLE DB provider, into the typed
' tables of a SQL Server destination. InitializeSettings registers fixed options and
' InitializeDynamicSettings adds one choice per source status code. InitializeConnectionStrings
' builds both connections and the ConversionGateway, and InitializeConversion then looks up or
' creates ids that later steps read. RunConversion calls the Add methods in a fixed order: some
' upload their tables at once, while most append rows to shared field tables that
' PopulateTargetDatabase uploads at the end. Counters and de-duplication lists held in fields link
' organizations, individuals, invoices, payments and events across these calls.
Imports WelviNo
Imports BelreNo

<Serializable()> _
Public Class WC_CommonConversion_CCA_FoxPro
    Inherits WC_ConversionBase
    Implements IWC_Conversion

    ''' <summary>
    ''' The numeric values are what AddProfilePhone stores in ProfilePhone.PhoneType through
    ''' Convert.ToInt32, so Work is written as 1, Fax as 2 and Home as 3; renumbering a member
    ''' changes the stored data.
    ''' </summary>
    Public Enum ProfilePhoneType
        Work = 1
        Fax = 2
        Home = 3
    End Enum

    ''' <summary>
    ''' Member names double as setting keys: both helpers below turn a member into its name with
    ''' System.Enum.GetName, so renaming a member changes which stored setting is found. The
    ''' explicit numbers leave gaps (2 jumps to 9, 12 jumps to 14), giving Custom 1,
    ''' Destination_Database_ServerName 9 and Revenue_Items_Source 16; no lookup in this class uses
    ''' these numbers.
    ''' </summary>
    Public Enum ConversionSettingEnum
        None = 0
        Custom
        FoxPro_Data_Folder_Path
        Destination_Database_ServerName = 9
        Destination_Database_Catalog_Name
        Destination_Database_Username
        Destination_Database_Password
        Overwrite_Existing_Data = 14
        Convert_Users
        Revenue_Items_Source
    End Enum

    ''' <summary>
    ''' Looks a setting up by the enum member's name through the base GetConversionSetting, e.g.
    ''' Convert_Users becomes the key "Convert_Users". Callers read .Value.ToString straight off the
    ''' result, so the matching setting has to be in ConversionSettings already; InitializeSettings
    ''' adds all eight fixed ones.
    ''' </summary>
    Public Function GetConversionSettingFromEnum(ByVal objEnum As ConversionSettingEnum) As WC_ConversionSetting

        Dim _WC_NameValue As New WC_ConversionSetting
        Return Me.GetConversionSetting(System.Enum.GetName(GetType(ConversionSettingEnum), objEnum))

    End Function

    ''' <summary>
    ''' Builds a blank setting whose Name is the member's name, which is the key
    ''' GetConversionSettingFromEnum later searches for. Custom is the one member that leaves Name
    ''' unset, so a caller passing Custom has to name the setting itself.
    ''' </summary>
    Public Function CreateConversionSettingFromEnum(ByVal objEnum As ConversionSettingEnum) As WC_ConversionSetting

        Dim _WC_ConversionSetting As New WC_ConversionSetting

        If objEnum <> ConversionSettingEnum.Custom Then
            _WC_ConversionSetting.Name = System.Enum.GetName(GetType(ConversionSettingEnum), objEnum)
        End If

        Return _WC_ConversionSetting

    End Function


    ''' <summary>
    ''' Both destination objects are replaced in InitializeConnectionStrings; the adapter's
    ''' SelectCommand is reused by InsertDateEstablishedActivityType and InsertSecondaryAddressType,
    ''' so those two can only run after the connection strings exist.
    ''' </summary>
    Private mobj_DestinationConnectionObject As New SqlClient.SqlConnection
    Private mobj_DestinationDataAdapter As SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Running profile number for individuals: RunConversion seeds it with max(mem.id) from
    ''' SetAutoNumber, and AddProfiles adds one per rep row, so individual ids start just above
    ''' every organization id. With a highest mem.id of 500, the first rep becomes profile 501.
    ''' </summary>
    Private mint_ProfileAutoNumber As Integer = 0


    'source objects
    Private mobj_SourceConnectionObject As OleDb.OleDbConnection
    ''' <summary>
    ''' Created in InitializeConnectionStrings, but the Add methods below mostly take a fresh
    ''' adapter from GetSourceDataAdapter instead, each with its own connection.
    ''' </summary>
    Private mobj_SourceDataAdapter As OleDb.OleDbDataAdapter


    ''' <summary>
    ''' Receives every selected mem row in AddProfiles; Fill appends into it, so rows from an
    ''' earlier call would still be in the table.
    ''' </summary>
    Private mobj_SourceTable_Profile As New DataTable
    ''' <summary>
    ''' The typed destination tables declared from here on gather rows during the Add methods and
    ''' are uploaded together by PopulateTargetDatabase; RevenueItem, Accounts, ListingCategory and
    ''' Listing are the exceptions, uploaded inside their own Add methods.
    ''' </summary>
    Private mobj_DestTable_Profile As New dsProfile.ProfileDataTable
    Private mobj_DestTable_ProfileRelations As New dsProfileRelations.ProfileRelationsDataTable
    Private mobj_DestTable_Member As New dsMember.MemberDataTable
    Private mobj_DestTable_Billing As New dsBilling.BillingDataTable
    Private mobj_DestTable_MemberType As New dsMemberType.MemberTypeDataTable
    ''' <summary>
    ''' Upper-cased membership descriptions already turned into MemberType rows, so "Active" and
    ''' "ACTIVE" produce a single row.
    ''' </summary>
    Private marl_MemberType As New ArrayList
    ''' <summary>
    ''' Source rep ids already converted. The rep query returns one row per rep attribute, so this
    ''' list keeps a rep with several attributes from becoming several profiles.
    ''' </summary>
    Private marl_INDID As New ArrayList
    ''' <summary>
    ''' Maps each trimmed attr.id2 code to its description; filled once by Fill_ATTR during
    ''' InitializeConversion and read by GetStatusCodes to name affiliations.
    ''' </summary>
    Private mhst_ATTR As New Hashtable
    Private mobj_DestTable_ProfileAddress As New dsProfileAddress.ProfileAddressDataTable
    Private mobj_DestTable_ProfilePhone As New dsProfilePhone.ProfilePhoneDataTable
    Private mobj_DestTable_ProfileNotes As New dsProfileNotes.ProfileNotesDataTable
    Private mobj_DestTable_AffPro As New DsAffPro.AffProDataTable
    Private mobj_DestTable_Affiliation As New dsAffiliation1.AffiliationDataTable
    ''' <summary>
    ''' Affiliation codes already added to mobj_DestTable_Affiliation by MapAffPro: "Member" and
    ''' "All" are stored as written, every other code upper-cased, so later codes are matched
    ''' without regard to case.
    ''' </summary>
    Private marl_Aff As New ArrayList
    Private mobj_DestTable_MemberActivity As New dsMemberActivity.MemberActivityDataTable
    Private mobj_DestTable_RevenueItem As New DsRevenueItems.RevenueItemsDataTable
    Private mobj_DestTable_Accounts As New dsAccounts1.AccountsDataTable
    Private mobj_SourceTable_ListingCategory As New DataTable
    Private mobj_DestTable_ListingCategory As New dsListingCategory.ListingCategoryDataTable
    Private mobj_DestTable_Listing As New dsListing.ListingDataTable
    Private mobj_DestTable_Committee As New DsCommittee.CommitteeDataTable
    Private mobj_DestTable_CommitteeMember As New DsCommitteeMember.CommitteeMemberDataTable
    Private mobj_DestTable_EventSignUps As New dsEventSignUps.EventSignUpsDataTable
    Private mobj_DestTable_EventAttendees As New dsEventAttendees.EventAttendeesDataTable
    Private mobj_DestTable_Invoice As New dsInvoice.InvoiceDataTable
    Private mobj_DestTable_InvoiceLineItem As New dsInvoiceLineItem.InvoiceLineItemDataTable
    Private mobj_DestTable_InvoicePayments As New dsInvoicePayments.InvoicePaymentsDataTable
    Private mobj_DestTable_PaymentHeader As New dsPaymentHeader.PaymentHeaderDataTable
    Private mobj_DestTable_Adjustments As New dsAdjustments.AdjustmentsDataTable
    ''' <summary>
    ''' Profile id of the individual currently being converted; AddProfiles sets it before calling
    ''' AddEventHistory, AddCommitteeMember and MapProfileDataRow, which read it from this field
    ''' rather than receive it as a parameter.
    ''' </summary>
    Private mint_RepID As Integer = 0
    ''' <summary>
    ''' Item number of the first revenue item whose name marks it as dues, found in AddRevenueItems;
    ''' it stays 0 when none matches, and AddBilling writes it into every billing row.
    ''' </summary>
    Private mint_DuesItemNum As Integer = 0
    ''' <summary>
    ''' Ids for invoice line items, payments and adjustments start at 1 and are each advanced by
    ''' AddTransactions after every row of that kind, so they are unique across all profiles in one
    ''' run.
    ''' </summary>
    Private mint_InvoiceLineItemID As Integer = 1
    Private mint_PaymentID As Integer = 1
    Private mint_AdjustmentID As Integer = 1
    ''' <summary>
    ''' Invoice document numbers (tran.docid) already converted; AddTransactions skips a docid seen
    ''' before, so an invoice whose debits appear on several rows or several profiles is written
    ''' once.
    ''' </summary>
    Private marl_InvoiceNum As New ArrayList
    Private mbol_FirstInvoiceInsert As Boolean = True
    Private mbol_FirstInvoiceLineItemInsert As Boolean = True
    Private mbol_FirstInvoicePaymentInsert As Boolean = True
    Private mbol_FirstPaymentHeaderInsert As Boolean = True
    Private mbol_FirstAdjustmentInsert As Boolean = True
    ''' <summary>
    ''' Item number of the catch-all event revenue item appended at the end of AddRevenueItems;
    ''' AddEventList puts it on every event price, so AddRevenueItems has to run first.
    ''' </summary>
    Private mint_EventItemNum As Integer = 0
    ''' <summary>
    ''' Starts at 1 and rises by one per evtrep row in AddEventHistory; each attendee row reuses the
    ''' sign-up's id as its own AttendeeID.
    ''' </summary>
    Private mint_EventSignUpID As Integer = 1
    Private mbol_FirstEventSignUpsInsert As Boolean = True
    ''' <summary>
    ''' Activity type id for "Date Established" and address type id for "Secondary Address", found
    ''' or created in the destination by InitializeConversion and stamped on rows during
    ''' AddProfiles.
    ''' </summary>
    Private mint_DateEstablishedActivityTypeID As Integer = 0
    Private mint_SecondaryAddressTypeID As Integer = 0
    ''' <summary>
    ''' Status codes picked in the dynamic settings, filled by RunConversion. The first list holds
    ''' every code not set to None and feeds the AddProfiles SQL filter; the member and prospect
    ''' lists set the Member and Prospect flags in MapProfileDataRow.
    ''' </summary>
    Private mobj_ListStatusCodesToConvert As New List(Of String)
    Private mobj_ListMemberStatusCodesToConvert As New List(Of String)
    Private mobj_ListPropsectStatusCodesToConvert As New List(Of String)
    Private mobj_ListOtherStatusCodesToConvert As New List(Of String)
    ''' <summary>
    ''' One entry per selected mem row, with the same source id in Value1 and Value2;
    ''' GetProfileIDFromCCAID searches Value2 and returns Value1, so an organization's profile id
    ''' equals its source mem id.
    ''' </summary>
    Private mobj_ProfileIDLookup As New List(Of WC_NameValueValue)

    ''' <summary>
    ''' Sets the display name and conversion type, and flags that further settings are added at run
    ''' time by InitializeDynamicSettings.
    ''' </summary>
    Public Sub New()
        Me.Name = "CC Assist FoxPro Conversion"
        Me.ConversionType = WC_ConversionBase.ConversionTypeEnum.CCAssist_FoxPro
        Me.HasDynamicSettings = True
    End Sub


#Region "IWC_Conversion Members"

    ''' <summary>
    ''' Registers the eight fixed settings, added to ConversionSettings in the order listed at the
    ''' end. Defaults: overwrite and user conversion both True, folder path and credentials empty,
    ''' server the local machine name. Revenue_Items_Source gets only a picklist; AddRevenueItems
    ''' and AddTransactions compare its value lower-cased to "batches", and anything else, including
    ''' an unset value, takes the accounts path.
    ''' </summary>
    Public Overridable Sub InitializeSettings() Implements IWC_Conversion.InitializeSettings
        AddMessage("Intializing Settings " & Me.Name)

        Dim _WC_ConversionSetting_OverwriteExistingData As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Overwrite_Existing_Data)
        _WC_ConversionSetting_OverwriteExistingData.Description = "Please specify true if you want to clear all tables before doing the conversion."
        _WC_ConversionSetting_OverwriteExistingData.DataType = GetType(Boolean)
        _WC_ConversionSetting_OverwriteExistingData.Value = True

        Dim _WC_ConversionSetting_ConvertUsers As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Convert_Users)
        _WC_ConversionSetting_ConvertUsers.Description = "Please specify true if you want to convert system users from CC Assist."
        _WC_ConversionSetting_ConvertUsers.DataType = GetType(Boolean)
        _WC_ConversionSetting_ConvertUsers.Value = True

        Dim _WC_ObservableCollection_RevenueItemSources As New WC_ObservableCollection(Of WC_NameValue)
        _WC_ObservableCollection_RevenueItemSources.Add(New WC_NameValue("Accounts", "Accounts"))
        _WC_ObservableCollection_RevenueItemSources.Add(New WC_NameValue("Batches", "Batches"))

        Dim _WC_ConversionSetting_RevenueItemSource As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Revenue_Items_Source)
        _WC_ConversionSetting_RevenueItemSource.Description = "Please select the source CC Assist table for revenue items."
        _WC_ConversionSetting_RevenueItemSource.DataType = GetType(String)
        _WC_ConversionSetting_RevenueItemSource.ValuesPicklist = _WC_ObservableCollection_RevenueItemSources

        Dim _WC_ConversionSetting_SourceDataFolderPath As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.FoxPro_Data_Folder_Path)
        _WC_ConversionSetting_SourceDataFolderPath.Description = "Please enter the folder path to the source FoxPro data files."
        _WC_ConversionSetting_SourceDataFolderPath.DataType = GetType(String)
        _WC_ConversionSetting_SourceDataFolderPath.ValueIsFolderLookUp = True
        _WC_ConversionSetting_SourceDataFolderPath.ValueIsEditable = False
        _WC_ConversionSetting_SourceDataFolderPath.Value = ""

        Dim _WC_ConversionSetting_DestinationServerName As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_ServerName)
        _WC_ConversionSetting_DestinationServerName.Description = "Please enter the server name where your Belbenix Connect SQL Server database resides."
        _WC_ConversionSetting_DestinationServerName.DataType = GetType(String)
        _WC_ConversionSetting_DestinationServerName.Value = My.Computer.Name

        Dim _WC_ConversionSetting_DestinationCatalogName As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Catalog_Name)
        _WC_ConversionSetting_DestinationCatalogName.Description = "Please enter the catalog name of your Belbenix Connect SQL Server database."
        _WC_ConversionSetting_DestinationCatalogName.DataType = GetType(String)
        _WC_ConversionSetting_DestinationCatalogName.Value = ""

        Dim _WC_ConversionSetting_DestinationUsername As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Username)
        _WC_ConversionSetting_DestinationUsername.Description = "Please enter your Belbenix Connect SQL Server database username."
        _WC_ConversionSetting_DestinationUsername.DataType = GetType(String)
        _WC_ConversionSetting_DestinationUsername.Value = ""

        Dim _WC_ConversionSetting_DestinationPassword As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Password)
        _WC_ConversionSetting_DestinationPassword.Description = "Please enter your Belbenix Connect SQL Server database password."
        _WC_ConversionSetting_DestinationPassword.DataType = GetType(String)
        _WC_ConversionSetting_DestinationPassword.Value = ""

        Me.ConversionSettings.Add(_WC_ConversionSetting_OverwriteExistingData)
        Me.ConversionSettings.Add(_WC_ConversionSetting_ConvertUsers)
        Me.ConversionSettings.Add(_WC_ConversionSetting_RevenueItemSource)
        Me.ConversionSettings.Add(_WC_ConversionSetting_SourceDataFolderPath)
        Me.ConversionSettings.Add(_WC_ConversionSetting_DestinationServerName)
        Me.ConversionSettings.Add(_WC_ConversionSetting_DestinationCatalogName)
        Me.ConversionSettings.Add(_WC_ConversionSetting_DestinationUsername)
        Me.ConversionSettings.Add(_WC_ConversionSetting_DestinationPassword)

    End Sub

    ''' <summary>
    ''' Builds both connection strings from the current setting values, so the folder path and
    ''' destination settings must be filled in before it runs. The FoxPro string points the vfpoledb
    ''' provider at the data folder with machine collation; the SQL Server string uses the given
    ''' user and password. Both select commands get a 360-second timeout.
    ''' </summary>
    Public Overridable Sub InitializeConnectionStrings() Implements IWC_Conversion.InitializeConnectionStrings

        Me.SourceConnectionString = "Provider=vfpoledb.1;Data Source=" & Me.GetConversionSettingFromEnum(ConversionSettingEnum.FoxPro_Data_Folder_Path).Value.ToString & ";Collating Sequence=machine;"

        Me.DestinationConnectionString = "Data Source=" & Me.GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_ServerName).Value.ToString & ";Initial Catalog=" & Me.GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Catalog_Name).Value.ToString & ";User ID=" & Me.GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Username).Value.ToString & ";Password=" & Me.GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Password).Value.ToString

        mobj_SourceConnectionObject = New OleDb.OleDbConnection(SourceConnectionString)
        mobj_SourceDataAdapter = New OleDb.OleDbDataAdapter
        mobj_SourceDataAdapter.SelectCommand = New OleDb.OleDbCommand
        mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
        mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360

        mobj_DestinationConnectionObject = New SqlClient.SqlConnection(DestinationConnectionString)
        mobj_DestinationDataAdapter = New SqlClient.SqlDataAdapter
        mobj_DestinationDataAdapter.SelectCommand = New SqlClient.SqlCommand
        mobj_DestinationDataAdapter.SelectCommand.Connection = mobj_DestinationConnectionObject
        mobj_DestinationDataAdapter.SelectCommand.CommandTimeout = 360

        ' ConversionGateway has to exist before InitializeConversion, whose two Insert methods
        ' call through it, as do most Add methods.
        ConversionGateway = New Belbenix_Conversion(Me.DestinationConnectionString)

    End Sub

    ''' <summary>
    ''' Checks the source folder, then prepares ids and lookups that AddProfiles relies on. When the
    ''' folder does not exist the message is posted and Thread.Abort on the current thread raises
    ''' ThreadAbortException at once, so Exit Sub is not reached and the exception passes out
    ''' through the Catch.
    ''' </summary>
    Public Overridable Sub InitializeConversion() Implements IWC_Conversion.InitializeConversion
        Try
            Dim _strPath As String = Me.GetConversionSettingFromEnum(ConversionSettingEnum.FoxPro_Data_Folder_Path).Value.ToString
            If Not (System.IO.Directory.Exists(_strPath)) Then
                Me.AddMessage("The Path " & _strPath & " is invalid.")
                Threading.Thread.CurrentThread.Abort()
                Exit Sub
            End If

            ' These two use mobj_DestinationDataAdapter and ConversionGateway, and Fill_ATTR needs
            ' the source connection string, so all three depend on InitializeConnectionStrings
            ' having run; their results are read later in RunConversion.
            InsertDateEstablishedActivityType()
            InsertSecondaryAddressType()
            Fill_ATTR()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Builds one setting per row of the source stat table, so the connection strings are rebuilt
    ''' first from the current folder path. Each setting offers Member, Prospect, Other and None,
    ''' the exact values RunConversion compares after lower-casing. Every call adds a complete new
    ''' set of settings.
    ''' </summary>
    Public Overridable Sub InitializeDynamicSettings() Implements IWC_Conversion.InitializeDynamicSettings
        Me.InitializeConnectionStrings()

        Dim _DataTable_StatusCodes As New DataTable
        Dim _OleDbDataAdapter As OleDb.OleDbDataAdapter = Me.GetSourceDataAdapter
        ' Ordering by id2 lists the generated settings in status-code order.
        _OleDbDataAdapter.SelectCommand.CommandText = "select stat.desc, stat.id2 from stat order by id2"
        _OleDbDataAdapter.Fill(_DataTable_StatusCodes)
        _OleDbDataAdapter.Dispose()

        For Each _DataRow_StatusCode As DataRow In _DataTable_StatusCodes.Rows
            ' The name layout matters: RunConversion finds these settings by the "status code"
            ' prefix and reads the code at position 12. For id2 "A" and desc "Active" the name is
            ' "Status Code A - Active".
            Dim _WC_ConversionSetting As New WC_ConversionSetting("Status Code " & _DataRow_StatusCode("id2").ToString.Trim & " - " & _DataRow_StatusCode("desc").ToString.Trim, _
                                                                  False, _
                                                                  "    How would you like to convert status code " & _DataRow_StatusCode("id2").ToString)
            _WC_ConversionSetting.DynamicSetting = True
            _WC_ConversionSetting.DataType = GetType(String)

            ' None is the default, so a status the user leaves untouched is not converted.
            _WC_ConversionSetting.Value = "None"
            Dim _WC_ObservableCollection_ProfileType As New WC_ObservableCollection(Of WC_NameValue)
            _WC_ObservableCollection_ProfileType.Add(New WC_NameValue("As a Member", "Member"))
            _WC_ObservableCollection_ProfileType.Add(New WC_NameValue("As a Prospect", "Prospect"))
            _WC_ObservableCollection_ProfileType.Add(New WC_NameValue("As Neither a Prospect Nor a Member", "Other"))
            _WC_ObservableCollection_ProfileType.Add(New WC_NameValue("Do Not Convert", "None"))
            _WC_ConversionSetting.ValuesPicklist = _WC_ObservableCollection_ProfileType

            Me.ConversionSettings.Add(_WC_ConversionSetting)
        Next _DataRow_StatusCode

        Me.DynamicSettingsLoaded = True

    End Sub

    ''' <summary>
    ''' Turns the status-code choices into lists, runs the Add methods in an order that satisfies
    ''' their dependencies, and finally uploads the gathered tables. Any exception is logged through
    ''' AddMessage and not rethrown, so tables an Add method had already uploaded before the failure
    ''' stay in the destination.
    ''' </summary>
    Public Overridable Sub RunConversion() Implements IWC_Conversion.RunConversion
        Try
            Me.AddMessage("Running Conversion " & Me.Name)

            ' Seeds the individual profile counter with the highest mem.id, so every rep id issued
            ' later is larger than any organization id.
            mint_ProfileAutoNumber = Me.SetAutoNumber()
            AddMessage("MAX MemID " & mint_ProfileAutoNumber)

            'If user checked one to convert, add it to the list
            For Each _WC_ConversionSetting As WC_ConversionSetting In Me.ConversionSettings
                ' Only the dynamic status-code settings have names beginning "Status Code"; the
                ' lower-cased comparison picks them out of the whole settings list.
                If _WC_ConversionSetting.Name.ToLower.StartsWith("status code") Then
                    _WC_ConversionSetting.Name.Replace("status code", "").Trim()
                    ' "Status Code " is 12 characters long, so position 12 holds the first
                    ' character of id2; exactly one character is taken, e.g. "Status Code A -
                    ' Active" yields "A".
                    Dim _strStatusCode As String = _WC_ConversionSetting.Name.Substring(12, 1)
                    Dim _strConversionType As String = _WC_ConversionSetting.Value.tolower.trim
                    ' Member, Prospect and Other codes all enter the master list that selects mem
                    ' rows; Other also goes to its own list but sets neither the Member nor the
                    ' Prospect flag.
                    If _strConversionType <> "none" Then 'None = do not convert
                        mobj_ListStatusCodesToConvert.Add(_strStatusCode)
                    End If
                    If _strConversionType = "member" Then
                        mobj_ListMemberStatusCodesToConvert.Add(_strStatusCode)
                    End If
                    If _strConversionType = "prospect" Then
                        mobj_ListPropsectStatusCodesToConvert.Add(_strStatusCode)
                    End If
                    If _strConversionType = "other" Then
                        mobj_ListOtherStatusCodesToConvert.Add(_strStatusCode)
                    End If

                End If
            Next _WC_ConversionSetting

            ' Runs first because it fills the revenue item table that AddTransactions searches
            ' during AddProfiles, and sets mint_DuesItemNum for AddBilling and mint_EventItemNum
            ' for AddEventList.
            AddRevenueItems()
            ' Must precede AddListing, which resolves profile ids through mobj_ProfileIDLookup
            ' filled here.
            AddProfiles()
            ' AddReferralType and AddContactType read distinct type names from the destination
            ' referralsummary and contact tables, so each follows the method that uploads those
            ' rows.
            AddReferralSummary()
            AddReferralType(True)
            AddContact()
            AddContactType(True)

            AddEventList()

            ' Categories are uploaded and kept in mobj_DestTable_ListingCategory before AddListing
            ' maps busid values through GetCategoryID.
            AddListingCategory()
            AddListing()

            ' User conversion stays off unless the setting holds a boolean, and then follows its
            ' value.
            Dim _bolConvertCompanyUsers As Boolean = False
            Dim _WC_ConversionSetting_ConvertUsers As WC_ConversionSetting = GetConversionSettingFromEnum(ConversionSettingEnum.Convert_Users)
            If _WC_ConversionSetting_ConvertUsers.ValueIsBoolean Then
                _bolConvertCompanyUsers = Convert.ToBoolean(_WC_ConversionSetting_ConvertUsers.Value)
            End If

            If _bolConvertCompanyUsers Then
                AddUsers()
            End If

            ' AddMemGrp only appends AffPro rows, so it has to run before PopulateTargetDatabase
            ' uploads that table.
            AddMemGrp()
            PopulateTargetDatabase()

        Catch ex As Exception
            Me.AddMessage("Error Captured:  " & ex.ToString() & " " & Date.Now.ToString().Trim(), 0, 0, Date.Now, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Uploads the gathered destination tables in a fixed order, starting with affiliations and
    ''' profiles. The overwrite flag defaults to False when the setting is not a boolean;
    ''' ProfileAddress, ProfilePhone and AffPro receive False in that position regardless. After
    ''' each upload its row count is added to the running total shown in progress messages.
    ''' </summary>
    Public Overridable Sub PopulateTargetDatabase()
        Dim _WC_ConversionSetting_OverwriteExistingData As WC_ConversionSetting = GetConversionSettingFromEnum(ConversionSettingEnum.Overwrite_Existing_Data)
        Dim _bolOverwriteExistingData As Boolean
        If _WC_ConversionSetting_OverwriteExistingData.ValueIsBoolean Then
            'Is this a boolean datatype?
            _bolOverwriteExistingData = Convert.ToBoolean(_WC_ConversionSetting_OverwriteExistingData.Value)
        End If

        ' Sum of rows across the twenty uploaded tables, used as the total in the progress
        ' messages below; Rows.Count and the typed Count give the same number.
        Dim _iTotalRecords As Integer = 0

        '****************************** Compute For Total Records
        _iTotalRecords += mobj_DestTable_Affiliation.Rows.Count
        _iTotalRecords += mobj_DestTable_Profile.Rows.Count
        _iTotalRecords += mobj_DestTable_MemberType.Count
        _iTotalRecords += mobj_DestTable_ProfileRelations.Count
        _iTotalRecords += mobj_DestTable_ProfileNotes.Count
        _iTotalRecords += mobj_DestTable_Member.Count
        _iTotalRecords += mobj_DestTable_Billing.Count
        _iTotalRecords += mobj_DestTable_MemberActivity.Count
        _iTotalRecords += mobj_DestTable_ProfileAddress.Count
        _iTotalRecords += mobj_DestTable_ProfilePhone.Count
        _iTotalRecords += mobj_DestTable_Committee.Count
        _iTotalRecords += mobj_DestTable_CommitteeMember.Count
        _iTotalRecords += mobj_DestTable_AffPro.Count
        _iTotalRecords += mobj_DestTable_EventSignUps.Count
        _iTotalRecords += mobj_DestTable_EventAttendees.Count
        _iTotalRecords += mobj_DestTable_InvoiceLineItem.Count
        _iTotalRecords += mobj_DestTable_Invoice.Count
        _iTotalRecords += mobj_DestTable_InvoicePayments.Count
        _iTotalRecords += mobj_DestTable_PaymentHeader.Count
        _iTotalRecords += mobj_DestTable_Adjustments.Count

        Dim _CurrentTotal As Integer = 0
        Dim dte_ConvStartDate As Date = Date.Now

        'NOW COPY DATA TO THE TARGET DB
        Me.AddMessage("Populating target database. This may take some time", _iTotalRecords, _CurrentTotal, dte_ConvStartDate, 90)
        ' Existing AffPro records are cleared through the gateway before any upload, and the
        ' AffPro upload further down is passed False in the overwrite position.
        ConversionGateway.ClearAllAffProRecords(Nothing)
        Me.AddMessage("Uploading Affiliations : " & mobj_DestTable_Affiliation.Count.ToString, _iTotalRecords, _CurrentTotal, dte_ConvStartDate, 90)
        ' Affiliations go first and profiles second, so the AffPro, relation, address and phone
        ' rows that carry their codes and ids are uploaded after them.
        ConversionGateway.PopulateAffiliationTable(mobj_DestTable_Affiliation, _bolOverwriteExistingData, False, Nothing)
        _CurrentTotal += mobj_DestTable_Affiliation.Rows.Count

        Me.AddMessage("Uploading Profiles : " & mobj_DestTable_Profile.Count.ToString, _iTotalRecords, _CurrentTotal, dte_ConvStartDate, 90)
        ConversionGateway.PopulateProfileTable(mobj_DestTable_Profile, _bolOverwriteExistingData, True, Nothing)
        _CurrentTotal += mobj_DestTable_Profile.Rows.Count

        Me.AddMessage("Uploading MemberTypes : " & mobj_DestTable_MemberType.Count.ToString, _iTotalRecords, _CurrentTotal, dte_ConvStartDate, 90)
        ConversionGateway.PopulateMemberTypeTable(mobj_DestTable_MemberType, _bolOverwriteExistingData, False, Nothing)
        _CurrentTotal += mobj_DestTable_MemberType.Count

        Me.AddMessage("Uploading ProfileRelations : " & mobj_DestTable_ProfileRelations.Count.ToString, _iTotalRecords, _CurrentTotal, dte_ConvStartDate, 90)
        ConversionGateway.PopulateProfileRelations(mobj_DestTable_ProfileRelations, _bolOverwriteExistingData, False, Nothing)
        _CurrentTotal += mobj_DestTable_ProfileRelations.Count

        Me.AddMessage("Uploading ProfileNotes : " & mobj_DestTable_ProfileNotes.Count.ToString, _iTotalRecords, _CurrentTotal, dte_ConvStartDate, 90)
        ConversionGateway.PopulateProfileNotesTable(mobj_DestTable_ProfileNotes, _bolOverwriteExistingData, False, Nothing)
        _CurrentTotal += mobj_DestTable_ProfileNotes.Count

        Me.AddMessage("Uploading Member : " & mobj_DestTable_Member.Count.ToString, _iTotalRecords, _CurrentTotal, dte_ConvStartDate, 90)
        ConversionGateway.PopulateMemberTable(mobj_DestTable_Member, _bolOverwriteExistingData, False, Nothing)
        _CurrentTotal += mobj_DestTable_Member.Count

        Me.AddMessage("Uploading Billing : " & mobj_DestTable_Billing.Count.ToString, _iTotalRecords, _CurrentTotal, dte_ConvStartDate, 90)
        ConversionGateway.PopulateBillingTable(mobj_DestTable_Billing, _bolOverwriteExistingData, False, Nothing)
        _CurrentTotal += mobj_DestTable_Billing.Count

        Me.AddMessage("Uploading MemberActivity : " & mobj_DestTable_MemberActivity.Count.ToString, _iTotalRecords, _CurrentTotal, dte_ConvStartDate, 90)
        ConversionGateway.PopulateMemberActivityTable(mobj_DestTable_MemberActivity, _bolOverwriteExistingData, False, Nothing)
        _CurrentTotal += mobj_DestTable_MemberActivity.Count

        Me.AddMessage("Uploading ProfileAddress : " & mobj_DestTable_ProfileAddress.Count.ToString, _iTotalRecords, _CurrentTotal, dte_ConvStartDate, 90)
        ConversionGateway.PopulateProfileAddressTable(mobj_DestTable_ProfileAddress, False, False, Nothing)
        _CurrentTotal += mobj_DestTable_ProfileAddress.Count

        Me.AddMessage("Uploading ProfilePhone : " & mobj_DestTable_ProfilePhone.Count.ToString, _iTotalRecords, _CurrentTotal, dte_ConvStartDate, 90)
        ConversionGateway.PopulateProfilePhoneTable(mobj_DestTable_ProfilePhone, False, False, Nothing)
        _CurrentTotal += mobj_DestTable_ProfilePhone.Count

        Me.AddMessage("Uploading Committee : " & mobj_DestTable_Committee.Count.ToString, _iTotalRecords, _CurrentTotal, dte_ConvStartDate, 90)
        ConversionGateway.PopulateCommitteeTable(mobj_DestTable_Committee, _bolOverwriteExistingData, True, Nothing)
        _CurrentTotal += mobj_DestTable_Committee.Count

        Me.AddMessage("Uploading CommitteeMember : " & mobj_DestTable_CommitteeMember.Count.ToString, _iTotalRecords, _CurrentTotal, dte_ConvStartDate, 90)
        ConversionGateway.PopulateCommitteeMemberTable(mobj_DestTable_CommitteeMember, _bolOverwriteExistingData, False, Nothing)
        _CurrentTotal += mobj_DestTable_CommitteeMember.Count

        Me.AddMessage("Uploading AffPro : " & mobj_DestTable_AffPro.Count.ToString, _iTotalRecords, _CurrentTotal, dte_ConvStartDate, 90)
        ConversionGateway.PopulateAffProTable(mobj_DestTable_AffPro, False, False, Nothing)
        _CurrentTotal += mobj_DestTable_AffPro.Count

        Me.AddMessage("Uploading EventSignUps : " & mobj_DestTable_EventSignUps.Count.ToString, _iTotalRecords, _CurrentTotal, dte_ConvStartDate, 90)
        ConversionGateway.PopulateEventSignUpsTable(mobj_DestTable_EventSignUps, _bolOverwriteExistingData, True, Nothing)
        _CurrentTotal += mobj_DestTable_EventSignUps.Count

        Me.AddMessage("Uploading Event Attendees : " & mobj_DestTable_EventAttendees.Count.ToString, _iTotalRecords, _CurrentTotal, dte_ConvStartDate, 90)
        ConversionGateway.PopulateEventAttendeesTable(mobj_DestTable_EventAttendees, _bolOverwriteExistingData, False, Nothing)
        _CurrentTotal += mobj_DestTable_EventAttendees.Count

        Me.AddMessage("Uploading Invoice : " & mobj_DestTable_Invoice.Count.ToString, _iTotalRecords, _CurrentTotal, dte_ConvStartDate, 90)
        ConversionGateway.PopulateInvoiceTable(mobj_DestTable_Invoice, _bolOverwriteExistingData, True, Nothing)
        _CurrentTotal += mobj_DestTable_Invoice.Count

        Me.AddMessage("Uploading InvoiceLineItem : " & mobj_DestTable_InvoiceLineItem.Count.ToString, _iTotalRecords, _CurrentTotal, dte_ConvStartDate, 90)
        ConversionGateway.PopulateInvoiceLineItemTable(mobj_DestTable_InvoiceLineItem, _bolOverwriteExistingData, True, Nothing)
        _CurrentTotal += mobj_DestTable_InvoiceLineItem.Count

        Me.AddMessage("Uploading InvoicePayments : " & mobj_DestTable_InvoicePayments.Count.ToString, _iTotalRecords, _CurrentTotal, dte_ConvStartDate, 90)
        ConversionGateway.PopulateInvoicePaymentsTable(mobj_DestTable_InvoicePayments, _bolOverwriteExistingData, True, Nothing)
        _CurrentTotal += mobj_DestTable_InvoicePayments.Count

        Me.AddMessage("Uploading PaymentHeader : " & mobj_DestTable_PaymentHeader.Count.ToString, _iTotalRecords, _CurrentTotal, dte_ConvStartDate, 90)
        ConversionGateway.PopulatePaymentHeaderTable(mobj_DestTable_PaymentHeader, _bolOverwriteExistingData, True, Nothing)
        _CurrentTotal += mobj_DestTable_PaymentHeader.Count

        Me.AddMessage("Uploading Adjustments : " & mobj_DestTable_Adjustments.Count.ToString, _iTotalRecords, _CurrentTotal, dte_ConvStartDate, 90)
        ConversionGateway.PopulateAdjustmentsTable(mobj_DestTable_Adjustments, _bolOverwriteExistingData, True, Nothing)
        _CurrentTotal += mobj_DestTable_Adjustments.Count

        Message.AddMessage("Conversion Completed:  " & Date.Now.ToString().Trim())
    End Sub

#End Region

    ''' <summary>
    ''' Opens the adapter's own connection just long enough for an ExecuteScalar of max(mem.id),
    ''' then closes it. An empty mem table gives DBNull, which cannot convert to Integer and raises
    ''' an exception.
    ''' </summary>
    Public Overridable Function GetMaxId() As Integer
        Dim _OleDbDataAdapter As OleDb.OleDbDataAdapter = Me.GetSourceDataAdapter
        If _OleDbDataAdapter.SelectCommand.Connection.State <> ConnectionState.Open Then
            _OleDbDataAdapter.SelectCommand.Connection.Open()
        End If

        _OleDbDataAdapter.SelectCommand.CommandText = "select max(id) from mem"
        Dim _O As Integer = _OleDbDataAdapter.SelectCommand.ExecuteScalar

        If _OleDbDataAdapter.SelectCommand.Connection.State <> ConnectionState.Closed Then
            _OleDbDataAdapter.SelectCommand.Connection.Close()
        End If
        _OleDbDataAdapter.Dispose()

        Return _O
    End Function

    ''' <summary>
    ''' For every mem row whose status code was chosen, adds an organization profile and then one
    ''' individual profile per related rep. Schemes, reps, rep groups, events and status codes are
    ''' fetched with further queries on the same adapter, whose connection Fill opens and closes on
    ''' each call. mint_ProfileAutoNumber must already be seeded by RunConversion.
    ''' </summary>
    Public Overridable Sub AddProfiles()
        'Insert Specific Records for Testing Purposes
        'Make certain that all the child records are selected because of foreign keys


        Dim _strSQL As String = ""
        ' Test mode limits the selection to the listed mem ids; otherwise all ids above 0 are
        ' read. Both queries keep only the chosen status codes and sort by mem.id.
        If TestMode Then
            _strSQL = "select mem.*, mem.establish as dateestablished, stat.id2 as status, stat.desc from mem, stat where mem.statid = stat.id and mem.id in(" & TestModeIDs_CommaSeperatedStrings & ") and stat.id2 in (" & WC_ListHelper.ConvertListToCommaSeperatedString(Me.mobj_ListStatusCodesToConvert, True) & ")  order by mem.id"
        Else 'Insert all records
            _strSQL = "select mem.*, mem.establish as dateestablished, stat.id2 as status, stat.desc from mem, stat where mem.statid = stat.id and mem.id > 0 and stat.id2 in (" & WC_ListHelper.ConvertListToCommaSeperatedString(Me.mobj_ListStatusCodesToConvert, True) & ") order by mem.id"
        End If


        Dim _OleDbDataAdapter As OleDb.OleDbDataAdapter = Me.GetSourceDataAdapter
        _OleDbDataAdapter.SelectCommand.CommandText = _strSQL
        ' Fill appends into the field table, which holds the source rows for the loop below.
        _OleDbDataAdapter.Fill(Me.mobj_SourceTable_Profile)            'Get Source Records
        Dim _intProfileCount As Integer = Me.mobj_SourceTable_Profile.Rows.Count
        AddMessage("  Source MEM count:  " & _intProfileCount)


        Dim _SrcProfileRow As DataRow
        Dim _SrcRepRow As DataRow
        Dim iTotal As Integer = Me.mobj_SourceTable_Profile.Rows.Count       'For showing of progress
        Dim iCount As Integer = 0                  'For showing of progress
        Dim dte_ConvStartDate As Date = Date.Now   'For showing of progress

        Dim _arlInProfileIDs As New List(Of Integer)
        Dim _arlOutProfileIDLower As Integer = GetMaxId() + 1

        AddMessage("Processing Profiles", iTotal, iCount, dte_ConvStartDate, 40)

        For Each _SrcProfileRow In mobj_SourceTable_Profile.Rows
            Dim _intOrgProfileID As Integer = 0

            _intOrgProfileID = _SrcProfileRow("id")
            ' Every fetched row gets a lookup entry before the id check below, with the id in both
            ' values.
            mobj_ProfileIDLookup.Add(New WC_NameValueValue("", _intOrgProfileID, CInt(Val(_SrcProfileRow("id").ToString.Trim))))
            ' Ids of 0 or less only reach this point in test mode, since the normal query already
            ' excludes them; such rows get a lookup entry but no profile.
            If _intOrgProfileID > 0 Then
                'Row for profile
                Dim _DestProfileRow As dsProfile.ProfileRow = mobj_DestTable_Profile.NewProfileRow
                Dim _Row As DataRow
                'Add the affiliations
                Dim dt1 As New DataTable
                ' Scheme memberships become affiliations named "name - desc"; a row with either
                ' part blank is skipped.
                _OleDbDataAdapter.SelectCommand.CommandText = "select memschm.schmid, name, desc from memschm, schm, othr where memschm.schmid = schm.id and memschm.othrid = othr.id and memschm.memid = " & _SrcProfileRow("id").ToString.Trim & " order by name"
                dt1.Clear()
                _OleDbDataAdapter.Fill(dt1)

                For Each _Row In dt1.Rows
                    If _Row("name").ToString.Trim <> "" And _Row("desc").ToString.Trim <> "" Then
                        MapAffPro(_intOrgProfileID, _Row("name").ToString.Trim & " - " & _Row("desc").ToString.Trim, 0)
                    End If
                Next


                ' The organization row is mapped first; MapProfileDataRow also adds its member
                ' type, notes, addresses, member and billing rows, activities, invoices and code
                ' affiliations.
                _DestProfileRow = MapProfileDataRow(_intOrgProfileID, _SrcProfileRow, _DestProfileRow, True, iTotal, iCount, 40, dte_ConvStartDate)
                mobj_DestTable_Profile.Rows.Add(_DestProfileRow)

                'Rep
                Dim _SourceTable_REPR As New DataTable
                Dim _int_RepProfileID As Integer = 0
                Dim _intINDID As Integer = 0
                Dim _strStatusCodeString As String = ""

                ' Left joins to ratr and attr give one row per rep attribute, or one row with a
                ' null status_code when a rep has none; sorting by rep.id keeps a rep's rows
                ' together.
                _OleDbDataAdapter.SelectCommand.CommandText = "select rep.*, attr.id2 as status_code from rep left outer join ratr on rep.id = ratr.repid left outer join attr on ratr.attrid = attr.id where rep.memid = " & _SrcProfileRow("id").ToString.Trim & " order by rep.id"
                _OleDbDataAdapter.Fill(_SourceTable_REPR)

                For Each _SrcRepRow In _SourceTable_REPR.Rows
                    ' The counter moves for every rep row, including repeat rows skipped below, so
                    ' ids can skip numbers: a rep with two attribute rows takes 501 and is
                    ' converted, its second row moves the counter to 502 and is skipped, and the
                    ' next rep becomes 503.
                    mint_ProfileAutoNumber = 1 + mint_ProfileAutoNumber
                    Me.mint_RepID = mint_ProfileAutoNumber
                    If Not marl_INDID.Contains(_SrcRepRow("id").ToString.Trim) And _intINDID <> mint_RepID Then
                        AddMessage(" REPID " & _SrcRepRow("id").ToString() & " NewID " & mint_RepID)
                        ' Event history is added before the individual's profile row, using
                        ' mint_RepID as just set.
                        AddEventHistory(_SrcRepRow, _intOrgProfileID)

                        Dim _dt As New DataTable
                        ' Rep groups come back sorted by name; _CommitteeName below skips
                        ' consecutive rows with the same name.
                        _OleDbDataAdapter.SelectCommand.CommandText = "select * from rgrp, rgrprep where rgrp.id = RGRPREP.rgrpid and RGRPREP.RepID = " & _SrcRepRow("id") & " order by name"
                        _OleDbDataAdapter.Fill(_dt)

                        Dim _CommitteeName As String = ""
                        For Each _Row In _dt.Rows
                            If _Row("name").ToString.Trim <> _CommitteeName Then
                                ' Groups whose upper-cased name contains "COMMITTEE" or "BOARD OF"
                                ' become committee rows for this rep; any other group becomes an
                                ' affiliation on the individual profile.
                                If _Row("name").ToString.Trim.ToUpper.IndexOf("COMMITTEE") >= 0 Or _Row("Name").ToString.Trim.ToUpper.IndexOf("BOARD OF") >= 0 Then
                                    AddCommittee(_Row)
                                    AddCommitteeMember(_Row, _intOrgProfileID)
                                Else
                                    MapAffPro(mint_RepID, _Row("name").ToString.Trim, 0)
                                End If
                                _CommitteeName = _Row("name").ToString.Trim
                            End If
                        Next

                        ' Collects all attribute codes of this rep from the rows already fetched,
                        ' e.g. "P,D"; at this point mint_ProfileAutoNumber equals mint_RepID, so
                        ' the code affiliations GetStatusCodes adds land on this individual.
                        _strStatusCodeString = GetStatusCodes(_SourceTable_REPR, _SrcRepRow("id").ToString.Trim)
                        _DestProfileRow = mobj_DestTable_Profile.NewProfileRow
                        ' A fresh row is mapped in individual mode; the organization's id and
                        ' source row are passed so relations and inherited address and phone can
                        ' refer to the organization.
                        _DestProfileRow = MapProfileDataRow(_intOrgProfileID, _SrcProfileRow, _DestProfileRow, False, iTotal, iCount, 40, dte_ConvStartDate, _SrcRepRow, _strStatusCodeString)
                        mobj_DestTable_Profile.Rows.Add(_DestProfileRow)

                        ' The rep id is recorded only after its profile is added, so further rows
                        ' of the same rep are skipped.
                        marl_INDID.Add(_SrcRepRow("id").ToString.Trim)
                        _intINDID = mint_RepID
                    End If
                Next _SrcRepRow
            End If

            ' The progress count covers every source row, including those that produced no
            ' profile.
            iCount += 1
        Next _SrcProfileRow

        _OleDbDataAdapter.Dispose()


    End Sub

    ''' <summary>
    ''' Fills DestRow either as an organization (blnOrganization True, SourceRow a mem row) or as an
    ''' individual (False, IndivSourceRow a rep row), adding the related rows to the shared tables
    ''' along the way, and returns the same row object.
    ''' </summary>
    Public Overridable Function MapProfileDataRow(ByVal intOrgProfileID As Integer, _
                                                  ByVal SourceRow As DataRow, _
                                                  ByVal DestRow As dsProfile.ProfileRow, _
                                                  ByVal blnOrganization As Boolean, _
                                                  ByVal iTotal As Integer, _
                                                  ByVal iCount As Integer, _
                                                  ByVal iTotalProgress As Integer, _
                                                  ByVal dte_ConvStartDate As Date, _
                                                  Optional ByVal IndivSourceRow As DataRow = Nothing, _
                                                  Optional ByVal strReprStat As String = "") As dsProfile.ProfileRow
        Try

            With DestRow

                .OrgInd = blnOrganization

                ' Organizations keep their source mem id as ProfileId; UC1 keeps the stat.id2 code
                ' and UC2 the source id.
                If .OrgInd Then
                    .ProfileId = intOrgProfileID
                    AddMessage("  Source ID " & SourceRow("id") & " New ID " & intOrgProfileID)
                    .UC1 = SourceRow("status")
                    .UC2 = SourceRow("id")
                    ' The Member and Prospect flags come from the status-code choices made in the
                    ' dynamic settings; an Other code leaves both flags unset.
                    If mobj_ListMemberStatusCodesToConvert.Contains(SourceRow("status")) Then
                        .Member = True
                    End If
                    If mobj_ListPropsectStatusCodesToConvert.Contains(SourceRow("status")) Then
                        .Prospect = True
                    End If
                    .CustStatus = SourceRow("desc").ToString.Trim

                    ' A MemberType row is added the first time each upper-cased description
                    ' appears in the run.
                    If Not marl_MemberType.Contains(SourceRow("desc").ToString.Trim.ToUpper) Then
                        marl_MemberType.Add(SourceRow("desc").ToString.Trim.ToUpper)
                        Dim _DestRowMemberType As dsMemberType.MemberTypeRow
                        _DestRowMemberType = mobj_DestTable_MemberType.NewMemberTypeRow
                        _DestRowMemberType.MemberType = SourceRow("desc").ToString.Trim
                        _DestRowMemberType.MemberTypeDescr = _DestRowMemberType.MemberType
                        _DestRowMemberType.DateChanged = Date.Now
                        _DestRowMemberType.DateCreated = Date.Now
                        mobj_DestTable_MemberType.Rows.Add(_DestRowMemberType)
                    End If

                    'Map Organization Record

                    If SourceRow("company").ToString.Trim() <> "" Then
                        ' OrgName falls back to fileby when company is blank, and ReportName
                        ' copies whichever was used.
                        .OrgName = SourceRow("company").ToString().Trim()
                    Else
                        .OrgName = SourceRow("fileby").ToString().Trim()
                    End If

                    .ReportName = .OrgName
                    .ASF = SourceRow("fileby").ToString().Trim()
                    ' CInt of an empty or non-numeric staff count raises an exception, which the
                    ' Catch rethrows as a plain Exception.
                    .EmployeesFT = CInt(SourceRow("employfull").ToString.Trim())
                    .EmployeesPT = CInt(SourceRow("employpart").ToString.Trim())
                    .SoldBy = SourceRow("salesid")
                    .AssignedTo = SourceRow("sponid")

                    ' Primary address fields go onto the profile row itself; a secondary address
                    ' (repid -1, type 'S') goes to ProfileAddress through MapAddress, which uses
                    ' only the first matching row.
                    MapPrimaryAddress(DestRow, SourceRow, blnOrganization)
                    MapAddress("Secondary", .ProfileId, "select * from addr where memid = " & SourceRow("id").ToString.Trim & " and repid = -1 and type = 'S'")

                    If SourceRow("notes").ToString.Trim <> "" Then
                        Dim _row As dsProfileNotes.ProfileNotesRow
                        _row = mobj_DestTable_ProfileNotes.NewProfileNotesRow()
                        _row.ProfileID = .ProfileId
                        _row.Notes = SourceRow("notes").ToString.Trim
                        mobj_DestTable_ProfileNotes.Rows.Add(_row)
                    End If

                    'Business joined date
                    If ConversionGateway.IsValidDate(SourceRow("joined")) Then
                        ' A valid joined date after 1/1/1900 gives a Joined activity with type id
                        ' 1 and, for members, a Member row dated that day; an earlier or invalid
                        ' date still gives members a Member row dated 1/1/1900.
                        If SourceRow("joined") > CDate("01/01/1900") Then
                            AddMemberActivity(.ProfileId, "Joined", SourceRow("joined"), 1, "Initial Member Signup")
                            If .Member Then
                                AddMember(.ProfileId, SourceRow("joined"))
                            End If
                        Else
                            If .Member Then
                                AddMember(.ProfileId, "1/1/1900")
                            End If
                        End If

                    Else
                        If .Member Then
                            AddMember(.ProfileId, "1/1/1900")
                        End If
                    End If

                    ' Billing is added only for positive annual dues, a null counting as 0; the
                    ' billing row is marked inactive for non-members.
                    If ConversionGateway.IFNull(SourceRow("anndues"), 0) > 0 Then
                        AddBilling(.ProfileId, SourceRow, .Member)
                    End If
                    'add tran and item
                    AddTransactions(SourceRow, intOrgProfileID)

                    'Business dropped date
                    If ConversionGateway.IsValidDate(SourceRow("dropped")) Then
                        ' Dropped dates after 1900 become activity type 3 with the source drop
                        ' reason as description.
                        If SourceRow("dropped") > CDate("01/01/1900") Then
                            AddMemberActivity(.ProfileId, "Dropped - Miscellaneous", SourceRow("dropped"), 3, SourceRow("dropreason").ToString.Trim)
                        End If
                    End If

                    ' Establishment dates must be valid and later than the string "1/1/1901",
                    ' which VB converts to a date at run time for the comparison; they use the
                    ' activity type id found by InsertDateEstablishedActivityType.
                    If ConversionGateway.IsValidDate(SourceRow("dateestablished")) Then
                        'Business established date
                        If SourceRow("dateestablished") > "1/1/1901" Then
                            AddMemberActivity(.ProfileId, "Date Established", SourceRow("dateestablished"), mint_DateEstablishedActivityTypeID, "Company Began Operations")
                        End If
                    End If

                    Dim _OrgTable_USCC As New DataTable
                    Dim _OleDbDataAdapter As OleDb.OleDbDataAdapter = Me.GetSourceDataAdapter
                    ' Industry codes come from uscc and naics (only naicsid1 is read); each
                    ' becomes an affiliation "id2 - desc", the naics one prefixed "NAICS - ",
                    ' skipped when both parts are blank.
                    _OleDbDataAdapter.SelectCommand.CommandText = "select id, id2, desc from uscc where id = " & SourceRow("usccid").ToString.Trim

                    _OleDbDataAdapter.Fill(_OrgTable_USCC)
                    For Each _USCCRow As DataRow In _OrgTable_USCC.Rows
                        If _USCCRow("id2").ToString.Trim <> "" Or _USCCRow("desc").ToString.Trim <> "" Then
                            MapAffPro(.ProfileId, _USCCRow("id2").ToString.Trim & " - " & _USCCRow("desc").ToString.Trim, 0)
                        End If

                    Next _USCCRow

                    Dim _OrgTable_NAICS As New DataTable
                    _OleDbDataAdapter.SelectCommand.CommandText = "select id, id2, desc from naics where id = " & SourceRow("naicsid1").ToString.Trim
                    _OleDbDataAdapter.Fill(_OrgTable_NAICS)

                    For Each _NAICSRow As DataRow In _OrgTable_NAICS.Rows
                        If _NAICSRow("id2").ToString.Trim <> "" Or _NAICSRow("desc").ToString.Trim <> "" Then
                            MapAffPro(.ProfileId, "NAICS - " & _NAICSRow("id2").ToString.Trim & " - " & _NAICSRow("desc").ToString.Trim, 0)
                        End If
                    Next _NAICSRow

                Else    'Individual
                    'Formerly Map Individual
                    .ProfileId = mint_RepID
                    ' Individuals take the id in mint_RepID, so the caller must set it before this
                    ' call; UC1 keeps the source rep id and ASF the form "Last, First".
                    .UC1 = IndivSourceRow("id").ToString.Trim
                    ' Prefix and suffix are cut to the destination column's MaxLength with Left.
                    .Prefix = Left(IndivSourceRow("prefix").ToString.Trim, mobj_DestTable_Profile.PrefixColumn.MaxLength)
                    .FirstName = IndivSourceRow("fname").ToString.Trim
                    .LastName = IndivSourceRow("lname").ToString.Trim
                    .ASF = IndivSourceRow("lname").ToString.Trim & ", " & IndivSourceRow("fname").ToString.Trim
                    .Suffix = Left(IndivSourceRow("suffix").ToString.Trim, mobj_DestTable_Profile.SuffixColumn.MaxLength)
                    .Title = IndivSourceRow("title").ToString.Trim

                    ' A billing address is added only when this rep is the organization's billing
                    ' rep and its positive wiaddrid equals its maddid; e.g. billrep 42 on rep 42
                    ' with wiaddrid and maddid both 17 maps addr 17 as Billing.
                    If SourceRow("billrep").ToString.Trim = IndivSourceRow("id") And Val(IndivSourceRow("wiaddrid").ToString.Trim) > 0 And Val(IndivSourceRow("wiaddrid").ToString.Trim) = Val(IndivSourceRow("maddid").ToString.Trim) Then
                        MapAddress("Billing", .ProfileId, "select * from addr where addr.id = " & IndivSourceRow("wiaddrid").ToString.Trim)
                    End If

                    ' When the rep has no shared all-address record (alladdr false and alladdrid
                    ' -1), a home address is added from a positive hmaddrid. Both branches call
                    ' MapPrimaryAddress in individual mode, since blnOrganization is False here;
                    ' that method picks alladdrid or maddid itself.
                    If Not CBool(IndivSourceRow("alladdr")) And IndivSourceRow("alladdrid") = -1 Then

                        If Val(IndivSourceRow("hmaddrid").ToString.Trim) > 0 Then
                            MapAddress("Home", .ProfileId, "select * from addr where addr.id = " & IndivSourceRow("hmaddrid").ToString.Trim)
                        End If
                        MapPrimaryAddress(DestRow, IndivSourceRow, False)
                    Else
                        MapPrimaryAddress(DestRow, IndivSourceRow, blnOrganization)
                    End If

                    ' The individual inherits the organization's address when its mailing address
                    ' id equals the organization's addrid, and its phone when p1addid equals that
                    ' same addrid.
                    If IndivSourceRow("maddid").ToString.Trim = SourceRow("addrid").ToString.Trim Then
                        .InheritAddressFrom = intOrgProfileID
                    End If

                    If IndivSourceRow("p1addid").ToString.Trim = SourceRow("addrid").ToString.Trim Then
                        .InheritPhoneFrom = intOrgProfileID
                    End If

                    If IndivSourceRow("notes").ToString.Trim <> "" Then
                        Dim _row As dsProfileNotes.ProfileNotesRow = mobj_DestTable_ProfileNotes.NewProfileNotesRow()
                        _row.ProfileID = mint_RepID
                        _row.Notes = IndivSourceRow("notes").ToString.Trim
                        mobj_DestTable_ProfileNotes.Rows.Add(_row)
                    End If
                End If

                .PhoneDefault = "Work"
                .DateCreated = Date.Now
                .DateChanged = Date.Now

                'Formerly Map Relationship

                If Not .OrgInd And IndivSourceRow IsNot Nothing Then
                    ' Relations are written as a pair, organization to individual and back, with
                    ' types chosen from the rep's attribute codes.
                    Dim _Row As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
                    Dim _Row2 As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow

                    _Row.ProfileID = intOrgProfileID
                    _Row.RelProfileID = mint_RepID
                    ' Codes are matched by substring in the comma list. "I" gives Former
                    ' Employer/Former Employee (ids 3 and 4) and clears ReceivesCommunication;
                    ' otherwise Employer/Employee (ids 1 and 2). "P" or "M" set
                    ' ReceivesCommunication afterwards, so "I,P" ends with it True.
                    If strReprStat.Contains("I") Then
                        _Row.RelationTypeID = 3
                        _Row.RelationType = "Former Employer"
                        _Row.InvRelationType = "Former Employee"
                        _Row.InvRelationTypeID = 4
                        _Row.ReceivesCommunication = False
                    Else
                        _Row.RelationTypeID = 1
                        _Row.RelationType = "Employer"
                        _Row.InvRelationType = "Employee"
                        _Row.InvRelationTypeID = 2
                    End If
                    ' Title is read from the individual's own row, filled above from the rep's
                    ' title.
                    _Row.Title = DestRow("title").ToString.Trim
                    _Row.DateCreated = Date.Now()
                    _Row.DateChanged = Date.Now()

                    ' Only "P" marks the main contact.
                    If strReprStat.Contains("P") Then
                        _Row.MainContact = True
                        _Row.ReceivesCommunication = True
                    End If
                    If strReprStat.Contains("M") Then
                        _Row.ReceivesCommunication = True
                    End If

                    mobj_DestTable_ProfileRelations.Rows.Add(_Row)

                    ' The reverse row swaps ids and relation types but carries no title or contact
                    ' flags.
                    _Row2.ProfileID = _Row.RelProfileID
                    _Row2.RelProfileID = _Row.ProfileID
                    _Row2.RelationTypeID = _Row.InvRelationTypeID
                    _Row2.InvRelationTypeID = _Row.RelationTypeID

                    _Row2.RelationType = _Row.InvRelationType
                    _Row2.InvRelationType = _Row.RelationType

                    _Row2.DateCreated = Date.Now()
                    _Row2.DateChanged = Date.Now()
                    mobj_DestTable_ProfileRelations.Rows.Add(_Row2)

                    ' "D" and "S" become the "List in Directory" and "Secondary Contact"
                    ' affiliations on the individual.
                    If strReprStat.Contains("D") Then
                        MapAffPro(DestRow.ProfileId, "List in Directory", 0)
                    End If
                    If strReprStat.Contains("S") Then
                        MapAffPro(DestRow.ProfileId, "Secondary Contact", 0)
                    End If

                End If

            End With

            Return DestRow
        Catch ex As Exception
            ' Rethrown as a plain Exception whose message is the full text of the innermost
            ' exception, so the original exception type is not kept.
            Throw New Exception(ex.GetBaseException.ToString())
        End Try
    End Function

    ''' <summary>
    ''' Adds one dues billing row. AnchorMonth is billannv when positive, else 1; the day is 1 and
    ''' the starting year the current year. The row uses the dues revenue item found in
    ''' AddRevenueItems.
    ''' </summary>
    Public Overridable Sub AddBilling(ByVal intProfileID As Integer, ByVal SourceRow As DataRow, ByVal bolMember As Boolean)
        Try
            Dim _InvoiceDestRow As dsBilling.BillingRow = mobj_DestTable_Billing.NewBillingRow()
            _InvoiceDestRow.ProfileID = intProfileID
            _InvoiceDestRow.AnchorMonth = IIf(ConversionGateway.IFNull(SourceRow("billannv"), 0) > 0, CInt(SourceRow("billannv")), 1)
            _InvoiceDestRow.AnchorDay = 1
            _InvoiceDestRow.StartingYear = Date.Now.Year()

            _InvoiceDestRow.ItemNum = mint_DuesItemNum
            _InvoiceDestRow.RevenueItem = "Dues Revenue"
            _InvoiceDestRow.Quantity = 1

            _InvoiceDestRow.Inactive = Not bolMember
            ' BillingCycle is set only for a positive billfreq: 1 gives "Every Month", 3 gives
            ' "Every 3 Months".
            If (IIf(IsDBNull(SourceRow("billfreq")), 0, Val(SourceRow("billfreq"))) > 0) Then
                If Val(SourceRow("billfreq")) = 1 Then _InvoiceDestRow.BillingCycle = "Every Month" Else _InvoiceDestRow.BillingCycle = "Every " & SourceRow("billfreq") & " Months"
            End If

            ' The billing rep's first and last name become Attention; if several rows came back,
            ' the last one wins.
            If (Val(SourceRow("billrep")) > 0) Then
                Dim _dt As New DataTable
                Dim _OleDbDataAdapter As OleDb.OleDbDataAdapter = Me.GetSourceDataAdapter
                _OleDbDataAdapter.SelectCommand.CommandText = "select fname, lname from rep where id = " & SourceRow("billrep")
                _OleDbDataAdapter.Fill(_dt)
                _OleDbDataAdapter.Dispose()

                For Each _Row As DataRow In _dt.Rows
                    _InvoiceDestRow.Attention = _Row("fname").ToString.Trim & " " & _Row("lname").ToString.Trim
                Next
            End If

            _InvoiceDestRow.DateCreated = Date.Now
            _InvoiceDestRow.DateChanged = Date.Now
            _InvoiceDestRow.ChangedBy = "wc conversion"
            ' A null dues value becomes the empty string, which Val turns into 0.
            _InvoiceDestRow.YearlyAmount = Val(IIf(IsDBNull(SourceRow("anndues")), "", SourceRow("anndues")))

            If Not IsDBNull(SourceRow("billfreq")) Then

                ' Per-cycle amounts divide the yearly dues by the cycles in a year, rounded to
                ' cents: 600 with billfreq 3 gives 150; any frequency not listed, such as 12,
                ' keeps the full yearly amount.
                Select Case SourceRow("billfreq").ToString.Trim

                    Case "6"
                        _InvoiceDestRow.AmountPerCycle = Math.Round(_InvoiceDestRow.YearlyAmount / 2, 2)
                    Case "3"
                        _InvoiceDestRow.AmountPerCycle = Math.Round(_InvoiceDestRow.YearlyAmount / 4, 2)
                    Case "1"
                        _InvoiceDestRow.AmountPerCycle = Math.Round(_InvoiceDestRow.YearlyAmount / 12, 2)
                    Case Else
                        _InvoiceDestRow.AmountPerCycle = _InvoiceDestRow.YearlyAmount
                End Select

            End If

            ' UnitPrice repeats the per-cycle amount, matching the quantity of 1.
            _InvoiceDestRow.UnitPrice = _InvoiceDestRow.AmountPerCycle
            mobj_DestTable_Billing.Rows.Add(_InvoiceDestRow)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Adds one Member row per call with no check for an existing one; MapProfileDataRow calls it
    ''' at most once per organization.
    ''' </summary>
    Public Overridable Sub AddMember(ByVal intProfileID As Integer, ByVal dteMemberSince As Date)
        Try
            Dim _MemberDestRow As dsMember.MemberRow = mobj_DestTable_Member.NewMemberRow()
            _MemberDestRow.ProfileID = intProfileID
            _MemberDestRow.MemberSince = dteMemberSince
            _MemberDestRow.DateCreated = Date.Now
            _MemberDestRow.DateChanged = Date.Now
            mobj_DestTable_Member.Rows.Add(_MemberDestRow)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Writes address, phone, fax, email and website fields onto the profile row. In organization
    ''' mode one addr row is read by addrid with type 'P'; in individual mode the address comes from
    ''' alladdrid or maddid, and work phone, home phone, fax and email each from their own addr row.
    ''' A PO box on a street line goes to a separate Mailing address through MapMailingPOBOX.
    ''' </summary>
    Public Overridable Sub MapPrimaryAddress(ByVal DestRow As dsProfile.ProfileRow, ByVal SourceRow As DataRow, Optional ByVal blnOrganization As Boolean = True)
        Dim _DataTable_Addr1 As New DataTable
        Dim _DataRow_Addr1 As DataRow
        Dim _DataRow_Addr2 As DataRow
        Dim _DataTable_Addr2 As New DataTable
        Dim _DataRow_AddrFax As DataRow
        Dim _DataTable_AddrFax As New DataTable
        Dim _DataRow_AddrEmail As DataRow
        Dim _DataTable_AddrEmail As New DataTable
        Dim _DataRow_AddrHome As DataRow
        Dim _DataTable_AddrHome As New DataTable
        Dim _strWorkPhone As String = ""
        Dim _strHomePhone As String = ""
        Dim _strCellPhone As String = ""
        Dim _strFax As String = ""
        Dim _strEmail As String = ""
        Dim _strWebsite As String = ""

        If blnOrganization Then
            Dim _OleDbDataAdapter As OleDb.OleDbDataAdapter = Me.GetSourceDataAdapter
            _OleDbDataAdapter.SelectCommand.CommandText = "select * from addr where id = " & SourceRow("addrid") & " and type = 'P'"
            _OleDbDataAdapter.Fill(_DataTable_Addr1)
            _OleDbDataAdapter.Dispose()

            If _DataTable_Addr1.Rows.Count > 0 Then
                _DataRow_Addr1 = _DataTable_Addr1.Rows(0)
                If _DataRow_Addr1("line1").ToString.Trim <> "" Then
                    ' When line1 starts with "PO", "P O " or "P.O." (a case-sensitive prefix test)
                    ' and line2 is filled, line2 becomes the street and line1 goes to a Mailing
                    ' address; when only line2 starts that way, line1 stays the street and line2
                    ' goes to Mailing. A blank line1 puts line2 into Address1 and leaves Address2
                    ' as it was.
                    If (_DataRow_Addr1("line1").ToString.Trim.StartsWith("PO") Or _DataRow_Addr1("line1").ToString.Trim.StartsWith("P O ") Or _DataRow_Addr1("line1").ToString.Trim.StartsWith("P.O.")) And _DataRow_Addr1("line2").ToString.Trim <> "" Then
                        DestRow.Address1 = _DataRow_Addr1("line2").ToString.Trim
                        DestRow.Address2 = ""
                        MapMailingPOBOX(DestRow.ProfileId, _DataRow_Addr1, 1)
                    Else
                        DestRow.Address1 = _DataRow_Addr1("line1").ToString.Trim
                        If (_DataRow_Addr1("line2").ToString.Trim.StartsWith("PO") Or _DataRow_Addr1("line2").ToString.Trim.StartsWith("P O ") Or _DataRow_Addr1("line2").ToString.Trim.StartsWith("P.O.")) Then
                            DestRow.Address2 = ""
                            MapMailingPOBOX(DestRow.ProfileId, _DataRow_Addr1, 2)
                        Else
                            DestRow.Address2 = _DataRow_Addr1("line2").ToString.Trim
                        End If

                    End If
                Else
                    DestRow.Address1 = _DataRow_Addr1("line2").ToString.Trim
                End If
                DestRow.City = _DataRow_Addr1("city").ToString.Trim
                DestRow.State = _DataRow_Addr1("state").ToString.Trim

                'Map Zip
                If Len(_DataRow_Addr1("zip").ToString.Trim) >= 5 Then
                    ' Zip keeps the first five characters and ZipExt everything from index 6 on,
                    ' skipping the separator: "12345-6789" gives "12345" and "6789"; five or six
                    ' characters give an empty extension, fewer than five leave both empty.
                    DestRow.Zip = _DataRow_Addr1("zip").ToString.Trim.Substring(0, 5)
                    If Len(_DataRow_Addr1("zip").ToString.Trim) > 6 Then
                        DestRow.ZipExt = _DataRow_Addr1("zip").ToString.Trim.Substring(6)
                    Else
                        DestRow.ZipExt = ""
                    End If
                Else
                    DestRow.Zip = ""
                    DestRow.ZipExt = ""
                End If


                Dim _objWorkPhone As New WC_PhoneNumber
                Dim _objFax As New WC_PhoneNumber
                ' Area code and number are joined before parsing; phone 1 feeds the work phone and
                ' phone 2 the home phone, while fax goes through FormatPhone.
                Dim strTemp As String = _DataRow_Addr1("AC1").ToString.Trim & _DataRow_Addr1("Phone1").ToString.Trim
                _objWorkPhone = WC_PhoneUtilities.GetFullProperPhoneFromString(strTemp)
                strTemp = _DataRow_Addr1("AC2").ToString.Trim & _DataRow_Addr1("Phone2").ToString.Trim
                Dim _objHomePhone As WC_PhoneNumber = WC_PhoneUtilities.GetFullProperPhoneFromString(strTemp)
                _strWorkPhone = _objWorkPhone.PhoneNumberWithExt
                _strHomePhone = _objHomePhone.PhoneNumberWithExt


                _strFax = FormatPhone(_DataRow_Addr1("FaxAC").ToString.Trim & _DataRow_Addr1("Fax").ToString.Trim)
                _strEmail = _DataRow_Addr1("Email").ToString.Trim
                _strWebsite = _DataRow_Addr1("WebAddr").ToString.Trim
            End If
        Else
            Dim _OleDbDataAdapter As OleDb.OleDbDataAdapter = Me.GetSourceDataAdapter

            ' An individual sharing an all-address record reads alladdrid; otherwise its own
            ' maddid.
            If CBool(SourceRow("alladdr")) Then
                _OleDbDataAdapter.SelectCommand.CommandText = "select * from addr where ID = " & SourceRow("alladdrid").ToString.Trim
            Else
                _OleDbDataAdapter.SelectCommand.CommandText = "select * from addr where ID = " & CStr(SourceRow("maddid"))
            End If

            _OleDbDataAdapter.Fill(_DataTable_Addr1)
            If _DataTable_Addr1.Rows.Count > 0 Then
                _DataRow_Addr1 = _DataTable_Addr1.Rows(0)
                If _DataRow_Addr1("line1").ToString.Trim <> "" Then
                    If (_DataRow_Addr1("line1").ToString.Trim.StartsWith("PO") Or _DataRow_Addr1("line1").ToString.Trim.StartsWith("P O ") Or _DataRow_Addr1("line1").ToString.Trim.StartsWith("P.O.")) And _DataRow_Addr1("line2").ToString.Trim <> "" Then
                        DestRow.Address1 = _DataRow_Addr1("line2").ToString.Trim
                        DestRow.Address2 = ""
                        MapMailingPOBOX(DestRow.ProfileId, _DataRow_Addr1, 1)
                    Else
                        DestRow.Address1 = _DataRow_Addr1("line1").ToString.Trim
                        If (_DataRow_Addr1("line2").ToString.Trim.StartsWith("PO") Or _DataRow_Addr1("line2").ToString.Trim.StartsWith("P O ") Or _DataRow_Addr1("line2").ToString.Trim.StartsWith("P.O.")) Then
                            DestRow.Address2 = ""
                            MapMailingPOBOX(DestRow.ProfileId, _DataRow_Addr1, 2)
                        Else
                            DestRow.Address2 = _DataRow_Addr1("line2").ToString.Trim
                        End If

                    End If
                Else
                    DestRow.Address1 = _DataRow_Addr1("line2").ToString.Trim
                End If

                DestRow.City = _DataRow_Addr1("city").ToString.Trim
                DestRow.State = _DataRow_Addr1("state").ToString.Trim

                'Map Zip
                If Len(_DataRow_Addr1("zip").ToString.Trim) >= 5 Then
                    DestRow.Zip = _DataRow_Addr1("zip").ToString.Trim.Substring(0, 5)
                    If Len(_DataRow_Addr1("zip").ToString.Trim) > 6 Then
                        DestRow.ZipExt = _DataRow_Addr1("zip").ToString.Trim.Substring(6)
                    Else
                        DestRow.ZipExt = ""
                    End If
                Else
                    DestRow.Zip = ""
                    DestRow.ZipExt = ""
                End If
            End If

            ' Each contact item lives on its own addr row: p1addid for the work phone (ac1,
            ' phone1), p2addid for the home phone (ac2, phone2), FAddID for fax and eaddid for
            ' email. A missing row leaves that value empty, and individuals get no website.
            _OleDbDataAdapter.SelectCommand.CommandText = "select * from addr where id = " & SourceRow("p1addid")
            _OleDbDataAdapter.Fill(_DataTable_Addr2)
            If _DataTable_Addr2.Rows.Count > 0 Then
                _DataRow_Addr2 = _DataTable_Addr2.Rows(0)
                _strWorkPhone = FormatPhone(_DataRow_Addr2("ac1").ToString.Trim & _DataRow_Addr2("phone1").ToString.Trim)
            End If

            _OleDbDataAdapter.SelectCommand.CommandText = "select * from addr where id = " & SourceRow("p2addid")
            _OleDbDataAdapter.Fill(_DataTable_AddrHome)
            If _DataTable_AddrHome.Rows.Count > 0 Then
                _DataRow_AddrHome = _DataTable_AddrHome.Rows(0)
                _strHomePhone = FormatPhone(_DataRow_AddrHome("ac2").ToString.Trim & _DataRow_AddrHome("phone2").ToString.Trim)
            End If

            _OleDbDataAdapter.SelectCommand.CommandText = "select * from addr where id = " & SourceRow("FAddID")
            _OleDbDataAdapter.Fill(_DataTable_AddrFax)
            If _DataTable_AddrFax.Rows.Count > 0 Then
                _DataRow_AddrFax = _DataTable_AddrFax.Rows(0)
                _strFax = FormatPhone(_DataRow_AddrFax("faxac").ToString.Trim & _DataRow_AddrFax("fax").ToString.Trim)
            End If

            _OleDbDataAdapter.SelectCommand.CommandText = "select * from addr where id = " & CStr(SourceRow("eaddid"))
            _OleDbDataAdapter.Fill(_DataTable_AddrEmail)
            If _DataTable_AddrEmail.Rows.Count > 0 Then
                _DataRow_AddrEmail = _DataTable_AddrEmail.Rows(0)
                _strEmail = _DataRow_AddrEmail("email").ToString.Trim
            End If
            _OleDbDataAdapter.Dispose()

        End If

        ' Values of five characters or fewer, such as a bare area code, are blanked.
        If Len(_strWorkPhone) > 5 Then
            _strWorkPhone = _strWorkPhone
        Else
            _strWorkPhone = ""
        End If

        If Len(_strHomePhone) > 5 Then
            _strHomePhone = _strHomePhone
        Else
            _strHomePhone = ""
        End If

        If Len(_strCellPhone) > 5 Then
            _strCellPhone = _strCellPhone
        Else
            _strCellPhone = ""
        End If

        If Len(_strFax) > 5 Then
            _strFax = _strFax
        Else
            _strFax = ""
        End If

        DestRow.WorkPhone = _strWorkPhone
        ' HomePhone takes the cell number when one is present, otherwise the home number.
        If _strCellPhone <> "" Then
            DestRow.HomePhone = _strCellPhone
        Else
            DestRow.HomePhone = _strHomePhone
        End If
        Dim _objTempPhone As New WC_PhoneNumber
        ' The extension is parsed back out of the formatted work phone for the Ext column.
        _objTempPhone = WC_PhoneUtilities.GetFullProperPhoneFromString(_strWorkPhone)
        DestRow.Fax = _strFax
        DestRow.Email = _strEmail
        DestRow.Website = _strWebsite
        DestRow.Ext = _objTempPhone.Extension
    End Sub

    ''' <summary>
    ''' Normalizes the number through WC_PhoneUtilities and stores the enum's numeric value as the
    ''' phone type.
    ''' </summary>
    Public Overridable Sub AddProfilePhone(ByVal intProfileID As Integer, ByVal strPhone As String, ByVal phoneType As ProfilePhoneType)
        Dim _ProfilePhoneDestRow As dsProfilePhone.ProfilePhoneRow = mobj_DestTable_ProfilePhone.NewProfilePhoneRow

        Dim _tmpPhone As New WC_PhoneNumber
        _tmpPhone = WC_PhoneUtilities.GetFullProperPhoneFromString(strPhone)

        _ProfilePhoneDestRow.ProfileID = intProfileID
        _ProfilePhoneDestRow.Phone = _tmpPhone.PhoneNumberWithExt
        _ProfilePhoneDestRow.PhoneType = Convert.ToInt32(phoneType)
        mobj_DestTable_ProfilePhone.Rows.Add(_ProfilePhoneDestRow)
    End Sub

    ''' <summary>
    ''' Makes sure the "Member" and "All" affiliations exist, adds the given code as an affiliation
    ''' the first time it appears in any letter case, and always adds an AffPro row linking the
    ''' profile to it, even when that pair was added before. Every call in this class passes 0 for
    ''' the code type.
    ''' </summary>
    Public Overridable Sub MapAffPro(ByVal intProfileID As Integer, ByVal strAffCode As String, ByVal intAffCodeTypeID As Integer)

        Try
            If Not marl_Aff.Contains("Member") Then
                Dim _DestRowAff As dsAffiliation1.AffiliationRow
                _DestRowAff = mobj_DestTable_Affiliation.NewAffiliationRow
                _DestRowAff.AffCode = "Member"
                _DestRowAff.Descr = "Member Profiles"
                mobj_DestTable_Affiliation.Rows.Add(_DestRowAff)
                marl_Aff.Add("Member")
            End If

            If Not marl_Aff.Contains("All") Then
                Dim _DestRowAff As dsAffiliation1.AffiliationRow
                _DestRowAff = mobj_DestTable_Affiliation.NewAffiliationRow
                _DestRowAff.AffCode = "All"
                _DestRowAff.Descr = "All Profiles"
                mobj_DestTable_Affiliation.Rows.Add(_DestRowAff)
                marl_Aff.Add("All")
            End If

            If Not marl_Aff.Contains(strAffCode.ToUpper) Then
                'Destination Affiliation
                Dim _DestRowAff As dsAffiliation1.AffiliationRow
                _DestRowAff = mobj_DestTable_Affiliation.NewAffiliationRow
                _DestRowAff.AffCode = strAffCode
                _DestRowAff.Descr = strAffCode
                _DestRowAff.AffCodeTypeID = intAffCodeTypeID
                mobj_DestTable_Affiliation.Rows.Add(_DestRowAff)
                marl_Aff.Add(strAffCode.ToUpper)
            End If

            'Destination AffPro

            Dim _DestRowAffPro As DsAffPro.AffProRow = mobj_DestTable_AffPro.NewAffProRow
            _DestRowAffPro.AffCode = strAffCode
            _DestRowAffPro.ProfileID = intProfileID
            mobj_DestTable_AffPro.Rows.Add(_DestRowAffPro)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Walks every fetched rep row whose id equals strID and joins its non-empty status codes with
    ''' commas, e.g. rows with P and D give "P,D". Codes other than I, M and P also become
    ''' affiliations named by their attr description from mhst_ATTR, placed on the profile number in
    ''' mint_ProfileAutoNumber.
    ''' </summary>
    Public Overridable Function GetStatusCodes(ByVal SourceTable_REPR As DataTable, ByVal strID As String) As String
        Dim _Row As DataRow
        Dim strCodes As String = ""
        For Each _Row In SourceTable_REPR.Rows
            If strID = _Row("id") And ConversionGateway.IFNull(_Row("status_code"), "").ToString.Trim <> "" Then
                If strCodes.Trim = "" Then
                    strCodes = _Row("status_code").ToString.Trim
                Else
                    strCodes = strCodes & "," & _Row("status_code").ToString.Trim
                End If

                If _Row("status_code").ToString.Trim <> "I" And _Row("status_code").ToString.Trim <> "M" And _Row("status_code").ToString.Trim <> "P" Then
                    MapAffPro(mint_ProfileAutoNumber, mhst_ATTR(_Row("status_code").ToString.Trim), 0)
                End If
            End If
        Next
        Return strCodes
    End Function

    ''' <summary>
    ''' Reads every bus row ordered by id2 and numbers categories from 1 in that order, skipping
    ''' rows with a blank ID. The source id is kept in OtherCode1, which GetCategoryID searches, and
    ''' the table is uploaded at once.
    ''' </summary>
    Public Overridable Sub AddListingCategory()
        Try
            Dim _DataRow_Bus As DataRow
            Dim _intCatergoryID As Integer
            Dim _intTotalBusiness As Integer
            Dim _CurrentBusiness As Integer
            Dim _ProgressReportGenerationDate As DateTime
            Dim _OleDbDataAdapter As OleDb.OleDbDataAdapter = Me.GetSourceDataAdapter
            _OleDbDataAdapter.SelectCommand.CommandText = "select * from bus order by id2"
            _OleDbDataAdapter.Fill(mobj_SourceTable_ListingCategory)
            _OleDbDataAdapter.Dispose()
            _intCatergoryID = 1
            _intTotalBusiness = mobj_SourceTable_ListingCategory.Rows.Count
            _CurrentBusiness = 0
            _ProgressReportGenerationDate = Date.Now

            For Each _DataRow_Bus In mobj_SourceTable_ListingCategory.Rows
                If _DataRow_Bus("ID").ToString.Trim() <> "" Then
                    Dim _DestDataRow_ListingCategory As dsListingCategory.ListingCategoryRow
                    _DestDataRow_ListingCategory = mobj_DestTable_ListingCategory.NewListingCategoryRow()

                    _DestDataRow_ListingCategory.CategoryID = _intCatergoryID
                    _DestDataRow_ListingCategory.Category = _DataRow_Bus("desc").ToString.Trim
                    _DestDataRow_ListingCategory.Descr = _DataRow_Bus("desc").ToString.Trim
                    _DestDataRow_ListingCategory.DateChanged = Date.Now
                    _DestDataRow_ListingCategory.DateCreated = Date.Now
                    _DestDataRow_ListingCategory.ChangedBy = "wc conversion"
                    _DestDataRow_ListingCategory.OtherCode1 = _DataRow_Bus("id").ToString.Trim()

                    mobj_DestTable_ListingCategory.Rows.Add(_DestDataRow_ListingCategory)
                    _intCatergoryID += 1
                    _CurrentBusiness += 1
                End If
            Next

            'Populate ListingCategory
            ConversionGateway.PopulateListingCategoryTable(mobj_DestTable_ListingCategory, True, True, True, Nothing)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString())
        End Try
    End Sub


    ''' <summary>
    ''' Builds up to five listings per mem row above id 1, one for each positive busid1 to busid5,
    ''' with busid1 the primary listing. Rows are not filtered by the chosen status codes, so a
    ''' listing can name a mem id that got no profile; GetProfileIDFromCCAID then returns 0 and logs
    ''' a message. The table is uploaded at once.
    ''' </summary>
    Public Overridable Sub AddListing()
        Try
            Dim _dt As New DataTable
            Dim _OleDbDataAdapter As OleDb.OleDbDataAdapter = Me.GetSourceDataAdapter
            _OleDbDataAdapter.SelectCommand.CommandText = "select mem.*, stat.id2 from mem, stat where mem.statid = stat.id and mem.id > 1 order by mem.id"
            _OleDbDataAdapter.Fill(_dt)
            _OleDbDataAdapter.Dispose()

            Message.AddMessage("  Source Listing Count " & _dt.Rows.Count)
            Dim _DataRow_Listing As DataRow
            Dim strDescr As String = ""

            Dim _iTotal As Integer = _dt.Rows.Count
            Dim _iCount As Integer = 0
            Dim dte_ConvStartDate As Date = Date.Now

            For Each _DataRow_Listing In _dt.Rows

                AddMessage("Processing listings", _iTotal, _iCount, dte_ConvStartDate, 25)
                strDescr = _DataRow_Listing("busdesc")

                'Determine Active vs Inactive - Bug 1395
                Dim _bolActive As Boolean = False
                ' Every status except "D" yields an active listing.
                Dim _strStatus As String = _DataRow_Listing("id2").ToString.Trim

                'all statuses are active except deceased
                If _strStatus = "D" Then
                    _bolActive = False
                Else
                    _bolActive = True
                End If

                ' Val treats a blank or non-numeric busid as 0, so no listing is made for it.
                If Val(_DataRow_Listing("busid1").ToString.Trim()) > 0 Then
                    Dim _DestDataRow_Listing As dsListing.ListingRow
                    _DestDataRow_Listing = mobj_DestTable_Listing.NewListingRow()

                    ' Each slot resolves its category through GetCategoryID and its profile
                    ' through GetProfileIDFromCCAID; apart from PrimaryListing the five slots set
                    ' the same fields.
                    _DestDataRow_Listing.CategoryID = GetCategoryID(_DataRow_Listing("busid1").ToString.Trim())
                    _DestDataRow_Listing.ProfileID = GetProfileIDFromCCAID(_DataRow_Listing("id"))
                    _DestDataRow_Listing.Descr = strDescr
                    _DestDataRow_Listing.ListingPrefix = "ZZ"
                    _DestDataRow_Listing.PrimaryListing = True
                    _DestDataRow_Listing.WebListing = True
                    _DestDataRow_Listing.PrintListing = True
                    _DestDataRow_Listing.Active = _bolActive
                    _DestDataRow_Listing.ChangedBy = "wc conversion"
                    _DestDataRow_Listing.DateCreated = Date.Now
                    _DestDataRow_Listing.DateChanged = Date.Now

                    mobj_DestTable_Listing.Rows.Add(_DestDataRow_Listing)
                End If

                If Val(_DataRow_Listing("busid2").ToString.Trim()) > 0 Then
                    Dim _DestDataRow_Listing As dsListing.ListingRow
                    _DestDataRow_Listing = mobj_DestTable_Listing.NewListingRow()

                    _DestDataRow_Listing.CategoryID = GetCategoryID(_DataRow_Listing("busid2").ToString.Trim())
                    _DestDataRow_Listing.ProfileID = GetProfileIDFromCCAID(_DataRow_Listing("id"))
                    _DestDataRow_Listing.Descr = strDescr
                    _DestDataRow_Listing.ListingPrefix = "ZZ"
                    _DestDataRow_Listing.PrimaryListing = False
                    _DestDataRow_Listing.WebListing = True
                    _DestDataRow_Listing.PrintListing = True
                    _DestDataRow_Listing.Active = _bolActive
                    _DestDataRow_Listing.ChangedBy = "wc conversion"
                    _DestDataRow_Listing.DateCreated = Date.Now
                    _DestDataRow_Listing.DateChanged = Date.Now

                    mobj_DestTable_Listing.Rows.Add(_DestDataRow_Listing)
                End If

                If Val(_DataRow_Listing("busid3").ToString.Trim()) > 0 Then
                    Dim _DestDataRow_Listing As dsListing.ListingRow
                    _DestDataRow_Listing = mobj_DestTable_Listing.NewListingRow()

                    _DestDataRow_Listing.CategoryID = GetCategoryID(_DataRow_Listing("busid3").ToString.Trim())
                    _DestDataRow_Listing.ProfileID = GetProfileIDFromCCAID(_DataRow_Listing("id"))
                    _DestDataRow_Listing.Descr = strDescr
                    _DestDataRow_Listing.ListingPrefix = "ZZ"
                    _DestDataRow_Listing.PrimaryListing = False
                    _DestDataRow_Listing.WebListing = True
                    _DestDataRow_Listing.PrintListing = True
                    _DestDataRow_Listing.Active = _bolActive
                    _DestDataRow_Listing.ChangedBy = "wc conversion"
                    _DestDataRow_Listing.DateCreated = Date.Now
                    _DestDataRow_Listing.DateChanged = Date.Now

                    mobj_DestTable_Listing.Rows.Add(_DestDataRow_Listing)
                End If

                If Val(_DataRow_Listing("busid4").ToString.Trim()) > 0 Then
                    Dim _DestDataRow_Listing As dsListing.ListingRow
                    _DestDataRow_Listing = mobj_DestTable_Listing.NewListingRow()

                    _DestDataRow_Listing.CategoryID = GetCategoryID(_DataRow_Listing("busid4").ToString.Trim())
                    _DestDataRow_Listing.ProfileID = GetProfileIDFromCCAID(_DataRow_Listing("id"))
                    _DestDataRow_Listing.Descr = strDescr
                    _DestDataRow_Listing.ListingPrefix = "ZZ"
                    _DestDataRow_Listing.PrimaryListing = False
                    _DestDataRow_Listing.WebListing = True
                    _DestDataRow_Listing.PrintListing = True
                    _DestDataRow_Listing.Active = _bolActive
                    _DestDataRow_Listing.ChangedBy = "wc conversion"
                    _DestDataRow_Listing.DateCreated = Date.Now
                    _DestDataRow_Listing.DateChanged = Date.Now

                    mobj_DestTable_Listing.Rows.Add(_DestDataRow_Listing)
                End If

                If Val(_DataRow_Listing("busid5").ToString.Trim()) > 0 Then
                    Dim _DestDataRow_Listing As dsListing.ListingRow
                    _DestDataRow_Listing = mobj_DestTable_Listing.NewListingRow()

                    _DestDataRow_Listing.CategoryID = GetCategoryID(_DataRow_Listing("busid5").ToString.Trim())
                    _DestDataRow_Listing.ProfileID = GetProfileIDFromCCAID(_DataRow_Listing("id"))
                    _DestDataRow_Listing.Descr = strDescr
                    _DestDataRow_Listing.ListingPrefix = "ZZ"
                    _DestDataRow_Listing.PrimaryListing = False
                    _DestDataRow_Listing.WebListing = True
                    _DestDataRow_Listing.PrintListing = True
                    _DestDataRow_Listing.Active = _bolActive
                    _DestDataRow_Listing.ChangedBy = "wc conversion"
                    _DestDataRow_Listing.DateCreated = Date.Now
                    _DestDataRow_Listing.DateChanged = Date.Now

                    mobj_DestTable_Listing.Rows.Add(_DestDataRow_Listing)
                End If

                _iCount += 1

            Next

            'Populate Listing
            ConversionGateway.PopulateListingTable(mobj_DestTable_Listing, True, False, Nothing)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Linear search of the categories built in AddListingCategory by their source id; the first
    ''' match wins and 0 means no category.
    ''' </summary>
    Public Overridable Function GetCategoryID(ByVal ID As String) As Integer
        Dim _Index As Integer
        Dim _ReturnValue As Integer = 0
        For _Index = 0 To mobj_DestTable_ListingCategory.Rows.Count - 1
            If mobj_DestTable_ListingCategory.Rows(_Index)("othercode1").ToString.Trim = ID.Trim Then
                _ReturnValue = mobj_DestTable_ListingCategory.Rows(_Index)("categoryid")
                Exit For
            End If
        Next
        Return _ReturnValue
    End Function

    ''' <summary>
    ''' Appends one activity row. The type ids used in this class are 1 for Joined, 3 for Dropped
    ''' and the looked-up id for Date Established.
    ''' </summary>
    Public Overridable Sub AddMemberActivity(ByVal intProfileID As Integer, _
                                             ByVal strActivityType As String, _
                                             ByVal dteActivityDate As Date, _
                                             ByVal intActivityTypeID As Integer, _
                                             ByVal strDescr As String)
        Dim _MemberActivityDestRow As dsMemberActivity.MemberActivityRow = mobj_DestTable_MemberActivity.NewMemberActivityRow()
        _MemberActivityDestRow.ProfileID = intProfileID
        _MemberActivityDestRow.ActivityTypeID = intActivityTypeID
        _MemberActivityDestRow.ActivityType = strActivityType
        _MemberActivityDestRow.ActivityDate = dteActivityDate
        _MemberActivityDestRow.Descr = strDescr
        _MemberActivityDestRow.DateChanged = Date.Now
        _MemberActivityDestRow.DateCreated = Date.Now
        _MemberActivityDestRow.ChangedBy = "wc conversion"
        mobj_DestTable_MemberActivity.Rows.Add(_MemberActivityDestRow)
    End Sub

    ''' <summary>
    ''' Adds an AffPro row for each member-group membership, using the group name as code and the
    ''' source mem id as profile id, which is the id organizations keep. Only rows with a company
    ''' and a non-blank group name count; mem id 1 is excluded and status codes are not checked.
    ''' </summary>
    Public Overridable Sub AddMemGrp()
        Dim _dt As New DataTable
        Dim _OleDbDataAdapter As OleDb.OleDbDataAdapter = Me.GetSourceDataAdapter
        _OleDbDataAdapter.SelectCommand.CommandText = "select mem.*, mgrp.name from mem, mgrpmem, mgrp where mgrpmem.memid = mem.id and mgrpmem.mgrpid = mgrp.id and mem.id <> 1 order by mem.id"
        _OleDbDataAdapter.Fill(_dt)
        _OleDbDataAdapter.Dispose()

        Dim _SrcProfileRow As DataRow
        Dim iTotal As Integer = _dt.Rows.Count       'For showing of progress
        Dim iCount As Integer = 0                  'For showing of progress
        Dim dte_ConvStartDate As Date = Date.Now   'For showing of progress


        For Each _SrcProfileRow In _dt.Rows
            AddMessage("Processing member groups", iTotal, iCount, dte_ConvStartDate, 60)

            If ConversionGateway.IFNull(_SrcProfileRow("company"), "").ToString.Trim <> "" Then
                If CInt(_SrcProfileRow("id").ToString.Trim) > 0 AndAlso _SrcProfileRow("name").ToString.Trim <> "" Then
                    MapAffPro(_SrcProfileRow("id"), _SrcProfileRow("name").ToString.Trim, 0)
                End If
            End If
            iCount += 1
        Next _SrcProfileRow
    End Sub

    ''' <summary>
    ''' Adds a ProfileAddress from the first row of strAddSQL, only when its line1 is not blank. The
    ''' type id follows strAddressType: Billing 4, Home 3, Secondary the id from
    ''' InsertSecondaryAddressType, Write-In 12; any other text leaves the id unset. A secondary
    ''' address with a phone also adds a ProfilePhone row.
    ''' </summary>
    Public Overridable Sub MapAddress(ByVal strAddressType As String, ByVal intProfileID As Integer, ByVal strAddSQL As String)
        Dim _AddrDataTable As New DataTable
        Dim _OleDbDataAdapter As OleDb.OleDbDataAdapter = Me.GetSourceDataAdapter
        _OleDbDataAdapter.SelectCommand.CommandText = strAddSQL
        _OleDbDataAdapter.Fill(_AddrDataTable)
        _OleDbDataAdapter.Dispose()

        If _AddrDataTable.Rows.Count > 0 Then
            Dim _SourceAddrRow As DataRow = _AddrDataTable.Rows(0)
            If _SourceAddrRow("line1").ToString.Trim <> "" Then
                Dim _DestAddress As dsProfileAddress.ProfileAddressRow = mobj_DestTable_ProfileAddress.NewProfileAddressRow()
                _DestAddress.BeginEdit()

                Select Case strAddressType.ToUpper
                    Case "BILLING"
                        _DestAddress.AddressTypeID = 4       '4 = Physical
                    Case "HOME"
                        _DestAddress.AddressTypeID = 3       '3 = Home
                    Case "SECONDARY"
                        _DestAddress.AddressTypeID = mint_SecondaryAddressTypeID
                        If _SourceAddrRow("phone1").ToString.Trim <> "" Then
                            Dim _row As dsProfilePhone.ProfilePhoneRow = mobj_DestTable_ProfilePhone.NewProfilePhoneRow()
                            _row.ProfileID = intProfileID
                            _row.Phone = FormatPhone(_SourceAddrRow("ac1").ToString.Trim & _SourceAddrRow("phone1").ToString.Trim)
                            _row.PhoneType = "Secondary"
                            _row.DateCreated = Date.Now
                            _row.DateChanged = Date.Now
                            mobj_DestTable_ProfilePhone.Rows.Add(_row)
                        End If
                    Case "WRITE-IN"
                        _DestAddress.AddressTypeID = 12       '12 = On-Site Address
                End Select


                'Fill in other stuff 
                _DestAddress.Address1 = _SourceAddrRow("line1").ToString.Trim
                _DestAddress.Address2 = _SourceAddrRow("line2").ToString.Trim

                _DestAddress.AddressType = strAddressType
                _DestAddress.City = _SourceAddrRow("city").ToString.Trim
                _DestAddress.Country = ""
                _DestAddress.County = ""
                _DestAddress.DateChanged = Date.Now
                _DestAddress.DateCreated = Date.Now
                _DestAddress.Descr = ""
                _DestAddress.EndDate = "1/1/1900"
                _DestAddress.ProfileDefault = False
                _DestAddress.ProfileID = intProfileID
                _DestAddress.StartDate = "1/1/1900"
                _DestAddress.State = _SourceAddrRow("state").ToString.Trim

                'Map Zip
                If Len(_SourceAddrRow("zip").ToString.Trim) >= 5 Then
                    _DestAddress.Zip = _SourceAddrRow("zip").ToString.Trim.Substring(0, 5)
                    If Len(_SourceAddrRow("zip").ToString.Trim) > 6 Then
                        _DestAddress.ZipExt = _SourceAddrRow("zip").ToString.Trim.Substring(6)
                    Else
                        _DestAddress.ZipExt = ""
                    End If
                Else
                    _DestAddress.Zip = ""
                    _DestAddress.ZipExt = ""
                End If

                _DestAddress.EndEdit()
                mobj_DestTable_ProfileAddress.Rows.Add(_DestAddress)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a Mailing address (type id 2) holding the PO box: intUseLine 1 takes line1, any other
    ''' value line2. City, state and zip come from the same addr row, with the same zip split as the
    ''' profile row.
    ''' </summary>
    Public Overridable Sub MapMailingPOBOX(ByVal intProfileID As Integer, ByVal SourceRow As DataRow, ByVal intUseLine As Integer)
        Dim _DestAddress As dsProfileAddress.ProfileAddressRow = mobj_DestTable_ProfileAddress.NewProfileAddressRow()
        _DestAddress.BeginEdit()
        _DestAddress.AddressTypeID = 2
        _DestAddress.AddressType = "Mailing"
        If intUseLine = 1 Then
            _DestAddress.Address1 = SourceRow("line1").ToString.Trim
        Else
            _DestAddress.Address1 = SourceRow("line2").ToString.Trim
        End If

        _DestAddress.Address2 = ""

        _DestAddress.City = SourceRow("city").ToString.Trim
        _DestAddress.Country = ""
        _DestAddress.County = ""
        _DestAddress.DateChanged = Date.Now
        _DestAddress.DateCreated = Date.Now
        _DestAddress.Descr = ""
        _DestAddress.EndDate = "1/1/1900"
        _DestAddress.ProfileDefault = False
        _DestAddress.ProfileID = intProfileID
        _DestAddress.StartDate = "1/1/1900"
        _DestAddress.State = SourceRow("state").ToString.Trim

        'Map Zip
        If Len(SourceRow("zip").ToString.Trim) >= 5 Then
            _DestAddress.Zip = SourceRow("zip").ToString.Trim.Substring(0, 5)
            If Len(SourceRow("zip").ToString.Trim) > 6 Then
                _DestAddress.ZipExt = SourceRow("zip").ToString.Trim.Substring(6)
            Else
                _DestAddress.ZipExt = ""
            End If
        Else
            _DestAddress.Zip = ""
            _DestAddress.ZipExt = ""
        End If


        _DestAddress.EndEdit()
        mobj_DestTable_ProfileAddress.Rows.Add(_DestAddress)
    End Sub
    ''' <summary>
    ''' Converts the A/R invoices of one organization into an invoice, its line items, and the
    ''' payments and write-offs applied to it. The source debits are A/R Inv items posted to the
    ''' organization's account (slacctid equals its mem id) that are positive, unreversed, numbered
    ''' and dated from 1900 on. Each docid is converted once in the whole run.
    ''' </summary>
    Public Overridable Sub AddTransactions(ByVal SourceRow_Profile As DataRow, ByVal intOrgProfileID As Integer)
        Dim _dt As New DataTable
        Dim _OleDbDataAdapter As OleDb.OleDbDataAdapter = Me.GetSourceDataAdapter


        _OleDbDataAdapter.SelectCommand.CommandText = "select tran.id as tranid, tran.batchid, tran.reversed, tran.type, tran.date, tran.docid, item.id as itemid, item.dr, item.glacctid, item.slacctid, item.desc, tadd.name as attention, tadd.company as billtoname, tadd.line1 as billtoaddress1, tadd.line2 as billtoaddress2, tadd.city as billtocity, tadd.state as billtostate, tadd.zip as billtozip" & _
                                                      " from tran inner join item on tran.id = item.tranid left outer join tadd on tran.id = tadd.tranid where item.slacctid = " & SourceRow_Profile("id") & " and tran.type = 'A/R Inv' and item.dr > 0 and tran.docid > 0 and not(tran.reversed) and tran.date >= date(1900,1,1)"
        _OleDbDataAdapter.Fill(_dt)
        Dim i As Integer = _dt.Rows.Count

        For Each _drTran As DataRow In _dt.Rows


            ' Rows with a non-positive transaction id or an already seen docid are skipped.
            If CInt(_drTran("tranid").ToString.Trim) > 0 And Not marl_InvoiceNum.Contains(_drTran("docid").ToString.Trim) Then
                marl_InvoiceNum.Add(_drTran("docid").ToString.Trim)

                '    ######################### INSERT INVOICE TABLE #########################
                Dim _InvoiceDestRow As dsInvoice.InvoiceRow = mobj_DestTable_Invoice.NewInvoiceRow()

                Dim dbl_AmountPaid As Decimal = 0
                Dim dbl_TotalCost As Decimal = 0
                Dim dbl_Amount As Decimal = 0
                ' GL account of the debit being converted; other debits on the same document with
                ' a different account are folded into the adjustment total below.
                Dim _intHoldGlAcctID As Integer = ConversionGateway.IFNull(_drTran("glacctid"), 0)
                Dim _dtINVCR As New DataTable
                ' Payments are A/R Pmt items applied to this debit, oldest first. Their amounts
                ' are summed, descriptions and dates are joined for the notes, and _dtArrPayDates
                ' ends as the latest payment's date.
                _OleDbDataAdapter.SelectCommand.CommandText = "select appl.*, item.id, item.desc, tran.id, tran.date from appl, item, tran where appl.itemidfrom = item.id and item.tranid = tran.id and tran.type = 'A/R Pmt' and appl.itemidto = " & _drTran("itemid") & " order by tran.date"
                _OleDbDataAdapter.Fill(_dtINVCR)

                Dim _strPayNotes As String = "", _intCount As Integer = 1, strPayDates As String = ""
                Dim _dtArrPayDates As Date
                Dim _drINVCR As DataRow = Nothing

                For Each _drINVCR In _dtINVCR.Rows
                    dbl_AmountPaid += _drINVCR("amount")
                    _dtArrPayDates = ConversionGateway.CheckDate(_drINVCR("date"), "1/1/1900")
                    If _intCount = 1 Then
                        _strPayNotes = _drINVCR("desc").ToString.Trim
                        strPayDates = "Actual Pay Dates:  " & _drINVCR("date")
                    Else
                        _strPayNotes &= ", " & _drINVCR("desc").ToString.Trim
                        strPayDates &= ", " & _drINVCR("date")
                    End If

                    _intCount += 1
                Next

                Dim _strAdjNotes As String = "",
                    dbl_WrOResolveUp As Decimal = 0,
                    adj_Amount As Decimal = 0,
                    dt_AdjDate As DateTime = Date.Now

                Dim _dtINVADJ As New DataTable
                ' Write-offs applied to this debit reduce dbl_WrOResolveUp by their amount, so two
                ' write-offs of 10 and 5 leave it at -15; the last one's date becomes the
                ' adjustment date.
                _OleDbDataAdapter.SelectCommand.CommandText = "select appl.*, item.id, tran.id, tran.date from appl, item, tran where appl.itemidfrom = item.id and item.tranid = tran.id and tran.type = 'A/R WrO' and appl.itemidto = " & _drTran("itemid")
                _OleDbDataAdapter.Fill(_dtINVADJ)

                For Each _drINVADJ As DataRow In _dtINVADJ.Rows
                    dbl_WrOResolveUp -= _drINVADJ("amount")
                    _strAdjNotes &= _drINVADJ("date") & " "
                    dt_AdjDate = _drINVADJ("date")
                Next


                'Get the rest of the adj_amount from the item.dr amounts that's waiting to be applied

                Dim _dtINVDR As New DataTable
                ' Other positive debits on the same document with a different GL account reduce
                ' the same running total, and their item dates join the adjustment notes.
                _OleDbDataAdapter.SelectCommand.CommandText = "select tran.docid, item.id as itemid, item.dr, item.glacctid, item.desc, item.date as itemdate from tran, item where tran.id = item.tranid and tran.type = 'A/R Inv' and item.dr > 0 and item.glacctid <> " & _intHoldGlAcctID & " and tran.docid = " & _drTran("docid").ToString.Trim
                _OleDbDataAdapter.Fill(_dtINVDR)
                For Each _drINVDR As DataRow In _dtINVDR.Rows
                    dbl_WrOResolveUp -= _drINVDR("dr")
                    _strAdjNotes &= ConversionGateway.CheckDate(_drINVDR("itemdate"), "1/1/1900") & " "

                    dt_AdjDate = ConversionGateway.CheckDate(_drINVDR("itemdate"), "1/1/1900")
                Next

                ' Header fields come from the debit row and the bill-to address joined from tadd;
                ' the prefixed batch id serves as both creation and posting batch.
                _InvoiceDestRow.ProfileID = intOrgProfileID
                _InvoiceDestRow.InvoiceNum = _drTran("docid")
                _InvoiceDestRow.InvoiceDate = ConversionGateway.CheckDate(_drTran("date"), "1/1/1900")
                _InvoiceDestRow.ReferenceNum = "CCA TranID " & _drTran("tranid").ToString.Trim
                _InvoiceDestRow.Attention = _drTran("attention").ToString.Trim 'Bug 15742
                _InvoiceDestRow.Batch_Creation = "CCA " & ConversionGateway.IFNull(_drTran("batchid"), "").ToString.Trim
                _InvoiceDestRow.Batch_Posting = _InvoiceDestRow.Batch_Creation
                _InvoiceDestRow.BillToName = _drTran("billtoname").ToString.Trim
                _InvoiceDestRow.BillToAddress1 = _drTran("billtoaddress1").ToString.Trim
                _InvoiceDestRow.BillToAddress2 = _drTran("billtoaddress2").ToString.Trim
                _InvoiceDestRow.BillToCity = _drTran("billtocity").ToString.Trim
                _InvoiceDestRow.BillToState = _drTran("billtostate").ToString.Trim

                'Map Zip
                If Len(_drTran("billtozip").ToString.Trim) >= 5 Then
                    _InvoiceDestRow.BillToZip = _drTran("billtozip").ToString.Trim.Substring(0, 5)
                    If Len(_drTran("billtozip").ToString.Trim) > 6 Then
                        _InvoiceDestRow.BillToZipExt = _drTran("billtozip").ToString.Trim.Substring(6)
                    Else
                        _InvoiceDestRow.BillToZipExt = ""
                    End If
                Else
                    _InvoiceDestRow.BillToZip = ""
                    _InvoiceDestRow.BillToZipExt = ""
                End If

                _InvoiceDestRow.DiscountAmount = 0
                _InvoiceDestRow.DateDue = _InvoiceDestRow.InvoiceDate 'Bug 1375

                _InvoiceDestRow.DateCreated = Date.Now
                _InvoiceDestRow.DateChanged = Date.Now
                _InvoiceDestRow.ChangedBy = "wc conversion"

                'Insert into InvoiceLineItem

                Dim _dt2 As New DataTable

                ' Line items are the credit items of this document whose transaction also carries
                ' a debit to this organization; t1.id = t2.id pairs each credit with debits of the
                ' same transaction.
                _OleDbDataAdapter.SelectCommand.CommandText = "select t1.docid, i1.id as itemid, i1.cr, i1.glacctid, i1.desc, i1.date as itemdate, i1.termbeg, i1.termend" & _
                          " from tran t1, item i1, tran t2, item i2" & _
                          " where t1.id = t2.id and " & _
                          "t1.id = i1.tranid and t1.type = 'A/R Inv' and " & _
                          "t2.id = i2.tranid and i1.cr > 0 and t2.type = 'A/R Inv' AND i2.dr > 0 and t1.docid = " & _drTran("docid") & _
                          " and i2.slacctid = " & SourceRow_Profile("id").ToString.Trim
                _OleDbDataAdapter.Fill(_dt2)
                i = _dt2.Rows.Count

                For Each _drAMT As DataRow In _dt2.Rows

                    Dim _InvoiceLineItemDestRow As dsInvoiceLineItem.InvoiceLineItemRow = mobj_DestTable_InvoiceLineItem.NewInvoiceLineItemRow()
                    Dim _dbl_LineItemAmount As Double = 0

                    _InvoiceLineItemDestRow.LineItemID = mint_InvoiceLineItemID
                    _InvoiceLineItemDestRow.InvoiceNum = _InvoiceDestRow.InvoiceNum
                    _InvoiceLineItemDestRow.Batch_Creation = _InvoiceDestRow.Batch_Creation
                    ' Double spaces are removed from the description before trimming.
                    _InvoiceLineItemDestRow.Descr = _drAMT("desc").ToString.Replace("  ", "").Trim
                    'Item Number and Item Name
                    If Convert.ToString(GetConversionSettingFromEnum(ConversionSettingEnum.Revenue_Items_Source).Value).ToString.ToLower = "batches" Then
                        ' In batches mode the item is found by the transaction's batch id,
                        ' otherwise by the credit's GL account id; GetRevenueItemNum matches
                        ' either stored field, and 0 with an empty name means no match.
                        _InvoiceLineItemDestRow.ItemNum = Me.GetRevenueItemNum(ConversionGateway.IFNull(_drTran("batchid"), "").ToString.Trim)
                        _InvoiceLineItemDestRow.Item = Me.GetRevenueItemName(ConversionGateway.IFNull(_drTran("batchid"), "").ToString.Trim)
                    Else
                        _InvoiceLineItemDestRow.ItemNum = Me.GetRevenueItemNum(_drAMT("glacctid").ToString.Trim)
                        _InvoiceLineItemDestRow.Item = Me.GetRevenueItemName(_drAMT("glacctid").ToString.Trim)
                    End If

                    _InvoiceLineItemDestRow.Options = "CCA ItemID " & CInt(_drAMT("itemid"))
                    _InvoiceLineItemDestRow.Amount = _drAMT("cr")
                    _dbl_LineItemAmount = _InvoiceLineItemDestRow.Amount
                    dbl_TotalCost += _InvoiceLineItemDestRow.Amount

                    _InvoiceLineItemDestRow.UnitPrice = _InvoiceLineItemDestRow.Amount
                    _InvoiceLineItemDestRow.Quantity = 1

                    _InvoiceLineItemDestRow.ApplyDate = ConversionGateway.CheckDate(_drAMT("itemdate"), "1/1/1900")


                    ' Service period dates use termbeg and termend when after 1900, else the
                    ' line's apply date.
                    _InvoiceLineItemDestRow.ServicePeriod_StartPeriod = _
                        IIf(ConversionGateway.CheckDate(_drAMT("termbeg"), "1/1/1900") > "1/1/1900", _
                            _drAMT("termbeg"), _InvoiceLineItemDestRow.ApplyDate)        'End Bug 1587

                    'bug 1374
                    _InvoiceLineItemDestRow.ServicePeriod_EndPeriod = IIf(ConversionGateway.CheckDate(_drAMT("termend"), "1/1/1900") > "1/1/1900", _
                                                                          _drAMT("termend"), _InvoiceLineItemDestRow.ApplyDate)    'End Bug 1500

                    _InvoiceLineItemDestRow.DateCreated = Date.Now
                    _InvoiceLineItemDestRow.DateChanged = Date.Now
                    _InvoiceLineItemDestRow.ChangedBy = "wc conversion"

                    mobj_DestTable_InvoiceLineItem.Rows.Add(_InvoiceLineItemDestRow)


                    'if there are Receipts there is paid in full in one lineitem ONLY.
                    'What is _dbl_LineItemAmount <= 0.00 is when the receicpt was not writen yet or is not equal to the amount
                    'of the table item.CR  The _InvoicePayments table ONLY has payments and the item.DR's are all the same.
                    'So a receipt will always be in one _InvoicePayments table
                    If dbl_AmountPaid > 0 And _dbl_LineItemAmount > 0.0 Then


                        '    ######################### INSERT Payment TABLE #########################
                        Dim _InvoicePaymentsDestRow As dsInvoicePayments.InvoicePaymentsRow = mobj_DestTable_InvoicePayments.NewInvoicePaymentsRow()
                        Dim _PaymentHeaderDestRow As dsPaymentHeader.PaymentHeaderRow = mobj_DestTable_PaymentHeader.NewPaymentHeaderRow()

                        ' Payments are spread over line items in order: the summed paid amount
                        ' covers each line in turn, e.g. 150 paid against two lines of 100 gives
                        ' the first line a payment of 100 and carries 50 on. Each payment gets a
                        ' header with the same id.
                        _InvoicePaymentsDestRow.PaymentID = mint_PaymentID
                        _InvoicePaymentsDestRow.PaymentHeaderID = _InvoicePaymentsDestRow.PaymentID

                        ' The payment type comes from the description of the last payment row read
                        ' above; this block runs only when that loop summed a positive amount, so
                        ' such a row exists. A keyword counts only past position 0.
                        If _drINVCR("desc").ToString.Trim.IndexOf("Check") > 0 Then
                            _InvoicePaymentsDestRow.PaymentType = "Check"
                            _InvoicePaymentsDestRow.PaymentTypeID = 2
                            _PaymentHeaderDestRow.PaymentTypeID = 2
                            If Len(_drINVCR("desc").ToString.Trim) > (_drINVCR("desc").ToString.Trim.IndexOf("Check") + 6) Then
                                ' The check number is the text six characters after "Check", past
                                ' the word and one space: "Pmt Check 1234" gives "1234".
                                _InvoicePaymentsDestRow.CheckNum = _drINVCR("desc").ToString.Trim.Substring(_drINVCR("desc").ToString.Trim.IndexOf("Check") + 6)
                            Else
                                Dim strTemp As String = _drINVCR("desc").ToString.Trim
                            End If

                        ElseIf _drINVCR("desc").ToString.Trim.IndexOf("Cash") > 0 Then
                            _InvoicePaymentsDestRow.PaymentType = "Cash"
                            _InvoicePaymentsDestRow.PaymentTypeID = 1

                        ElseIf _drINVCR("desc").ToString.Trim.IndexOf("Visa") > 0 Or _drINVCR("desc").ToString.Trim.IndexOf("Master") > 0 Or _drINVCR("desc").ToString.Trim.IndexOf("Amex") > 0 Then
                            _InvoicePaymentsDestRow.PaymentType = "Credit Card"
                            _InvoicePaymentsDestRow.PaymentTypeID = 3

                        ElseIf _drINVCR("desc").ToString.Trim.IndexOf("Bank") > 0 Then
                            _InvoicePaymentsDestRow.PaymentType = "Bank Draft"
                            _InvoicePaymentsDestRow.PaymentTypeID = 5
                        Else
                            ' Descriptions naming no known method are recorded as checks.
                            _InvoicePaymentsDestRow.PaymentTypeID = 2
                            _InvoicePaymentsDestRow.PaymentType = "Check"

                        End If

                        _InvoicePaymentsDestRow.Refno = "CCA ItemIDTo = " & _drTran("itemid").ToString.Trim

                        _InvoicePaymentsDestRow.ProfileID = _InvoiceDestRow.ProfileID
                        ' Notes join all payment descriptions and dates, cut to the column's
                        ' MaxLength.
                        _InvoicePaymentsDestRow.Notes = Left(CType(_strPayNotes & " " & strPayDates, String).ToString.Trim, mobj_DestTable_InvoicePayments.NotesColumn.MaxLength)

                        ' A line takes at most its own amount; when the remaining paid amount is
                        ' smaller, all of it goes on this line.
                        If Convert.ToDouble(dbl_AmountPaid) > _dbl_LineItemAmount Then
                            _InvoicePaymentsDestRow.Amount = _dbl_LineItemAmount
                            dbl_Amount += _InvoicePaymentsDestRow.Amount
                            dbl_AmountPaid -= _InvoicePaymentsDestRow.Amount

                        Else
                            _InvoicePaymentsDestRow.Amount = dbl_AmountPaid
                            dbl_Amount += dbl_AmountPaid
                            dbl_AmountPaid -= dbl_Amount
                        End If

                        _PaymentHeaderDestRow.Amount = _InvoicePaymentsDestRow.Amount

                        ' What is left of the line after payment decides whether a write-off still
                        ' applies below.
                        _dbl_LineItemAmount -= _InvoicePaymentsDestRow.Amount
                        _InvoicePaymentsDestRow.InvoiceNumber = _InvoiceDestRow.InvoiceNum
                        _InvoicePaymentsDestRow.InvoiceLineItemID = _InvoiceLineItemDestRow.LineItemID

                        ' Payment and apply date are the latest payment date.
                        _InvoicePaymentsDestRow.PaymentDate = _dtArrPayDates
                        _InvoicePaymentsDestRow.ApplyDate = _InvoicePaymentsDestRow.PaymentDate

                        _InvoicePaymentsDestRow.DateCreated = Date.Now
                        _InvoicePaymentsDestRow.DateChanged = Date.Now
                        _InvoicePaymentsDestRow.ChangedBy = "wc conversion"

                        mobj_DestTable_InvoicePayments.Rows.Add(_InvoicePaymentsDestRow)
                        '    ######################### INSERT PaymentHeader TABLE #########################

                        _PaymentHeaderDestRow.PaymentHeaderID = _InvoicePaymentsDestRow.PaymentID
                        ' The header's type is taken from the payment row, replacing the value set
                        ' in the Check branch above.
                        _PaymentHeaderDestRow.PaymentTypeID = _InvoicePaymentsDestRow.PaymentTypeID
                        _PaymentHeaderDestRow.ProfileID = _InvoiceDestRow.ProfileID
                        _PaymentHeaderDestRow.PaymentDate = _InvoicePaymentsDestRow.PaymentDate
                        _PaymentHeaderDestRow.ApplyDate = _InvoicePaymentsDestRow.PaymentDate

                        _PaymentHeaderDestRow.DateCreated = Date.Now
                        _PaymentHeaderDestRow.DateChanged = Date.Now
                        _PaymentHeaderDestRow.ChangedBy = "wc conversion"

                        mobj_DestTable_PaymentHeader.Rows.Add(_PaymentHeaderDestRow)

                        mint_PaymentID = mint_PaymentID + 1
                    End If

                    'if there are some ADjustments for the lineitem
                    If dbl_WrOResolveUp <> 0 And Not _dbl_LineItemAmount = 0.0 Then


                        '    ######################### INSERT Adjustments TABLE #########################
                        Dim _dsAdjDestRow As dsAdjustments.AdjustmentsRow = mobj_DestTable_Adjustments.NewAdjustmentsRow()


                        ' A write-off applies only while dbl_WrOResolveUp is nonzero and the line
                        ' still has an amount, and covers at most the rest of the line: with 10
                        ' left and -15 pending, the adjustment is -10 and -5 stays for the next
                        ' line; with 40 left, the whole -15 is used.
                        _dsAdjDestRow.AdjustmentID = mint_AdjustmentID
                        _dsAdjDestRow.AdjustmentTypeID = 1        '1 = Applied Adjustments, 2 = Account Balance, 3 = Individually Applied Adjustment, 4 = Unapplied Bulk Adjustment - Pool Type
                        _dsAdjDestRow.AdjustmentType = "CCA A/R WrO"
                        _dsAdjDestRow.InvoiceNum = _InvoiceDestRow.InvoiceNum
                        _dsAdjDestRow.InvoiceLineItemID = _InvoiceLineItemDestRow.LineItemID
                        _dsAdjDestRow.ReferenceNum = "CCA ItemIDTo = " & _drTran("itemid").ToString.Trim

                        _dsAdjDestRow.ProfileID = _InvoiceDestRow.ProfileID


                        If Convert.ToDouble(dbl_WrOResolveUp) < (_dbl_LineItemAmount * -1) Then
                            _dsAdjDestRow.AdjustmentAmount = -_dbl_LineItemAmount
                            adj_Amount += _dsAdjDestRow.AdjustmentAmount
                            dbl_WrOResolveUp -= _dsAdjDestRow.AdjustmentAmount
                        Else
                            _dsAdjDestRow.AdjustmentAmount = dbl_WrOResolveUp
                            adj_Amount += dbl_WrOResolveUp
                            dbl_WrOResolveUp -= adj_Amount
                        End If

                        ' Adding the negative adjustment lowers the line's remaining amount.
                        _dbl_LineItemAmount += _dsAdjDestRow.AdjustmentAmount

                        ' The adjustment date is that of the last write-off or extra debit read
                        ' above, else the time this invoice's processing began.
                        _dsAdjDestRow.AdjustmentDate = dt_AdjDate
                        _dsAdjDestRow.ApplyDate = _dsAdjDestRow.AdjustmentDate

                        _dsAdjDestRow.Descr = "CCA Adjustment Dates " & _strAdjNotes

                        _dsAdjDestRow.DateCreated = Date.Now
                        _dsAdjDestRow.DateChanged = Date.Now
                        _dsAdjDestRow.ChangedBy = "wc conversion"

                        mobj_DestTable_Adjustments.Rows.Add(_dsAdjDestRow)

                        mint_AdjustmentID = mint_AdjustmentID + 1
                    End If

                    ' Line item ids advance for every credit line, with or without payment or
                    ' adjustment.
                    mint_InvoiceLineItemID = mint_InvoiceLineItemID + 1

                Next

                _dtINVADJ.Dispose()
                _dtINVDR.Dispose()
                _dt2.Dispose()
                _dtINVCR.Dispose()

                ' The invoice row is added after its line items, with AmountPaid the total applied
                ' to lines and TotalCost the sum of credit amounts.
                _InvoiceDestRow.AmountPaid = dbl_Amount
                _InvoiceDestRow.TotalCost = dbl_TotalCost  'Bug 1374
                mobj_DestTable_Invoice.Rows.Add(_InvoiceDestRow)

            End If
        Next _drTran
        _OleDbDataAdapter.Dispose()
        _dt.Dispose()

    End Sub

    ''' <summary>
    ''' Builds Accounts from acct rows of type 'P' whose id2 starts with "R." or "4" or that are
    ''' used on A/R Inv items, then builds revenue items either from A/R Inv batches or from those
    ''' accounts. A final catch-all item for events is appended, and both tables are uploaded at
    ''' once.
    ''' </summary>
    Public Overridable Sub AddRevenueItems()
        Dim _RevenueItemSource As WC_ConversionSetting = GetConversionSettingFromEnum(ConversionSettingEnum.Revenue_Items_Source)
        AddMessage("    revitemsource = " & Convert.ToString(_RevenueItemSource.Value))

        Dim _CurrentItem As Integer = 0
        Dim _TotalItems As Integer = 0
        Dim _ProgressReportGenerationDate As DateTime
        _ProgressReportGenerationDate = Date.Now

        Dim _dataTable_Acct As New DataTable
        Dim _OleDbDataAdapter As OleDb.OleDbDataAdapter = Me.GetSourceDataAdapter
        _OleDbDataAdapter.SelectCommand.CommandText = "select id, id2, title from acct where type = 'P' and (id2 like 'R.%' or id2 like '4%' or id in(select glacctid from item, tran where tran.id = item.tranid and tran.type = 'A/R Inv'))"
        _OleDbDataAdapter.Fill(_dataTable_Acct)
        _OleDbDataAdapter.Dispose()

        _TotalItems = _dataTable_Acct.Rows.Count
        AddMessage("ACCT Count " & _TotalItems)
        For Each _row As DataRow In _dataTable_Acct.Rows
            AddMessage("Processing accounts")
            Dim _AccountsDestRow As dsAccounts1.AccountsRow = mobj_DestTable_Accounts.NewAccountsRow()

            _AccountsDestRow.Descr = _row("title").ToString.Trim
            ' AccountNum keeps acct.id, not id2.
            _AccountsDestRow.AccountNum = _row("id").ToString.Trim
            _AccountsDestRow.CheckbookID = 0
            _AccountsDestRow.AccountingPackageID = 0


            mobj_DestTable_Accounts.Rows.Add(_AccountsDestRow)
        Next

        ' Item numbers start at 1 in query order.
        Dim _intItemNum As Integer = 1
        'Convert based on source settings
        If Convert.ToString(_RevenueItemSource.Value).ToString.ToLower = "batches" Then
            AddMessage("Processing batches")

            Dim _dataTable_Batches As New DataTable
            Dim _OaleDbDataAdapter As OleDb.OleDbDataAdapter = Me.GetSourceDataAdapter
            _OaleDbDataAdapter.SelectCommand.CommandText = "select id, name from tbat where trantype = 'A/R Inv'"
            _OaleDbDataAdapter.Fill(_dataTable_Batches)
            _OaleDbDataAdapter.Dispose()


            _TotalItems = _dataTable_Batches.Rows.Count
            _CurrentItem = 0
            AddMessage("TBAT Count " & _TotalItems)
            For Each _row As DataRow In _dataTable_Batches.Rows
                Dim _RevenueItemsDestRow As DsRevenueItems.RevenueItemsRow = mobj_DestTable_RevenueItem.NewRevenueItemsRow()
                _RevenueItemsDestRow.ItemNum = _intItemNum

                _RevenueItemsDestRow.ItemName = ConversionGateway.IFNull(_row("name"), "").ToString.Trim
                _RevenueItemsDestRow.Descr = _RevenueItemsDestRow.ItemName

                _RevenueItemsDestRow.CreditAccount = ""
                ' In batches mode the batch id sits in GLAccountNum and CreditAccount stays empty;
                ' GetRevenueItemNum matches a transaction's batchid against these fields.
                _RevenueItemsDestRow.GLAccountNum = _row("id").ToString.Trim
                _RevenueItemsDestRow.AccountingPackageID = 0

                ' A batch counts as dues when its name contains "Dues" in that exact case; the
                ' first such item becomes mint_DuesItemNum.
                If _RevenueItemsDestRow.ItemName.ToString.Trim.IndexOf("Dues") >= 0 Then
                    _RevenueItemsDestRow.DuesType = True
                    If mint_DuesItemNum = 0 Then mint_DuesItemNum = _RevenueItemsDestRow.ItemNum
                Else
                    _RevenueItemsDestRow.DuesType = False
                End If

                _RevenueItemsDestRow.DateCreated = Date.Now
                _RevenueItemsDestRow.DateChanged = Date.Now
                mobj_DestTable_RevenueItem.Rows.Add(_RevenueItemsDestRow)

                _intItemNum += 1
                _CurrentItem += 1

            Next
        Else
            _TotalItems = _dataTable_Acct.Rows.Count
            _CurrentItem = 0
            For Each _row As DataRow In _dataTable_Acct.Rows
                If _row("id").ToString.Trim <> "" Then

                    Dim _RevenueItemsDestRow As DsRevenueItems.RevenueItemsRow = mobj_DestTable_RevenueItem.NewRevenueItemsRow()
                    _RevenueItemsDestRow.ItemNum = _intItemNum

                    _RevenueItemsDestRow.ItemName = _row("title").ToString.Trim
                    _RevenueItemsDestRow.Descr = _RevenueItemsDestRow.ItemName

                    ' In accounts mode CreditAccount holds acct.id, the value transactions carry
                    ' in glacctid, and GLAccountNum holds id2.
                    _RevenueItemsDestRow.CreditAccount = _row("id").ToString.Trim
                    _RevenueItemsDestRow.GLAccountNum = _row("id2").ToString.Trim
                    _RevenueItemsDestRow.AccountingPackageID = 0

                    ' Here the test ignores case, so "DUES" and "dues" both count.
                    If _RevenueItemsDestRow.ItemName.ToString.Trim.ToUpper.Contains("DUES") Then
                        _RevenueItemsDestRow.DuesType = True
                        If mint_DuesItemNum = 0 Then mint_DuesItemNum = _RevenueItemsDestRow.ItemNum
                    Else
                        _RevenueItemsDestRow.DuesType = False
                    End If

                    _RevenueItemsDestRow.DateCreated = Date.Now
                    _RevenueItemsDestRow.DateChanged = Date.Now
                    mobj_DestTable_RevenueItem.Rows.Add(_RevenueItemsDestRow)
                End If

                ' The number advances even for rows skipped for a blank id, so item numbers can
                ' skip.
                _intItemNum += 1
                _CurrentItem += 1
            Next
        End If

        ' The event item takes the next number after the last source item, and mint_EventItemNum
        ' records it for AddEventList.
        Dim _RevenueItemsDestRow_Event As DsRevenueItems.RevenueItemsRow = mobj_DestTable_RevenueItem.NewRevenueItemsRow()
        _RevenueItemsDestRow_Event.ItemNum = _intItemNum

        _RevenueItemsDestRow_Event.ItemName = "Converted CCA Events"
        _RevenueItemsDestRow_Event.Descr = _RevenueItemsDestRow_Event.ItemName

        _RevenueItemsDestRow_Event.CreditAccount = ""
        _RevenueItemsDestRow_Event.GLAccountNum = ""
        _RevenueItemsDestRow_Event.AccountingPackageID = 0
        _RevenueItemsDestRow_Event.DuesType = False

        _RevenueItemsDestRow_Event.DateCreated = Date.Now
        _RevenueItemsDestRow_Event.DateChanged = Date.Now

        mint_EventItemNum = _RevenueItemsDestRow_Event.ItemNum

        mobj_DestTable_RevenueItem.Rows.Add(_RevenueItemsDestRow_Event)


        ' Both tables are uploaded now, before profiles and invoices are built.
        Me.ConversionGateway.PopulateRevenueItemsTable(mobj_DestTable_RevenueItem, True, True, Nothing)
        Me.ConversionGateway.PopulateAccountsTable(mobj_DestTable_Accounts, True, False, Nothing)


    End Sub

    ''' <summary>
    ''' Returns the item number of the first revenue item whose creditaccount or glaccountnum equals
    ''' strSource after trimming, checking both fields on each row before moving on; 0 when nothing
    ''' matches.
    ''' </summary>
    Public Overridable Function GetRevenueItemNum(ByVal strSource As String) As Integer
        Dim _Index As Integer
        Dim _ReturnValue As Integer = 0
        For _Index = 0 To mobj_DestTable_RevenueItem.Rows.Count - 1
            If mobj_DestTable_RevenueItem.Rows(_Index)("creditaccount").ToString.Trim = strSource.Trim Then
                _ReturnValue = mobj_DestTable_RevenueItem.Rows(_Index)("itemnum")
                Exit For
            End If

            If mobj_DestTable_RevenueItem.Rows(_Index)("glaccountnum").ToString.Trim = strSource.Trim Then
                _ReturnValue = mobj_DestTable_RevenueItem.Rows(_Index)("itemnum")
                Exit For
            End If
        Next
        Return _ReturnValue
    End Function

    ''' <summary>
    ''' Same search as GetRevenueItemNum, returning the item name, or an empty string when nothing
    ''' matches.
    ''' </summary>
    Public Overridable Function GetRevenueItemName(ByVal strSource As String) As String
        Dim _Index As Integer
        Dim _ReturnValue As String = ""
        For _Index = 0 To mobj_DestTable_RevenueItem.Rows.Count - 1
            If mobj_DestTable_RevenueItem.Rows(_Index)("creditaccount").ToString.Trim = strSource.Trim Then
                _ReturnValue = mobj_DestTable_RevenueItem.Rows(_Index)("itemname")
                Exit For
            End If

            If mobj_DestTable_RevenueItem.Rows(_Index)("glaccountnum").ToString.Trim = strSource.Trim Then
                _ReturnValue = mobj_DestTable_RevenueItem.Rows(_Index)("itemname")
                Exit For
            End If
        Next
        Return _ReturnValue
    End Function

    ''' <summary>
    ''' Converts staff rows with id above 1 into users, appends two fixed accounts with user numbers
    ''' 2 and 1, then uploads the table. A user name is first initial plus last name, e.g. "Aaa" and
    ''' "Bbb" give "ABbb", and is set only when both names are present.
    ''' </summary>
    Public Overridable Sub AddUsers()
        Dim _dt As New DataTable
        Dim _DestDataUsers As New DsUsers.UsersDataTable
        Dim _OleDbDataAdapter As OleDb.OleDbDataAdapter = Me.GetSourceDataAdapter
        _OleDbDataAdapter.SelectCommand.CommandText = "select * from staf where id > 1"
        _OleDbDataAdapter.Fill(_dt)
        _OleDbDataAdapter.Dispose()

        Dim _iTotal As Integer = _dt.Rows.Count
        Dim _iCount As Integer = 0
        Dim dte_ConvStartDate As Date = Date.Now

        For Each _SrcRow As DataRow In _dt.Rows

            AddMessage("Processing users", _iTotal, _iCount, dte_ConvStartDate, 30)

            Dim _DestRow As DsUsers.UsersRow = _DestDataUsers.NewUsersRow()


            If ConversionGateway.IFNull(_SrcRow("fname"), "").ToString.Trim <> "" And ConversionGateway.IFNull(_SrcRow("lname"), "").ToString.Trim <> "" Then
                If _SrcRow("fname").ToString.Trim.Length > 0 Then
                    _DestRow.UserName = _SrcRow("fname").ToString.Trim.Substring(0, 1) & _SrcRow("lname").ToString.Trim
                Else
                    _DestRow.UserName = _SrcRow("lname").ToString.Trim
                End If
            End If

            ' FullName trims the joined result, so a missing first name leaves no leading space.
            _DestRow.FullName = ((_SrcRow("fname").ToString.Trim & " " & _SrcRow("lname").ToString.Trim)).Trim
            _DestRow.DateCreated = Date.Now
            _DestRow.DateChanged = Date.Now
            _DestRow.Inactive = False
            _DestRow.UserNum = _SrcRow("id").ToString.Trim
            _DestRow.ProfileId = 0


            _DestDataUsers.Rows.Add(_DestRow)

            _iCount += 1
        Next _SrcRow

        'Add an account
        Dim _DRADMIN As DsUsers.UsersRow = _DestDataUsers.NewUsersRow
        ' A temporary administrator account with user number 2, its full name marking it for later
        ' inactivation.
        _DRADMIN.UserName = "admin"
        _DRADMIN.Pass = "admin"
        _DRADMIN.FullName = "Temporary Admin Account - INACTIVATE"
        _DRADMIN.DateCreated = Date.Now
        _DRADMIN.DateChanged = Date.Now
        _DRADMIN.Inactive = False
        _DRADMIN.UserNum = 2
        _DRADMIN.ProfileId = 0
        _DestDataUsers.Rows.Add(_DRADMIN)

        'Add an account
        Dim _DREvratorAdmin As DsUsers.UsersRow = _DestDataUsers.NewUsersRow
        ' A support account with user number 1.
        _DREvratorAdmin.UserName = "wlcadmin"
        _DREvratorAdmin.Pass = "<SUPPORT_ACCOUNT_PASSWORD>"
        _DREvratorAdmin.FullName = "Belbenix Support Account"
        _DREvratorAdmin.DateCreated = Date.Now
        _DREvratorAdmin.DateChanged = Date.Now
        _DREvratorAdmin.Inactive = False
        _DREvratorAdmin.UserNum = 1
        _DREvratorAdmin.ProfileId = 0
        _DestDataUsers.Rows.Add(_DREvratorAdmin)

        ConversionGateway.PopulateUsersTable(_DestDataUsers, True, True, Nothing)

    End Sub

    ''' <summary>
    ''' Normalizes any value through WC_PhoneUtilities and returns the number with extension.
    ''' </summary>
    Public Overridable Function FormatPhone(ByVal strPhone As Object) As String
        Dim _objTempPhone As WC_PhoneNumber = WC_PhoneUtilities.GetFullProperPhoneFromString(strPhone)
        Return _objTempPhone.PhoneNumberWithExt
    End Function

    ''' <summary>
    ''' Copies every cont row joined to its mem row into Contact, with type, status and staff name
    ''' from optional joins. ProfileId is the source mem id, which organizations keep as their id; a
    ''' null date becomes 1/1/1900 and TalkedWith prefers company over fileby. Status codes are not
    ''' checked, and the table is uploaded at once.
    ''' </summary>
    Public Overridable Sub AddContact()

        Try

            'Add Contact Module

            Dim _mem_cont As New DataTable
            Dim _Destcont As New dsContact.ContactDataTable
            Dim _OleDbDataAdapter As OleDb.OleDbDataAdapter = Me.GetSourceDataAdapter
            ' The staff name is built inside the FoxPro query with ALLTRIM, so a contact without
            ' staff gets a null username, which becomes an empty Contactee.
            _OleDbDataAdapter.SelectCommand.CommandText = "select cont.*, conttype.desc as conttype, mem.company, mem.fileby, contstat.desc as status, (ALLTRIM(staf.fname ) + ' ' + ALLTRIM(staf.lname )) as username" & _
                                                          " from cont inner join mem on cont.memid = mem.id left outer join conttype on cont.typeid = conttype.id left outer join contstat on cont.statid = contstat.id left outer join staf on cont.stafid = staf.id"

            _OleDbDataAdapter.Fill(_mem_cont)
            _OleDbDataAdapter.Dispose()

            Dim iTotal As Integer = _mem_cont.Rows.Count       'For showing of progress
            Dim iCount As Integer = 0                  'For showing of progress
            Dim dte_ConvStartDate As Date = Date.Now   'For showing of progress

            For Each _DataRow_Contact As DataRow In _mem_cont.Rows

                AddMessage("Processing contacts", iTotal, iCount, dte_ConvStartDate, 9)
                Dim _DestDataRow As dsContact.ContactRow

                _DestDataRow = _Destcont.NewContactRow

                _DestDataRow.ProfileId = _DataRow_Contact("memid")
                _DestDataRow.ContactDate = ConversionGateway.CheckDate(CDate(ConversionGateway.IFNull(_DataRow_Contact("date"), "1/1/1900")), "1/1/1900")
                _DestDataRow.ContactType = ConversionGateway.IFNull(_DataRow_Contact("conttype"), "")
                _DestDataRow.Descr = ConversionGateway.IFNull(_DataRow_Contact("notes"), "")
                _DestDataRow.DateCreated = Date.Now
                _DestDataRow.DateChanged = Date.Now
                _DestDataRow.ReminderDate = "1/1/1900"          'no CCA field
                _DestDataRow.Contactee = ConversionGateway.IFNull(_DataRow_Contact("username"), "")
                If ConversionGateway.IFNull(_DataRow_Contact("company"), "").ToString.Trim <> "" Then
                    _DestDataRow.TalkedWith = _DataRow_Contact("company").ToString.Trim
                Else
                    _DestDataRow.TalkedWith = ConversionGateway.IFNull(_DataRow_Contact("fileby"), "").ToString.Trim
                End If
                _DestDataRow.Subject = ConversionGateway.IFNull(_DataRow_Contact("status"), "")

                _Destcont.Rows.Add(_DestDataRow)
                iCount += 1
            Next _DataRow_Contact

            Me.ConversionGateway.PopulateContactTable(_Destcont, True, False, Nothing)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Writes each ref/inq pair as its own summary row, with a count of 1 and the inquiry date as
    ''' referral, first and last date, so referrals are not grouped. Null dates become 1/1/1900, and
    ''' nothing is uploaded when there are no rows.
    ''' </summary>
    Public Overridable Sub AddReferralSummary()

        Try
            Dim _DataTable_Source As New DataTable
            Dim _DataTable_ReferralSummary As New dsReferralSummary.ReferralSummaryDataTable

            Dim _OleDbDataAdapter As OleDb.OleDbDataAdapter = Me.GetSourceDataAdapter
            _OleDbDataAdapter.SelectCommand.CommandText = "select ref.memid, i.date, itype.desc, i.date as firstreferral, i.date as lastreferral, 1 as referralcount, i.notes" & _
                                                          " from ref, inq as i, itype where ref.inqid = i.id and i.typeid = itype.id"

            _OleDbDataAdapter.Fill(_DataTable_Source)
            _OleDbDataAdapter.Dispose()

            Message.AddMessage("  Source Referral Count " & _DataTable_Source.Rows.Count)

            Dim _iTotal As Integer = _DataTable_Source.Rows.Count
            Dim _iCount As Integer = 0
            Dim dte_ConvStartDate As Date = Date.Now

            Dim _DataRow_Row As dsReferralSummary.ReferralSummaryRow
            Dim _DataRow_Src As DataRow

            For Each _DataRow_Src In _DataTable_Source.Rows
                AddMessage("Processing referral summary", _iTotal, _iCount, dte_ConvStartDate, 5)
                _DataRow_Row = _DataTable_ReferralSummary.NewRow()
                _DataRow_Row.ProfileID = _DataRow_Src("memid").ToString.Trim
                _DataRow_Row.ReferralDate = ConversionGateway.CheckDate(CDate(ConversionGateway.IFNull(_DataRow_Src("date"), "1/1/1900")), "1/1/1900")
                _DataRow_Row.ReferralType = _DataRow_Src("desc").ToString.Trim
                _DataRow_Row.ReferralCount = _DataRow_Src("referralcount").ToString.Trim
                _DataRow_Row.FirstReferralDateTime = ConversionGateway.CheckDate(CDate(ConversionGateway.IFNull(_DataRow_Src("firstreferral"), "1/1/1900")), "1/1/1900")
                _DataRow_Row.LastReferralDateTime = ConversionGateway.CheckDate(CDate(ConversionGateway.IFNull(_DataRow_Src("lastreferral"), "1/1/1900")), "1/1/1900")
                _DataRow_Row.ReferralNotes = _DataRow_Src("notes").ToString.Trim
                _DataTable_ReferralSummary.Rows.Add(_DataRow_Row)
                _iCount += 1
            Next

            If _DataTable_ReferralSummary.Rows.Count > 0 Then
                Me.ConversionGateway.PopulateReferralSummaryTable(_DataTable_ReferralSummary, True, False, Nothing)
            End If

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Fills contacttype from the distinct non-blank types already uploaded to the destination
    ''' contact table, so it has to follow AddContact. With blnDeleteRecord the table is truncated
    ''' inside the same transaction as the bulk copy, and a failure rolls both back.
    ''' </summary>
    Public Overridable Sub AddContactType(Optional ByVal blnDeleteRecord As Boolean = True)
        Try

            AddMessage("Adding contact types", 1, 1, Date.Now, 10)

            Dim _DataTable As New DataTable
            Dim _DestinationConnectionObject As New SqlClient.SqlConnection(DestinationConnectionString)

            _DestinationConnectionObject.Open()

            Dim _DestinationDataAdapter As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter
            _DestinationDataAdapter.SelectCommand = New SqlClient.SqlCommand
            _DestinationDataAdapter.SelectCommand.Connection = _DestinationConnectionObject
            _DestinationDataAdapter.SelectCommand.CommandText = "select contacttype, contacttype as descr, getdate() as datecreated, getdate() as datechanged from (select distinct contacttype from contact where contacttype <> '') as con"
            _DestinationDataAdapter.Fill(_DataTable)

            Dim _DestinationTransaction As SqlClient.SqlTransaction
            Dim tableCommand As New SqlClient.SqlCommand
            Dim _DestinationBulkCopy As SqlClient.SqlBulkCopy
            Dim copyOptions As SqlClient.SqlBulkCopyOptions
            Dim columnMap As SqlClient.SqlBulkCopyColumnMapping

            If _DestinationConnectionObject.State = ConnectionState.Closed Then _DestinationConnectionObject.Open()

            ' Truncate and bulk copy share this transaction, so a failed copy also undoes the
            ' truncate.
            _DestinationTransaction = _DestinationConnectionObject.BeginTransaction

            Try
                If blnDeleteRecord Then
                    tableCommand.Transaction = _DestinationTransaction
                    tableCommand.Connection = _DestinationConnectionObject
                    tableCommand.CommandText = "truncate table contacttype"

                    tableCommand.ExecuteNonQuery()
                End If

                copyOptions = SqlClient.SqlBulkCopyOptions.Default
                _DestinationBulkCopy = New SqlClient.SqlBulkCopy(_DestinationConnectionObject, copyOptions, _DestinationTransaction)
                columnMap = New SqlClient.SqlBulkCopyColumnMapping

                Try
                    ' A timeout of 0 lets the bulk copy run without a limit.
                    _DestinationBulkCopy.BulkCopyTimeout = 0
                    _DestinationBulkCopy.DestinationTableName = "contacttype"

                    ' With no mappings SqlBulkCopy copies by column position, so the four selected
                    ' columns must line up with the contacttype table's columns.
                    _DestinationBulkCopy.ColumnMappings.Clear()

                    _DestinationBulkCopy.WriteToServer(_DataTable)
                Catch ex As Exception
                    Throw New Exception("Bulk Copy Execution Error" & Chr(13) & Chr(10) & ex.Message())
                Finally
                    _DestinationBulkCopy.Close()
                End Try

                _DestinationTransaction.Commit()
                _DestinationConnectionObject.Close()
            Catch _Ex As Exception
                _DestinationTransaction.Rollback()
                Throw _Ex.GetBaseException

            End Try
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Each call returns a new adapter with a new, unopened connection on the source string; Fill
    ''' opens and closes that connection, and callers dispose the adapter when done.
    ''' </summary>
    Public Overridable Function GetSourceDataAdapter() As OleDb.OleDbDataAdapter
        Dim _OleDbDataAdapter As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter()
        _OleDbDataAdapter.SelectCommand = New OleDb.OleDbCommand()
        _OleDbDataAdapter.SelectCommand.Connection = New OleDb.OleDbConnection(SourceConnectionString)
        _OleDbDataAdapter.SelectCommand.CommandTimeout = 360
        Return _OleDbDataAdapter
    End Function

    ''' <summary>
    ''' Same steps as AddContactType for referraltype, reading distinct types from the destination
    ''' referralsummary table that AddReferralSummary just filled.
    ''' </summary>
    Public Overridable Sub AddReferralType(Optional ByVal blnDeleteRecord As Boolean = True)
        Try

            AddMessage("Adding referral types", 1, 1, Date.Now, 6)

            Dim _DataTable As New DataTable
            Dim _DestinationConnectionObject As New SqlClient.SqlConnection(DestinationConnectionString)

            _DestinationConnectionObject.Open()

            Dim _DestinationDataAdapter As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter
            _DestinationDataAdapter.SelectCommand = New SqlClient.SqlCommand
            _DestinationDataAdapter.SelectCommand.Connection = _DestinationConnectionObject
            _DestinationDataAdapter.SelectCommand.CommandText = "select referraltype, referraltype as descr, getdate() as datecreated, getdate() as datechanged from (select distinct referraltype from referralsummary where referraltype <> '') as ref"
            _DestinationDataAdapter.Fill(_DataTable)

            Dim _DestinationTransaction As SqlClient.SqlTransaction
            Dim tableCommand As New SqlClient.SqlCommand
            Dim _DestinationBulkCopy As SqlClient.SqlBulkCopy
            Dim copyOptions As SqlClient.SqlBulkCopyOptions
            Dim columnMap As SqlClient.SqlBulkCopyColumnMapping

            If _DestinationConnectionObject.State = ConnectionState.Closed Then _DestinationConnectionObject.Open()

            _DestinationTransaction = _DestinationConnectionObject.BeginTransaction

            Try
                If blnDeleteRecord Then
                    tableCommand.Transaction = _DestinationTransaction
                    tableCommand.Connection = _DestinationConnectionObject
                    tableCommand.CommandText = "truncate table referraltype"
                    tableCommand.ExecuteNonQuery()
                End If

                copyOptions = SqlClient.SqlBulkCopyOptions.Default
                _DestinationBulkCopy = New SqlClient.SqlBulkCopy(_DestinationConnectionObject, copyOptions, _DestinationTransaction)
                columnMap = New SqlClient.SqlBulkCopyColumnMapping

                Try
                    _DestinationBulkCopy.BulkCopyTimeout = 0
                    _DestinationBulkCopy.DestinationTableName = "referraltype"

                    _DestinationBulkCopy.ColumnMappings.Clear()
                    _DestinationBulkCopy.WriteToServer(_DataTable)
                Catch ex As Exception
                    Throw New Exception("Bulk Copy Execution Error" & Chr(13) & Chr(10) & ex.Message())
                Finally
                    _DestinationBulkCopy.Close()
                End Try

                _DestinationTransaction.Commit()
                _DestinationConnectionObject.Close()
            Catch _Ex As Exception
                _DestinationTransaction.Rollback()
                Throw _Ex.GetBaseException

            End Try
            _DestinationDataAdapter.Dispose()
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Adds a committee once per id, skipping blank names, together with an affiliation of type 4
    ''' under its name. That affiliation row is added directly rather than through MapAffPro, so it
    ''' is not recorded in marl_Aff. The term runs from 1 January to 31 December of the current
    ''' year.
    ''' </summary>
    Public Overridable Sub AddCommittee(ByVal SourceRow_Committee As DataRow)
        Try
            ' FindByCommitteeID searches the typed table's key, so a repeat id returns before
            ' anything is added.
            If mobj_DestTable_Committee.FindByCommitteeID(SourceRow_Committee("id")) IsNot Nothing Then
                Exit Sub
            End If

            If ConversionGateway.IFNull(SourceRow_Committee("name"), "").ToString.Trim <> "" Then
                'Committee
                Dim _DestCommitteeRow As DsCommittee.CommitteeRow = mobj_DestTable_Committee.NewCommitteeRow()
                _DestCommitteeRow.CommitteeID = SourceRow_Committee("id")
                _DestCommitteeRow.Name = SourceRow_Committee("name")
                ' AffCode is cut to the column's MaxLength.
                _DestCommitteeRow.AffCode = Left(SourceRow_Committee("name").ToString.Trim, mobj_DestTable_Committee.AffCodeColumn.MaxLength)
                _DestCommitteeRow.Active = True
                _DestCommitteeRow.OnGoing = True
                _DestCommitteeRow.DateCreated = Date.Now
                _DestCommitteeRow.DateChanged = Date.Now
                _DestCommitteeRow.ChangedBy = "wc conversion"
                _DestCommitteeRow.StartDate = "1/1/" & Date.Now.Year.ToString
                _DestCommitteeRow.EndDate = "12/31/" & Date.Now.Year.ToString
                _DestCommitteeRow.Notes = SourceRow_Committee("notes")


                'Affiliations
                Dim _DestRowAff As dsAffiliation1.AffiliationRow
                _DestRowAff = mobj_DestTable_Affiliation.NewAffiliationRow
                _DestRowAff.AffCode = SourceRow_Committee("name").ToString.Trim
                _DestRowAff.Descr = SourceRow_Committee("name").ToString.Trim
                _DestRowAff.AffCodeTypeID = 4        '4 = Committees
                mobj_DestTable_Affiliation.Rows.Add(_DestRowAff)

                mobj_DestTable_Committee.Rows.Add(_DestCommitteeRow)
            End If
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Puts the current rep (mint_RepID) on the committee with the organization as OrgProfileID,
    ''' and adds an AffPro row under the group name cut to the column length. Rows with a null id
    ''' are skipped; MemberSince is the time of conversion.
    ''' </summary>
    Public Overridable Sub AddCommitteeMember(ByVal SourceRow_CommitteeMember As DataRow, ByVal intOrgProfileId As Integer)
        Try

            If Not IsDBNull(SourceRow_CommitteeMember("id")) Then
                'COMMITTEE MEMBER
                Dim _DestCommitteeMemberRow As DsCommitteeMember.CommitteeMemberRow = mobj_DestTable_CommitteeMember.NewCommitteeMemberRow()
                _DestCommitteeMemberRow.CommitteeID = SourceRow_CommitteeMember("id")
                _DestCommitteeMemberRow.ProfileID = mint_RepID
                _DestCommitteeMemberRow.OrgProfileID = intOrgProfileId
                _DestCommitteeMemberRow.MemberSince = Date.Now
                _DestCommitteeMemberRow.Active = True
                _DestCommitteeMemberRow.DateChanged = Date.Now
                _DestCommitteeMemberRow.DateCreated = Date.Now
                _DestCommitteeMemberRow.ChangedBy = "wc conversion"

                Dim _DestRowAffPro As DsAffPro.AffProRow = mobj_DestTable_AffPro.NewAffProRow
                _DestRowAffPro.AffCode = Left(SourceRow_CommitteeMember("name").ToString.Trim, mobj_DestTable_AffPro.AffCodeColumn.MaxLength)
                _DestRowAffPro.ProfileID = mint_RepID
                mobj_DestTable_AffPro.Rows.Add(_DestRowAffPro)

                mobj_DestTable_CommitteeMember.Rows.Add(_DestCommitteeMemberRow)

            End If

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Converts every named evt row into an event and one price row sharing the source id, priced
    ''' under the event revenue item from AddRevenueItems, then uploads both tables. An end date not
    ''' after 1900 falls back to the start date, and events starting before now are closed with
    ''' registration disabled.
    ''' </summary>
    Public Overridable Sub AddEventList()
        Dim _DataTable_Evt As New DataTable
        Dim _destEventListDataTable As New dsEventList.EventListDataTable
        Dim _destEventPriceDataTable As New dsEventPrice.EventPriceDataTable
        Dim _OleDbDataAdapter As OleDb.OleDbDataAdapter = Me.GetSourceDataAdapter
        _OleDbDataAdapter.SelectCommand.CommandText = "select * from evt where name <> ''"
        _OleDbDataAdapter.Fill(_DataTable_Evt)
        _OleDbDataAdapter.Dispose()
        Message.AddMessage("  Source Event Count " & _DataTable_Evt.Rows.Count)

        Dim _iTotal As Integer = _DataTable_Evt.Rows.Count
        Dim _iCount As Integer = 0
        Dim dte_ConvStartDate As Date = Date.Now

        For Each _DataRow_Evt As DataRow In _DataTable_Evt.Rows
            AddMessage("Processing event list", _iTotal, _iCount, dte_ConvStartDate, 12)

            Dim _DestDataRow_EventList As dsEventList.EventListRow = _destEventListDataTable.NewEventListRow()
            _DestDataRow_EventList.EventId = _DataRow_Evt("id")
            _DestDataRow_EventList.Version = 2
            _DestDataRow_EventList.EventName = ConversionGateway.IFNull(_DataRow_Evt("name"), "").ToString.Trim
            _DestDataRow_EventList.EventDate = ConversionGateway.CheckDate(CDate(ConversionGateway.IFNull(_DataRow_Evt("fromdate"), "1/1/1900")), "1/1/1900")
            If ConversionGateway.CheckDate(CDate(ConversionGateway.IFNull(_DataRow_Evt("thrudate"), "1/1/1900")), "1/1/1900") > "1/1/1900" Then
                _DestDataRow_EventList.EventEndDate = ConversionGateway.CheckDate(CDate(ConversionGateway.IFNull(_DataRow_Evt("thrudate"), "1/1/1900")), "1/1/1900")
            Else
                _DestDataRow_EventList.EventEndDate = _DestDataRow_EventList.EventDate
            End If

            'Event time
            If Not _DataRow_Evt.IsNull("fromhour") And Not _DataRow_Evt.IsNull("fromminute") Then
                ' Times are joined as written, e.g. hour 9, minute 30 and "PM" give "9:30 PM"; a
                ' null hour or minute leaves the time unset.
                _DestDataRow_EventList.EventTime = _DataRow_Evt("fromhour").ToString.Trim & ":" & _DataRow_Evt("fromminute").ToString.Trim & " " & _DataRow_Evt("fromampm").ToString.Trim
            End If
            'Event End Time
            If Not _DataRow_Evt.IsNull("thruhour") And Not _DataRow_Evt.IsNull("thruminute") Then
                _DestDataRow_EventList.EndTime = _DataRow_Evt("thruhour").ToString.Trim & ":" & _DataRow_Evt("thruminute").ToString.Trim & " " & _DataRow_Evt("thruampm").ToString.Trim
            End If

            _DestDataRow_EventList.Descr = ConversionGateway.IFNull(_DataRow_Evt("desc"), "").ToString.Trim
            _DestDataRow_EventList.Location = ConversionGateway.IFNull(_DataRow_Evt("location"), "").ToString.Trim
            _DestDataRow_EventList.DateCreated = Date.Now
            _DestDataRow_EventList.DateChanged = Date.Now
            _DestDataRow_EventList.Closed = IIf(_DestDataRow_EventList.EventDate < Date.Now, True, False)
            _DestDataRow_EventList.DisableRegistration = _DestDataRow_EventList.Closed

            _destEventListDataTable.Rows.Add(_DestDataRow_EventList)

            Dim _DestDataRow_EventPrice As dsEventPrice.EventPriceRow = _destEventPriceDataTable.NewEventPriceRow()
            _DestDataRow_EventPrice.EventID = _DestDataRow_EventList.EventId
            _DestDataRow_EventPrice.EventPriceID = _DestDataRow_EventList.EventId
            _DestDataRow_EventPrice.DateChanged = Date.Now
            _DestDataRow_EventPrice.DateCreated = Date.Now
            _DestDataRow_EventPrice.ItemNum = mint_EventItemNum
            _DestDataRow_EventPrice.Descr = _DestDataRow_EventList.EventName
            _DestDataRow_EventPrice.AttendeesForItem = 1

            ' The typed row is the one already added to the event table, so this late assignment
            ' still reaches it.
            _DestDataRow_EventList.EventType = ""
            _destEventPriceDataTable.Rows.Add(_DestDataRow_EventPrice)

            _iCount += 1

        Next _DataRow_Evt

        If _destEventListDataTable.Rows.Count > 0 Then
            ConversionGateway.PopulateEventListTable(_destEventListDataTable, True, True, Nothing)
        End If

        If _destEventPriceDataTable.Rows.Count > 0 Then
            ConversionGateway.PopulateEventPriceTable(_destEventPriceDataTable, True, True, Nothing)
        End If


    End Sub

    ''' <summary>
    ''' Adds one sign-up and one attendee per evtrep row of a rep. The sign-up goes to the
    ''' organization when intOrgID is positive, else to the rep; the attendee is always the rep in
    ''' mint_RepID. EventPriceID equals EventID, matching the price ids AddEventList creates.
    ''' </summary>
    Public Overridable Sub AddEventHistory(ByVal SourceRepRow As DataRow, ByVal intOrgID As Integer)
        Dim _DataTable_EVTRep As New DataTable

        Dim _OleDbDataAdapter As OleDb.OleDbDataAdapter = Me.GetSourceDataAdapter
        _OleDbDataAdapter.SelectCommand.CommandText = "select * from evtrep where repid = " & SourceRepRow("id")
        _DataTable_EVTRep.Clear()
        _OleDbDataAdapter.Fill(_DataTable_EVTRep)
        _OleDbDataAdapter.Dispose()

        Dim _intOriginalRecordCount As Integer = _DataTable_EVTRep.Rows.Count
        Dim _intCurrentRecord As Integer = 0
        Dim dte_ConvStartDate As Date = Date.Now
        Dim _DataRow_Event As DataRow

        For Each _DataRow_Event In _DataTable_EVTRep.Rows

            Dim _DestSignUpDataRow As dsEventSignUps.EventSignUpsRow = mobj_DestTable_EventSignUps.NewEventSignUpsRow()
            _DestSignUpDataRow.EventSignUpID = mint_EventSignUpID
            _DestSignUpDataRow.EventID = ConversionGateway.IFNull(_DataRow_Event("evtid"), 0)

            _DestSignUpDataRow.ProfileID = IIf(intOrgID > 0, intOrgID, mint_RepID)
            _DestSignUpDataRow.OrgProfileID = intOrgID
            _DestSignUpDataRow.FName = Left(ConversionGateway.IFNull(SourceRepRow("fname"), "").ToString.Trim, mobj_DestTable_EventSignUps.FNameColumn.MaxLength)
            _DestSignUpDataRow.LName = Left(ConversionGateway.IFNull(SourceRepRow("lname"), "").ToString.Trim, mobj_DestTable_EventSignUps.LNameColumn.MaxLength)
            _DestSignUpDataRow.EventPriceID = _DestSignUpDataRow.EventID
            _DestSignUpDataRow.Quantity = 1
            _DestSignUpDataRow.Attendees = 1
            _DestSignUpDataRow.Amount = ConversionGateway.IFNull(_DataRow_Event("amt"), 0)
            _DestSignUpDataRow.DateCreated = Date.Now()
            _DestSignUpDataRow.DateChanged = Date.Now()
            _DestSignUpDataRow.ReminderType = ""

            mobj_DestTable_EventSignUps.Rows.Add(_DestSignUpDataRow)


            Dim _DestAttendeesDataRow As dsEventAttendees.EventAttendeesRow = mobj_DestTable_EventAttendees.NewEventAttendeesRow()

            ' Attendee and sign-up share one id from mint_EventSignUpID.
            _DestAttendeesDataRow.AttendeeID = _DestSignUpDataRow.EventSignUpID
            _DestAttendeesDataRow.EventSignUpID = _DestSignUpDataRow.EventSignUpID

            _DestAttendeesDataRow.ProfileID = mint_RepID
            _DestAttendeesDataRow.EventID = _DestSignUpDataRow.EventID
            _DestAttendeesDataRow.Attended = True
            _DestAttendeesDataRow.FName = Left(_DestSignUpDataRow.FName, mobj_DestTable_EventAttendees.FNameColumn.MaxLength)
            _DestAttendeesDataRow.LName = Left(_DestSignUpDataRow.LName, mobj_DestTable_EventAttendees.LNameColumn.MaxLength)
            mobj_DestTable_EventAttendees.Rows.Add(_DestAttendeesDataRow)

            Dim _iSignUps = mobj_DestTable_EventSignUps.Rows.Count

            mint_EventSignUpID = mint_EventSignUpID + 1
            _intCurrentRecord += 1

        Next _DataRow_Event

    End Sub

    ''' <summary>
    ''' Reads max(mem.id) into a one-row table; the loop keeps the last row's value, so the result
    ''' is that maximum.
    ''' </summary>
    Public Overridable Function SetAutoNumber() As Integer
        Dim _return As Integer = 0
        Dim _dtMax As New DataTable
        Dim _odpclsSource As OleDb.OleDbDataAdapter = Me.GetSourceDataAdapter
        _odpclsSource.SelectCommand.CommandText = "select max(id) as id from mem"
        _odpclsSource.Fill(_dtMax)
        _odpclsSource.Dispose()

        Dim _dr As DataRow
        For Each _dr In _dtMax.Rows
            _return = _dr("id")
        Next

        Return _return
    End Function

    ''' <summary>
    ''' Loads attr codes into mhst_ATTR; the first description for each trimmed code wins and later
    ''' duplicates are ignored.
    ''' </summary>
    Public Overridable Sub Fill_ATTR()
        Dim _DataTable As New DataTable
        Dim _OleDbDataAdapter As OleDb.OleDbDataAdapter = Me.GetSourceDataAdapter
        _OleDbDataAdapter.SelectCommand.CommandText = "select id2, desc from attr"
        _OleDbDataAdapter.Fill(_DataTable)
        _OleDbDataAdapter.Dispose()

        Dim _DataRow As DataRow
        For Each _DataRow In _DataTable.Rows
            If Not mhst_ATTR.Contains(_DataRow("id2").ToString.Trim) Then
                mhst_ATTR.Add(_DataRow("id2").ToString.Trim, _DataRow("desc").ToString.Trim)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Finds the lowest existing "Date Established" activity type id; when there is none, takes the
    ''' highest id plus one, e.g. 7 gives 8, and inserts the type through the gateway. The
    ''' single-row aggregate query makes the loop run once.
    ''' </summary>
    Public Overridable Sub InsertDateEstablishedActivityType()
        Dim _DataTable As New DataTable

        mobj_DestinationDataAdapter.SelectCommand.CommandText = "select max(activitytypeid) as maxid, " & _
                                                                "isnull((select top 1 activitytypeid from memberactivitytype where activitytype = 'Date Established' order by activitytypeid),0) as de_activitytypeid from memberactivitytype"
        mobj_DestinationDataAdapter.Fill(_DataTable)

        Dim _DataRow As DataRow
        For Each _DataRow In _DataTable.Rows
            ' isnull turns a missing "Date Established" row into 0, which selects the insert
            ' branch.
            If _DataRow("de_activitytypeid") > 0 Then
                mint_DateEstablishedActivityTypeID = _DataRow("de_activitytypeid")
            Else
                mint_DateEstablishedActivityTypeID = _DataRow("maxid") + 1
                Dim _MemberActivityType As New dsMemberActivityType.MemberActivityTypeDataTable
                Dim _MemberActivityTypeRow As dsMemberActivityType.MemberActivityTypeRow = _MemberActivityType.NewMemberActivityTypeRow
                _MemberActivityTypeRow.ActivityTypeID = mint_DateEstablishedActivityTypeID
                _MemberActivityTypeRow.ActivityType = "Date Established"
                _MemberActivityTypeRow.DateCreated = Date.Now
                _MemberActivityTypeRow.DateChanged = Date.Now
                _MemberActivityTypeRow.Descr = "Company Began Operations"
                _MemberActivityType.Rows.Add(_MemberActivityTypeRow)

                ConversionGateway.PopulateMemberActivityTypeTable(_MemberActivityType, False, True, Nothing)
            End If
        Next _DataRow
    End Sub

    ''' <summary>
    ''' Same pattern as InsertDateEstablishedActivityType for the "Secondary Address" type that
    ''' MapAddress uses.
    ''' </summary>
    Public Overridable Sub InsertSecondaryAddressType()
        Dim _DataTable As New DataTable
        mobj_DestinationDataAdapter.SelectCommand.CommandText = "select max(addresstypeid) as maxid , " & _
                                                                "isnull((select top 1 addresstypeid from addresstype where addresstype = 'Secondary Address' order by addresstypeid),0) as de_addresstypeid " & _
                                                                " from addresstype"
        mobj_DestinationDataAdapter.Fill(_DataTable)

        Dim _DataRow As DataRow
        For Each _DataRow In _DataTable.Rows
            If _DataRow("de_addresstypeid") > 0 Then
                mint_SecondaryAddressTypeID = _DataRow("de_addresstypeid")
            Else
                mint_SecondaryAddressTypeID = _DataRow("maxid") + 1
                Dim _AddressType As New dsAddressType.AddressTypeDataTable
                Dim _AddressTypeRow As dsAddressType.AddressTypeRow = _AddressType.NewAddressTypeRow
                _AddressTypeRow.AddressTypeID = mint_SecondaryAddressTypeID
                _AddressTypeRow.AddressType = "Secondary Address"
                _AddressTypeRow.DateCreated = Date.Now
                _AddressTypeRow.DateChanged = Date.Now
                _AddressTypeRow.Descr = _AddressTypeRow.AddressType
                _AddressType.Rows.Add(_AddressTypeRow)

                ConversionGateway.PopulateAddressTypeTable(_AddressType, False, True, Nothing)
            End If
        Next _DataRow
    End Sub

    ''' <summary>
    ''' Returns the first Value1 whose Value2 equals the source id, which is the converted profile
    ''' id. FirstOrDefault yields a default when nothing matches, which compares equal to 0 and
    ''' converts to 0, so unmatched ids return 0 after a logged message.
    ''' </summary>
    Public Overridable Function GetProfileIDFromCCAID(ByVal cca_ID As Integer) As Integer

        Dim _objProfile As Object = (From nvv As WC_NameValueValue In mobj_ProfileIDLookup
                                     Where nvv.Value2 = cca_ID Select nvv.Value1).FirstOrDefault

        If _objProfile = 0 Then
            AddMessage("Could not find a matching ProfileID for CCA_ID " & cca_ID.ToString)
        End If

        Return CInt(_objProfile)

    End Function

End Class
