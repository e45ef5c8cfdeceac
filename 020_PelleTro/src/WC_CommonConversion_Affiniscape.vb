' Converts a delimited text export of association members into the destination SQL Server profile,
' membership, billing and affiliation tables. The caller first fills the settings, then calls
' InitializeConnectionStrings to build the source OLE DB and destination SQL connections;
' InitializeDynamicSettings adds one choice per member type. RunConversion turns those choices
' into lowercase status lists and seeds individual IDs from the highest source ID. It then writes
' revenue items and reads every source row through AddProfiles and MapProfileDataRow into typed
' in-memory tables. PopulateTargetDatabase then pushes those tables through ConversionGateway. All
' of this state lives in class fields, so the steps must run in that order on one instance.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports WelviNo
Public Class WC_CommonConversion_Affiniscape
    Inherits WC_ConversionBase
    Implements IWC_Conversion

    ''' <summary>
    ''' Lookups go by the member's name through Enum.GetName, not by its number, so renaming a
    ''' member changes the key under which its setting is stored and found.
    ''' </summary>
    Public Enum ConversionSettingEnum As Integer
        None = 0
        Custom = 1
        Member_Codes_To_Convert = 2
        Prospect_Codes_To_Convert = 3
        Type_Codes_Not_To_Convert = 4
        Affiniscape_Source_Directory = 5
        Destination_Database_ServerName = 6
        Destination_Database_Catalog_Name = 7
        Destination_Database_Username = 8
        Destination_Database_Password = 9
        Affiniscape_Source_Connection_String = 10
    End Enum

    ''' <summary>
    ''' Finds a setting by the enum member's name; for example, Destination_Database_Catalog_Name is
    ''' looked up as the string "Destination_Database_Catalog_Name". The new WC_ConversionSetting
    ''' made on the next line is replaced by the lookup result.
    ''' </summary>
    Public Function GetConversionSettingFromEnum(ByVal objEnum As ConversionSettingEnum) As WC_ConversionSetting
        Dim objSetting As New WC_ConversionSetting()
        objSetting = GetConversionSetting(System.Enum.GetName(GetType(ConversionSettingEnum), objEnum))
        Return objSetting
    End Function

    ''' <summary>
    ''' Builds a new, unregistered setting named after the enum member. Custom leaves the name unset
    ''' so the caller can give it one; the caller must still add it to ConversionSettings.
    ''' </summary>
    Public Function CreateConversionSettingFromEnum(ByVal objEnum As ConversionSettingEnum) As WC_ConversionSetting
        Dim objSetting As New WC_ConversionSetting()
        If objEnum <> ConversionSettingEnum.Custom Then
            objSetting.Name = System.Enum.GetName(GetType(ConversionSettingEnum), objEnum)
        End If
        Return objSetting
    End Function

    ''' <summary>
    ''' Holds the last ProfileId given to an individual. RunConversion seeds it with the highest
    ''' source AssociationMemberID, and AddProfiles increments it before each individual, so
    ''' individual IDs start just above every organization ID.
    ''' </summary>
    Dim mint_INDProfileAutoNumber As Integer = 0
    ''' <summary>
    ''' ProfileId of the organization created most recently. Later individual rows of the same
    ''' association are linked to it as employees.
    ''' </summary>
    Dim mint_ORGProfileID As Integer = 0
    ''' <summary>
    ''' Set to True when an organization is created and cleared after the first employer relation is
    ''' written, so only the first individual linked to each organization is marked as main contact.
    ''' </summary>
    Dim mbol_MainContact As Boolean = False
    Dim mobj_SourceConnectionObject As OleDbConnection
    Dim mobj_SourceDataAdapter As OleDbDataAdapter
    Dim mobj_DestinationConnectionObject As SqlConnection
    Dim mobj_DestinationDataAdapter As SqlDataAdapter
    Dim mobj_SourceTable_Profile As New DataTable()
    ''' <summary>
    ''' Uppercased, trimmed association names already turned into organization profiles; it prevents
    ''' a second organization for the same name.
    ''' </summary>
    Dim marl_ORG As New ArrayList()
    Dim mobj_DestTable_Billing As New dsBilling.BillingDataTable()
    Dim mobj_SourceTable_ListingCategory As New DataTable()
    Dim mobj_SourceTable_Listing As New DataTable()
    Dim mobj_SourceTable_Users As New DataTable()
    Dim mobj_DestTable_Profile As New dsProfile.ProfileDataTable()
    Dim mobj_DestTable_ProfileAddress As New dsProfileAddress.ProfileAddressDataTable()
    Dim mobj_DestTable_ProfileNotes As New dsProfileNotes.ProfileNotesDataTable()
    Dim mobj_DestTable_ProfileRelations As New dsProfileRelations.ProfileRelationsDataTable()
    Dim mobj_DestTable_Member As New dsMember.MemberDataTable()
    Dim mobj_DestTable_MemberActivity As New dsMemberActivity.MemberActivityDataTable()
    Dim mobj_DestTable_ListingCategory As New dsListingCategory.ListingCategoryDataTable()
    Dim mobj_DestTable_Listing As New dsListing.ListingDataTable()
    Dim mobj_DestTable_RevenueItem As New DsRevenueItems.RevenueItemsDataTable()
    Dim mobj_DestTable_Users As New DsUsers.UsersDataTable()
    Dim mobj_DestTable_AffPro As New DsAffPro.AffProDataTable()
    Dim mobj_DestTable_Affiliation As New dsAffiliation1.AffiliationDataTable()
    Dim mobj_DestTable_ProfileCustomFields As New dsProfileCustomFields.ProfileCustomFieldsDataTable()
    ''' <summary>
    ''' Affiliation codes already added to mobj_DestTable_Affiliation, shared by AddAffPro and
    ''' MapAffPro so each code gets one affiliation row however many profiles use it.
    ''' </summary>
    Dim marl_Aff As New ArrayList()
    ''' <summary>
    ''' Filled by RunConversion from the "Member Type" settings, with lowercase member types: all
    ''' types not set to None, then the types per chosen conversion.
    ''' </summary>
    Dim mobj_ListStatusCodesToConvert As List(Of String) = New List(Of String)()
    Dim mobj_ListMemberStatusCodesToConvert As List(Of String) = New List(Of String)()
    Dim mobj_ListPropsectStatusCodesToConvert As List(Of String) = New List(Of String)()
    Dim mobj_ListOtherStatusCodesToConvert As List(Of String) = New List(Of String)()

    ''' <summary>
    ''' Sets the name, type and description shown for this conversion, and marks it as having
    ''' dynamic settings, which InitializeDynamicSettings supplies.
    ''' </summary>
    Public Sub New()
        With Me
            .Name = "Affiniscape Conversion"
            .ConversionType = ConversionTypeEnum.Affiniscape
            .Description = "To obtain the data needed to run this conversion have the client copy the entire FILE TO BE DETERMINED.  ***IMPORTANT NOTE*** blah blah blah will block access to the data from this application."
            .HasDynamicSettings = True
        End With
    End Sub

    '#INTERFACE
    Public Overridable Sub InitializeSettings() Implements IWC_Conversion.InitializeSettings
        AddMessage("Initializing Settings " & Me.DisplayName)
        Dim objSQLTCPSetting As WC_ConversionSetting
        Dim objSQLDBSetting As WC_ConversionSetting
        Dim objSQLUsernameSetting As WC_ConversionSetting
        Dim objSQLPasswordSetting As WC_ConversionSetting
        ' In admin mode the user gives a full source connection string; otherwise the user picks
        ' the folder that holds the export. That folder can only be chosen through the folder
        ' lookup, not typed in.
        If AdminMode Then

            Dim objSourceConnectionStringSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Affiniscape_Source_Connection_String)
            objSourceConnectionStringSetting.Description = "Please enter the connection string for your Affiniscape instance."
            objSourceConnectionStringSetting.DataType = GetType(String)
            objSourceConnectionStringSetting.Value = ""
            ConversionSettings.Add(objSourceConnectionStringSetting)
        Else
            Dim objSourceSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Affiniscape_Source_Directory)
            objSourceSetting.Description = "Please enter the directory containing the Affiniscape.txt file."
            objSourceSetting.DataType = GetType(String)
            objSourceSetting.ValueIsFolderLookUp = True
            objSourceSetting.ValueIsEditable = False
            objSourceSetting.Value = ""
            ConversionSettings.Add(objSourceSetting)
        End If

        ' The destination server defaults to the local machine name; catalog, username and
        ' password start empty and must be filled before InitializeConnectionStrings runs.
        objSQLTCPSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_ServerName)
        objSQLTCPSetting.Description = "Please enter the server name where your Belbenix Connect SQL Server database resides."
        objSQLTCPSetting.DataType = GetType(String)
        objSQLTCPSetting.Value = My.Computer.Name

        objSQLDBSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Catalog_Name)
        objSQLDBSetting.Description = "Please enter the catalog name of your Belbenix Connect SQL Server database."
        objSQLDBSetting.DataType = GetType(String)
        objSQLDBSetting.Value = ""

        objSQLUsernameSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Username)
        objSQLUsernameSetting.Description = "Please enter your Belbenix Connect SQL Server database username."
        objSQLUsernameSetting.DataType = GetType(String)
        objSQLUsernameSetting.Value = ""

        objSQLPasswordSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Password)
        objSQLPasswordSetting.Description = "Please enter your Belbenix Connect SQL Server database password."
        objSQLPasswordSetting.DataType = GetType(String)
        objSQLPasswordSetting.Value = ""

        ConversionSettings.Add(objSQLTCPSetting)
        ConversionSettings.Add(objSQLDBSetting)
        ConversionSettings.Add(objSQLUsernameSetting)
        ConversionSettings.Add(objSQLPasswordSetting)
    End Sub

    '#INTERFACE
    Public Overridable Sub InitializeConnectionStrings() Implements IWC_Conversion.InitializeConnectionStrings
        ' With the Jet text driver, Data Source is the folder, each text file in it acts as a
        ' table, and schema.ini in the same folder describes the columns. HDR=Yes takes column
        ' names from the first line, which is why the queries use names such as [member type].
        Me.SourceConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GetConversionSettingFromEnum(ConversionSettingEnum.Affiniscape_Source_Directory).Value.ToString & ";Extended Properties='text;HDR=Yes;FMT=Delimited'"
        ' Builds a SQL Server login string from the four destination settings; every one is read
        ' with .Value.ToString, so each must hold a value.
        Me.DestinationConnectionString = "Data Source=" & GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_ServerName).Value.ToString & _
                ";Initial Catalog=" & GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Catalog_Name).Value.ToString & _
                ";User ID=" & GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Username).Value.ToString & _
                ";Password=" & GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Password).Value.ToString
        mobj_SourceConnectionObject = New OleDbConnection(Me.SourceConnectionString)
        mobj_SourceDataAdapter = New OleDbDataAdapter
        mobj_SourceDataAdapter.SelectCommand = New OleDb.OleDbCommand
        mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
        ' Allows each source query up to 360 seconds.
        mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360

        mobj_DestinationConnectionObject = New System.Data.SqlClient.SqlConnection(Me.DestinationConnectionString)
        mobj_DestinationDataAdapter = New SqlClient.SqlDataAdapter
        mobj_DestinationDataAdapter.SelectCommand = New SqlClient.SqlCommand
        mobj_DestinationDataAdapter.SelectCommand.Connection = mobj_DestinationConnectionObject
        mobj_DestinationDataAdapter.SelectCommand.CommandTimeout = 360
        ' ConversionGateway performs every destination write in this class, so it must exist
        ' before AddRevenueItems or PopulateTargetDatabase runs.
        ConversionGateway = New Belbenix_Conversion(Me.DestinationConnectionString)
    End Sub

    '#INTERFACE
    Public Overridable Sub InitializeConversion() Implements IWC_Conversion.InitializeConversion
        Try
            AddMessage("Initializing Conversion " & Me.DisplayName)
            Dim strSourceDirectory As String = GetConversionSettingFromEnum(ConversionSettingEnum.Affiniscape_Source_Directory).Value.ToString
            ' A missing folder only produces a message box and does not stop the run;
            ' RunConversion does its own file check and skips the conversion when the files are
            ' absent.
            If Not IO.Directory.Exists(strSourceDirectory) Then
                MsgBox("Could not find the directory: " & strSourceDirectory, MsgBoxStyle.OkOnly, "Directory not Found")
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    '#INTERFACE
    Public Overridable Sub InitializeDynamicSettings() Implements IWC_Conversion.InitializeDynamicSettings
        ' The source query below needs SourceConnectionString, so the connection strings are built
        ' first.
        Me.InitializeConnectionStrings()
        Dim objMemberStatuses As New DataTable
        Dim objSourceDataAdapter As OleDbDataAdapter = Me.GetSourceDataAdapter()
        ' Lists the distinct member types found on Company rows only, in sorted order; each one
        ' becomes a setting the user answers before the run.
        objSourceDataAdapter.SelectCommand.CommandText = "select distinct [member type] from affiniscape.txt where [Company or Individual] = 'Company' order by [member type]"
        objSourceDataAdapter.Fill(objMemberStatuses)
        Dim lngCount As Long = objMemberStatuses.Rows.Count
        objSourceDataAdapter.Dispose()
        Dim objRow As DataRow
        For Each objRow In objMemberStatuses.Rows
            ' The setting name is "Member Type " followed by the trimmed type, for example "Member
            ' Type Gold"; RunConversion relies on this exact prefix to find the setting and
            ' recover the type.
            Dim objSetting = New WC_ConversionSetting("Member Type " & objRow("member type").ToString.Trim, False, _
                                                       "    How would you like to convert member type " & objRow("member type").ToString & "?")
            objSetting.DynamicSetting = True
            objSetting.DataType = GetType(System.String)
            ' The default is "None", so a type is left out of every status list unless the user
            ' picks another entry.
            objSetting.Value = "None"
            Dim objValuesPicklist = New WC_ObservableCollection(Of WC_NameValue)
            objValuesPicklist.Add(New WC_NameValue("As a Member", "Member"))
            objValuesPicklist.Add(New WC_NameValue("As a Prospect", "Prospect"))
            objValuesPicklist.Add(New WC_NameValue("As Neither a Prospect Nor a Member", "Other"))
            objValuesPicklist.Add(New WC_NameValue("Do Not Convert", "None"))
            objSetting.ValuesPicklist = objValuesPicklist
            ConversionSettings.Add(objSetting)
        Next
        DynamicSettingsLoaded = True
    End Sub

    '#INTERFACE
    Public Overridable Sub RunConversion() Implements IWC_Conversion.RunConversion
        Try
            AddMessage("Running Conversion " & Me.DisplayName)
            Dim strSourceDirectory As String = GetConversionSettingFromEnum(ConversionSettingEnum.Affiniscape_Source_Directory).Value.ToString
            ' Both the export file and schema.ini must be present; otherwise no data is read and
            ' only the completion message is logged.
            If IO.File.Exists(strSourceDirectory & "\affiniscape.txt") And IO.File.Exists(strSourceDirectory & "\schema.ini") Then
                For Each objSetting In ConversionSettings
                    If objSetting.Name.ToLower.StartsWith("member type") Then

                        ' Strips the "Member Type" prefix and lowercases the rest, for example
                        ' "Member Type Gold" gives "gold"; MapProfileDataRow compares lowercased
                        ' CustStatus against these lists.
                        Dim strType As String = objSetting.Name.Replace("Member Type", "").Trim.ToLower
                        ' Any answer except None puts the type in the general list; the three
                        ' Selects below also place it in the list for its chosen category. For
                        ' example, Prospect adds "gold" to both the general and the prospect
                        ' lists.
                        Select Case objSetting.Value.tolower.trim
                            Case "none"
                            Case Else
                                mobj_ListStatusCodesToConvert.Add(strType)
                        End Select
                        Select Case objSetting.Value.tolower.trim
                            Case "member"
                                mobj_ListMemberStatusCodesToConvert.Add(strType)
                        End Select
                        Select Case objSetting.Value.tolower.trim
                            Case "prospect"
                                mobj_ListPropsectStatusCodesToConvert.Add(strType)
                        End Select
                        Select Case objSetting.Value.tolower.trim
                            Case "other"
                                mobj_ListOtherStatusCodesToConvert.Add(strType)
                        End Select
                    End If
                Next

                ' Must run before AddProfiles: individuals get IDs counting up from this maximum.
                ' For example, a maximum of 500 makes the first individual 501.
                mint_INDProfileAutoNumber = GetMaxId()
                ' Writes the single "Membership Dues" revenue item at once, before the billing
                ' rows that refer to it by name and number 1 are built.
                AddRevenueItems()
                AddProfiles()
                PopulateTargetDatabase()
            End If
            AddMessage("Conversion Completed:  " & System.DateTime.Now.ToString.Trim)
        Catch ex As Exception
            AddErrorMessage("Error Captured:  " & ex.ToString & " " & System.DateTime.Now.ToString.Trim, 0, 0, System.DateTime.Now(), 0)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the in-memory tables in a fixed order, profiles before the tables that carry their
    ''' ProfileID. Existing AffPro records are cleared first through the gateway.
    ''' </summary>
    Public Overridable Sub PopulateTargetDatabase()

        'Populate the target Tables
        ConversionGateway.ClearAllAffProRecords(Nothing)
        ConversionGateway.PopulateProfileTable(mobj_DestTable_Profile, True, True, Nothing)
        ConversionGateway.PopulateProfileRelations(mobj_DestTable_ProfileRelations, True, False, Nothing)
        ConversionGateway.PopulateProfileNotesTable(mobj_DestTable_ProfileNotes, True, False, Nothing)
        ConversionGateway.PopulateAffProTable(mobj_DestTable_AffPro, False, False, Nothing)
        ConversionGateway.PopulateProfileAddressTable(mobj_DestTable_ProfileAddress, False, False, Nothing)
        ConversionGateway.PopulateMemberTable(mobj_DestTable_Member, True, False, Nothing)
        ConversionGateway.PopulateMemberActivityTable(mobj_DestTable_MemberActivity, True, False, Nothing)
        ConversionGateway.PopulateBillingTable(mobj_DestTable_Billing, True, False, Nothing)
        ConversionGateway.PopulateAffiliationTable(mobj_DestTable_Affiliation, True, False, Nothing)
        ConversionGateway.PopulateProfileCustomFieldsTable(mobj_DestTable_ProfileCustomFields, True, False, Nothing)
    End Sub

    Public Overridable Sub AddProfiles()
        'get the source data
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from affiniscape.txt order by [association name], associationmemberid"
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_Profile)

        Dim lngCount As Long = mobj_SourceTable_Profile.Rows.Count

        ' loop through all records in source records add add to DestTable Rows if in member status list
        For Each objRow As DataRow In mobj_SourceTable_Profile.Rows
            ' A row with an association name may produce two profiles: the organization, if the
            ' name has not been seen, and an individual, if a first or last name is present.
            If ConversionGateway.IFNull(objRow("association name"), "").ToString.Trim <> "" Then
                ' Names are compared uppercased and trimmed, so "Acme " and "ACME" count as one
                ' organization.
                If Not marl_ORG.Contains(objRow("association name").ToString.Trim.ToUpper) = True Then
                    marl_ORG.Add(objRow("association name").ToString.Trim.ToUpper)
                    ' The organization takes the source ID of the first row seen for its name, and
                    ' mbol_MainContact is set so the first individual linked to it is marked as
                    ' main contact.
                    mint_ORGProfileID = objRow("associationmemberid")
                    mbol_MainContact = True
                    Dim objProfileRow As dsProfile.ProfileRow = mobj_DestTable_Profile.NewProfileRow()
                    objProfileRow = MapProfileDataRow(objRow, objProfileRow, True)
                    mobj_DestTable_Profile.Rows.Add(objProfileRow)
                End If
                If ConversionGateway.IFNull(objRow("first name"), "").ToString.Trim <> "" Or ConversionGateway.IFNull(objRow("last name"), "").ToString.Trim <> "" Then
                    ' The counter is increased before mapping because MapProfileDataRow reads it
                    ' as the new individual's ProfileId.
                    Me.mint_INDProfileAutoNumber += 1
                    Dim objProfileRow As dsProfile.ProfileRow = mobj_DestTable_Profile.NewProfileRow()
                    objProfileRow = MapProfileDataRow(objRow, objProfileRow, False)
                    mobj_DestTable_Profile.Rows.Add(objProfileRow)
                End If
            Else
                ' Rows without an association name yield only an individual profile, with no
                ' employer relation, and only when a first or last name exists.
                If ConversionGateway.IFNull(objRow("first name"), "").ToString.Trim <> "" Or ConversionGateway.IFNull(objRow("last name"), "").ToString.Trim <> "" Then
                    Me.mint_INDProfileAutoNumber += 1
                    Dim objProfileRow As dsProfile.ProfileRow = mobj_DestTable_Profile.NewProfileRow()
                    objProfileRow = MapProfileDataRow(objRow, objProfileRow, False)
                    mobj_DestTable_Profile.Rows.Add(objProfileRow)
                End If
            End If
        Next 'end looping through all source rows
    End Sub

    ''' <summary>
    ''' Fills DestRow from one source row as either an organization or an individual, and adds the
    ''' related rows to the class's member, activity, billing, affiliation and relation tables as it
    ''' goes. OrgInd is set first because the rest of the method branches on it.
    ''' </summary>
    Public Overridable Function MapProfileDataRow(ByVal SourceRow As DataRow, ByVal DestRow As dsProfile.ProfileRow, ByVal blnOrganization As Boolean) As dsProfile.ProfileRow
        Try

            DestRow.OrgInd = blnOrganization
            DestRow.CustStatus = SourceRow("member type").ToString.Trim

            If DestRow.OrgInd = True Then
                ' Member and Prospect flags are set only on organizations, and only when the
                ' lowercased member type is in the list the user chose for it.
                If mobj_ListMemberStatusCodesToConvert.Contains(DestRow.CustStatus.ToLower) Then
                    DestRow.Member = True
                End If
                If mobj_ListPropsectStatusCodesToConvert.Contains(DestRow.CustStatus.ToLower) Then
                    DestRow.Prospect = True
                End If

                DestRow.ProfileId = SourceRow("associationmemberid")
                DestRow.OrgName = SourceRow("association name").ToString.Trim
                DestRow.ReportName = DestRow.OrgName
                DestRow.ASF = DestRow.OrgName
                DestRow.UserName = "" 'No UserName field in Affiniscape data
                DestRow.Password = "" 'No Password field in Affiniscape data

                ' An organization whose active/inactive value starts with "I" and whose expiration
                ' date is valid gets a "Drop" activity (type 3) dated on that expiration date.
                If SourceRow("active inactive").ToString.Trim.ToUpper.StartsWith("I") And ConversionGateway.IsValidDate(SourceRow("expiration date")) Then
                    AddMemberActivity(DestRow.ProfileId, "Drop", SourceRow("expiration date"), 3, "")
                End If
                ' Every organization gets one billing row, whatever its status.
                AddBilling(DestRow.ProfileId)
                'org specific tables
                If DestRow.Member Then AddMember(DestRow.ProfileId, CDate("1/1/1900"))

                If ConversionGateway.IFNull(SourceRow("total staff"), "").ToString.Trim <> "" Then
                    ' Staff counts become affiliation codes, for example "25" becomes the code "25
                    ' Total Staff" with type 0.
                    MapAffPro(DestRow.ProfileId, SourceRow("total staff").ToString.Trim & " Total Staff", 0)
                End If
            Else
                'ind specific data
                DestRow.ProfileId = mint_INDProfileAutoNumber
                DestRow.UserName = SourceRow("username").ToString.Trim
                DestRow.FirstName = ConversionGateway.IFNull(SourceRow("first name"), "").ToString.Trim
                DestRow.LastName = ConversionGateway.IFNull(SourceRow("last name"), "").ToString.Trim
                DestRow.Mi = ConversionGateway.IFNull(SourceRow("middle name"), "").ToString.Trim
                ' Prefix and suffix are cut to the destination column's MaxLength before trimming,
                ' so a long source value loses its end.
                DestRow.Prefix = Left(ConversionGateway.IFNull(SourceRow("prefix"), ""), mobj_DestTable_Profile.PrefixColumn.MaxLength).ToString.Trim
                DestRow.Suffix = Left(ConversionGateway.IFNull(SourceRow("suffix"), ""), mobj_DestTable_Profile.SuffixColumn.MaxLength).ToString.Trim
                ' For example, prefix "Dr", first "Jane", last "Doe" gives "Dr Jane Doe"; with no
                ' prefix it is "Jane Doe". The outer Trim removes the space left when first or
                ' last name is blank.
                DestRow.ReportName = (IIf(DestRow.Prefix <> "", DestRow.Prefix & " ", "") & DestRow.FirstName & " " & DestRow.LastName).ToString.Trim
                DestRow.ASF = DestRow.LastName & ", " & DestRow.FirstName
            End If

            DestRow.WorkPhone = ConversionGateway.IFNull(SourceRow("phone"), "")
            ' The source toll free number is stored in HomePhone; phone and fax are copied without
            ' trimming.
            DestRow.HomePhone = ConversionGateway.IFNull(SourceRow("toll free"), "")
            DestRow.Ext = "" 'no extention field in Affiniscape data
            DestRow.Fax = ConversionGateway.IFNull(SourceRow("fax"), "")
            DestRow.Address1 = ConversionGateway.IFNull(SourceRow("address"), "").ToString.Trim
            DestRow.Address2 = ConversionGateway.IFNull(SourceRow("address 2"), "").ToString.Trim
            DestRow.City = ConversionGateway.IFNull(SourceRow("city"), "").ToString.Trim
            DestRow.State = ConversionGateway.IFNull(SourceRow("state/province"), "").ToString.Trim
            DestRow.Country = ConversionGateway.IFNull(SourceRow("country"), "").ToString.Trim
            DestRow.County = ""

            ' Splits at the first hyphen only when the value contains one and is longer than 9
            ' characters. For example, "12345-6789" gives Zip "12345" and ZipExt "6789". A shorter
            ' value such as "12345-" stays whole in Zip with an empty ZipExt.
            If SourceRow("zip or postal code").ToString.Trim.Contains("-") And Len(SourceRow("zip or postal code").ToString.Trim) > 9 Then
                DestRow.Zip = SourceRow("zip or postal code").ToString.Trim.Substring(0, SourceRow("zip or postal code").ToString.Trim.IndexOf("-"))
                DestRow.ZipExt = SourceRow("zip or postal code").ToString.Trim.Substring(SourceRow("zip or postal code").ToString.Trim.IndexOf("-") + 1, Len(SourceRow("zip or postal code").ToString.Trim) - SourceRow("zip or postal code").ToString.Trim.IndexOf("-") - 1)
            Else
                DestRow.Zip = SourceRow("zip or postal code").ToString.Trim
                DestRow.ZipExt = ""
            End If

            DestRow.Email = ConversionGateway.IFNull(SourceRow("e-mail"), "").ToString.Trim

            ' The web address is trimmed, then cut to the destination column's MaxLength.
            DestRow.Website = Left(ConversionGateway.IFNull(SourceRow("web address"), "").ToString.Trim, mobj_DestTable_Profile.WebsiteColumn.MaxLength)
            DestRow.PhoneDefault = "Work"
            DestRow.DateCreated = DateTime.Now()
            DestRow.DateChanged = DateTime.Now()

            ' Individuals who belong to an association are linked to the current organization by
            ' two mirror-image relation rows, one seen from each side.
            If DestRow.OrgInd = False Then
                If ConversionGateway.IFNull(SourceRow("association name"), "").ToString.Trim <> "" Then
                    Dim objEmployerRow As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
                    Dim objEmployeeRow As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow()

                    ' The employer row goes from the organization (ProfileID) to the individual
                    ' (RelProfileID), with type 1 "Employer" and inverse type 2 "Employee".
                    objEmployerRow.ProfileID = mint_ORGProfileID
                    objEmployerRow.RelProfileID = DestRow.ProfileId
                    objEmployerRow.RelationTypeID = 1
                    objEmployerRow.RelationType = "Employer"
                    objEmployerRow.InvRelationTypeID = 2
                    objEmployerRow.InvRelationType = "Employee"
                    objEmployerRow.Title = DestRow.Title
                    objEmployerRow.DateChanged = DateTime.Now
                    objEmployerRow.DateCreated = DateTime.Now
                    ' Takes the current main-contact flag and clears it at once, so only the first
                    ' individual after each new organization gets True.
                    objEmployerRow.MainContact = mbol_MainContact
                    mbol_MainContact = False
                    objEmployerRow.ReceivesCommunication = True
                    mobj_DestTable_ProfileRelations.Rows.Add(objEmployerRow)

                    ' The employee row swaps both profile IDs and both relation types of the
                    ' employer row, giving individual to organization with type 2 "Employee" and
                    ' inverse 1 "Employer".
                    objEmployeeRow.ProfileID = objEmployerRow.RelProfileID
                    objEmployeeRow.RelProfileID = objEmployerRow.ProfileID
                    objEmployeeRow.RelationTypeID = objEmployerRow.InvRelationTypeID
                    objEmployeeRow.InvRelationTypeID = objEmployerRow.RelationTypeID
                    objEmployeeRow.RelationType = objEmployerRow.InvRelationType
                    objEmployeeRow.InvRelationType = objEmployerRow.RelationType
                    objEmployeeRow.DateChanged = DateTime.Now
                    objEmployeeRow.DateCreated = DateTime.Now
                    mobj_DestTable_ProfileRelations.Rows.Add(objEmployeeRow)
                End If
            End If
            Return DestRow
        Catch ex As Exception
            ' Rethrows as a plain Exception whose message is the full text of the innermost
            ' exception; RunConversion catches it and logs it.
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Adds one Member row for the profile. MapProfileDataRow calls it for member organizations
    ''' only.
    ''' </summary>
    Public Overridable Sub AddMember(ByVal intProfileID As Integer, ByVal dteMemberSince As Date)
        Try
            'Add Member record
            Dim objMemberRow As dsMember.MemberRow = mobj_DestTable_Member.NewMemberRow
            objMemberRow.ProfileID = intProfileID
            objMemberRow.MemberSince = dteMemberSince
            objMemberRow.DateCreated = System.DateTime.Now()
            objMemberRow.DateChanged = System.DateTime.Now()
            mobj_DestTable_Member.Rows.Add(objMemberRow)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Ensures the "Member" and "All" affiliations exist, adds the given code as an affiliation if
    ''' it is new, and then always adds the AffPro row linking the profile to the code.
    ''' </summary>
    Public Overridable Sub AddAffPro(ByVal intProfileID As Integer, ByVal strAFFCODE As String, ByVal intAffCodeTypeID As Integer)
        Try
            'Add the Member Override record
            Dim objAffiliationRow As dsAffiliation1.AffiliationRow
            If marl_Aff.Contains("Member") = False Then
                objAffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
                objAffiliationRow.AffCode = "Member"
                objAffiliationRow.Descr = "Member Profiles"
                objAffiliationRow.AffCodeTypeID = 0
                mobj_DestTable_Affiliation.Rows.Add(objAffiliationRow)
                marl_Aff.Add("Member")
            End If
            If marl_Aff.Contains("All") = False Then
                objAffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
                objAffiliationRow.AffCode = "All"
                objAffiliationRow.Descr = "All Profiles"
                objAffiliationRow.AffCodeTypeID = 0
                mobj_DestTable_Affiliation.Rows.Add(objAffiliationRow)
                marl_Aff.Add("All")
            End If


            ' Custom codes are checked and stored uppercased, so codes that differ only in case
            ' share one affiliation row, whose AffCode keeps the spelling of its first use.
            If marl_Aff.Contains(strAFFCODE.ToUpper) = False Then
                objAffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
                objAffiliationRow.AffCode = strAFFCODE
                objAffiliationRow.Descr = strAFFCODE
                objAffiliationRow.AffCodeTypeID = intAffCodeTypeID
                mobj_DestTable_Affiliation.Rows.Add(objAffiliationRow)
                marl_Aff.Add(strAFFCODE.ToUpper)
            End If

            Dim objAffProRow As DsAffPro.AffProRow = mobj_DestTable_AffPro.NewAffProRow
            objAffProRow.AffCode = strAFFCODE
            objAffProRow.ProfileID = intProfileID
            mobj_DestTable_AffPro.Rows.Add(objAffProRow)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    Public Overridable Sub AddListingCategory()
        'get the source data
        mobj_SourceDataAdapter.SelectCommand.CommandText = ""
        mobj_SourceDataAdapter.Fill(mobj_SourceTable_ListingCategory)

        'loop through all records in source records add add to DestTable Rows if in member status list
        For Each objRow As DataRow In mobj_SourceTable_ListingCategory.Rows
            If objRow("name").ToString.Trim <> "" Then
                Dim objListingCategoryRow As dsListingCategory.ListingCategoryRow = mobj_DestTable_ListingCategory.NewListingCategoryRow
                objListingCategoryRow.CategoryID = objRow("catgid")
                objListingCategoryRow.Category = objRow("name").ToString.Trim
                objListingCategoryRow.DateCreated = DateTime.Now
                objListingCategoryRow.DateChanged = DateTime.Now
                objListingCategoryRow.ChangedBy = "wc conversion"
                mobj_DestTable_ListingCategory.Rows.Add(objListingCategoryRow)
            End If
        Next 'end looping through all source rows

        'Populate the Listing Category table
        ConversionGateway.PopulateListingCategoryTable(mobj_DestTable_ListingCategory, True, True, True, Nothing)

    End Sub

    Public Overridable Sub AddListing()

        Try
            'get the source data
            mobj_SourceDataAdapter.SelectCommand.CommandText = ""
            mobj_SourceDataAdapter.Fill(mobj_SourceTable_Listing)

            Dim intCount As Integer = mobj_SourceTable_Listing.Rows.Count
            'loop through all records in source records add add to DestTable Rows
            For Each objRow As DataRow In mobj_SourceTable_Listing.Rows
                Dim objListingRow As dsListing.ListingRow = mobj_DestTable_Listing.NewListingRow
                ' Only rows whose member ID is a positive number become listings. Each one is set
                ' as an active, primary web and print listing that does not expire.
                If Val(objRow("memid").ToString.Trim) > 0 Then
                    objListingRow.ProfileID = objRow("memid")
                    objListingRow.CategoryID = objRow("catgid")
                    objListingRow.Descr = objRow("fulldescription").ToString.Trim
                    objListingRow.Expires = False
                    objListingRow.WebListing = True
                    objListingRow.PrintListing = True
                    objListingRow.Active = True
                    objListingRow.ListingPrefix = "ZZ"
                    objListingRow.DefaultAppearance = True
                    objListingRow.OverrideProfileSettings = False
                    objListingRow.OverrideSystemPreferences = False
                    objListingRow.DateCreated = DateTime.Now
                    objListingRow.DateChanged = DateTime.Now
                    objListingRow.ChangedBy = "wc conversion"
                    objListingRow.PrimaryListing = True
                    mobj_DestTable_Listing.Rows.Add(objListingRow)
                End If
            Next 'end looping through all source rows

            'Populate the Listing table
            ConversionGateway.PopulateListingTable(mobj_DestTable_Listing, True, False, Nothing)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Adds one yearly dues line per profile. It is anchored on January 1 of the current year and
    ''' refers to revenue item 1, "Membership Dues", which AddRevenueItems creates.
    ''' </summary>
    Public Overridable Sub AddBilling(ByVal intProfileID As Integer)
        Try
            Dim dt As DataTable = New DataTable

            Dim objBillingRow As dsBilling.BillingRow = mobj_DestTable_Billing.NewBillingRow
            objBillingRow.ProfileID = intProfileID
            objBillingRow.AnchorMonth = 1
            objBillingRow.AnchorDay = 1
            objBillingRow.StartingYear = System.DateTime.Now.Year
            objBillingRow.RevenueItem = "Membership Dues"
            objBillingRow.ItemNum = 1
            objBillingRow.Quantity = 1
            ' The amounts chain from YearlyAmount to AmountPerCycle to UnitPrice, so every billing
            ' row carries 0.
            objBillingRow.YearlyAmount = 0
            objBillingRow.AmountPerCycle = objBillingRow.YearlyAmount
            objBillingRow.Inactive = False
            objBillingRow.BillingCycle = "Every 12 Months"
            objBillingRow.UnitPrice = objBillingRow.AmountPerCycle

            objBillingRow.DateCreated = DateTime.Now
            objBillingRow.DateChanged = DateTime.Now
            objBillingRow.ChangedBy = "wc conversion"
            mobj_DestTable_Billing.Rows.Add(objBillingRow)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one activity row. MapProfileDataRow uses it with type "Drop" and ID 3 for inactive
    ''' organizations.
    ''' </summary>
    Public Overridable Sub AddMemberActivity(ByVal intProfileID As Integer, ByVal strType As String, ByVal dteActivityDate As Date, ByVal intActivityTypeID As Integer, Optional ByVal strDesc As String = "")
        'add an activity record for join/renew/drop dates
        Dim objActivityRow As dsMemberActivity.MemberActivityRow = mobj_DestTable_MemberActivity.NewMemberActivityRow
        objActivityRow.ProfileID = intProfileID
        objActivityRow.ActivityTypeID = intActivityTypeID
        objActivityRow.ActivityType = strType
        objActivityRow.ActivityDate = dteActivityDate
        objActivityRow.Descr = strDesc
        objActivityRow.DateChanged = DateTime.Now
        objActivityRow.DateCreated = DateTime.Now
        objActivityRow.ChangedBy = "wc conversion"
        mobj_DestTable_MemberActivity.Rows.Add(objActivityRow)
    End Sub

    ''' <summary>
    ''' Formats a 10-character value only, for example "5551234567" becomes "(555) 123-4567"; any
    ''' other length is returned unchanged.
    ''' </summary>
    Private Function FormatPhone(ByVal strPhone) As String
        If strPhone.Length = 10 Then
            strPhone = "(" & Left(strPhone, 3) & ") " & Mid(strPhone, 4, 3) & "-" & Mid(strPhone, 7, 4)
        End If
        Return strPhone
    End Function

    ''' <summary>
    ''' Creates the single dues revenue item and writes it through the gateway right away. It must
    ''' run before PopulateTargetDatabase writes the billing rows that name it.
    ''' </summary>
    Public Overridable Sub AddRevenueItems()
        Dim objRevenueItemRow As DsRevenueItems.RevenueItemsRow = mobj_DestTable_RevenueItem.NewRevenueItemsRow
        objRevenueItemRow.ItemNum = 1
        objRevenueItemRow.ItemName = "Membership Dues"
        objRevenueItemRow.Descr = objRevenueItemRow.ItemName
        objRevenueItemRow.DuesType = True
        objRevenueItemRow.UnitPrice = 0
        objRevenueItemRow.CreditAccount = ""
        objRevenueItemRow.Inactive = False
        objRevenueItemRow.DateCreated = DateTime.Now
        objRevenueItemRow.DateChanged = DateTime.Now
        mobj_DestTable_RevenueItem.Rows.Add(objRevenueItemRow)
        ConversionGateway.PopulateRevenueItemsTable(mobj_DestTable_RevenueItem, True, True, Nothing)
    End Sub

    ''' <summary>
    ''' Adds one custom field value row for the given profile and field ID.
    ''' </summary>
    Public Overridable Sub AddProfileCustomFields(ByVal intProfileID As Integer, ByVal strFieldValue As String, ByVal intFieldID As Integer)
        Try
            'Add the Profile Custom Fields record
            Dim objProfileCustomFieldsRow As dsProfileCustomFields.ProfileCustomFieldsRow = mobj_DestTable_ProfileCustomFields.NewProfileCustomFieldsRow
            objProfileCustomFieldsRow.CustomFieldID = intFieldID
            objProfileCustomFieldsRow.ProfileID = intProfileID
            objProfileCustomFieldsRow.FieldValue = strFieldValue
            mobj_DestTable_ProfileCustomFields.Rows.Add(objProfileCustomFieldsRow)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Adds an address row of the given type. Only "MAILING" (checked case-insensitively, ID 2)
    ''' fills the address fields; other types get only the common fields set after the Select.
    ''' </summary>
    Public Overridable Sub MapAddress(ByVal Source_AddrRow As DataRow, ByVal strAddressType As String, ByVal intProfileID As Integer)
        Dim dt As DataTable = New DataTable
        Dim objAddrRow As dsProfileAddress.ProfileAddressRow = mobj_DestTable_ProfileAddress.NewProfileAddressRow
        objAddrRow.ProfileID = intProfileID
        objAddrRow.AddressType = strAddressType

        Select Case strAddressType.ToUpper
            Case "MAILING"
                objAddrRow.AddressTypeID = 2
                objAddrRow.Address1 = Source_AddrRow("mailaddr1").ToString.Trim
                objAddrRow.Address2 = Source_AddrRow("mailaddr2").ToString.Trim
                objAddrRow.City = Source_AddrRow("mailcity").ToString.Trim
                objAddrRow.State = Source_AddrRow("mailstate").ToString.Trim
                objAddrRow.Country = Source_AddrRow("mailcountry").ToString.Trim
                objAddrRow.County = ""
                ' The first five characters become Zip and any remainder becomes ZipExt. For
                ' example, "123456789" gives "12345" and "6789"; a value shorter than five
                ' characters leaves both empty.
                If Len(Source_AddrRow("mailpostalcode").ToString.Trim) >= 5 Then
                    objAddrRow.Zip = Source_AddrRow("mailpostalcode").ToString.Trim.Substring(0, 5)
                    If Len(Source_AddrRow("mailpostalcode").ToString.Trim) > 5 Then
                        objAddrRow.ZipExt = Source_AddrRow("mailpostalcode").ToString.Trim.Substring(5)
                    Else
                        objAddrRow.ZipExt = ""
                    End If
                Else
                    objAddrRow.Zip = ""
                    objAddrRow.ZipExt = ""
                End If

        End Select
        objAddrRow.ProfileDefault = False
        objAddrRow.Descr = ""
        ' Start and end dates are set to 1/1/1900 for every address row.
        objAddrRow.EndDate = CDate("1/1/1900")
        objAddrRow.StartDate = CDate("1/1/1900")
        objAddrRow.DateChanged = System.DateTime.Now()
        objAddrRow.DateCreated = System.DateTime.Now()

        mobj_DestTable_ProfileAddress.Rows.Add(objAddrRow)

    End Sub

    ''' <summary>
    ''' Adds two application users, numbered 1 and 2 and both tied to ProfileId 0, and writes them
    ''' through the gateway at once.
    ''' </summary>
    Public Overridable Sub AddUsers()
        Dim lngUserNum As Integer = 1
        Dim objUsersRow As DsUsers.UsersRow = mobj_DestTable_Users.NewUsersRow
        objUsersRow.ProfileId = 0
        objUsersRow.UserNum = lngUserNum
        objUsersRow.UserName = "wlcadmin"
        objUsersRow.FullName = "Belbenix Support Account"
        objUsersRow.Pass = "<SUPPORT_ACCOUNT_PASSWORD>"
        objUsersRow.DateCreated = DateTime.Now
        objUsersRow.DateChanged = DateTime.Now
        mobj_DestTable_Users.Rows.Add(objUsersRow)

        lngUserNum = lngUserNum + 1
        objUsersRow = mobj_DestTable_Users.NewUsersRow
        objUsersRow.ProfileId = 0
        objUsersRow.UserNum = lngUserNum
        objUsersRow.UserName = "admin"
        objUsersRow.FullName = "Administrator **INACTIVATE THIS ACCOUNT**"
        objUsersRow.Pass = "admin"
        objUsersRow.DateCreated = DateTime.Now
        objUsersRow.DateChanged = DateTime.Now
        mobj_DestTable_Users.Rows.Add(objUsersRow)

        'add the rows to the destination table
        ConversionGateway.PopulateUsersTable(mobj_DestTable_Users, True, False, Nothing)

    End Sub

    ''' <summary>
    ''' Returns an adapter on its own new connection built from SourceConnectionString, separate
    ''' from mobj_SourceConnectionObject; the caller must dispose it.
    ''' </summary>
    Public Overridable Function GetSourceDataAdapter() As OleDbDataAdapter

        Dim objSourceDataAdapter As New OleDbDataAdapter() With {
            .SelectCommand = New OleDbCommand() With {
                .Connection = New OleDbConnection(Me.SourceConnectionString),
                .CommandTimeout = 360
            }
        }
        Return objSourceDataAdapter

    End Function

    Public Overridable Function GetMaxId() As Integer
        Dim objSourceDataAdapter As OleDbDataAdapter = Me.GetSourceDataAdapter()
        ' ExecuteScalar needs an open connection, unlike Fill, which opens and closes a closed
        ' connection itself, so the connection is opened and closed explicitly here.
        If objSourceDataAdapter.SelectCommand.Connection.State <> ConnectionState.Open Then
            objSourceDataAdapter.SelectCommand.Connection.Open()
        End If
        ' The highest source member ID seeds the individual ID counter, so organization IDs, which
        ' come from this column, and individual IDs do not overlap.
        objSourceDataAdapter.SelectCommand.CommandText = "select max(AssociationMemberID) from affiniscape.txt"
        Dim lngMaxID As Integer = objSourceDataAdapter.SelectCommand.ExecuteScalar()
        If objSourceDataAdapter.SelectCommand.Connection.State <> ConnectionState.Closed Then
            objSourceDataAdapter.SelectCommand.Connection.Close()
        End If
        objSourceDataAdapter.Dispose()
        Return lngMaxID
    End Function

    ''' <summary>
    ''' Works like AddAffPro, except that the "Member" and "All" rows created here leave
    ''' AffCodeTypeID at its default. MapProfileDataRow uses it for staff-count codes; it shares
    ''' marl_Aff, so a code is added only once whichever method sees it first.
    ''' </summary>
    Public Overridable Sub MapAffPro(ByVal intProfileID As Integer, ByVal strAffCode As String, ByVal intAffCodeTypeID As Integer)
        'creates an affiliation record if the affiliation does not exist
        'checks to see if member override needs to be toggled
        Try
            Dim objAffiliationRow As dsAffiliation1.AffiliationRow

            If marl_Aff.Contains("Member") = False Then
                objAffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
                objAffiliationRow.AffCode = "Member"
                objAffiliationRow.Descr = "Member Profiles"
                mobj_DestTable_Affiliation.Rows.Add(objAffiliationRow)
                marl_Aff.Add("Member")
            End If
            If marl_Aff.Contains("All") = False Then
                objAffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
                objAffiliationRow.AffCode = "All"
                objAffiliationRow.Descr = "All Profiles"
                mobj_DestTable_Affiliation.Rows.Add(objAffiliationRow)
                marl_Aff.Add("All")
            End If

            If marl_Aff.Contains(strAffCode.ToUpper) = False Then
                objAffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
                objAffiliationRow.AffCode = strAffCode
                objAffiliationRow.Descr = strAffCode
                objAffiliationRow.AffCodeTypeID = intAffCodeTypeID
                mobj_DestTable_Affiliation.Rows.Add(objAffiliationRow)
                marl_Aff.Add(strAffCode.ToUpper)
            End If

            ' A link row is added on every call, even when the affiliation already existed.
            Dim objAffProRow As DsAffPro.AffProRow = mobj_DestTable_AffPro.NewAffProRow
            objAffProRow.AffCode = strAffCode
            objAffProRow.ProfileID = intProfileID
            mobj_DestTable_AffPro.Rows.Add(objAffProRow)

        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

End Class
