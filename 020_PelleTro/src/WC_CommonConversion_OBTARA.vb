Imports System.Data.SqlClient
Imports System
Imports System.Data.OleDb
Imports Microsoft.VisualBasic
Imports BraraLin
Imports WelviNo

Partial Public Class WC_CommonConversion_OBTARA
    Inherits WC_ConversionBase
    Implements IWC_Conversion

#Region "Enums"

#End Region

#Region "Public Properties"

    Private mbol_PopulateData As Boolean = True

    Public Property PopulateData As Boolean
        Set(ByVal value As Boolean)
            mbol_PopulateData = value
            ' The property name is passed as a string, so it must be changed along with any rename
            ' of the property.
            OnPropertyChanged("PopulateData")
        End Set
        Get
            Return mbol_PopulateData
        End Get
    End Property

    'These are the NEW properties that will be used throughout the code
    Public Property ListStatusCodesToConvert As List(Of String)
        Set(ByVal value As List(Of String))
            ' The setter stores the caller's list itself, not a copy, so later changes to that
            ' list show through this property.
            mobj_ListStatusCodesToConvert = value
            OnPropertyChanged("ListStatusCodesToConvert")
        End Set
        Get
            Return mobj_ListStatusCodesToConvert
        End Get
    End Property

    Public Property ListMemberStatusCodesToConvert As List(Of String)
        Set(ByVal value As List(Of String))
            mobj_ListMemberStatusCodesToConvert = value
            OnPropertyChanged("ListMemberStatusCodesToConvert")
        End Set
        Get
            Return mobj_ListMemberStatusCodesToConvert
        End Get
    End Property

    Public Property ListPropsectStatusCodesToConvert As List(Of String)
        Set(ByVal value As List(Of String))
            mobj_ListPropsectStatusCodesToConvert = value
            OnPropertyChanged("ListPropsectStatusCodesToConvert")
        End Set
        Get
            Return mobj_ListPropsectStatusCodesToConvert
        End Get
    End Property

    Public Property ListOtherStatusCodesToConvert As List(Of String)
        Set(ByVal value As List(Of String))
            mobj_ListOtherStatusCodesToConvert = value
            OnPropertyChanged("ListOtherStatusCodesToConvert")
        End Set
        Get
            Return mobj_ListOtherStatusCodesToConvert
        End Get
    End Property

#End Region

#Region "Event Declarations"

    Public Event TableComplete As TableCompleteEventHandler

    Private Sub ReportTableComplete(ByRef DataTable As Object, ByVal type As System.Type)
        ' RaiseEvent does nothing when no handlers are attached.
        RaiseEvent TableComplete(DataTable, type)
    End Sub

#End Region

#Region "Private Number Variable Declarations"

    'ID Fields
    Private mint_ProfileAutoNumber As Integer = 0
    Private mint_WebUsersDestID As Integer = 0
    Private mint_WebUsersSourceID As Integer = 0
  
#End Region

    'Custom conversion properties
    Private mbol_ConvertTransactions As Boolean = False

    'Data Connections
    'Source DB
    Private mobj_SourceConnectionObject As OleDbConnection 'Source DB
    Private mobj_SourceDataAdapter As OleDbDataAdapter 'Source DB
    'Destination DB
    Dim mobj_DestinationConnectionObject As SqlConnection = New SqlConnection 'Destination DB
    Private mobj_DestinationDataAdapter As SqlDataAdapter 'Destination DB

#Region "Source DataTables"
    'Source Data Tables
    Private mobj_SourceTable_Profile As DataTable = New DataTable
#End Region

