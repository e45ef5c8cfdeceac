Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports WelviNo
Imports BelreNo
Imports Belbenix_Ext

Public Class WC_CommonConversion_AssociatedBuildersContractors
    Inherits WC_ConversionBase
    Implements IWC_Conversion

    'Customer Settings
    Dim settingAccessDataFilePath As New WC_ConversionSetting("AccessDataFilePath", "")
    Dim settingConvertOpenInvoices As New WC_ConversionSetting("ConvertOpenInvoices", "")
    Dim settingSetOrgAsIndividualsMainContact As New WC_ConversionSetting("SetOrgAsIndividualsMainContact", "")


    '==============================================================
    'include these in all conversion files these are the base object.
    Private mobj_SourceConnectionObject As OleDbConnection
    Private mobj_DestinationConnectionObject As SqlConnection
    Private mobj_ConversionGateway As Belbenix_Conversion
    Private mobj_DataContext As BraraLin.DataContext
    '==============================================================

    '==============================================================
    'include these in all conversion files as well.
    Private mobj_SourceDataAdapter As OleDbDataAdapter
    Private mobj_DestinationDataAdapter As SqlClient.SqlDataAdapter
    '==============================================================

    'Source Tables
    Private mobj_SourceTable_ORG As New DataTable
    Private mobj_SourceTable_IND As New DataTable


    'Destination Tables
    Private mobj_DestTable_Profile As New dsProfile.ProfileDataTable
    Private mobj_DestTable_ProfileAddress As New dsProfileAddress.ProfileAddressDataTable
    Private mobj_DestTable_ProfileRelations As New dsProfileRelations.ProfileRelationsDataTable
    Private mobj_DestTable_ProfileNotes As New dsProfileNotes.ProfileNotesDataTable
    Private mobj_DestTable_Billing As New dsBilling.BillingDataTable
    Private mobj_DestTable_Member As New dsMember.MemberDataTable
    Private mobj_DestTable_MemberActivity As New dsMemberActivity.MemberActivityDataTable
    Private mobj_DestTable_CommitteeMember As New DsCommitteeMember.CommitteeMemberDataTable
    Private mobj_DestTable_ProfileCustomFields As New dsProfileCustomFields.ProfileCustomFieldsDataTable
    Private mobj_DestTable_Users As New DsUsers.UsersDataTable
    Private mobj_DestTable_AffPro As New DsAffPro.AffProDataTable
    Private mobj_DestTable_Affiliation As New dsAffiliation1.AffiliationDataTable


    Private marl_Aff As New ArrayList
    Private marl_AffPro As New ArrayList


    Private mobj_Message As StatusMessage
    Private mint_IndID As Integer = 10000
    Private mhst_IND As New Hashtable

    Private mhst_Status As New Hashtable
    Private mhst_Dues As New Hashtable
    Private marl_MainContacts As New ArrayList
    Private mhst_CommitteeID As New Hashtable
    Private mhst_CommitteeName As New Hashtable
    Private mhst_Chapters As New Hashtable

    'Billing
    Private mobj_DestTable_RevenueItem As New DsRevenueItems.RevenueItemsDataTable
    Private marl_Accounts As New ArrayList
    Private mobj_DestTable_Accounts As New dsAccounts1.AccountsDataTable
    Private mstr_DefaultDebitAccount As String = ""
    Private mint_RevenueItemNumber As Integer = 0

    Private mobj_ListStatusCodesToConvert As New List(Of String)
    Private mobj_ListMemberStatusCodesToConvert As New List(Of String)
    Private mobj_ListPropsectStatusCodesToConvert As New List(Of String)
    Private mobj_ListOtherStatusCodesToConvert As New List(Of String)


    Public Sub New()
        Name = "ABC - Associated Builders and Contractors Standard Conversion"
        ConversionType = ConversionTypeEnum.AssociatedBuildersAndContractors
        Description = "To obtain the data needed to run this conversion have the client copy the entire abcdata.mdb file and send it to us.  ***IMPORTANT NOTE*** do not have the instance of the .mdb open in Microsoft Access as this will block access to the data from this application."
        HasDynamicSettings = True
    End Sub

    ''' <summary>
    ''' This function initializes all of the settings required to run the conversion.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub InitializeSettings() Implements IWC_Conversion.InitializeSettings
        'Call function to clear setting just in case user hits back button
        ConversionSettings.Clear()

        'Call the customer Setting function to Add customer Setting Fields.  The custom property fields are called 'Customer Name' and 'Destination Connection String'
        CreateCustomerSetting()

        'Standard Settings
        settingAccessDataFilePath.DisplayName = "Access data file path File Path"
        settingAccessDataFilePath.Description = "Location of the access database file.  This is generally called 'abcdata.mdb'."
        settingAccessDataFilePath.DataType = GetType(String)
        settingAccessDataFilePath.ValueIsFileLookUp = True


        'setting to determine if we want to add the related organization as the individual on the org Main Contact as an individual.
        settingSetOrgAsIndividualsMainContact.DisplayName = "Make related organization the main profile of created individual"
        settingSetOrgAsIndividualsMainContact.DataType = GetType(Boolean)
        settingSetOrgAsIndividualsMainContact.Value = False
        settingSetOrgAsIndividualsMainContact.Description = "Set this to TRUE if you want to set an individual's main contact to be the Organization it is related to.  NOTE this is not a common situation.  Normally we only set an Organization's main contact to be an Individual."

        'Convert Open Invoices
        settingConvertOpenInvoices.DisplayName = "Convert Open Invoices"
        settingConvertOpenInvoices.DataType = GetType(Boolean)
        settingConvertOpenInvoices.Value = True
        settingConvertOpenInvoices.Description = "Set this to TRUE if you want to convert open invoices."

        ConversionSettings.Add(settingAccessDataFilePath)
        '==================================================================================

        ConversionSettings.Add(settingSetOrgAsIndividualsMainContact)

        ConversionSettings.Add(settingConvertOpenInvoices)

    End Sub

    ''' <summary>
    ''' Initializes connection to the source and destination database.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub InitializeConnectionStrings() Implements IWC_Conversion.InitializeConnectionStrings
        'Fill in the connection strings
        InitializeFromCustomerSettingValue(True)

        mobj_DestinationConnectionObject = New SqlClient.SqlConnection(DestinationConnectionString)

        'Create the Access database source connection string
        SourceConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & settingAccessDataFilePath.Value.ToString() & ";Persist Security Info=False;"
        mobj_SourceConnectionObject = New System.Data.OleDb.OleDbConnection(SourceConnectionString)

        'Set up the data adapters now
        mobj_SourceDataAdapter = New OleDbDataAdapter

        mobj_SourceDataAdapter.SelectCommand = New OleDb.OleDbCommand
        mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
        mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360

        mobj_DestinationDataAdapter = New SqlClient.SqlDataAdapter

        mobj_DestinationDataAdapter.SelectCommand = New SqlClient.SqlCommand
        mobj_DestinationDataAdapter.SelectCommand.Connection = mobj_DestinationConnectionObject
        mobj_DestinationDataAdapter.SelectCommand.CommandTimeout = 360

        mobj_ConversionGateway = New Belbenix_Conversion(DestinationConnectionString)
    End Sub

    ''' <summary>
    ''' initializes all of the custom settings.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub InitializeDynamicSettings() Implements IWC_Conversion.InitializeDynamicSettings
        InitializeConnectionStrings()


        '==================================================================================
        'Populate Dynamic Settings Section
        Dim dt_StatusTableEntries As New DataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "Select distinct Status From Members Where Status <> ''"
        mobj_SourceDataAdapter.Fill(dt_StatusTableEntries)
        For Each dr_StatusRow In dt_StatusTableEntries.Rows
            'Create status code settings for all status codes which exist in the source Membership table.
            Dim setting1 As New WC_ConversionSetting("Status Code " & GetDataRowValueOrDefault(dr_StatusRow, "Status", Nothing).ToString.Trim, False, "How would you like to convert status code " & GetDataRowValueOrDefault(dr_StatusRow, "Status", Nothing).ToString.Trim)
            setting1.DynamicSetting = True
            setting1.DataType = GetType(String)
            setting1.Value = "None"

            Dim lst_Values As New WC_ObservableCollection(Of WC_NameValue)
            lst_Values.Add(New WC_NameValue("As a Member", "Member"))
            lst_Values.Add(New WC_NameValue("As a Prospect", "Prospect"))
            lst_Values.Add(New WC_NameValue("As Neither a Prospect Nor a Member", "Other"))
            lst_Values.Add(New WC_NameValue("Do Not Convert", "None"))

            setting1.ValuesPicklist = lst_Values

            ConversionSettings.Add(setting1)
        Next

        dt_StatusTableEntries.Dispose()

        DynamicSettingsLoaded = True

        '==================================================================================

    End Sub

    ''' <summary>
    ''' This function runs after all settings have been gathered. 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub InitializeConversion() Implements IWC_Conversion.InitializeConversion

        '===========================================================================================
        ' Status Codes, There is a lot of flexability in determining status codes, Here is how I will handl this.
        ' First create a setting for every status code existing in the Members table (This includes inactive and 'X' statuses).
        ' Each status code will be able to be converted as member,prospect,other, or none.  The codes selected for each
        '  way to be converted will be loaded into the APPROPRIATE List(Of String) object.
        ' These list will be consulted in adding Members and profiles. 

        Dim lstStatusSettings As New List(Of WC_StringValue)

        For Each setting As WC_ConversionSetting In ConversionSettings
            If setting.Name.ToLower.StartsWith("status code") Then
                'Remove the word status code and the " " before it.
                setting.Name.Replace("status code", "").Trim()

                Dim strCode As String = setting.Name.Substring(12, 1)
                Dim strSetting As String = setting.Value.tolower.trim()

                'If if is not set to none then add it to the list of status codes to convert.
                If strSetting <> "none" Then
                    mobj_ListStatusCodesToConvert.Add(strCode)
                End If

                'Determine what we are going to do with it.
                If strSetting = "member" Then
                    mobj_ListMemberStatusCodesToConvert.Add(strCode)
                End If
                If strSetting = "prospect" Then
                    mobj_ListPropsectStatusCodesToConvert.Add(strCode)
                End If
                If strSetting = "other" Then
                    mobj_ListOtherStatusCodesToConvert.Add(strCode)
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' This function calls the functions that run each conversion.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub RunConversion() Implements IWC_Conversion.RunConversion

        AddAssociationInfo()

        'Add Users
        AddUsers()

        'Preload the hashtables
        Fill_HashTables()

        AddProfiles()

        AddListings()

        'Add committees
        AddCommittees()

        'Add Revene Items
        AddRevenueItems()

        'Add Sponsors
        AddSponsors()

        '====================================================================================
        'Add all records for each data table
        ' - If you DO NOT want to add AuditDateTime on insert, pass false as the second parameter.


        'Delete all data from the AFFPRO table as their may be data currently in it.

        mobj_ConversionGateway.ClearAllAffProRecords(Nothing)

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
        If settingConvertOpenInvoices.Value = True Then
            AddOpenInvoices()
        End If
        AddMessage("Conversion Completed")
    End Sub

