' Converts a workbook with a fixed layout into the destination database. RunConversion reads every
' worksheet into a DataSet and checks it against the dsExcelDIY schema. Each Profiles row then
' becomes an organization profile, along with its individual contacts, addresses, memberships,
' affiliations, listings, custom fields, invoices, payments and billings. New rows collect in
' typed DataTables held as fields, and lookup rows are deduplicated by trimmed, case-insensitive
' name and numbered from private counters. Association info, users and activity types are written
' as soon as they are built, and everything else is written at the end of RunConversion.
' InitializeConversion must run first, because it creates the gateway and loads the starting
' profile ID.
Imports BraraLin.dsUsersTableAdapters
Imports BelreNo
Imports WelviNo
Imports Belbenix_Ext


''' <summary>
''' Builds every destination row in memory during the run, then hands whole tables to
''' ConversionGateway, so nothing in the profile data reaches the database until RunConversion
''' reaches its populate calls.
''' </summary>
Public Class WC_CommonConversion_ExcelDIY
    Inherits WC_ConversionBase
    Implements IWC_Conversion
    ''' <summary>
    ''' Holds the last profile ID handed out to generated contact profiles. GetNextProfileID
    ''' increments it before returning, so a starting value of 10000 gives the first contact 10001.
    ''' InitializeConversion overwrites it with the setting value.
    ''' </summary>
    Private mdbl_NextProfileId As Double = 10000

#Region "10 - Instance Variables"

    ''' <summary>
    ''' Holds the workbook path that LoadExcelData opens. Unlike the two settings below it,
    ''' InitializeSettings never resets its value, so a path chosen earlier survives a
    ''' reinitialization.
    ''' </summary>
    Dim settingExcelFilePath As New WC_ConversionSetting("ExcelFilePath", "")
    ''' <summary>
    ''' Takes its default from mdbl_NextProfileId at construction. InitializeSettings assigns that
    ''' field again, so after a run it shows the advanced counter.
    ''' </summary>
    Dim settingProfileIDStartingNumber As New WC_ConversionSetting("ProfileIDStartingNumber", CInt(mdbl_NextProfileId))
    Dim settingConvertOpenInvoices As New WC_ConversionSetting("ConvertOpenInvoices", "")
    Dim settingSetOrgAsIndividualsMainContact As New WC_ConversionSetting("SetOrgAsIndividualsMainContact", "")

    ''' <summary>
    ''' GetConversionSettingFromEnum and CreateConversionSettingFromEnum use the member names as
    ''' setting names, so renaming a member changes which setting is found.
    ''' </summary>
    Public Enum ConversionSettingEnum
        None = 0
        Custom = 1
        Source_Data_File = 2
        New_Profiles_Starting_ProfileID = 3
        Overwrite_Existing_Data = 4
        ProfileID_Handling = 5
    End Enum

    ''' <summary>
    ''' Looks a setting up by the enum member's name. For example, Source_Data_File looks up a
    ''' setting named "Source_Data_File" through GetConversionSetting.
    ''' </summary>
    Public Function GetConversionSettingFromEnum(objEnum As ConversionSettingEnum) As WC_ConversionSetting
        Dim objSetting As New WC_ConversionSetting

        GetConversionSettingFromEnum = GetConversionSetting(System.Enum.GetName(GetType(ConversionSettingEnum), objEnum))
    End Function

    ''' <summary>
    ''' Returns a new setting named after the enum member. For Custom the name is left unset so the
    ''' caller can supply its own.
    ''' </summary>
    Public Function CreateConversionSettingFromEnum(objEnum As ConversionSettingEnum) As WC_ConversionSetting
        Dim objSetting As New WC_ConversionSetting
        If objEnum <> ConversionSettingEnum.Custom Then
            objSetting.Name = System.Enum.GetName(GetType(ConversionSettingEnum), objEnum)
        End If
        Return objSetting
    End Function

    ''' <summary>
    ''' The reader is only used inside LoadExcelData and is closed there once the DataSet has been
    ''' filled.
    ''' </summary>
    Dim mobj_ExcelReader As Excel.IExcelDataReader
    ''' <summary>
    ''' Holds one DataTable per worksheet, keyed by sheet name. Every Add method after LoadExcelData
    ''' reads from these tables, and AddCustomFieldIfNecessary looks up the optional
    ''' CustomFieldDisplay sheet here.
    ''' </summary>
    Dim mobj_ExcelDataSet As New DataSet

    Dim mobj_SourceConnectionObject As OleDb.OleDbConnection
    Dim mobj_DestinationConnectionObject As SqlClient.SqlConnection
    Dim mobj_DataContext As BraraLin.DataContext
    Dim mobj_SourceDataAdapter As OleDb.OleDbDataAdapter
    Dim mobj_DestinationDataAdapter As SqlClient.SqlDataAdapter

    Dim mobj_SourceTable_ORG As New DataTable
    Dim mobj_SourceTable_IND As New DataTable

    ''' <summary>
    ''' These typed tables buffer every generated row until RunConversion passes each one to its
    ''' matching ConversionGateway populate call.
    ''' </summary>
    Dim mobj_DestTable_Profile As New dsProfile.ProfileDataTable
    Dim mobj_DestTable_ProfileAddress As New dsProfileAddress.ProfileAddressDataTable
    Dim mobj_DestTable_ProfileRelations As New dsProfileRelations.ProfileRelationsDataTable
    Dim mobj_DestTable_ProfileNotes As New dsProfileNotes.ProfileNotesDataTable
    Dim mobj_DestTable_Billing As New dsBilling.BillingDataTable
    Dim mobj_DestTable_Member As New dsMember.MemberDataTable
    Dim mobj_DestTable_MemberActivity As New dsMemberActivity.MemberActivityDataTable
    Dim mobj_DestTable_MemberType As New dsMemberType.MemberTypeDataTable
    Dim mobj_DestTable_MemberActivityType As New dsMemberActivityType.MemberActivityTypeDataTable
    Dim mobj_DestTable_Listing As New dsListing.ListingDataTable
    Dim mobj_DestTable_ListingCategory As New dsListingCategory.ListingCategoryDataTable
    ''' <summary>
    ''' Sequential ID counters for listing categories and listings. Each is incremented before use,
    ''' so the first category and the first listing both get 1.
    ''' </summary>
    Dim mint_CategoryID As Integer = 0
    Dim mint_ListingID As Integer = 0

    Dim mobj_DestTable_CommitteeMember As New DsCommitteeMember.CommitteeMemberDataTable

    Dim mobj_DestTable_ProfileCustomFields As New dsProfileCustomFields.ProfileCustomFieldsDataTable
    Dim mobj_DestTable_CustomFields As New DsCustomFields.CustomFieldsDataTable
    ''' <summary>
    ''' Counter for new custom field definitions, starting at 0 so the first field created gets ID
    ''' 1.
    ''' </summary>
    Dim mint_CustomFieldID As Integer = 0

    Dim mobj_DestTable_Users As New DsUsers.UsersDataTable

    Dim mobj_DestTable_AffPro As New DsAffPro.AffProDataTable
    Dim mobj_DestTable_Affiliation As New dsAffiliation1.AffiliationDataTable
    Dim marl_Aff As New ArrayList
    Dim marl_AffPro As New ArrayList
    Dim mobj_Message As StatusMessage

    Dim mhst_IND As New Hashtable
    Dim mhst_Status As New Hashtable
    Dim mhst_Dues As New Hashtable
    Dim marl_MainContacts As New ArrayList
    Dim mhst_CommitteeID As New Hashtable
    Dim mhst_CommitteeName As New Hashtable
    Dim mhst_Chapters As New Hashtable

    Dim mobj_DestTable_RevenueItem As New DsRevenueItems.RevenueItemsDataTable
    Dim mobj_DestTable_Invoices As New dsInvoice.InvoiceDataTable
    Dim mobj_DestTable_InvoiceLineItems As New dsInvoiceLineItem.InvoiceLineItemDataTable
    Dim mobj_DestTable_PaymentTypes As New dsPaymentTypes.PaymentTypesDataTable
    Dim mobj_DestTable_InvoicePayments As New dsInvoicePayments.InvoicePaymentsDataTable
    Dim mobj_DestTable_PaymentHeader As New dsPaymentHeader.PaymentHeaderDataTable
    ''' <summary>
    ''' Counters for revenue items, payment types, auto-numbered invoices, line items and payment
    ''' headers. Each is incremented before it is used, so every sequence starts at 1.
    ''' </summary>
    Dim mint_ItemNum As Integer = 0
    Dim mint_PaymentTypeID As Integer = 0
    Dim mint_InvoiceNum As Integer = 0
    Dim mint_InvoiceLineItemID As Integer = 0
    Dim mint_PaymentHeaderID As Integer = 0
    Dim marl_Accounts As New ArrayList
    Dim mobj_DestTable_Accounts As New dsAccounts1.AccountsDataTable
    Dim mstr_DefaultDebitAccount As String = ""
    Dim mint_RevenueItemNumber As Integer = 1

    Dim mobj_ListStatusCodesToConvert As New List(Of String)
    Dim mobj_ListMemberStatusCodesToConvert As New List(Of String)
    Dim mobj_ListPropsectStatusCodesToConvert As New List(Of String)
    Dim mobj_ListOtherStatusCodesToConvert As New List(Of String)


#End Region


    ''' <summary>
    ''' Sets the display metadata only. With HasDynamicSettings true, the host is expected to call
    ''' InitializeDynamicSettings, which loads the destination connection.
    ''' </summary>
    Public Sub New()
        Name = "Excel Do It Yourself Standard Conversion"
        ConversionType = ConversionTypeEnum.ExcelDIY
        Description = "This conversion expects data from a standard excel file with pre-defined columns.  New columns cannot be added or changed.  Make sure the excel source file is not open and/or in use by another program during the conversion run."
        HasDynamicSettings = True
    End Sub

    ''######################################################################################################
#Region "20 - IWC_Conversion Interface"