#Region "Destination DataTables - Belbenix ConvertDAL"
    'Destination Data Tables 
    Private mobj_DestTable_Profile As dsProfile.ProfileDataTable = New dsProfile.ProfileDataTable()
    Private mobj_DestTable_ProfileRelations As dsProfileRelations.ProfileRelationsDataTable = New dsProfileRelations.ProfileRelationsDataTable()
    Private mobj_DestTable_Member As dsMember.MemberDataTable = New dsMember.MemberDataTable()
    Private mhst_ActivityTypeID As Hashtable = New Hashtable
    Private mhst_ActivityType As Hashtable = New Hashtable
    Private marl_ORGID As ArrayList = New ArrayList
    Private mobj_DestTable_ProfileNotes As dsProfileNotes.ProfileNotesDataTable = New dsProfileNotes.ProfileNotesDataTable
    Private mobj_DestTable_MemberType As dsMemberType.MemberTypeDataTable = New dsMemberType.MemberTypeDataTable
    Private marl_MemberType As ArrayList = New ArrayList
    Private mobj_DestTable_ProfileAddress As dsProfileAddress.ProfileAddressDataTable = New dsProfileAddress.ProfileAddressDataTable()
    Private mobj_DestTable_ListingCategory As dsListingCategory.ListingCategoryDataTable = New dsListingCategory.ListingCategoryDataTable
    Private mobj_DestTable_RevenueItem As DsRevenueItems.RevenueItemsDataTable = New DsRevenueItems.RevenueItemsDataTable
    Private mobj_DestTable_AffPro As DsAffPro.AffProDataTable = New DsAffPro.AffProDataTable
    Private mobj_DestTable_Affiliation As dsAffiliation1.AffiliationDataTable = New dsAffiliation1.AffiliationDataTable
    Private marl_Aff As ArrayList = New ArrayList
    Private marl_AffPro As ArrayList = New ArrayList
    Private mobj_DestTable_MemberActivity As dsMemberActivity.MemberActivityDataTable = New dsMemberActivity.MemberActivityDataTable()
    Private mobj_DestTable_Accounts As dsAccounts1.AccountsDataTable = New dsAccounts1.AccountsDataTable
    Private marl_Accounts As ArrayList = New ArrayList()
    ''' <summary>
    ''' An empty string means no default debit account was given.
    ''' </summary>
    Private mstr_DefaultDebitAccount As String = String.Empty 'Optional custom default account for the queries.
    Private mobj_PaymentNameByTranID As DataTable = New DataTable()
    Private mint_RevenueItemNumber As Integer = 1
    Private mbol_AllowDuplicateRevenueItems As Boolean = False
    Private mobj_DestTable_CustomFields As DsCustomFields.CustomFieldsDataTable = New DsCustomFields.CustomFieldsDataTable() 'Profile customfields
    Private mobj_DestTable_CommitteeMember As DsCommitteeMember.CommitteeMemberDataTable = New DsCommitteeMember.CommitteeMemberDataTable()
    Private mobj_DestTable_ProfileCustomFields As dsProfileCustomFields.ProfileCustomFieldsDataTable = New dsProfileCustomFields.ProfileCustomFieldsDataTable()
    Private mint_USCC_AffCodeTypeID As Integer = 0
    Private mobj_DestTable_EventSponsors As dsEventSponsors.EventSponsorsDataTable = New dsEventSponsors.EventSponsorsDataTable()

    'Active Directory 
    Private mobj_SourceTable_Users As DataTable = New DataTable()
    Private mobj_DestTable_Users As DsUsers.UsersDataTable = New DsUsers.UsersDataTable()
    Private mobj_TempTable_Users As DataTable = New DataTable()
    Private mobj_SourceTable_EventPrice As DataTable = New DataTable() 'Event prices for Engage' Sales table
    Private marl_PARTID As ArrayList = New ArrayList
    Private marl_PADLID As ArrayList = New ArrayList 'The pad id for the address on the root profile
    Private mbol_BillingAddressFromMACT As Boolean = False
    Private mlst_InvNo As New List(Of String)
    ''' <summary>
    ''' Line item and payment numbers both start at 1.
    ''' </summary>
    Private mint_LineItemID As Integer = 1
    Private mint_PaymentID As Integer = 1
    Private mbol_FirstContactInsert As Boolean = True


    'Member Status Codes
    Private mobj_ListStatusCodesToConvert As New List(Of String)
    'Members
    Private mobj_ListMemberStatusCodesToConvert As New List(Of String)
    'Prospects
    Private mobj_ListPropsectStatusCodesToConvert As New List(Of String)
    'Orgs
    Private mobj_ListOtherStatusCodesToConvert As New List(Of String)

    Private mobj_DestTable_ReferralSummary As dsReferralSummary.ReferralSummaryDataTable = New dsReferralSummary.ReferralSummaryDataTable()
    Private mobj_SourceTable_CommitteeMembers As DataTable = New DataTable
    Private mobj_DestTable_PaymentTypes As dsPaymentTypes.PaymentTypesDataTable = New dsPaymentTypes.PaymentTypesDataTable