#Region "Run Conversion Functions"
    '=========================================================================================
    '= OPEN DATA READER on source data
    '========================================================================================
    Private Function OpenSourceDataReader(ByVal SelectCommand As String) As OleDbDataReader
        Dim objReader As OleDbDataReader
        Dim dbCommand As OleDbCommand
        dbCommand = New OleDbCommand(SelectCommand, mobj_SourceConnectionObject)
        mobj_SourceConnectionObject.Open()
        objReader = dbCommand.ExecuteReader
        OpenSourceDataReader = objReader
    End Function

    '=========================================================================================
    '= CLOSE DATA READER on source data
    '========================================================================================
    Private Sub CloseSourceDataReader(ByVal dr As OleDbDataReader)
        dr.Close()
        mobj_SourceConnectionObject.Close()
    End Sub

    Private Sub DeleteAllDestinationTableData(ByVal TableName As String)
        'Add Status Message
        AddMessage("Deleting Current Data In Table - " & TableName)

        'Declare and initialize the connection object using the DestinationConnectionString property
        Dim objSQLConnection As New SqlConnection(DestinationConnectionString)
        objSQLConnection.Open()

        'Create New Command to Delete all records from the passed table name parameter.
        Dim objCommand As New SqlCommand("EXEC sp_msforeachtable 'ALTER TABLE ? NOCHECK CONSTRAINT all'; Delete From " & TableName & "; exec sp_msforeachtable 'ALTER TABLE ? WITH CHECK CHECK CONSTRAINT all'", objSQLConnection)
        objCommand.ExecuteNonQuery()
        objSQLConnection.Close()
    End Sub

    '========================================================================================
    'Populate the Users Table which only opens with full permission (as webadmin) not as the user.
    '========================================================================================
    Private Sub AddUsers()
        AddMessage("Adding Users")

        'Create a source data reader for the users table.
        Dim dr As OleDbDataReader = OpenSourceDataReader("SELECT [params-users].* FROM [params-users] Where UserLogin <> ''")


        Dim intRowNum = 1
        'Create the default belbenix tech support account
        Dim dtrUsers = mobj_DestTable_Users.NewUsersRow
        dtrUsers.ProfileId = 0
        dtrUsers.UserNum = intRowNum
        dtrUsers.UserName = "supportadmin"
        dtrUsers.FullName = "Belbenix Support Account"
        dtrUsers.Pass = "PLACEHOLDER_PASSWORD"
        dtrUsers.DateCreated = Date.Now
        dtrUsers.DateChanged = Date.Now
        mobj_DestTable_Users.AddRowAndConvertNullsToDefault(dtrUsers)

        Do While dr.Read
            intRowNum = intRowNum + 1
            'For each record in the source table add a record to the dest table.
            Dim drUsers = mobj_DestTable_Users.NewUsersRow
            drUsers.ProfileId = 0
            drUsers.UserNum = intRowNum
            drUsers.UserName = dr("UserLogin").ToString()
            drUsers.FullName = dr("UserName").ToString()
            drUsers.Pass = dr("UserPassword").ToString()
            drUsers.DateCreated = Date.Now
            drUsers.DateChanged = Date.Now
            mobj_DestTable_Users.AddRowAndConvertNullsToDefault(drUsers)
            AddMessage("User " & drUsers.UserName)

        Loop

        'Call Populate Table
        mobj_ConversionGateway.PopulateUsersTable(mobj_DestTable_Users, True, True, Nothing)
    End Sub

    '========================================================================================
    'Loop through records in the members and individuals tables and add records to the profile table.  
    '========================================================================================
    Private Sub AddProfiles()
        AddMessage("Adding Profiles")
        'Fill a source table from the Members table, limited to the status codes to convert.

        Dim strCondition = ""
        If TestMode = True Then
            strCondition = "select * from members where id in(" & TestModeIDs_CommaSeperatedStrings & ") and status in (" & WC_ListHelper.ConvertListToCommaSeperatedString(mobj_ListStatusCodesToConvert, True) & ") order by id"
        Else
            strCondition = "select * from members where status in (" & WC_ListHelper.ConvertListToCommaSeperatedString(mobj_ListStatusCodesToConvert, True) & ")  order by id"
        End If
        mobj_SourceDataAdapter.SelectCommand.CommandText = strCondition
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_ORG)

        'Retrieve all organizations
        Dim intOrgRecCount As Integer = mobj_SourceTable_ORG.Rows.Count
        For Each dr As DataRow In mobj_SourceTable_ORG.Rows
            'For each record in the source table add a record to the dest table.
            If mobj_ConversionGateway.IFNull(dr("company"), "").ToString.Trim <> "" Then
                Dim tblRow = mobj_DestTable_Profile.NewProfileRow
                If mobj_ListMemberStatusCodesToConvert.Contains(dr("status")) Then
                    tblRow.Member = True
                End If

                If mobj_ListPropsectStatusCodesToConvert.Contains(dr("status")) Then
                    tblRow.Prospect = True
                End If

                'The parameter of TRUE is to indicate it is an organization.
                tblRow = MapProfileDataRow(dr, tblRow, True)
                mobj_DestTable_Profile.AddRowAndConvertNullsToDefault(tblRow)
            End If

        Next
        mobj_SourceTable_ORG.Dispose()

        'Fill a source table from the Individuals table
        'Set the source to only those where contact level is not X

        Dim strSQL As Object
        If TestMode = True Then
            strSQL = "SELECT * FROM individuals WHERE ((individuals.[Member ID]) In (" & TestModeIDs_CommaSeperatedStrings & ")) AND ((individuals.[contact level])<>'X')"
        Else
            strSQL = "select * from individuals where ((individuals.[contact level])<>'X')"
        End If

        mobj_SourceDataAdapter.SelectCommand.CommandText = strSQL
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_IND)
        For Each dr As DataRow In mobj_SourceTable_IND.Rows
            'Don't add null records.
            If mobj_ConversionGateway.IFNull(dr("first name"), "").ToString.Trim <> "" Or mobj_ConversionGateway.IFNull(dr("last name"), "").ToString.Trim <> "" Then

                'For each record in the source table add a record to the dest table.
                'Indicate this is not an organization by passing FALSE
                Dim tblRow = mobj_DestTable_Profile.NewProfileRow
                mint_IndID = mint_IndID + 1
                tblRow = MapProfileDataRow(dr, tblRow, False)
                mobj_DestTable_Profile.AddRowAndConvertNullsToDefault(tblRow)
            End If
        Next
        mobj_SourceTable_IND.Dispose()

    End Sub

    ''' <summary>
    ''' Maps a source organization or individual row onto a profile row.
    ''' </summary>
    ''' <param name="SourceRow"></param>
    ''' <param name="DestRow"></param>
    ''' <param name="bolOrganization"></param>
    ''' <remarks></remarks>
    Public Function MapProfileDataRow(ByVal SourceRow As DataRow, ByVal DestRow As dsProfile.ProfileRow, ByVal bolOrganization As Boolean) As dsProfile.ProfileRow
        Try

            DestRow.OrgInd = bolOrganization

            If DestRow.OrgInd = True Then
                AddMessage("ORG " & SourceRow("company").ToString.Trim)
                DestRow.ProfileId = SourceRow("id")
                DestRow.OrgName = Left(SourceRow("company").ToString.Trim, 150)
                DestRow.ReportName = Left(DestRow.OrgName, 150)
                DestRow.DBA = Left(SourceRow("dba").ToString.Trim, 150)

                DestRow.CustStatus = Left(mhst_Status.Item("O" & SourceRow("status").ToString.Trim), 50)
                DestRow.Email = Left(SourceRow("email address").ToString.Trim, 150)
                DestRow.Website = Left(SourceRow("murl").ToString.Trim, 150)
                DestRow.ASF = Left(SourceRow("sort").ToString.Trim, 150)
                DestRow.WorkPhone = FormatPhone(mobj_ConversionGateway.IFNull(SourceRow("phone - primary"), "").ToString.Trim)
                DestRow.Ext = mobj_ConversionGateway.IFNull(SourceRow("primary - extension"), "").ToString.Trim
                DestRow.Fax = FormatPhone(mobj_ConversionGateway.IFNull(SourceRow("fax"), "").ToString.Trim)
                DestRow.Address1 = Left(SourceRow("address 1").ToString.Trim, 150)
                DestRow.Address2 = Left(SourceRow("address 2").ToString.Trim, 150)
                DestRow.City = Left(SourceRow("city").ToString.Trim, 100)
                DestRow.State = Left(SourceRow("state").ToString.Trim, 50)
                DestRow.County = Left(SourceRow("mcounty").ToString.Trim, 75)
                If Len(SourceRow("zip").ToString.Trim) >= 5 Then
                    DestRow.Zip = SourceRow("zip").ToString.Trim.Substring(0, 5)
                    If Len(SourceRow("zip").ToString.Trim) > 6 Then
                        DestRow.ZipExt = SourceRow("zip").ToString.Trim.Substring(6)
                    Else
                        DestRow.ZipExt = ""
                    End If
                Else
                    DestRow.Zip = ""
                    DestRow.ZipExt = ""
                End If

                Select Case SourceRow("status").ToString.Trim.ToUpper
                    Case "A" 'Member
                        DestRow.Member = True
                    Case "P" 'Prospect
                        DestRow.Prospect = True
                End Select


                'Note member and billing need to be added before the EndDate, Inactive, and IsEnabled Columns are filled in.
                'Add Billing for Chapter Dues
                If mobj_ConversionGateway.IFNull(SourceRow("chapterdues"), 0) > 0 Then
                    AddBilling(DestRow.ProfileId, "Chapter Dues", SourceRow("chapterdues"), DestRow.Member)
                End If

                'Add Billing for National Dues
                If mobj_ConversionGateway.IFNull(SourceRow("nationaldues"), 0) > 0 Then
                    AddBilling(DestRow.ProfileId, "National Dues", SourceRow("nationaldues"), DestRow.Member)
                End If

                'Add Billing for State Dues
                If mobj_ConversionGateway.IFNull(SourceRow("statedues"), 0) > 0 Then
                    AddBilling(DestRow.ProfileId, "State Dues", SourceRow("statedues"), DestRow.Member)
                End If


                Dim dteMemberSinceDate As Date
                If DestRow.Member Then
                    'Added to ensure Member Since - Is Date.today if source data row is null for member since date field.
                    dteMemberSinceDate = Date.Today
                    'Add Member Record
                    If mobj_ConversionGateway.IsValidDate(SourceRow("date joined")) Then
                        dteMemberSinceDate = CDate(SourceRow("date joined"))
                        'Add Activity Type = 1 (Joined - Initial Member Sign up) record 
                        AddMemberActivity(DestRow.ProfileId, SourceRow("date joined"), 1)
                    End If
                    AddMember(DestRow.ProfileId, dteMemberSinceDate)
                End If

                'Add activity type 2 (Reinstated) record.
                If mobj_ConversionGateway.IsValidDate(SourceRow("date reinstated")) Then
                    AddMemberActivity(DestRow.ProfileId, SourceRow("date reinstated"), 2)
                End If

                'Add activity type 3 (Dropped) record.
                If mobj_ConversionGateway.IsValidDate(SourceRow("date dropped")) Then
                    AddMemberActivity(DestRow.ProfileId, SourceRow("date dropped"), 3)
                End If

                'Add activity type 8 (Renewed) record.
                If mobj_ConversionGateway.IsValidDate(SourceRow("date renewed")) Then
                    AddMemberActivity(DestRow.ProfileId, SourceRow("date renewed"), 8)
                End If

                'Add optional Address records for cases where there is a:
                'Mailing Address = Mailing1 <> Address1
                If mobj_ConversionGateway.IFNull(SourceRow("mail - address 1"), "").ToString.Trim <> "" And mobj_ConversionGateway.IFNull(SourceRow("mail - address 1"), "").ToString.Trim <> mobj_ConversionGateway.IFNull(SourceRow("address 1"), "").ToString.Trim Then
                    MapAddress(DestRow.ProfileId, SourceRow, "Mailing")
                End If

                If mobj_ConversionGateway.IFNull(SourceRow("bill-address1"), "").ToString.Trim <> "" And mobj_ConversionGateway.IFNull(SourceRow("bill-address1"), "").ToString.Trim <> mobj_ConversionGateway.IFNull(SourceRow("address 1"), "").ToString.Trim Then
                    MapAddress(DestRow.ProfileId, SourceRow, "Billing")
                End If

                'Adding National Profile Custom field for ABC national ID
                'For Profiles
                If mobj_ConversionGateway.IFNull(SourceRow("nationalid"), "").ToString.Trim <> "" Then
                    'Add Customer id
                    AddProfileCustomFields(DestRow.ProfileId, SourceRow("nationalid").ToString.Trim, 1)
                End If

                'If the mfaxflag is not 'Y' then set the no fax flag.
                If mobj_ConversionGateway.IFNull(SourceRow("mfaxflag"), "").ToString.Trim.ToUpper <> "Y" Then
                    DestRow.NoFax = True
                End If

                'Notes
                If mobj_ConversionGateway.IFNull(SourceRow("mmemo"), "").ToString.Trim.ToUpper <> "" Then
                    Dim dr As dsProfileNotes.ProfileNotesRow
                    dr = mobj_DestTable_ProfileNotes.NewProfileNotesRow
                    dr.ProfileID = DestRow.ProfileId
                    dr.Notes = SourceRow("mmemo").ToString.Trim
                    mobj_DestTable_ProfileNotes.AddRowAndConvertNullsToDefault(dr)
                End If

                Select Case mobj_ConversionGateway.IFNull(SourceRow("preferredcomm"), "").ToString.Trim.ToUpper
                    Case "E"
                        DestRow.PreferedContact = "E-Mail"
                    Case "F"
                        DestRow.PreferedContact = "Fax"
                    Case "M"
                        DestRow.PreferedContact = "Standard Mail"
                    Case Else
                        DestRow.PreferedContact = "None"
                End Select

                'Add Affiliations
                Select Case mobj_ConversionGateway.IFNull(SourceRow("type"), "").ToString.Trim.ToUpper
                    Case "C"
                        MapAffPro(DestRow.ProfileId, "Member Type - Chapter")
                    Case "N"
                        MapAffPro(DestRow.ProfileId, "Member Type - National")
                    Case "L"
                        MapAffPro(DestRow.ProfileId, "Member Type - Life")
                End Select

                If mhst_Dues.Item(mobj_ConversionGateway.IFNull(SourceRow("category"), "").ToString.Trim) <> "" Then
                    MapAffPro(DestRow.ProfileId, "Dues Level = " & mhst_Dues.Item(SourceRow("category").ToString.Trim), 3)
                End If

                If mhst_Dues.Item(mobj_ConversionGateway.IFNull(SourceRow("chapter"), 0)) > 0 Then
                    MapAffPro(DestRow.ProfileId, "Sample Local Affiliate", 0)
                End If

                'Add Relationships
                'Primary Contact
                If mobj_ConversionGateway.IFNull(SourceRow("mmainlocation"), 0) > 0 Then
                    AddRelationShip(SourceRow("mmainlocation"), DestRow.ProfileId, 5)
                End If

                'Local Chapter Affiliation
                If mobj_ConversionGateway.IFNull(SourceRow("primarychapter"), 0) > 0 Then
                    MapAffPro(DestRow.ProfileId, mhst_Chapters.Item(SourceRow("primarychapter").ToString.Trim), 5)
                End If

            Else
                AddMessage("IND " & SourceRow("first name").ToString.Trim & " " & SourceRow("last name").ToString.Trim)
                DestRow.ProfileId = mint_IndID
                DestRow.UC1 = SourceRow("id").ToString.Trim
                mhst_IND.Add(SourceRow("id").ToString.Trim, DestRow.ProfileId)

                DestRow.CustStatus = Left(mhst_Status.Item("I" & SourceRow("contact level").ToString.Trim), 50)

                DestRow.FirstName = Left(SourceRow("first name").ToString.Trim, 100)
                DestRow.LastName = Left(SourceRow("last name").ToString.Trim, 100)
                DestRow.Mi = mobj_ConversionGateway.IFNull(SourceRow("middle initial"), "").ToString.Trim
                DestRow.Prefix = Left(mobj_ConversionGateway.IFNull(SourceRow("prefix"), "").ToString.Trim, 20)
                DestRow.Suffix = Left(mobj_ConversionGateway.IFNull(SourceRow("suffix"), "").ToString.Trim, 20)
                DestRow.SalInformal = Left(mobj_ConversionGateway.IFNull(SourceRow("nickname"), "").ToString.Trim, 100)
                DestRow.ReportName = Left(DestRow.FirstName & " " & DestRow.LastName, 150)
                DestRow.ASF = Left(DestRow.LastName & ", " & DestRow.FirstName, 150)
                DestRow.Email = Left(SourceRow("email address").ToString.Trim, 150)
                DestRow.Address1 = Left(SourceRow("mail address 1").ToString.Trim, 150)
                DestRow.Address2 = Left(SourceRow("mail address 2").ToString.Trim, 150)
                DestRow.City = Left(SourceRow("city").ToString.Trim, 100)
                DestRow.State = Left(SourceRow("state").ToString.Trim, 50)

                If Len(SourceRow("zip").ToString.Trim) >= 5 Then
                    DestRow.Zip = SourceRow("zip").ToString.Trim.Substring(0, 5)
                    If Len(SourceRow("zip").ToString.Trim) > 6 Then
                        DestRow.ZipExt = Left(SourceRow("zip").ToString.Trim.Substring(6), 50)
                    Else
                        DestRow.ZipExt = ""
                    End If
                Else
                    DestRow.Zip = ""
                    DestRow.ZipExt = ""
                End If

                'For individuals, fill missing address parts from the home address.
                If DestRow.Address1.Trim = "" Then
                    DestRow.Address1 = Left(SourceRow("homeaddress1").ToString.Trim, 150)
                End If
                If DestRow.Address2.Trim = "" Then
                    DestRow.Address2 = Left(SourceRow("homeaddress2").ToString.Trim, 150)
                End If
                If DestRow.City.Trim = "" Then
                    DestRow.City = Left(SourceRow("homecity").ToString.Trim, 100)
                End If
                If DestRow.State.Trim = "" Then
                    DestRow.State = Left(SourceRow("homestate").ToString.Trim, 50)
                End If
                If DestRow.Zip.Trim = "" Then
                    DestRow.Zip = Left(SourceRow("homezip").ToString.Trim, 5)
                End If

                'Add Home Address Type record.
                If mobj_ConversionGateway.IFNull(SourceRow("homeaddress1"), "").ToString.Trim <> "" And mobj_ConversionGateway.IFNull(SourceRow("homeaddress1"), "").ToString.Trim <> mobj_ConversionGateway.IFNull(SourceRow("mail address 1"), "").ToString.Trim Then
                    MapAddress(DestRow.ProfileId, SourceRow, "Home")
                End If

                DestRow.WorkPhone = FormatPhone(mobj_ConversionGateway.IFNull(SourceRow("phone number"), "").ToString.Trim)
                DestRow.Fax = FormatPhone(mobj_ConversionGateway.IFNull(SourceRow("fax number"), "").ToString.Trim)
                DestRow.CellPhone = FormatPhone(mobj_ConversionGateway.IFNull(SourceRow("mobilephone"), "").ToString.Trim)

                If DestRow.Address1.Trim = "" Or DestRow.Address2.Trim = "" Or DestRow.City.Trim = "" Or DestRow.State.Trim = "" Or DestRow.Zip.Trim = "" Or DestRow.WorkPhone.Trim = "" Or DestRow.Fax = "" Or DestRow.County.Trim = "" Or DestRow.Country.Trim = "" Then
                    If SourceRow("member id") IsNot Nothing AndAlso IsNumeric(SourceRow("member id")) AndAlso CInt(SourceRow("member id")) > 0 Then
                        Dim drParentOrg As dsProfile.ProfileRow = mobj_DestTable_Profile.FindByProfileId(SourceRow("member id"))
                        If Not drParentOrg Is Nothing Then
                            'This borrows info from the parent org, if an individual has no address record, and this is new for V2
                            If DestRow.Address1.Trim = "" Then
                                DestRow.Address1 = drParentOrg.Address1
                            End If
                            If DestRow.Address2.Trim = "" Then
                                DestRow.Address2 = drParentOrg.Address2
                            End If
                            If DestRow.City.Trim = "" Then
                                DestRow.City = drParentOrg.City
                            End If
                            If DestRow.State.Trim = "" Then
                                DestRow.State = drParentOrg.State
                            End If
                            If DestRow.Zip.Trim = "" Then
                                DestRow.Zip = drParentOrg.Zip
                            End If

                            If DestRow.WorkPhone.Trim = "" Then
                                DestRow.WorkPhone = drParentOrg.WorkPhone
                            End If
                            If DestRow.Fax.Trim = "" Then
                                DestRow.Fax = drParentOrg.Fax
                            End If

                            If DestRow.County.Trim = "" Then
                                DestRow.County = drParentOrg.County
                            End If
                            If DestRow.Country.Trim = "" Then
                                DestRow.Country = drParentOrg.Country
                            End If
                        End If
                    End If
                End If

                If DestRow.WorkPhone.Trim = "" Then
                    DestRow.WorkPhone = FormatPhone(mobj_ConversionGateway.IFNull(SourceRow("phone number"), "").ToString.Trim)
                End If

                If mobj_ConversionGateway.IFNull(SourceRow("indnationalid"), "").ToString.Trim <> "" Then
                    'National ID Custom field
                    AddProfileCustomFields(DestRow.ProfileId, SourceRow("indnationalid").ToString.Trim, 2)
                End If

                'Add relation between individual and its parent organization.
                If SourceRow("member id") > 0 Then
                    Dim intRelationType As Integer = 1
                    'if contact level is I then relate them as a former employee
                    If SourceRow("contact level").ToString.Trim = "I" Then
                        intRelationType = 3
                    End If
                    AddRelationShip(SourceRow("member id"), DestRow.ProfileId, intRelationType, DestRow.Title, IIf(marl_MainContacts.Contains(SourceRow("id").ToString.Trim), True, False))
                End If

                'Add Committee Members
                AddCommitteeMember(SourceRow("id"), SourceRow("member id"))
            End If

            'For now just keeping them the same as when the profile record is created. Only new profiles will have a datecreated.
            DestRow.PhoneDefault = "Work"
            DestRow.DateCreated = Date.Now
            DestRow.DateChanged = Date.Now

            MapProfileDataRow = DestRow

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Function

    '========================================================================================
    'Add Billing record for each billing type and corresponding dues field amount.
    '========================================================================================
    Private Sub AddBilling(ByVal intProfileID As Integer, ByVal RevenueItemName As String, ByVal dblAmount As Double, ByVal bolActive As Boolean)
        Try
            Dim intRevenueItemNumber As Integer = 0

            Dim OpenAccountsTable As New dsBilling.BillingDataTable

            For Each drRevenue As DataRow In mobj_DestTable_RevenueItem.Rows
                If drRevenue("ItemName").ToString.ToLower.Trim = RevenueItemName.ToLower.Trim Then
                    intRevenueItemNumber = drRevenue("ItemNum")
                    Exit For
                End If
            Next

            'No item found.
            If intRevenueItemNumber <= 0 Then
                mint_RevenueItemNumber = mint_RevenueItemNumber + 1
                intRevenueItemNumber = mint_RevenueItemNumber
                Dim drRevenue As DsRevenueItems.RevenueItemsRow = mobj_DestTable_RevenueItem.NewRevenueItemsRow
                drRevenue.ItemName = RevenueItemName
                drRevenue.ItemNum = intRevenueItemNumber
                If RevenueItemName.ToLower.Trim.Contains("dues") Then
                    drRevenue.DuesType = True
                Else
                    drRevenue.DuesType = False
                End If
                mobj_DestTable_RevenueItem.AddRowAndConvertNullsToDefault(drRevenue)
            End If

            'Add billing
            Dim drBilling As dsBilling.BillingRow
            drBilling = mobj_DestTable_Billing.NewBillingRow
            drBilling.ProfileID = intProfileID
            drBilling.AnchorMonth = 1
            drBilling.AnchorDay = 1
            drBilling.StartingYear = Date.Now.Year
            drBilling.ItemNum = intRevenueItemNumber
            Select Case drBilling.ItemNum
                Case 1
                    drBilling.RevenueItem = "Chapter Dues"
                Case 3
                    drBilling.RevenueItem = "National Dues"
                Case 4
                    drBilling.RevenueItem = "State Dues"
            End Select
            drBilling.Quantity = 1
            drBilling.BillingCycle = "Every 12 Months"
            drBilling.DateCreated = Date.Now
            drBilling.DateChanged = Date.Now
            drBilling.ChangedBy = "wc conversion"
            drBilling.AmountPerCycle = dblAmount
            drBilling.YearlyAmount = drBilling.AmountPerCycle
            drBilling.UnitPrice = drBilling.AmountPerCycle
            drBilling.Inactive = Not bolActive

            mobj_DestTable_Billing.AddRowAndConvertNullsToDefault(drBilling)


        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    '========================================================================================
    'Add Member Record
    '========================================================================================
    Private Sub AddMember(ByVal intProfileID As Integer, ByVal dteMemberSinceDate As Date)
        Try
            'The below is a check to ensure that the member row is not a duplicate.  This can sometimes come up in conversions just due to
            'bad data
            Dim objFoundRows() As DataRow = mobj_DestTable_Member.Select("ProfileID = " & intProfileID.ToString)
            If objFoundRows Is Nothing = False Then
                If objFoundRows.Count = 0 Then
                    Dim drMember As dsMember.MemberRow
                    drMember = mobj_DestTable_Member.NewMemberRow

                    'Populate Column Section
                    '================================================================================================================================
                    'DO NOT remove the comments below as the 'ListPopulatedFields' function uses these to send a list of populated fields.
                    'Data relates to column ProfileID of type int, can not be NULL 
                    drMember.ProfileID = intProfileID

                    'Data relates to column MemberSince of type datetime, can be NULL 
                    drMember.MemberSince = dteMemberSinceDate

                    'Data relates to column DateCreated of type datetime, can be NULL 
                    drMember.DateCreated = Date.Now

                    'Data relates to column DateChanged of type datetime, can be NULL 
                    drMember.DateChanged = Date.Now

                    mobj_DestTable_Member.AddRowAndConvertNullsToDefault(drMember)
                End If
            End If


        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    '========================================================================================
    'Add Member Activity Record
    '========================================================================================
    Private Sub AddMemberActivity(ByVal intProfileID As Integer, ByVal dteActivityDate As Date, ByVal intActivityTypeID As Integer)
        'Create a new row and populate the columns
        Dim drMemberActivity As dsMemberActivity.MemberActivityRow
        drMemberActivity = mobj_DestTable_MemberActivity.NewMemberActivityRow

        'Populate Column Section
        '================================================================================================================================
        'DO NOT remove the comments below as the 'ListPopulatedFields' function uses these to send a list of populated fields.
        'Data relates to column ProfileID of type int, can not be NULL 
        drMemberActivity.ProfileID = intProfileID

        'Data relates to column ActivityTypeID of type int, can be NULL 
        drMemberActivity.ActivityTypeID = intActivityTypeID
        Select Case drMemberActivity.ActivityTypeID
            Case 1
                drMemberActivity.ActivityType = "Joined"
                drMemberActivity.Descr = "Initial Member Signup"
            Case 2
                drMemberActivity.ActivityType = "Reinstated"
                drMemberActivity.Descr = "Date Reinstated"
            Case 3
                drMemberActivity.ActivityType = "Dropped"
                drMemberActivity.Descr = "Member Dropped"
            Case 8
                drMemberActivity.ActivityType = "Renewed"
                drMemberActivity.Descr = "Date Renewed"
        End Select

        'Data relates to column ActivityDate of type datetime, can be NULL 
        drMemberActivity.ActivityDate = dteActivityDate

        'Data relates to column DateChanged of type datetime, can be NULL 
        drMemberActivity.DateChanged = Date.Now

        'Data relates to column DateCreated of type datetime, can be NULL 
        drMemberActivity.DateCreated = Date.Now

        'Data relates to column ChangedBy of type nvarchar, can be NULL 
        drMemberActivity.ChangedBy = "wc conversion"

        mobj_DestTable_MemberActivity.AddRowAndConvertNullsToDefault(drMemberActivity)
    End Sub

    '========================================================================================
    'Add profile custom field
    '========================================================================================
    Private Sub AddProfileCustomFields(ByVal intProfileID As Integer, ByVal strFieldValue As String, ByVal CustomFieldID As Integer)
        Try
            Dim dr As dsProfileCustomFields.ProfileCustomFieldsRow
            dr = mobj_DestTable_ProfileCustomFields.NewProfileCustomFieldsRow

            'Data relates to column CustomFieldID
            dr.CustomFieldID = CustomFieldID

            'Data relates to column ProfileID
            dr.ProfileID = intProfileID

            'Data relates to column FieldValue
            dr.FieldValue = strFieldValue

            mobj_DestTable_ProfileCustomFields.AddRowAndConvertNullsToDefault(dr)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    '========================================================================================
    'Map Id to Affpro and affiliation table
    '========================================================================================
    Private Sub MapAffPro(ByVal intProfileID As Integer, ByVal strAffCode As String, Optional ByVal intAffCodeTypeID As Integer = 0)
        Dim drAffiliation As dsAffiliation1.AffiliationRow
        Dim drAffpro As DsAffPro.AffProRow

        Try
            If Not strAffCode Is Nothing Then
                If strAffCode.Trim <> "" Then

                    'Make sure the two primary affiliations exist.
                    If Not marl_Aff.Contains("Member") Then
                        drAffiliation = mobj_DestTable_Affiliation.NewAffiliationRow
                        drAffiliation.AffCode = "Member"
                        drAffiliation.Descr = "Member Profiles"
                        mobj_DestTable_Affiliation.AddRowAndConvertNullsToDefault(drAffiliation)
                        marl_Aff.Add("Member")

                    End If

                    If Not marl_Aff.Contains("All") Then
                        drAffiliation = mobj_DestTable_Affiliation.NewAffiliationRow
                        drAffiliation.AffCode = "All"
                        drAffiliation.Descr = "All Profiles"
                        mobj_DestTable_Affiliation.AddRowAndConvertNullsToDefault(drAffiliation)
                        marl_Aff.Add("All")

                    End If


                    'Create the affiliation record if it does not exist
                    If Not marl_Aff.Contains(strAffCode.ToUpper) Then
                        drAffiliation = mobj_DestTable_Affiliation.NewAffiliationRow
                        drAffiliation.AffCode = strAffCode
                        drAffiliation.AffCodeTypeID = intAffCodeTypeID
                        drAffiliation.Descr = strAffCode

                        mobj_DestTable_Affiliation.AddRowAndConvertNullsToDefault(drAffiliation)

                        marl_Aff.Add(strAffCode.ToUpper)
                    End If

                    'Check to see if this combination of profile ID and Affpro ID exist and enter it if it does not.
                    If Not marl_AffPro.Contains(intProfileID.ToString.Trim & strAffCode.ToUpper) Then
                        drAffpro = mobj_DestTable_AffPro.NewAffProRow
                        drAffpro.AffCode = strAffCode
                        drAffpro.ProfileID = intProfileID
                        mobj_DestTable_AffPro.AddRowAndConvertNullsToDefault(drAffpro)
                        marl_AffPro.Add(intProfileID.ToString.Trim & strAffCode.ToUpper)
                    End If
                End If
            End If

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    '========================================================================================
    'Map Address into the Address table
    '========================================================================================
    Private Sub MapAddress(ByVal intProfileID As Integer, ByVal SourceRow As DataRow, ByVal strAddressType As String)
        'Create a new row and populate the columns
        Dim drAddress As dsProfileAddress.ProfileAddressRow
        drAddress = mobj_DestTable_ProfileAddress.NewProfileAddressRow
        drAddress.AddressType = strAddressType
        drAddress.ProfileID = intProfileID
        Select Case strAddressType
            Case "Mailing"
                drAddress.AddressTypeID = 2
                drAddress.Address1 = Left(SourceRow("mail - address 1").ToString.Trim, 150)
                drAddress.Address2 = Left(mobj_ConversionGateway.IFNull(SourceRow("mail - address 2"), "").ToString.Trim, 150)
                drAddress.City = Left(SourceRow("mail - city").ToString.Trim, 100)
                drAddress.State = Left(SourceRow("mail - state").ToString.Trim, 50)
                drAddress.County = Left(SourceRow("mmailcounty").ToString.Trim, 75)
                If Len(SourceRow("mail - zip").ToString.Trim) >= 5 Then
                    drAddress.Zip = SourceRow("mail - zip").ToString.Trim.Substring(0, 5)
                    If Len(SourceRow("mail - zip").ToString.Trim) > 6 Then
                        drAddress.ZipExt = SourceRow("mail - zip").ToString.Trim.Substring(6)
                    Else
                        drAddress.ZipExt = ""
                    End If
                Else
                    drAddress.Zip = ""
                    drAddress.ZipExt = ""
                End If
                drAddress.Country = ""
            Case "Home"
                drAddress.AddressTypeID = 3
                drAddress.Address1 = SourceRow("homeaddress1").ToString.Trim
                drAddress.Address2 = mobj_ConversionGateway.IFNull(SourceRow("homeaddress2"), "").ToString.Trim
                drAddress.City = SourceRow("homecity").ToString.Trim
                drAddress.State = SourceRow("homestate").ToString.Trim
                If Len(SourceRow("homezip").ToString.Trim) >= 5 Then
                    drAddress.Zip = SourceRow("homezip").ToString.Trim.Substring(0, 5)
                    If Len(SourceRow("homezip").ToString.Trim) > 6 Then
                        drAddress.ZipExt = SourceRow("homezip").ToString.Trim.Substring(6)
                    Else
                        drAddress.ZipExt = ""
                    End If
                Else
                    drAddress.Zip = ""
                    drAddress.ZipExt = ""
                End If
                drAddress.Country = ""
                drAddress.County = ""

            Case "Billing"
                drAddress.AddressTypeID = 4
                drAddress.Address1 = SourceRow("bill-address1").ToString.Trim
                drAddress.Address2 = mobj_ConversionGateway.IFNull(SourceRow("bill-address2"), "").ToString.Trim
                drAddress.City = SourceRow("bill-city").ToString.Trim
                drAddress.State = SourceRow("bill-state").ToString.Trim
                If Len(SourceRow("bill-zip").ToString.Trim) >= 5 Then
                    drAddress.Zip = SourceRow("bill-zip").ToString.Trim.Substring(0, 5)
                    If Len(SourceRow("bill-zip").ToString.Trim) > 6 Then
                        drAddress.ZipExt = SourceRow("bill-zip").ToString.Trim.Substring(6)
                    Else
                        drAddress.ZipExt = ""
                    End If
                Else
                    drAddress.Zip = ""
                    drAddress.ZipExt = ""
                End If
                drAddress.Country = ""
                drAddress.County = ""

        End Select
        drAddress.DateChanged = Date.Now
        drAddress.DateCreated = Date.Now
        drAddress.Descr = ""
        drAddress.EndDate = "1/1/1900"
        drAddress.ProfileDefault = False
        drAddress.StartDate = "1/1/1900"

        mobj_DestTable_ProfileAddress.AddRowAndConvertNullsToDefault(drAddress)
    End Sub

    Public Sub AddListings()
        Try
            Dim tblListingCategory As New dsListingCategory.ListingCategoryDataTable
            Dim tblListing As New dsListing.ListingDataTable

            Dim dtProducts As New DataTable
            Dim ht_ListingCategory As New Hashtable()


            mobj_SourceDataAdapter.SelectCommand.CommandText = "select memberid, tradecode, tradedspecdesc from trades where memberid in(select id from members) and tradedspecdesc <> '' order by memberid, tradecode"
            mobj_SourceDataAdapter.Fill(dtProducts)

            Dim intLastMemberID As Integer = 0
            Dim intNewCategoryID As Integer = 0
            For Each dr As DataRow In dtProducts.Rows
                If Not ht_ListingCategory.Contains(dr("tradecode").ToString.Trim) Then
                    Dim drListingCategory As dsListingCategory.ListingCategoryRow = tblListingCategory.NewListingCategoryRow
                    intNewCategoryID = intNewCategoryID + 1
                    drListingCategory.CategoryID = intNewCategoryID
                    drListingCategory.Category = dr("tradedspecdesc").ToString.Trim
                    drListingCategory.OtherCode1 = dr("tradecode").ToString.Trim
                    drListingCategory.DateChanged = Date.Now
                    drListingCategory.DateCreated = Date.Now
                    drListingCategory.ChangedBy = "wc conversion"
                    tblListingCategory.AddRowAndConvertNullsToDefault(drListingCategory)
                    ht_ListingCategory.Add(dr("tradecode").ToString.Trim, drListingCategory.CategoryID)
                End If


                Dim drListing As dsListing.ListingRow = tblListing.NewListingRow
                drListing.ProfileID = dr("memberid")
                drListing.CategoryID = ht_ListingCategory.Item(dr("tradecode").ToString.Trim)
                drListing.SubCategoryID = 0
                drListing.Descr = ""
                drListing.Expires = False
                drListing.WebListing = True
                drListing.PrintListing = True
                drListing.Active = True
                drListing.Directions = ""
                drListing.ListingPrefix = "ZZ"
                drListing.DefaultAppearance = True
                drListing.OverrideProfileSettings = False
                drListing.OverrideSystemPreferences = False
                drListing.ListingTypeID = 0
                drListing.DetailsListingTypeID = drListing.ListingTypeID
                drListing.DateCreated = Date.Now
                drListing.DateChanged = Date.Now
                drListing.ChangedBy = "wc conversion"
                If dr("memberid") <> intLastMemberID Then
                    drListing.PrimaryListing = True
                    intLastMemberID = dr("memberid")
                End If

                tblListing.AddRowAndConvertNullsToDefault(drListing)

                'AddAffiliation
                MapAffPro(drListing.ProfileID, "Division " & dr("tradecode").ToString.Trim.Substring(0, 1), 0)

            Next
            'Unless you want to make these calls more portable, each table you have included in this file needs to be populated after the for each loops in the file.
            mobj_ConversionGateway.PopulateListingCategoryTable(tblListingCategory, True, True, True, Nothing)
            mobj_ConversionGateway.PopulateListingTable(tblListing, True, False, Nothing)
            dtProducts.Dispose()

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    '========================================================================================
    'Add Committees
    '========================================================================================
    Private Sub AddCommittees()
        Try


            Dim dtCommittees As New DataTable
            Dim tblCommittee As New DsCommittee.CommitteeDataTable
            Dim intCommitteeCounter As Integer = 0

            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from [params - committees]"
            mobj_SourceDataAdapter.Fill(dtCommittees)

            For Each dr As DataRow In dtCommittees.Rows
                intCommitteeCounter = intCommitteeCounter + 1
                Dim drCommittee As DsCommittee.CommitteeRow = tblCommittee.NewCommitteeRow

                drCommittee.CommitteeID = intCommitteeCounter
                drCommittee.Name = dr("committedescription").ToString.Trim
                If Len(drCommittee.Name) > 254 Then
                    drCommittee.AffCode = Left(drCommittee.Name, 254)
                Else
                    drCommittee.AffCode = drCommittee.Name
                End If
                drCommittee.Active = True
                drCommittee.OnGoing = True
                drCommittee.DateChanged = Date.Now
                drCommittee.DateCreated = Date.Now
                drCommittee.ChangedBy = "wc conversion"

                Dim drAffiliation As dsAffiliation1.AffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
                drAffiliation.AffCode = drCommittee.AffCode
                drAffiliation.Descr = drCommittee.AffCode
                drAffiliation.AffCodeTypeID = 4
                If Not marl_Aff.Contains(drAffiliation.AffCode.Trim.ToUpper) Then
                    mobj_DestTable_Affiliation.AddRowAndConvertNullsToDefault(drAffiliation)
                    marl_Aff.Add(drAffiliation.AffCode.Trim.ToUpper)
                End If
                tblCommittee.AddRowAndConvertNullsToDefault(drCommittee)

                'Add items to the committeid hashtable
                mhst_CommitteeID.Add(dr("committeid").ToString.Trim, drCommittee.CommitteeID)
                mhst_CommitteeName.Add(dr("committeid").ToString.Trim, drCommittee.Name)
            Next
            dtCommittees.Dispose()

            mobj_ConversionGateway.PopulateCommitteeTable(tblCommittee, True, True, Nothing)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    '========================================================================================
    'Add CommitteeMembers
    '========================================================================================
    Private Sub AddCommitteeMember(ByVal intIND_ID As Integer, ByVal intOrgProfileId As Integer)
        Try
            Dim dtMembers As New DataTable
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from committees where commcommittee in(select committeid from [params - committees]) and commindid = " & intIND_ID
            mobj_SourceDataAdapter.Fill(dtMembers)

            For Each dr As DataRow In dtMembers.Rows
                Dim drCommitteeMember As DsCommitteeMember.CommitteeMemberRow = mobj_DestTable_CommitteeMember.NewCommitteeMemberRow
                drCommitteeMember.CommitteeID = mhst_CommitteeID.Item(dr("commcommittee").ToString.Trim)
                drCommitteeMember.ProfileID = mint_IndID
                drCommitteeMember.OrgProfileID = intOrgProfileId
                drCommitteeMember.Title = Left(dr("commposition").ToString.Trim, mobj_DestTable_CommitteeMember.TitleColumn.MaxLength)
                If mobj_ConversionGateway.IsValidDate(dr("commbegin date")) Then
                    If CDate(dr("commbegin date")) > CDate("01/01/1900") Then
                        drCommitteeMember.MemberSince = dr("commbegin date")
                    End If
                Else
                    drCommitteeMember.MemberSince = Date.Now
                End If
                If mobj_ConversionGateway.IsValidDate(dr("commend date")) Then
                    drCommitteeMember.TermExpires = dr("commend date")
                    If CDate(dr("commend date")) > Date.Now Then
                        drCommitteeMember.Active = True
                        drCommitteeMember.DateInactive = "01/01/1900"
                    Else
                        drCommitteeMember.Active = False
                        drCommitteeMember.DateInactive = dr("commend date")
                    End If
                Else
                    drCommitteeMember.Active = False
                    drCommitteeMember.DateInactive = "1/1/1900"
                End If
                drCommitteeMember.Notes = dr("commcommittee").ToString.Trim

                mobj_DestTable_CommitteeMember.AddRowAndConvertNullsToDefault(drCommitteeMember)
                'For active members add Affiliation
                If drCommitteeMember.Active = True Then
                    Dim strAffName As String = mhst_CommitteeName(dr("commcommittee").ToString.Trim)
                    MapAffPro(drCommitteeMember.ProfileID, strAffName, 4)
                End If

            Next
            dtMembers.Dispose()

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub


    '========================================================================================
    'Pre Load Hash Tables for Status, Main Contacts, Dues and Chapters
    '========================================================================================
    Public Function Fill_HashTables()
        'Create a MemberType Table and manually fill it for the member types
        Dim tblMemberType As New dsMemberType.MemberTypeDataTable

        'Create Organization Status Type
        Dim dtOrgStatues As New DataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from [params - memstatus]"
        mobj_SourceDataAdapter.Fill(dtOrgStatues)
        For Each dr As DataRow In dtOrgStatues.Rows
            Dim drMemberType As dsMemberType.MemberTypeRow
            drMemberType = tblMemberType.NewMemberTypeRow
            drMemberType.MemberType = dr("memstatdesc").ToString.Trim
            tblMemberType.AddRowAndConvertNullsToDefault(drMemberType)
            mhst_Status.Add("O" & dr("memstat").ToString.Trim, dr("memstatdesc").ToString.Trim)
        Next
        dtOrgStatues.Dispose()

        'Create Individual Status Type
        Dim dtIndStatuses As New DataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from [params - indstatus]"
        mobj_SourceDataAdapter.Fill(dtIndStatuses)
        For Each dr As DataRow In dtIndStatuses.Rows
            Dim drMemberType As dsMemberType.MemberTypeRow
            drMemberType = tblMemberType.NewMemberTypeRow
            drMemberType.MemberType = dr("indstatdesc").ToString.Trim
            tblMemberType.AddRowAndConvertNullsToDefault(drMemberType)
            mhst_Status.Add("I" & dr("indstat").ToString.Trim, dr("indstatdesc").ToString.Trim)
        Next
        dtIndStatuses.Dispose()
        mobj_ConversionGateway.PopulateMemberTypeTable(tblMemberType, True, False, Nothing)

        'Create a arraylist of primary IDs since the memberid assoc in the (params - membercodes) table is different.
        Dim dtMainContacts As New DataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select distinct mprimaryid from members"
        mobj_SourceDataAdapter.Fill(dtMainContacts)
        For Each dr As DataRow In dtMainContacts.Rows
            marl_MainContacts.Add(dr("mprimaryid").ToString.Trim)
        Next
        dtMainContacts.Dispose()

        'Create hashtable for Dues Level codes
        Dim dtDuesCodes As New DataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from [params - category] where duesstatus = 'Active'"
        mobj_SourceDataAdapter.Fill(dtDuesCodes)
        For Each dr As DataRow In dtDuesCodes.Rows
            mhst_Dues.Add(dr("cat").ToString.Trim, dr("description").ToString.Trim)
        Next
        dtDuesCodes.Dispose()

        'Create hashtable for Chapter Affiliations
        Dim dtAffCodes As New DataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from [params - membercodes] where codetype = 'Chpt'"
        mobj_SourceDataAdapter.Fill(dtAffCodes)
        For Each dr As DataRow In dtAffCodes.Rows
            mhst_Chapters.Add(dr("codeid").ToString.Trim, dr("codedesc").ToString.Trim)
        Next
        dtAffCodes.Dispose()

    End Function

    '========================================================================================
    'Format a phone number
    '========================================================================================
    Private Function FormatPhone(ByVal strPhone) As String
        strPhone = strPhone.ToString.Trim.Replace("(", "")
        strPhone = strPhone.ToString.Trim.Replace(")", "")
        strPhone = strPhone.ToString.Trim.Replace("-", "")
        strPhone = strPhone.ToString.Trim.Replace(".", "")
        strPhone = strPhone.ToString.Trim.Replace(" ", "")

        Dim intPhoneLength As Integer = strPhone.ToString.Trim.Length
        Select Case intPhoneLength
            'case for extension
            Case Is > 10
                'This is the extension case.
                strPhone = "(" & Left(strPhone, 3) & ") " & Mid(strPhone, 4, 3) & "-" & Mid(strPhone, 7, 4) & " " & Mid(strPhone, 11)
            Case 10
                'This is the standard us case.
                strPhone = "(" & Left(strPhone, 3) & ") " & Mid(strPhone, 4, 3) & "-" & Mid(strPhone, 7, 4)
            Case Else
                'In all other cases, we will not modify the phone number string formatting
                strPhone = strPhone
        End Select
        FormatPhone = strPhone
    End Function

    '========================================================================================
    'Add Relationship record
    '========================================================================================
    Private Sub AddRelationShip(ByVal intProfileID As Integer, ByVal intRelProfileID As Integer, ByVal intRelationTypeID As Integer, Optional ByVal strTitle As String = "", Optional ByVal bolMain As Boolean = False)
        'Create a new row and populate the columns
        Dim drProfileRelation As dsProfileRelations.ProfileRelationsRow
        Dim drProfileRelationInverse As dsProfileRelations.ProfileRelationsRow

        drProfileRelation = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
        drProfileRelationInverse = mobj_DestTable_ProfileRelations.NewProfileRelationsRow

        If bolMain = True Then
            Dim objFoundRows() As DataRow = mobj_DestTable_ProfileRelations.Select("ProfileID = " & intProfileID.ToString & " And MainContact = true ")
            If objFoundRows Is Nothing = False Then
                If objFoundRows.Count > 0 Then
                    bolMain = False
                End If
            End If
        End If

        drProfileRelation.ProfileID = intProfileID
        drProfileRelation.RelProfileID = intRelProfileID
        drProfileRelation.RelationTypeID = intRelationTypeID
        drProfileRelation.ReceivesCommunication = True
        drProfileRelation.Title = strTitle
        drProfileRelation.DateChanged = Date.Now
        drProfileRelation.DateCreated = Date.Now
        Select Case drProfileRelation.RelationTypeID
            Case 1
                drProfileRelation.RelationType = "Employer"
                drProfileRelation.InvRelationTypeID = 2 'This number needs to be the ID of the inverse relation in the table.
                drProfileRelation.InvRelationType = "Employee"
                drProfileRelation.MainContact = bolMain
            Case 3
                drProfileRelation.RelationType = "Former Employer"
                drProfileRelation.InvRelationTypeID = 4 'This number needs to be the ID of the inverse relation in the table.
                drProfileRelation.InvRelationType = "Former Employee"
                drProfileRelation.MainContact = bolMain
            Case 5
                drProfileRelation.RelationType = "Parent"
                drProfileRelation.InvRelationTypeID = 6 'This number needs to be the ID of the inverse relation in the table.
                drProfileRelation.InvRelationType = "Subsidiary"
            Case 7
                drProfileRelation.RelationType = "Sponsored Company"
                drProfileRelation.InvRelationTypeID = 8 'This number needs to be the ID of the inverse relation in the table.
                drProfileRelation.InvRelationType = "Sponsoring Individual"
        End Select
        mobj_DestTable_ProfileRelations.AddRowAndConvertNullsToDefault(drProfileRelation)

        drProfileRelationInverse.ProfileID = drProfileRelation.RelProfileID
        drProfileRelationInverse.RelProfileID = drProfileRelation.ProfileID
        drProfileRelationInverse.RelationTypeID = drProfileRelation.InvRelationTypeID
        drProfileRelationInverse.InvRelationTypeID = drProfileRelation.RelationTypeID
        drProfileRelationInverse.RelationType = drProfileRelation.InvRelationType
        drProfileRelationInverse.InvRelationType = drProfileRelation.RelationType
        drProfileRelationInverse.DateChanged = Date.Now
        drProfileRelationInverse.DateCreated = Date.Now

        'setting used to set the individual profile's main contact to be an organization profile.
        '--------------------------------------------------------------------------------------------
        If settingSetOrgAsIndividualsMainContact.Value = True AndAlso (drProfileRelationInverse.RelationTypeID = 1 Or drProfileRelationInverse.RelationTypeID = 2) Then
            drProfileRelationInverse.MainContact = bolMain
        Else
            'leave the individual His/Her main contact as 0 (blank)
        End If

        mobj_DestTable_ProfileRelations.AddRowAndConvertNullsToDefault(drProfileRelationInverse)
    End Sub


    '========================================================================================
    'This converts the sponsorinformation into relation in the profiles.
    '========================================================================================
    Private Function AddSponsors()
        Dim tblRelationType As New dsRelationType.RelationTypeDataTable

        mobj_DestinationDataAdapter.SelectCommand.CommandText = "Select * From RelationType Where RelationTypeId in (7 , 8)"
        mobj_DestinationDataAdapter.Fill(tblRelationType)

        If tblRelationType.Count = 0 Then
            'Add default Sponser records (individual to org)
            Dim drRelationType1 = tblRelationType.NewRelationTypeRow
            drRelationType1.RelationTypeId = 7
            drRelationType1.RelationType = "Sponsored Company"
            drRelationType1.InvRelationTypeId = 8
            drRelationType1.InvRelationType = "Sponsoring Individual"
            drRelationType1.ViewMembersOnly = False
            Dim drRelationType2 = tblRelationType.NewRelationTypeRow
            drRelationType2.RelationTypeId = 8
            drRelationType2.RelationType = "Sponsoring Individual"
            drRelationType2.InvRelationTypeId = 7
            drRelationType2.InvRelationType = "Sponsored Company"
            drRelationType1.ViewMembersOnly = False
            tblRelationType.AddRowAndConvertNullsToDefault(drRelationType1)
            tblRelationType.AddRowAndConvertNullsToDefault(drRelationType2)
            mobj_ConversionGateway.PopulateRelationTypeTable(tblRelationType, False, True, Nothing)
        End If
        tblRelationType.Dispose()
        Dim dtSponsors As New DataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select id, mbeam1 from members where mbeam1 > 0 and status <> 'X'"
        mobj_SourceDataAdapter.Fill(dtSponsors)
        For Each dr As DataRow In dtSponsors.Rows
            'Add relationship record
            AddRelationShip(dr("id"), mhst_IND.Item(dr("mbeam1").ToString.Trim), 7)
        Next
        dtSponsors.Dispose()

    End Function

    Private Function AddAssociationInfo()
        Dim tblAssociationInfo As New dsAssociationInfo.AssociationInfoDataTable

        mobj_DestinationDataAdapter.SelectCommand.CommandText = "Select * From AssociationInfo"
        mobj_DestinationDataAdapter.Fill(tblAssociationInfo)

        If tblAssociationInfo.Rows.Count = 0 Then
            'Add default association information record
            Dim drAssociationInfo = tblAssociationInfo.NewAssociationInfoRow
            drAssociationInfo.OrgName = Customer.CustomerName
            tblAssociationInfo.AddRowAndConvertNullsToDefault(drAssociationInfo)
        End If

        mobj_ConversionGateway.PopulateAssociationInfoTable(tblAssociationInfo, True, False, Nothing)

    End Function
#End Region

    '========================================================================================
    'Revenue Items and Account Numbers
    '========================================================================================
    Public Overridable Sub AddRevenueItems()
        AddMessage("Extracting Revenue Items")
        Dim arlRevenueItems As New ArrayList
        'Get revenue items from the invoices with an open balance.
        Dim dtOrgRevenueItems As New DataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "SELECT Distinct invtype FROM Invoices Where invamt - invpaidamt > 0 and ltrim(rtrim(invtype)) <> ''"
        mobj_SourceDataAdapter.Fill(dtOrgRevenueItems)

        Dim dteCreateDate As DateTime = DateTime.Now

        Dim intDuplicateItem As Integer = 0
        For Each dr As DataRow In dtOrgRevenueItems.Rows
            mint_RevenueItemNumber = mint_RevenueItemNumber + 1
            Dim drRevenueItems As DsRevenueItems.RevenueItemsRow
            drRevenueItems = mobj_DestTable_RevenueItem.NewRevenueItemsRow
            drRevenueItems.ItemNum = mint_RevenueItemNumber
            drRevenueItems.ItemName = ConversionGateway.IFNull(dr("invtype"), "").ToString.Trim
            drRevenueItems.Descr = ConversionGateway.IFNull(dr("invtype"), "").ToString.Trim
            'No debit accounts? I may need to make a revenue item for each credit account so that the debit account appropriate to the descriptoin as well as the credit account.
            drRevenueItems.CreditAccount = ConversionGateway.IFNull(dr("invglacct"), "").ToString.Trim
            drRevenueItems.DebitAccount = mstr_DefaultDebitAccount
            If dr("descript").ToString.Trim.ToUpper.Contains("DUES") Then
                drRevenueItems.DuesType = True
            Else
                drRevenueItems.DuesType = False
            End If

            drRevenueItems.DateCreated = Date.Now
            drRevenueItems.DateChanged = Date.Now
            'check for an existing revenue items with the same name, credit account and debit account number.
            Dim strItemName As String = dr("itemname").ToString.Trim
            Dim strCreditAccount As String = drRevenueItems.CreditAccount
            Dim strDebitAccount As String = drRevenueItems.DebitAccount
            If (From row As DsRevenueItems.RevenueItemsRow In mobj_DestTable_RevenueItem.Rows Where (row.ItemName = strItemName) And (row.CreditAccount = strCreditAccount) And (row.DebitAccount = strDebitAccount) Select row).Count < 1 Then
                mobj_DestTable_RevenueItem.AddRowAndConvertNullsToDefault(drRevenueItems)
                arlRevenueItems.Add(dr("itemname").ToString.Trim)
                mint_RevenueItemNumber = mint_RevenueItemNumber + 1
            End If

            'add debit account
            If marl_Accounts.Contains(drRevenueItems.DebitAccount) = False Then
                Dim drAccouts As dsAccounts1.AccountsRow
                drAccouts = mobj_DestTable_Accounts.NewAccountsRow
                drAccouts.AccountNum = drRevenueItems.DebitAccount
                drAccouts.CheckbookID = 0
                mobj_DestTable_Accounts.AddRowAndConvertNullsToDefault(drAccouts)
                marl_Accounts.Add(drRevenueItems.DebitAccount)
            End If

            'add credit accounts
            If marl_Accounts.Contains(drRevenueItems.CreditAccount) = False Then
                Dim drAccouts As dsAccounts1.AccountsRow
                drAccouts = mobj_DestTable_Accounts.NewAccountsRow
                drAccouts.AccountNum = drRevenueItems.CreditAccount
                drAccouts.Descr = drRevenueItems.ItemName
                drAccouts.CheckbookID = 0
                mobj_DestTable_Accounts.AddRowAndConvertNullsToDefault(drAccouts)
                marl_Accounts.Add(drRevenueItems.CreditAccount)
            End If

            intDuplicateItem = intDuplicateItem + 1
        Next
        mobj_ConversionGateway.PopulateRevenueItemsTable(mobj_DestTable_RevenueItem, True, True, Nothing)
        dtOrgRevenueItems.Clear()
        dtOrgRevenueItems.Dispose()
    End Sub

    ''' <summary>
    ''' Note this conversion takes on the cost of doing an additional invoice entry to fix the total field in chapter.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AddOpenInvoices()
        AddMessage("Creating Open Invoices")
        Dim tblInvoice As New dsInvoice.InvoiceDataTable
        Dim tblInvoiceLineItem As New dsInvoiceLineItem.InvoiceLineItemDataTable

        Dim dtOrgInvoices As New DataTable
        Dim intCounter As Integer = 0

        'The below sql code is to not add open invoice amounts of $0. If anyone has an open balance due of $0.00, that is an error.
        mobj_SourceDataAdapter.SelectCommand.CommandText = "SELECT * FROM Invoices Where invamt - invpaidamt > 0"
        mobj_SourceDataAdapter.Fill(dtOrgInvoices)

        For Each dr As DataRow In dtOrgInvoices.Rows
            'Create a new row and populate the columns
            Dim mrowInvoice As dsInvoice.InvoiceRow
            mrowInvoice = tblInvoice.NewInvoiceRow
            intCounter = intCounter + 1

            'Populate Column Section
            '================================================================================================================================
            'DO NOT remove the comments below as the 'ListPopulatedFields' function uses these to send a list of populated fields.
            'Data relates to column ProfileID of type int, can not be NULL 
            mrowInvoice.ProfileID = GetDataRowValueOrDefault(dr, "invmid", Nothing)

            'Data relates to column AmountPaid of type money, can be NULL 
            mrowInvoice.AmountPaid = 0

            'Data relates to column InvoiceNum of type int, can not be NULL 
            mrowInvoice.InvoiceNum = GetDataRowValueOrDefault(dr, "invid", Nothing)

            'Data relates to column DiscountAmount of type money, can be NULL 
            mrowInvoice.DiscountAmount = 0

            'Data relates to column TotalCost of type money, can be NULL 
            'The total cost is set from the line item afterwards.
            mrowInvoice.TotalCost = 0

            'Data relates to column InvoiceDate of type datetime, can be NULL 
            mrowInvoice.InvoiceDate = GetDataRowValueOrDefault(dr, "invcreatedate", Nothing)

            mrowInvoice.DateDue = mrowInvoice.InvoiceDate

            'Data relates to column DateCreated of type datetime, can be NULL 
            mrowInvoice.DateCreated = Date.Now

            'Data relates to column DateChanged of type datetime, can be NULL 
            mrowInvoice.DateChanged = Date.Now

            'Data relates to column ChangedBy of type nvarchar, can be NULL 
            mrowInvoice.ChangedBy = "wc conversion"

            tblInvoice.AddRowAndConvertNullsToDefault(mrowInvoice)

            'Create the invoice line item record.
            'Add remaining open amount as one invoice line item.
            Dim mrowInvoiceLineItem = tblInvoiceLineItem.NewInvoiceLineItemRow
            mrowInvoiceLineItem.InvoiceNum = mrowInvoice.InvoiceNum

            With mrowInvoiceLineItem
                'Data relates to column Amount of type money, can be NULL 
                .Amount = Math.Round(Math.Round(dr("invamt"), 2) - Math.Round(dr("invpaidamt"), 2), 2)

                'Data relates to column Item of type nvarchar, can be NULL 
                .Item = "Converted Open Invoice Revenue Item"

                'Data relates to column ItemNum of type int, can not be NULL 
                .ItemNum = 1

                'Data relates to column Descr of type nvarchar, can not be NULL 
                .Descr = .Item

                'Data relates to column UnitPrice of type money, can be NULL 
                .UnitPrice = .Amount

                'Data relates to column Quantity of type decimal, can not be NULL 
                .Quantity = 1

                'Data relates to column EventSignUpID of type int, can be NULL 
                .EventSignUpID = 0

                'Data relates to column ApplyDate of type datetime, can be NULL 
                .ApplyDate = mrowInvoice.InvoiceDate

                'Data relates to column ServicePeriod_StartPeriod of type datetime, can be NULL 
                .ServicePeriod_StartPeriod = GetDataRowValueOrDefault(dr, "invdatefrom", GetDataRowValueOrDefault(dr, "invcreatedate", Nothing))

                'Data relates to column ServicePeriod_EndPeriod of type datetime, can be NULL 
                .ServicePeriod_EndPeriod = GetDataRowValueOrDefault(dr, "invdateto", GetDataRowValueOrDefault(dr, "invcreatedate", Nothing))

                'Data relates to column DateCreated of type datetime, can be NULL 
                .DateCreated = Date.Now

                'Data relates to column DateChanged of type datetime, can be NULL 
                .DateChanged = Date.Now

                'Data relates to column ChangedBy of type nvarchar, can be NULL 
                .ChangedBy = "wc conversion"

                'Added to update total cost in invoice parent table.
                mrowInvoice.TotalCost = mrowInvoiceLineItem.Amount
            End With

            tblInvoiceLineItem.AddRowAndConvertNullsToDefault(mrowInvoiceLineItem)
        Next
        dtOrgInvoices.Dispose()

        mobj_ConversionGateway.PopulateInvoiceTable(tblInvoice, True, True, Nothing)
        mobj_ConversionGateway.PopulateInvoiceLineItemTable(tblInvoiceLineItem, True, False, Nothing)
    End Sub
End Class