#Region "24 - IWC_Conversion Conversion Standard Sub/Function Methods"
    ''' <summary>
    ''' Rebuilds the settings list from scratch. It clears the list, then adds the template button,
    ''' the customer setting and the three conversion settings in the order they will appear. The
    ''' setting objects are fields, so their values live on between calls.
    ''' </summary>
    Public Overridable Sub InitializeSettings() Implements IWC_Conversion.InitializeSettings
        AddMessage("Initializing Settings " & Me.DisplayName)

        ' Clearing first keeps repeated initialization from adding each setting twice.
        Me.ConversionSettings.Clear()

        ' This entry is a command button rather than a value, so it is marked not editable and
        ' does its work through CommandFunction.
        Dim objSetting As New WC_ConversionSetting("View Excel File", "")
        objSetting.Description = "View the standard excel file used for this conversion."
        objSetting.ValueIsCommandButton = True
        objSetting.CommandText = "View Excel File"
        objSetting.ValueIsEditable = False

        ' The button writes the embedded template workbook to a temp file and opens it. The lambda
        ' returns Nothing because the button produces no setting value.
        objSetting.CommandFunction = Function()
                                         'Write the template to a temp file and open it
                                         CreateExcelTemplate()
                                         Return Nothing

                                     End Function
        Me.ConversionSettings.Add(objSetting)

        ' CreateCustomerSetting is called before the file settings are added, so its entry sits
        ' between the button and the workbook path.
        CreateCustomerSetting()

        settingExcelFilePath.DisplayName = "Excel file path File Path"
        settingExcelFilePath.Description = "Location of the Excel DIY file."

        settingExcelFilePath.DataType = GetType(String)
        settingExcelFilePath.ValueIsFileLookUp = True

        ' The value is typed as Double to match mdbl_NextProfileId. InitializeConversion copies it
        ' back into that field.
        settingProfileIDStartingNumber.Description = "Please enter the starting ProfielID for any new profiles that are created that do not already have a id in the source data."
        settingProfileIDStartingNumber.DataType = GetType(Double)
        ' Resets the displayed starting ID to the current counter each time settings are rebuilt.
        settingProfileIDStartingNumber.Value = mdbl_NextProfileId

        settingSetOrgAsIndividualsMainContact.DisplayName = "Make related organization the main profile of created individual"
        settingSetOrgAsIndividualsMainContact.DataType = GetType(Boolean)
        ' Defaults to False. AddRelatedProfile reads this value when it builds the
        ' individual-to-organization relation row.
        settingSetOrgAsIndividualsMainContact.Value = False
        settingSetOrgAsIndividualsMainContact.Description = "Set this to TRUE if you want to set an individual's main contact to be the Organization it is related to.  NOTE this is not a common situation.  Normally we only set an Organization's main contact to be an Individual."


        ' Only these three value settings are added. Other settings declared as fields but not
        ' added here do not appear in the list.
        ConversionSettings.Add(settingExcelFilePath)
        ConversionSettings.Add(settingProfileIDStartingNumber)
        ConversionSettings.Add(settingSetOrgAsIndividualsMainContact)

    End Sub

    ''' <summary>
    ''' Loads the customer-based configuration before DestinationConnectionString is read. It then
    ''' builds both the SQL connection and the gateway from that string.
    ''' </summary>
    Public Overridable Sub InitializeConnectionStrings() Implements IWC_Conversion.InitializeConnectionStrings
        ' Must run before the next two lines, which read DestinationConnectionString.
        InitializeFromCustomerSettingValue(True)
        mobj_DestinationConnectionObject = New SqlClient.SqlConnection(DestinationConnectionString)
        ConversionGateway = New Belbenix_Conversion(DestinationConnectionString)
    End Sub
    ''' <summary>
    ''' Dynamic settings here amount to connection setup. DynamicSettingsLoaded is set only after
    ''' InitializeConnectionStrings returns without throwing.
    ''' </summary>
    Public Sub InitializeDynamicSettings() Implements IWC_Conversion.InitializeDynamicSettings
        InitializeConnectionStrings()

        DynamicSettingsLoaded = True
    End Sub

    ''' <summary>
    ''' Prepares the state RunConversion needs. It creates a fresh gateway on the current connection
    ''' string and loads the starting profile ID that GetNextProfileID counts up from.
    ''' </summary>
    Public Overridable Sub InitializeConversion() Implements IWC_Conversion.InitializeConversion
        Try
            AddMessage("Intializing Conversion " & Name)
            ConversionGateway = New Belbenix_Conversion(DestinationConnectionString)
            ' This copy must happen before RunConversion. Otherwise generated contact IDs would
            ' start from the field's default of 10000 instead of the user's setting.
            mdbl_NextProfileId = settingProfileIDStartingNumber.Value

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Runs the whole conversion in a fixed order. Source loading and validation come first, then
    ''' the lookup rows that later steps match against (users, affiliations, activity types), then
    ''' AddProfiles, which fills the in-memory tables. After that each table is written, with lookup
    ''' tables going out before the rows that carry their IDs.
    ''' </summary>
    Public Overridable Sub RunConversion() Implements IWC_Conversion.RunConversion

        'Load the data from the excel sheet
        LoadExcelData()

        'First Add Association Info
        AddAssociationInfo()

        'Add Users
        AddUsers()

        'Add defaults for Affiliation table
        AddDefaultAffiliations()

        'Add the activity types
        AddMemberActivityTypes()

        'Populate Profiles
        AddProfiles()


        ' From here on nothing new is built. Each buffered table is handed to the gateway in turn.
        AddMessage("Populating Destination Database")

        AddMessage("Clearing Existing AffPro records")
        ' Existing AffPro rows are cleared before the new affiliation links are written below.
        ConversionGateway.ClearAllAffProRecords(Nothing)

        'Load the Member Type Table
        ConversionGateway.PopulateMemberTypeTable(mobj_DestTable_MemberType, True, False, Nothing)

        'Load the Profile table
        AddMessage("Populating Profile Tables")
        ' Profiles are written before addresses, relations, notes, members, listings, custom
        ' fields and invoices, all of which carry ProfileID values that point at these rows.
        ConversionGateway.PopulateProfileTable(mobj_DestTable_Profile, True, True, Nothing)
        ' Address rows hold only mailing and billing addresses. The physical address was written
        ' onto the profile rows themselves by MapAddresses.
        ConversionGateway.PopulateProfileAddressTable(mobj_DestTable_ProfileAddress, False, False, Nothing)

        AddMessage("Populating Affiliation Tables")
        ' Affiliation codes go out before the AffPro rows that reference them by AffCode.
        ConversionGateway.PopulateAffiliationTable(mobj_DestTable_Affiliation, True, False, Nothing)
        ConversionGateway.PopulateAffProTable(mobj_DestTable_AffPro, False, False, Nothing)

        'Populate Member, MemberActivity
        AddMessage("Populating Member Tables")
        ' Member rows are written before MemberActivity rows. The activity type IDs 1 and 2 on
        ' those activity rows were already written by AddMemberActivityTypes.
        ConversionGateway.PopulateMemberTable(mobj_DestTable_Member, True, True, Nothing)
        ConversionGateway.PopulateMemberActivityTable(mobj_DestTable_MemberActivity, True, False, Nothing)

        'Populate Listings 
        AddMessage("Populating Listing Tables")
        ' Categories go first because each listing row stores a CategoryID assigned by
        ' AddCategoryIfNecessary.
        ConversionGateway.PopulateListingCategoryTable(mobj_DestTable_ListingCategory, True, True, False, Nothing)
        ConversionGateway.PopulateListingTable(mobj_DestTable_Listing, True, False, Nothing)

        AddMessage("Populating Profile Relations Tables")
        ConversionGateway.PopulateProfileRelations(mobj_DestTable_ProfileRelations, True, False, Nothing)

        ConversionGateway.PopulateProfileNotesTable(mobj_DestTable_ProfileNotes, True, False, Nothing)

        AddMessage("Populating Custom Field Tables")
        ' Custom field definitions precede the per-profile values that carry their CustomFieldID.
        ConversionGateway.PopulateCustomFieldsTable(mobj_DestTable_CustomFields, True, True, Nothing)
        ConversionGateway.PopulateProfileCustomFieldsTable(mobj_DestTable_ProfileCustomFields, True, False, Nothing)

        AddMessage("Populating Billing")
        ConversionGateway.PopulateBillingTable(mobj_DestTable_Billing, True, False, Nothing)


        AddMessage("Populating Invoices")
        ' Revenue items and payment types are written before invoices, line items and payments,
        ' which refer to ItemNum and PaymentTypeID.
        ConversionGateway.PopulateRevenueItemsTable(mobj_DestTable_RevenueItem, True, True, Nothing)
        ConversionGateway.PopulatePaymentTypesTable(mobj_DestTable_PaymentTypes, True, True, Nothing)
        ConversionGateway.PopulateInvoiceTable(mobj_DestTable_Invoices, True, True, Nothing)
        ConversionGateway.PopulateInvoiceLineItemTable(mobj_DestTable_InvoiceLineItems, True, True, Nothing)
        ConversionGateway.PopulatePaymentHeaderTable(mobj_DestTable_PaymentHeader, True, True, Nothing)
        ' Payments come last because each one carries a PaymentHeaderID, an InvoiceNumber and an
        ' InvoiceLineItemID created in the tables written just above.
        ConversionGateway.PopulateInvoicePaymentsTable(mobj_DestTable_InvoicePayments, True, False, Nothing)

        AddMessage("Conversion Complete")

    End Sub

#End Region

#End Region


#Region "40 - Main Conversion Functions"

    ''' <summary>
    ''' Reads the workbook into mobj_ExcelDataSet and validates it against the dsExcelDIY schema.
    ''' Extra sheets, extra columns and type mismatches only log messages. A sheet or column that
    ''' the schema has but the workbook lacks throws, which stops the conversion before anything is
    ''' written.
    ''' </summary>
    Private Sub LoadExcelData()

        Dim strPath As String = settingExcelFilePath.Value.ToString

        ' The file is opened read-only. The opening call fails if the path is missing or another
        ' program holds the file in a conflicting mode, which the description warns about.
        Dim fileStream = IO.File.Open(strPath, IO.FileMode.Open, IO.FileAccess.Read)

        ' The extension is lowercased and trimmed, so ".XLSX" is accepted. It picks the binary
        ' reader for .xls and the Open XML reader for .xlsx, and anything else throws.
        Dim strExtension As String = IO.Path.GetExtension(strPath).ToLower.Trim
        Select Case strExtension
            Case ".xls"
                mobj_ExcelReader = Excel.ExcelReaderFactory.CreateBinaryReader(fileStream)
            Case ".xlsx"
                mobj_ExcelReader = Excel.ExcelReaderFactory.CreateOpenXmlReader(fileStream)
            Case Else
                Throw New Exception("the excel file must be of the type .xls or .xlsx")
        End Select

        ' Must be set before AsDataSet so that header cells become column names. Every later
        ' lookup by column name depends on this.
        mobj_ExcelReader.IsFirstRowAsColumnNames = True

        ' Produces one DataTable per worksheet, named after the sheet.
        mobj_ExcelDataSet = mobj_ExcelReader.AsDataSet()

        mobj_ExcelReader.Close()

        'Load a dataset with the standard schema to check the worksheets and columns against
        Dim objSchemaSet As New dsExcelDIY

        'Check for table names that don't match the schema
        'And for column names that don't match the schema

        For Each objTable As DataTable In mobj_ExcelDataSet.Tables
            ' First pass, workbook against schema: worksheets and columns that the schema does not
            ' know are reported and left in the DataSet, but no Add method reads them by name.
            If objSchemaSet.Tables.Contains(objTable.TableName) = False Then
                AddMessage("Worksheet " & objTable.TableName & " is not in the standard schema and will be ignored.")
            Else
                For Each objColumn As DataColumn In objTable.Columns
                    ' Numbered columns beyond the schema, such as a Contact or Custom column with
                    ' a higher number, are still picked up by the slot loops in AddProfiles, which
                    ' probe HasField until a number is missing.
                    If objSchemaSet.Tables(objTable.TableName).Columns.Contains(objColumn.ColumnName) = False Then
                        AddMessage("Excel Worksheet " & objTable.TableName & _
                                   " column " & objColumn.ColumnName & _
                                   " is not in the standard schema and will be ignored  unless it can be determined to be an incremental extension of and existing incremental column.")
                    End If
                Next
            End If
        Next

        ' Second pass, schema against workbook: every schema sheet and every schema column must
        ' exist with an exact name. This is what lets the Add methods index sheets and columns
        ' without checking.
        For Each objTable As DataTable In objSchemaSet.Tables
            If mobj_ExcelDataSet.Tables.Contains(objTable.TableName) = False Then
                Throw New Exception("Excel Worksheet " & objTable.TableName & " was not found.  Sheet must be named EXACTLY as they are found in the template.")
            End If
            ' Schema columns typed as Object skip the type check entirely.
            For Each objColumn As DataColumn In objTable.Columns
                If mobj_ExcelDataSet.Tables(objTable.TableName).Columns.Contains(objColumn.ColumnName) = False Then
                    Throw New Exception("Excel Worksheet " & objTable.TableName & _
                               " column " & objColumn.ColumnName & _
                               " was not found.  Columns must be named EXACTLY as they are found in the template.")
                ElseIf objColumn.DataType IsNot GetType(Object) Then
                    ' Only reached when the column exists and its schema type is specific.
                    Dim objExcelColumn = mobj_ExcelDataSet.Tables(objTable.TableName).Columns(objColumn.ColumnName)
                    ' And and AndAlso share precedence, so this reads as the types differing, the
                    ' sheet type not being Double, and the schema type not being DateTime. Numeric
                    ' cells and date columns therefore never warn. A String schema column read as
                    ' Double stays silent, but one read as Boolean warns.
                    If objExcelColumn.DataType IsNot objColumn.DataType AndAlso objExcelColumn.DataType IsNot GetType(Double) _
                    And objColumn.DataType IsNot GetType(DateTime) Then
                        AddMessage("Worksheet " & objTable.TableName & _
                                   " column " & objColumn.ColumnName & _
                                   " is a data type " & mobj_ExcelDataSet.Tables(objTable.TableName).Columns(objColumn.ColumnName).DataType.ToString & " and is expected to be " & objColumn.DataType.ToString & _
                                   ". Default values may be converted if the system cannot properly convert the data types.")
                    End If
                End If

            Next
        Next


    End Sub

    ''' <summary>
    ''' Writes the embedded template bytes to a fixed file name in the temp folder and opens it with
    ''' whatever program the system associates with .xls.
    ''' </summary>
    Private Sub CreateExcelTemplate()
        ' The fixed name means each click overwrites the previous copy.
        Dim strTemplatePath As String = IO.Path.GetTempPath & "\WC_ExcelConversionTemplate.xls"
        ' The False argument replaces any existing file instead of appending to it.
        My.Computer.FileSystem.WriteAllBytes(strTemplatePath, My.Resources.ExcelDIY.Excel_DIY, False)

        ' Process.Start on a document path opens it through the shell file association rather than
        ' running it.
        Process.Start(strTemplatePath)

    End Sub

    ''' <summary>
    ''' Copies only the first row of the Association Info sheet into the association table and
    ''' writes it to the database straight away.
    ''' </summary>
    Private Sub AddAssociationInfo()
        AddMessage("Adding Association Info")
        Dim objDT As New dsAssociationInfo.AssociationInfoDataTable

        ' The sheet is indexed without a check because LoadExcelData has already thrown if any
        ' schema sheet is missing.
        Dim objSource = mobj_ExcelDataSet.Tables("Association Info")

        ' Exit For at the bottom of the loop means later rows are ignored. An empty sheet adds no
        ' row at all, but the populate call still runs.
        For Each objRow As DataRow In objSource.Rows
            Dim objNewRow As dsAssociationInfo.AssociationInfoRow = objDT.NewAssociationInfoRow
            objNewRow.CopyValues(objRow)
            objDT.AddRowAndConvertNullsToDefault(objNewRow)
            Exit For
        Next

        ConversionGateway.PopulateAssociationInfoTable(objDT, True, False, Nothing)

    End Sub

    ''' <summary>
    ''' Adds one user per Users row that has a UserName, numbers rows that lack a positive UserNum,
    ''' then appends a support account and writes the users table.
    ''' </summary>
    Private Sub AddUsers()
        AddMessage("Adding Users")

        ' Numbering for rows without a positive UserNum starts at the highest numeric UserNum in
        ' the sheet, or at 1 if none is numeric.
        Dim lngDefaultUserNum As Integer = 1
        ' The first pass only finds the largest numeric UserNum. Non-numeric or missing values are
        ' skipped.
        For Each objRow As DataRow In mobj_ExcelDataSet.Tables("Users").Rows
            If objRow.Table.Columns.Contains("UserNum") Then
                Dim objTestUserNum = objRow("UserNum")
                ' For example, if the sheet holds UserNum values 3 and 7, the counter becomes 7.
                If objTestUserNum IsNot Nothing AndAlso objTestUserNum.ToString.IsNumeric AndAlso CInt(objTestUserNum.ToString) > lngDefaultUserNum Then
                    lngDefaultUserNum = CInt(objTestUserNum.ToString)
                End If
            End If
        Next

        For Each objRow As DataRow In mobj_ExcelDataSet.Tables("Users").Rows
            ' Rows with a blank UserName are skipped entirely and are not counted or numbered.
            If objRow.GetRowFieldValue("UserName").ToString.IsNotNullEmptyOrWhiteSpace Then

                Dim objNewRow As DsUsers.UsersRow = mobj_DestTable_Users.NewUsersRow
                objNewRow.CopyValues(objRow)
                ' A UserNum of zero or less gets the current counter, which then advances by one
                ' for the next such row.
                If objNewRow.UserNum <= 0 Then
                    objNewRow.UserNum = lngDefaultUserNum
                    lngDefaultUserNum = lngDefaultUserNum + 1
                End If
                ' Users with a blank password are given a fixed default password.
                If objNewRow.Pass.Trim = "" Then
                    objNewRow.Pass = "abc123"
                End If
                mobj_DestTable_Users.AddRowAndConvertNullsToDefault(objNewRow)
                AddMessage("User " & objNewRow.UserName)

            End If
        Next

        'Create the support user
        lngDefaultUserNum = lngDefaultUserNum + 1
        ' The support account is always added after the sheet users, with ProfileId 0. The counter
        ' is advanced once more first, so if the sheet's highest UserNum is 7 and no rows needed
        ' numbering, the support user gets 8.
        Dim objSupportUser As DsUsers.UsersRow = mobj_DestTable_Users.NewUsersRow
        objSupportUser.ProfileId = 0
        objSupportUser.UserNum = lngDefaultUserNum
        objSupportUser.UserName = "supportadmin"
        objSupportUser.FullName = "Belbenix Support Account"
        objSupportUser.Pass = "CHANGE_ME_SUPPORT_PASSWORD"
        objSupportUser.DateCreated = Date.Now
        objSupportUser.DateChanged = Date.Now
        mobj_DestTable_Users.AddRowAndConvertNullsToDefault(objSupportUser)
        AddMessage("User " & objSupportUser.UserName)

        ' Users are written here, before the profile data, rather than at the end of
        ' RunConversion.
        ConversionGateway.PopulateUsersTable(mobj_DestTable_Users, True, True, Nothing)

    End Sub
    ''' <summary>
    ''' Turns each Profiles row into an organization profile. It adds the org's physical address,
    ''' extra addresses, member type, notes, membership and join/drop activity, then walks numbered
    ''' column groups for contacts, affiliations, listings, custom fields, invoices and billings.
    ''' Each group is read as numbered slots that stop at the first missing column.
    ''' </summary>
    Private Sub AddProfiles()
        AddMessage("Adding Profiles")

        ' Rows are processed in sheet order. That order fixes the generated contact IDs and the
        ' auto-numbered invoices.
        For Each objProfileRow As DataRow In mobj_ExcelDataSet.Tables("Profiles").Rows

            ' The destination row is filled from the sheet row through CopyValues. The fields
            ' below are then set explicitly, overriding anything copied.
            Dim objDestProfileRow As dsProfile.ProfileRow = mobj_DestTable_Profile.NewRow
            objDestProfileRow.CopyValues(objProfileRow)
            ' The sheet's ID becomes the organization's ProfileID unchanged.
            Dim intOrigProfileID As Integer = objProfileRow.GetRowFieldValue("ID")

            ' Negative IDs stop the whole conversion with an exception.
            If intOrigProfileID < 0 Then
                Throw New Exception("All records must have an ID value greater than 0.")
            End If
            ' This check sees every row already in the profile table, including generated contact
            ' profiles. With a starting ID of 10000, if the first org gets a contact numbered
            ' 10001, a later sheet row with ID 10001 throws here.
            If mobj_DestTable_Profile.FindByProfileId(intOrigProfileID) IsNot Nothing Then
                Throw New Exception("ID values must be unique.  ID " & intOrigProfileID.ToString & " was found in multiple records.")
            End If
            ' Every row in this sheet is stored as an organization. The Member and Prospect flags
            ' come straight from the sheet.
            objDestProfileRow.SetRowFieldValue("ProfileID", intOrigProfileID)
            objDestProfileRow.SetRowFieldValue("OrgInd", True)
            objDestProfileRow.SetRowFieldValue("Member", objProfileRow.GetRowFieldValue("Member"))
            objDestProfileRow.SetRowFieldValue("Prospect", objProfileRow.GetRowFieldValue("Prospect"))

            AddMessage("ORG " & objProfileRow.GetRowFieldValue("OrgName") & " - " & objProfileRow.GetRowFieldValue("ID"))

            ' SortName and ReportName each fall back to OrgName when their own cell is blank or
            ' whitespace.
            If objProfileRow.GetRowFieldValue("SortName").ToString.Trim <> "" Then
                objDestProfileRow.SetRowFieldValue("SortName", objProfileRow.GetRowFieldValue("SortName"))
            Else
                objDestProfileRow.SetRowFieldValue("SortName", objProfileRow.GetRowFieldValue("OrgName"))
            End If

            If objProfileRow.GetRowFieldValue("ReportName").ToString.Trim <> "" Then
                objDestProfileRow.SetRowFieldValue("ReportName", objProfileRow.GetRowFieldValue("ReportName"))
            Else
                objDestProfileRow.SetRowFieldValue("ReportName", objProfileRow.GetRowFieldValue("OrgName"))
            End If
            ' The sheet's TollFreePhone column is stored in the profile's HomePhone field.
            objDestProfileRow.SetRowFieldValue("HomePhone", objProfileRow.GetRowFieldValue("TollFreePhone"))
            objDestProfileRow.SetRowFieldValue("NextContactDate", objProfileRow.GetRowFieldValue("NextContactDate"))

            ' Must run before the contact loop: AddRelatedProfile copies this row, so the contacts
            ' inherit the physical address set here.
            MapAddresses(objDestProfileRow, objProfileRow, intOrigProfileID)

            'Add the member type for the customer status
            If objProfileRow.GetRowFieldValue("CustStatus").ToString.IsNotNullEmptyOrWhiteSpace Then
                ' Any non-blank CustStatus adds a member type of that name, unless a
                ' case-insensitive match already exists.
                AddMemberTypeIfNecessary(objProfileRow.GetRowFieldValue("CustStatus").ToString.Trim)
            End If


            ' A note row is created only when Notes holds more than whitespace, and it gets the
            ' org's ProfileID.
            If objProfileRow.GetRowFieldValue("Notes").ToString.IsNotNullEmptyOrWhiteSpace Then
                Dim objNoteRow As dsProfileNotes.ProfileNotesRow = mobj_DestTable_ProfileNotes.NewProfileNotesRow
                objNoteRow.ProfileID = objDestProfileRow.ProfileId
                objNoteRow.Notes = objProfileRow.GetRowFieldValue("Notes").ToString
                mobj_DestTable_ProfileNotes.AddRowAndConvertNullsToDefault(objNoteRow)
            End If

            ' A Member row and an Add activity are created only for members. The Drop activity
            ' below is checked for every profile.
            If objDestProfileRow.Member Then

                Dim objMember As dsMember.MemberRow = mobj_DestTable_Member.NewRow
                objMember.ProfileID = intOrigProfileID

                ' JoinDate becomes MemberSince and also the date of the Add activity.
                objMember.SetRowFieldValue("MemberSince", objProfileRow.GetRowFieldValue("JoinDate"))
                objMember.SetRowFieldValue("DateCreated", Date.Now)
                objMember.SetRowFieldValue("DateChanged", Date.Now)

                mobj_DestTable_Member.AddRowAndConvertNullsToDefault(objMember)

                'Add Member Activity
                Dim objMemberActivity As DataRow = mobj_DestTable_MemberActivity.NewRow
                ' The activity row is built first, and it is added only if its date passes the
                ' range check below.
                objMemberActivity.SetRowFieldValue("ActivityDate", objProfileRow.GetRowFieldValue("JoinDate"))
                ' Only dates from 1900-01-01 up to yesterday produce an Add activity. A JoinDate
                ' of today, a future date or an earlier date yields no activity row.
                ' ActivityTypeId 1 matches the Add type created by AddMemberActivityTypes.
                If objMemberActivity.GetRowFieldValue("ActivityDate") < Date.Today And _
                    objMemberActivity.GetRowFieldValue("ActivityDate") >= New Date(1900, 1, 1) Then
                    objMemberActivity.SetRowFieldValue("ActivityType", "Add")
                    objMemberActivity.SetRowFieldValue("ActivityTypeId", 1)
                    objMemberActivity.SetRowFieldValue("ProfileId", intOrigProfileID)
                    objMemberActivity.SetRowFieldValue("Descr", "Add")
                    objMemberActivity.SetRowFieldValue("DateChanged", Date.Now)
                    objMemberActivity.SetRowFieldValue("DateCreated ", Date.Now)
                    objMemberActivity.SetRowFieldValue("ChangedBy", "wc conversion")

                    mobj_DestTable_MemberActivity.AddRowAndConvertNullsToDefault(objMemberActivity)
                End If

            End If


            ' Drop activities use ActivityTypeId 2, the Drop type from AddMemberActivityTypes, and
            ' the same date window as the Add activity.
            Dim objDropActivity As DataRow = mobj_DestTable_MemberActivity.NewRow
            objDropActivity.SetRowFieldValue("ActivityDate", objProfileRow.GetRowFieldValue("DropDate"))
            ' A DropDate outside 1900-01-01 through yesterday produces no Drop activity.
            If objDropActivity.GetRowFieldValue("ActivityDate") < Date.Today And _
                objDropActivity.GetRowFieldValue("ActivityDate") >= New Date(1900, 1, 1) Then
                objDropActivity.SetRowFieldValue("ActivityDate", objProfileRow.GetRowFieldValue("DropDate"))
                objDropActivity.SetRowFieldValue("ActivityType", "Drop")
                objDropActivity.SetRowFieldValue("ActivityTypeId", 2)
                objDropActivity.SetRowFieldValue("ProfileId", intOrigProfileID)
                objDropActivity.SetRowFieldValue("Descr", "Drop")
                objDropActivity.SetRowFieldValue("DateChanged", Date.Now)
                objDropActivity.SetRowFieldValue("DateCreated ", Date.Now)
                objDropActivity.SetRowFieldValue("ChangedBy", "wc conversion")
                mobj_DestTable_MemberActivity.AddRowAndConvertNullsToDefault(objDropActivity)
            End If


            ' The org is added before its contacts, so its row is in the table when the contacts
            ' run their own duplicate-ID checks.
            mobj_DestTable_Profile.AddProfileRow(objDestProfileRow)

            'Add Main Contact Record if it is populated
            If objProfileRow.GetRowFieldValue("MainContactLast").ToString.Trim <> "" Then
                ' The main contact uses the MainContact column group and is flagged as the main
                ' contact. It is created only when MainContactLast is not blank.
                AddRelatedProfile(objDestProfileRow, objProfileRow, intOrigProfileID, True, 1)
            End If

            'Add Additional Contact Records
            For I As Integer = 1 To 100

                ' Slot 1 is skipped because the main contact above uses the MainContact columns.
                ' The loop really covers Contact2, Contact3 and so on.
                If I = 1 Then I = 2

                Dim strName As String = "Contact" & I.ToString & "Last"
                ' The loop stops at the first contact number whose Last column is missing. If the
                ' sheet has Contact2 through Contact4, slot 5 ends it.
                If objProfileRow.HasField(strName) = False Then Exit For

                If objProfileRow.GetRowFieldValueAsString(strName).Trim <> "" Then

                    ' Additional contacts are never flagged as main contact, and each gets its own
                    ' generated profile ID.
                    AddRelatedProfile(objDestProfileRow, objProfileRow, intOrigProfileID, False, I)

                End If

            Next

            'Affiliations
            For I As Integer = 1 To 100
                ' Affiliation slots start at AffCode1 and stop at the first missing column. Blank
                ' cells are skipped without ending the loop.
                Dim strName As String = "AffCode" & I.ToString
                If objProfileRow.HasField(strName) = False Then Exit For

                If objProfileRow.GetRowFieldValueAsString(strName).Trim <> "" Then

                    AddAffPro(objProfileRow.GetRowFieldValueAsString(strName), intOrigProfileID)

                End If

            Next

            'Listings
            If objProfileRow.GetRowFieldValueAsString("PrimaryCategory").Trim <> "" Then
                ' PrimaryCategory produces the one listing marked primary. Every listing of the
                ' profile shares the same BusinessDescription and ImageURL.
                AddProfileListing(objDestProfileRow, objProfileRow.GetRowFieldValueAsString("PrimaryCategory").Trim, intOrigProfileID, True, _
                                  objProfileRow.GetRowFieldValueAsString("BusinessDescription"), objProfileRow.GetRowFieldValueAsString("ImageURL"))
            End If

            ' As with contacts, slot 1 is skipped, so extra listings come from Category2 upward
            ' and are not primary.
            For I As Integer = 1 To 100
                If I = 1 Then I = 2
                Dim strName As String = "Category" & I.ToString
                If objProfileRow.HasField(strName) = False Then Exit For

                If objProfileRow.GetRowFieldValueAsString(strName).Trim <> "" Then

                    AddProfileListing(objDestProfileRow, objProfileRow.GetRowFieldValueAsString(strName).Trim, intOrigProfileID, False, _
                                      objProfileRow.GetRowFieldValueAsString("BusinessDescription"), objProfileRow.GetRowFieldValueAsString("ImageURL"))

                End If

            Next

            'Add Custom Fields
            For I As Integer = 1 To 100
                ' Custom columns are read from Custom1 upward. The column name is used as the
                ' custom field key that AddCustomFieldIfNecessary maps to a display name.
                Dim strCustomFieldName As String = "Custom" & I.ToString
                If objProfileRow.HasField(strCustomFieldName) = False Then Exit For
                If objProfileRow.GetRowFieldValueAsString(strCustomFieldName).Trim <> "" Then

                    ' The raw cell text is stored as the value. Whitespace-only cells were
                    ' filtered out above.
                    AddProfileCustomField(strCustomFieldName, intOrigProfileID, objProfileRow.GetRowFieldValue(strCustomFieldName).ToString)

                End If
            Next

            'Add Invoices And Invoice Line Items
            For I As Integer = 1 To 100
                ' Each invoice slot is a group of columns sharing a prefix such as Invoice1Amount.
                ' A slot exists only if its Amount column does.
                Dim strPrefix As String = "Invoice" & I.ToString
                ' Slots are probed by the Amount column only, so a slot with Amount but no other
                ' column still enters the checks below.
                If objProfileRow.HasField(strPrefix & "Amount") = False Then Exit For

                ' An invoice is added only when Amount is above 0, RevenueCode is filled, and
                ' there is either no positive payment or a PaymentCode. For example, Amount 50
                ' with AmountPaid 20 and a blank PaymentCode is rejected.
                If objProfileRow.GetRowFieldValueAsDouble(strPrefix & "Amount") > 0 And objProfileRow.GetRowFieldValueAsString(strPrefix & "RevenueCode").Trim <> "" And _
                    (objProfileRow.GetRowFieldValueAsDouble(strPrefix & "AmountPaid") <= 0 Or objProfileRow.GetRowFieldValueAsString(strPrefix & "PaymentCode").Trim <> "") Then

                    ' A Number of zero or less makes AddInvoice assign the next auto number.
                    Dim intNumber As Integer = objProfileRow.GetRowFieldValueAsInteger(strPrefix & "Number")
                    Dim strDescription As String = objProfileRow.GetRowFieldValueAsString(strPrefix & "Description")
                    Dim dblAmount As Double = objProfileRow.GetRowFieldValueAsDouble(strPrefix & "Amount")
                    Dim dblAmountPaid As Double = objProfileRow.GetRowFieldValueAsDouble(strPrefix & "AmountPaid")
                    Dim strRevenueCode As String = objProfileRow.GetRowFieldValueAsString(strPrefix & "RevenueCode")
                    Dim strPaymentCode As String = objProfileRow.GetRowFieldValueAsString(strPrefix & "PaymentCode")
                    Dim datInvoiceDate As Date = objProfileRow.GetRowFieldValueAsDate(strPrefix & "InvoiceDate")

                    ' The organization's destination row supplies the bill-to and ship-to name and
                    ' address.
                    AddInvoice(objDestProfileRow, intOrigProfileID, intNumber, strDescription, dblAmount, dblAmountPaid, strRevenueCode, strPaymentCode, datInvoiceDate)
                Else
                    ' Slots whose columns exist but are left blank also land here, so this message
                    ' is logged once per empty invoice slot on every profile.
                    AddMessage("Invoices must have an amount > 0 and their Revenue Code Populated.  If AmountPaid > 0 then the PaymentCode must also be populated")

                End If

            Next

            'Add Billing
            For I As Integer = 1 To 100
                ' Billing slots are keyed on the Type column, such as Billing1Type, and the loop
                ' stops at the first slot without one.
                Dim strPrefix As String = "Billing" & I.ToString
                If objProfileRow.HasField(strPrefix & "Type") = False Then Exit For

                ' All billing values are read before validation, so AddBilling receives them as
                ' already converted numbers, strings and booleans.
                Dim dblBillingBaseFee As Double = objProfileRow.GetRowFieldValueAsDouble(strPrefix & "BaseFee")
                Dim dblBillingUnitPrice As Double = objProfileRow.GetRowFieldValueAsDouble(strPrefix & "UnitPrice")
                Dim dblBillingQuantity As Double = objProfileRow.GetRowFieldValueAsDouble(strPrefix & "Quantity")
                Dim strBillingType As String = objProfileRow.GetRowFieldValueAsString(strPrefix & "Type")
                Dim intBillingMonth As Integer = objProfileRow.GetRowFieldValueAsInteger(strPrefix & "MonthNumber")
                Dim blnBillManually As Boolean = objProfileRow.GetRowFieldValueAsBoolean(strPrefix & "BillManually")
                Dim strAttentionFirstName As String = objProfileRow.GetRowFieldValueAsString(strPrefix & "MainContactFirst")
                Dim strAttentionLastName As String = objProfileRow.GetRowFieldValueAsString(strPrefix & "MainContactLast")


                ' A billing is added when BaseFee or UnitPrice is positive, Type is not blank and
                ' MonthNumber is from 1 to 12. Quantity is not checked, so a zero quantity with a
                ' base fee still passes.
                If (dblBillingBaseFee > 0 Or dblBillingUnitPrice > 0) And strBillingType.Trim <> "" And intBillingMonth > 0 And intBillingMonth < 13 Then

                    AddBilling(objDestProfileRow, intOrigProfileID, dblBillingBaseFee, dblBillingUnitPrice, dblBillingQuantity, strBillingType, intBillingMonth, blnBillManually, _
                               strAttentionFirstName, strAttentionLastName)
                Else
                    ' As with invoices, an existing but empty billing slot logs this message.
                    AddMessage("Billings must have an UnitPrice and/or BaseFee > 0 and their Billing Type Populated. Billing Month must also be populated with a value between 1 and 12")

                End If

            Next

        Next


    End Sub

    ''' <summary>
    ''' Writes the physical address onto the profile row itself, and adds separate address rows for
    ''' the mailing and billing addresses only when their first address line has content.
    ''' </summary>
    Private Sub MapAddresses(ByVal destParentRow As DataRow, ByVal sourceParentRow As DataRow, ByVal parentProfileId As Integer)

        ' The Phys columns go onto the profile row rather than into the address table.
        destParentRow.SetRowFieldValue("Address1", sourceParentRow.GetRowFieldValue("PhysAddress1"))
        destParentRow.SetRowFieldValue("Address2", sourceParentRow.GetRowFieldValue("PhysAddress2"))
        destParentRow.SetRowFieldValue("City", sourceParentRow.GetRowFieldValue("PhysCity"))
        destParentRow.SetRowFieldValue("State", sourceParentRow.GetRowFieldValue("PhysState"))
        destParentRow.SetRowFieldValue("Zip", sourceParentRow.GetRowFieldValue("PhysZip"))
        destParentRow.SetRowFieldValue("ZipExt", sourceParentRow.GetRowFieldValue("PhysZipExt"))
        destParentRow.SetRowFieldValue("County", sourceParentRow.GetRowFieldValue("PhysCounty"))
        destParentRow.SetRowFieldValue("Country", sourceParentRow.GetRowFieldValue("PhysCountry"))

        'Add Mailing Address
        If sourceParentRow.GetRowFieldValue("MailAddress1").ToString.IsNotNullEmptyOrWhiteSpace Then
            ' Mailing addresses are stored with AddressTypeID 2.
            Dim objNewRow As DataRow = mobj_DestTable_ProfileAddress.NewRow
            objNewRow.SetRowFieldValue("ProfileId", parentProfileId)
            ' The ID and the AddressType text are set together, and nothing else in this class
            ' reads them back.
            objNewRow.SetRowFieldValue("AddressTypeID", 2)
            objNewRow.SetRowFieldValue("AddressType", "Mailing")

            objNewRow.SetRowFieldValue("Address1", sourceParentRow.GetRowFieldValue("MailAddress1"))
            objNewRow.SetRowFieldValue("Address2", sourceParentRow.GetRowFieldValue("MailAddress2"))
            objNewRow.SetRowFieldValue("City", sourceParentRow.GetRowFieldValue("MailCity"))
            objNewRow.SetRowFieldValue("State", sourceParentRow.GetRowFieldValue("MailState"))
            objNewRow.SetRowFieldValue("Zip", sourceParentRow.GetRowFieldValue("MailZip"))
            objNewRow.SetRowFieldValue("ZipExt", sourceParentRow.GetRowFieldValue("MailZipExt"))
            objNewRow.SetRowFieldValue("County", sourceParentRow.GetRowFieldValue("MailCounty"))
            objNewRow.SetRowFieldValue("Country", sourceParentRow.GetRowFieldValue("MailCountry"))

            mobj_DestTable_ProfileAddress.AddRowAndConvertNullsToDefault(objNewRow)
        End If

        'Add Shipping(Billing) Address
        If sourceParentRow.GetRowFieldValue("BillAddress1").ToString.IsNotNullEmptyOrWhiteSpace Then

            ' Billing addresses use AddressTypeID 4, and the Bill columns are copied the same way
            ' as the Mail columns.
            Dim objNewRow As DataRow = mobj_DestTable_ProfileAddress.NewRow
            objNewRow.SetRowFieldValue("ProfileId", parentProfileId)
            objNewRow.SetRowFieldValue("AddressTypeID", 4)
            objNewRow.SetRowFieldValue("AddressType", "Billing")

            objNewRow.SetRowFieldValue("Address1", sourceParentRow.GetRowFieldValue("BillAddress1"))
            objNewRow.SetRowFieldValue("Address2", sourceParentRow.GetRowFieldValue("BillAddress2"))
            objNewRow.SetRowFieldValue("City", sourceParentRow.GetRowFieldValue("BillCity"))
            objNewRow.SetRowFieldValue("State", sourceParentRow.GetRowFieldValue("BillState"))
            objNewRow.SetRowFieldValue("Zip", sourceParentRow.GetRowFieldValue("BillZip"))
            objNewRow.SetRowFieldValue("ZipExt", sourceParentRow.GetRowFieldValue("BillZipExt"))
            objNewRow.SetRowFieldValue("County", sourceParentRow.GetRowFieldValue("BillCounty"))
            objNewRow.SetRowFieldValue("Country", sourceParentRow.GetRowFieldValue("BillCountry"))

            mobj_DestTable_ProfileAddress.AddRowAndConvertNullsToDefault(objNewRow)
        End If

    End Sub

    ''' <summary>
    ''' Adds a member type only if no existing row matches by trimmed, case-insensitive name, so
    ''' "Gold" and " gold " share one type. The description repeats the name.
    ''' </summary>
    Private Sub AddMemberTypeIfNecessary(ByVal MemberType As String)

        Dim blnExists As Boolean = False
        ' A linear scan of the in-memory table, which holds only the types added during this run.
        For Each objMemberTypeRow As DataRow In mobj_DestTable_MemberType.Rows
            If objMemberTypeRow.GetRowFieldValue("MemberType").ToString.ToLower.Trim = MemberType.ToLower.Trim Then
                blnExists = True
                Exit For
            End If
        Next

        ' No ID is assigned here. Any key value comes from the typed row or the default
        ' conversion.
        If blnExists = False Then
            'Add the MemberType
            Dim objNewMemberType As dsMemberType.MemberTypeRow = mobj_DestTable_MemberType.NewMemberTypeRow
            objNewMemberType.MemberType = MemberType
            objNewMemberType.MemberTypeDescr = objNewMemberType.MemberType
            objNewMemberType.DateChanged = Date.Now
            objNewMemberType.DateCreated = Date.Now
            mobj_DestTable_MemberType.AddRowAndConvertNullsToDefault(objNewMemberType)
        End If

    End Sub

    ''' <summary>
    ''' Creates the two activity types that AddProfiles refers to by number, Add as 1 and Drop as 2,
    ''' and writes them immediately.
    ''' </summary>
    Private Sub AddMemberActivityTypes()

        AddMessage("Adding Member Activity Types")

        ' Both rows are built before either is added, so their field values are complete when they
        ' go into the table.
        Dim objNewAddRow As dsMemberActivityType.MemberActivityTypeRow = mobj_DestTable_MemberActivityType.NewMemberActivityTypeRow()
        Dim objNewDropRow As dsMemberActivityType.MemberActivityTypeRow = mobj_DestTable_MemberActivityType.NewMemberActivityTypeRow()

        objNewAddRow.ActivityType = "Add"
        ' These IDs must stay in step with the ActivityTypeId values 1 and 2 hardcoded in
        ' AddProfiles.
        objNewAddRow.ActivityTypeID = 1
        objNewAddRow.Descr = objNewAddRow.ActivityType
        objNewAddRow.AddCode = True
        objNewAddRow.DropCode = False
        objNewAddRow.ChangeCode = False
        objNewAddRow.DateCreated = Date.Now
        objNewAddRow.DateChanged = Date.Now


        objNewDropRow.ActivityType = "Drop"
        objNewDropRow.ActivityTypeID = 2
        objNewDropRow.Descr = objNewDropRow.ActivityType
        objNewDropRow.AddCode = False
        objNewDropRow.DropCode = True
        objNewDropRow.ChangeCode = False
        objNewDropRow.DateCreated = Date.Now
        objNewDropRow.DateChanged = Date.Now

        mobj_DestTable_MemberActivityType.AddRowAndConvertNullsToDefault(objNewAddRow)
        mobj_DestTable_MemberActivityType.AddRowAndConvertNullsToDefault(objNewDropRow)

        ' Written now, before AddProfiles runs, rather than with the other tables at the end of
        ' RunConversion.
        ConversionGateway.PopulateMemberActivityTypeTable(mobj_DestTable_MemberActivityType, True, True, Nothing)

    End Sub

    ''' <summary>
    ''' Advances the shared counter and returns the new value converted to Integer. A starting
    ''' setting of 10000 yields 10001, then 10002, and so on.
    ''' </summary>
    Private Function GetNextProfileID() As Integer
        ' Incrementing before returning means the starting value itself is never handed out.
        mdbl_NextProfileId = mdbl_NextProfileId + 1
        Return mdbl_NextProfileId
    End Function
    ''' <summary>
    ''' Creates an individual profile for one contact column group of an organization row, plus a
    ''' pair of relation rows linking it to the org in both directions. MainContact and
    ''' ContactNumber pick the column prefix and the main-contact flag.
    ''' </summary>
    Private Sub AddRelatedProfile(ByVal destParentRow As DataRow, ByVal sourceParentRow As DataRow, ByVal parentProfileId As Integer, _
                             ByVal MainContact As Boolean, ByVal ContactNumber As Integer)

        ' Each call uses up one generated ID, even if the contact has little data.
        Dim intNewProfileID As Integer = GetNextProfileID()
        Dim objDestIndRow As dsProfile.ProfileRow = mobj_DestTable_Profile.NewRow
        ' The individual starts as a copy of the org's finished destination row, so it inherits
        ' the address, phones and names that the code below does not override.
        objDestIndRow.CopyValues(destParentRow)
        ' The individual gets its own ID and is not an organization, a member or a prospect,
        ' whatever the org's flags are.
        objDestIndRow.SetRowFieldValue("ProfileID", intNewProfileID)
        objDestIndRow.SetRowFieldValue("OrgInd", False)
        objDestIndRow.SetRowFieldValue("Member", False)
        objDestIndRow.SetRowFieldValue("Prospect", False)

        ' Organization-only names are blanked so the individual does not carry the org's name.
        objDestIndRow.SetRowFieldValue("OrgName", "")
        objDestIndRow.SetRowFieldValue("DBA", "")
        ' With MainContact True, or for ContactNumber 1, the prefix stays MainContact. Otherwise
        ' it becomes, for example, Contact3 for ContactNumber 3.
        Dim strPrefix As String = "MainContact"
        ' AddProfiles passes True only with 1 and False only with numbers from 2 upward, so both
        ' parts of this test agree.
        If MainContact = False And ContactNumber > 1 Then
            strPrefix = "Contact" & ContactNumber.ToString
        End If
        objDestIndRow.SetRowFieldValue("Prefix", sourceParentRow.GetRowFieldValue(strPrefix & "Prefix"))
        objDestIndRow.SetRowFieldValue("FirstName", sourceParentRow.GetRowFieldValue(strPrefix & "First"))
        objDestIndRow.SetRowFieldValue("MI", sourceParentRow.GetRowFieldValue(strPrefix & "MI"))
        objDestIndRow.SetRowFieldValue("LastName", sourceParentRow.GetRowFieldValue(strPrefix & "Last"))
        objDestIndRow.SetRowFieldValue("Suffix", sourceParentRow.GetRowFieldValue(strPrefix & "Suffix"))
        objDestIndRow.SetRowFieldValue("Title", sourceParentRow.GetRowFieldValue(strPrefix & "Title"))
        AddMessage("IND " & sourceParentRow.GetRowFieldValue(strPrefix & "First") & " " & sourceParentRow.GetRowFieldValue(strPrefix & "Last") & " " & intNewProfileID.ToString)

        ' Names are rebuilt only when both first and last names are present. Otherwise the
        ' SortName and ReportName copied from the org stay in place.
        If sourceParentRow.GetRowFieldValue(strPrefix & "First").ToString.Trim <> "" And sourceParentRow.GetRowFieldValue(strPrefix & "Last").ToString.Trim <> "" Then
            objDestIndRow.SetRowFieldValue("SortName", sourceParentRow.GetRowFieldValue(strPrefix & "Last").ToString.Trim & ", " & sourceParentRow.GetRowFieldValue(strPrefix & "First").ToString.Trim)
            ' The parts are joined with single spaces and the result is trimmed. Prefix "", First
            ' "Ann", Last "Lee" and Suffix "" give " Ann Lee " before the trim and "Ann Lee" after
            ' it.
            objDestIndRow.SetRowFieldValue("ReportName", (sourceParentRow.GetRowFieldValue(strPrefix & "Prefix").ToString.Trim & " " & _
                                             sourceParentRow.GetRowFieldValue(strPrefix & "First").ToString.Trim & " " & sourceParentRow.GetRowFieldValue(strPrefix & "Last").ToString.Trim & " " & sourceParentRow.GetRowFieldValue(strPrefix & "Suffix").ToString.Trim).Trim)


        End If

        ' Email, work phone and cell phone replace the copied org values only when the contact's
        ' cell has content.
        If sourceParentRow.GetRowFieldValue(strPrefix & "EMail").ToString.Trim <> "" Then
            objDestIndRow.SetRowFieldValue("Email", sourceParentRow.GetRowFieldValue(strPrefix & "EMail"))
        End If
        If sourceParentRow.GetRowFieldValue(strPrefix & "WorkPhone").ToString.Trim <> "" Then
            objDestIndRow.SetRowFieldValue("WorkPhone", sourceParentRow.GetRowFieldValue(strPrefix & "WorkPhone"))
        End If
        If sourceParentRow.GetRowFieldValue(strPrefix & "CellPhone").ToString.Trim <> "" Then
            objDestIndRow.SetRowFieldValue("CellPhone", sourceParentRow.GetRowFieldValue(strPrefix & "CellPhone"))
        End If

        ' Two relation rows are made, one from the org's side and one from the individual's side,
        ' with the types swapped.
        Dim objDestRelRow As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
        Dim objDestIndRelRow As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow

        ' The org-side row records the org as Employer of the individual, type 1, with Employee as
        ' its inverse, type 2. It also carries the main-contact flag.
        objDestRelRow.ProfileID = parentProfileId
        objDestRelRow.RelProfileID = intNewProfileID
        objDestRelRow.RelationTypeID = 1
        objDestRelRow.RelationType = "Employer"
        objDestRelRow.InvRelationType = "Employee"
        objDestRelRow.InvRelationTypeID = 2
        objDestRelRow.ReceivesCommunication = True
        objDestRelRow.DateChanged = Date.Now
        objDestRelRow.DateCreated = Date.Now
        objDestRelRow.Title = objDestIndRow.Title
        objDestRelRow.MainContact = MainContact
        mobj_DestTable_ProfileRelations.AddRowAndConvertNullsToDefault(objDestRelRow)

        ' The individual-side row mirrors the org-side row: IDs swapped, relation type and inverse
        ' type swapped, so it reads Employee with inverse Employer.
        objDestIndRelRow.ProfileID = objDestRelRow.RelProfileID
        objDestIndRelRow.RelProfileID = objDestRelRow.ProfileID
        objDestIndRelRow.RelationTypeID = objDestRelRow.InvRelationTypeID
        objDestIndRelRow.InvRelationTypeID = objDestRelRow.RelationTypeID
        objDestIndRelRow.RelationType = objDestRelRow.InvRelationType
        objDestIndRelRow.InvRelationType = objDestRelRow.RelationType
        objDestIndRelRow.DateChanged = Date.Now
        objDestIndRelRow.DateCreated = Date.Now

        ' The individual-side RelationTypeID is always 2 at this point, so the outcome rests on
        ' the setting alone. When the setting is on, the main-contact flag is copied to the
        ' individual's side too.
        If settingSetOrgAsIndividualsMainContact.Value = True AndAlso (objDestIndRelRow.RelationTypeID = 1 Or objDestIndRelRow.RelationTypeID = 2) Then
            'If this is set, we will set the Main Contact field for the individual if they are an employee of an organization
            objDestIndRelRow.MainContact = MainContact
        End If
        mobj_DestTable_ProfileRelations.AddRowAndConvertNullsToDefault(objDestIndRelRow)

        ' The individual's profile row is added last, after both relation rows.
        mobj_DestTable_Profile.AddProfileRow(objDestIndRow)


    End Sub

    ''' <summary>
    ''' Links one profile to one affiliation code, creating the code first if needed. Repeated codes
    ''' on the same profile are not merged, so each becomes its own link row.
    ''' </summary>
    Private Sub AddAffPro(ByVal AffCode As String, ByVal ProfileID As Integer)

        'First Check if the affiliation has been added already.  If not then add it
        AddAffiliationIfNecessary(AffCode)

        'Add the AffPro Record
        Dim objRow As DataRow = mobj_DestTable_AffPro.NewRow()
        ' The code is stored exactly as given. The affiliation lookup above matched it trimmed and
        ' ignoring case.
        objRow.SetRowFieldValue("ProfileID", ProfileID)
        objRow.SetRowFieldValue("AffCode", AffCode)
        mobj_DestTable_AffPro.AddRowAndConvertNullsToDefault(objRow)

    End Sub

    ''' <summary>
    ''' Adds an affiliation whose code and description are both the given text, unless one with the
    ''' same trimmed, case-insensitive code already exists.
    ''' </summary>
    Private Sub AddAffiliationIfNecessary(ByVal Affiliation As String)
        Dim blnExists As Boolean = False
        ' Scans only the rows added in this run. That includes the defaults All and Member, since
        ' AddDefaultAffiliations runs before AddProfiles.
        For Each objAffInFileRow As DataRow In mobj_DestTable_Affiliation.Rows
            If objAffInFileRow.GetRowFieldValue("AffCode").ToString.ToLower.Trim = Affiliation.ToLower.Trim Then
                blnExists = True
                Exit For
            End If
        Next

        If blnExists = False Then
            'Add the Affiliation
            Dim objNewAff As DataRow = mobj_DestTable_Affiliation.NewRow
            objNewAff.SetRowFieldValue("AffCode", Affiliation)
            objNewAff.SetRowFieldValue("Descr", Affiliation)
            mobj_DestTable_Affiliation.AddRowAndConvertNullsToDefault(objNewAff)
        End If

    End Sub

    ''' <summary>
    ''' Runs before AddProfiles, so an AffCode cell reading "member" or "all" matches these rows
    ''' instead of creating new ones.
    ''' </summary>
    Private Sub AddDefaultAffiliations()
        'Load the defaults for All and Member
        AddAffiliationIfNecessary("All")
        AddAffiliationIfNecessary("Member")
    End Sub
    ''' <summary>
    ''' Stores one custom field value for a profile. It resolves the field's ID first, which may
    ''' create the field definition.
    ''' </summary>
    Private Sub AddProfileCustomField(ByVal CustomField As String, ByVal ProfileID As Integer, ByVal FieldValue As String)

        ' Returns the ID of an existing or newly created definition. The value row is never added
        ' without a definition ID.
        Dim intCustomFieldID As Integer = AddCustomFieldIfNecessary(CustomField)

        Dim objCustomFieldRow As DataRow = mobj_DestTable_ProfileCustomFields.NewRow()
        objCustomFieldRow.SetRowFieldValue("ProfileID", ProfileID)
        objCustomFieldRow.SetRowFieldValue("CustomFieldID", intCustomFieldID)
        objCustomFieldRow.SetRowFieldValue("FieldValue", FieldValue)
        mobj_DestTable_ProfileCustomFields.AddRowAndConvertNullsToDefault(objCustomFieldRow)


    End Sub

    ''' <summary>
    ''' Resolves a sheet column name such as Custom1 to a custom field ID. It looks up an optional
    ''' display name and description on the CustomFieldDisplay sheet, reuses a definition whose name
    ''' matches the resolved display name, and otherwise creates a new string textbox field.
    ''' </summary>
    Private Function AddCustomFieldIfNecessary(ByVal CustomField As String) As Integer
        'First setup the defaults that may come from the CustomFieldDisplay Worksheet
        Dim intCustomFieldID As Integer = 0
        Dim strDisplayName As String = CustomField
        Dim strDescription As String = CustomField

        ' The display sheet is optional and is only used if it has both CustomFieldName and
        ' DisplayName columns.
        If mobj_ExcelDataSet.Tables.Contains("CustomFieldDisplay") Then
            For Each objCustomFieldDisplayRow As DataRow In mobj_ExcelDataSet.Tables("CustomFieldDisplay").Rows
                If objCustomFieldDisplayRow.HasField("CustomFieldName") And objCustomFieldDisplayRow.HasField("DisplayName") Then
                    ' The match uses strDisplayName while it still holds the column name. Once it
                    ' has been replaced, a later display row would have to match the new display
                    ' name instead.
                    If objCustomFieldDisplayRow.GetRowFieldValueAsString("CustomFieldName").ToLower.Trim = strDisplayName.ToLower.Trim Then
                        If objCustomFieldDisplayRow.GetRowFieldValueAsString("DisplayName") <> "" Then
                            strDisplayName = objCustomFieldDisplayRow.GetRowFieldValueAsString("DisplayName")
                        End If
                        If objCustomFieldDisplayRow.GetRowFieldValueAsString("Description") <> "" Then
                            strDescription = objCustomFieldDisplayRow.GetRowFieldValueAsString("Description")
                        End If
                    End If
                End If
            Next
        End If

        ' Definitions are matched by display name, not column name. If Custom1 and Custom2 both
        ' map to "Region", they share one field ID.
        Dim blnExists As Boolean = False
        For Each objCustomFieldsRow As DataRow In mobj_DestTable_CustomFields.Rows
            ' The comparison is trimmed and case-insensitive, like the other lookups in this
            ' class.
            If objCustomFieldsRow.GetRowFieldValue("Name").ToString.ToLower.Trim = strDisplayName.ToLower.Trim Then
                intCustomFieldID = objCustomFieldsRow.GetRowFieldValueAsInteger("CustomFieldID")
                blnExists = True
                Exit For
            End If
        Next

        ' New definitions take the next counter value, so the first field created is 1, the next
        ' 2, and so on.
        If blnExists = False Then
            'Add the Custom Field
            mint_CustomFieldID = mint_CustomFieldID + 1

            ' Every created field is a single-line textbox of type String, whatever data the sheet
            ' column holds.
            Dim objNewCustomField As DataRow = mobj_DestTable_CustomFields.NewRow
            objNewCustomField.SetRowFieldValue("CustomFieldID", mint_CustomFieldID)
            objNewCustomField.SetRowFieldValue("Name", strDisplayName)
            objNewCustomField.SetRowFieldValue("Descr", strDescription)
            objNewCustomField.SetRowFieldValue("DataType", "String")
            objNewCustomField.SetRowFieldValue("DisplayType", "Textbox - Singleline")
            objNewCustomField.SetRowFieldValue("ChangedBy", "wc conversion")
            mobj_DestTable_CustomFields.AddRowAndConvertNullsToDefault(objNewCustomField)
            ' The ID is read back from the row just added, which gives the same number as the
            ' counter.
            intCustomFieldID = objNewCustomField.GetRowFieldValueAsInteger("CustomFieldID")
        End If
        Return intCustomFieldID
    End Function

    ''' <summary>
    ''' Adds one listing for a profile under a category, creating the category if needed. The
    ''' listing starts as a copy of the org's destination row, and the listing-specific fields are
    ''' then set over it.
    ''' </summary>
    Private Sub AddProfileListing(ByVal parentDestRow As DataRow, ByVal Category As String, ByVal ProfileID As Integer, ByVal IsPrimary As Boolean, _
                                  ByVal BusinessDescription As String, ByVal ImageURL As String)

        ' Resolves or creates the category before the listing counter moves, so a category's ID
        ' never depends on listing numbering.
        Dim intCategoryId As Integer = AddCategoryIfNecessary(Category)

        ' Listing IDs are sequential across all profiles, starting at 1.
        mint_ListingID = mint_ListingID + 1

        Dim objnewRow As DataRow = mobj_DestTable_Listing.NewRow
        ' Copies the org's values first, so any column shared by the profile and listing tables
        ' starts with the profile's data.
        objnewRow.CopyValues(parentDestRow)
        objnewRow.SetRowFieldValue("ListingID", mint_ListingID)
        objnewRow.SetRowFieldValue("ProfileID", ProfileID)
        objnewRow.SetRowFieldValue("CategoryID", intCategoryId)
        objnewRow.SetRowFieldValue("ShortDesc", BusinessDescription)
        objnewRow.SetRowFieldValue("BusinessLogo", ImageURL)
        objnewRow.SetRowFieldValue("PrimaryListing", IsPrimary)
        ' Every converted listing gets the same fixed flags: not expiring, web and print enabled,
        ' active, default appearance, and no overrides.
        objnewRow.SetRowFieldValue("ListingPrefix", "ZZ")
        objnewRow.SetRowFieldValue("Expires", False)
        objnewRow.SetRowFieldValue("WebListing", True)
        objnewRow.SetRowFieldValue("PrintListing", True)
        objnewRow.SetRowFieldValue("Active", True)
        objnewRow.SetRowFieldValue("DefaultAppearance", True)
        objnewRow.SetRowFieldValue("OverrideProfileSettings", False)
        objnewRow.SetRowFieldValue("OverrideSystemPreferences", False)
        objnewRow.SetRowFieldValue("DateCreated", Date.Now)
        objnewRow.SetRowFieldValue("DateChanged", Date.Now)
        objnewRow.SetRowFieldValue("ChangedBy", "wc conversion")
        mobj_DestTable_Listing.AddRowAndConvertNullsToDefault(objnewRow)

    End Sub

    ''' <summary>
    ''' Returns the ID of a category whose trimmed, case-insensitive name matches, or creates one
    ''' with the next sequential ID and the name as its description.
    ''' </summary>
    Private Function AddCategoryIfNecessary(ByVal Category As String) As Integer
        Dim intCategoryId As Integer = 0
        Dim blnExists As Boolean = False
        ' Only categories created in this run are searched.
        For Each objExistingCategoryRow As DataRow In mobj_DestTable_ListingCategory.Rows
            If objExistingCategoryRow.GetRowFieldValue("Category").ToString.ToLower.Trim = Category.ToLower.Trim Then
                intCategoryId = objExistingCategoryRow.GetRowFieldValueAsInteger("CategoryID")
                blnExists = True
                Exit For
            End If
        Next
        ' For example, "Retail" followed later by "retail " resolves to the same ID, and only the
        ' first spelling is stored.
        If blnExists = False Then
            mint_CategoryID = mint_CategoryID + 1
            Dim objCategoryRow As DataRow = mobj_DestTable_ListingCategory.NewRow
            objCategoryRow.SetRowFieldValue("CategoryID", mint_CategoryID)
            objCategoryRow.SetRowFieldValue("Category", Category)
            objCategoryRow.SetRowFieldValue("Descr", Category)
            mobj_DestTable_ListingCategory.AddRowAndConvertNullsToDefault(objCategoryRow)
            intCategoryId = objCategoryRow.GetRowFieldValueAsInteger("CategoryID")
        End If
        AddCategoryIfNecessary = intCategoryId
    End Function


    'Revenue Items, Payment Types, Invoices, InvoiceLineItems
    Private Sub AddInvoice(ByVal parentDestRow As DataRow, ByVal ProfileID As Integer, ByVal InvoiceNumber As Integer, _
                           ByVal Description As String, ByVal Amount As Double, ByVal AmountPaid As Double, _
                           ByVal RevenueItem As String, ByVal PaymentType As String, ByVal InvoiceDate As Date)

        ' Creates or reuses one invoice with a single line item, and a payment header plus payment
        ' row when something was paid. An invoice whose number is already used is skipped with a
        ' message, but the revenue item resolved here stays in place.
        Dim intItemNumber As Integer = AddRevenueItemIfNecessary(RevenueItem)

        ' Tracks whether the number came from the counter, which only changes the wording of the
        ' duplicate message.
        Dim blnAutoNumber As Boolean = False
        ' A sheet number of zero or less takes the next counter value. The counter does not skip
        ' numbers the sheet supplied, so an auto number can equal an explicit one added earlier.
        If InvoiceNumber <= 0 Then
            mint_InvoiceNum = mint_InvoiceNum + 1
            InvoiceNumber = mint_InvoiceNum
            blnAutoNumber = True
        End If

        'We need to check if this invoice number has already been added
        If mobj_DestTable_Invoices.FindByInvoiceNum(InvoiceNumber) IsNot Nothing Then
            ' A duplicate number drops the whole invoice, along with its line item and payment,
            ' and the conversion continues.
            If blnAutoNumber = True Then
                AddMessage("Invoice Number " & InvoiceNumber.ToString & " has already been added and cannot be added as the number is a duplicate.  This can happen if some invoice numebrs are set and others are NOT set in the source data.")
            Else
                AddMessage("Invoice Number " & InvoiceNumber.ToString & " has already been added and cannot be added as the number is a duplicate.")
            End If
            ' Leaving here means the line item and payment counters are not advanced for a skipped
            ' invoice.
            Exit Sub
        End If


        ' AmountPaid is clamped to the range 0 to Amount. With Amount 150, a paid value of 200
        ' becomes 150, and -5 becomes 0, so no payment is created.
        If AmountPaid <= 0 Then AmountPaid = 0
        ' Amount is above 0 on every call from AddProfiles, so this clamp keeps the payment within
        ' the invoice total.
        If AmountPaid > Amount Then AmountPaid = Amount


        ' The invoice row is built here but added only after the payment rows, at the end of the
        ' method.
        Dim objInvoiceRow As DataRow = mobj_DestTable_Invoices.NewRow
        objInvoiceRow.SetRowFieldValue("InvoiceNum", InvoiceNumber)
        objInvoiceRow.SetRowFieldValue("InvoiceDate", InvoiceDate)
        ' The due date is simply the invoice date.
        objInvoiceRow.SetRowFieldValue("DateDue", InvoiceDate)
        objInvoiceRow.SetRowFieldValue("ProfileID", ProfileID)
        objInvoiceRow.SetRowFieldValue("TotalCost", Amount)
        objInvoiceRow.SetRowFieldValue("AmountPaid", AmountPaid)
        ' The bill-to and ship-to details both come from the org's name and physical address
        ' fields, never from the mailing or billing address rows.
        objInvoiceRow.SetRowFieldValue("BillToName", parentDestRow.GetRowFieldValueAsString("ReportName"))
        objInvoiceRow.SetRowFieldValue("BillToAddress1", parentDestRow.GetRowFieldValueAsString("Address1"))
        objInvoiceRow.SetRowFieldValue("BillToAddress2", parentDestRow.GetRowFieldValueAsString("Address2"))
        objInvoiceRow.SetRowFieldValue("BillToCity", parentDestRow.GetRowFieldValueAsString("City"))
        objInvoiceRow.SetRowFieldValue("BillToState", parentDestRow.GetRowFieldValueAsString("State"))
        objInvoiceRow.SetRowFieldValue("BillToZip", parentDestRow.GetRowFieldValueAsString("Zip"))
        objInvoiceRow.SetRowFieldValue("ShipToName", parentDestRow.GetRowFieldValueAsString("ReportName"))
        objInvoiceRow.SetRowFieldValue("ShipToAddress1", parentDestRow.GetRowFieldValueAsString("Address1"))
        objInvoiceRow.SetRowFieldValue("ShipToAddress2", parentDestRow.GetRowFieldValueAsString("Address2"))
        objInvoiceRow.SetRowFieldValue("ShipToCity", parentDestRow.GetRowFieldValueAsString("City"))
        objInvoiceRow.SetRowFieldValue("ShipToState", parentDestRow.GetRowFieldValueAsString("State"))
        objInvoiceRow.SetRowFieldValue("ShipToZip", parentDestRow.GetRowFieldValueAsString("Zip"))

        ' The line item ID is claimed now so the payment below can point at it.
        mint_InvoiceLineItemID = mint_InvoiceLineItemID + 1

        ' Each invoice has exactly one line item for the full amount, with quantity 1, tied to the
        ' revenue item resolved at the top.
        Dim objInvoiceLineItemRow As DataRow = mobj_DestTable_InvoiceLineItems.NewRow
        objInvoiceLineItemRow.SetRowFieldValue("LineItemID", mint_InvoiceLineItemID)
        objInvoiceLineItemRow.SetRowFieldValue("ItemNum", intItemNumber)
        objInvoiceLineItemRow.SetRowFieldValue("InvoiceNum", InvoiceNumber)
        ' Quantity is fixed at 1, so the line amount equals the invoice total.
        objInvoiceLineItemRow.SetRowFieldValue("Quantity", 1)
        objInvoiceLineItemRow.SetRowFieldValue("Amount", Amount)
        objInvoiceLineItemRow.SetRowFieldValue("Descr", Description)
        objInvoiceLineItemRow.SetRowFieldValue("ApplyDate", InvoiceDate)
        objInvoiceLineItemRow.SetRowFieldValue("DateCreated", Date.Now)
        objInvoiceLineItemRow.SetRowFieldValue("DateChanged", Date.Now)
        objInvoiceLineItemRow.SetRowFieldValue("ChangedBy", "wc conversion")

        'if AmountPaid>0 then create a payment
        If AmountPaid > 0 Then
            ' Each payment gets its own header, and the payment row and header row share this ID.
            mint_PaymentHeaderID = mint_PaymentHeaderID + 1
            ' The payment type is resolved only when there is a payment, so unpaid invoices never
            ' create payment types.
            Dim intPaymentTypeID As Integer = AddPaymentTypeIfNecessary(PaymentType)
            Dim objPaymentRow As DataRow = mobj_DestTable_InvoicePayments.NewRow
            objPaymentRow.SetRowFieldValue("PaymentHeaderID", mint_PaymentHeaderID)
            objPaymentRow.SetRowFieldValue("PaymentTypeID", intPaymentTypeID)
            objPaymentRow.SetRowFieldValue("PaymentType", PaymentType)
            objPaymentRow.SetRowFieldValue("ProfileID", ProfileID)
            objPaymentRow.SetRowFieldValue("Amount", AmountPaid)
            objPaymentRow.SetRowFieldValue("InvoiceNumber", InvoiceNumber)
            ' The payment is tied to the invoice number and to the one line item created above.
            objPaymentRow.SetRowFieldValue("InvoiceLineItemID", mint_InvoiceLineItemID)
            objPaymentRow.SetRowFieldValue("PaymentDate", InvoiceDate)
            objPaymentRow.SetRowFieldValue("ApplyDate", InvoiceDate)
            objPaymentRow.SetRowFieldValue("DateCreated", Date.Now)
            objPaymentRow.SetRowFieldValue("DateChanged", Date.Now)
            objPaymentRow.SetRowFieldValue("ChangedBy", "wc conversion")

            ' The header repeats the payment's type, profile, amount and dates.
            Dim objPaymentHeaderRow As DataRow = mobj_DestTable_PaymentHeader.NewRow
            objPaymentHeaderRow.SetRowFieldValue("PaymentHeaderID", mint_PaymentHeaderID)
            objPaymentHeaderRow.SetRowFieldValue("PaymentTypeID ", intPaymentTypeID)
            objPaymentHeaderRow.SetRowFieldValue("PaymentType", PaymentType)
            objPaymentHeaderRow.SetRowFieldValue("ProfileID", ProfileID)
            objPaymentHeaderRow.SetRowFieldValue("Amount", AmountPaid)
            objPaymentHeaderRow.SetRowFieldValue("PaymentDate", InvoiceDate)
            objPaymentHeaderRow.SetRowFieldValue("ApplyDate", InvoiceDate)
            objPaymentHeaderRow.SetRowFieldValue("DateCreated", Date.Now)
            objPaymentHeaderRow.SetRowFieldValue("DateChanged", Date.Now)
            objPaymentHeaderRow.SetRowFieldValue("ChangedBy", "wc conversion")

            ' Payment rows are added before the invoice and line item rows. All of them are in
            ' memory by the time RunConversion writes the tables, invoices first.
            mobj_DestTable_InvoicePayments.AddRowAndConvertNullsToDefault(objPaymentRow)
            mobj_DestTable_PaymentHeader.AddRowAndConvertNullsToDefault(objPaymentHeaderRow)

        End If

        ' Reached only for invoices with a unique number. Both rows are added together.
        mobj_DestTable_Invoices.AddRowAndConvertNullsToDefault(objInvoiceRow)
        mobj_DestTable_InvoiceLineItems.AddRowAndConvertNullsToDefault(objInvoiceLineItemRow)
    End Sub

    ''' <summary>
    ''' Returns the ItemNum of a revenue item whose trimmed, case-insensitive ItemName matches, or
    ''' creates one with the next sequential number. Invoices and billings share these items.
    ''' </summary>
    Private Function AddRevenueItemIfNecessary(ByVal RevenueItemDescription As String) As Integer
        Dim intItemNumber As Integer = 0
        Dim blnExists As Boolean = False
        For Each objExistingRevenueItemRow As DataRow In mobj_DestTable_RevenueItem.Rows
            ' Because AddInvoice and AddBilling both call this, a billing type "Dues" and an
            ' invoice revenue code "dues" resolve to one item.
            If objExistingRevenueItemRow.GetRowFieldValue("ItemName").ToString.ToLower.Trim = RevenueItemDescription.ToLower.Trim Then
                intItemNumber = objExistingRevenueItemRow.GetRowFieldValueAsInteger("ItemNum")
                blnExists = True
                Exit For
            End If
        Next
        ' New items are numbered 1, 2, 3 in the order they are first seen, and the name doubles as
        ' the description.
        If blnExists = False Then
            mint_ItemNum = mint_ItemNum + 1
            Dim objNewRevenueItemRow As DataRow = mobj_DestTable_RevenueItem.NewRow
            objNewRevenueItemRow.SetRowFieldValue("ItemNum", mint_ItemNum)
            objNewRevenueItemRow.SetRowFieldValue("ItemName", RevenueItemDescription)
            objNewRevenueItemRow.SetRowFieldValue("Descr", RevenueItemDescription)
            mobj_DestTable_RevenueItem.AddRowAndConvertNullsToDefault(objNewRevenueItemRow)
            intItemNumber = objNewRevenueItemRow.GetRowFieldValueAsInteger("ItemNum")
        End If
        AddRevenueItemIfNecessary = intItemNumber
    End Function

    ''' <summary>
    ''' Returns the ID of a payment type whose trimmed, case-insensitive name matches, or creates
    ''' one with the next sequential ID.
    ''' </summary>
    Private Function AddPaymentTypeIfNecessary(ByVal PaymentType As String) As Integer
        Dim intPaymentTypeID As Integer = 0
        Dim blnExists As Boolean = False
        For Each objExistingPaymentTypeRow As DataRow In mobj_DestTable_PaymentTypes.Rows
            ' Only types created during this run are searched.
            If objExistingPaymentTypeRow.GetRowFieldValue("PaymentType").ToString.ToLower.Trim = PaymentType.ToLower.Trim Then
                intPaymentTypeID = objExistingPaymentTypeRow.GetRowFieldValueAsInteger("PaymentTypeId")
                blnExists = True
                Exit For
            End If
        Next
        ' The first new type gets ID 1. The name is stored exactly as passed, including its
        ' original spacing.
        If blnExists = False Then
            mint_PaymentTypeID = mint_PaymentTypeID + 1
            Dim objPaymentTypeRow As DataRow = mobj_DestTable_PaymentTypes.NewRow
            objPaymentTypeRow.SetRowFieldValue("PaymentTypeID", mint_PaymentTypeID)
            objPaymentTypeRow.SetRowFieldValue("PaymentType", PaymentType)
            objPaymentTypeRow.SetRowFieldValue("Descr", PaymentType)
            mobj_DestTable_PaymentTypes.AddRowAndConvertNullsToDefault(objPaymentTypeRow)
            intPaymentTypeID = objPaymentTypeRow.GetRowFieldValueAsInteger("PaymentTypeID")
        End If

        AddPaymentTypeIfNecessary = intPaymentTypeID

    End Function

    ''' <summary>
    ''' Adds one yearly billing schedule for a profile, anchored on the first day of the given month
    ''' and starting in the current year. The billing type also resolves or creates a matching
    ''' revenue item.
    ''' </summary>
    Private Sub AddBilling(ByVal parentDestRow As DataRow, ByVal ProfileID As Integer, ByVal BillingBaseFee As Double, ByVal BillingUnitPrice As Double, _
                           ByVal BillingQuantity As Double, _
                           ByVal BillingType As String, ByVal BillingMonthNumber As Integer, ByVal BillManually As Boolean, _
                           ByVal AttentionFirstName As String, ByVal AttentionLastName As String)

        ' Reuses an invoice revenue item of the same name if there is one.
        Dim intItemNumber As Integer = AddRevenueItemIfNecessary(BillingType)

        'Add the Billing Record

        Dim objBillingRow As DataRow = mobj_DestTable_Billing.NewRow
        ' The yearly amount is the base fee plus the unit price times the quantity. Base fee 100,
        ' unit price 5 and quantity 20 give 100 + 100 = 200.
        Dim dblYearlyAmount As Double = BillingBaseFee + (BillingUnitPrice * BillingQuantity)
        objBillingRow.SetRowFieldValue("ProfileID", ProfileID)
        ' AddProfiles has already kept the month between 1 and 12, and the day is always the 1st.
        objBillingRow.SetRowFieldValue("AnchorMonth", BillingMonthNumber)
        objBillingRow.SetRowFieldValue("AnchorDay", 1)
        ' The start year is taken from the clock when the conversion runs, not from the sheet.
        objBillingRow.SetRowFieldValue("StartingYear", Date.Now.Year)
        objBillingRow.SetRowFieldValue("RevenueItem", BillingType)
        objBillingRow.SetRowFieldValue("ItemNum", intItemNumber)
        objBillingRow.SetRowFieldValue("BasePrice", BillingBaseFee)
        objBillingRow.SetRowFieldValue("Quantity", BillingQuantity)
        objBillingRow.SetRowFieldValue("BillManually", BillManually)
        ' Each billing is invoiced separately.
        objBillingRow.SetRowFieldValue("InvoiceSeparately", True)
        objBillingRow.SetRowFieldValue("Attention", (AttentionFirstName & " " & AttentionLastName).Trim)
        objBillingRow.SetRowFieldValue("YearlyAmount", dblYearlyAmount)
        ' With a 12-month cycle, the amount per cycle equals the yearly amount.
        objBillingRow.SetRowFieldValue("BillingCycle", "Every 12 Months")
        ' Same value as YearlyAmount, 200 in the example above.
        objBillingRow.SetRowFieldValue("AmountPerCycle", dblYearlyAmount)
        objBillingRow.SetRowFieldValue("UnitPrice", BillingUnitPrice)
        objBillingRow.SetRowFieldValue("DateCreated", Date.Now)
        objBillingRow.SetRowFieldValue("DateChanged", Date.Now)
        objBillingRow.SetRowFieldValue("Descr", BillingType)
        objBillingRow.SetRowFieldValue("Inactive", False)
        mobj_DestTable_Billing.AddRowAndConvertNullsToDefault(objBillingRow)


    End Sub

#End Region

End Class
