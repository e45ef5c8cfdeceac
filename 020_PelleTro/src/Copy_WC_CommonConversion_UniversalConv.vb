' Imports a flat file, either an Excel xlsx workbook or CSV, described by an XML map into a
' DataSet, reshapes and validates its tables in memory, and writes the result to a SQL Server
' database. InitializeSettings registers the user-editable settings. InitializeConversion copies
' them into the connection string and path fields, and must run before RunConversion, which reads
' those fields. RunConversion loads the data through the DTS object, then ProcessData runs a fixed
' sequence of table fix-ups, most of them only when their tables exist, and ValidateData can clear
' the shared validity flag that gates the database write. Member activity handling also queries,
' and may insert into, the destination database's MemberActivityType table, and caches the
' resulting IDs in instance fields so each lookup runs once per instance.
Option Explicit On

Imports System.Data.SqlClient
Imports BraraLin
Imports WelviNo
Imports BelreNo

''' <summary>
''' One instance holds the settings, file paths, validity flag and cached activity type IDs for a
''' conversion, so its methods share state through fields rather than parameters.
''' </summary>
Public Class Copy_WC_CommonConversion_UniversalConv
    Inherits WC_ConversionBase
    Implements IWC_Conversion

    ''' <summary>
    ''' Filled, trimmed, from the Source_Data_File and Data_Mapping_File settings by
    ''' InitializeConversion; RunConversion and GenerateDocumentation read them but never set them.
    ''' </summary>
    Private mstr_SourceDataFilePath As String = ""
    Private mstr_DataMapFilePath As String = ""
    ''' <summary>
    ''' Starts True and is set to False only by ValidateCustomFields; RunConversion calls ToDatabase
    ''' only while it is still True.
    ''' </summary>
    Private mbol_IsValid As Boolean = True
    ''' <summary>
    ''' Replaced with a fresh instance at the start of each RunConversion, with its schema path
    ''' copied from the XSD_Schema_File setting before any import call.
    ''' </summary>
    Private mobj_DTS As New PrisaLin.DTS

    ''' <summary>
    ''' Each flag records that AddMemberType has already resolved the matching activity type ID
    ''' against the destination database, so later profiles reuse the cached ID instead of querying
    ''' again.
    ''' </summary>
    Private mbol_AddedRejoinedActivityType As Boolean = False
    Private mbol_AddedReDroppedActivityType As Boolean = False
    Private mbol_AddedJoinedActivityType As Boolean = False
    Private mbol_AddedDroppedActivityType As Boolean = False
    ''' <summary>
    ''' Activity type IDs stamped on generated MemberActivity rows. Joined and Dropped start at 26
    ''' and 27 and Rejoined and Redropped at -1; these values stay in use whenever AddMemberType
    ''' does not replace them.
    ''' </summary>
    Private mint_RejoinedActivityTypeID As Integer = -1
    Private mint_RedroppedActivityTypeID As Integer = -1
    Private mint_JoinedActivityTypeID As Integer = 26
    Private mint_DroppedActivityTypeID As Integer = 27

    ''' <summary>
    ''' Each member's name, taken through System.Enum.GetName, is the setting's Name and the key
    ''' used to look it up, so renaming a member changes which stored setting is found.
    ''' </summary>
    Public Enum ConversionSettingEnum
        None = 0
        Custom = 1
        Source_Data_File = 2
        Data_Mapping_File = 3
        XSD_Schema_File = 4
        Destination_Database_ServerName = 9
        Destination_Database_Catalog_Name = 10
        Destination_Database_Username = 11
        Destination_Database_Password = 12
        Create_Default_Affiliations = 13
        Set_Organization_As_Main_Contact_For_Related_Profiles = 14
        Merge_Down_CSV_Files = 15
        Create_Default_Address_Types = 16
    End Enum

    ''' <summary>
    ''' DefaultType is handled the same as Joined in AddMemberJoined and the same as Dropped in
    ''' AddMemberDropped.
    ''' </summary>
    Protected Enum CustomMemberActivityTypes
        DefaultType
        Rejoined
        Redropped
        Joined
        Dropped
    End Enum

    ''' <summary>
    ''' Relation type labels written by BuildProfileRelationsTable; Employer goes with
    ''' RelationTypeID 1 and Employee with RelationTypeID 2.
    ''' </summary>
    Private Const const_Employee As String = "Employee"
    Private Const const_Employer As String = "Employer"
    ''' <summary>
    ''' BillingCycle texts chosen in BuildBillingTable from the number of cycles per year: 12, 4, 2
    ''' and 1 in that order.
    ''' </summary>
    Private Const const_CycleMonthly As String = "Every Month"
    Private Const const_CycleQuarterly As String = "Every 3 Months"
    Private Const const_CycleSemiAnnually As String = "Every 6 Months"
    Private Const const_CycleAnnually As String = "Every 12 Months"

    ''' <summary>
    ''' Sets the identity the base class exposes: display name, Universal conversion type, and the
    ''' flag that marks documentation as generated from the map.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Name = "Universal Conversion From Excel"
        ConversionType = ConversionTypeEnum.Universal
        HasDynamicDocumentation = True
    End Sub


    ''' <summary>
    ''' Looks the setting up by the enum member's name, for example Source_Data_File, through the
    ''' base class's GetConversionSetting.
    ''' </summary>
    Public Function GetConversionSettingFromEnum(ByVal objEnum As ConversionSettingEnum) As WC_ConversionSetting
        Dim objConversionSetting As New WC_ConversionSetting
        Return Me.GetConversionSetting(System.Enum.GetName(GetType(ConversionSettingEnum), objEnum))
    End Function

    ''' <summary>
    ''' Returns a new setting whose Name is the enum member's name; for Custom the Name is left at
    ''' the setting's own default so the caller can assign one.
    ''' </summary>
    Public Function CreateConversionSettingFromEnum(ByVal objEnum As ConversionSettingEnum) As WC_ConversionSetting
        Dim objConversionSetting As New WC_ConversionSetting
        If objEnum <> ConversionSettingEnum.Custom Then objConversionSetting.Name = System.Enum.GetName(GetType(ConversionSettingEnum), objEnum)
        Return objConversionSetting
    End Function

    ''' <summary>
    ''' Reads the current settings first, so the map path reflects what the user entered, then
    ''' writes the documentation text built from the map to strFileName and opens it in Notepad.
    ''' </summary>
    Public Overridable Sub GenerateDocumentation(ByVal strFileName As String)
        InitializeConversion()
        ' A blank map path stops here with a message box, before anything is written to disk.
        If mstr_DataMapFilePath.Length < 1 Then
            MsgBox("You must select an XML map file to before generating documentation")
            Return
        End If
        Dim strDocu As String = mobj_DTS.GenerateDocumentation(mstr_DataMapFilePath)
        System.IO.File.WriteAllText(strFileName, strDocu)
        ' Blocks nothing: Notepad is started as a separate process and this method returns right
        ' away.
        Process.Start("notepad.exe", strFileName)
    End Sub

    ''' <summary>
    ''' Builds the nine settings shown to the user and adds them with the file settings first and
    ''' the database connection settings last; the values set here are only defaults and
    ''' InitializeConversion reads whatever the user leaves in them.
    ''' </summary>
    Public Overridable Sub InitializeSettings() Implements IWC_Conversion.InitializeSettings
        AddMessage("Initializing Settings " & Me.DisplayName)

        Dim objDestinationServerName As WC_ConversionSetting
        objDestinationServerName = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_ServerName)
        objDestinationServerName.Description = "Please enter the server name where your destination SQL Server database resides."
        objDestinationServerName.DataType = GetType(System.String)
        ' Defaults the destination server to the local machine's name.
        objDestinationServerName.Value = My.Computer.Name

        Dim objDestinationCatalogName As WC_ConversionSetting
        objDestinationCatalogName = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Catalog_Name)
        objDestinationCatalogName.Description = "Please enter the catalog name of your destination SQL Server database."
        objDestinationCatalogName.DataType = GetType(System.String)
        objDestinationCatalogName.Value = ""

        Dim objDestinationUsername As WC_ConversionSetting
        objDestinationUsername = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Username)
        objDestinationUsername.Description = "Please enter your SQL Server destination database username."
        objDestinationUsername.DataType = GetType(System.String)
        objDestinationUsername.Value = ""

        Dim objDestinationPassword As WC_ConversionSetting
        objDestinationPassword = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Password)
        objDestinationPassword.Description = "Please enter your SQL Server destination database password."
        objDestinationPassword.DataType = GetType(System.String)
        objDestinationPassword.Value = ""


        Dim objSourceDataFileSetting As WC_ConversionSetting
        objSourceDataFileSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Source_Data_File)
        objSourceDataFileSetting.Description = "Please enter the file path to the source data file."
        objSourceDataFileSetting.DataType = GetType(System.String)
        objSourceDataFileSetting.ValueIsFileLookUp = True
        objSourceDataFileSetting.ValueIsEditable = False
        objSourceDataFileSetting.Value = ""

        Dim objXmlMapFileSetting As WC_ConversionSetting
        objXmlMapFileSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Data_Mapping_File)
        objXmlMapFileSetting.Description = "Please enter the file path to the xml map file."
        objXmlMapFileSetting.DataType = GetType(System.String)
        objXmlMapFileSetting.ValueIsFileLookUp = True
        objXmlMapFileSetting.ValueIsEditable = False
        objXmlMapFileSetting.Value = "C:\TFS\SC\SyvaTix-Development\PrisaLin\Maps\Excel\EVRATORExcelImport.xml"

        Dim objXsdSchemaFilePathSetting As WC_ConversionSetting
        objXsdSchemaFilePathSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.XSD_Schema_File)
        objXsdSchemaFilePathSetting.Description = "Please enter the file path to the xsd schema file."
        objXsdSchemaFilePathSetting.DataType = GetType(System.String)
        objXsdSchemaFilePathSetting.ValueIsFileLookUp = True
        objXsdSchemaFilePathSetting.ValueIsEditable = False
        ' The schema default is ImportExportFile.xsd in the folder of the running assembly; when
        ' Location is empty the value becomes just the file name after a backslash.
        Dim strAssemblyLocation As String = System.Reflection.Assembly.GetExecutingAssembly.Location
        If strAssemblyLocation.Length > 0 Then strAssemblyLocation = System.IO.Path.GetDirectoryName(strAssemblyLocation)
        objXsdSchemaFilePathSetting.Value = strAssemblyLocation & "\ImportExportFile.xsd"

        Dim objCreateDefaultAffiliationsSetting As WC_ConversionSetting
        objCreateDefaultAffiliationsSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Create_Default_Affiliations)
        objCreateDefaultAffiliationsSetting.Description = "Please enter the DEFAULT affiliations to include."
        objCreateDefaultAffiliationsSetting.DataType = GetType(System.String)
        ' Pre-fills the default affiliations list with Member and All; BuildAffiliationTables
        ' later turns each entry into an Affiliation row and, for All, Member or Prospect, into
        ' profile links.
        objCreateDefaultAffiliationsSetting.Values = New WC_ObservableCollection(Of WC_StringValue)(New WC_StringValue() {New WC_StringValue("Member"), New WC_StringValue("All")})
        objCreateDefaultAffiliationsSetting.ValueIsListOfObjects = True

        Dim objSetOrgMainContactForRelatedProfiles As WC_ConversionSetting
        objSetOrgMainContactForRelatedProfiles = CreateConversionSettingFromEnum(ConversionSettingEnum.Set_Organization_As_Main_Contact_For_Related_Profiles)
        objSetOrgMainContactForRelatedProfiles.Description = "Please indicate if you want to set organizations as the main contact for their related profiles"
        objSetOrgMainContactForRelatedProfiles.DataType = GetType(Boolean)
        ' Defaults to True; BuildProfileRelationsTable also treats a Nothing value as True.
        objSetOrgMainContactForRelatedProfiles.Value = True

        ' The order of these Add calls is the order in which the settings are stored in the
        ' collection.
        Me.ConversionSettings.Add(objSourceDataFileSetting)
        Me.ConversionSettings.Add(objXmlMapFileSetting)
        Me.ConversionSettings.Add(objXsdSchemaFilePathSetting)
        Me.ConversionSettings.Add(objCreateDefaultAffiliationsSetting)
        Me.ConversionSettings.Add(objSetOrgMainContactForRelatedProfiles)

        Me.ConversionSettings.Add(objDestinationServerName)
        Me.ConversionSettings.Add(objDestinationCatalogName)
        Me.ConversionSettings.Add(objDestinationUsername)
        Me.ConversionSettings.Add(objDestinationPassword)
    End Sub

    ''' <summary>
    ''' Required by IWC_Conversion; this conversion builds its connection string in
    ''' InitializeConversion, so both of these members do nothing.
    ''' </summary>
    Public Overridable Sub InitializeConnectionStrings() Implements IWC_Conversion.InitializeConnectionStrings
    End Sub

    Public Overridable Sub InitializeDynamicSettings() Implements IWC_Conversion.InitializeDynamicSettings
    End Sub

    ''' <summary>
    ''' Copies the settings into the connection string and path fields. Any exception from a setting
    ''' whose Value is Nothing, and so has no ToString, is thrown on to the caller.
    ''' </summary>
    Public Overridable Sub InitializeConversion() Implements IWC_Conversion.InitializeConversion
        Try
            AddMessage("Intializing Conversion " & Me.Name)
            ' Example: server SQL01, catalog Members, user conv and password pw give "Data
            ' Source=SQL01;Initial Catalog=Members;User ID=conv;Password=pw". Values are
            ' concatenated as typed, with no escaping.
            Me.DestinationConnectionString = "Data Source=" & Me.GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_ServerName).Value.ToString & _
            ";Initial Catalog=" & Me.GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Catalog_Name).Value.ToString & _
            ";User ID=" & Me.GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Username).Value.ToString & _
            ";Password=" & Me.GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Password).Value.ToString

            ' Trimming means a path typed with stray spaces still resolves, and a blank entry
            ' becomes an empty string that GenerateDocumentation rejects.
            mstr_SourceDataFilePath = Me.GetConversionSettingFromEnum(ConversionSettingEnum.Source_Data_File).Value.ToString.Trim
            mstr_DataMapFilePath = Me.GetConversionSettingFromEnum(ConversionSettingEnum.Data_Mapping_File).Value.ToString.Trim
            mobj_DTS.ImportExportSchemaPath = Me.GetConversionSettingFromEnum(ConversionSettingEnum.XSD_Schema_File).Value.ToString.Trim

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Imports the source file, runs ProcessData then ValidateData, and writes to the database only
    ''' when validation passed. Any exception inside the Try is reported through AddErrorMessage
    ''' instead of being thrown, so callers cannot tell success from failure by exceptions.
    ''' </summary>
    Public Overridable Sub RunConversion() Implements IWC_Conversion.RunConversion
        ' A fresh DTS per run, so nothing from an earlier run or from GenerateDocumentation
        ' carries over except the schema path set on the next line.
        mobj_DTS = New PrisaLin.DTS
        mobj_DTS.ImportExportSchemaPath = Me.GetConversionSettingFromEnum(ConversionSettingEnum.XSD_Schema_File).Value.ToString.Trim
        Dim importedDataSet As New DataSet
        Try

            ' Example: "C:\Import\Members.XLSX" gives extension "xlsx" and directory "c:\import\".
            ' The +1 skips the dot and keeps the trailing backslash, and both parts are
            ' lowercased.
            Dim intFileExtIndex As Integer = mstr_SourceDataFilePath.LastIndexOf(".") + 1
            Dim intFileDirectoryIndex As Integer = mstr_SourceDataFilePath.LastIndexOf("\") + 1
            Dim strFileExtension As String = mstr_SourceDataFilePath.Substring(intFileExtIndex, mstr_SourceDataFilePath.Length - intFileExtIndex).ToLower
            Dim strFileDirectory As String = mstr_SourceDataFilePath.Substring(0, intFileDirectoryIndex).ToLower
            ' The map decides which reader is allowed; the file extension must agree with it or
            ' nothing is imported.
            Dim imporFormatType As PrisaLin.FlatFileType = mobj_DTS.GetxmlMapTargetFileType(mstr_DataMapFilePath)

            ' Only the exact extension xlsx is accepted for Excel, and the map may name either
            ' Excel format.
            If strFileExtension = "xlsx" And (imporFormatType = PrisaLin.FlatFileType.Excel2003 Or imporFormatType = PrisaLin.FlatFileType.Excel2007) Then
                'Import data from excel file.
                importedDataSet = mobj_DTS.FromExcel(mstr_SourceDataFilePath, mstr_DataMapFilePath)
                AddMessage("Imported Excel Data.")
            ElseIf strFileExtension = "csv" And imporFormatType = PrisaLin.FlatFileType.CSV Then
                Dim mergedFileName As String = String.Empty
                ' When merging is on, every CSV in the source file's folder is concatenated into
                ' one file, and that file is imported instead of the selected file.
                If Me.GetConversionSettingFromEnum(ConversionSettingEnum.Merge_Down_CSV_Files).Value Then
                    mergedFileName = MergeDownCSV(strFileDirectory)
                    If mergedFileName.Length > 0 Then
                        'Import data from csv file.
                        AddMessage("CSV merge successfull")
                        importedDataSet = mobj_DTS.FromCSV(mergedFileName, mstr_DataMapFilePath)
                        AddMessage("Imported CSV Data.")
                    Else
                        AddErrorMessage("Could not merge CSV files")
                        Return
                    End If

                Else
                    'Import data from csv file.
                    importedDataSet = mobj_DTS.FromCSV(mstr_SourceDataFilePath, mstr_DataMapFilePath)
                End If

            Else
                ' On a mismatch nothing is read, but importedDataSet still holds the empty DataSet
                ' created above, so the processing steps below run on a set with no tables.
                AddMessage("The XML map specifies " & imporFormatType.ToString & " but the file to import is " & strFileExtension)
            End If

            'Process data if the importing worked.
            If importedDataSet IsNot Nothing Then
                'Process the imported data
                AddMessage("Processing imported data.")
                ' Runs before validation, so validation sees the derived values, such as
                ' normalized event times after ValidateEventTimes rewrites them.
                ProcessData(importedDataSet)

                'Validate data in the dataset
                AddMessage("Validating imported data.")
                ' May set mbol_IsValid to False and log one error per distinct invalid value.
                ValidateData(importedDataSet)

                ' The flag is checked only after both processing and validation have finished.
                If mbol_IsValid Then
                    'Add data to the database.
                    AddMessage("Validation complete.")
                    AddMessage("Adding Data to BelbeNix Database")
                    ' The fully processed DataSet goes to SQL Server through the connection string
                    ' built in InitializeConversion.
                    mobj_DTS.ToDatabase(importedDataSet, PrisaLin.ProviderType.SQLServer, Me.DestinationConnectionString, True)
                Else
                    'Do NOT add data to the database.
                    AddStatusMessage("Failed validation. Cannot import.")
                End If
            Else
                AddMessage("No data was imported from " & mstr_SourceDataFilePath)
            End If
        Catch ex As Exception
            ' Errors from import, processing or the database write all end here as one message,
            ' and the method returns normally.
            AddErrorMessage("Conversion error " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Concatenates, byte for byte, every file in strDirectory whose name ends in csv into one file
    ''' named _Merged.csv inside that folder, and returns that file's path. Header lines of each
    ''' input are copied too, so they appear in the middle of the merged data.
    ''' </summary>
    Private Function MergeDownCSV(ByVal strDirectory As String) As String
        ' strDirectory ends with a backslash, so for "c:\import\" the merged file is
        ' "c:\import\_Merged.csv".
        Dim path As String = strDirectory & "_Merged.csv"
        If System.IO.File.Exists(path) Then
            AddMessage(path & " already exists. Deleting.")
            System.IO.File.Delete(path)
        End If
        Dim fileList As New List(Of String)
        ' The folder listing is taken before the merged file is created, so the merged file is
        ' never read into itself; any old copy was deleted just above.
        fileList = System.IO.Directory.GetFiles(strDirectory).ToList
        Dim masterFile As New System.IO.FileStream(path, IO.FileMode.CreateNew)

        For Each file As String In fileList
            ' Lowercasing makes the test case-insensitive, so "DATA.CSV" is included; the file
            ' order is whatever Directory.GetFiles returns.
            If file.ToLower.EndsWith("csv") Then
                Dim fs As New System.IO.FileStream(file, IO.FileMode.Open)
                ' Appends the whole file at the current end of the master stream with no
                ' separator, so a file that lacks a final newline runs into the first line of the
                ' next file.
                fs.CopyTo(masterFile)
                fs.Close()
            End If
        Next

        masterFile.Flush(True)
        masterFile.Close()

        Return path
    End Function

    ''' <summary>
    ''' Runs the table fix-ups in an order that matters: line item amounts are computed before
    ''' invoice totals sum them, and the Conv_ working columns and tables are removed only at the
    ''' end, after every step that reads them.
    ''' </summary>
    Protected Sub ProcessData(ByRef ds As DataSet)

        ' Fills ItemNum and Descr from RevenueItems and computes line Amounts; UpdateInvoicesTable
        ' below sums those Amounts.
        If ds.Tables.IndexOf("InvoiceLineItem") > -1 Then
            AddMessage("Processing invoice line items")
            UpdateInvoiceLineItems(ds)
        End If

        'Update RevenueItem numbers in Billing table.
        If ds.Tables.IndexOf("Billing") > -1 And ds.Tables.IndexOf("RevenueItems") > -1 Then

            ' Billing needs RevenueItems to resolve item numbers; its Conv_CyclesPerYear column is
            ' dropped later by RemovePlaceHolderColumns.
            AddMessage("Processing billing records")
            BuildBillingTable(ds)

        End If

        If ds.Tables.IndexOf("Profile") > -1 Then
            AddMessage("Processing profiles")
            UpdateProfileTable(ds)
        End If


        ' Mirrors each relation row so both profiles get a row, and drops rows that never got a
        ' related profile.
        If ds.Tables.IndexOf("ProfileRelations") > -1 Then
            AddMessage("Building profile relations")
            BuildProfileRelationsTable(ds)
        End If

        'Update invoices
        If ds.Tables.IndexOf("Invoice") > -1 And ds.Tables.IndexOf("ProfileAddress") > -1 Then
            ' Needs ProfileAddress to copy bill-to and ship-to addresses onto each invoice.
            AddMessage("Processing invoices")
            UpdateInvoicesTable(ds)
        End If

        'Build the affiliations.
        If ds.Tables.IndexOf("Conv_Affiliations") > -1 And ds.Tables.IndexOf("AffCodeType") > -1 And ds.Tables.IndexOf("Affiliation") > -1 Then
            ' Rebuilds AffCodeType and Affiliation from the Conv_Affiliations working table, which
            ' is removed at the end.
            AddMessage("Processing affiliations")
            BuildAffiliationTables(ds)
        End If

        'Build PhoneTypes
        If ds.Tables.IndexOf("ProfilePhone") > -1 And ds.Tables.IndexOf("PhoneType") > -1 Then
            AddMessage("Processing phone types")
            ' Adds one PhoneType row per distinct phone type used in ProfilePhone.
            BuildPhoneTypeTable(ds)
        End If

        ' Drops custom field values that are empty, renumbers the rest and resolves their
        ' CustomFieldID by name.
        If ds.Tables.IndexOf("ProfileCustomFields") > -1 Then
            AddMessage("Processing custom fields")
            UpdateProfileCustomFields(ds)
        End If

        ' Merges ListingCategory rows that share a category name and points listings at the
        ' surviving row.
        If ds.Tables.IndexOf("Listing") > -1 And ds.Tables.IndexOf("ListingCategory") > -1 Then
            AddMessage("Processing listings")
            BuildListingTables(ds)
        End If

        ' Resolves each EventPrice revenue item name to an ItemNum.
        If ds.Tables.IndexOf("EventPrice") > -1 Then
            AddMessage("Processing events")
            UpdateEventItemLineItemNumbers(ds)
        End If

        ' Copies each committee type's description into the committee's Name.
        If ds.Tables.IndexOf("Committee") > -1 And ds.Tables.IndexOf("CommitteeType") > -1 Then
            AddMessage("Processing committees")
            UpdateCommittees(ds)
        End If

        'update payment type
        If ds.Tables.IndexOf("PaymentHeader") > -1 And ds.Tables.IndexOf("InvoicePayments") > -1 Then
            ' Totals payments per header, propagates amounts paid to invoices and maps payment
            ' type names to IDs.
            AddMessage("Processing payments")
            UpdatePayments(ds)
        End If

        ' Runs with no table check of its own, because it checks for Profile itself; it may
        ' contact the destination database to resolve activity type IDs.
        UpdateMemberActivityTable(ds)
        AddMessage("Removing place holder columns")
        ' Must stay last, because it deletes the Conv_ columns and the Conv_Affiliations table
        ' that the steps above read.
        RemovePlaceHolderColumns(ds)

    End Sub

    ''' <summary>
    ''' For every committee with a CommitteeType, copies the Descr of the first CommitteeType row
    ''' with the same code into the committee's Name.
    ''' </summary>
    Private Sub UpdateCommittees(ByRef ds As DataSet)

        Dim intCommittee As Integer = ds.Tables.IndexOf("Committee")
        Dim intCommitteeType As Integer = ds.Tables.IndexOf("CommitteeType")

        For Each drCommittee As DataRow In ds.Tables(intCommittee).Rows
            If drCommittee.IsNull("CommitteeType") = False Then
                Dim strCom As String = drCommittee("CommitteeType")
                Dim obj = (From comType As DataRow In ds.Tables(intCommitteeType).Rows
                           Where comType("CommitteeType") = strCom).Select(Function(comType) comType("Descr")).FirstOrDefault

                drCommittee("Name") = obj
            End If

        Next

    End Sub

    ''' <summary>
    ''' Builds Member and MemberActivity rows from each profile's Member flag and its Conv_ date
    ''' columns. For each event kind, AddMemberType runs first so the cached activity type ID is set
    ''' before the activity row copies it.
    ''' </summary>
    Private Sub UpdateMemberActivityTable(ByRef ds As DataSet)
        If ds.Tables.IndexOf("Profile") > -1 Then
            For Each drProfile As DataRow In ds.Tables("Profile").Rows

                ' A profile with Member true gets one Member row; a null Member value adds none.
                If Not drProfile.IsNull("Member") AndAlso CBool(drProfile("Member")) Then
                    AddMember(ds, drProfile)
                End If

                If (drProfile.IsNull("Conv_DateJoined") = False) Then
                    ' Joined uses Conv_DateJoined through the two-argument overload; Rejoined and
                    ' Redropped pass their own dates explicitly.
                    AddMemberType(ds, CustomMemberActivityTypes.Joined)
                    AddMemberJoined(ds, drProfile)
                End If
                If (drProfile.IsNull("Conv_DateDropped") = False) Then
                    AddMemberType(ds, CustomMemberActivityTypes.Dropped)
                    AddMemberDropped(ds, drProfile)
                End If
                ' A profile can produce up to four activity rows, one each for joined, dropped,
                ' rejoined and redropped dates.
                If (drProfile.IsNull("Conv_DateRejoined") = False) Then
                    AddMemberType(ds, CustomMemberActivityTypes.Rejoined)
                    AddMemberJoined(ds, drProfile, CDate(drProfile("Conv_DateRejoined")), CustomMemberActivityTypes.Rejoined)
                End If
                If (drProfile.IsNull("Conv_DateRedropped") = False) Then
                    AddMemberType(ds, CustomMemberActivityTypes.Redropped)
                    AddMemberDropped(ds, drProfile, CDate(drProfile("Conv_DateRedropped")), CustomMemberActivityTypes.Redropped)
                End If

            Next
        End If
    End Sub

    ''' <summary>
    ''' Resolves, at most once per instance for each kind, the destination MemberActivityType ID for
    ''' the given kind. It uses the existing row with the matching ActivityType text if there is
    ''' one; otherwise it inserts a new row with ID MAX+1. Any exception is caught and ignored, so
    ''' the cached ID keeps its previous value.
    ''' </summary>
    Private Sub AddMemberType(ByRef ds As DataSet, ByVal memberActivityType As CustomMemberActivityTypes)
        Try
            If memberActivityType = CustomMemberActivityTypes.Rejoined AndAlso mbol_AddedRejoinedActivityType = False Then
                Dim sqlCon As New SqlConnection(DestinationConnectionString)
                Dim cmd As New SqlCommand("SELECT ActivityTypeID FROM MemberActivityType WHERE ActivityType = 'Join - Rejoined'", sqlCon)
                Dim joinID As Integer

                If sqlCon.State <> ConnectionState.Open Then
                    sqlCon.Open()
                End If

                ' If no row matches, ExecuteScalar returns Nothing, which CInt turns into 0, so
                ' the insert branch below runs.
                joinID = CInt(cmd.ExecuteScalar())

                If joinID > 0 Then
                    mint_RejoinedActivityTypeID = joinID
                Else
                    ' Example: if the highest existing ActivityTypeID is 30, the new Join -
                    ' Rejoined type gets 31. IDENTITY_INSERT is switched on around the INSERT so
                    ' that explicit ID can be written.
                    cmd.CommandText = "SELECT MAX(ActivityTypeID) FROM MemberActivityType"
                    Dim RejoinedJoinID As Object = cmd.ExecuteScalar
                    mint_RejoinedActivityTypeID = RejoinedJoinID + 1

                    'add our new member activity type "Join - Rejoined"
                    cmd.CommandText = "SET IDENTITY_INSERT MemberActivityType ON INSERT INTO MemberActivityType (ActivityTypeID, ActivityType, Descr, AddCode) VALUES(" & _
                    mint_RejoinedActivityTypeID.ToString & ", 'Join - Rejoined', 'Join - Rejoined', 1) SET IDENTITY_INSERT MemberActivityType OFF"
                    cmd.ExecuteNonQuery()
                End If

                ' Set whether the type was found or inserted, so every later Rejoined profile
                ' skips the database.
                mbol_AddedRejoinedActivityType = True
                sqlCon.Close()

            End If

            ' Same lookup-or-insert sequence for Dropped - Redropped; its inserted row sets
            ' DropCode rather than AddCode.
            If memberActivityType = CustomMemberActivityTypes.Redropped AndAlso mbol_AddedReDroppedActivityType = False Then
                Dim sqlCon As New SqlConnection(DestinationConnectionString)
                Dim cmd As New SqlCommand("SELECT ActivityTypeID FROM MemberActivityType WHERE ActivityType = 'Dropped - Redropped'", sqlCon)

                Dim ActivityID As Integer

                If sqlCon.State <> ConnectionState.Open Then
                    sqlCon.Open()
                End If
                ActivityID = CInt(cmd.ExecuteScalar())

                If ActivityID > 0 Then
                    mint_RedroppedActivityTypeID = ActivityID
                Else
                    cmd.CommandText = "SELECT MAX(ActivityTypeID) FROM MemberActivityType"
                    Dim DroppedID As Object = cmd.ExecuteScalar
                    mint_RedroppedActivityTypeID = DroppedID + 1

                    'add our new member activity type "Dropped - Redropped"
                    cmd.CommandText = "SET IDENTITY_INSERT MemberActivityType ON INSERT INTO MemberActivityType (ActivityTypeID, ActivityType, Descr, DropCode) VALUES(" & _
                    mint_RedroppedActivityTypeID.ToString & ", 'Dropped - Redropped', 'Dropped - Redropped', 1) SET IDENTITY_INSERT MemberActivityType OFF"
                    cmd.ExecuteNonQuery()
                End If

                mbol_AddedReDroppedActivityType = True
                sqlCon.Close()

            End If

            ' Same sequence for Join - Miscellaneous; if the type exists, its ID replaces the
            ' initial 26.
            If memberActivityType = CustomMemberActivityTypes.Joined AndAlso mbol_AddedJoinedActivityType = False Then
                Dim sqlCon As New SqlConnection(DestinationConnectionString)
                Dim cmd As New SqlCommand("SELECT ActivityTypeID FROM MemberActivityType WHERE ActivityType = 'Join - Miscellaneous'", sqlCon)
                Dim joinID As Integer

                If sqlCon.State <> ConnectionState.Open Then
                    sqlCon.Open()
                End If

                joinID = CInt(cmd.ExecuteScalar())

                If joinID > 0 Then
                    mint_JoinedActivityTypeID = joinID
                Else
                    cmd.CommandText = "SELECT MAX(ActivityTypeID) FROM MemberActivityType"
                    Dim joinIDHolder As Integer = -1
                    joinIDHolder = CInt(cmd.ExecuteScalar())
                    mint_JoinedActivityTypeID = joinIDHolder + 1

                    'add our new member activity type "Join - Miscellaneous"
                    cmd.CommandText = "SET IDENTITY_INSERT MemberActivityType ON INSERT INTO MemberActivityType (ActivityTypeID, ActivityType, Descr, AddCode) VALUES(" & _
                    mint_JoinedActivityTypeID.ToString & ", 'Join - Miscellaneous', 'Join - Miscellaneous', 1) SET IDENTITY_INSERT MemberActivityType OFF"
                    cmd.ExecuteNonQuery()
                End If

                mbol_AddedJoinedActivityType = True
                sqlCon.Close()

            End If

            ' Same sequence for Dropped - Miscellaneous; if the type exists, its ID replaces the
            ' initial 27.
            If memberActivityType = CustomMemberActivityTypes.Dropped AndAlso mbol_AddedDroppedActivityType = False Then
                Dim sqlCon As New SqlConnection(DestinationConnectionString)
                Dim cmd As New SqlCommand("SELECT ActivityTypeID FROM MemberActivityType WHERE ActivityType = 'Dropped - Miscellaneous'", sqlCon)

                Dim ActivityID As Integer

                If sqlCon.State <> ConnectionState.Open Then
                    sqlCon.Open()
                End If


                ActivityID = CInt(cmd.ExecuteScalar())

                If ActivityID > 0 Then
                    mint_DroppedActivityTypeID = ActivityID
                Else
                    cmd.CommandText = "SELECT MAX(ActivityTypeID) FROM MemberActivityType"
                    Dim DroppedIDHolder As Integer = -1
                    DroppedIDHolder = CInt(cmd.ExecuteScalar())
                    mint_DroppedActivityTypeID = DroppedIDHolder + 1

                    'add our new member activity type "Dropped - Miscellaneous"
                    cmd.CommandText = "SET IDENTITY_INSERT MemberActivityType ON INSERT INTO MemberActivityType (ActivityTypeID, ActivityType, Descr, DropCode) VALUES(" & _
                    mint_DroppedActivityTypeID.ToString & ", 'Dropped - Miscellaneous', 'Dropped - Miscellaneous', 1) SET IDENTITY_INSERT MemberActivityType OFF"
                    cmd.ExecuteNonQuery()
                End If

                mbol_AddedDroppedActivityType = True
                sqlCon.Close()

            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Appends a typed Member row for the profile and creates the Member table first if the DataSet
    ''' has none. ProfileID, Inactive and MemberSince are copied only when the profile's values are
    ''' not null.
    ''' </summary>
    Private Sub AddMember(ByRef ds As DataSet, ByRef profileRow As DataRow)
        Dim drMem As dsMember.MemberRow

        ' Any table named Member that already exists is reused, so rows from the file and
        ' generated rows end up together.
        If ds.Tables.IndexOf("Member") <= -1 Then
            Dim dtMember As New dsMember.MemberDataTable
            dtMember.TableName = "Member"
            ds.Tables.Add(dtMember)
        End If

        drMem = CType(ds.Tables("Member").NewRow, dsMember.MemberRow)

        If profileRow.IsNull("Conv_DateJoined") = False Then
            drMem.MemberSince = CDate(profileRow("Conv_DateJoined"))
        End If

        If profileRow.IsNull("ProfileID") = False Then
            drMem.ProfileID = CInt(profileRow("ProfileID"))
        End If

        If profileRow.IsNull("Inactive") = False Then
            drMem.Inactive = CBool(profileRow("Inactive"))
        End If

        ds.Tables("Member").Rows.Add(drMem)

    End Sub

    ''' <summary>
    ''' Default join activity, dated from Conv_DateJoined; the caller checks that column is not null
    ''' before calling.
    ''' </summary>
    Private Sub AddMemberJoined(ByRef ds As DataSet, ByRef profileRow As DataRow)
        AddMemberJoined(ds, profileRow, CDate(profileRow("Conv_DateJoined")), CustomMemberActivityTypes.DefaultType)
    End Sub

    ''' <summary>
    ''' Appends a MemberActivity row for a join or rejoin and creates the typed table if it is
    ''' missing. The activity text and ID come from joinType: DefaultType and Joined share the
    ''' Joined values, and Rejoined uses the Rejoined ones.
    ''' </summary>
    Private Sub AddMemberJoined(ByRef ds As DataSet, ByRef profileRow As DataRow, ByVal dateJoined As Date, ByVal joinType As CustomMemberActivityTypes)
        Dim drJoin As dsMemberActivity.MemberActivityRow

        If ds.Tables.IndexOf("MemberActivity") <= -1 Then
            Dim dtMemberActivity As New dsMemberActivity.MemberActivityDataTable
            dtMemberActivity.TableName = "MemberActivity"
            ds.Tables.Add(dtMemberActivity)
        End If

        drJoin = CType(ds.Tables("MemberActivity").NewRow, dsMemberActivity.MemberActivityRow)

        If profileRow.IsNull("ProfileId") = False Then
            drJoin.ProfileID = CInt(profileRow("ProfileId"))
        End If

        If profileRow.IsNull("Member") = False Then
            drJoin.Member = CBool(profileRow("Member"))
        End If

        If profileRow.IsNull("Prospect") = False Then
            drJoin.Prospect = CBool(profileRow("Prospect"))
        End If

        ' Nothing for a Date is its default value, so a date left at that default leaves
        ' MemberSince and ActivityDate unset.
        If dateJoined <> Nothing Then
            drJoin.MemberSince = dateJoined
            drJoin.ActivityDate = dateJoined
        End If

        ' Any other joinType value matches none of these branches, so ActivityType and
        ' ActivityTypeID stay unset.
        If joinType = CustomMemberActivityTypes.DefaultType Or joinType = CustomMemberActivityTypes.Joined Then
            drJoin.ActivityType = "Join - Miscellaneous"
        End If

        If joinType = CustomMemberActivityTypes.Rejoined Then
            drJoin.ActivityType = "Joined - Rejoined"
        End If

        If joinType = CustomMemberActivityTypes.DefaultType Or joinType = CustomMemberActivityTypes.Joined Then
            drJoin.ActivityTypeID = mint_JoinedActivityTypeID
        End If

        If joinType = CustomMemberActivityTypes.Rejoined Then
            drJoin.ActivityTypeID = mint_RejoinedActivityTypeID
        End If

        ' Every generated activity row carries the same fixed ChangedBy text.
        drJoin.ChangedBy = "BelbeNix Conversion"

        ds.Tables("MemberActivity").Rows.Add(drJoin)

    End Sub

    ''' <summary>
    ''' Default drop activity, dated from Conv_DateDropped; the caller checks that column is not
    ''' null before calling.
    ''' </summary>
    Private Sub AddMemberDropped(ByRef ds As DataSet, ByRef profileRow As DataRow)
        AddMemberDropped(ds, profileRow, CDate(profileRow("Conv_DateDropped")), CustomMemberActivityTypes.DefaultType)
    End Sub

    ''' <summary>
    ''' Appends a MemberActivity row for a drop or redrop. It records the drop date as DateInactive
    ''' and ActivityDate, and still takes MemberSince from the original join date.
    ''' </summary>
    Private Sub AddMemberDropped(ByRef ds As DataSet, ByRef profileRow As DataRow, ByVal dateDropped As Date, ByVal joinType As CustomMemberActivityTypes)
        Dim drDrop As dsMemberActivity.MemberActivityRow

        If ds.Tables.IndexOf("MemberActivity") <= -1 Then
            Dim dtMemberActivity As New dsMemberActivity.MemberActivityDataTable
            dtMemberActivity.TableName = "MemberActivity"
            ds.Tables.Add(dtMemberActivity)
        End If

        drDrop = CType(ds.Tables("MemberActivity").NewRow, dsMemberActivity.MemberActivityRow)

        If profileRow.IsNull("ProfileId") = False Then
            drDrop.ProfileID = CInt(profileRow("ProfileId"))
        End If

        If profileRow.IsNull("Member") = False Then
            drDrop.Member = CBool(profileRow("Member"))
        End If

        If profileRow.IsNull("Prospect") = False Then
            drDrop.Prospect = CBool(profileRow("Prospect"))
        End If

        ' MemberSince comes from Conv_DateJoined even for a redrop, so the row keeps the first
        ' join date.
        If profileRow.IsNull("Conv_DateJoined") = False Then
            drDrop.MemberSince = CDate(profileRow("Conv_DateJoined"))
        End If

        If dateDropped <> Nothing Then
            drDrop.DateInactive = dateDropped
            drDrop.ActivityDate = dateDropped
        End If

        ' The same Conv_DroppedDescr text is used for both the drop and the redrop rows of a
        ' profile.
        If profileRow.IsNull("Conv_DroppedDescr") = False Then
            drDrop.Descr = CStr(profileRow("Conv_DroppedDescr"))
        End If

        If joinType = CustomMemberActivityTypes.DefaultType Or joinType = CustomMemberActivityTypes.Dropped Then
            drDrop.ActivityType = "Dropped - Miscellaneous"
        End If

        If joinType = CustomMemberActivityTypes.Redropped Then
            drDrop.ActivityType = "Dropped - Redropped"
        End If

        If joinType = CustomMemberActivityTypes.DefaultType Or joinType = CustomMemberActivityTypes.Dropped Then
            drDrop.ActivityTypeID = mint_DroppedActivityTypeID
        End If

        If joinType = CustomMemberActivityTypes.Redropped Then
            drDrop.ActivityTypeID = mint_RedroppedActivityTypeID
        End If

        drDrop.ChangedBy = "BelbeNix Conversion"

        ds.Tables("MemberActivity").Rows.Add(drDrop)

    End Sub

    ''' <summary>
    ''' Each check runs only if its table exists; failures are reported through mbol_IsValid and
    ''' error messages, not exceptions.
    ''' </summary>
    Protected Sub ValidateData(ByRef ds As DataSet)

        If ds.Tables.IndexOf("CustomFields") > -1 Then
            ValidateCustomFields(ds)
        End If

        If ds.Tables.IndexOf("EventList") > -1 Then
            ValidateEventTimes(ds)
        End If

    End Sub

    ''' <summary>
    ''' For each invoice, copies the profile's bill-to address from its ProfileAddress row with
    ''' AddressTypeID 4 and its ship-to address from the row with AddressTypeID 2. When
    ''' InvoiceLineItem exists, it also sets TotalCost to the rounded sum of the line Amounts that
    ''' share the invoice's InvoiceNum.
    ''' </summary>
    Private Sub UpdateInvoicesTable(ByRef ds As DataSet)


        For Each drInvoice As DataRow In ds.Tables("Invoice").Rows


            ' ProfileID and InvoiceNum are converted to Integer here, so a null or non-numeric
            ' value throws.
            Dim lngProfileId As Integer = drInvoice("ProfileID")
            Dim strInvoiceNum As Integer = drInvoice("InvoiceNum")

            'Update bill to address values
            Dim drAddress = (From row As DataRow In ds.Tables("ProfileAddress").Rows
                            Where row("ProfileID") = lngProfileId And row("AddressTypeID") = 4 Select row).FirstOrDefault

            ' When a profile has no matching address row, the invoice's existing address fields
            ' are left as they were.
            If drAddress IsNot Nothing Then
                drInvoice("BillToAddress1") = drAddress("Address1")
                drInvoice("BillToAddress2") = drAddress("Address2")
                drInvoice("BillToCity") = drAddress("City")
                drInvoice("BillToState") = drAddress("State")
                drInvoice("BillToZip") = drAddress("Zip")
            End If

            'Ship to address values
            drAddress = (From row As DataRow In ds.Tables("ProfileAddress").Rows
                            Where row("ProfileID") = lngProfileId And row("AddressTypeID") = 2 Select row).FirstOrDefault

            If drAddress IsNot Nothing Then
                drInvoice("ShipToAddress1") = drAddress("Address1")
                drInvoice("ShipToAddress2") = drAddress("Address2")
                drInvoice("ShipToCity") = drAddress("City")
                drInvoice("ShipToState") = drAddress("State")
                drInvoice("ShipToZip") = drAddress("Zip")
            End If

            Dim intLineTableIndex As Integer = ds.Tables.IndexOf("InvoiceLineItem")

            ' Line amounts were already filled by UpdateInvoiceLineItems, which ProcessData runs
            ' earlier.
            If intLineTableIndex >= 0 Then
                Dim lstItems As List(Of Object) = (From row As DataRow In ds.Tables(intLineTableIndex).Rows _
                                                   Where row("InvoiceNum") = strInvoiceNum _
                                                   Select row("Amount")).ToList

                Dim dblInvoiceTotal As Double = 0
                ' Each Amount is converted to Double as it is read; a null Amount on a matching
                ' line throws.
                For Each dblLineItem As Double In lstItems
                    dblInvoiceTotal += dblLineItem
                Next

                ' Example: lines of 12.5 and 7.25 give a TotalCost of 19.75; an invoice with no
                ' lines gets 0.
                dblInvoiceTotal = Math.Round(dblInvoiceTotal, 2)

                'Set invoice total.
                drInvoice("TotalCost") = dblInvoiceTotal
            End If
        Next
        Return

    End Sub

    ''' <summary>
    ''' First resolves item numbers, then for each row with Conv_CyclesPerYear sets BillingCycle and
    ''' fills whichever of AmountPerCycle or YearlyAmount is missing from the other.
    ''' </summary>
    Private Sub BuildBillingTable(ByRef ds As DataSet)

        'Update the billing items with the correct line item numbers.
        UpdateBillingItemNumbers(ds)

        'Build Billing rows.
        For Each drBilling As DataRow In ds.Tables("Billing").Rows

            ' Rows without Conv_CyclesPerYear are left unchanged, including their amounts.
            If drBilling.IsNull("Conv_CyclesPerYear") = False Then

                'Convert Conv_PaymentCycle to billing cycle
                Dim intCycle As Integer = CInt(drBilling("Conv_CyclesPerYear"))

                ' Only 1, 2, 4 and 12 cycles per year are accepted; for example, 4 becomes "Every
                ' 3 Months".
                If intCycle = 1 Then
                    drBilling("BillingCycle") = const_CycleAnnually
                ElseIf intCycle = 4 Then
                    drBilling("BillingCycle") = const_CycleQuarterly
                ElseIf intCycle = 2 Then
                    drBilling("BillingCycle") = const_CycleSemiAnnually
                ElseIf intCycle = 12 Then
                    drBilling("BillingCycle") = const_CycleMonthly
                Else
                    ' Any other count throws, and the exception ends the whole run through
                    ' RunConversion's Catch.
                    Throw New InvalidCastException("Universal Conversion: Cannot convert " & intCycle.ToString & " to a valid Billing cycle.")
                End If

                'Calculate payment and yearly amount
                Dim dblMonthlyAmount As Double = 0
                If drBilling.IsNull("AmountPerCycle") = False Then dblMonthlyAmount = CDbl(drBilling("AmountPerCycle"))
                Dim dblYearlyAmount As Double = 0
                If drBilling.IsNull("YearlyAmount") = False Then dblYearlyAmount = CDbl(drBilling("YearlyAmount"))

                ' Example with 12 cycles: AmountPerCycle 10 and no yearly amount gives
                ' YearlyAmount 120; YearlyAmount 120 and no per-cycle amount gives 10. If both are
                ' positive, or both are zero or less, both are kept as they are.
                If dblMonthlyAmount > 0 And dblYearlyAmount <= 0 Then
                    dblYearlyAmount = dblMonthlyAmount * intCycle
                ElseIf dblYearlyAmount > 0 And dblMonthlyAmount <= 0 Then
                    dblMonthlyAmount = dblYearlyAmount / intCycle
                End If

                drBilling("YearlyAmount") = dblYearlyAmount
                drBilling("AmountPerCycle") = dblMonthlyAmount

            End If
        Next


    End Sub

    ''' <summary>
    ''' Turns each one-sided relation row into a mirrored pair. The source row becomes the Employee
    ''' side (type 2), and a row for the related profile becomes the Employer side (type 1), either
    ''' by filling a placeholder row for that profile or by adding a new one. Placeholder rows that
    ''' are still unrelated at the end are removed.
    ''' </summary>
    Private Sub BuildProfileRelationsTable(ByRef ds As DataSet)
        'This method duplicates the relations table and switches the ID's
        Dim dsEmployeeRow As DataRow

        'Create Employee records from the present Employer records.
        Dim objSetOrgAsMainContactSetting As WC_ConversionSetting = Me.GetConversionSettingFromEnum(ConversionSettingEnum.Set_Organization_As_Main_Contact_For_Related_Profiles)
        Dim blnSetOrganizationAsMainContact As Boolean = True
        If objSetOrgAsMainContactSetting.Value IsNot Nothing Then
            blnSetOrganizationAsMainContact = CBool(objSetOrgAsMainContactSetting.Value)
        End If

        ' Rows with no Conv_IsOrg value are treated as False, so the filter below includes them.
        Dim lstEmployers As List(Of DataRow) = (From row As DataRow In ds.Tables("ProfileRelations")
                                Where row.IsNull("Conv_IsOrg")
                                Select row).ToList

        For Each drEmployer As DataRow In lstEmployers
            drEmployer("Conv_IsOrg") = False
        Next

        ' Only rows with a ProfileID, a RelProfileID and Conv_IsOrg False are mirrored; rows
        ' marked True are left as they are. The list is fixed before any row is added.
        Dim lstNewEmployees As List(Of DataRow) = (From row As DataRow In ds.Tables("ProfileRelations").Rows
                                Where row("ProfileID").ToString.Length > 0 And row.IsNull("RelProfileID") = False And row("Conv_IsOrg") = False
                                Select row).ToList

        'For those rows that have a relationship with a profile, just add the
        'revers of the presumably primary Employer > Employee relationship
        For Each drNewEmployee As DataRow In lstNewEmployees
            ' The IDs are swapped: the mirror row belongs to the related profile and points back
            ' at the source profile. Example: ProfileID 10 with RelProfileID 500 produces a row
            ' with ProfileID 500 and RelProfileID 10.
            Dim lngNewRelProfileId As Integer = CInt(drNewEmployee("ProfileID"))
            Dim lngNewProfileId As Integer = CInt(drNewEmployee("RelProfileID"))
            ' A placeholder is a row for the related profile with neither RelProfileID nor
            ' InvRelationType set; the first one found is reused instead of adding a row.
            dsEmployeeRow = (From row As DataRow In ds.Tables("ProfileRelations").Rows
                            Where row("ProfileID") = lngNewProfileId _
                            And row.IsNull("RelProfileID") = True _
                            And row.IsNull("InvRelationType") = True Select row).FirstOrDefault

            If dsEmployeeRow IsNot Nothing Then

                ' The placeholder becomes the Employer side pointing at the source profile, with
                ' Employee as its inverse.
                dsEmployeeRow("RelProfileID") = lngNewRelProfileId
                dsEmployeeRow("RelationTypeID") = 1
                dsEmployeeRow("RelationType") = const_Employer
                dsEmployeeRow("InvRelationTypeID") = 2
                dsEmployeeRow("InvRelationType") = const_Employee
                'Added check so we don't change in the input table excepts, the select case.  If the first row does specify the first row is the main contact we assign it that way, otherwise we don't touch it.
                'handles Duplicate MainContact being specified.
                If Not drNewEmployee.IsNull("MainContact") Then
                    If drNewEmployee("MainContact") = True Then
                        dsEmployeeRow("MainContact") = True
                        dsEmployeeRow("ReceivesCommunication") = True
                    End If
                End If

                'Added the change here so that any ReceivesCommunication value indicated is in the new usperset version of the record
                'While also NOT modifying the start table values.
                If drNewEmployee.IsNull("ReceivesCommunication") = False Then
                    If drNewEmployee("ReceivesCommunication") = True Then
                        dsEmployeeRow("ReceivesCommunication") = True
                    End If
                    ' When the source row explicitly says it is not the main contact, its
                    ' ReceivesCommunication is cleared, though the mirror row may already have
                    ' been set to receive communication.
                    If drNewEmployee.IsNull("MainContact") = False AndAlso drNewEmployee("MainContact") = False Then drNewEmployee("ReceivesCommunication") = False
                End If

                ' With the setting on, which is the default, the source row is always made main
                ' contact with communication, overriding the clearing above.
                If blnSetOrganizationAsMainContact = True Then
                    drNewEmployee("MainContact") = True
                    drNewEmployee("ReceivesCommunication") = True
                End If


                ' The source row is labelled Employee with Employer as its inverse, the opposite
                ' of its mirror row.
                drNewEmployee("RelationTypeID") = 2
                drNewEmployee("RelationType") = const_Employee
                drNewEmployee("InvRelationTypeID") = 1
                drNewEmployee("InvRelationType") = const_Employer
            Else

                ' No placeholder exists, so a new mirror row is built with the same Employer
                ' labels and the same flag rules as the branch above.
                dsEmployeeRow = ds.Tables("ProfileRelations").NewRow
                dsEmployeeRow("ProfileID") = lngNewProfileId
                dsEmployeeRow("RelProfileID") = lngNewRelProfileId
                dsEmployeeRow("RelationTypeID") = 1
                dsEmployeeRow("RelationType") = const_Employer
                dsEmployeeRow("InvRelationTypeID") = 2
                dsEmployeeRow("InvRelationType") = const_Employee
                If drNewEmployee.IsNull("MainContact") = False Then
                    If drNewEmployee("MainContact") = True Then
                        dsEmployeeRow("MainContact") = True
                        dsEmployeeRow("ReceivesCommunication") = True
                    End If
                End If
                If drNewEmployee.IsNull("ReceivesCommunication") = False Then
                    If drNewEmployee("ReceivesCommunication") = True Then
                        dsEmployeeRow("ReceivesCommunication") = True
                        ' In this branch the source row's ReceivesCommunication is cleared only
                        ' when it was True and MainContact is explicitly False.
                        If drNewEmployee.IsNull("MainContact") = False AndAlso drNewEmployee("MainContact") = False Then drNewEmployee("ReceivesCommunication") = False
                    End If
                End If


                If blnSetOrganizationAsMainContact = True Then
                    drNewEmployee("MainContact") = True
                    drNewEmployee("ReceivesCommunication") = True
                End If
                drNewEmployee("RelationTypeID") = 2
                drNewEmployee("RelationType") = const_Employee
                drNewEmployee("InvRelationTypeID") = 1
                drNewEmployee("InvRelationType") = const_Employer
                ' Added to the table only now; since the list was fixed earlier, the new row is
                ' not processed again.
                ds.Tables("ProfileRelations").Rows.Add(dsEmployeeRow)

            End If


        Next

        ' Any row still lacking a RelProfileID, such as an unused placeholder, is removed so that
        ' only complete relations remain.
        Dim lstFoo As List(Of DataRow) = (From row As DataRow In ds.Tables("ProfileRelations").Rows
                                          Where row.IsNull("RelProfileID") Select row).ToList
        For Each rowToDelete As DataRow In lstFoo
            ds.Tables("ProfileRelations").Rows.Remove(rowToDelete)
        Next


    End Sub

    ''' <summary>
    ''' For line items that name an Item but have no ItemNum, fills ItemNum and Descr from the
    ''' RevenueItems row with that ItemName. It then sets Amount to UnitPrice times Quantity,
    ''' rounded to 2 places, on every line that has both.
    ''' </summary>
    Private Sub UpdateInvoiceLineItems(ByRef ds As DataSet)

        ' Rows that already carry an ItemNum are left alone, so explicit item numbers in the file
        ' win.
        Dim lstItemWithoutSeed As List(Of DataRow) = (From row As DataRow In ds.Tables("InvoiceLineItem").Rows
                    Where row("Item").ToString.Length > 0 And row.IsNull("ItemNum") Select row).ToList

        For Each InvoiceRow As DataRow In lstItemWithoutSeed
            'Only update if is null and item has a value.

            Try
                Dim strName As String = InvoiceRow("Item")
                Dim drLineItem As DataRow = (From row As DataRow In ds.Tables("RevenueItems").Rows
                                             Where row("ItemName") = strName Select row).FirstOrDefault

                ' If no RevenueItems row matches, drLineItem is Nothing, this line throws, and the
                ' Catch below leaves the line without an ItemNum.
                InvoiceRow("ItemNum") = drLineItem("ItemNum")
                InvoiceRow("Descr") = drLineItem("Descr")

            Catch ex As Exception
                Dim strDebug As String = ex.Message
                'Ignore error
            End Try
        Next

        Dim lstItemAmountWithoutSeeds As List(Of DataRow) = (From row As DataRow In ds.Tables("InvoiceLineItem").Rows
                                                            Where row.IsNull("UnitPrice") = False And row.IsNull("Quantity") = False Select row).ToList

        For Each invoiceRow As DataRow In lstItemAmountWithoutSeeds
            Dim dblUnitPrice As Double = invoiceRow("UnitPrice")
            Dim dblQuantity As Double = invoiceRow("Quantity")

            ' Example: UnitPrice 19.99 and Quantity 3 give Amount 59.97. This overwrites any
            ' Amount supplied in the file for that line.
            invoiceRow("Amount") = Math.Round(dblUnitPrice * dblQuantity, 2)
        Next
    End Sub

    ''' <summary>
    ''' Sets each PaymentHeader Amount to the sum of its InvoicePayments rows, then each Invoice
    ''' AmountPaid to the sum of the header Amounts linked to it, then maps payment type names to
    ''' IDs on both tables. Header amounts must be computed first, because the invoice totals read
    ''' them.
    ''' </summary>
    Private Sub UpdatePayments(ByRef ds As DataSet)
        'Get the sum of each Payment id
        Dim intCurrentHeaderID As Integer
        intCurrentHeaderID = -1
        For Each drPayment As DataRow In ds.Tables("PaymentHeader").Rows
            Dim decPaymentAmount As Decimal = 0
            ' Example: header 7 with InvoicePayments amounts of 40 and 60 gets Amount 100; a
            ' header with no payments gets 0.
            intCurrentHeaderID = CInt(drPayment("PaymentHeaderID"))
            Dim lstPaymentAmounts As List(Of Object) = (From row As DataRow In ds.Tables("InvoicePayments").Rows
                                                       Where row("PaymentHeaderID") = intCurrentHeaderID
                                                       Select row("Amount")).ToList

            'Convert the payment amounts to decimals, default the decimal amount to zero and add each to the decimal amount.

            For Each payAmount As Decimal In lstPaymentAmounts
                ' Each Amount is converted to Decimal as it is read, so a null amount on a
                ' matching row throws.
                decPaymentAmount = decPaymentAmount + payAmount
            Next

            'Update the payment amount with the sum of payment amounts.
            drPayment("Amount") = decPaymentAmount

            If drPayment.IsNull("Conv_PaymentType") = False Then
                drPayment("PaymentTypeID") = GetPaymentTypeID(drPayment("Conv_PaymentType"))
            End If

        Next

        'Update Invoice amount paid
        If ds.Tables.IndexOf("Invoice") > -1 Then
            ' Example: an invoice linked through InvoicePayments to headers 7 and 8 gets
            ' AmountPaid equal to the sum of those two headers' Amounts.
            For Each drInvoice As DataRow In ds.Tables("Invoice").Rows
                Dim intInvoiceNum As Integer = CInt(drInvoice("InvoiceNum"))
                Dim lstPaymentIDs = (From row As DataRow In ds.Tables("InvoicePayments").Rows
                                           Where row("InvoiceNumber") = intInvoiceNum
                                           Select row("PaymentHeaderID")).ToList

                'Now total the invoice amounts paid.
                Dim dblAmountPaid As Double = 0
                For Each intCurrentInvoicePaymentHeaderID As Integer In lstPaymentIDs
                    Dim intInvoicePaymentHeaderID As Integer = intCurrentInvoicePaymentHeaderID
                    Dim objAmount = (From row As DataRow In ds.Tables("PaymentHeader").Rows
                                    Where row("PaymentHeaderID") = intInvoicePaymentHeaderID
                                    Select row("Amount")).FirstOrDefault

                    ' Each linked header's Amount is added once per InvoicePayments row that links
                    ' it to this invoice.
                    dblAmountPaid += objAmount
                Next

                'Update the total amount paid for the current invoice.
                drInvoice("AmountPaid") = dblAmountPaid
            Next

        End If

        ' Payment rows carry their own PaymentType text, mapped to an ID in the same way as the
        ' headers.
        For Each drPayment As DataRow In ds.Tables("InvoicePayments").Rows

            'check payment type
            If drPayment.IsNull("PaymentType") = False Then
                drPayment("PaymentTypeID") = GetPaymentTypeID(drPayment("PaymentType"))
            End If

        Next
    End Sub

    ''' <summary>
    ''' Maps a payment type name to an ID, ignoring case and surrounding spaces: cash 1, check 2,
    ''' credit card or creditcard 3, and anything else 0.
    ''' </summary>
    Private Function GetPaymentTypeID(ByRef paymentType As String) As Integer
        ' Example: " Credit Card " becomes "credit card" and maps to 3.
        paymentType = paymentType.Trim.ToLower

        Dim paymentTypeID As Integer = 0

        Select Case paymentType
            Case "cash"
                paymentTypeID = 1
            Case "check"
                paymentTypeID = 2
            Case "credit card", "creditcard"
                paymentTypeID = 3
        End Select

        Return paymentTypeID

    End Function

    ''' <summary>
    ''' Sets each EventPrice ItemNum from the RevenueItems row whose ItemName equals
    ''' Conv_RevenueItem; a name with no match assigns the Nothing returned by FirstOrDefault.
    ''' </summary>
    Private Sub UpdateEventItemLineItemNumbers(ByRef ds As DataSet)

        Dim lstItemLineNumsWithoutSeeds As List(Of DataRow) = (From row As DataRow In ds.Tables("EventPrice").Rows
                   Where row("Conv_RevenueItem").ToString.Length > 0 Select row).ToList

        For Each drEventPrice As DataRow In lstItemLineNumsWithoutSeeds
            Dim _ConvStrRevItem As String = drEventPrice("Conv_RevenueItem")
            Dim objItemNum = (From row As DataRow In ds.Tables("RevenueItems").Rows
                          Where row("ItemName") = _ConvStrRevItem Select row("ItemNum")).FirstOrDefault

            drEventPrice("ItemNum") = objItemNum

        Next

    End Sub

    ''' <summary>
    ''' Resolves the Billing RevenueItem name to an ItemNum for rows that have a name but no
    ''' ItemNum; rows that already have an ItemNum keep it.
    ''' </summary>
    Private Sub UpdateBillingItemNumbers(ByRef ds As DataSet)
        Try
            Dim lstItemNumsWithoutSeeds As List(Of DataRow) = (From row As DataRow In ds.Tables("Billing").Rows
                                                               Where row("RevenueItem").ToString.Length > 0 And row.IsNull("ItemNum") Select row).ToList

            For Each drBilling As DataRow In lstItemNumsWithoutSeeds
                Dim strName As String = drBilling("RevenueItem")
                Dim objItemNum = (From row As DataRow In ds.Tables("RevenueItems").Rows
                                  Where row("ItemName") = strName Select row("ItemNum")).FirstOrDefault
                Dim objUnitPrice = (From row As DataRow In ds.Tables("RevenueItems").Rows
                                    Where row("ItemName") = strName Select row("UnitPrice")).FirstOrDefault
                drBilling("ItemNum") = objItemNum
            Next

        Catch ex As Exception
            ' Wraps any lookup failure in an exception whose message names the likely cause,
            ' keeping the original as the inner exception.
            Throw New Exception("Error updating billing item numbers. Be sure RevenueItems.RevenueItem has values for all RevenueItem columns referenced in other tables.", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the working columns and the Conv_Affiliations table that earlier steps used; each
    ''' removal is skipped when its table or column is absent.
    ''' </summary>
    Private Sub RemovePlaceHolderColumns(ByRef ds As DataSet)

        ' The same variable holds a table index and then a column index; each table check re-reads
        ' it before use.
        Dim intColumnIndex As Integer = -1

        'Remove the extra column from the ProfileRelationsTable.
        intColumnIndex = ds.Tables.IndexOf("ProfileRelations")

        If intColumnIndex > -1 Then

            intColumnIndex = -1
            intColumnIndex = ds.Tables("ProfileRelations").Columns.IndexOf("Conv_PlaceHolder")
            If intColumnIndex > -1 Then ds.Tables("ProfileRelations").Columns.RemoveAt(intColumnIndex)

            intColumnIndex = -1
            intColumnIndex = ds.Tables("ProfileRelations").Columns.IndexOf("Conv_IsOrg")
            If intColumnIndex > -1 Then ds.Tables("ProfileRelations").Columns.RemoveAt(intColumnIndex)

            intColumnIndex = -1
            intColumnIndex = ds.Tables("ProfileRelations").Columns.IndexOf("Conv_Relation")
            If intColumnIndex > -1 Then ds.Tables("ProfileRelations").Columns.RemoveAt(intColumnIndex)
        End If

        'Remove the extra column from the Billing Table.
        intColumnIndex = -1
        intColumnIndex = ds.Tables.IndexOf("Billing")

        If intColumnIndex > -1 Then
            intColumnIndex = -1
            intColumnIndex = ds.Tables("Billing").Columns.IndexOf("Conv_CyclesPerYear")
            If intColumnIndex > -1 Then ds.Tables("Billing").Columns.RemoveAt(intColumnIndex)
        End If

        'Remove the extra column from the EventPrice table.
        intColumnIndex = -1
        intColumnIndex = ds.Tables.IndexOf("EventPrice")

        If intColumnIndex > -1 Then
            intColumnIndex = -1
            intColumnIndex = ds.Tables("EventPrice").Columns.IndexOf("Conv_RevenueItem")
            If intColumnIndex > -1 Then ds.Tables("EventPrice").Columns.RemoveAt(intColumnIndex)
        End If

        'Remove the affiliations table from the dataset.
        intColumnIndex = -1
        ' The whole Conv_Affiliations table goes, since BuildAffiliationTables has already copied
        ' its content into AffCodeType and Affiliation.
        intColumnIndex = ds.Tables.IndexOf("Conv_Affiliations")
        If intColumnIndex > -1 Then ds.Tables.RemoveAt(intColumnIndex)

        'Remove columns used for holding processing values
        intColumnIndex = -1
        intColumnIndex = ds.Tables.IndexOf("Profile")
        If intColumnIndex > -1 Then
            intColumnIndex = -1
            intColumnIndex = ds.Tables("Profile").Columns.IndexOf("Conv_DateJoined")
            If intColumnIndex > -1 Then ds.Tables("Profile").Columns.RemoveAt(intColumnIndex)

            intColumnIndex = -1
            intColumnIndex = ds.Tables("Profile").Columns.IndexOf("Conv_DateDropped")
            If intColumnIndex > -1 Then ds.Tables("Profile").Columns.RemoveAt(intColumnIndex)

            intColumnIndex = -1
            intColumnIndex = ds.Tables("Profile").Columns.IndexOf("Conv_DateReJoined")
            If intColumnIndex > -1 Then ds.Tables("Profile").Columns.RemoveAt(intColumnIndex)

            intColumnIndex = -1
            intColumnIndex = ds.Tables("Profile").Columns.IndexOf("Conv_DateReDropped")
            If intColumnIndex > -1 Then ds.Tables("Profile").Columns.RemoveAt(intColumnIndex)

            intColumnIndex = -1
            intColumnIndex = ds.Tables("Profile").Columns.IndexOf("Conv_DroppedDescr")
            If intColumnIndex > -1 Then ds.Tables("Profile").Columns.RemoveAt(intColumnIndex)

        End If

        'Remove the extra column from the PaymentHeader table.
        intColumnIndex = -1
        intColumnIndex = ds.Tables.IndexOf("PaymentHeader")

        If intColumnIndex > -1 Then
            intColumnIndex = -1
            intColumnIndex = ds.Tables("PaymentHeader").Columns.IndexOf("Conv_PaymentType")
            If intColumnIndex > -1 Then ds.Tables("PaymentHeader").Columns.RemoveAt(intColumnIndex)
        End If


        'Remove the extra column from my ProfileCustomFields
        intColumnIndex = -1
        intColumnIndex = ds.Tables.IndexOf("ProfileCustomFields")

        If intColumnIndex > -1 Then
            intColumnIndex = -1
            intColumnIndex = ds.Tables("ProfileCustomFields").Columns.IndexOf("Conv_Name")
            If intColumnIndex > -1 Then ds.Tables("ProfileCustomFields").Columns.RemoveAt(intColumnIndex)
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds AffCodeType and Affiliation from scratch: it clears both, adds the default
    ''' affiliations from the setting, creates one AffCodeType per distinct AffiliationGroup, then
    ''' one Affiliation per Conv_Affiliations row linked to its group's new ID. Rows already in
    ''' AffCodeType or Affiliation are discarded.
    ''' </summary>
    Private Sub BuildAffiliationTables(ByRef ds As DataSet)
        Dim dsNewAffiliationRow As DataRow
        Dim dsNewAffCodeTypeRow As DataRow

        Dim intAffiliationIndex As Integer = ds.Tables.IndexOf("Conv_Affiliations")
        Dim intAffCodeIndex As Integer = ds.Tables.IndexOf("AffCodeType")
        Dim intAffIndex As Integer = ds.Tables.IndexOf("Affiliation")

        'Add all affiliations.
        ds.Tables(intAffCodeIndex).Clear()
        ' After the clear, moving the seed and step to -1 and back to 1 restarts the generated
        ' AffCodeTypeID values at 1 for the rows added below.
        ds.Tables(intAffCodeIndex).Columns("AffCodeTypeID").AutoIncrementSeed = -1
        ds.Tables(intAffCodeIndex).Columns("AffCodeTypeID").AutoIncrementStep = -1
        ds.Tables(intAffCodeIndex).Columns("AffCodeTypeID").AutoIncrementSeed = 1
        ds.Tables(intAffCodeIndex).Columns("AffCodeTypeID").AutoIncrementStep = 1

        ' Same reset for AffID, so the default affiliations added next get 1, 2 and so on, and the
        ' imported ones continue from there.
        ds.Tables(intAffIndex).Clear()
        ds.Tables(intAffIndex).Columns("AffID").AutoIncrementSeed = -1
        ds.Tables(intAffIndex).Columns("AffID").AutoIncrementStep = -1
        ds.Tables(intAffIndex).Columns("AffID").AutoIncrementSeed = 1
        ds.Tables(intAffIndex).Columns("AffID").AutoIncrementStep = 1

        ' The defaults are added before the imported groups, so they take the lowest AffID values;
        ' each is added with AffCodeTypeID 0.
        Dim objDefaultAffiliationsSetting = GetConversionSettingFromEnum(ConversionSettingEnum.Create_Default_Affiliations)

        If objDefaultAffiliationsSetting.Values.Count > 0 Then
            AddCustomAffiliations(ds, objDefaultAffiliationsSetting)
        End If

        If intAffiliationIndex > -1 Then

            ' Example: groups Board, Region and Board give two AffCodeType rows, with IDs 1 and 2.
            Dim lstAffiliations = (From dr As DataRow In ds.Tables(intAffiliationIndex).Rows
                            Select dr("AffiliationGroup")).Distinct

            ' Each group value is converted to String here, so a null group throws.
            For Each strAffiliation As String In lstAffiliations

                'Add the distinct affiliation group types to the AffCodeTypes table.
                dsNewAffCodeTypeRow = ds.Tables(intAffCodeIndex).NewRow
                dsNewAffCodeTypeRow("AffCodeType") = strAffiliation
                dsNewAffCodeTypeRow("ChangedBy") = "BelbeNix Conversion"
                ds.Tables(intAffCodeIndex).Rows.Add(dsNewAffCodeTypeRow)

            Next

            'Add the affiliations to the Affiliation table.
            For Each drAffiliation As DataRow In ds.Tables(intAffiliationIndex).Rows

                dsNewAffiliationRow = ds.Tables(intAffIndex).NewRow
                Dim strAffiliationGroup As String = drAffiliation("AffiliationGroup")

                ' Finds the generated ID by the group's text, which works because each group was
                ' added exactly once above.
                Dim objAffCodeTypeID = (From dr As DataRow In ds.Tables(intAffCodeIndex).Rows
                                        Where dr("AffCodeType") = strAffiliationGroup Select dr("AffCodeTypeID")).FirstOrDefault

                dsNewAffiliationRow("AffCode") = drAffiliation("AffiliationCode")
                dsNewAffiliationRow("Descr") = drAffiliation("CodeDescription")
                dsNewAffiliationRow("AffCodeTypeID") = objAffCodeTypeID
                ds.Tables(intAffIndex).Rows.Add(dsNewAffiliationRow)

            Next
        End If

    End Sub


    ''' <summary>
    ''' Fills ASF and ReportName on every profile. An organization takes OrgName for both; a person
    ''' gets "Last, First" and "First Last", or just the one name present. When both names are
    ''' empty, the existing values are kept.
    ''' </summary>
    Private Sub UpdateProfileTable(ByRef ds As DataSet)
        'Update the name of organizations.
        Dim intProfileIndex As Integer = ds.Tables.IndexOf("Profile")
        Dim blnIsOrg As Boolean = False

        For Each drProfile As DataRow In ds.Tables(intProfileIndex).Rows
            Dim lngProfileID As Integer = CInt(drProfile("ProfileId"))

            ' A null OrgInd counts as a person.
            If drProfile.IsNull("OrgInd") Then
                blnIsOrg = False
            Else
                blnIsOrg = CBool(drProfile("OrgInd"))
            End If

            'If this is an organization use the organization name for all names.
            If blnIsOrg Then
                drProfile("ASF") = drProfile("OrgName")
                drProfile("ReportName") = drProfile("OrgName")
            Else

                ' Example: FirstName Ann and LastName Smith give ASF "Smith, Ann" and ReportName
                ' "Ann Smith".
                If drProfile("FirstName").ToString.Length > 0 And drProfile("LastName").ToString.Length > 0 Then

                    drProfile("ASF") = drProfile("LastName") + ", " + drProfile("FirstName")
                    drProfile("ReportName") = drProfile("FirstName") + " " + drProfile("LastName")

                ElseIf drProfile("FirstName").ToString.Length > 0 And drProfile("LastName").ToString.Length <= 0 Then

                    ' With only a first name, both fields become that name; the next branch does
                    ' the same for a last name alone.
                    drProfile("ASF") = drProfile("FirstName")
                    drProfile("ReportName") = drProfile("FirstName")

                ElseIf drProfile("LastName").ToString.Length > 0 And drProfile("FirstName").ToString.Length <= 0 Then

                    drProfile("ASF") = drProfile("LastName")
                    drProfile("ReportName") = drProfile("LastName")

                End If

            End If
        Next
    End Sub

    ''' <summary>
    ''' Adds a PhoneType row for each distinct PhoneType value used in ProfilePhone, with a
    ''' description of that value plus " Number", for example "Cell Number".
    ''' </summary>
    Private Sub BuildPhoneTypeTable(ByRef ds As DataSet)
        Dim intPhoneIndex As Integer = ds.Tables.IndexOf("ProfilePhone")
        Dim intPhoneTypeIndex As Integer = ds.Tables.IndexOf("PhoneType")

        Dim lstPhoneTypes = (From dr As DataRow In ds.Tables(intPhoneIndex).Rows
                             Select dr("PhoneType")).Distinct

        'Add a PhoneType when discovered. i.e.there is a row in ProfilePhone table that references the phone type.
        For Each strPhoneType As String In lstPhoneTypes
            Dim dr = ds.Tables(intPhoneTypeIndex).NewRow
            dr("PhoneType") = strPhoneType
            dr("PhoneTypeDescr") = strPhoneType & " Number"
            ds.Tables(intPhoneTypeIndex).Rows.Add(dr)
        Next
    End Sub

    ''' <summary>
    ''' Reformats the phone columns of Profile and the Phone column of ProfilePhone through
    ''' WC_PhoneUtilities.GetProperPhoneFromString, cutting results to the column's MaxLength.
    ''' </summary>
    Private Sub FormatPhoneNumbers(ByRef ds As DataSet)

        Dim strOriginalPhone As String
        Dim strFormattedPhone As String
        ' Only the listed column names that actually exist in Profile are processed, so missing
        ' ones are skipped silently.
        Dim dsColumns As New List(Of String)
        dsColumns.Add("WorkPhone")
        dsColumns.Add("HomePhone")
        dsColumns.Add("CellPhone")
        dsColumns.Add("MobilePhone")
        dsColumns.Add("Fax")
        dsColumns.Add("FaxNumber")

        Dim intProfile As Integer = ds.Tables.IndexOf("Profile")

        If intProfile > -1 Then
            For Each drProfile As DataRow In ds.Tables(intProfile).Rows
                For Each strColumn As String In dsColumns
                    If ds.Tables(intProfile).Columns.IndexOf(strColumn) > -1 AndAlso drProfile.IsNull(strColumn) = False Then
                        strOriginalPhone = CStr(drProfile(strColumn))
                        If strOriginalPhone.Length > 0 Then
                            strFormattedPhone = WC_PhoneUtilities.GetProperPhoneFromString(strOriginalPhone)
                            ' When the formatted text is longer than the column allows, the end is
                            ' cut off so the value still fits the column.
                            If strFormattedPhone.Length <= ds.Tables(intProfile).Columns(strColumn).MaxLength Then
                                drProfile(strColumn) = strFormattedPhone
                            Else
                                drProfile(strColumn) = strFormattedPhone.Substring(0, ds.Tables(intProfile).Columns(strColumn).MaxLength)
                            End If

                        End If
                    End If
                Next
            Next

        End If


        'Format the phone numbers for the ProfilePhone table.
        Dim intProfilePhone As Integer = ds.Tables.IndexOf("ProfilePhone")

        ' The same formatting and truncation, applied to the single Phone column of ProfilePhone.
        If intProfilePhone > -1 Then
            For Each drPhone As DataRow In ds.Tables(intProfilePhone).Rows
                Dim strColumn As String = "Phone"
                If ds.Tables(intProfilePhone).Columns.IndexOf(strColumn) > -1 AndAlso drPhone.IsNull(strColumn) = False Then
                    strOriginalPhone = CStr(drPhone(strColumn))
                    If strOriginalPhone.Length > 0 Then
                        strFormattedPhone = WC_PhoneUtilities.GetProperPhoneFromString(strOriginalPhone)
                        If strFormattedPhone.Length <= ds.Tables(intProfilePhone).Columns(strColumn).MaxLength Then
                            drPhone(strColumn) = strFormattedPhone
                        Else
                            drPhone(strColumn) = strFormattedPhone.Substring(0, ds.Tables(intProfilePhone).Columns(strColumn).MaxLength)

                        End If

                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Adds one Affiliation row per value in the setting and notes whether All, Member or Prospect
    ''' is among them, ignoring case. For each one found, it links matching profiles in AffPro:
    ''' every profile for All, only those with Member true for Member, and only those with Prospect
    ''' true for Prospect. A link is skipped when the profile already has one.
    ''' </summary>
    Private Sub AddCustomAffiliations(ByRef ds As DataSet, ByVal objAffiliationsSettings As WC_ConversionSetting)
        Dim intAffiliationIndex As Integer = ds.Tables.IndexOf("Affiliation")
        Dim blnHasAll As Boolean = False
        Dim blnHasMember As Boolean = False
        Dim blnHasProspect As Boolean = False

        If intAffiliationIndex > -1 Then
            'Add each custom affiliation of the passed in setting and check for All or Member or Prospect
            Dim drAffiliation As DataRow
            ' Does nothing unless an Affiliation table exists; the profile-linking blocks also
            ' expect Profile and AffPro tables.
            For Each objValue As WC_StringValue In objAffiliationsSettings.Values
                drAffiliation = ds.Tables(intAffiliationIndex).NewRow
                drAffiliation("AffCode") = objValue.ToString
                drAffiliation("Descr") = objValue.ToString & " Profile"
                ' Default affiliations get AffCodeTypeID 0, outside the 1-based IDs given to
                ' imported groups.
                drAffiliation("AffCodeTypeID") = 0
                ds.Tables(intAffiliationIndex).Rows.Add(drAffiliation)

                ' Detection ignores case, but the AffPro rows added below always use "All",
                ' "Member" or "Prospect" as written here.
                If objValue.ToString.ToLower = "all" Then blnHasAll = True
                If objValue.ToString.ToLower = "member" Then blnHasMember = True
                If objValue.ToString.ToLower = "prospect" Then blnHasProspect = True

            Next

            If blnHasAll Then
                'get profile table
                Dim intProfile As Integer = ds.Tables.IndexOf("Profile")
                'Get Affiliation Profile link table
                Dim intAffiliationProfile As Integer = ds.Tables.IndexOf("AffPro")
                'Loop through each  profile in the table
                Dim lstProfileIDsAll = (From dr As DataRow In ds.Tables(intProfile).Rows
                                     Select dr("ProfileId")).Distinct

                'for each profile id in the profile table make sure that an affiliation with
                'the "All" affiliation is applied.

                For Each intCurrentProfileID As Integer In lstProfileIDsAll
                    Dim intProfileID As Integer = intCurrentProfileID
                    ' Counts existing links for this profile with AffCode "All", so running with
                    ' links already in the file adds no duplicates.
                    Dim intProfileCount = (From dr As DataRow In ds.Tables(intAffiliationProfile).Rows
                                           Where dr("AffCode") = "All" And dr("ProfileID") = intProfileID).Count
                    If intProfileCount <= 0 Then
                        'add "All" affiliation
                        Dim drNewAffiliation As DataRow = ds.Tables(intAffiliationProfile).NewRow
                        drNewAffiliation("AffCode") = "All"
                        ' ProfileID is written as text; the column's own type decides how it is
                        ' stored.
                        drNewAffiliation("ProfileID") = intProfileID.ToString
                        ds.Tables(intAffiliationProfile).Rows.Add(drNewAffiliation)

                    End If
                Next

            End If

            ' Same linking for Member, restricted to profiles whose Member value is True.
            If blnHasMember Then
                'get profile table
                Dim intProfile As Integer = ds.Tables.IndexOf("Profile")
                'Get Affiliation Profile link table
                Dim intAffiliationProfile As Integer = ds.Tables.IndexOf("AffPro")
                'Loop through each  profile in the table
                Dim lstProfileIDsMember = (From dr As DataRow In ds.Tables(intProfile).Rows
                                           Where dr("Member") = True
                                     Select dr("ProfileId")).Distinct

                'for each profile id in the profile table make sure that an affiliation with
                'the "Member" affiliation is applied.
                For Each intCurrentProfileID As Integer In lstProfileIDsMember
                    Dim intProfileID As Integer = intCurrentProfileID
                    Dim intProfileCount = (From dr As DataRow In ds.Tables(intAffiliationProfile).Rows
                                           Where dr("AffCode") = "Member" And dr("ProfileID") = intProfileID).Count
                    If intProfileCount <= 0 Then
                        'add "Member" affiliation, and correct profile ID.
                        Dim drNewAffiliation As DataRow = ds.Tables(intAffiliationProfile).NewRow
                        drNewAffiliation("AffCode") = "Member"
                        drNewAffiliation("ProfileID") = intProfileID.ToString
                        ds.Tables(intAffiliationProfile).Rows.Add(drNewAffiliation)
                    End If
                Next
            End If

            ' Same linking for Prospect, restricted to profiles whose Prospect value is True.
            If blnHasProspect Then
                'get profile table
                Dim intProfile As Integer = ds.Tables.IndexOf("Profile")
                'Get Affiliation Profile link table
                Dim intAffiliationProfile As Integer = ds.Tables.IndexOf("AffPro")
                'Loop through each  profile in the table
                Dim lstProfileIDsProspect = (From dr As DataRow In ds.Tables(intProfile).Rows
                                             Where dr("Prospect") = True
                                     Select dr("ProfileId")).Distinct

                'for each profile id in the profile table make sure that an affiliation with
                'the "Prospect" affiliation is applied.

                For Each intCurrentProfileID As Integer In lstProfileIDsProspect
                    Dim intProfileID As Integer = intCurrentProfileID
                    Dim intProfileCount = (From dr As DataRow In ds.Tables(intAffiliationProfile).Rows
                                           Where dr("AffCode") = "Prospect" And dr("ProfileID") = intProfileID).Count
                    If intProfileCount <= 0 Then
                        'add "Prospect" affiliation, and correct profile ID.
                        Dim drNewAffiliation As DataRow = ds.Tables(intAffiliationProfile).NewRow
                        drNewAffiliation("AffCode") = "Prospect"
                        drNewAffiliation("ProfileID") = intProfileID.ToString
                        ds.Tables(intAffiliationProfile).Rows.Add(drNewAffiliation)
                    End If
                Next
            End If

        End If
    End Sub

    ''' <summary>
    ''' Keeps only custom field rows that have a FieldValue, renumbers their ID from 1, and when
    ''' Conv_Name exists resolves each row's CustomFieldID from the CustomFields row with that Name.
    ''' </summary>
    Private Sub UpdateProfileCustomFields(ByRef ds As DataSet)
        Dim intIndex As Integer = ds.Tables.IndexOf("ProfileCustomFields")

        ' The query is lazy and is evaluated by the loop below, before the table is cleared.
        Dim lstFilteredRows = (From dr As DataRow In ds.Tables(intIndex).Rows _
                       Where dr("FieldValue") <> String.Empty And dr.IsNull("FieldValue") = False _
                       Select dr)

        ' The clone has the same columns but no rows; it holds the kept rows while the original
        ' table is cleared.
        Dim dtClear As DataTable = New DataTable()
        dtClear = ds.Tables(intIndex).Clone
        dtClear.Clear()

        For Each dr As DataRow In lstFilteredRows
            dtClear.ImportRow(dr)
        Next

        ' After clearing, resetting the ID column's seed and step keeps its generated numbering
        ' from carrying on past the cleared rows; IDs are then set explicitly below.
        ds.Tables(intIndex).Clear()
        ds.Tables(intIndex).Columns("ID").AutoIncrementSeed = -1
        ds.Tables(intIndex).Columns("ID").AutoIncrementStep = -1
        ds.Tables(intIndex).Columns("ID").AutoIncrementSeed = 1
        ds.Tables(intIndex).Columns("ID").AutoIncrementSeed = 1

        Dim IntCount As Integer = 1

        ' Example: five rows of which two are blank leave three rows with IDs 1, 2 and 3, in their
        ' original order.
        For Each dr As DataRow In dtClear.Rows
            dr("ID") = IntCount
            ds.Tables(intIndex).ImportRow(dr)
            IntCount = IntCount + 1
        Next

        ' Names with no matching CustomFields row get the Nothing returned by FirstOrDefault as
        ' their CustomFieldID.
        If ds.Tables(intIndex).Columns.Contains("Conv_Name") Then
            For Each drProfileCustomField As DataRow In ds.Tables(intIndex).Rows
                Dim strCustFieldName As String = drProfileCustomField("Conv_Name")
                Dim objCustomFieldID = (From row As DataRow In ds.Tables("CustomFields").Rows
                                          Where row("Name") = strCustFieldName Select row("CustomFieldID")).FirstOrDefault

                drProfileCustomField("CustomFieldID") = objCustomFieldID
            Next
        End If

    End Sub

    ''' <summary>
    ''' Checks every CustomFields row: DisplayType must be one of three texts and DataType one of
    ''' String, Integer, Date or Decimal. Each distinct bad value is logged once and marks the
    ''' import invalid.
    ''' </summary>
    Private Sub ValidateCustomFields(ByRef ds As DataSet)

        Dim intIndex As Integer = ds.Tables.IndexOf("CustomFields")

        ' The comparison is exact, so case or spacing differences such as "textbox - singleline"
        ' count as invalid.
        Dim lstInvalidDisplayTypes = (From dr As DataRow In ds.Tables(intIndex).Rows
                                      Where dr("DisplayType") <> "Textbox - Singleline" And dr("DisplayType") <> "Textbox - Multiline" And dr("DisplayType") <> "Drop Down List"
                                      Select dr("DisplayType")).Distinct

        If lstInvalidDisplayTypes.Count > 0 Then
            For Each strDisplayType As String In lstInvalidDisplayTypes
                mbol_IsValid = False
                AddErrorMessage(strDisplayType & " is not a valid CustomFields.DisplayType.")
            Next

        End If

        Dim lstInvalidDataTypes = (From dr As DataRow In ds.Tables(intIndex).Rows
                                      Where dr("DataType") <> "String" And dr("DataType") <> "Integer" And dr("DataType") <> "Date" And dr("DataType") <> "Decimal"
                                      Select dr("DataType")).Distinct

        If lstInvalidDataTypes.Count > 0 Then
            For Each strDataType As String In lstInvalidDataTypes
                mbol_IsValid = False
                AddErrorMessage(strDataType & " is not a valid CustomFields.DataType.")
            Next

        End If

    End Sub

    ''' <summary>
    ''' Normalizes EventTime and EndTime on every EventList row through GetValidateEventTime and
    ''' writes the result back; null values are left alone.
    ''' </summary>
    Private Sub ValidateEventTimes(ByRef ds As DataSet)
        Dim intEventListIndex As Integer

        intEventListIndex = ds.Tables.IndexOf("EventList")

        For Each dr As DataRow In ds.Tables(intEventListIndex).Rows
            If dr.IsNull("EventTime") = False Then dr("EventTime") = GetValidateEventTime(dr("EventTime"), "EventList.EventTime", dr("EventID"))
            If dr.IsNull("EndTime") = False Then dr("EndTime") = GetValidateEventTime(dr("EndTime"), "EventList.EndTime", dr("EventID"))
        Next
    End Sub

    ''' <summary>
    ''' Accepts hour 0 to 19 with an optional leading zero, minutes 00 to 59, any single character,
    ''' then AM or PM; for example "9:30 PM" or "09:30 AM".
    ''' </summary>
    Private mobj_timeEx As New System.Text.RegularExpressions.Regex("^([0]?[0-9]|[1][0-9]):([0-5][0-9]).([AP]M)$")

    ''' <summary>
    ''' Working buffer shared by every GetValidateEventTime call; each call clears it before use.
    ''' </summary>
    Private mobj_SB As New System.Text.StringBuilder(1024)


    ''' <summary>
    ''' Returns the time trimmed and uppercased, appending the missing M when the text ends in a
    ''' bare A or P. Text that still fails the pattern is returned anyway, along with a warning that
    ''' names the column and EventID.
    ''' </summary>
    Private Function GetValidateEventTime(ByRef strTime As String, ByRef strTableColumn As String, ByRef strEventID As String) As String
        ' An empty time becomes noon, "12:00 PM", which the pattern accepts.
        If strTime.Length = 0 Then strTime = "12:00 PM"

        mobj_SB.Clear()
        mobj_SB.Append(strTime.Trim.ToUpper)


        If mobj_timeEx.IsMatch(mobj_SB.ToString) = False Then

            ' Example: "9:30 p" becomes "9:30 P", does not end in AM or PM, ends in P, and so
            ' becomes "9:30 PM", which matches.
            If Not (((mobj_SB(mobj_SB.Length - 2).ToString = "A") And (mobj_SB(mobj_SB.Length - 1).ToString = "M")) Or ((mobj_SB(mobj_SB.Length - 2).ToString = "P") And (mobj_SB(mobj_SB.Length - 1).ToString = "M"))) Then
                If ((mobj_SB(mobj_SB.Length - 1).ToString = "A") Or (mobj_SB(mobj_SB.Length - 1).ToString = "P")) Then
                    mobj_SB.Append("M")
                End If
            End If
        End If

        ' The pattern is checked again after the repair; a still-invalid value produces only a
        ' warning and does not clear mbol_IsValid.
        If mobj_timeEx.IsMatch(mobj_SB.ToString) = False Then
            AddErrorMessage("Warning! " & strTime & " is not a valid format for " & strTableColumn & ". Correct this manually! EventID: " & strEventID)
        End If

        Return mobj_SB.ToString
    End Function


    ''' <summary>
    ''' Merges ListingCategory rows that have the same Category text. The first row met for a name
    ''' is kept, its duplicates are marked for deletion, and Listing rows that point at a
    ''' duplicate's CategoryID are moved to the kept row's ID.
    ''' </summary>
    Private Sub BuildListingTables(ByRef ds As DataSet)
        Dim intListingIndex As Integer = ds.Tables.IndexOf("Listing")
        Dim intListingCatIndex As Integer = ds.Tables.IndexOf("ListingCategory")

        Dim lstDeleteRows As New List(Of DataRow)

        ' Rows already marked as duplicates are skipped, so a later copy never becomes the kept
        ' row.
        For Each dr As DataRow In ds.Tables(intListingCatIndex).Rows
            Dim drCategory As DataRow = dr
            If lstDeleteRows.Contains(drCategory) = False Then

                ' Example: categories 3 and 8 both named Food; when row 3 is visited, row 8 is
                ' marked and every listing with CategoryID 8 is changed to 3.
                For Each rowCat As DataRow In (From drow As DataRow In ds.Tables(intListingCatIndex) Where drow("Category") = drCategory("Category") And drow("CategoryID") <> drCategory("CategoryID") Select drow)
                    lstDeleteRows.Add(rowCat)
                    For Each rowexist As DataRow In (From drow As DataRow In ds.Tables(intListingIndex) Where drow("CategoryID") = rowCat("CategoryID") Select drow)
                        rowexist("CategoryID") = drCategory("CategoryID")
                    Next
                Next
            End If

        Next

        ' Delete is called only after the loops finish, since the loops above are still
        ' enumerating the table. Delete marks each row as deleted rather than removing it from the
        ' collection.
        For Each rowToDelete As DataRow In lstDeleteRows
            rowToDelete.Delete()
        Next


    End Sub


    ''' <summary>
    ''' Adds four typed AddressType rows: Default, Mailing as the mailing default, Home, and Billing
    ''' as the billing default. It creates the AddressType table first if the DataSet has none.
    ''' </summary>
    Private Sub BuildDefaultAddressTypes(ByRef ds As DataSet)
        Dim drDefault As dsAddressType.AddressTypeRow
        Dim drMailing As dsAddressType.AddressTypeRow
        Dim drHome As dsAddressType.AddressTypeRow
        Dim drBilling As dsAddressType.AddressTypeRow

        If ds.Tables.IndexOf("AddressType") <= -1 Then
            Dim dtAddress As New dsAddressType.AddressTypeDataTable
            dtAddress.TableName = "AddressType"
            ds.Tables.Add(dtAddress)
        End If

        drDefault = ds.Tables("AddressType").NewRow
        ' Only this typed row is used; the row created on the line above is replaced before it is
        ' ever added.
        drDefault = CType(ds.Tables("AddressType").NewRow, dsAddressType.AddressTypeRow)
        drDefault.AddressType = "Default"
        drDefault.Descr = "Default Address"

        drMailing = CType(ds.Tables("AddressType").NewRow, dsAddressType.AddressTypeRow)
        drMailing.AddressType = "Mailing"
        drMailing.Descr = "Mailing Address"
        drMailing.MailingDefault = True

        drHome = CType(ds.Tables("AddressType").NewRow, dsAddressType.AddressTypeRow)
        drHome.AddressType = "Home"
        drHome.Descr = "Home Address"

        drBilling = CType(ds.Tables("AddressType").NewRow, dsAddressType.AddressTypeRow)
        drBilling.AddressType = "Billing"
        drBilling.Descr = "Biling Address"
        drBilling.BillingDefault = True

        ' The rows are added in this order, so any generated IDs follow Default, Mailing, Home,
        ' Billing.
        ds.Tables("AddressType").Rows.Add(drDefault)
        ds.Tables("AddressType").Rows.Add(drMailing)
        ds.Tables("AddressType").Rows.Add(drHome)
        ds.Tables("AddressType").Rows.Add(drBilling)

    End Sub

End Class