#End Region
#Region "New DataTables"

    Private mobj_DestTable_Contacts As dsContact.ContactDataTable = New dsContact.ContactDataTable
    Private mobj_SourceTable_Groups As DataTable = New DataTable
    Private mobj_SourceTable_REFD As DataTable = New DataTable
    Private mobj_SourceTable_REPR As DataTable = New DataTable
    Private mobj_SourceTable_ADDR As DataTable = New DataTable
    Private mobj_SourceTable_ListServe As DataTable = New DataTable
    Private mobj_SourceTable_URLA As DataTable = New DataTable
    Private mobj_SourceTable_EMAI As DataTable = New DataTable
    Private mobj_SourceTable_PHON As DataTable = New DataTable

#End Region

#Region "Functions"
    'Get conversion setting using an enum as the value.
    Public Overridable Function GetConversionSettingFromEnum(objEnum As ConversionSettingEnum) As WC_ConversionSetting
        'Create a new empty setting
        Dim objSetting As New WC_ConversionSetting
        'Call the original function using the name of the enum
        objSetting = GetConversionSetting(System.Enum.GetName(GetType(ConversionSettingEnum), objEnum))
        'Return the setting object received from the original function.
        Return objSetting
    End Function

    'Create a conversion setting using an enum as the value
    Public Overridable Function CreateConversionSettingFromEnum(objEnum As ConversionSettingEnum) As WC_ConversionSetting
        'Create a new setting to create
        Dim objSetting As New WC_ConversionSetting
        'Check if it is the custom value of the enum
        If Not (objEnum = ConversionSettingEnum.Custom) Then
            'Set the name of the conversion setting
            objSetting.Name = System.Enum.GetName(GetType(ConversionSettingEnum), objEnum)
        End If
        'return the conversion setting
        Return objSetting
    End Function

#End Region

