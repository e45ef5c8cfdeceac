' Converts a folder of CSV exports into rows for a SQL Server database. It reads the CSVs through
' the Jet OLE DB text driver and writes through the ConversionGateway object. InitializeSettings
' registers the settings, InitializeConversion turns them into connections and code lists, and
' RunConversion then runs each import step whose CSV files are present. Listing categories,
' listings, revenue items, events, coupons and contacts are written as soon as their step ends.
' Profiles and the tables that hang off them build up in the DataTable fields and are written
' together by PopulateTargetDatabase. Organizations keep their source memid as ProfileId,
' individuals are numbered upward from the largest memid, and the repid hashtables filled while
' mapping profiles are what sign-up import later uses to link people.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports WelviNo

''' <summary>
''' All state for a run lives in the instance fields below. No method here clears the destination
''' DataTables or the lookup hashtables, so a second RunConversion on the same instance would add
''' its rows to those of the first.
''' </summary>
Public Class WC_CommonConversion_ChamberMaster
    Inherits WC_ConversionBase
    Implements IWC_Conversion

#Region "Conversion Settings"
    ''' <summary>
    ''' Each member's name doubles as a setting name. CreateConversionSettingFromEnum stores that
    ''' name and GetConversionSettingFromEnum looks a setting up by it, so renaming a member changes
    ''' the key both sides use. Custom is the one member that yields an unnamed setting.
    ''' </summary>
    Public Enum ConversionSettingEnum
        None
        Custom
        Member_Codes_To_Convert
        Prospect_Codes_To_Convert
        Type_Codes_Not_To_Convert
        Chamber_Master_Data_Directory
        Destination_Database_ServerName
        Destination_Database_Catalog_Name
        Destination_Database_Username
        Destination_Database_Password
        Chamber_Master_Source_Connection_String
    End Enum
    ''' <summary>
    ''' Turns the enum member into its name with Enum.GetName and hands it to GetConversionSetting,
    ''' so the result is whatever that lookup gives for the name.
    ''' </summary>
    Public Function GetConversionSettingFromEnum(objEnum As ConversionSettingEnum) As WC_ConversionSetting
        Dim objSetting As New WC_ConversionSetting
        Return GetConversionSetting(System.Enum.GetName(GetType(ConversionSettingEnum), objEnum))
    End Function
    ''' <summary>
    ''' Builds a new setting that is not yet registered. The caller fills in description, type and
    ''' value and must add it to ConversionSettings itself; for Custom the Name is left at its
    ''' default.
    ''' </summary>
    Public Function CreateConversionSettingFromEnum(objEnum As ConversionSettingEnum) As WC_ConversionSetting
        Dim objSetting As New WC_ConversionSetting
        If Not objEnum = ConversionSettingEnum.Custom Then
            objSetting.Name = System.Enum.GetName(GetType(ConversionSettingEnum), objEnum)
        End If
        Return objSetting
    End Function
#End Region

    ''' <summary>
    ''' Only sets the name and conversion type. Settings, connections and code lists are prepared
    ''' later by InitializeSettings and InitializeConversion.
    ''' </summary>
    Public Sub New()
        Name = "ChamberMaster Conversion"
        ConversionType = ConversionTypeEnum.ChamberMaster
    End Sub

    Dim mstr_SourceConnectionString As String = ""
    Dim mstr_DestinationConnectionString As String = ""
    ''' <summary>
    ''' One source connection and adapter are shared by every import step. Each step overwrites
    ''' SelectCommand.CommandText and calls Fill, which opens a closed connection and closes it
    ''' again, so steps must run one after another.
    ''' </summary>
    Dim mobj_SourceConnectionObject As OleDbConnection
    Dim mobj_SourceDataAdapter As OleDbDataAdapter
    ''' <summary>
    ''' The destination adapter is only used by AddContactsByName to look up existing profiles;
    ''' every write goes through ConversionGateway.
    ''' </summary>
    Dim mobj_DestinationConnectionObject As SqlConnection
    Dim mobj_DestinationDataAdapter As SqlDataAdapter
    ''' <summary>
    ''' AddProfiles fills this table from the member logins CSV (memid, loginname, loginpwd) before
    ''' its loop and disposes it at the end. GetWebUser and GetWebPW read it while organizations are
    ''' mapped.
    ''' </summary>
    Dim mobj_SourceTableWebCreds As New DataTable
    ''' <summary>
    ''' Destination rows built in memory. PopulateTargetDatabase writes most of these tables at the
    ''' end of the run, while the listing category, listing, revenue item, event list, event price
    ''' and users tables are written by their own steps.
    ''' </summary>
    Dim mobj_DestTable_Billing As New dsBilling.BillingDataTable
    Dim mobj_DestTable_Profile As New dsProfile.ProfileDataTable
    Dim mobj_DestTable_MemberType As New dsMemberType.MemberTypeDataTable
    ''' <summary>
    ''' Holds upper-cased status names that already have a MemberType row, so each distinct status
    ''' adds one row no matter how often it occurs.
    ''' </summary>
    Dim marl_MemberType As New ArrayList
    Dim mobj_DestTable_ProfileAddress As New dsProfileAddress.ProfileAddressDataTable
    Dim mobj_DestTable_ProfileNotes As New dsProfileNotes.ProfileNotesDataTable
    Dim mobj_DestTable_ProfileRelations As New dsProfileRelations.ProfileRelationsDataTable
    Dim mobj_DestTable_Member As New dsMember.MemberDataTable
    Dim mobj_DestTable_MemberActivity As New dsMemberActivity.MemberActivityDataTable
    Dim mobj_DestTable_ListingCategory As New dsListingCategory.ListingCategoryDataTable
    Dim mobj_DestTable_Listing As New dsListing.ListingDataTable
    Dim mobj_DestTable_RevenueItem As New DsRevenueItems.RevenueItemsDataTable
    Dim mobj_DestTable_Users As New DsUsers.UsersDataTable
    Dim mobj_DestTable_AffPro As New DsAffPro.AffProDataTable
    Dim mobj_DestTable_Affiliation As New dsAffiliation1.AffiliationDataTable
    Dim mobj_DestTable_ProfileCustomFields As New dsProfileCustomFields.ProfileCustomFieldsDataTable
    Dim mobj_DestTable_EventList As New dsEventList.EventListDataTable
    Dim mobj_DestTable_EventPrice As New dsEventPrice.EventPriceDataTable
    Dim mobj_DestTable_EventSignUp As New dsEventSignUps.EventSignUpsDataTable
    Dim mobj_DestTable_EventAttendees As New dsEventAttendees.EventAttendeesDataTable
    Dim mobj_DestTable_Invoice As New dsInvoice.InvoiceDataTable
    Dim mobj_DestTable_InvoiceLineItem As New dsInvoiceLineItem.InvoiceLineItemDataTable
    Dim mobj_DestTable_InvoicePayments As New dsInvoicePayments.InvoicePaymentsDataTable
    Dim mobj_DestTable_PaymentHeader As New dsPaymentHeader.PaymentHeaderDataTable
    ''' <summary>
    ''' RunConversion sets this only when both the events and the event registrations CSVs exist.
    ''' AddEventSignUps runs only when it is True, and only after the profile step has filled the
    ''' repid maps.
    ''' </summary>
    Dim mbol_ConvertEventRegistrations As Boolean = False
    ''' <summary>
    ''' The next AttendeeID. AddEventSignUps and AddAdditionalAttendeesForREGID both take from it
    ''' and raise it by one per attendee row, so ids stay unique across both, starting at 1.
    ''' </summary>
    Dim mint_AttendeeID As Integer = 1
    Dim marl_RegID As New ArrayList
    Dim mint_RevItemEventsGeneric As Integer 'This is used to track the revenue item number for the generic event income item
    ''' <summary>
    ''' Keyed by integer memid and read wherever County is set on a profile or address row. A
    ''' missing key returns Nothing, which ends in an empty county.
    ''' </summary>
    Dim mhst_Counties As New Hashtable
    ''' <summary>
    ''' Affiliation codes that already have an Affiliation row. AddAffPro checks it before adding a
    ''' definition, so each code is defined once.
    ''' </summary>
    Dim marl_Aff As New ArrayList

    ''' <summary>
    ''' The last ProfileId given to an individual. RunConversion seeds it with the largest memid and
    ''' AddProfiles raises it before each rep is mapped. With a largest memid of 500 the first rep
    ''' gets 501, so individual ids never collide with organization ids.
    ''' </summary>
    Dim mint_INDProfileAutoNumber As Integer = 0
    Dim mstr_TypeCodesNotConverted As String = ""
    ''' <summary>
    ''' These lists hold the type codes that make an organization a member or a prospect.
    ''' InitializeConversion clears and refills them from the settings before any import runs.
    ''' </summary>
    Dim marl_MemberCodes As New ArrayList(New String() {""})
    Dim marl_ProspectCodes As New ArrayList(New String() {""})
    ''' <summary>
    ''' These map a trimmed source repid to the individual's new ProfileId and to the ProfileId
    ''' (memid) of the organization the rep belongs to. MapProfileDataRow fills both with
    ''' Hashtable.Add, so a repid that appears twice throws ArgumentException. AddEventSignUps reads
    ''' them.
    ''' </summary>
    Dim mhst_RepIDToNewID As New Hashtable
    Dim mhst_RepIDToOrg As New Hashtable

    ''' <summary>
    ''' Registers eight settings: the data directory, the four destination connection values, and
    ''' the member, prospect and excluded type code lists. The data directory is added first and the
    ''' rest after it. The code lists are list-valued, with defaults 2 and 4 for members, 1 for
    ''' prospects and 0 for excluded types.
    ''' </summary>
    Public Overridable Sub InitializeSettings() Implements IWC_Conversion.InitializeSettings
        Me.AddMessage("Initializing Settings " & DisplayName)
        Dim objSetting As WC_ConversionSetting
        objSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Chamber_Master_Data_Directory)
        objSetting.Description = "Please enter the directory containing the ChamberMaster CSV data files."
        objSetting.DataType = GetType(String)
        objSetting.Value = ""
        ConversionSettings.Add(objSetting)

        Dim objServerName As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_ServerName)
        objServerName.Description = "Please enter the server name where your SyvaTix database resides."
        objServerName.DataType = GetType(String)
        ' Defaults to this machine's name, so a database on the local server needs no change.
        objServerName.Value = My.Computer.Name

        Dim objCatalogName As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Catalog_Name)
        objCatalogName.Description = "Please enter the catalog name of your SyvaTix database."
        objCatalogName.DataType = GetType(String)
        objCatalogName.Value = ""

        Dim objUsername As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Username)
        objUsername.Description = "Please enter your SyvaTix database user name."
        objUsername.DataType = GetType(String)
        objUsername.Value = ""

        Dim objPassword As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Password)
        objPassword.Description = "Please enter your SyvaTix database password."
        objPassword.DataType = GetType(String)
        objPassword.Value = ""

        Dim objMemberCodes As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Member_Codes_To_Convert)
        objMemberCodes.Description = "Please enter the ChamberMaster Member codes to use when pulling in members from the source data."
        objMemberCodes.DataType = GetType(String)
        ' MapProfileDataRow compares these codes as strings with the trimmed source type column;
        ' with the defaults, types 2 and 4 set Member to True.
        objMemberCodes.Values = New WC_ObservableCollection(Of WC_StringValue)(New WC_StringValue() {New WC_StringValue("2"), New WC_StringValue("4")})
        objMemberCodes.ValueIsListOfObjects = True

        Dim objProspectCodes As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Prospect_Codes_To_Convert)
        objProspectCodes.Description = "Please enter the ChamberMaster Prospect codes to use when pulling in prospects from the source data."
        objProspectCodes.DataType = GetType(String)
        objProspectCodes.Values = New WC_ObservableCollection(Of WC_StringValue)(New WC_StringValue() {New WC_StringValue("1")})
        objProspectCodes.ValueIsListOfObjects = True

        Dim objTypeCodes As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Type_Codes_Not_To_Convert)
        objTypeCodes.Description = "Please enter the ChamberMaster type codes to EXCLUDE when pulling in records from the source data."
        objTypeCodes.DataType = GetType(String)
        ' Each value is joined into the NOT IN list of the members query in AddProfiles, so with
        ' the default, rows whose type is 0 are never read.
        objTypeCodes.Values = New WC_ObservableCollection(Of WC_StringValue)(New WC_StringValue() {New WC_StringValue("0")})
        objTypeCodes.ValueIsListOfObjects = True

        ConversionSettings.Add(objServerName)
        ConversionSettings.Add(objCatalogName)
        ConversionSettings.Add(objUsername)
        ConversionSettings.Add(objPassword)
        ConversionSettings.Add(objMemberCodes)
        ConversionSettings.Add(objProspectCodes)
        ConversionSettings.Add(objTypeCodes)
    End Sub
    ''' <summary>
    ''' Does nothing; both connection strings are built in InitializeConversion.
    ''' </summary>
    Public Overridable Sub InitializeConnectionStrings() Implements IWC_Conversion.InitializeConnectionStrings
    End Sub

    Public Overridable Sub InitializeDynamicSettings() Implements IWC_Conversion.InitializeDynamicSettings
    End Sub
    ''' <summary>
    ''' Turns the filled settings into working state: both connection strings, the two adapters, the
    ''' gateway and the three code lists. It must run after the settings have values and before
    ''' RunConversion. If the directory does not exist it shows a message box and returns before
    ''' anything is built, leaving connections and gateway unset.
    ''' </summary>
    Public Overridable Sub InitializeConversion() Implements IWC_Conversion.InitializeConversion
        Try
            AddMessage("Initializing Conversion " & DisplayName)
            Dim strDirectory As String = GetConversionSettingFromEnum(ConversionSettingEnum.Chamber_Master_Data_Directory).Value.ToString

            If Not IO.Directory.Exists(strDirectory) Then
                MsgBox("Could not find the directory: " & strDirectory, MsgBoxStyle.OkOnly, "Directory not Found")
                Exit Sub
            Else
                ' The Jet text driver treats the directory as a database and each CSV in it as a
                ' table named after its file, which is why later queries select from names like
                ' cmbackup_members.csv. HDR=Yes takes the column names from each file's first
                ' line.
                SourceConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strDirectory & ";Extended Properties='text;HDR=Yes;FMT=Delimited'"
            End If

            DestinationConnectionString = "Data Source=" & GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_ServerName).Value.ToString & ";Initial Catalog=" & GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Catalog_Name).Value.ToString & ";User ID=" & GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Username).Value.ToString & ";Password=" & GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Password).Value.ToString
            Me.mobj_SourceConnectionObject = New OleDbConnection(SourceConnectionString)
            Me.mobj_SourceDataAdapter = New OleDbDataAdapter
            Me.mobj_SourceDataAdapter.SelectCommand = New OleDbCommand
            Me.mobj_SourceDataAdapter.SelectCommand.Connection = Me.mobj_SourceConnectionObject
            ' Sets a command timeout of 360 seconds, six minutes, for every query run through the
            ' shared source adapter.
            Me.mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360
            Me.mobj_DestinationConnectionObject = New SqlConnection(DestinationConnectionString)
            Me.mobj_DestinationDataAdapter = New SqlDataAdapter
            Me.mobj_DestinationDataAdapter.SelectCommand = New SqlCommand
            Me.mobj_DestinationDataAdapter.SelectCommand.Connection = Me.mobj_DestinationConnectionObject
            Me.mobj_DestinationDataAdapter.SelectCommand.CommandTimeout = 360
            ' The gateway gets only the destination string. Every Populate call, and the IFNull,
            ' IsValidDate and CheckDate helpers used below, go through it.
            ConversionGateway = New Belbenix_Conversion(DestinationConnectionString)

            marl_MemberCodes.Clear()
            For Each objValue As WC_StringValue In GetConversionSettingFromEnum(ConversionSettingEnum.Member_Codes_To_Convert).Values
                marl_MemberCodes.Add(objValue.Value)
            Next

            marl_ProspectCodes.Clear()
            For Each objValue As WC_StringValue In GetConversionSettingFromEnum(ConversionSettingEnum.Prospect_Codes_To_Convert).Values
                marl_ProspectCodes.Add(objValue.Value)
            Next

            ' Builds a comma-separated list for a SQL NOT IN clause; values 0 and 8 give "0,8".
            ' The values are inserted as they stand, so each must be a numeric code.
            mstr_TypeCodesNotConverted = ""
            For Each objValue As WC_StringValue In GetConversionSettingFromEnum(ConversionSettingEnum.Type_Codes_Not_To_Convert).Values
                If mstr_TypeCodesNotConverted = "" Then
                    mstr_TypeCodesNotConverted = mstr_TypeCodesNotConverted & objValue.Value
                Else
                    mstr_TypeCodesNotConverted = mstr_TypeCodesNotConverted & "," & objValue.Value
                End If
            Next

            AddMessage("mstr_TypeCodesNotConverted " & mstr_TypeCodesNotConverted.ToString.Trim)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Runs the imports in a fixed order, each gated on its CSV files being in the data directory.
    ''' Contacts come first and match profiles already in the destination database. Events,
    ''' categories, listings, revenue items and coupons follow, then profiles, which need the
    ''' memberlogins, members and reps files. Sign-ups come last because they read the repid maps
    ''' that profile mapping fills. Any exception ends the run and is logged, not rethrown, so
    ''' PopulateTargetDatabase is skipped while rows written by earlier steps stay.
    ''' </summary>
    Public Overridable Sub RunConversion() Implements IWC_Conversion.RunConversion
        Try
            AddMessage("Running Conversion " & DisplayName)

            Dim strDirectory As String = GetConversionSettingFromEnum(ConversionSettingEnum.Chamber_Master_Data_Directory).Value.ToString
            If System.IO.File.Exists(strDirectory & "\communication_log.csv") Then AddContactsByName()
            If System.IO.File.Exists(strDirectory & "\cmbackup_events.csv") Then
                AddEventList()
                ' Registrations are only imported when events exist too; the sign-up query itself
                ' keeps only event ids found in the events CSV.
                If System.IO.File.Exists(strDirectory & "\cmbackup_eventregistrations.csv") Then mbol_ConvertEventRegistrations = True
            End If
            If System.IO.File.Exists(strDirectory & "\cmbackup_membercategories.csv") Then
                AddListingCategory()
                If System.IO.File.Exists(strDirectory & "\cmbackup_members.csv") Then AddListing()
            End If
            If System.IO.File.Exists(strDirectory & "\cmbackup_billingfeeitems.csv") Then AddRevenueItems()
            If System.IO.File.Exists(strDirectory & "\cmbackup_hotdeals.csv") Then AddCoupons()

            If System.IO.File.Exists(strDirectory & "\cmbackup_memberlogins.csv") And System.IO.File.Exists(strDirectory & "\cmbackup_members.csv") And System.IO.File.Exists(strDirectory & "\cmbackup_reps.csv") Then
                ' The largest memid becomes the base for individual ProfileIds; see
                ' mint_INDProfileAutoNumber.
                mint_INDProfileAutoNumber = GetMaxId()
                AddProfiles()
            End If
            If mbol_ConvertEventRegistrations = True Then AddEventSignUps()
            ' Runs even when the profile step was skipped, and the profile-related tables are then
            ' empty.
            PopulateTargetDatabase()
            AddMessage("Conversion Completed:  " & Date.Now.ToString.Trim)
        Catch ex As Exception
            AddErrorMessage("Error Captured:  " & ex.ToString & " " & Date.Now.ToString.Trim, 0, 0, Date.Now, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the in-memory tables in a fixed order: profiles first, then tables keyed by
    ''' ProfileId, then sign-ups and attendees, then invoices, line items, payments and payment
    ''' headers. All AffPro records in the destination are cleared before anything is written. The
    ''' Boolean flags differ per table (AffPro and ProfileAddress pass False, False; Profile,
    ''' EventSignUps and the invoice tables pass True, True), so keep each call's arguments if the
    ''' order changes.
    ''' </summary>
    Public Overridable Sub PopulateTargetDatabase()
        'DON't clear any profiles. The clear profile table actually clears everything else.
        ConversionGateway.ClearAllAffProRecords(Nothing)

        'populate the new Profile Table
        ConversionGateway.PopulateProfileTable(mobj_DestTable_Profile, True, True, Nothing)
        ConversionGateway.PopulateMemberTypeTable(mobj_DestTable_MemberType, True, False, Nothing)
        ConversionGateway.PopulateProfileRelations(mobj_DestTable_ProfileRelations, True, False, Nothing)
        ConversionGateway.PopulateProfileNotesTable(mobj_DestTable_ProfileNotes, True, False, Nothing)
        ConversionGateway.PopulateAffProTable(mobj_DestTable_AffPro, False, False, Nothing)
        ConversionGateway.PopulateProfileAddressTable(mobj_DestTable_ProfileAddress, False, False, Nothing)
        ConversionGateway.PopulateMemberTable(mobj_DestTable_Member, True, False, Nothing)
        ConversionGateway.PopulateMemberActivityTable(mobj_DestTable_MemberActivity, True, False, Nothing)
        ConversionGateway.PopulateBillingTable(mobj_DestTable_Billing, True, False, Nothing)
        ConversionGateway.PopulateAffiliationTable(mobj_DestTable_Affiliation, True, False, Nothing)
        ConversionGateway.PopulateProfileCustomFieldsTable(mobj_DestTable_ProfileCustomFields, True, False, Nothing)
        ConversionGateway.PopulateEventSignUpsTable(mobj_DestTable_EventSignUp, True, True, Nothing)
        ConversionGateway.PopulateEventAttendeesTable(mobj_DestTable_EventAttendees, True, False, Nothing)
        ConversionGateway.PopulateInvoiceTable(mobj_DestTable_Invoice, True, True, Nothing)
        ConversionGateway.PopulateInvoiceLineItemTable(mobj_DestTable_InvoiceLineItem, True, True, Nothing)
        ConversionGateway.PopulateInvoicePaymentsTable(mobj_DestTable_InvoicePayments, True, True, Nothing)
        ConversionGateway.PopulatePaymentHeaderTable(mobj_DestTable_PaymentHeader, True, True, Nothing)
    End Sub

    ''' <summary>
    ''' Loads the web credentials, then the member rows ordered by numeric memid, leaving out the
    ''' excluded type codes. Each member with a non-blank company name and a positive memid becomes
    ''' an organization profile, followed by one individual profile per rep row with the same memid.
    ''' A member with a blank company name is skipped together with all of its reps.
    ''' </summary>
    Public Overridable Sub AddProfiles()
        Dim objSourceTable As New DataTable
        Dim strSQL As String = ""

        mobj_SourceDataAdapter.SelectCommand.CommandText = "select memid, loginname, loginpwd from cmbackup_memberlogins.csv where cint(memid) > 0"
        ' Must be filled before the loop, because MapProfileDataRow reads it through GetWebUser
        ' and GetWebPW.
        mobj_SourceDataAdapter.Fill(mobj_SourceTableWebCreds)
        If TestMode = True Then
            ' Test mode replaces the positive-memid filter with the configured id list, so only
            ' those members and their reps are converted; the type exclusion still applies.
            strSQL = "select * from cmbackup_members.csv where cint(type) not in (" & mstr_TypeCodesNotConverted & ") and cint(memid) in(" & TestModeIDs_CommaSeperatedStrings & ") order by cint(memid)"
        Else
            strSQL = "select * from cmbackup_members.csv where cint(type) not in (" & mstr_TypeCodesNotConverted & ") and cint(memid) > 0 order by cint(memid)"
        End If

        mobj_SourceDataAdapter.SelectCommand.CommandText = strSQL
        mobj_SourceDataAdapter.Fill(objSourceTable)
        Dim intRowCount As Integer = objSourceTable.Rows.Count
        Dim dr As DataRow
        For Each dr In objSourceTable.Rows
            'not all companies have names
            If Not dr("companyname").ToString.Trim = "" Then
                If Val(dr("memid").ToString.Trim) > 0 Then

                    Dim objProfileRecord As dsProfile.ProfileRow

                    objProfileRecord = mobj_DestTable_Profile.NewProfileRow
                    objProfileRecord = MapProfileDataRow(dr, objProfileRecord, True)
                    mobj_DestTable_Profile.Rows.Add(objProfileRecord)

                    'add all associated representatives for that organization, if any
                    Dim objSourceTableIND As New DataTable
                    ' Reps are matched on memid as text, using the trimmed member value.
                    mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from cmbackup_reps.csv where memid = '" & dr("memid").ToString.Trim & "'"
                    mobj_SourceDataAdapter.Fill(objSourceTableIND)

                    Dim drIND As DataRow
                    ' The counter is raised just before each rep is mapped, because
                    ' MapProfileDataRow reads mint_INDProfileAutoNumber as the new individual's
                    ' ProfileId.
                    For Each drIND In objSourceTableIND.Rows
                        'For each associated individual
                        mint_INDProfileAutoNumber = mint_INDProfileAutoNumber + 1
                        objProfileRecord = mobj_DestTable_Profile.NewProfileRow
                        ' The organization row is passed along with the rep so the individual can
                        ' fall back to the organization's phone and address.
                        objProfileRecord = MapProfileDataRow(dr, objProfileRecord, False, drIND)
                        mobj_DestTable_Profile.Rows.Add(objProfileRecord)

                    Next
                    objSourceTableIND.Dispose()
                End If
            End If
        Next dr

        objSourceTable.Dispose()
        mobj_SourceTableWebCreds.Dispose()
    End Sub
    ''' <summary>
    ''' Fills a Profile row from an organization row (blnOrganization True) or from a rep row plus
    ''' its organization row (False) and returns that same row. As side effects it adds rows to the
    ''' member type, address, activity, notes, billing, member, invoice, affiliation and relation
    ''' tables. Any error is rethrown as a plain Exception carrying the base exception's text, so
    ''' callers cannot catch by type.
    ''' </summary>
    Public Overridable Function MapProfileDataRow(SourceRow_ORG As DataRow, DestRow As dsProfile.ProfileRow, blnOrganization As Boolean, Optional SourceRow_IND As DataRow = Nothing) As dsProfile.ProfileRow
        Try
            Dim dteDate As Date
            DestRow.OrgInd = blnOrganization

            If DestRow.OrgInd = True Then
                AddMessage("ORG " & SourceRow_ORG("companyname").ToString.Trim & " MEMID " & SourceRow_ORG("memid").ToString.Trim)
                ' The status comes from the source type code through the cases below. A code
                ' outside them leaves CustStatus empty, and no MemberType row is added for it.
                Dim strStatus As String = ""
                'Based on what tape type indicates
                Select Case SourceRow_ORG("type")
                    Case 1
                        strStatus = "Prospect"
                    Case 2
                        strStatus = "Active"
                    Case 4
                        strStatus = "Courtesy"
                    Case 8
                        strStatus = "Non-Member"
                    Case 16
                        strStatus = "Dropped"
                    Case Else

                End Select
                DestRow.CustStatus = strStatus

                ' Status names are deduplicated upper-cased, while the MemberType row keeps the
                ' spelling seen first.
                If marl_MemberType.Contains(DestRow.CustStatus.ToString.Trim.ToUpper) = False And Not DestRow.CustStatus.ToString.Trim = "" Then
                    marl_MemberType.Add(DestRow.CustStatus.ToString.Trim.ToUpper)
                    Dim objMemberType As dsMemberType.MemberTypeRow = mobj_DestTable_MemberType.NewMemberTypeRow
                    objMemberType.MemberType = DestRow.CustStatus.ToString.Trim
                    objMemberType.MemberTypeDescr = objMemberType.MemberType
                    objMemberType.DateChanged = Date.Now
                    objMemberType.DateCreated = Date.Now
                    mobj_DestTable_MemberType.Rows.Add(objMemberType)
                End If

                ' Member and Prospect are set from the configured code lists, separately from the
                ' status text, so a code found in both lists sets both flags. Both are compared as
                ' trimmed strings.
                If marl_MemberCodes.Contains(SourceRow_ORG("type").ToString.Trim) Then DestRow.Member = True
                If marl_ProspectCodes.Contains(SourceRow_ORG("type").ToString.Trim) Then DestRow.Prospect = True


                DestRow.ProfileId = SourceRow_ORG("memid")
                DestRow.OrgName = SourceRow_ORG("companyname").ToString.Trim
                DestRow.ReportName = DestRow.OrgName
                DestRow.ASF = SourceRow_ORG("filebyname").ToString.Trim
                ' Credentials are looked up by ProfileId, which for an organization is its memid.
                ' A member with no login row gets empty user name and password.
                DestRow.UserName = GetWebUser(DestRow.ProfileId)

                DestRow.Password = GetWebPW(DestRow.ProfileId)
                DestRow.WorkPhone = FormatPhone(ConversionGateway.IFNull(SourceRow_ORG("phone1"), "").ToString.Trim)
                ' The toll-free phone1 column is stored as HomePhone; FormatPhone only reformats
                ' values of exactly ten characters.
                DestRow.HomePhone = FormatPhone(ConversionGateway.IFNull(SourceRow_ORG("phone800"), "").ToString.Trim)
                DestRow.Ext = ""

                DestRow.Fax = FormatPhone(ConversionGateway.IFNull(SourceRow_ORG("fax"), "").ToString.Trim)
                ' When the upper-cased physaddr1 begins with PO or P. and physaddr2 has text, the
                ' street line moves up to Address1 and the PO box becomes a separate Mailing
                ' address row. For example "PO Box 12" / "1 Main St" gives Address1 "1 Main St"
                ' plus a mailing row with "PO Box 12".
                If (ConversionGateway.IFNull(SourceRow_ORG("physaddr1"), "").ToString.Trim.ToUpper.StartsWith("PO") Or ConversionGateway.IFNull(SourceRow_ORG("physaddr1"), "").ToString.Trim.ToUpper.StartsWith("P.")) And Not ConversionGateway.IFNull(SourceRow_ORG("physaddr2"), "").ToString.Trim = "" Then
                    DestRow.Address1 = ConversionGateway.IFNull(SourceRow_ORG("physaddr2"), "").ToString.Trim
                    DestRow.Address2 = ""
                    MapAddress(SourceRow_ORG, "POB1_ORG", DestRow.ProfileId)
                Else
                    DestRow.Address1 = ConversionGateway.IFNull(SourceRow_ORG("physaddr1"), "").ToString.Trim
                    ' When only the second line is a PO box, Address2 is left blank and that line
                    ' becomes the mailing address row.
                    If (ConversionGateway.IFNull(SourceRow_ORG("physaddr2"), "").ToString.Trim.ToUpper.StartsWith("PO") Or ConversionGateway.IFNull(SourceRow_ORG("physaddr2"), "").ToString.Trim.ToUpper.StartsWith("P.")) Then
                        DestRow.Address2 = ""
                        MapAddress(SourceRow_ORG, "POB2_ORG", DestRow.ProfileId)
                    Else
                        DestRow.Address2 = SourceRow_ORG("physaddr2").ToString.Trim
                    End If
                End If

                DestRow.City = ConversionGateway.IFNull(SourceRow_ORG("physcity"), "").ToString.Trim
                DestRow.State = ConversionGateway.IFNull(SourceRow_ORG("physstate"), "").ToString.Trim
                DestRow.Country = ConversionGateway.IFNull(SourceRow_ORG("physcountry"), "").ToString.Trim
                ' A memid with no county entry returns Nothing, which takes the else branch and
                ' gives an empty county.
                If Not IsDBNull(mhst_Counties.Item(CInt(SourceRow_ORG("memid")))) And Not mhst_Counties.Item(CInt(SourceRow_ORG("memid"))) Is Nothing Then
                    DestRow.County = mhst_Counties.Item(CInt(SourceRow_ORG("memid")))
                Else
                    DestRow.County = ""
                End If

                ' The first five characters become Zip and the rest ZipExt: "12345-6789" gives
                ' "12345" and "-6789", keeping the hyphen. A code shorter than five characters,
                ' such as "1234", leaves both empty.
                If Len(SourceRow_ORG("physpostalcode").ToString.Trim) >= 5 Then
                    DestRow.Zip = SourceRow_ORG("physpostalcode").ToString.Trim.Substring(0, 5)
                    If Len(SourceRow_ORG("physpostalcode").ToString.Trim) > 5 Then
                        DestRow.ZipExt = SourceRow_ORG("physpostalcode").ToString.Trim.Substring(5)
                    Else
                        DestRow.ZipExt = ""
                    End If
                Else
                    DestRow.Zip = ""
                    DestRow.ZipExt = ""
                End If

                ' A Mailing address row is added whenever mailmatchphys is False. Since the PO box
                ' cases above may already have added one, an organization can end up with two
                ' mailing rows.
                If SourceRow_ORG("mailmatchphys") = False Then MapAddress(SourceRow_ORG, "Mailing", DestRow.ProfileId)
                If Not ConversionGateway.IFNull(SourceRow_ORG("url"), "").ToString.Trim = "" Then DestRow.Website = Left(ConversionGateway.IFNull(SourceRow_ORG("url"), "").ToString.Trim, mobj_DestTable_Profile.WebsiteColumn.MaxLength)

                ' Employee counts that are not numeric leave these columns unset.
                If IsNumeric(SourceRow_ORG("employeesft")) Then DestRow.EmployeesFT = CInt(SourceRow_ORG("employeesft").ToString.Trim)
                If IsNumeric(SourceRow_ORG("employeespt")) Then DestRow.EmployeesPT = CInt(SourceRow_ORG("employeespt").ToString.Trim)

                DestRow.Email = ConversionGateway.IFNull(SourceRow_ORG("email"), "").ToString.Trim

                ' Join and drop dates become activity rows of type 1 and 3 only when they parse
                ' and fall after the sentinel default date. The drop reason is cut to the Descr
                ' column's length.
                If ConversionGateway.IsValidDate(SourceRow_ORG("joindate")) Then
                    If CDate(SourceRow_ORG("joindate")) > CDate("1/1/1900") Then
                        AddMemberActivity(DestRow.ProfileId, "Join", SourceRow_ORG("joindate"), 1)
                    End If
                End If
                If ConversionGateway.IsValidDate(SourceRow_ORG("dropdate")) Then
                    If CDate(SourceRow_ORG("dropdate")) > CDate("1/1/1900") Then
                        AddMemberActivity(DestRow.ProfileId, "Drop", SourceRow_ORG("dropdate"), 3, Left(SourceRow_ORG("dropreason").ToString.Trim, mobj_DestTable_MemberActivity.DescrColumn.MaxLength))
                    End If
                End If

                'Profile Notes records
                Dim strNote As String = ConversionGateway.IFNull(SourceRow_ORG("comment"), "").ToString.Trim
                If Not strNote = "" Then
                    Dim objRecNote As dsProfileNotes.ProfileNotesRow = mobj_DestTable_ProfileNotes.NewProfileNotesRow
                    objRecNote.ProfileID = DestRow.ProfileId
                    objRecNote.Notes = strNote.Trim
                    mobj_DestTable_ProfileNotes.Rows.Add(objRecNote)
                End If

                'Billing
                Dim intBillStartMonth As Integer = 1
                ' The billing anchor month is the join month, for example 3 for a March join, and
                ' January when the join date is invalid.
                If ConversionGateway.IsValidDate(SourceRow_ORG("joindate")) Then intBillStartMonth = CDate(SourceRow_ORG("joindate")).Month
                ' Billing rows are built for every organization. For non-members they are marked
                ' Inactive inside AddBilling.
                AddBilling(SourceRow_ORG("memid"), intBillStartMonth, DestRow.Member)

                ' Only members get a Member row. An invalid join date gives the sentinel default
                ' date as MemberSince.
                If DestRow.Member = True Then
                    If ConversionGateway.IsValidDate(SourceRow_ORG("joindate")) Then
                        AddMember(DestRow.ProfileId, SourceRow_ORG("joindate"))
                    Else
                        dteDate = CDate("1/1/1900")
                        AddMember(DestRow.ProfileId, dteDate)
                    End If
                End If

                ' Invoice import needs both the txn map and the invoices CSV. The check repeats
                ' for every organization row.
                If IO.File.Exists(GetConversionSettingFromEnum(ConversionSettingEnum.Chamber_Master_Data_Directory).Value.ToString & "\cmbackup_billingtxnmap.csv") And IO.File.Exists(GetConversionSettingFromEnum(ConversionSettingEnum.Chamber_Master_Data_Directory).Value.ToString & "\cmbackup_billinginvoices.csv") Then
                    AddTransactions_TXNMAP(SourceRow_ORG)
                End If
            Else 'INDIVIDUAL
                AddMessage("IND " & ConversionGateway.IFNull(SourceRow_IND("firstname"), "").ToString.Trim & " " & ConversionGateway.IFNull(SourceRow_IND("lastname"), "").ToString.Trim)
                ' The individual's id comes from the shared counter. The source repid is kept in
                ' UC1 and in mhst_RepIDToNewID so sign-ups can find this profile later.
                DestRow.ProfileId = mint_INDProfileAutoNumber
                DestRow.UC1 = SourceRow_IND("repid").ToString.Trim
                mhst_RepIDToNewID.Add(SourceRow_IND("repid").ToString.Trim, DestRow.ProfileId)


                DestRow.FirstName = ConversionGateway.IFNull(SourceRow_IND("firstname"), "").ToString.Trim
                DestRow.LastName = ConversionGateway.IFNull(SourceRow_IND("lastname"), "").ToString.Trim
                DestRow.Mi = Left(ConversionGateway.IFNull(SourceRow_IND("middlename"), "").ToString.Trim, mobj_DestTable_Profile.MiColumn.MaxLength)
                ' The prefix is cut to 20 characters before it is trimmed.
                DestRow.Prefix = Left(CStr(ConversionGateway.IFNull(SourceRow_IND("prefix"), "")), 20).ToString.Trim
                DestRow.ReportName = (DestRow.FirstName & " " & DestRow.LastName).ToString.Trim
                ' Gives "Last, First", for example "Smith, Ann". A rep with neither name gets ",
                ' ".
                DestRow.ASF = DestRow.LastName & ", " & DestRow.FirstName
                DestRow.NoEmail = CBool(ConversionGateway.IFNull(SourceRow_IND("nounsolicitedmail"), False))
                DestRow.CellPhone = SourceRow_IND("cellphone").ToString.Trim
                DestRow.Fax = FormatPhone(ConversionGateway.IFNull(SourceRow_IND("fax"), "").ToString.Trim)
                ' When the rep has no work phone, the organization's phone1 is used.
                If ConversionGateway.IFNull(SourceRow_IND("workphone"), "") <> "" Then
                    DestRow.WorkPhone = FormatPhone(SourceRow_IND("workphone").ToString.Trim)
                Else
                    DestRow.WorkPhone = FormatPhone(ConversionGateway.IFNull(SourceRow_ORG("phone1"), "").ToString.Trim)
                End If

                DestRow.Title = ConversionGateway.IFNull(SourceRow_IND("title"), "").ToString.Trim

                DestRow.Email = ConversionGateway.IFNull(SourceRow_IND("email"), "").ToString.Trim

                ' A rep with their own addr1 keeps their own address, with the same PO box
                ' handling through the POB1_IND and POB2_IND rows. Country and County are not set
                ' on this path.
                If Not SourceRow_IND("addr1").ToString.Trim = "" Then
                    If (ConversionGateway.IFNull(SourceRow_IND("addr1"), "").ToString.Trim.ToUpper.StartsWith("PO") Or ConversionGateway.IFNull(SourceRow_IND("addr1"), "").ToString.Trim.ToUpper.StartsWith("P.")) And Not ConversionGateway.IFNull(SourceRow_IND("addr2"), "").ToString.Trim = "" Then
                        DestRow.Address1 = ConversionGateway.IFNull(SourceRow_IND("addr2"), "").ToString.Trim
                        DestRow.Address2 = ""
                        MapAddress(SourceRow_IND, "POB1_IND", DestRow.ProfileId)
                    Else
                        DestRow.Address1 = ConversionGateway.IFNull(SourceRow_IND("addr1"), "").ToString.Trim
                        If (ConversionGateway.IFNull(SourceRow_IND("addr2"), "").ToString.Trim.ToUpper.StartsWith("PO") Or ConversionGateway.IFNull(SourceRow_IND("addr2"), "").ToString.Trim.ToUpper.StartsWith("P.")) Then
                            DestRow.Address2 = ""
                            MapAddress(SourceRow_IND, "POB2_IND", DestRow.ProfileId)
                        Else
                            DestRow.Address2 = SourceRow_IND("addr2").ToString.Trim
                        End If
                    End If


                    DestRow.City = ConversionGateway.IFNull(SourceRow_IND("city"), "").ToString.Trim
                    DestRow.State = ConversionGateway.IFNull(SourceRow_IND("state"), "").ToString.Trim

                    If Len(SourceRow_IND("zip").ToString.Trim) >= 5 Then
                        DestRow.Zip = SourceRow_IND("zip").ToString.Trim.Substring(0, 5)
                        If Len(SourceRow_IND("zip").ToString.Trim) > 5 Then
                            DestRow.ZipExt = SourceRow_IND("zip").ToString.Trim.Substring(5)
                        Else
                            DestRow.ZipExt = ""
                        End If
                    Else
                        DestRow.Zip = ""
                        DestRow.ZipExt = ""
                    End If
                Else 'The individual has no address, use the ORG address of the record it belongs to
                    If (ConversionGateway.IFNull(SourceRow_ORG("physaddr1"), "").ToString.Trim.ToUpper.StartsWith("PO") Or ConversionGateway.IFNull(SourceRow_ORG("physaddr1"), "").ToString.Trim.ToUpper.StartsWith("P.")) And Not ConversionGateway.IFNull(SourceRow_ORG("physaddr2"), "").ToString.Trim = "" Then
                        DestRow.Address1 = ConversionGateway.IFNull(SourceRow_ORG("physaddr2"), "").ToString.Trim
                        DestRow.Address2 = ""
                        MapAddress(SourceRow_ORG, "POB1_ORG", DestRow.ProfileId)
                    Else
                        DestRow.Address1 = ConversionGateway.IFNull(SourceRow_ORG("physaddr1"), "").ToString.Trim
                        If (ConversionGateway.IFNull(SourceRow_ORG("physaddr2"), "").ToString.Trim.ToUpper.StartsWith("PO") Or ConversionGateway.IFNull(SourceRow_ORG("physaddr2"), "").ToString.Trim.ToUpper.StartsWith("P.")) Then
                            DestRow.Address2 = ""
                            MapAddress(SourceRow_ORG, "POB2_ORG", DestRow.ProfileId)
                        Else
                            DestRow.Address2 = SourceRow_ORG("physaddr2").ToString.Trim
                        End If
                    End If
                    DestRow.City = ConversionGateway.IFNull(SourceRow_ORG("physcity"), "").ToString.Trim
                    DestRow.State = ConversionGateway.IFNull(SourceRow_ORG("physstate"), "").ToString.Trim
                    DestRow.Country = ConversionGateway.IFNull(SourceRow_ORG("physcountry"), "").ToString.Trim

                    ' Only reps without their own address take the organization's county.
                    If Not IsDBNull(mhst_Counties.Item(CInt(SourceRow_ORG("memid")))) And Not mhst_Counties.Item(CInt(SourceRow_ORG("memid"))) Is Nothing Then
                        DestRow.County = mhst_Counties.Item(CInt(SourceRow_ORG("memid")))
                    Else
                        DestRow.County = ""
                    End If

                    If Len(SourceRow_ORG("physpostalcode").ToString.Trim) >= 5 Then
                        DestRow.Zip = SourceRow_ORG("physpostalcode").ToString.Trim.Substring(0, 5)
                        If Len(SourceRow_ORG("physpostalcode").ToString.Trim) > 5 Then
                            DestRow.ZipExt = SourceRow_ORG("physpostalcode").ToString.Trim.Substring(5)
                        Else
                            DestRow.ZipExt = ""
                        End If
                    Else
                        DestRow.Zip = ""
                        DestRow.ZipExt = ""
                    End If
                End If

                DestRow.PreferedContact = SourceRow_IND("contactpref").ToString.Trim
                Dim strNote As String = ConversionGateway.IFNull(SourceRow_IND("comments"), "").ToString.Trim
                ' Empty notes and notes that are exactly "Memo" are not stored.
                If Not strNote = "" And Not strNote = "Memo" Then
                    Dim objRecNote As dsProfileNotes.ProfileNotesRow = mobj_DestTable_ProfileNotes.NewProfileNotesRow
                    objRecNote.ProfileID = DestRow.ProfileId
                    objRecNote.Notes = strNote.Trim
                    mobj_DestTable_ProfileNotes.Rows.Add(objRecNote)
                End If
                ' Each active group the rep belongs to becomes an affiliation on the individual's
                ' profile.
                AffPro_RepGroups(SourceRow_IND("repid"), DestRow.ProfileId)
            End If

            ' Every profile, organization or individual, gets Work as its default phone and
            ' creation and change stamps of now.
            DestRow.PhoneDefault = "Work"
            DestRow.DateCreated = Date.Now
            DestRow.DateChanged = Date.Now

            ' Adds a pair of relation rows for each individual. Row A points from the organization
            ' to the person: status 1 gives Former Employer/Former Employee with no communication,
            ' and any other status gives Employer/Employee, receiving communication unless
            ' nounsolicitedmail is set. Row B mirrors A with ids and types swapped and never
            ' receives communication.
            If (DestRow.OrgInd = False) And (SourceRow_IND IsNot Nothing) Then
                'AffPro entries would just go in using DestRow.ProfileId
                Dim mobj_newRowProfileRelationsA As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
                Dim mobj_newRowProfileRelationsB As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
                ' The rep's memid is the organization's ProfileId, since organizations keep their
                ' memid.
                mobj_newRowProfileRelationsA.ProfileID = SourceRow_IND("memid")
                mobj_newRowProfileRelationsA.RelProfileID = DestRow.ProfileId

                ' Records the organization for this repid; AddEventSignUps uses it when a
                ' registration has no memid.
                mhst_RepIDToOrg.Add(SourceRow_IND("repid").ToString.Trim, mobj_newRowProfileRelationsA.ProfileID)

                If SourceRow_IND("status") = 1 Then 'FORMER EMPLOYEE
                    mobj_newRowProfileRelationsA.RelationTypeID = 3
                    mobj_newRowProfileRelationsA.RelationType = "Former Employer"
                    mobj_newRowProfileRelationsA.InvRelationTypeID = 4
                    mobj_newRowProfileRelationsA.InvRelationType = "Former Employee"
                    mobj_newRowProfileRelationsA.ReceivesCommunication = False
                Else
                    mobj_newRowProfileRelationsA.RelationTypeID = 1
                    mobj_newRowProfileRelationsA.RelationType = "Employer"
                    mobj_newRowProfileRelationsA.InvRelationTypeID = 2
                    mobj_newRowProfileRelationsA.InvRelationType = "Employee"
                    If CBool(ConversionGateway.IFNull(SourceRow_IND("nounsolicitedmail"), False)) = True Then
                        mobj_newRowProfileRelationsA.ReceivesCommunication = False
                    Else
                        mobj_newRowProfileRelationsA.ReceivesCommunication = True
                    End If
                End If

                mobj_newRowProfileRelationsA.Title = DestRow.Title
                mobj_newRowProfileRelationsA.DateChanged = Date.Now
                mobj_newRowProfileRelationsA.DateCreated = Date.Now
                ' CBool accepts the column as a Boolean, as True/False text or as a number, where
                ' any nonzero value is True.
                mobj_newRowProfileRelationsA.MainContact = CBool(SourceRow_IND("primaryrep"))

                mobj_DestTable_ProfileRelations.Rows.Add(mobj_newRowProfileRelationsA)

                'now add the reverse link
                mobj_newRowProfileRelationsB.ProfileID = mobj_newRowProfileRelationsA.RelProfileID
                ' The reverse row takes no Title, Relation or MainContact from A, only the swapped
                ' ids and type names.
                mobj_newRowProfileRelationsB.RelProfileID = mobj_newRowProfileRelationsA.ProfileID
                mobj_newRowProfileRelationsB.RelationTypeID = mobj_newRowProfileRelationsA.InvRelationTypeID
                mobj_newRowProfileRelationsB.InvRelationTypeID = mobj_newRowProfileRelationsA.RelationTypeID
                mobj_newRowProfileRelationsB.RelationType = mobj_newRowProfileRelationsA.InvRelationType
                mobj_newRowProfileRelationsB.InvRelationType = mobj_newRowProfileRelationsA.RelationType
                mobj_newRowProfileRelationsB.ReceivesCommunication = False
                mobj_newRowProfileRelationsB.DateChanged = Date.Now
                mobj_newRowProfileRelationsB.DateCreated = Date.Now
                mobj_DestTable_ProfileRelations.Rows.Add(mobj_newRowProfileRelationsB)

                ' The two null defaults differ (X and Y), so a rep with no repid never matches an
                ' organization with no billingrep.
                If ConversionGateway.IFNull(SourceRow_IND("repid"), "X") = ConversionGateway.IFNull(SourceRow_ORG("billingrep"), "Y") Then
                    AddAffPro(DestRow.ProfileId, "Billing Rep", 0)
                End If
            End If

            Return DestRow
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Adds one Member row; called once for each organization flagged as a member.
    ''' </summary>
    Public Overridable Sub AddMember(intProfileID As Integer, dteMemberSince As Date)
        Try
            Dim mobj_newRowMember As dsMember.MemberRow = mobj_DestTable_Member.NewMemberRow
            mobj_newRowMember.ProfileID = intProfileID
            mobj_newRowMember.MemberSince = dteMemberSince
            mobj_newRowMember.DateCreated = Date.Now
            mobj_newRowMember.DateChanged = Date.Now
            mobj_DestTable_Member.Rows.Add(mobj_newRowMember)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' On first use it adds the Member and All affiliation definitions. It then defines strAFFCODE
    ''' once per upper-cased code and always adds an AffPro row linking the profile. For example
    ''' "Board" and later "BOARD" give one Affiliation row named "Board" and two AffPro rows, each
    ''' with the caller's spelling.
    ''' </summary>
    Public Overridable Sub AddAffPro(intProfileID As Integer, strAFFCODE As String, intAffCodeTypeID As Integer)
        Try
            If marl_Aff.Contains("Member") = False Then
                Dim mobj_newRowAff1 As dsAffiliation1.AffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
                mobj_newRowAff1.AffCode = "Member"
                mobj_newRowAff1.Descr = "Member Profiles"
                mobj_newRowAff1.AffCodeTypeID = 0
                mobj_DestTable_Affiliation.Rows.Add(mobj_newRowAff1)
                marl_Aff.Add("Member")
            End If
            If marl_Aff.Contains("All") = False Then
                Dim mobj_newRowAff1 As dsAffiliation1.AffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
                mobj_newRowAff1.AffCode = "All"
                mobj_newRowAff1.Descr = "All Profiles"
                mobj_newRowAff1.AffCodeTypeID = 0
                mobj_DestTable_Affiliation.Rows.Add(mobj_newRowAff1)
                marl_Aff.Add("All")
            End If
            If marl_Aff.Contains(strAFFCODE.ToUpper) = False Then
                Dim mobj_newRowAff1 As dsAffiliation1.AffiliationRow = mobj_DestTable_Affiliation.NewAffiliationRow
                mobj_newRowAff1.AffCode = strAFFCODE
                mobj_newRowAff1.Descr = strAFFCODE
                mobj_newRowAff1.AffCodeTypeID = intAffCodeTypeID
                mobj_DestTable_Affiliation.Rows.Add(mobj_newRowAff1)
                marl_Aff.Add(strAFFCODE.ToUpper)
            End If
            Dim mobj_newRowAffPro1 As DsAffPro.AffProRow = mobj_DestTable_AffPro.NewAffProRow
            mobj_newRowAffPro1.AffCode = strAFFCODE
            mobj_newRowAffPro1.ProfileID = intProfileID
            mobj_DestTable_AffPro.Rows.Add(mobj_newRowAffPro1)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Each distinct catgid and name pair with a non-blank name becomes a listing category. The
    ''' table is written at once, before AddListing runs.
    ''' </summary>
    Public Overridable Sub AddListingCategory()
        Dim objSourceTable As New DataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select distinct catgid, name from cmbackup_membercategories.csv"
        mobj_SourceDataAdapter.Fill(objSourceTable)
        Dim dr As DataRow

        For Each dr In objSourceTable.Rows
            If Not dr("name").ToString.Trim = "" Then

                Dim objNewRow As dsListingCategory.ListingCategoryRow = mobj_DestTable_ListingCategory.NewListingCategoryRow
                objNewRow.CategoryID = dr("catgid")
                objNewRow.Category = dr("name").ToString.Trim
                objNewRow.DateCreated = Date.Now
                objNewRow.DateChanged = Date.Now
                objNewRow.ChangedBy = "wc conversion"
                mobj_DestTable_ListingCategory.Rows.Add(objNewRow)
            End If
        Next dr

        ConversionGateway.PopulateListingCategoryTable(mobj_DestTable_ListingCategory, True, True, True, Nothing)
        objSourceTable.Dispose()
    End Sub

    Public Overridable Sub AddListing()
        Try

            Dim objSourceTable As New DataTable
            ' The join yields one row per member-category pair, so a member in three categories
            ' gets three listings, each marked PrimaryListing.
            mobj_SourceDataAdapter.SelectCommand.CommandText = "select memcat.*, members.fulldescription, members.searchdescription from cmbackup_membercategories.csv memcat, cmbackup_members.csv members where memcat.memid = members.memid"
            mobj_SourceDataAdapter.Fill(objSourceTable)
            Dim intRowCount As Integer = objSourceTable.Rows.Count

            Dim dr As DataRow
            For Each dr In objSourceTable.Rows
                Dim objNewRow As dsListing.ListingRow = mobj_DestTable_Listing.NewListingRow
                ' Rows without a positive memid are dropped; the new row created for them is never
                ' added.
                If Val(dr("memid").ToString.Trim) > 0 Then
                    objNewRow.ProfileID = dr("memid")
                    objNewRow.CategoryID = dr("catgid")

                    objNewRow.Descr = dr("fulldescription").ToString.Trim
                    ' The search description is cut to the ShortDescr column's length, while the
                    ' full description is copied whole.
                    objNewRow.ShortDescr = Left(dr("searchdescription").ToString.Trim, mobj_DestTable_Listing.ShortDescrColumn.MaxLength)


                    objNewRow.Expires = False
                    objNewRow.WebListing = True
                    objNewRow.PrintListing = True
                    objNewRow.Active = True
                    objNewRow.ListingPrefix = "ZZ"
                    objNewRow.DefaultAppearance = True
                    objNewRow.OverrideProfileSettings = False
                    objNewRow.OverrideSystemPreferences = False
                    objNewRow.DateCreated = Date.Now
                    objNewRow.DateChanged = Date.Now
                    objNewRow.ChangedBy = "wc conversion"
                    objNewRow.PrimaryListing = True
                    mobj_DestTable_Listing.Rows.Add(objNewRow)
                End If
            Next
            ConversionGateway.PopulateListingTable(mobj_DestTable_Listing, True, False, Nothing)
            objSourceTable.Dispose()
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the member's enabled fee assignments joined to their fee items and adds one Billing
    ''' row per fee. YearlyAmount comes from feeoverride through Val, so a blank or non-numeric
    ''' override gives 0. StartingYear is always the current year, and the rows are Inactive when
    ''' bolMember is False.
    ''' </summary>
    Public Overridable Sub AddBilling(intMemID As Integer, intAnchorMonth As Integer, bolMember As Boolean)
        Try
            Dim objSourceTable As New DataTable
            Dim strSQL As String = "select feeid, b.frequency, feeoverride, name, description from cmbackup_memberbilling.csv b, cmbackup_billingfeeitems.csv where disabled = '0' and feeid = feeitemid and cint(memid) = " & intMemID

            mobj_SourceDataAdapter.SelectCommand.CommandText = strSQL
            mobj_SourceDataAdapter.Fill(objSourceTable)

            For Each dr As DataRow In objSourceTable.Rows
                Dim objNewRow As dsBilling.BillingRow = mobj_DestTable_Billing.NewBillingRow

                objNewRow.ProfileID = intMemID
                objNewRow.AnchorMonth = intAnchorMonth
                objNewRow.AnchorDay = 1
                objNewRow.StartingYear = Date.Now.Year
                objNewRow.RevenueItem = dr("name").ToString.Trim
                objNewRow.Descr = dr("description").ToString.Trim
                objNewRow.ItemNum = dr("feeid")
                objNewRow.Quantity = 1
                objNewRow.YearlyAmount = Val(dr("feeoverride"))
                objNewRow.Inactive = Not bolMember

                'The frequency column represents how many times a year the fee is billed
                Select Case dr("frequency").ToString.Trim.ToUpper
                    ' The frequency column is how often the fee is billed per year. A yearly 100
                    ' gives 50 for "2", 25 for "4" and 8.33 for "12". Any other value, including
                    ' "1" or blank, bills the full amount once a year.
                    Case "2" 'EVERY 6 MONTHS
                        objNewRow.BillingCycle = "Every 6 Months"
                        objNewRow.AmountPerCycle = Math.Round(objNewRow.YearlyAmount / 2, 2)
                    Case "4" 'EVERY 3 MONTHS
                        objNewRow.BillingCycle = "Every 3 Months"
                        objNewRow.AmountPerCycle = Math.Round(objNewRow.YearlyAmount / 4, 2)
                    Case "12" 'EVERY MONTH
                        objNewRow.BillingCycle = "Every Month"
                        objNewRow.AmountPerCycle = Math.Round(objNewRow.YearlyAmount / 12, 2)
                    Case Else '1 is EVERY 12 MONTHS
                        objNewRow.BillingCycle = "Every 12 Months"
                        objNewRow.AmountPerCycle = objNewRow.YearlyAmount
                End Select

                objNewRow.UnitPrice = objNewRow.AmountPerCycle
                objNewRow.DateCreated = Date.Now
                objNewRow.DateChanged = Date.Now
                objNewRow.ChangedBy = "wc conversion"
                mobj_DestTable_Billing.Rows.Add(objNewRow)
            Next

            objSourceTable.Dispose()
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Loads one organization's invoices linked through the txn map with source type 100, keeping
    ''' only those whose date is on or after the cutoff date in the comparison. For each invoice it
    ''' sums the mapped payments, copies the line items and spreads the payment total over the
    ''' positive line items in order, adding a payment row and a payment header for each. Line items
    ''' and the invoice are kept only when the running total is positive.
    ''' </summary>
    Public Overridable Sub AddTransactions_TXNMAP(SourceRow_Profile As DataRow)
        Dim objSourceTable_Invoice As New DataTable

        mobj_SourceDataAdapter.SelectCommand.CommandText = "select invoices.*, txnamount from cmbackup_billinginvoices.csv invoices inner join cmbackup_billingtxnmap.csv txn on invoices.memid = txn.memid and invoices.invoiceid = txn.sourcetxnid where sourcetxntype = '100' and invoices.memid = '" & SourceRow_Profile("memid").ToString & "'"
        mobj_SourceDataAdapter.Fill(objSourceTable_Invoice)
        Dim intRowCount As Integer = objSourceTable_Invoice.Rows.Count
        Dim dr_Invoice As DataRow
        For Each dr_Invoice In objSourceTable_Invoice.Rows
            ' CheckDate is given the sentinel default date as its fallback, so an unparseable
            ' invoice date fails the cutoff and the invoice is skipped.
            If ConversionGateway.CheckDate(dr_Invoice("txndate"), CDate("1/1/1900")) >= CDate("1/1/2000") Then
                Dim objInvoiceRow As dsInvoice.InvoiceRow = mobj_DestTable_Invoice.NewInvoiceRow
                Dim dblTotalCost As Double = 0
                Dim dblAmountPaid As Double = 0
                Dim dblPayments As Double = 0
                Dim dteUseForPaymentDate As Date = CDate("1/1/1900")
                Dim strUseForAllPaymentID As String = ""

                Dim objSourceTable_Payments As New DataTable
                mobj_SourceDataAdapter.SelectCommand.CommandText = "select payments.*, txnamount from cmbackup_billingpayments.csv payments inner join cmbackup_billingtxnmap.csv txn on payments.memid = txn.memid and payments.paymentid = txn.sourcetxnid where payments.memid = '" & SourceRow_Profile("memid").ToString & "' and targettxnid = '" & dr_Invoice("invoiceid").ToString & "'"
                mobj_SourceDataAdapter.Fill(objSourceTable_Payments)
                Dim intPaymentRowCount As Integer = objSourceTable_Payments.Rows.Count

                Dim dr_Payment As DataRow
                ' All payments targeting the invoice are pooled. Their ids are joined with spaces
                ' into one reference, and the last valid payment date is used for every payment
                ' row.
                For Each dr_Payment In objSourceTable_Payments.Rows
                    dblPayments = dblPayments + CDbl(dr_Payment("txnamount"))
                    strUseForAllPaymentID = (strUseForAllPaymentID & " " & dr_Payment("paymentid").ToString).Trim()
                    If ConversionGateway.IsValidDate(dr_Payment("txndate")) Then
                        dteUseForPaymentDate = dr_Payment("txndate")
                    End If
                Next
                objSourceTable_Payments.Dispose()

                objInvoiceRow.ProfileID = SourceRow_Profile("memid").ToString.Trim
                objInvoiceRow.InvoiceNum = dr_Invoice("invoiceid")
                If ConversionGateway.IsValidDate(dr_Invoice("txndate")) Then
                    objInvoiceRow.InvoiceDate = dr_Invoice("txndate")
                Else
                    objInvoiceRow.InvoiceDate = CDate("1/1/1900")
                End If
                objInvoiceRow.Attention = ""
                objInvoiceRow.BillToName = SourceRow_Profile("companyname").ToString.Trim

                'If Mailing Address blank, use Org address
                If Not ConversionGateway.IFNull(SourceRow_Profile("mailaddr1"), "").ToString.Trim = "" Then
                    ' Bill-to uses the mailing address when mailaddr1 has text and otherwise the
                    ' physical address, with the same five-character zip split.
                    objInvoiceRow.BillToAddress1 = ConversionGateway.IFNull(SourceRow_Profile("mailaddr1"), "").ToString.Trim
                    objInvoiceRow.BillToAddress2 = ConversionGateway.IFNull(SourceRow_Profile("mailaddr2"), "").ToString.Trim
                    objInvoiceRow.BillToCity = ConversionGateway.IFNull(SourceRow_Profile("mailcity"), "").ToString.Trim
                    objInvoiceRow.BillToState = ConversionGateway.IFNull(SourceRow_Profile("mailstate"), "").ToString.Trim

                    If Len(SourceRow_Profile("mailpostalcode").ToString.Trim) >= 5 Then
                        objInvoiceRow.BillToZip = SourceRow_Profile("mailpostalcode").ToString.Trim.Substring(0, 5)
                        If Len(SourceRow_Profile("mailpostalcode").ToString.Trim) > 5 Then
                            objInvoiceRow.BillToZipExt = SourceRow_Profile("mailpostalcode").ToString.Trim.Substring(5)
                        Else
                            objInvoiceRow.BillToZipExt = ""
                        End If
                    Else
                        objInvoiceRow.BillToZip = ""
                        objInvoiceRow.BillToZipExt = ""
                    End If
                Else
                    objInvoiceRow.BillToAddress1 = ConversionGateway.IFNull(SourceRow_Profile("physaddr1"), "").ToString.Trim
                    objInvoiceRow.BillToAddress2 = ConversionGateway.IFNull(SourceRow_Profile("physaddr2"), "").ToString.Trim
                    objInvoiceRow.BillToCity = ConversionGateway.IFNull(SourceRow_Profile("physcity"), "").ToString.Trim
                    objInvoiceRow.BillToState = ConversionGateway.IFNull(SourceRow_Profile("physstate"), "").ToString.Trim

                    If Len(SourceRow_Profile("physpostalcode").ToString.Trim) >= 5 Then
                        objInvoiceRow.BillToZip = SourceRow_Profile("physpostalcode").ToString.Trim.Substring(0, 5)
                        If Len(SourceRow_Profile("physpostalcode").ToString.Trim) > 5 Then
                            objInvoiceRow.BillToZipExt = SourceRow_Profile("physpostalcode").ToString.Trim.Substring(5)
                        Else
                            objInvoiceRow.BillToZipExt = ""
                        End If
                    Else
                        objInvoiceRow.BillToZip = ""
                        objInvoiceRow.BillToZipExt = ""
                    End If
                End If

                objInvoiceRow.DiscountAmount = 0

                ' When the due date is invalid, the invoice date is used.
                If ConversionGateway.IsValidDate(dr_Invoice("duedate")) Then
                    objInvoiceRow.DateDue = dr_Invoice("duedate")
                Else
                    objInvoiceRow.DateDue = objInvoiceRow.InvoiceDate
                End If
                objInvoiceRow.DateCreated = Date.Now
                objInvoiceRow.DateChanged = Date.Now
                objInvoiceRow.ChangedBy = "wc conversion"

                Dim objSourceTable_InvoiceLineItem As New DataTable
                mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from cmbackup_billinginvoiceitems.csv where invoiceid = '" & dr_Invoice("invoiceid").ToString.Trim & "'"
                mobj_SourceDataAdapter.Fill(objSourceTable_InvoiceLineItem)
                Dim dr_LineItem As DataRow
                For Each dr_LineItem In objSourceTable_InvoiceLineItem.Rows
                    Dim objLineItem As dsInvoiceLineItem.InvoiceLineItemRow = mobj_DestTable_InvoiceLineItem.NewInvoiceLineItemRow
                    ' The source invoiceitemid is reused as PaymentID and PaymentHeaderID, so each
                    ' line item gets at most one payment and one header.
                    objLineItem.LineItemID = dr_LineItem("invoiceitemid")
                    objLineItem.InvoiceNum = objInvoiceRow.InvoiceNum
                    objLineItem.Descr = ConversionGateway.IFNull(dr_LineItem("descr"), "")
                    objLineItem.ItemNum = dr_LineItem("feeitemid")
                    objLineItem.Item = ""
                    objLineItem.UnitPrice = dr_LineItem("rate")
                    objLineItem.Quantity = dr_LineItem("quantity")

                    ' Amount is rate times quantity, for example 2 × 50 = 100.
                    objLineItem.Amount = objLineItem.UnitPrice * objLineItem.Quantity
                    objLineItem.ApplyDate = objInvoiceRow.InvoiceDate
                    objLineItem.ServicePeriod_StartPeriod = objLineItem.ApplyDate
                    objLineItem.ServicePeriod_EndPeriod = objLineItem.ApplyDate

                    objLineItem.DateCreated = Date.Now
                    objLineItem.DateChanged = Date.Now
                    objLineItem.ChangedBy = "wc conversion"

                    dblTotalCost = dblTotalCost + objLineItem.Amount

                    ' Allocation example: 150 paid against lines of 100 and then 80. The first
                    ' line gets 100, leaving 50; the second gets 50, leaving 0; AmountPaid ends at
                    ' 150. Payments beyond the invoice's total cost are not recorded.
                    If dblPayments > 0 And objLineItem.Amount > 0 Then
                        Dim objPaymentRow As dsInvoicePayments.InvoicePaymentsRow = mobj_DestTable_InvoicePayments.NewInvoicePaymentsRow
                        Dim objPaymentHeader As dsPaymentHeader.PaymentHeaderRow = mobj_DestTable_PaymentHeader.NewPaymentHeaderRow
                        objPaymentRow.PaymentID = objLineItem.LineItemID
                        objPaymentRow.PaymentHeaderID = objPaymentRow.PaymentID
                        objPaymentRow.Refno = Left(strUseForAllPaymentID, mobj_DestTable_InvoicePayments.RefnoColumn.MaxLength)
                        objPaymentRow.PaymentTypeID = 2
                        objPaymentRow.PaymentType = "Check"
                        objPaymentRow.ProfileID = objInvoiceRow.ProfileID
                        If dblPayments > objLineItem.Amount Then
                            objPaymentRow.Amount = objLineItem.Amount
                        Else
                            objPaymentRow.Amount = dblPayments
                        End If
                        dblPayments = dblPayments - objPaymentRow.Amount
                        dblAmountPaid = dblAmountPaid + objPaymentRow.Amount
                        objPaymentRow.InvoiceNumber = objInvoiceRow.InvoiceNum
                        objPaymentRow.InvoiceLineItemID = objLineItem.LineItemID
                        objPaymentRow.PaymentDate = dteUseForPaymentDate
                        objPaymentRow.ApplyDate = objPaymentRow.PaymentDate
                        objPaymentRow.DateCreated = Date.Now
                        objPaymentRow.DateChanged = Date.Now
                        objPaymentRow.ChangedBy = "wc conversion"

                        objPaymentHeader.PaymentHeaderID = objPaymentRow.PaymentID
                        objPaymentHeader.PaymentTypeID = objPaymentRow.PaymentTypeID
                        objPaymentHeader.ProfileID = objInvoiceRow.ProfileID
                        objPaymentHeader.Amount = objPaymentRow.Amount
                        objPaymentHeader.PaymentDate = objPaymentRow.PaymentDate
                        objPaymentHeader.ApplyDate = objPaymentRow.PaymentDate
                        objPaymentHeader.DateCreated = Date.Now
                        objPaymentHeader.DateChanged = Date.Now
                        objPaymentHeader.ChangedBy = "wc conversion"
                        If objPaymentRow.Amount > 0 Then
                            mobj_DestTable_InvoicePayments.Rows.Add(objPaymentRow)
                            mobj_DestTable_PaymentHeader.Rows.Add(objPaymentHeader)
                        End If
                    End If
                    ' The test uses the running total, not this line's amount. Zero-amount lines
                    ' before the first positive line are dropped and later ones kept: lines of 0,
                    ' 40 and 0 keep only the second and third.
                    If dblTotalCost > 0 Then mobj_DestTable_InvoiceLineItem.Rows.Add(objLineItem)
                Next dr_LineItem
                objSourceTable_InvoiceLineItem.Dispose()

                objInvoiceRow.TotalCost = dblTotalCost
                objInvoiceRow.AmountPaid = dblAmountPaid
                If dblTotalCost > 0 Then mobj_DestTable_Invoice.Rows.Add(objInvoiceRow)
            End If
        Next dr_Invoice
        objSourceTable_Invoice.Dispose()
    End Sub

    ''' <summary>
    ''' Adds one activity row; called with type 1 for joins and 3 for drops.
    ''' </summary>
    Public Overridable Sub AddMemberActivity(intProfileID As Integer, strType As String, dteActivityDate As Date, intActivityTypeID As Integer, Optional strDesc As String = "")
        Dim objNewRowActivity As dsMemberActivity.MemberActivityRow = mobj_DestTable_MemberActivity.NewMemberActivityRow
        objNewRowActivity.ProfileID = intProfileID
        objNewRowActivity.ActivityTypeID = intActivityTypeID
        objNewRowActivity.ActivityType = strType
        objNewRowActivity.ActivityDate = dteActivityDate
        objNewRowActivity.Descr = strDesc
        objNewRowActivity.DateChanged = Date.Now
        objNewRowActivity.DateCreated = Date.Now
        objNewRowActivity.ChangedBy = "wc conversion"
        mobj_DestTable_MemberActivity.Rows.Add(objNewRowActivity)
    End Sub

    ''' <summary>
    ''' The parameter is untyped, so Length is resolved at run time. Exactly ten characters become
    ''' "(123) 456-7890" from "1234567890", without checking that they are digits. Any other length,
    ''' such as "123-456-7890", is returned unchanged.
    ''' </summary>
    Private Function FormatPhone(strPhone) As String
        If strPhone.Length = 10 Then
            strPhone = "(" & Left(strPhone, 3) & ") " & Mid(strPhone, 4, 3) & "-" & Mid(strPhone, 7, 4)
        End If
        Return CStr(strPhone)
    End Function

    ''' <summary>
    ''' Adds one revenue item per fee item except id -1, ordered numerically. Names containing DUES
    ''' in any case are marked as dues. A generic Event Income item is then numbered one past the
    ''' last fee id: fee ids 1, 5 and 9 give 10. With no fee rows the field keeps its earlier value,
    ''' 0 on a fresh instance. The table is written at once.
    ''' </summary>
    Public Overridable Sub AddRevenueItems()
        Dim objSourceTable As New DataTable
        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from cmbackup_billingfeeitems.csv where feeitemid <> '-1' order by cint(feeitemid)"
        mobj_SourceDataAdapter.Fill(objSourceTable)
        Dim dr As DataRow
        For Each dr In objSourceTable.Rows

            Dim ObjNewRow As DsRevenueItems.RevenueItemsRow = mobj_DestTable_RevenueItem.NewRevenueItemsRow

            ObjNewRow.ItemNum = dr("feeitemid")
            ObjNewRow.ItemName = dr("name").ToString.Trim
            ObjNewRow.Descr = Left(dr("descr").ToString.Trim, mobj_DestTable_RevenueItem.DescrColumn.MaxLength)


            If ObjNewRow.ItemName.ToString.ToUpper.IndexOf("DUES") >= 0 Then
                ObjNewRow.DuesType = True
            Else
                ObjNewRow.DuesType = False
            End If

            ' Val turns a blank or non-numeric price into 0.
            ObjNewRow.UnitPrice = Val(dr("price").ToString.Trim)
            ObjNewRow.CreditAccount = ""
            ObjNewRow.Inactive = False
            ObjNewRow.DateCreated = Date.Now
            ObjNewRow.DateChanged = Date.Now
            mobj_DestTable_RevenueItem.Rows.Add(ObjNewRow)
            mint_RevItemEventsGeneric = ObjNewRow.ItemNum + 1
        Next

        'Also create a generic event income revenue item
        Dim objRevenueItem As DsRevenueItems.RevenueItemsRow = mobj_DestTable_RevenueItem.NewRevenueItemsRow
        objRevenueItem.ItemNum = mint_RevItemEventsGeneric
        objRevenueItem.ItemName = "Event Income"
        objRevenueItem.Descr = objRevenueItem.ItemName
        objRevenueItem.Inactive = False
        objRevenueItem.DateCreated = Date.Now
        objRevenueItem.DateChanged = Date.Now
        mobj_DestTable_RevenueItem.Rows.Add(objRevenueItem)
        ConversionGateway.PopulateRevenueItemsTable(mobj_DestTable_RevenueItem, True, True, Nothing)
        objSourceTable.Dispose()
    End Sub

    ''' <summary>
    ''' Adds one custom field value row per call.
    ''' </summary>
    Public Overridable Sub AddProfileCustomFields(intProfileID As Integer, strFieldValue As String, intFieldID As Integer)
        Try
            Dim objCustomFieldRow As dsProfileCustomFields.ProfileCustomFieldsRow = mobj_DestTable_ProfileCustomFields.NewProfileCustomFieldsRow
            objCustomFieldRow.CustomFieldID = intFieldID
            objCustomFieldRow.ProfileID = intProfileID
            objCustomFieldRow.FieldValue = strFieldValue
            mobj_DestTable_ProfileCustomFields.Rows.Add(objCustomFieldRow)
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    Public Overridable Sub MapAddress(Source_AddrRow As DataRow, strAddressType As String, intProfileID As Integer)
        Dim objSourceTable As New DataTable
        Dim objNewRow As dsProfileAddress.ProfileAddressRow = mobj_DestTable_ProfileAddress.NewProfileAddressRow
        objNewRow.ProfileID = intProfileID
        objNewRow.AddressType = strAddressType
        Select Case strAddressType.ToUpper
            Case "MAILING"
                objNewRow.AddressTypeID = 2 'Mailing
                objNewRow.Address1 = Source_AddrRow("mailaddr1").ToString.Trim
                objNewRow.Address2 = Source_AddrRow("mailaddr2").ToString.Trim
                objNewRow.City = Source_AddrRow("mailcity").ToString.Trim
                objNewRow.State = Source_AddrRow("mailstate").ToString.Trim
                objNewRow.Country = Source_AddrRow("mailcountry").ToString.Trim
                If Not IsDBNull(mhst_Counties.Item(intProfileID)) And Not mhst_Counties.Item(intProfileID) Is Nothing Then
                    objNewRow.County = mhst_Counties.Item(intProfileID)
                Else
                    objNewRow.County = ""
                End If
                If Len(Source_AddrRow("mailpostalcode").ToString.Trim) >= 5 Then
                    objNewRow.Zip = Source_AddrRow("mailpostalcode").ToString.Trim.Substring(0, 5)
                    If Len(Source_AddrRow("mailpostalcode").ToString.Trim) > 5 Then
                        objNewRow.ZipExt = Source_AddrRow("mailpostalcode").ToString.Trim.Substring(5)
                    Else
                        objNewRow.ZipExt = ""
                    End If
                Else
                    objNewRow.Zip = ""
                    objNewRow.ZipExt = ""
                End If
            Case "POB1_ORG"
                objNewRow.AddressType = "Mailing"
                objNewRow.AddressTypeID = 2 'Mailing
                objNewRow.Address1 = Source_AddrRow("physaddr1").ToString.Trim
                objNewRow.Address2 = ""
                objNewRow.City = Source_AddrRow("physcity").ToString.Trim
                objNewRow.State = Source_AddrRow("physstate").ToString.Trim
                objNewRow.Country = Source_AddrRow("physcountry").ToString.Trim
                If Not IsDBNull(mhst_Counties.Item(intProfileID)) And Not mhst_Counties.Item(intProfileID) Is Nothing Then
                    objNewRow.County = mhst_Counties.Item(intProfileID)
                Else
                    objNewRow.County = ""
                End If
                If Len(Source_AddrRow("physpostalcode").ToString.Trim) >= 5 Then
                    objNewRow.Zip = Source_AddrRow("physpostalcode").ToString.Trim.Substring(0, 5)
                    If Len(Source_AddrRow("physpostalcode").ToString.Trim) > 5 Then
                        objNewRow.ZipExt = Source_AddrRow("physpostalcode").ToString.Trim.Substring(5)
                    Else
                        objNewRow.ZipExt = ""
                    End If
                Else
                    objNewRow.Zip = ""
                    objNewRow.ZipExt = ""
                End If
            Case "POB2_ORG"
                objNewRow.AddressType = "Mailing"
                objNewRow.AddressTypeID = 2 'Mailing
                objNewRow.Address1 = Source_AddrRow("physaddr2").ToString.Trim
                objNewRow.Address2 = ""
                objNewRow.City = Source_AddrRow("physcity").ToString.Trim
                objNewRow.State = Source_AddrRow("physstate").ToString.Trim
                objNewRow.Country = Source_AddrRow("physcountry").ToString.Trim
                If Not IsDBNull(mhst_Counties.Item(intProfileID)) And Not mhst_Counties.Item(intProfileID) Is Nothing Then
                    objNewRow.County = mhst_Counties.Item(intProfileID)
                Else
                    objNewRow.County = ""
                End If
                If Len(Source_AddrRow("physpostalcode").ToString.Trim) >= 5 Then
                    objNewRow.Zip = Source_AddrRow("physpostalcode").ToString.Trim.Substring(0, 5)
                    If Len(Source_AddrRow("physpostalcode").ToString.Trim) > 5 Then
                        objNewRow.ZipExt = Source_AddrRow("physpostalcode").ToString.Trim.Substring(5)
                    Else
                        objNewRow.ZipExt = ""
                    End If
                Else
                    objNewRow.Zip = ""
                    objNewRow.ZipExt = ""
                End If
            Case "POB1_IND"
                objNewRow.AddressType = "Mailing"
                objNewRow.AddressTypeID = 2 'Mailing
                objNewRow.Address1 = Source_AddrRow("addr1").ToString.Trim
                objNewRow.Address2 = ""
                objNewRow.City = Source_AddrRow("city").ToString.Trim
                objNewRow.State = Source_AddrRow("state").ToString.Trim
                objNewRow.Country = Source_AddrRow("country").ToString.Trim
                objNewRow.County = ""
                If Len(Source_AddrRow("zip").ToString.Trim) >= 5 Then
                    objNewRow.Zip = Source_AddrRow("zip").ToString.Trim.Substring(0, 5)
                    If Len(Source_AddrRow("zip").ToString.Trim) > 5 Then
                        objNewRow.ZipExt = Source_AddrRow("zip").ToString.Trim.Substring(5)
                    Else
                        objNewRow.ZipExt = ""
                    End If
                Else
                    objNewRow.Zip = ""
                    objNewRow.ZipExt = ""
                End If
            Case "POB2_IND"
                objNewRow.AddressType = "Mailing"
                objNewRow.AddressTypeID = 2 'Mailing
                objNewRow.Address1 = Source_AddrRow("addr2").ToString.Trim
                objNewRow.Address2 = ""
                objNewRow.City = Source_AddrRow("city").ToString.Trim
                objNewRow.State = Source_AddrRow("state").ToString.Trim
                objNewRow.Country = Source_AddrRow("country").ToString.Trim
                objNewRow.County = ""
                If Len(Source_AddrRow("zip").ToString.Trim) >= 5 Then
                    objNewRow.Zip = Source_AddrRow("zip").ToString.Trim.Substring(0, 5)
                    If Len(Source_AddrRow("zip").ToString.Trim) > 5 Then
                        objNewRow.ZipExt = Source_AddrRow("zip").ToString.Trim.Substring(5)
                    Else
                        objNewRow.ZipExt = ""
                    End If
                Else
                    objNewRow.Zip = ""
                    objNewRow.ZipExt = ""
                End If
        End Select

        ' Converted addresses are never the profile default, and both start and end dates are the
        ' sentinel default date.
        objNewRow.ProfileDefault = False
        objNewRow.Descr = ""

        objNewRow.EndDate = "1/1/1900"
        objNewRow.StartDate = "1/1/1900"


        objNewRow.DateChanged = Date.Now
        objNewRow.DateCreated = Date.Now

        mobj_DestTable_ProfileAddress.Rows.Add(objNewRow)
    End Sub

    ''' <summary>
    ''' Adds two user rows numbered 1 and 2, not linked to any profile (ProfileId 0), and writes the
    ''' users table at once.
    ''' </summary>
    Public Overridable Sub AddUsers()
        'Belbenix Administrator
        Dim intNumVal As Integer = 1
        Dim mobj_UsersRowAdmin As DsUsers.UsersRow = mobj_DestTable_Users.NewUsersRow
        mobj_UsersRowAdmin.ProfileId = 0
        mobj_UsersRowAdmin.UserNum = intNumVal
        mobj_UsersRowAdmin.UserName = "wlcadmin"
        mobj_UsersRowAdmin.FullName = "Belbenix Support Account"
        mobj_UsersRowAdmin.Pass = "<SUPPORT_ACCOUNT_PASSWORD>"
        mobj_UsersRowAdmin.DateCreated = Date.Now
        mobj_UsersRowAdmin.DateChanged = Date.Now
        mobj_DestTable_Users.Rows.Add(mobj_UsersRowAdmin)

        intNumVal = intNumVal + 1

        Dim mobj_UsersRowAdmin2 As DsUsers.UsersRow = mobj_DestTable_Users.NewUsersRow
        mobj_UsersRowAdmin2.ProfileId = 0
        mobj_UsersRowAdmin2.UserNum = intNumVal
        mobj_UsersRowAdmin2.UserName = "admin"
        mobj_UsersRowAdmin2.FullName = "Administrator **INACTIVATE THIS ACCOUNT**"
        mobj_UsersRowAdmin2.Pass = "admin"
        mobj_UsersRowAdmin2.DateCreated = Date.Now
        mobj_UsersRowAdmin2.DateChanged = Date.Now
        mobj_DestTable_Users.Rows.Add(mobj_UsersRowAdmin2)
        ConversionGateway.PopulateUsersTable(mobj_DestTable_Users, True, False, Nothing)
    End Sub

    ''' <summary>
    ''' Scans the in-memory users table for a name equal after trimming, with case mattering. It
    ''' returns the first match's UserNum, or 0 when none matches.
    ''' </summary>
    Public Overridable Function GetUserNum(strUserName As String) As Integer
        Dim intResult As Integer = 0
        Dim intPointer As Integer

        For intPointer = 0 To mobj_DestTable_Users.Rows.Count - 1
            If mobj_DestTable_Users.Rows(intPointer).Item("UserName").ToString.Trim = strUserName.Trim Then
                intResult = mobj_DestTable_Users.Rows(intPointer).Item("UserNum")
                Exit For
            End If
        Next intPointer
        Return intResult
    End Function

    ''' <summary>
    ''' Reads the distinct names of active, enabled groups the rep belongs to, with active and
    ''' disabled compared as text. Each non-blank name becomes an affiliation code of type 0 on the
    ''' profile.
    ''' </summary>
    Public Overridable Sub AffPro_RepGroups(strRepID As String, intProfileID As Integer)
        Dim objSourceTable As New DataTable
        Dim intRow As Integer

        mobj_SourceDataAdapter.SelectCommand.CommandText = "select distinct name from cmbackup_groups.csv groups inner join cmbackup_repgroups.csv reps on groups.groupid = reps.groupid where active = 'true' and disabled = 'false' and contactid = '" & strRepID & "'"
        mobj_SourceDataAdapter.Fill(objSourceTable)

        For intRow = 0 To objSourceTable.Rows.Count - 1
            If Not objSourceTable.Rows(intRow)("name").ToString.Trim = "" Then AddAffPro(intProfileID, objSourceTable.Rows(intRow)("name").ToString.Trim, 0)
        Next

        objSourceTable.Dispose()
    End Sub

    ''' <summary>
    ''' Converts events with a positive id and a non-empty name, adding one price row per event.
    ''' Both tables are written at once, and only when at least one event was read.
    ''' </summary>
    Public Overridable Sub AddEventList()
        Dim objSourceTable As New DataTable

        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from cmbackup_events.csv where val(eventid) > 0 and name <> ''"
        mobj_SourceDataAdapter.Fill(objSourceTable)
        Dim dr As DataRow

        For Each dr In objSourceTable.Rows
            Dim objNewRow As dsEventList.EventListRow = mobj_DestTable_EventList.NewRow
            objNewRow.EventId = dr("eventid")
            objNewRow.EventName = ConversionGateway.IFNull(dr("name"), "").ToString.Trim
            ' A null start date becomes the sentinel default date, and any earlier date is raised
            ' to it.
            objNewRow.EventDate = ConversionGateway.CheckDate(CDate(ConversionGateway.IFNull(dr("startdate"), "1/1/1900")), CDate("1/1/1900"))
            If objNewRow.EventDate < CDate("1/1/1900") Then objNewRow.EventDate = CDate("1/1/1900")

            objNewRow.EventEndDate = ConversionGateway.CheckDate(CDate(ConversionGateway.IFNull(dr("enddate"), "1/1/1900")), CDate("1/1/1900"))
            ' An end date at or near the sentinel default date counts as missing and is replaced
            ' by the start date.
            If objNewRow.EventEndDate <= CDate("1/2/1900") Then objNewRow.EventEndDate = objNewRow.EventDate

            objNewRow.EventTime = ConversionGateway.IFNull(dr("starttime"), "").ToString.Trim
            objNewRow.EndTime = ConversionGateway.IFNull(dr("endtime"), "").ToString.Trim
            objNewRow.IsPublic = True
            objNewRow.Descr = ConversionGateway.IFNull(dr("description"), "").ToString.Trim
            objNewRow.Location = (ConversionGateway.IFNull(dr("mapaddr1"), "").ToString.Trim & " " & ConversionGateway.IFNull(dr("mapcity"), "").ToString.Trim).Trim
            objNewRow.DateCreated = Date.Now
            objNewRow.DateChanged = Date.Now

            ' Events that start before the moment of conversion are closed with registration
            ' disabled, so a later run closes more events.
            objNewRow.Closed = IIf(objNewRow.EventDate < Date.Now, True, False)
            objNewRow.DisableRegistration = objNewRow.Closed

            ' Each event gets exactly one price row, whose EventPriceID equals its EventID.
            mobj_DestTable_EventList.Rows.Add(objNewRow)

            'For each event create 1 event price record (directly linking the record in the event item file for our generic "Event Income" item)
            AddEventPrice(objNewRow.EventId, objNewRow.EventName)
        Next dr

        If mobj_DestTable_EventList.Rows.Count > 0 Then
            ConversionGateway.PopulateEventListTable(mobj_DestTable_EventList, True, True, Nothing)
            ConversionGateway.PopulateEventPriceTable(mobj_DestTable_EventPrice, True, True, Nothing)
        End If

        objSourceTable.Dispose()
        AddMessage("Events")
    End Sub

    ''' <summary>
    ''' EventPriceID equals EventID, and AddEventSignUps relies on this by using a sign-up's EventID
    ''' as its EventPriceID. ItemNum takes whatever mint_RevItemEventsGeneric holds when this runs.
    ''' </summary>
    Public Overridable Sub AddEventPrice(intEventID As Integer, strEventName As String)
        Dim objNewRow As dsEventPrice.EventPriceRow = mobj_DestTable_EventPrice.NewRow
        objNewRow.EventID = intEventID
        objNewRow.EventPriceID = objNewRow.EventID
        objNewRow.DateChanged = Date.Now
        objNewRow.DateCreated = Date.Now
        objNewRow.ItemNum = mint_RevItemEventsGeneric
        objNewRow.Descr = strEventName
        objNewRow.AttendeesForItem = 1
        mobj_DestTable_EventPrice.Rows.Add(objNewRow)
    End Sub

    ''' <summary>
    ''' Adds one sign-up and one attendee per registration whose event is in the events CSV, plus
    ''' the other attendees on each registration. The organization id comes from memid, or else from
    ''' the repid-to-organization map. The individual id comes from the repid-to-new-id map. The
    ''' sign-up's ProfileID is the organization when positive, otherwise the individual. Amount is 0
    ''' and quantity and attendees are 1.
    ''' </summary>
    Public Overridable Sub AddEventSignUps()
        Dim objSourceTable As New DataTable

        mobj_SourceDataAdapter.SelectCommand.CommandText = "select memid, repid, regid, eventid, firstname, lastname, companyname, addr1, addr2, city, state, postalcode from cmbackup_eventregistrations.csv where eventid in(select eventid from cmbackup_events.csv)"
        mobj_SourceDataAdapter.Fill(objSourceTable)
        Dim dr As DataRow

        For Each dr In objSourceTable.Rows
            AddMessage("  REGID " & dr("regid").ToString.Trim & " REPID " & dr("repid").ToString.Trim & " NEWID " & mhst_RepIDToNewID.Item(dr("repid").ToString.Trim))
            Dim objNewRow As dsEventSignUps.EventSignUpsRow = mobj_DestTable_EventSignUp.NewEventSignUpsRow
            Dim intOrgProfileID As Integer = ConversionGateway.IFNull(dr("memid"), "0")
            If intOrgProfileID = 0 Then intOrgProfileID = ConversionGateway.IFNull(mhst_RepIDToOrg.Item(dr("repid").ToString.Trim), 0)
            Dim intINDProfileID As Integer = 0
            ' A repid missing from the map returns Nothing, which converts to 0 for an Integer, so
            ' the attendee is left unlinked to any individual.
            If Not IsDBNull(mhst_RepIDToNewID.Item(dr("repid"))) Then intINDProfileID = mhst_RepIDToNewID.Item(dr("repid").ToString.Trim)

            objNewRow.EventSignUpID = dr("regid")
            objNewRow.EventID = ConversionGateway.IFNull(dr("eventid"), 0)
            objNewRow.ProfileID = IIf(intOrgProfileID > 0, intOrgProfileID, intINDProfileID)
            objNewRow.OrgProfileID = intOrgProfileID
            objNewRow.FName = Left(ConversionGateway.IFNull(dr("firstname"), "").ToString.Trim, 254)
            objNewRow.LName = Left(ConversionGateway.IFNull(dr("lastname"), "").ToString.Trim, 254)
            objNewRow.OrgName = Left(ConversionGateway.IFNull(dr("companyname"), "").ToString.Trim, 254)
            objNewRow.EventPriceID = objNewRow.EventID
            objNewRow.Quantity = 1
            objNewRow.Amount = 0
            objNewRow.Attendees = 1
            objNewRow.Address1 = ConversionGateway.IFNull(dr("addr1"), "").ToString.Trim
            objNewRow.Address2 = ConversionGateway.IFNull(dr("addr2"), "").ToString.Trim
            objNewRow.City = ConversionGateway.IFNull(dr("city"), "").ToString.Trim
            objNewRow.State = ConversionGateway.IFNull(dr("state"), "").ToString.Trim
            ' Postal codes longer than five characters are split; shorter ones stay whole in Zip,
            ' so "1234" is kept here while profiles would drop it.
            If Not ConversionGateway.IFNull(dr("postalcode"), "").ToString.Trim = "" Then
                If Len(dr("postalcode").ToString.Trim) > 5 Then
                    objNewRow.Zip = dr("postalcode").ToString.Trim.Substring(0, 5)
                    objNewRow.ZipExt = dr("postalcode").ToString.Trim.Substring(5)
                Else
                    objNewRow.Zip = dr("postalcode").ToString.Trim
                    objNewRow.ZipExt = ""
                End If
            Else
                objNewRow.Zip = ""
                objNewRow.ZipExt = ""
            End If

            objNewRow.DateCreated = Date.Now
            objNewRow.DateChanged = Date.Now
            objNewRow.ReminderType = ""

            mobj_DestTable_EventSignUp.Rows.Add(objNewRow)

            Dim objNewAttendeeRecord As dsEventAttendees.EventAttendeesRow = mobj_DestTable_EventAttendees.NewEventAttendeesRow
            objNewAttendeeRecord.AttendeeID = mint_AttendeeID
            objNewAttendeeRecord.EventSignUpID = objNewRow.EventSignUpID
            objNewAttendeeRecord.ProfileID = intINDProfileID
            objNewAttendeeRecord.EventID = objNewRow.EventID
            objNewAttendeeRecord.Attended = True
            objNewAttendeeRecord.FName = Left(objNewRow.FName, 100)
            objNewAttendeeRecord.LName = Left(objNewRow.LName, 100)
            objNewAttendeeRecord.OrgName = objNewRow.OrgName
            objNewAttendeeRecord.Notes = ""
            objNewAttendeeRecord.Address1 = objNewRow.Address1
            objNewAttendeeRecord.Address2 = objNewRow.Address2
            objNewAttendeeRecord.City = objNewRow.City
            objNewAttendeeRecord.State = objNewRow.State
            objNewAttendeeRecord.Zip = objNewRow.Zip
            objNewAttendeeRecord.ZipExt = objNewRow.ZipExt

            mobj_DestTable_EventAttendees.Rows.Add(objNewAttendeeRecord)
            mint_AttendeeID = mint_AttendeeID + 1

            ' Pulls in the registration's other attendees unless the regid is already in
            ' marl_RegID.
            If Not marl_RegID.Contains(dr("regid")) Then
                AddAdditionalAttendeesForREGID(dr("regid"), ConversionGateway.IFNull(dr("repid"), "0"), objNewRow.EventSignUpID, objNewRow.EventID)
            End If
        Next dr

        objSourceTable.Dispose()
    End Sub

    ''' <summary>
    ''' Adds the registration's other attendees, leaving out the registering rep, who already has an
    ''' attendee row. Each one takes the next AttendeeID and links to the same sign-up and event.
    ''' The source attendeeid is kept in Custom5, and the postal code is stored whole in Zip.
    ''' </summary>
    Public Overridable Sub AddAdditionalAttendeesForREGID(strRegID As String, strRepID As String, intEventSignUpID As Integer, intEventID As Integer)
        Dim objSourceTable As New DataTable

        mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from cmbackup_eventregistrationsattendees.csv where regid = '" & strRegID & "' and repid <> '" & strRepID & "'"
        mobj_SourceDataAdapter.Fill(objSourceTable)
        Dim dr As DataRow

        For Each dr In objSourceTable.Rows
            Dim objNewRow As dsEventAttendees.EventAttendeesRow = mobj_DestTable_EventAttendees.NewEventAttendeesRow
            objNewRow.AttendeeID = mint_AttendeeID
            objNewRow.EventSignUpID = intEventSignUpID
            Dim intINDProfileID As Integer = 0
            If Not IsDBNull(mhst_RepIDToNewID.Item(dr("repid"))) Then intINDProfileID = mhst_RepIDToNewID.Item(dr("repid").ToString.Trim)
            objNewRow.ProfileID = intINDProfileID
            objNewRow.EventID = intEventID
            objNewRow.Attended = True
            objNewRow.FName = Left(dr("firstname").ToString.Trim, 100)
            objNewRow.LName = Left(dr("lastname").ToString.Trim, 100)
            objNewRow.OrgName = dr("company").ToString.Trim
            objNewRow.Notes = ""
            objNewRow.Address1 = dr("addr1").ToString.Trim
            objNewRow.Address2 = dr("addr2").ToString.Trim
            objNewRow.City = dr("city").ToString.Trim
            objNewRow.State = dr("state").ToString.Trim
            objNewRow.Zip = dr("postalcode").ToString.Trim

            objNewRow.Custom5 = dr("attendeeid").ToString.Trim

            mobj_DestTable_EventAttendees.Rows.Add(objNewRow)
            mint_AttendeeID = mint_AttendeeID + 1
        Next dr
        objSourceTable.Dispose()
    End Sub

    ''' <summary>
    ''' For each communication log row with a member name, looks up destination profiles whose
    ''' upper-cased orgname equals the name, and adds one contact row per profile found. It queries
    ''' the destination database as it stands when it runs, which in RunConversion is before this
    ''' run's profiles are written. Names with no match are reported once and collected for a text
    ''' file.
    ''' </summary>
    Public Overridable Sub AddContactsByName()
        Try
            Dim objSourceTable As New DataTable
            Dim objTableContacts As New dsContact.ContactDataTable
            Dim arlProfileNames As New ArrayList
            Dim arlProfileNamesWritten As New ArrayList
            Dim strbldProfilesNotFound As New System.Text.StringBuilder("")

            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from communication_log.csv where member <> '' order by member"
            mobj_SourceDataAdapter.Fill(objSourceTable)

            For Each dr As DataRow In objSourceTable.Rows
                ' The same command is reused on every row, so its parameters are cleared before
                ' the new name is bound.
                Dim dt As New DataTable
                mobj_DestinationDataAdapter.SelectCommand.CommandText = "select profileid from profile where upper(orgname) = @orgname"
                mobj_DestinationDataAdapter.SelectCommand.Parameters.Clear()
                mobj_DestinationDataAdapter.SelectCommand.Parameters.AddWithValue("@orgname", dr("member").ToString.ToUpper)

                dt.Clear()
                mobj_DestinationDataAdapter.Fill(dt)

                If dt.Rows.Count > 0 Then
                    For Each row As DataRow In dt.Rows
                        AddMessage("FOUND:  " & dr("member").ToString.Trim)
                        Dim objContactRow As dsContact.ContactRow = objTableContacts.NewContactRow
                        If ConversionGateway.IsValidDate(dr("date")) Then
                            objContactRow.ContactDate = dr("date")
                        Else
                            objContactRow.ContactDate = CDate("1/1/1900")
                        End If
                        ' A blank type becomes Unknown, and a contact date that will not parse
                        ' becomes the sentinel default date.
                        objContactRow.ContactType = IIf(ConversionGateway.IFNull(dr("type").ToString.Trim, "") <> "", dr("type").ToString.Trim, "Unknown")
                        objContactRow.Descr = dr("notes").ToString.Trim
                        objContactRow.Subject = dr("subject").ToString.Trim
                        objContactRow.DateCreated = Date.Now
                        objContactRow.DateChanged = Date.Now
                        objContactRow.ChangedBy = "wc conversion from chambermaster"
                        objContactRow.TalkedWith = ConversionGateway.IFNull(dr("contact"), "").ToString.Trim
                        objContactRow.ProfileId = row("profileid")
                        objContactRow.Contactee = dr("staff contact").ToString.Trim
                        objContactRow.ReminderDate = Date.Now
                        ' Only contacts with a positive ProfileId are kept.
                        If objContactRow.ProfileId > 0 Then objTableContacts.Rows.Add(objContactRow)
                    Next
                Else
                    ' The first list, upper-cased, stops repeated messages. The second keeps the
                    ' trimmed spelling written to the file. Because the first check ignores case,
                    ' "Acme" and later "ACME" are reported once, under the first spelling.
                    If arlProfileNames.Contains(dr("member").ToString.Trim.ToUpper) = False Then
                        AddMessage("NOT FOUND:  " & dr("member").ToString.Trim)
                        If arlProfileNamesWritten.Contains(dr("member").ToString.Trim) = False Then
                            strbldProfilesNotFound.Append(vbCrLf & dr("member").ToString.Trim)
                            arlProfileNamesWritten.Add(dr("member").ToString.Trim)
                        End If
                        arlProfileNames.Add(dr("member").ToString.Trim.ToUpper)
                    End If
                End If
            Next dr

            ' Overwrites the not-found file on every run. If its folder does not exist
            ' WriteAllText throws, and the contacts collected are not written.
            My.Computer.FileSystem.WriteAllText("D:\_TEMP\ProfilesNotFound.txt", strbldProfilesNotFound.ToString, False)
            ConversionGateway.PopulateContactTable(objTableContacts, True, False, Nothing)

            objSourceTable.Dispose()
            AddMessage("Contacts")
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one coupon per hot deal with a positive memid and writes the coupon table at once.
    ''' </summary>
    Public Overridable Sub AddCoupons()
        Try
            Dim objSourceTable As New DataTable
            Dim objDestTable As New dsCoupon.CouponDataTable

            mobj_SourceDataAdapter.SelectCommand.CommandText = "select * from cmbackup_hotdeals.csv where cint(memid) > 0"
            mobj_SourceDataAdapter.Fill(objSourceTable)

            For Each dr As DataRow In objSourceTable.Rows
                ' The phone is formatted first and then cut to 20 characters, with a message
                ' whenever a cut happens.
                Dim objDestRow As dsCoupon.CouponRow = objDestTable.NewCouponRow

                objDestRow.ProfileID = dr("memid")
                objDestRow.Title = ConversionGateway.IFNull(dr("title"), "").ToString.Trim
                objDestRow.Email = ConversionGateway.IFNull(dr("dispemail"), "").ToString.Trim
                objDestRow.URL = ConversionGateway.IFNull(dr("dispurl"), "").ToString.Trim
                Dim strPhone As String = FormatPhone(ConversionGateway.IFNull(dr("phone"), "").ToString.Trim)
                If strPhone.Length > 20 Then
                    AddMessage(strPhone & " violates that maximum length for Coupon.Phone. The phone number has been trimmed.")
                    strPhone = Left(strPhone, 20)
                End If
                objDestRow.Phone = strPhone

                If objDestRow.ProfileID > 0 Then objDestTable.Rows.Add(objDestRow)
            Next dr

            ConversionGateway.PopulateCouponTable(objDestTable, True, False, Nothing)

            objSourceTable.Dispose()
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Scans the credentials table in order, comparing memid as a number, and returns the first
    ''' match's login name. It returns an empty string when nothing matches or the table has not
    ''' been filled.
    ''' </summary>
    Public Overridable Function GetWebUser(intMemID As Integer) As String
        Try
            Dim intPosPointer As Integer
            Dim strResults As String = ""
            For intPosPointer = 0 To mobj_SourceTableWebCreds.Rows.Count - 1
                If intMemID = CDbl(mobj_SourceTableWebCreds.Rows(intPosPointer)("memid").ToString.Trim) Then
                    strResults = CStr(mobj_SourceTableWebCreds.Rows(intPosPointer)("loginname"))
                    Exit For
                End If
            Next
            Return strResults
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Works like GetWebUser but returns the loginpwd column.
    ''' </summary>
    Public Overridable Function GetWebPW(intMemID As Integer) As String
        Try
            Dim intPosPointer As Integer
            Dim strResults As String = ""
            For intPosPointer = 0 To mobj_SourceTableWebCreds.Rows.Count - 1
                If intMemID = CDbl(mobj_SourceTableWebCreds.Rows(intPosPointer)("memid").ToString.Trim) Then
                    strResults = CStr(mobj_SourceTableWebCreds.Rows(intPosPointer)("loginpwd"))
                    Exit For
                End If
            Next
            Return strResults
        Catch ex As Exception
            Throw New Exception(ex.GetBaseException.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Returns the largest numeric memid in the members CSV, or 0 when that file is missing. It
    ''' uses its own adapter and connection and opens the connection itself, since ExecuteScalar
    ''' does not. An empty members file makes MAX return DBNull, which cannot convert to Integer and
    ''' throws.
    ''' </summary>
    Public Overridable Function GetMaxId() As Integer
        Dim intMaxValue As Integer = 0
        Dim objAdaptor As OleDbDataAdapter = GetSourceDataAdapter()
        If Not objAdaptor.SelectCommand.Connection.State = ConnectionState.Open Then objAdaptor.SelectCommand.Connection.Open()
        If IO.File.Exists(GetConversionSettingFromEnum(ConversionSettingEnum.Chamber_Master_Data_Directory).Value.ToString & "\cmbackup_members.csv") Then
            objAdaptor.SelectCommand.CommandText = "select max(cint(memid)) from cmbackup_members.csv"
            intMaxValue = objAdaptor.SelectCommand.ExecuteScalar
            ' State is used as a Boolean: any state other than Closed (0) counts as True, so an
            ' open connection is closed here.
            If objAdaptor.SelectCommand.Connection.State Then objAdaptor.SelectCommand.Connection.Close()
            objAdaptor.Dispose()
        End If
        AddMessage("MAX ID:  " & intMaxValue)
        Return intMaxValue
    End Function

    ''' <summary>
    ''' Builds a new adapter with its own new connection on each call, apart from the shared source
    ''' connection. The caller must open the connection and dispose of the adapter.
    ''' </summary>
    Public Overridable Function GetSourceDataAdapter() As OleDbDataAdapter
        Dim objAdaptor As New OleDbDataAdapter
        objAdaptor.SelectCommand = New System.Data.OleDb.OleDbCommand
        objAdaptor.SelectCommand.Connection = New OleDbConnection(SourceConnectionString)
        objAdaptor.SelectCommand.CommandTimeout = 360
        Return objAdaptor
    End Function
End Class
