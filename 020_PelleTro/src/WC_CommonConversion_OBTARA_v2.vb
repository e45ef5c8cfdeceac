' Converts membership data from a folder of FoxPro tables, read through the Visual FoxPro OLE DB
' provider, into a SQL Server destination, as one implementation of IWC_Conversion. The host is
' expected to call the methods in a fixed order. InitializeSettings declares the named settings.
' InitializeDynamicSettings adds one setting per source status code. InitializeConversion copies
' setting values into fields. RunConversion sorts the status codes into lists and then calls its
' conversion steps in a fixed sequence. One source connection, opened lazily by the reader
' helpers, is shared by the whole run and is closed and disposed when RunConversion finishes,
' whether it succeeds or fails. The module fields hold the working tables, lookup lists and
' counters for that single run.
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.IO
Imports WelviNo
Imports BraraLin
Imports WC_Controls.ExtensionMethods
Imports Belbenix_Ext

Partial Public Class WC_CommonConversion_OBTARA_v2
	Inherits WC_ConversionBase
	Implements IWC_Conversion

#Region "Properties"
	''' <summary>
	''' Builds a setting whose Name is the enum member's name, so FoxPro_Data_Folder_Path becomes
	''' "FoxPro_Data_Folder_Path". Custom leaves Name unset for the caller to fill in. The setting
	''' is not added to ConversionSettings here; InitializeSettings adds each one explicitly.
	''' </summary>
	Public Overridable Function CreateConversionSettingFromEnum(objEnum As ConversionSettingEnum) As WC_ConversionSetting

		Dim objConversionSetting As New WC_ConversionSetting()
		If Not objEnum = ConversionSettingEnum.Custom Then
			objConversionSetting.Name = [Enum].GetName(GetType(ConversionSettingEnum), objEnum)
		End If
		Return objConversionSetting
	End Function
	''' <summary>
	''' Looks a setting up by the same enum-name string that CreateConversionSettingFromEnum
	''' assigns, so the two methods must keep using the same name mapping for lookups to find
	''' anything.
	''' </summary>
	Public Overridable Function GetConversionSettingFromEnum(objEnum As ConversionSettingEnum) As WC_ConversionSetting

		Return GetConversionSetting([Enum].GetName(GetType(ConversionSettingEnum), objEnum))
	End Function

	''' <summary>
	''' Defaults to True, and the setter raises a change notification through OnPropertyChanged.
	''' </summary>
	Private mbol_PopulateData As Boolean = True
	Public Property PopulateData() As Boolean
		Get
			Return mbol_PopulateData
		End Get
		Set(ByVal value As Boolean)
			mbol_PopulateData = value
			OnPropertyChanged("PopulateData")
		End Set
	End Property

	''' <summary>
	''' Overwritten in InitializeConversion from the Allow_Duplicate_RevenueItem_Names setting; the
	''' default only applies before that call.
	''' </summary>
	Private mbol_AllowDuplicateRevenueItems As Boolean = False
	''' <summary>
	''' Running counters that start at 1 for this instance and are not reset anywhere in this class.
	''' </summary>
	Private mint_RevenueItemNumber As Integer = 1
	Private marl_Accounts As New ArrayList
	Private mobj_DestTable_Accounts As New dsAccounts1.AccountsDataTable
	''' <summary>
	''' Set in InitializeConversion to the trimmed Default_Debit_Account setting, so a blank setting
	''' leaves it empty.
	''' </summary>
	Private mstr_DefaultDebitAccount As String = String.Empty

	Private mobj_PaymentNameByTranID As New DataTable
	Private mobj_DestTable_CustomFields As New DsCustomFields.CustomFieldsDataTable
	Private mint_USCC_AffCodeTypeID As Integer = 0
	Private mobj_DestTable_EventSponsors As New dsEventSponsors.EventSponsorsDataTable

	''' <summary>
	''' InitializeConversion fills these. The profile number is set to SetAutoNumber() + 1. The
	''' web-user source ID comes from GetWebUsersSourceID. The web-user destination number is set by
	''' a second, separate call to SetAutoNumber() + 1.
	''' </summary>
	Private mint_ProfileAutoNumber As Integer = 0
	Private mint_WebUsersDestID As Integer = 0
	Private mint_WebUsersSourceID As Integer = 0
	''' <summary>
	''' Both defaults are replaced by the Convert_Transactions and Convert_Records_Start_Date
	''' settings when InitializeConversion runs.
	''' </summary>
	Private mbol_ConvertTransactions As Boolean = False
	Private mdtm_ConvertRecordsStartDate As Date = New Date(1900, 1, 1)
	''' <summary>
	''' The shared source connection and adapter are created by InitializeConnectionStrings, not at
	''' construction, so they are Nothing until that method runs.
	''' </summary>
	Private mobj_SourceConnectionObject As OleDbConnection
	Private mobj_SourceDataAdapter As OleDbDataAdapter
	Private mobj_DestinationConnectionObject As New SqlConnection
	Private mobj_DestinationDataAdapter As SqlDataAdapter
	Private mobj_SourceTable_Profile As New DataTable
	Private mobj_DestTable_Profile As New dsProfile.ProfileDataTable
	Private mobj_DestTable_ProfileRelations As New dsProfileRelations.ProfileRelationsDataTable
	Private mobj_DestTable_Member As New dsMember.MemberDataTable
	Private mhst_ActivityTypeID As New Hashtable
	Private mhst_ActivityType As New Hashtable
	Private marl_ORGID As New ArrayList
	Private mobj_DestTable_ProfileNotes As New dsProfileNotes.ProfileNotesDataTable
	Private mobj_DestTable_MemberType As New dsMemberType.MemberTypeDataTable
	Private marl_MemberType As New ArrayList
	Private mobj_DestTable_ProfileAddress As New dsProfileAddress.ProfileAddressDataTable
	Private mobj_DestTable_ListingCategory As New dsListingCategory.ListingCategoryDataTable
	Private mobj_DestTable_RevenueItem As New DsRevenueItems.RevenueItemsDataTable
	Private mobj_DestTable_AffPro As New DsAffPro.AffProDataTable
	Private mobj_DestTable_Affiliation As New dsAffiliation1.AffiliationDataTable
	Private marl_Aff As New ArrayList
	Private marl_AffPro As New ArrayList
	Private mobj_DestTable_MemberActivity As New dsMemberActivity.MemberActivityDataTable
	Private mobj_DestTable_CommitteeMember As New DsCommitteeMember.CommitteeMemberDataTable
	Private mobj_DestTable_ProfileCustomFields As New dsProfileCustomFields.ProfileCustomFieldsDataTable
	Private mobj_SourceTable_Users As New DataTable
	Private mobj_DestTable_Users As New DsUsers.UsersDataTable
	Private mobj_InitialsTable_Users As New DataTable
	Private marl_PARTID As New ArrayList
	Private marl_PADLID As New ArrayList
	Private mbol_BillingAddressFromMACT As Boolean = False
	Private mlst_InvNo As New List(Of String)
	Private mint_LineItemID As Integer = 1
	Private mint_PaymentID As Integer = 1
	Private mbol_FirstContactInsert As Boolean = True
	''' <summary>
	''' RunConversion fills these four lists. The first holds every status code the user did not set
	''' to "None". The other three each hold only the codes mapped to member, prospect or other.
	''' </summary>
	Private mobj_ListStatusCodesToConvert As New List(Of String)
	Private mobj_ListMemberStatusCodesToConvert As New List(Of String)
	Private mobj_ListPropsectStatusCodesToConvert As New List(Of String)
	Private mobj_ListOtherStatusCodesToConvert As New List(Of String)
	Private mobj_SourceTable_CommitteeMembers As New DataTable
	Private mobj_SourceTable_Groups As New DataTable
	Private mobj_SourceTable_REFD As New DataTable
	Private mobj_SourceTable_REPR As New DataTable
	Private mobj_SourceTable_ADDR As New DataTable
	Private mobj_SourceTable_ListServe As New DataTable
	Private mobj_SourceTable_URLA As New DataTable
	Private mobj_SourceTable_EMAI As New DataTable
	Private mobj_SourceTable_PHON As New DataTable
	Private mobj_DestTable_Contacts As New dsContact.ContactDataTable
	Private mobj_DestTable_ReferralSummary As New dsReferralSummary.ReferralSummaryDataTable
	Private mobj_DestTable_PaymentTypes As New dsPaymentTypes.PaymentTypesDataTable

	''' <summary>
	''' The setter swaps in a new list and raises a change notification. RunConversion appends to
	''' whichever list is current when it runs.
	''' </summary>
	Public Property ListStatusCodesToConvert() As List(Of String)
		Get
			Return mobj_ListStatusCodesToConvert
		End Get
		Set(ByVal value As List(Of String))
			mobj_ListStatusCodesToConvert = value
			OnPropertyChanged("ListStatusCodesToConvert")
		End Set
	End Property

	Public Property ListMemberStatusCodesToConvert() As List(Of String)
		Get
			Return mobj_ListMemberStatusCodesToConvert
		End Get
		Set(ByVal value As List(Of String))
			mobj_ListMemberStatusCodesToConvert = value
			OnPropertyChanged("ListMemberStatusCodesToConvert")
		End Set
	End Property

	Public Property ListPropsectStatusCodesToConvert() As List(Of String)
		Get
			Return mobj_ListPropsectStatusCodesToConvert
		End Get
		Set(ByVal value As List(Of String))
			mobj_ListPropsectStatusCodesToConvert = value
			OnPropertyChanged("ListPropsectStatusCodesToConvert")
		End Set
	End Property

	Public Property ListOtherStatusCodesToConvert() As List(Of String)
		Get
			Return mobj_ListOtherStatusCodesToConvert
		End Get
		Set(ByVal value As List(Of String))
			mobj_ListOtherStatusCodesToConvert = value
			OnPropertyChanged("ListOtherStatusCodesToConvert")
		End Set
	End Property

#End Region

#Region "Events"
	Public Event TableComplete As TableCompleteEventHandler

	''' <summary>
	''' Raises TableComplete with the finished table and its type so listeners can act on each table
	''' as it is completed.
	''' </summary>
	Private Sub ReportTableComplete(ByRef DataTable As Object, ByVal type As System.Type)
		RaiseEvent TableComplete(DataTable, type)
	End Sub
#End Region

	''' <summary>
	''' Sets the display name and conversion type. It also marks the conversion as having dynamic
	''' settings, which are the per-status-code settings built by InitializeDynamicSettings.
	''' </summary>
	Public Sub New()
		Name = "EVLEVIA Membership Partner v2"
		ConversionType = ConversionTypeEnum.SBAMPv2

		HasDynamicSettings = True

	End Sub

	''' <summary>
	''' Each setting is configured first and then added to ConversionSettings in one block at the
	''' end, so the order of those Add calls fixes the order of the settings.
	''' </summary>
	Public Overridable Sub InitializeSettings() Implements IWC_Conversion.InitializeSettings
		AddMessage("Initializing Settings " & DisplayName)
		Dim settingFolderData As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.FoxPro_Data_Folder_Path)
		settingFolderData.Description = "Please enter the folder path to the source FoxPro data files."
		settingFolderData.DataType = GetType(String)
		settingFolderData.ValueIsFolderLookUp = True
		settingFolderData.Value = ""

		CreateCustomerSetting()

		' The default is 1 January of the year seven years before today. For example, if today
		' falls in year Y, the default becomes 1 January of Y−7.
		Dim settingStartDateMembersFirst2000 As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Convert_Records_Start_Date)
		settingStartDateMembersFirst2000.DataType = GetType(Date)
		settingStartDateMembersFirst2000.Value = New Date(Date.Today.AddYears(-7).Year, 1, 1)
		settingStartDateMembersFirst2000.Description = "Convert contacts and transactions from this date forward"

		Dim settingconverttransactions As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Convert_Transactions)
		settingconverttransactions.DataType = GetType(Boolean)
		settingconverttransactions.Value = True
		settingconverttransactions.Description = "Set this to TRUE if you want to convert transactions."

		Dim settingconvertcontacts As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Convert_Contacts)
		settingconvertcontacts.DataType = GetType(Boolean)
		settingconvertcontacts.Value = True
		settingconvertcontacts.Description = "Set this to TRUE if you want to convert contacts."

		Dim settingconvertreferrals As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Convert_Referrals)
		settingconvertreferrals.DataType = GetType(Boolean)
		settingconvertreferrals.Value = True
		settingconvertreferrals.Description = "Set this to TRUE if you want to convert referrals."

		' The picklist's first entry has an empty value, meaning no column is preferred. Value
		' holds that WC_NameValue object itself rather than a string.
		Dim setting_Default_Employee_Count_From As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Default_Employee_Count_From)
		setting_Default_Employee_Count_From.DataType = GetType(String)
		setting_Default_Employee_Count_From.Description = "If both the employees and fulltime columns have data which one should be used to populate EmployeesFT?"
		Dim va_employeeDefault As New WC_NameValue("Default", "")
		setting_Default_Employee_Count_From.ValuesPicklist.Add(va_employeeDefault)
		setting_Default_Employee_Count_From.ValuesPicklist.Add(New WC_NameValue("Employees Column", "employees"))
		setting_Default_Employee_Count_From.ValuesPicklist.Add(New WC_NameValue("FullTime Column", "fulltime"))
		setting_Default_Employee_Count_From.Value = va_employeeDefault

		Dim setting_Allow_Duplicate_RevenueItem_Names As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Allow_Duplicate_RevenueItem_Names)
		setting_Allow_Duplicate_RevenueItem_Names.DataType = GetType(Boolean)
		setting_Allow_Duplicate_RevenueItem_Names.Description = "Set this to true to allow duplicate revenue items. Allows creation of credit/debit accounts with duplicate revenueitems"
		setting_Allow_Duplicate_RevenueItem_Names.Value = False

		Dim setting_DefaultDebitAccount As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Default_Debit_Account)
		setting_DefaultDebitAccount.DataType = GetType(String)
		setting_DefaultDebitAccount.Description = "Optionally specify the default debit account number to use when no account number can be found in EVLEVIA."
		setting_DefaultDebitAccount.Value = ""

		Dim setting_IncludeUSCCsAsAffiliations As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Include_USCC_As_Affiliations)
		setting_IncludeUSCCsAsAffiliations.DataType = GetType(Boolean)
		setting_IncludeUSCCsAsAffiliations.Description = "Set this to TRUE if you want to include USCC codes as Affiliations tied to profiles."
		setting_IncludeUSCCsAsAffiliations.Value = False

		' Settings created above but not added here are not part of ConversionSettings, so
		' GetConversionSettingFromEnum depends on these adds.
		ConversionSettings.Add(settingFolderData)
		ConversionSettings.Add(settingStartDateMembersFirst2000)
		ConversionSettings.Add(settingconverttransactions)
		ConversionSettings.Add(settingconvertcontacts)
		ConversionSettings.Add(settingconvertreferrals)
		ConversionSettings.Add(setting_Default_Employee_Count_From)
		ConversionSettings.Add(setting_Allow_Duplicate_RevenueItem_Names)
		ConversionSettings.Add(setting_DefaultDebitAccount)
		ConversionSettings.Add(setting_IncludeUSCCsAsAffiliations)

	End Sub

	''' <summary>
	''' Runs InitializeFromCustomerSettingValue before any connection is built, and only then reads
	''' DestinationConnectionString. Both InitializeDynamicSettings and InitializeConversion call
	''' this method, so each call replaces the shared source and destination connection objects with
	''' new ones.
	''' </summary>
	Public Overridable Sub InitializeConnectionStrings() Implements IWC_Conversion.InitializeConnectionStrings
		AddMessage("Intializing Connection Strings " & Name)
		InitializeFromCustomerSettingValue(True)

		' A folder value of C:\Data yields "Provider=vfpoledb.1;Data Source=C:\Data;Collating
		' Sequence=machine;". The folder setting must therefore be filled before this runs.
		SourceConnectionString = "Provider=vfpoledb.1;Data Source=" & GetConversionSettingFromEnum(ConversionSettingEnum.FoxPro_Data_Folder_Path).Value.ToString & ";Collating Sequence=machine;"

		' The shared adapter's select command is bound to the shared connection and allows 360
		' seconds per command. The destination adapter below uses the same timeout.
		mobj_SourceConnectionObject = New OleDbConnection(SourceConnectionString)
		mobj_SourceDataAdapter = New OleDbDataAdapter()
		mobj_SourceDataAdapter.SelectCommand = New OleDbCommand()
		mobj_SourceDataAdapter.SelectCommand.Connection = mobj_SourceConnectionObject
		mobj_SourceDataAdapter.SelectCommand.CommandTimeout = 360

		mobj_DestinationConnectionObject = New SqlConnection(DestinationConnectionString)
		mobj_DestinationDataAdapter = New SqlDataAdapter
		mobj_DestinationDataAdapter.SelectCommand = New SqlCommand
		mobj_DestinationDataAdapter.SelectCommand.Connection = mobj_DestinationConnectionObject
		mobj_DestinationDataAdapter.SelectCommand.CommandTimeout = 360

		ConversionGateway = New Belbenix_Conversion(DestinationConnectionString)

	End Sub

	''' <summary>
	''' Connects first because the status codes are read from the source data.
	''' CreateMissingResources runs before any query is made against the folder.
	''' </summary>
	Public Overridable Sub InitializeDynamicSettings() Implements IWC_Conversion.InitializeDynamicSettings
		InitializeConnectionStrings()
		CreateMissingResources()
		Dim alookup As New Dictionary(Of String, String)
		' Creates a collection of status codes, lookup EVLEVIA status code value with description of MEMB.STATUS.
		Dim reader As OleDbDataReader = ExecuteDataReader("SELECT value, descript FROM validval WHERE field = 'MEMB.STATUS'")
		Dim strKey As String
		Do While reader.Read
			strKey = reader("value").ToString.Trim
			If Not alookup.ContainsKey(strKey) Then
				alookup.Add(strKey, reader("descript").ToString.Trim)
			End If
		Loop
		reader.Close()
		reader.Dispose()
		' Adds codes that appear in memb but are missing from validval, each with an empty
		' description. A blank status trims to "" and becomes a key of its own.
		Dim reader2 As OleDbDataReader = ExecuteDataReader("SELECT DISTINCT memb.status AS value, '' AS descript FROM memb")
		Dim strKey2 As String
		Do While reader2.Read
			strKey2 = reader2("value").ToString.Trim
			If Not alookup.ContainsKey(strKey2) Then
				alookup.Add(strKey2, reader2("descript").ToString.Trim)
			End If
		Loop
		reader2.Close()
		reader2.Dispose()

		'settings contains elements for each status code and how to handle their conversion with values of Member, Prospect, Other, or None.

		For Each objKeyvalue As KeyValuePair(Of String, String) In alookup
			' A code "A" with description "Active" produces the name "Status Code A - Active".
			' RunConversion later reads the code back out of this exact name format.
			Dim StatusSetting As New WC_ConversionSetting("Status Code " & objKeyvalue.Key & " - " & objKeyvalue.Value, False, "    How would you like to convert status code " & objKeyvalue.Key)
			StatusSetting.DynamicSetting = True
			StatusSetting.DataType = GetType(String)
			' Defaults to "None", so a status code is only converted if the user picks one of the
			' other three choices.
			StatusSetting.Value = "None"
			Dim plStatusSetting As New WC_ObservableCollection(Of WC_NameValue)
			plStatusSetting.Add(New WC_NameValue("As a Member", "Member"))
			plStatusSetting.Add(New WC_NameValue("As a Prospect", "Prospect"))
			plStatusSetting.Add(New WC_NameValue("As Neither a Prospect Nor a Member", "Other"))
			plStatusSetting.Add(New WC_NameValue("Do Not Convert", "None"))
			StatusSetting.ValuesPicklist = plStatusSetting
			ConversionSettings.Add(StatusSetting)
		Next
		DynamicSettingsLoaded = True
	End Sub
	''' <summary>
	''' The CType conversions throw if a setting value cannot convert to Boolean or Date. Any
	''' exception is passed back to the caller.
	''' </summary>
	Public Overridable Sub InitializeConversion() Implements IWC_Conversion.InitializeConversion
		Try
			AddMessage("Intializing Conversion " & Name)
			InitializeConnectionStrings()

			mbol_ConvertTransactions = CType(GetConversionSettingFromEnum(ConversionSettingEnum.Convert_Transactions).Value, Boolean)

			mdtm_ConvertRecordsStartDate = CType(GetConversionSettingFromEnum(ConversionSettingEnum.Convert_Records_Start_Date).Value, Date)

			mint_ProfileAutoNumber = SetAutoNumber() + 1

			mint_WebUsersSourceID = GetWebUsersSourceID()

			mint_WebUsersDestID = SetAutoNumber() + 1

			mbol_AllowDuplicateRevenueItems = CBool(GetConversionSettingFromEnum(ConversionSettingEnum.Allow_Duplicate_RevenueItem_Names).Value)

			mstr_DefaultDebitAccount = GetConversionSettingFromEnum(ConversionSettingEnum.Default_Debit_Account).Value.ToString.Trim

		Catch ex As Exception
			Throw ex
		End Try
	End Sub

	''' <summary>
	''' Status settings are sorted into lists first, and then every step runs in the fixed order
	''' below before PopulateTargetDatabase. A failure at any step stops the remaining steps.
	''' </summary>
	Public Overridable Sub RunConversion() Implements IWC_Conversion.RunConversion
		Try
			AddMessage("Running Conversion " & Name)
			For Each setting1 As WC_ConversionSetting In ConversionSettings
				' The lowercase comparison matches the "Status Code ..." names created in
				' InitializeDynamicSettings.
				If setting1.Name.ToLower.StartsWith("status code") Then
					' "Status Code " is 12 characters long, so index 12 is where the code starts.
					' Only one character is taken, so for "Status Code A - Active" the code is
					' "A".
					Dim strStatusCode As String = setting1.Name.Substring(12, 1)
					' Any value other than the four known ones still adds the code to the overall
					' list, but to none of the category lists.
					Select Case setting1.Value.ToString.ToLower.Trim
						Case "member"
							' If status of member detected in source data convert to member type 
							mobj_ListStatusCodesToConvert.Add(strStatusCode)
							mobj_ListMemberStatusCodesToConvert.Add(strStatusCode)
						Case "prospect"
							' If status of prospect detected in source data convert to prospect type 
							mobj_ListStatusCodesToConvert.Add(strStatusCode)
							mobj_ListPropsectStatusCodesToConvert.Add(strStatusCode)
						Case "other"
							' Import profile but not assigned to any member or prospect type.
							mobj_ListStatusCodesToConvert.Add(strStatusCode)
							mobj_ListOtherStatusCodesToConvert.Add(strStatusCode)
						Case "none"
							' Do not convert this type of status code
						Case Else
							mobj_ListStatusCodesToConvert.Add(strStatusCode)
					End Select
				End If
			Next
			' Forces a collection between the large steps to release memory held by tables the
			' earlier steps no longer use.
			GC.Collect()
			GC.WaitForPendingFinalizers()
			BuildUSCCAffCodeType()
			AddUsers()
			AddListingCategory()
			AddMemberActivityType()
			AddListing() ' new listing table
			AddAccounts()
			AddPaymentTypes()
			AddRevenueItem()
			AddBilling() ' Invoices and Line items and Payments
			GC.Collect()
			AddREPR()
			AddProfiles() ' Main Profile and Profiles Addresses and Notes and "other addresses" and MemberTypes and listing categories
			GC.Collect()
			AddCommittee() ' committes and committee members and committee role types
			AddInvoices() ' HistCont (invoices)
			GC.Collect()
			AddEvents()
			GC.Collect()
			AddEventSponsors()
			GC.Collect()
			AddJoinDropHistory() ' Dates Joined and Dates Dropped
			CreateCustomFields()
			MapParentSubsidiaryRelations() ' Maps affiliate organization's parent
			PopulateTargetDatabase()
			AddMessage("Conversion Completed:  " & Date.Now.ToString.Trim, 0, 0, Date.Now, 0)
		Catch ex As Exception
			' Errors are logged rather than rethrown, so the caller sees a normal return, and the
			' Finally block still runs.
			AddErrorMessage("Error Captured:  " & ex.ToString & " " & Date.Now.ToString.Trim, 0, 0, Date.Now, 0)
		Finally
			' Closes the shared source connection only if it is still open, then disposes it and
			' the source tables. A later run needs InitializeConnectionStrings to create a fresh
			' connection.
			If mobj_SourceConnectionObject.State = ConnectionState.Open Then
				mobj_SourceConnectionObject.Close()
			End If
			mobj_SourceConnectionObject.Dispose()
			mobj_SourceTable_Profile.Dispose()
			mobj_SourceTable_ADDR.Dispose()
			mobj_SourceTable_ListServe.Dispose()
			mobj_SourceTable_URLA.Dispose()
			mobj_SourceTable_EMAI.Dispose()
			mobj_SourceTable_PHON.Dispose()
		End Try
	End Sub

	''' <summary>
	''' Does nothing if the configured folder does not exist. Otherwise it writes name.prg into the
	''' folder only when the file is missing, leaving an existing copy untouched.
	''' </summary>
	Private Sub CreateMissingResources()
		Dim dataFolder As String = GetConversionSettingFromEnum(ConversionSettingEnum.FoxPro_Data_Folder_Path).Value.ToString
		If Directory.Exists(dataFolder) Then
			If Not File.Exists(dataFolder & "\name.prg") Then
				AddMessage("Could not find name.prg. Creating name.prg and adding to source data.")
				Dim objWriter As New StreamWriter(dataFolder & "\name.prg")

				' Each byte of the embedded resource is written as one char through a
				' StreamWriter, which encodes as UTF-8 by default, so bytes above 127 are written
				' as two bytes.
				Dim data() As Byte = My.Resources.name
				For Each byt As Byte In data
					objWriter.Write(Convert.ToChar(byt))
				Next
				objWriter.Flush()
				objWriter.Close()
			Else
				AddMessage("Found name.prg!")
			End If
		End If
	End Sub
#Region "Source Related Functions"
	''' <summary>
	''' Opens the shared source connection only when it is Closed and leaves it open for later
	''' calls. A blank command returns Nothing, and the caller must close the reader before another
	''' reader can use the connection.
	''' </summary>
	Private Function ExecuteDataReader(ByVal sqlCmd As String) As System.Data.OleDb.OleDbDataReader
		Dim dataReader As OleDbDataReader = Nothing
		If Not String.IsNullOrWhiteSpace(sqlCmd) Then
			If mobj_SourceConnectionObject.State = ConnectionState.Closed Then
				mobj_SourceConnectionObject.Open()
			End If
			Dim sqlCommand As OleDbCommand = New OleDbCommand(sqlCmd, mobj_SourceConnectionObject)
			dataReader = sqlCommand.ExecuteReader()
		End If
		Return dataReader
	End Function
	''' <summary>
	''' Uses the same shared connection as ExecuteDataReader. A blank command throws
	''' NotImplementedException, and a DBNull or non-integer scalar makes the CType cast throw.
	''' </summary>
	Private Function ExecuteScalarToInteger(ByVal sqlCmd As String) As Integer
		Dim int_return As Integer
		If Not String.IsNullOrWhiteSpace(sqlCmd) Then
			If mobj_SourceConnectionObject.State = ConnectionState.Closed Then
				mobj_SourceConnectionObject.Open()
			End If
			Dim sqlCommand As OleDbCommand = New OleDbCommand(sqlCmd, mobj_SourceConnectionObject)
			int_return = CType(sqlCommand.ExecuteScalar(), Int32)
		Else
			Throw New NotImplementedException
		End If
		Return int_return
	End Function 'ExecuteScalarToInteger
	''' <summary>
	''' Each adapter gets its own new connection instead of the shared one. Fill opens and closes
	''' that connection itself, so it does not interfere with an open shared reader.
	''' </summary>
	Public Overridable Function GetSourceDataAdapter() As OleDbDataAdapter
		Dim sdaSource As New OleDbDataAdapter

		sdaSource.SelectCommand = New OleDbCommand
		sdaSource.SelectCommand.Connection = New OleDbConnection(SourceConnectionString)
		sdaSource.SelectCommand.CommandTimeout = 360

		Return sdaSource
	End Function 'GetSourceDataAdapter

#End Region

#Region "DestinationRelatedFunctions"
	''' <summary>
	''' The select and insert commands each get a separate new connection with a 360-second timeout.
	''' No update or delete command is set, so the adapter can only read and insert rows.
	''' </summary>
	Public Overridable Function GetDestDataAdapter() As SqlDataAdapter
		Dim destAdapter As New SqlDataAdapter
		destAdapter.SelectCommand = New SqlCommand
		destAdapter.SelectCommand.Connection = New SqlConnection(DestinationConnectionString)
		destAdapter.SelectCommand.CommandTimeout = 360
		destAdapter.InsertCommand = New SqlCommand
		destAdapter.InsertCommand.Connection = New SqlConnection(DestinationConnectionString)
		destAdapter.InsertCommand.CommandTimeout = 360

		Return destAdapter
	End Function
#End Region

End Class