#Region "New Methods"

    'Create a new instance of the conversion
    Public Sub New()
        'Set the conversion name and type
        Name = "EVLEVIA Membership Partner"
        ConversionType = ConversionTypeEnum.OBTARA
        HasDynamicSettings = True
    End Sub

    ''' <summary>
    ''' The conversion settings are now initialized after a call to this routine which sets values for initial non-custom conversion settings.
    ''' Most of the details were refactored from the older [STARMI_Common_Conversion] method "ConversionCustomerSettings" to this method.
    ''' </summary>
    Public Overridable Sub InitializeSettings() Implements IWC_Conversion.InitializeSettings
        'These conversion setting values are used by the UI to change the
        'project configurations for the conversion process.
        AddMessage("Initializing Settings " & DisplayName)
        Dim objSetting As WC_NameValue
        'Create the conversion settings needed for other lookup tables
        Dim objFolderSetting As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.FoxPro_Data_Folder_Path)
        ' This value is read when the source connection string is built, so the empty default
        ' gives a Data Source with no folder.
        objFolderSetting.Description = "Please enter the folder path to the source FoxPro data files."
        objFolderSetting.DataType = GetType(String)
        objFolderSetting.ValueIsFolderLookUp = True
        objFolderSetting.Value = ""
        '    Call the custom customer settings subroutine, if required
        CreateCustomerSetting()
        ' Defaults to True and is read into mbol_ConvertTransactions when the conversion is
        ' initialized.
        Dim objTransactionsSetting As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Convert_Transactions)
        objTransactionsSetting.DataType = GetType(Boolean)
        objTransactionsSetting.Value = True
        objTransactionsSetting.Description = "Set this to TRUE if you want to convert transactions."
        Dim objContactsSetting As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Convert_Contacts)
        objContactsSetting.DataType = GetType(Boolean)
        objContactsSetting.Value = True
        objContactsSetting.Description = "Set this to TRUE if you want to convert contacts."
        Dim objReferralsSetting As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Convert_Referrals)
        objReferralsSetting.DataType = GetType(Boolean)
        objReferralsSetting.Value = True
        objReferralsSetting.Description = "Set this to TRUE if you want to convert referrals."
        Dim objEmployeeCountSetting As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Default_Employee_Count_From)
        objEmployeeCountSetting.DataType = GetType(String)
        objEmployeeCountSetting.Description = "If both the employees and fulltime columns have data which one should be used to populate EmployeesFT?"
        objSetting = New WC_NameValue("Default", "")
        objEmployeeCountSetting.ValuesPicklist.Add(objSetting)
        objEmployeeCountSetting.ValuesPicklist.Add(New WC_NameValue("Employees Column", "employees"))
        objEmployeeCountSetting.ValuesPicklist.Add(New WC_NameValue("FullTime Column", "fulltime"))
        ' The selected value is the same instance as the first picklist entry, so "Default" with
        ' an empty value is the initial choice.
        objEmployeeCountSetting.Value = objSetting
        Dim objDuplicateRevenueSetting As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Allow_Duplicate_RevenueItem_Names)
        objDuplicateRevenueSetting.DataType = GetType(Boolean)
        objDuplicateRevenueSetting.Description = "Set this to true to allow duplicate revenue items. Allows creation of credit/debit accounts with duplicate revenueitems"
        objDuplicateRevenueSetting.Value = False
        ' Defaults to empty and is trimmed when read into mstr_DefaultDebitAccount.
        Dim objDebitAccountSetting As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Default_Debit_Account)
        objDebitAccountSetting.DataType = GetType(String)
        objDebitAccountSetting.Description = "Optionally specify the default debit account number to use when no account number can be found in EVLEVIA."
        objDebitAccountSetting.Value = ""
        Dim objUSCCSetting As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Include_USCC_As_Affiliations)
        objUSCCSetting.DataType = GetType(Boolean)
        objUSCCSetting.Description = "Set this to TRUE if you want to include USCC codes as Affiliations tied to profiles."
        objUSCCSetting.Value = False
        ' These settings are added in this order, after CreateCustomerSetting has run.
        ConversionSettings.Add(objFolderSetting)
        ConversionSettings.Add(objTransactionsSetting)
        ConversionSettings.Add(objContactsSetting)
        ConversionSettings.Add(objReferralsSetting)
        ConversionSettings.Add(objEmployeeCountSetting)
        ConversionSettings.Add(objDuplicateRevenueSetting)
        ConversionSettings.Add(objDebitAccountSetting)
        ConversionSettings.Add(objUSCCSetting)

    End Sub

    ''' <summary>
    ''' Initializes the source and destination connections for the conversion.
    ''' </summary>
    Public Overridable Sub InitializeConnectionStrings() Implements IWC_Conversion.InitializeConnectionStrings
        ' The customer settings are loaded before the folder path setting is read to build the
        ' source string.
        AddMessage("Intializing Connection Strings " & Name)
        '   Attempt to initialize the customer settings
        InitializeFromCustomerSettingValue(True)

        'Create the FP connection string - Source String
        SourceConnectionString = "Provider=vfpoledb.1;Data Source=" & GetConversionSettingFromEnum(ConversionSettingEnum.FoxPro_Data_Folder_Path).Value.ToString & ";Collating Sequence=machine;"
        ' The folder path setting must hold a value, not Nothing, or ToString throws while the
        ' string above is built. "Collating Sequence=machine" is passed to the FoxPro provider.
        mobj_SourceConnectionObject = New System.Data.OleDb.OleDbConnection(SourceConnectionString)
        mobj_SourceDataAdapter = New System.Data.OleDb.OleDbDataAdapter
        mobj_SourceDataAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand
        mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
        ' 360 seconds means each source query may run for up to six minutes.
        mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360

        'Initialize the SQL Server destination connection
        mobj_DestinationConnectionObject = New System.Data.SqlClient.SqlConnection(DestinationConnectionString)
        mobj_DestinationDataAdapter = New System.Data.SqlClient.SqlDataAdapter
        mobj_DestinationDataAdapter.SelectCommand = New System.Data.SqlClient.SqlCommand
        mobj_DestinationDataAdapter.SelectCommand.Connection = mobj_DestinationConnectionObject
        ' Destination queries get the same six-minute limit.
        mobj_DestinationDataAdapter.SelectCommand.CommandTimeout = 360

        'Connection to the conversion server
        ConversionGateway = New Belbenix_Conversion(DestinationConnectionString)

    End Sub

    ''' <summary>
    ''' Helper sub to get all status codes and output as conversion settings that can be selected from in the UI
    ''' This process used to be handled in the [STARMI_Common_Conversion] dll with the [CreateCustomerSetting] function.
    ''' </summary>
    Public Overridable Sub InitializeDynamicSettings() Implements IWC_Conversion.InitializeDynamicSettings
        'The connection strings have to be initialized at this point to properly run this code
        InitializeConnectionStrings()
        ' InitializeConnectionStrings must run before the Fill calls below because it creates the
        ' source adapter they use. Each call replaces the connections, adapters and
        ' ConversionGateway made by any earlier call.
        CreateMissingResources()
        '  Get a list of all available member statuses
        'Create a new data table to hold the statuses
        Dim mobj_DataTable_CommitteeStatus As New DataTable  'the data table we will call to hold our list
        ' Both status queries below alias their columns as value and descript to match these two
        ' columns.
        mobj_DataTable_CommitteeStatus.Columns.Add(New DataColumn("value", GetType(String)))
        mobj_DataTable_CommitteeStatus.Columns.Add(New DataColumn("descript", GetType(String)))
        Dim mobj_DataTable_Source_Status As New DataTable
        Dim mobj_DataTable_Destination_Status As New DataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "SELECT value, descript FROM validval where field = 'MEMB.STATUS'"
        ' Fill opens the closed OleDb connection and closes it again afterwards, so no explicit
        ' Open is needed.
        mobj_SourceDataAdapter.Fill(mobj_DataTable_Source_Status)
        ' Codes used in memb but missing from validval still get a setting. The empty descript
        ' alias gives this result the same two columns as the validval query.
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select distinct memb.status as value, '' as descript from memb"
        mobj_SourceDataAdapter.Fill(mobj_DataTable_Destination_Status)
        Dim drTemp As DataRow
        ' validval rows are merged first, so a code found in both tables keeps its validval
        ' description; the copy from memb is then skipped by the count check.
        For Each dr As DataRow In mobj_DataTable_Source_Status.Rows
            'ensure that all strings are trimmed for the search impending.
            dr.Item("value") = dr.Item("value").ToString.Trim()
            ' FoxPro character fields come back padded with trailing spaces, so the value is
            ' trimmed and written back before comparing. Without this, "X" and "X  " would produce
            ' two settings for one code.
            Dim strValue As String = CStr(dr.Item("value"))
            'Use a query to check if the row's status is already in the list.
            Dim count = (From myRow As DataRow In mobj_DataTable_CommitteeStatus.Rows
                         Where myRow.Item("value") = strValue
                         Select myRow).Count
            ' A count below 1 means the code is not in the list yet, so only the first occurrence
            ' of each code is kept.
            If count < 1 Then
                drTemp = mobj_DataTable_CommitteeStatus.NewRow()
                drTemp.Item("value") = dr.Item("value")
                drTemp.Item("descript") = dr.Item("descript")
                mobj_DataTable_CommitteeStatus.Rows.Add(drTemp)
            End If
        Next

        For Each dr As DataRow In mobj_DataTable_Destination_Status.Rows
            'ensure that all strings are trimmed for the search impending.
            dr.Item("value") = dr.Item("value").ToString.Trim()
            Dim strValue As String = CStr(dr.Item("value"))
            'Use a query to check if the row's status is already in the list.
            Dim count = (From myRow As DataRow In mobj_DataTable_CommitteeStatus.Rows
                         Where myRow.Item("value") = strValue
                         Select myRow).Count
            If count < 1 Then
                drTemp = mobj_DataTable_CommitteeStatus.NewRow()
                drTemp.Item("value") = dr.Item("value")
                drTemp.Item("descript") = dr.Item("descript")
                mobj_DataTable_CommitteeStatus.Rows.Add(drTemp)
            End If
        Next

        '  Then it creates a custom setting for each of them and gets the user's input as to how to handle them
        '   The custom settings should be dynamic and basically to a list of each type who are in the dataset
        Dim objConvertSetting As WC_ConversionSetting
        'Create a custom setting for each status so that the user can choose how to handle them
        For Each mrowTemp As DataRow In mobj_DataTable_CommitteeStatus.Rows
            ' The value was already trimmed before being copied into this table, so the prompt
            ' text needs no Trim. Codes found only in memb have an empty description, giving a
            ' name such as "Status Code X - ".
            objConvertSetting = New WC_ConversionSetting("Status Code " & mrowTemp("value").ToString.Trim & " - " & mrowTemp("descript").ToString.Trim, False, "    How would you like to convert status code " & mrowTemp("value").ToString)
            objConvertSetting.DynamicSetting = True
            objConvertSetting.DataType = GetType(String)
            ' Every status code starts as "None", so a code is left out of the conversion unless a
            ' choice is made for it.
            objConvertSetting.Value = "None"
            Dim objCollection As New WC_ObservableCollection(Of WC_NameValue)
            ' The second argument of each pair is the stored value: "Member", "Prospect", "Other"
            ' or "None".
            objCollection.Add(New WC_NameValue("As a Member", "Member"))
            objCollection.Add(New WC_NameValue("As a Prospect", "Prospect"))
            objCollection.Add(New WC_NameValue("As Neither a Prospect Nor a Member", "Other"))
            objCollection.Add(New WC_NameValue("Do Not Convert", "None"))
            objConvertSetting.ValuesPicklist = objCollection
            ConversionSettings.Add(objConvertSetting)
        Next
        'Cleanup
        mobj_DataTable_CommitteeStatus.Clear()
        mobj_DataTable_CommitteeStatus.Dispose()
        ' This flag is set only after every status setting has been added, so an exception above
        ' leaves it unchanged.
        DynamicSettingsLoaded = True

    End Sub

    'Moved from the [STARMI_Common_Conversion] project.  This method is used by the calling UI already and is different from the newer pattern
    Public Overridable Sub InitializeConversion() Implements IWC_Conversion.InitializeConversion

        Try
            AddMessage("Intializing Conversion " & Name)
            '   Attempt to initialize the connection strings
            InitializeConnectionStrings()

            Dim marl_StatusCodes As List(Of WC_StringValue) = New List(Of WC_StringValue)
            'Turn the list of values from this setting into a list of the codes to convert.

            For Each value As WC_StringValue In GetConversionSettingFromEnum(ConversionSettingEnum.Member_Status_Codes_To_Convert).Values
                'Add the status to the list to convert from the source
                marl_StatusCodes.Add(value)
            Next
            'Turn the list of values from this setting into a list of the codes to convert.

            For Each value As WC_StringValue In GetConversionSettingFromEnum(ConversionSettingEnum.Prospect_Status_Codes_To_Convert).Values
                'Add the status to the list to convert from the source
                marl_StatusCodes.Add(value)
            Next
            'Turn the list of values from this setting into a list of the codes to convert.

            For Each value As WC_StringValue In GetConversionSettingFromEnum(ConversionSettingEnum.Other_Status_Codes_To_Convert).Values
                'Add the status to the list to convert from the source
                marl_StatusCodes.Add(value)
            Next

            'OBTARA only
            mbol_ConvertTransactions = CBool(GetConversionSettingFromEnum(ConversionSettingEnum.Convert_Transactions).Value)

            'Set the local variables for the conversion
            'ProfileAutonumber is the Max Autonumber of the destination profile table
            mint_ProfileAutoNumber = SetAutoNumber() + 1
            mint_WebUsersSourceID = GetWebUsersSourceID()
            ' The next number is one past what SetAutoNumber returns, so 500 gives 501.
            mint_WebUsersDestID = SetAutoNumber() + 1

            ' CBool throws InvalidCastException if the value cannot be read as a Boolean. The
            ' default set in InitializeSettings is False.
            mbol_AllowDuplicateRevenueItems = CBool(GetConversionSettingFromEnum(ConversionSettingEnum.Allow_Duplicate_RevenueItem_Names).Value)
            ' Trimming turns a value of only spaces into an empty string, which means no default
            ' debit account. A value of Nothing would make ToString throw.
            mstr_DefaultDebitAccount = GetConversionSettingFromEnum(ConversionSettingEnum.Default_Debit_Account).Value.ToString.Trim

        Catch ex As Exception
            ' The exception goes back to the caller with its stack trace starting at this line.
            Throw ex
        End Try

    End Sub

#End Region

End Class
