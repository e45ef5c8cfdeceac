' Imports organization records from a fixed-layout Excel workbook into the destination database
' through a conversion gateway. Settings are registered by InitializeSettings and then read by
' InitializeConversion and ApplySettings, or set directly through the public properties when
' running in the smart client. RunConversion checks the header row of the "Profile" sheet against
' the column map, reads the rows through the ACE OLE DB provider and turns each one into staged
' typed DataTable rows: profiles, contacts and their relations, addresses, phones, notes, members,
' invoices, billings and listings. Profile IDs come either from the sheet or from a counter that
' skips IDs already in use. The ID of the current row's organization is shared state that every
' per-row step after AddProfiles depends on. When all rows are staged, PopulateTargetDatabase
' hands each table to the gateway in a fixed order, and CreateExcelTemplate separately opens Excel
' with blank sheets whose headers come from the same map.
Imports WelviNo
Imports BraraLin
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Imports System.Text
Imports BelreNo

''' <summary>
''' Common Conversion Of Belbenix WPF Excel
''' </summary>
''' <remarks></remarks>
Public Class WC_CommonConversion_SelvaTix_Excel
    Inherits WC_ConversionBase
    Implements IWC_Conversion

    ''' <summary>
    ''' Member names double as setting keys. GetConversionSettingFromEnum looks a setting up by the
    ''' member's name, so renaming a member stops it from finding a setting that was created under
    ''' the old name.
    ''' </summary>
    Public Enum ConversionSettingEnum
        None = 0
        Custom = 1

        Source_Data_File = 2

        Destination_Database_ServerName = 3

        Destination_Database_Catalog_Name = 4

        Destination_Database_Username = 5
        Destination_Database_Password = 6
        New_Profiles_Starting_ProfileID = 7
        Overwrite_Existing_Data = 8
        ProfileID_Handling = 9
    End Enum

    ''' <summary>
    ''' When True, ApplySettings and InitializeConversion ignore the registered settings. The
    ''' handling mode, overwrite flag, file path and starting ID then come from the properties, and
    ''' the destination comes from the application's connection string.
    ''' </summary>
    Private mbol_RunningInSmartClient As Boolean = False

    ''' <summary>
    ''' Every OLE DB connection string for the workbook is built from this path. Assigning it
    ''' through ExcelFilePath re-runs validation, but InitializeConversion writes the field directly
    ''' and so does not.
    ''' </summary>
    Private mstr_ExcelFilePath As String = String.Empty
    ''' <summary>
    ''' Result of the most recent ValidateExcelFile call. RunConversion stages and writes data only
    ''' when this is OK.
    ''' </summary>
    Private mobj_ExcelFileStatus As ExcelFileStatusEnum = New ExcelFileStatusEnum

    ''' <summary>
    ''' Column map. It supplies the header names that validation requires, the column list of the
    ''' SELECT statement and the name of each column read from a row. LoadExcelDataObjects fills it.
    ''' </summary>
    Private mobj_MapManager As WC_ExcelDataMapManager = New WC_ExcelDataMapManager
    ''' <summary>
    ''' New on an enum gives its zero value, so the default is AutoGenerate until ApplySettings or
    ''' the property changes it.
    ''' </summary>
    Private mobj_Setting_ProfileIDHandling As ProfileIDHandlingEnum = New ProfileIDHandlingEnum

    ''' <summary>
    ''' NoFileSelected covers both an empty path and a path with no file behind it. ExcelFileFound
    ''' exists only between the existence check and the end of validation. InvalidExcelFile means a
    ''' mapped column is missing or the sheet could not be read. OK means every mapped column name
    ''' appears in the header row.
    ''' </summary>
    Enum ExcelFileStatusEnum
        NoFileSelected
        ExcelFileFound
        InvalidExcelFile
        OK
    End Enum


    ''' <summary>
    ''' The two ProvidedInExcelFile values take each organization's ID from the sheet and make a
    ''' missing ID fatal. The AutoGenerate values draw IDs from GetNextProfileID, starting at
    ''' StartingProfileID. Only the TestMode value restricts the rows read to TestProfileIDs.
    ''' </summary>
    Enum ProfileIDHandlingEnum
        AutoGenerate
        ProvidedInExcelFile
        ProvidedInExcelFile_TestMode
        AutoGenerate_CustomID
    End Enum

    ''' <summary>
    ''' Mapped column names that were not found in the header row. The list is cleared and refilled
    ''' on each validation, and each entry becomes one validation message.
    ''' </summary>
    Private mobj_MissingColumns As List(Of String) = New List(Of String)

    ''' <summary>
    ''' Looks the setting up by the member's name; for example, Source_Data_File is fetched under
    ''' the key "Source_Data_File". The freshly constructed object is discarded as soon as the
    ''' lookup returns.
    ''' </summary>
    Public Function GetConversionSettingFromEnum(objEnum As ConversionSettingEnum) As WC_ConversionSetting
        Dim new_objEnum As WC_ConversionSetting = New WC_ConversionSetting
        new_objEnum = GetConversionSetting(System.Enum.GetName(GetType(ConversionSettingEnum), objEnum))
        Return new_objEnum
    End Function
    ''' <summary>
    ''' Custom settings are left without a name. Every other member names its setting after itself,
    ''' which is what lets GetConversionSettingFromEnum find the setting again later.
    ''' </summary>
    Public Function CreateConversionSettingFromEnum(objEnum As ConversionSettingEnum) As WC_ConversionSetting
        Dim cvs As WC_ConversionSetting = New WC_ConversionSetting
        If objEnum <> ConversionSettingEnum.Custom Then
            cvs.Name = System.Enum.GetName(GetType(ConversionSettingEnum), objEnum)
        End If
        Return cvs
    End Function

    ''' <summary>
    ''' Sets the display name, the conversion type and the user-facing description shared through
    ''' the base class.
    ''' </summary>
    Public Sub New()
        Name = "SelvaTix Excel Conversion"
        ConversionType = WC_ConversionBase.ConversionTypeEnum.SelvaTix_Excel

        Description = "This conversion expects data from a standard excel file with pre-defined columns.  New columns cannot be added or changed."
    End Sub

    ' Constants
    Private mconst_EmployerRelationType As String = "Employer"
    ''' <summary>
    ''' These two labels, with the constant above, are written as RelationType on the paired
    ''' relation rows: Employer on the organization-to-contact row and Employee on the
    ''' contact-to-organization row.
    ''' </summary>
    Private mconst_EmployeeRelationType As String = "Employee"

    ''' <summary>
    ''' Billing cycle texts written to billing rows. GetBillingFrequencyText maps the one-letter
    ''' codes A, S, Q and M onto them.
    ''' </summary>
    Private Const const_CycleMonthly As String = "Every Month"
    Private Const const_CycleQuarterly As String = "Every 3 Months"
    Private Const const_CycleSemiAnnually As String = "Every 6 Months"
    Private Const const_CycleAnnually As String = "Every 12 Months"

    ''' <summary>
    ''' First ID that GetNextProfileID hands out. It defaults to 1 here, but InitializeConversion
    ''' replaces it with the setting value (default 2500) outside the smart client.
    ''' </summary>
    Private mint_StartingProfileID As Integer = 1
    ''' <summary>
    ''' Last profile ID issued by GetNextProfileID or read from the sheet. The generator searches
    ''' upward from this value.
    ''' </summary>
    Private mint_ProfileID As Integer = 0
    ''' <summary>
    ''' ID of the organization on the row being processed. Contacts, relations, phones, notes,
    ''' invoices and billings all attach to it, so AddProfiles must run first for each row.
    ''' </summary>
    Private mint_MasterProfileID As Integer = 0
    ''' <summary>
    ''' Comma-separated profile IDs. They are used only in ProvidedInExcelFile_TestMode, to limit
    ''' which rows are read.
    ''' </summary>
    Private mstr_TestProfileIDs As String = String.Empty
    ''' <summary>
    ''' IDs that GetNextProfileID must not issue. In the ProvidedInExcelFile modes, RunConversion
    ''' replaces this list with the IDs found in the sheet, plus the IDs already in the database
    ''' when data is not being overwritten. Each issued ID is appended.
    ''' </summary>
    Private mobj_UsedProfileIDs As List(Of Integer) = New List(Of Integer)

    ''' <summary>
    ''' Messages from the last validation. The list is cleared at the start of each validation and
    ''' bound through PreValidationMessages.
    ''' </summary>
    Private mcol_PreValidationMessages As List(Of WC_ExcelValidationMessage) = New List(Of WC_ExcelValidationMessage)

    ''' <summary>
    ''' Becomes True once the header comparison in ValidateExcelFile finishes without an exception.
    ''' </summary>
    Private mbol_ValidationRun As Boolean = False
    ''' <summary>
    ''' While True, the next GetNextProfileID returns StartingProfileID as is, without consulting
    ''' the used list. AddProfiles clears it in the ProvidedInExcelFile modes, so contact IDs then
    ''' continue from the sheet's organization ID.
    ''' </summary>
    Private mbol_FirstGetNextProfileID As Boolean = True

    ''' <summary>
    ''' Returns mint_ProfileID as it stands. AddProfiles reads it right after GetNextProfileID, so
    ''' there it equals the ID just issued.
    ''' </summary>
    Private ReadOnly Property CurrentProfileID
        Get
            Return mint_ProfileID
        End Get
    End Property
    ''' <summary>
    ''' Neighbouring values of mint_ProfileID. Reading them does not move the counter.
    ''' </summary>
    Private ReadOnly Property NextProfileID
        Get
            Return (mint_ProfileID + 1)
        End Get
    End Property
    Private ReadOnly Property PrevProfileID
        Get
            Return (mint_ProfileID - 1)
        End Get
    End Property

    ''' <summary>
    ''' VB's / divides in floating point and CInt rounds to the nearest integer, taking the even one
    ''' on ties. For example, 45 of 200 gives 22.5, which becomes 22, and 3 of 8 gives 37.5, which
    ''' becomes 38. The result is 0 until both counts are positive.
    ''' </summary>
    Public ReadOnly Property ProgressPercent As Integer
        Get
            Dim int_Return As Integer
            If TotalRecords > 0 And CurrentRecord > 0 Then
                int_Return = CInt((CurrentRecord / TotalRecords) * 100)
            Else
                int_Return = 0
            End If
            Return int_Return
        End Get
    End Property


    ''' <summary>
    ''' Queries add "$" to address the worksheet, as in [Profile$]. Validation reports separately
    ''' when no sheet by this name exists.
    ''' </summary>
    Private mstr_SheetName As String = "Profile"
    ''' <summary>
    ''' When False, GetAssignedProfileIDs rejects sheet IDs that already exist in the database. The
    ''' value is passed to every gateway populate call in PopulateTargetDatabase.
    ''' </summary>
    Private mbol_OverwriteExistingData As Boolean = False


    ''' <summary>
    ''' TotalRecords is set once the rows are read. CurrentRecord is the 1-based position of the row
    ''' being processed, and both feed ProgressPercent.
    ''' </summary>
    Private mlng_TotalRecords As Long = 0
    Private mlng_CurrentRecord As Long = 0
    Public ReadOnly Property TotalRecords As Long
        Get
            Return mlng_TotalRecords
        End Get
    End Property
    Public ReadOnly Property CurrentRecord As Long
        Get
            Return mlng_CurrentRecord
        End Get
    End Property
    ''' <summary>
    ''' Raises a change notification so bound views can react. The value decides where settings come
    ''' from; see the field.
    ''' </summary>
    Public Property RunningInSmartClient As Boolean
        Get
            Return mbol_RunningInSmartClient
        End Get
        Set(value As Boolean)
            mbol_RunningInSmartClient = value
            OnPropertyChanged("RunningInSmartClient")
        End Set
    End Property


    ''' <summary>
    ''' Outside the smart client, ApplySettings overwrites this from the Overwrite_Existing_Data
    ''' setting at the start of RunConversion.
    ''' </summary>
    Public Property OverwriteExistingData() As Boolean
        Get
            Return mbol_OverwriteExistingData
        End Get
        Set(Value As Boolean)
            mbol_OverwriteExistingData = Value
            OnPropertyChanged("OverwriteExistingData")
        End Set
    End Property

    ''' <summary>
    ''' Every assignment validates at once, opening the workbook and refreshing the status and
    ''' messages before the change notification is raised.
    ''' </summary>
    Public Property ExcelFilePath As String
        Get
            Return mstr_ExcelFilePath
        End Get
        Set(Value As String)
            mstr_ExcelFilePath = Value
            ValidateExcelFile()
            OnPropertyChanged("ExcelFilePath")
        End Set
    End Property

    ''' <summary>
    ''' Outside the smart client, ApplySettings replaces this value from the ProfileID_Handling
    ''' setting when RunConversion starts.
    ''' </summary>
    Public Property ProfileIDHandling() As ProfileIDHandlingEnum
        Get
            Return mobj_Setting_ProfileIDHandling
        End Get
        Set(Value As ProfileIDHandlingEnum)
            mobj_Setting_ProfileIDHandling = Value
            OnPropertyChanged("ProfileIDHandling")
        End Set
    End Property

    ''' <summary>
    ''' Parsed into a list of integers by GetExcelData, and only in ProvidedInExcelFile_TestMode.
    ''' </summary>
    Public Property TestProfileIDs() As String
        Get
            Return mstr_TestProfileIDs
        End Get
        Set(Value As String)
            mstr_TestProfileIDs = Value
            OnPropertyChanged("TestProfileIDs")
        End Set
    End Property

    ''' <summary>
    ''' Replacing the map changes which columns validation requires and which columns rows are read
    ''' from. Reassign it before validating.
    ''' </summary>
    Public Property MapManager() As WC_ExcelDataMapManager
        Get
            Return mobj_MapManager
        End Get
        Set(Value As WC_ExcelDataMapManager)
            mobj_MapManager = Value
            OnPropertyChanged("MapManager")
        End Set
    End Property

    ''' <summary>
    ''' Takes effect only on the first GetNextProfileID call of a run. Outside the smart client,
    ''' InitializeConversion overwrites it from the New_Profiles_Starting_ProfileID setting.
    ''' </summary>
    Public Property StartingProfileID As Integer
        Get
            Return mint_StartingProfileID
        End Get

        Set(value As Integer)
            mint_StartingProfileID = value
            OnPropertyChanged("StartingProfileID")
        End Set
    End Property

    ''' <summary>
    ''' Returns the field itself. Validation clears and refills it in place, so a reference held by
    ''' a caller sees the new contents.
    ''' </summary>
    Public ReadOnly Property PreValidationMessages() As List(Of WC_ExcelValidationMessage)
        Get
            Return mcol_PreValidationMessages
        End Get
    End Property

    Public ReadOnly Property Status_ExcelFile As ExcelFileStatusEnum
        Get
            Return mobj_ExcelFileStatus
        End Get
    End Property

    ''' <summary>
    ''' Makes sure the category exists in the staged category table, then stages one listing linking
    ''' the profile to it. Both texts are trimmed and the category is cut to 254 characters before
    ''' matching, so a long name still matches its stored, shortened form. Only staged rows are
    ''' searched; categories already in the database are not consulted here.
    ''' </summary>
    Private Sub CreateListing(strCategory As String, intProfileID As Integer, strCategoryDescription As String)
        strCategory = strCategory.Trim()
        strCategoryDescription = strCategoryDescription.Trim()

        If strCategory.Length > 254 Then
            strCategory = strCategory.Substring(0, 254)
        End If

        Dim intCategoryID As Integer = 0

        ' Selecting CategoryID and calling FirstOrDefault yields 0 when no staged row matches, so
        ' 0 is read as "not staged yet" and a new ID is drawn.
        Dim listingCategoryStorageResult As Integer = (From row As dsListingCategory.ListingCategoryRow In mobj_DestTable_ListingCategory.Rows Where row.Category = strCategory Select row.CategoryID).FirstOrDefault()
        If listingCategoryStorageResult = 0 Then
            Dim listingCategoryNewResult As dsListingCategory.ListingCategoryRow = mobj_DestTable_ListingCategory.NewListingCategoryRow()
            listingCategoryNewResult.Category = strCategory
            listingCategoryNewResult.ChangedBy = "wc conversion"
            listingCategoryNewResult.CategoryID = GetNextListingCategoryID()
            intCategoryID = listingCategoryNewResult.CategoryID
            mobj_DestTable_ListingCategory.Rows.Add(listingCategoryNewResult)
        Else
            intCategoryID = listingCategoryStorageResult
        End If

        ' With a non-positive profile ID the category is still staged, but no listing is added. A
        ' listing already staged for the same profile and category is not duplicated.
        If intProfileID > 0 Then
            If (From row As dsListing.ListingRow In mobj_DestTable_Listing.Rows Where row.ProfileID = intProfileID And row.CategoryID = intCategoryID Select row).Count() = 0 Then
                Dim listingNewResult As dsListing.ListingRow = mobj_DestTable_Listing.NewListingRow()
                listingNewResult.CategoryID = intCategoryID
                listingNewResult.ProfileID = intProfileID
                listingNewResult.Descr = strCategoryDescription
                listingNewResult.ListingPrefix = "ZZ"
                listingNewResult.DefaultAppearance = True
                listingNewResult.ChangedBy = "wc conversion"
                listingNewResult.WebListing = True
                listingNewResult.PrintListing = True
                listingNewResult.PrimaryListing = True
                listingNewResult.Active = True
                mobj_DestTable_Listing.Rows.Add(listingNewResult)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads only the mapped ProfileID column. With HDR=YES, header names act as column names.
    ''' Blank cells are skipped and each value goes through Convert.ToInt32, so text that is not
    ''' numeric throws. Example: sheet IDs 5, 9, 5 throw on the second 5; sheet IDs 5 and 9 with
    ''' database IDs {3} return {5, 9, 3}; with database IDs {9}, the call throws "already exists".
    ''' </summary>
    Private Function GetAssignedProfileIDs(strSheet As String) As List(Of Integer)
        Dim col_UsedProfileIDs As List(Of Integer) = New List(Of Integer)
        Dim sqlbuild As StringBuilder = New StringBuilder
        sqlbuild.Append("SELECT ")
        sqlbuild.Append(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.ProfileID))
        sqlbuild.Append(" FROM [")
        sqlbuild.Append(strSheet)
        sqlbuild.Append("$]")

        Dim dt_ProfileIDs As DataTable = New DataTable("ExcelProfileIDs")
        Dim cnn As OleDbConnection = New OleDbConnection
        Dim cmd As OleDbCommand = New OleDbCommand


        cnn.ConnectionString = ExcelConnectionString
        cmd.Connection = cnn
        cmd.CommandText = sqlbuild.ToString
        cnn.Open()
        Dim dr As OleDbDataReader = cmd.ExecuteReader(CommandBehavior.Default)

        Do While dr.Read
            If Not dr.IsDBNull(0) Then
                Dim profileID As Integer = Convert.ToInt32(dr.GetValue(0))
                If col_UsedProfileIDs.Contains(profileID) Then
                    cnn.Close()
                    Throw New Exception("ProfileID " + profileID.ToString() + " is assigned to more than one row in the Excel document. ProfileID must be unique.")
                Else
                    col_UsedProfileIDs.Add(profileID)
                End If
            End If
        Loop
        cnn.Close()

        ' Database IDs are checked and merged only when data is not being overwritten. The
        ' returned list becomes the set that GetNextProfileID skips.
        If Not mbol_OverwriteExistingData Then
            Dim objProfileManager As WC_ProfileManager = New WC_ProfileManager
            For Each profileID As Integer In objProfileManager.GetAllProfileIDs()
                If col_UsedProfileIDs.Contains(profileID) Then
                    Throw New Exception("ProfileID " + profileID.ToString() + " already exists in the BelbeNix Connect database.")
                Else
                    col_UsedProfileIDs.Add(profileID)
                End If
            Next
        End If
        Return col_UsedProfileIDs
    End Function

    ''' <summary>
    ''' The match ignores case, so "q" gives "Every 3 Months". Any other code throws. AddBillings
    ''' and RunConversion do not catch it, so the run stops before anything is written.
    ''' </summary>
    Private Function GetBillingFrequencyText(paidFrequency As String) As String
        Select Case paidFrequency.ToUpper()
            Case "A"
                Return const_CycleAnnually
            Case "S"
                Return const_CycleSemiAnnually
            Case "Q"
                Return const_CycleQuarterly
            Case "M"
                Return const_CycleMonthly
            Case Else
                Throw New InvalidCastException("Excel Import Tool: Cannot convert " + paidFrequency.ToString() + " to a valid Billing cycle.")
        End Select
    End Function

    ''' <summary>
    ''' The unit price is treated as the yearly amount and divided by the number of cycles per year,
    ''' then rounded to two decimals. For example, 100 with "M" gives 8.333, which becomes 8.33, and
    ''' 250 with "S" gives 125. Unknown codes throw like GetBillingFrequencyText. Neither ByRef
    ''' argument is modified.
    ''' </summary>
    Private Function GetAmountPerCycle(ByRef paidFrequency As String, ByRef unitPrice As Double) As Double
        Dim retval As Double = 0.0
        Select Case paidFrequency.ToUpper()
            Case "A"
                retval = unitPrice
            Case "S"
                retval = unitPrice / 2
            Case "Q"
                retval = unitPrice / 4
            Case "M"
                retval = unitPrice / 12
            Case Else
                Throw New InvalidCastException("Excel Import Tool: Cannot convert " + paidFrequency.ToString() + " as PaidFrequency at unit price: " + unitPrice.ToString() + " to a valid billing amount per cycle.")
        End Select

        Return Math.Round(retval, 2)
    End Function

    ''' <summary>
    ''' Reads every mapped column of the sheet into one DataTable in a single Fill. In
    ''' ProvidedInExcelFile_TestMode, only the rows whose ProfileID is in TestProfileIDs are read,
    ''' and the inherited TestMode flag further limits the result to five rows.
    ''' </summary>
    Private Function GetExcelData() As DataTable

        Dim dt As DataTable = New DataTable("ExcelData")

        Dim cnn As OleDbConnection = New OleDbConnection
        Dim da As OleDbDataAdapter = New OleDbDataAdapter
        Dim cmd As OleDbCommand = New OleDbCommand

        If ProfileIDHandling = ProfileIDHandlingEnum.ProvidedInExcelFile_TestMode Then
            Dim testProfileIdList As List(Of Integer) = WC_ListHelper.ConvertCommaSeperatedStringToListOfInteger(TestProfileIDs, False)
            cmd.CommandText = GetSelectStatement(mstr_SheetName, testProfileIdList)

        Else
            cmd.CommandText = GetSelectStatement(mstr_SheetName)
        End If

        cnn.ConnectionString = ExcelConnectionString
        cmd.Connection = cnn
        da.SelectCommand = cmd
        cnn.Open()
        da.Fill(dt)
        cnn.Close()

        Return dt

    End Function

    ''' <summary>
    ''' Builds the SELECT from the map's column names, each wrapped in brackets. For example,
    ''' columns A and B with IDs 12 and 40 give "Select [A], [B] FROM [Profile$] Where ProfileID in
    ''' (12, 40)", and TestMode inserts "Top 5 " after Select. Passing Nothing omits the filter. The
    ''' filter names the column ProfileID directly.
    ''' </summary>
    Private Function GetSelectStatement(strSheet As String, profileIDs As List(Of Integer)) As String
        Dim sqlbuild As StringBuilder = New StringBuilder
        sqlbuild.Append("Select ")
        If TestMode Then
            sqlbuild.Append("Top 5 ")
        End If

        Dim i As Integer = 0
        For Each columnName As String In mobj_MapManager.GetColumnNames()
            If i > 0 Then sqlbuild.Append(", ")
            sqlbuild.Append("[")
            sqlbuild.Append(columnName)
            sqlbuild.Append("]")
            i += 1
        Next
        sqlbuild.Append(" FROM [")
        sqlbuild.Append(strSheet)
        sqlbuild.Append("$]")
        If profileIDs IsNot Nothing Then
            sqlbuild.Append(" Where ProfileID in (")
            i = 0
            For Each profileID As Integer In profileIDs
                If i > 0 Then
                    sqlbuild.Append(", ")
                End If
                sqlbuild.Append(profileID.ToString())
                i += 1
            Next
            sqlbuild.Append(")")
        End If
        Return sqlbuild.ToString()
    End Function

    ''' <summary>
    ''' Unfiltered form, used for normal runs.
    ''' </summary>
    Private Function GetSelectStatement(strSheet As String) As String
        Return GetSelectStatement(strSheet, Nothing)
    End Function
    ''' <summary>
    ''' The first call seeds the counter from the destination's highest listing category ID plus
    ''' one, and later calls add one. For example, a stored maximum of 40 gives 41, then 42. The
    ''' counter is never reset, so later runs on the same instance keep counting from where the last
    ''' one stopped.
    ''' </summary>
    Private Function GetNextListingCategoryID() As Integer
        If mint_CategoryID = 0 Then
            Dim objListingCategoryManager As WC_ListingCategoryManager = New WC_ListingCategoryManager
            mint_CategoryID = objListingCategoryManager.GetListingCategoriesMaxID("") + 1
        Else
            mint_CategoryID = mint_CategoryID + 1
        End If

        Return mint_CategoryID
    End Function

    ''' <summary>
    ''' Trace with StartingProfileID 2500 and an empty used list: the first call returns 2500 and
    ''' records it; the second call finds 2500 used and returns 2501. In the sheet-ID modes,
    ''' AddProfiles sets the counter to the row's ID, for example 7; because 7 is in the used list,
    ''' the next contact gets 8 unless 8 is also taken. The first-call branch does not consult the
    ''' used list.
    ''' </summary>
    Private Function GetNextProfileID() As Integer

        If mbol_FirstGetNextProfileID Then
            mint_ProfileID = mint_StartingProfileID
            mbol_FirstGetNextProfileID = False
        Else
            While mobj_UsedProfileIDs.Contains(mint_ProfileID)
                mint_ProfileID = mint_ProfileID + 1
            End While
        End If

        mobj_UsedProfileIDs.Add(mint_ProfileID)

        Return mint_ProfileID

    End Function

    ''' <summary>
    ''' An empty path and a path with no file behind it both give NoFileSelected, so the UI cannot
    ''' tell the two apart.
    ''' </summary>
    Private Sub VerifyExcelFileExists()
        If mstr_ExcelFilePath.Length > 0 Then
            If System.IO.File.Exists(mstr_ExcelFilePath) Then
                mobj_ExcelFileStatus = ExcelFileStatusEnum.ExcelFileFound
            Else
                mobj_ExcelFileStatus = ExcelFileStatusEnum.NoFileSelected
            End If
        Else
            mobj_ExcelFileStatus = ExcelFileStatusEnum.NoFileSelected
        End If
    End Sub

    ''' <summary>
    ''' Uses the ACE OLE DB 12.0 provider for Excel. HDR=YES makes the first row supply column
    ''' names, and IMEX=1 reads mixed-type columns as text. ValidateExcelFile swaps the literal
    ''' "HDR=YES" for "HDR=NO", so that substring must stay exactly as written.
    ''' </summary>
    Private ReadOnly Property ExcelConnectionString
        Get
            Dim int_ReturnValue As String
            int_ReturnValue = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + mstr_ExcelFilePath + ";"
            int_ReturnValue = int_ReturnValue + "Extended Properties=""Excel 12.0;IMEX=1;HDR=YES"""
            Return int_ReturnValue
        End Get
    End Property

    ''' <summary>
    ''' Registers eight settings with their defaults, in the order added below. The handling
    ''' picklist stores WC_NameValue entries, and ApplySettings matches their second argument
    ''' against fixed strings, so the two must agree. The server default is "\\" followed by this
    ''' machine's name.
    ''' </summary>
    Public Overridable Sub InitializeSettings() Implements IWC_Conversion.InitializeSettings

        AddMessage("Initializing Settings " & DisplayName)

        Dim cvs As WC_ConversionSetting
        cvs = CreateConversionSettingFromEnum(ConversionSettingEnum.New_Profiles_Starting_ProfileID)
        cvs.Description = "Please enter the starting ProfielID for any new profiles that are created that do not already have a memberid in the source data."
        cvs.DataType = GetType(Integer)
        cvs.Value = 2500


        Dim cvs_DestinationServer As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_ServerName)
        cvs_DestinationServer.Description = "Please enter the server name where your destination SQL Server database resides."
        cvs_DestinationServer.DataType = GetType(String)
        cvs_DestinationServer.Value = "\\" + My.Computer.Name


        Dim cvs_DestinationCatalog As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Catalog_Name)
        cvs_DestinationCatalog.Description = "Please enter the catalog name of your destination SQL Server database."
        cvs_DestinationCatalog.DataType = GetType(String)
        cvs_DestinationCatalog.Value = "SampleMemberCatalog"

        Dim cvs_DestinationUsername As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Username)
        cvs_DestinationUsername.Description = "Please enter your SQL Server destination database username."
        cvs_DestinationUsername.DataType = GetType(String)
        cvs_DestinationUsername.Value = ""

        Dim cvs_DestinationPassword As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Password)
        cvs_DestinationPassword.Description = "Please enter your SQL Server destination database password."
        cvs_DestinationPassword.DataType = GetType(String)
        cvs_DestinationPassword.Value = ""

        Dim cvs_SourceDataFile As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Source_Data_File)
        cvs_SourceDataFile.Description = "Please enter the file path to the source data file."
        cvs_SourceDataFile.DataType = GetType(String)
        cvs_SourceDataFile.ValueIsFileLookUp = True
        cvs_SourceDataFile.ValueIsEditable = False
        cvs_SourceDataFile.Value = ""

        Dim cvs_OverwriteExisting As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.Overwrite_Existing_Data)
        cvs_OverwriteExisting.Description = "Select TRUE if you want to overwrite the existing tables with data from Excel"
        cvs_OverwriteExisting.DataType = GetType(Boolean)
        cvs_OverwriteExisting.Value = False

        Dim cvs_ProIdHandling As WC_ConversionSetting = CreateConversionSettingFromEnum(ConversionSettingEnum.ProfileID_Handling)
        cvs_ProIdHandling.Description = "Select how you would like ProfileIDs to be handled"
        cvs_ProIdHandling.ValuesPicklist.Add(New WelviNo.WC_NameValue("Automatically Generate", "AutoGenerate"))
        cvs_ProIdHandling.ValuesPicklist.Add(New WelviNo.WC_NameValue("Provided in Excel File", "ProvidedInExcelFile"))
        cvs_ProIdHandling.ValuesPicklist.Add(New WelviNo.WC_NameValue("Starting ProfileID Specified", "AutoGenerate_CustomID"))
        cvs_ProIdHandling.Value = cvs_ProIdHandling.ValuesPicklist.Item(0)

        ConversionSettings.Add(cvs_OverwriteExisting)
        ConversionSettings.Add(cvs_SourceDataFile)
        ConversionSettings.Add(cvs_ProIdHandling)
        ConversionSettings.Add(cvs)
        ConversionSettings.Add(cvs_DestinationServer)
        ConversionSettings.Add(cvs_DestinationCatalog)
        ConversionSettings.Add(cvs_DestinationUsername)
        ConversionSettings.Add(cvs_DestinationPassword)


    End Sub

    ''' <summary>
    ''' Left empty. The destination connection string is set in InitializeConversion, and the
    ''' workbook's is built on demand by ExcelConnectionString.
    ''' </summary>
    Public Overridable Sub InitializeConnectionStrings() Implements IWC_Conversion.InitializeConnectionStrings

    End Sub

    ''' <summary>
    ''' Left empty; this conversion registers no dynamic settings.
    ''' </summary>
    Public Overridable Sub InitializeDynamicSettings() Implements IWC_Conversion.InitializeDynamicSettings

    End Sub

    ''' <summary>
    ''' Must run before RunConversion, because PopulateTargetDatabase uses the gateway created here.
    ''' Outside the smart client, the connection string is concatenated from four settings; server
    ''' S, catalog C, user U and password P give "Data Source=S;Initial Catalog=C;User
    ''' ID=U;Password=P". The file path is trimmed, and CInt throws if the starting ID is not
    ''' numeric.
    ''' </summary>
    Public Overridable Sub InitializeConversion() Implements IWC_Conversion.InitializeConversion
        Try
            AddMessage("Intializing Conversion " + Name)
            If Not RunningInSmartClient Then
                DestinationConnectionString = "Data Source=" + GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_ServerName).Value.ToString() + ";Initial Catalog=" + GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Catalog_Name).Value.ToString() + ";User ID=" + GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Username).Value.ToString() + ";Password=" + GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Password).Value.ToString()
                mstr_ExcelFilePath = GetConversionSettingFromEnum(ConversionSettingEnum.Source_Data_File).Value.ToString().Trim()
                mint_StartingProfileID = CInt(GetConversionSettingFromEnum(ConversionSettingEnum.New_Profiles_Starting_ProfileID).Value)
            Else
                DestinationConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
            End If

            ConversionGateway = New Belbenix_Conversion(DestinationConnectionString)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Applies settings and revalidates first, so a path or handling mode set from settings is
    ''' checked before any data is staged. An invalid file only produces a status message.
    ''' </summary>
    Public Overridable Sub RunConversion() Implements IWC_Conversion.RunConversion

        ApplySettings()
        ValidateExcelFile()

        If Status_ExcelFile = ExcelFileStatusEnum.OK Then
            AddStatusMessage("Beginning conversion")
            ' Used IDs are loaded before any row is processed, so that contact IDs generated later
            ' skip every organization ID in the sheet, including rows not reached yet.
            If ProfileIDHandling = ProfileIDHandlingEnum.ProvidedInExcelFile Or ProfileIDHandling = ProfileIDHandlingEnum.ProvidedInExcelFile_TestMode Then
                AddStatusMessage("Getting assigned profile id's")
                mobj_UsedProfileIDs = GetAssignedProfileIDs(mstr_SheetName)
            End If

            AddStatusMessage("Getting data from Excel")
            Dim dt_ExcelData As DataTable = New DataTable
            dt_ExcelData = GetExcelData()
            ' Row count after any test-mode filtering; it drives the progress messages.
            mlng_TotalRecords = dt_ExcelData.Rows.Count
            OnPropertyChanged("TotalRecords")
            AddStatusMessage("Preparing to import " + mlng_TotalRecords.ToString() + " rows")
            Dim objRevenueManager As WC_RevenueItemManager = New WC_RevenueItemManager

            mlng_CurrentRecord = 0

            ' Per-row order matters. AddProfiles sets mint_MasterProfileID for the later steps,
            ' and AddDuesTypes creates the dues revenue item before AddBillings looks it up by
            ' name.
            For Each row As DataRow In dt_ExcelData.Rows
                mlng_CurrentRecord = mlng_CurrentRecord + 1
                AddProfiles(row, objRevenueManager)
                AddDuesTypes(row, objRevenueManager)
                AddOpenInvoices(row, objRevenueManager)
                AddBillings(row, objRevenueManager)
            Next

            ' Runs only after every row is staged, so an exception on any row leaves the
            ' destination tables unwritten. Revenue items saved by AddRevenueItem before the
            ' exception remain saved.
            PopulateTargetDatabase()
        Else
            AddStatusMessage("The Excel file is invalid.")
        End If

    End Sub

    ''' <summary>
    ''' Opens Excel through late-bound COM and builds a workbook with one sheet per table hint of
    ''' the map, each with the mapped column names in row 1. The workbook is then left open and
    ''' visible for the user to save.
    ''' </summary>
    Public Sub CreateExcelTemplate()

        Dim objExcelApp As Object = New Object
        Dim objExcelWorkbook As Object = New Object
        Dim objExcelWorksheet As Object = New Object

        Dim obj_dummy As Object = New Object

        objExcelApp = CreateObject("Excel.Application")
        objExcelWorkbook = objExcelApp.Workbooks.Add()
        Dim sheets As List(Of String) = New List(Of String)
        For Each Sheet As Object In objExcelWorkbook.Worksheets
            sheets.Add(Convert.ToString(Sheet.Name))
        Next

        ' Keeps only the default sheet named "Sheet1" and deletes the rest, so the loop below
        ' starts from a single sheet that it renames.
        sheets.Remove("Sheet1")

        For Each strSheet As String In sheets
            objExcelWorkbook.Worksheets(strSheet).Delete()
        Next

        objExcelWorksheet = objExcelWorkbook.Worksheets("Sheet1")

        Dim i As Integer = 1

        Dim sheetNames As List(Of String) = New List(Of String)
        sheetNames = mobj_MapManager.GetTableHints()

        ' Each table hint names a sheet, and the columns returned for that hint become its
        ' headers.
        For Each sheet As String In sheetNames

            objExcelWorksheet.Name = sheet
            Dim columnNames As List(Of String) = New List(Of String)
            columnNames = mobj_MapManager.GetColumnsByTableHint(sheet)

            Dim j As Integer = 1
            For Each columnName As String In columnNames
                ' Formats each header cell as text ("@") before writing, so header names that look
                ' like numbers or dates are stored as typed. IndexToString(1, j) supplies the
                ' Range for the j-th header cell.
                objExcelWorksheet.Range(WC_ExcelUtilities.IndexToString(1, j)).NumberFormat = "@"
                objExcelWorksheet.Range(WC_ExcelUtilities.IndexToString(1, j)).Value = columnName
                j = j + 1
            Next
            Dim endColumn As String = WC_ExcelUtilities.IndexToString(1, columnNames.Count)
            With objExcelWorksheet.Range("A1", endColumn)
                .EntireColumn.AutoFit()
                .EntireRow.AutoFit()
            End With
            i = i + 1
            ' A fresh worksheet becomes the next target only while i stays below the number of
            ' table hints.
            If i < sheetNames.Count Then
                objExcelWorksheet = objExcelWorkbook.Worksheets.Add()
            End If
        Next

        ' Hands the visible instance to the user, then drops this code's references and releases
        ' the COM reference to the application.
        objExcelApp.Visible = True
        objExcelApp.UserControl = True

        objExcelWorksheet = Nothing
        objExcelWorkbook = Nothing
        If Not IsNothing(objExcelApp) Then
            Marshal.ReleaseComObject(objExcelApp)
        End If
        objExcelApp = Nothing
    End Sub

    ''' <summary>
    ''' Compares the header row of the sheet with the mapped column names and records each missing
    ''' one. It then sets the status and raises the notifications for bound views. It is called by
    ''' RunConversion and by the ExcelFilePath setter.
    ''' </summary>
    Public Sub ValidateExcelFile()
        AddStatusMessage("Validating Excel File")
        mobj_MissingColumns.Clear()
        mcol_PreValidationMessages.Clear()
        VerifyExcelFileExists()
        If mobj_ExcelFileStatus = ExcelFileStatusEnum.ExcelFileFound Then
            Dim cnn As OleDbConnection = New OleDbConnection
            Dim cmd As OleDbCommand = New OleDbCommand

            Dim excelColumns As List(Of String) = New List(Of String)

            Try
                Dim strConnection As String = ExcelConnectionString
                ' HDR=NO makes the provider return the header row as ordinary data, so its cell
                ' values can be read as the column names.
                strConnection = strConnection.Replace("HDR=YES", "HDR=NO")
                cnn.ConnectionString = strConnection

                cmd = cnn.CreateCommand()
                ' With HDR=NO, "top 1" returns just the header row.
                cmd.CommandText = "select top 1 * from [" + mstr_SheetName + "$]"
                cnn.Open()

                Dim r As OleDbDataReader = cmd.ExecuteReader()
                Do While r.Read()
                    For i As Integer = 0 To r.FieldCount - 1
                        ' Blank header cells are skipped. The comparison below uses List.Contains,
                        ' so a name must match exactly, including case and spacing.
                        If Not r.IsDBNull(i) Then
                            excelColumns.Add(r.GetValue(i).ToString())
                        End If
                    Next
                Loop

                For Each col As String In mobj_MapManager.GetColumnNames()
                    If Not excelColumns.Contains(col) Then
                        mobj_MissingColumns.Add(col)
                    End If
                Next

                If mobj_MissingColumns.Count > 0 Then
                    mobj_ExcelFileStatus = ExcelFileStatusEnum.InvalidExcelFile
                End If

                For Each missingColumnName As String In mobj_MissingColumns
                    Dim message As WC_ExcelValidationMessage = New WC_ExcelValidationMessage(missingColumnName + " column not found in Excel file.")
                    mcol_PreValidationMessages.Add(message)
                Next
                mbol_ValidationRun = True

            Catch ex As Exception
                ' Recognises the provider's message for a missing sheet and adds a specific
                ' message. Any other failure marks the file invalid without adding a message.
                If ex.Message.Contains("'" + mstr_SheetName + "$' is not a valid name.") Then
                    Dim message As WC_ExcelValidationMessage = New WC_ExcelValidationMessage("The sheet '" + mstr_SheetName + "' could not be found in the provided Excel document")
                    mcol_PreValidationMessages.Add(message)
                End If
                mobj_ExcelFileStatus = ExcelFileStatusEnum.InvalidExcelFile
            Finally
                If Not cnn.State = ConnectionState.Closed Then
                    cnn.Close()
                End If

                ' Only a file that passed the existence check and had no missing column or
                ' exception reaches OK.
                If mobj_ExcelFileStatus = ExcelFileStatusEnum.ExcelFileFound Then
                    mobj_ExcelFileStatus = ExcelFileStatusEnum.OK
                End If
            End Try
        End If

        ' Raised on every path, including a missing file, so the path, status and messages refresh
        ' together.
        PropertyChangedExcelFile()
    End Sub

    ''' <summary>
    ''' Outside the smart client, reads the overwrite flag and the handling mode from the settings.
    ''' The handling setting's value must be a WC_NameValue whose Value string matches a case below;
    ''' any other string falls back to AutoGenerate.
    ''' </summary>
    Public Overridable Sub ApplySettings()
        If Not mbol_RunningInSmartClient Then
            mbol_OverwriteExistingData = CBool(Me.GetConversionSettingFromEnum(ConversionSettingEnum.Overwrite_Existing_Data).Value)

            Dim nvpValue As WC_NameValue = New WC_NameValue
            nvpValue = Me.GetConversionSettingFromEnum(ConversionSettingEnum.ProfileID_Handling).Value

            Select Case nvpValue.Value
                Case "AutoGenerate"
                    mobj_Setting_ProfileIDHandling = ProfileIDHandlingEnum.AutoGenerate
                Case "AutoGenerate_CustomID"
                    mobj_Setting_ProfileIDHandling = ProfileIDHandlingEnum.AutoGenerate_CustomID
                Case "ProvidedInExcelFile"
                    mobj_Setting_ProfileIDHandling = ProfileIDHandlingEnum.ProvidedInExcelFile
                Case "ProvidedInExcelFile_TestMode"
                    mobj_Setting_ProfileIDHandling = ProfileIDHandlingEnum.ProvidedInExcelFile_TestMode
                Case Else
                    mobj_Setting_ProfileIDHandling = ProfileIDHandlingEnum.AutoGenerate
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Loads the active revenue items once, when the cache is empty. It then adds a dues revenue
    ''' item named after the row's dues type unless an active dues item with that exact trimmed name
    ''' exists. AddRevenueItem matches on name only, so an existing non-dues item with the same name
    ''' is reused rather than duplicated.
    ''' </summary>
    Private Function AddDuesTypes(ByRef row As DataRow, ByRef objRevenueItemManager As WC_RevenueItemManager)
        If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.DuesType)) Then
            If mobj_activeRevenueItems.Count = 0 Then
                mobj_activeRevenueItems = objRevenueItemManager.GetActiveRevenueItems(False)
            End If
            Dim duesTypeName As String = row(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.DuesType)).ToString().Trim()
            If (From obj As WC_RevenueItem In mobj_activeRevenueItems Where obj.DuesType And obj.ItemName = duesTypeName Select obj).Count() = 0 Then
                AddRevenueItem(objRevenueItemManager, duesTypeName, duesTypeName, True)
            End If
        End If
    End Function

    ''' <summary>
    ''' Returns the item number for the trimmed name, creating the item when the cache has no item
    ''' by that name. A new item is saved immediately rather than staged, then read back from the
    ''' active list to get the number the store assigned. It is appended to the cache so later rows
    ''' find it.
    ''' </summary>
    Private Function AddRevenueItem(ByRef objRevenueItemManager As WC_RevenueItemManager,
                                    revenueItemDescription As String, revenueItemName As String,
                                    Optional duesType As Boolean = False) As Integer
        Dim revenueItemID As Integer = 0

        Dim name As String = revenueItemName
        Dim description As String = revenueItemDescription
        name = name.Trim()
        description = description.Trim()

        If mobj_activeRevenueItems.Count = 0 Then
            mobj_activeRevenueItems = objRevenueItemManager.GetActiveRevenueItems(False)
        End If
        If (From obj As WC_RevenueItem In mobj_activeRevenueItems Where obj.ItemName = name Select obj).Count() <= 0 Then
            Dim objRevenueItem As WC_RevenueItem = New WC_RevenueItem
            objRevenueItem.ItemName = name
            objRevenueItem.Descr = description
            objRevenueItem.NormalBalance = "Credit"
            objRevenueItem.DuesType = duesType
            objRevenueItemManager.Save(New List(Of WC_RevenueItem)({objRevenueItem}))

            objRevenueItem = (From obj As WC_RevenueItem In objRevenueItemManager.GetActiveRevenueItems(False) Where obj.ItemName = name Select obj).FirstOrDefault()
            revenueItemID = objRevenueItem.ItemNum
            mobj_activeRevenueItems.Add(objRevenueItem)
        Else
            revenueItemID = (From obj As WC_RevenueItem In mobj_activeRevenueItems Where obj.ItemName = name Select obj).FirstOrDefault().ItemNum
        End If
        Return revenueItemID
    End Function

    ''' <summary>
    ''' Stages one organization profile for the row, together with its billing address, phones,
    ''' notes, member rows, up to four related contact profiles with their relation pairs, and a
    ''' listing. It sets mint_MasterProfileID, which the later per-row steps attach their rows to.
    ''' </summary>
    Private Function AddProfiles(ByRef row As DataRow, ByRef objRevenueItemManager As WC_RevenueItemManager) As Integer

        AddMessage("Importing Excel Row " + mlng_CurrentRecord.ToString() + " of " + mlng_TotalRecords.ToString(), ProgressPercent)
        OnPropertyChanged("CurrentRecord")

        Dim Profile As dsProfile.ProfileRow = mobj_DestTable_Profile.NewProfileRow()
        Dim ProfileWorkPhone As dsProfilePhone.ProfilePhoneRow = Nothing
        Dim ProfileHomePhone As dsProfilePhone.ProfilePhoneRow = Nothing
        Dim ProfileNotes As dsProfileNotes.ProfileNotesRow = Nothing
        Dim Member As dsMember.MemberRow = Nothing
        Dim MemberActivity As dsMemberActivity.MemberActivityRow = Nothing

        ' In the sheet-ID modes, a row without an ID throws and ends the whole run.
        If mobj_Setting_ProfileIDHandling = ProfileIDHandlingEnum.ProvidedInExcelFile Or mobj_Setting_ProfileIDHandling = ProfileIDHandlingEnum.ProvidedInExcelFile_TestMode Then
            If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.ProfileID)) Then
                Profile.ProfileId = CInt(row(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.ProfileID)))
                mint_MasterProfileID = Profile.ProfileId
                mint_ProfileID = Profile.ProfileId
                ' The generator is moved to the sheet's ID and its first-call reset is turned off,
                ' so contact IDs for this row are searched upward from the organization's ID.
                mbol_FirstGetNextProfileID = False
            Else
                AddMessage("No profile ID provided in the Excel document.")
                Throw New Exception("No profile ID provided in the Excel document.")
            End If
        Else
            ' Auto modes take the next free generated ID, and CurrentProfileID then reads back
            ' that same value.
            mint_MasterProfileID = GetNextProfileID()
            Profile.ProfileId = CurrentProfileID
        End If

        ' Every sheet row is stored as an organization; people appear only as the contact profiles
        ' below.
        Profile.OrgInd = True

        If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.Company)) Then
            Profile.OrgName = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.Company))
        End If

        ' Values are upper-cased first, so "1", "t", "y", "true" and "yes" in any case mean True,
        ' and anything else means False. A blank cell leaves the column at its default. The same
        ' rule is used for Prospect and Inactive.
        If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.Member)) Then
            Dim strMember As String = row(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.Member)).ToString.ToUpper
            If strMember = "1" OrElse strMember = "T" OrElse strMember = "Y" OrElse strMember = "TRUE" OrElse strMember = "YES" Then
                Profile.Member = True
            Else
                Profile.Member = False
            End If
        End If

        If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.Prospect)) Then
            Dim strProspect As String = row(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.Prospect)).ToString.ToUpper
            If strProspect = "1" OrElse strProspect = "T" OrElse strProspect = "Y" OrElse strProspect = "TRUE" OrElse strProspect = "YES" Then
                Profile.Prospect = True
            Else
                Profile.Prospect = False
            End If
        End If

        If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.Address1)) Then
            Profile.Address1 = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.Address1))
        End If

        If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.Address2)) Then
            Profile.Address2 = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.Address2))
        End If

        If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.City)) Then
            Profile.City = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.City))
        End If


        If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.State)) Then
            Profile.State = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.State))
        End If


        If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.Zip)) Then
            Profile.Zip = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.Zip))
        End If
        If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.Country)) Then
            Profile.Country = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.Country))
        End If

        ' The billing address row is staged for every row, even when all billing columns are
        ' blank. AddressType "Billing" and AddressTypeID 4 are always written together.
        Dim ProfileAddress As dsProfileAddress.ProfileAddressRow = mobj_DestTable_ProfileAddress.NewProfileAddressRow()
        ProfileAddress.AddressType = "Billing"
        ProfileAddress.AddressTypeID = 4
        ProfileAddress.ProfileID = mint_MasterProfileID
        If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.BillingAddress1)) Then
            ProfileAddress.Address1 = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.BillingAddress1))
        End If

        If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.BillingAddress2)) Then
            ProfileAddress.Address2 = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.BillingAddress2))
        End If

        If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.BillingCity)) Then
            ProfileAddress.City = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.BillingCity))
        End If


        If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.BillingState)) Then
            ProfileAddress.State = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.BillingState))
        End If


        If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.BillingZip)) Then
            ProfileAddress.Zip = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.BillingZip))
        End If
        If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.BillingCountry)) Then
            ProfileAddress.Country = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.BillingCountry))
        End If

        ' Phone rows store the text normalised by WC_PhoneUtilities. The profile's own WorkPhone,
        ' HomePhone and Fax fields below take the raw cell values. Work and home phone rows are
        ' added at the end of the method; the fax row is added right away.
        If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.OrgPhone)) Then
            ProfileWorkPhone = mobj_DestTable_ProfilePhone.NewProfilePhoneRow
            ProfileWorkPhone.ProfileID = mint_MasterProfileID
            ProfileWorkPhone.PhoneType = "Work"
            ProfileWorkPhone.Descr = "Work Phone Number"
            ProfileWorkPhone.Phone = BelreNo.WC_PhoneUtilities.GetProperPhoneFromString(row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.OrgPhone)))
        End If


        If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.HomePhone)) Then
            ProfileHomePhone = mobj_DestTable_ProfilePhone.NewProfilePhoneRow
            ProfileHomePhone.ProfileID = mint_MasterProfileID
            ProfileHomePhone.PhoneType = "Home"
            ProfileHomePhone.Descr = "Home Phone Number"
            ProfileHomePhone.Phone = BelreNo.WC_PhoneUtilities.GetProperPhoneFromString(row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.HomePhone)))
        End If

        If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.Fax)) Then
            Dim ProfileFaxPhone As dsProfilePhone.ProfilePhoneRow = mobj_DestTable_ProfilePhone.NewProfilePhoneRow
            ProfileFaxPhone.ProfileID = mint_MasterProfileID
            ProfileFaxPhone.PhoneType = "Fax"
            ProfileFaxPhone.Phone = BelreNo.WC_PhoneUtilities.GetProperPhoneFromString(row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.Fax)))
            mobj_DestTable_ProfilePhone.Rows.Add(ProfileFaxPhone)
        End If

        If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.OrgPhone)) Then
            Profile.WorkPhone = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.OrgPhone))
        End If

        If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.HomePhone)) Then
            Profile.HomePhone = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.HomePhone))
        End If

        If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.Fax)) Then
            Profile.Fax = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.Fax))
        End If

        If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.Email)) Then
            Profile.Email = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.Email))
        End If

        If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.Website)) Then
            Profile.Website = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.Website))
        End If

        If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.Inactive)) Then
            Dim inactive As String = row(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.Inactive)).ToString.ToUpper
            If inactive = "1" OrElse inactive = "T" OrElse inactive = "Y" OrElse inactive = "TRUE" OrElse inactive = "YES" Then
                Profile.Inactive = True
            Else
                Profile.Inactive = False
            End If
        End If

        If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.EmployeesFT)) Then
            Profile.EmployeesFT = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.EmployeesFT))
        End If

        If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.EmployeesPT)) Then
            Profile.EmployeesPT = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.EmployeesPT))
        End If

        ' A note row is staged only when the Notes cell has a value.
        If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.Notes)) Then
            ProfileNotes = mobj_DestTable_ProfileNotes.NewProfileNotesRow
            ProfileNotes.ProfileID = mint_MasterProfileID
            ProfileNotes.Notes = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.Notes))
        End If

        ' Member and activity rows are created whenever MemberSince has a value, but they are
        ' filled in and added only when the Member flag was parsed as True.
        If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.MemberSince)) Then
            Member = mobj_DestTable_Member.NewMemberRow
            MemberActivity = mobj_DestTable_MemberActivity.NewMemberActivityRow

            If Profile.Member Then

                Member.ProfileID = mint_MasterProfileID
                Member.MemberSince = row(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.MemberSince))

                MemberActivity.ProfileID = mint_MasterProfileID
                MemberActivity.MemberSince = row(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.MemberSince))
            End If

        End If

        ' The contact's ID is drawn before the validity check, so a rejected contact still uses up
        ' an ID. The last-name column decides whether a contact is attempted at all.
        If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.PointofContactLastName)) Then
            Dim profileContact As dsProfile.ProfileRow = mobj_DestTable_Profile.NewProfileRow
            profileContact.OrgInd = False
            profileContact.ProfileId = GetNextProfileID()

            If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.PointofContactFirstName)) Then
                profileContact.FirstName = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.PointofContactFirstName))
            End If

            If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.PointofContactLastName)) Then
                profileContact.LastName = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.PointofContactLastName))
            End If

            If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.PointofContactEmail)) Then
                profileContact.Email = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.PointofContactEmail))
            End If

            If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.PointofContactWorkPhone)) Then
                profileContact.WorkPhone = BelreNo.WC_PhoneUtilities.GetProperPhoneFromString(row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.PointofContactWorkPhone)))
            End If

            If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.PointofContactTitle)) Then
                profileContact.Title = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.PointofContactTitle))
            End If

            ' The relation is stored as a pair. Organization-to-contact uses type 1 with inverse 2
            ' and the Employer label; contact-to-organization uses type 2 with inverse 1 and the
            ' Employee label. The contact's title is copied onto the first row.
            Dim profileRelationshipOrgToPointofContact As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
            profileRelationshipOrgToPointofContact.ProfileID = mint_MasterProfileID
            profileRelationshipOrgToPointofContact.RelProfileID = profileContact.ProfileId
            profileRelationshipOrgToPointofContact.RelationTypeID = 1
            profileRelationshipOrgToPointofContact.RelationType = mconst_EmployerRelationType
            profileRelationshipOrgToPointofContact.InvRelationTypeID = 2
            profileRelationshipOrgToPointofContact.Title = profileContact.Title

            Dim profileRelationshipPointofContactToOrg As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
            profileRelationshipPointofContactToOrg.ProfileID = profileContact.ProfileId
            profileRelationshipPointofContactToOrg.RelProfileID = mint_MasterProfileID
            profileRelationshipPointofContactToOrg.RelationTypeID = 2
            profileRelationshipPointofContactToOrg.InvRelationTypeID = 1
            profileRelationshipPointofContactToOrg.RelationType = mconst_EmployeeRelationType
            ' Only the point of contact is marked as main contact and as receiving communication.
            profileRelationshipPointofContactToOrg.MainContact = True
            profileRelationshipPointofContactToOrg.ReceivesCommunication = True

            If IsValidProfile(profileContact) Then
                mobj_DestTable_Profile.Rows.Add(profileContact)
                mobj_DestTable_ProfileRelations.Rows.Add(profileRelationshipOrgToPointofContact)
                mobj_DestTable_ProfileRelations.Rows.Add(profileRelationshipPointofContactToOrg)
            End If
        End If

        'Extract Secondary Contact
        If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.SecondaryContactLastName)) Then
            ' Secondary contact: same pattern and relation pair as the point of contact, without
            ' the main-contact and communication flags.
            Dim profileContact As dsProfile.ProfileRow = mobj_DestTable_Profile.NewProfileRow()
            profileContact.OrgInd = False
            profileContact.ProfileId = GetNextProfileID()

            If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.SecondaryContactFirstName)) Then
                profileContact.FirstName = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.SecondaryContactFirstName))
            End If

            If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.SecondaryContactLastName)) Then
                profileContact.LastName = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.SecondaryContactLastName))
            End If

            If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.SecondaryContactEmail)) Then
                profileContact.Email = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.SecondaryContactEmail))
            End If

            If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.SecondaryContactWorkPhone)) Then
                profileContact.WorkPhone = BelreNo.WC_PhoneUtilities.GetProperPhoneFromString(row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.SecondaryContactWorkPhone)))
            End If

            If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.SecondaryContactTitle)) Then
                profileContact.Title = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.SecondaryContactTitle))
            End If

            Dim profileRelationshipOrgToPointofContact As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
            profileRelationshipOrgToPointofContact.ProfileID = mint_MasterProfileID
            profileRelationshipOrgToPointofContact.RelProfileID = profileContact.ProfileId
            profileRelationshipOrgToPointofContact.RelationTypeID = 1
            profileRelationshipOrgToPointofContact.InvRelationTypeID = 2
            profileRelationshipOrgToPointofContact.Title = profileContact.Title
            profileRelationshipOrgToPointofContact.RelationType = mconst_EmployerRelationType

            Dim profileRelationshipPointofContactToOrg As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
            profileRelationshipPointofContactToOrg.ProfileID = profileContact.ProfileId
            profileRelationshipPointofContactToOrg.RelProfileID = mint_MasterProfileID
            profileRelationshipPointofContactToOrg.RelationTypeID = 2
            profileRelationshipPointofContactToOrg.InvRelationTypeID = 1
            profileRelationshipPointofContactToOrg.RelationType = mconst_EmployeeRelationType
            If IsValidProfile(profileContact) Then
                mobj_DestTable_Profile.Rows.Add(profileContact)
                mobj_DestTable_ProfileRelations.Rows.Add(profileRelationshipOrgToPointofContact)
                mobj_DestTable_ProfileRelations.Rows.Add(profileRelationshipPointofContactToOrg)
            End If
        End If

        'Extract Billing Contact
        If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.BillingContactLastName)) Then
            ' Billing contact: same pattern as the secondary contact, drawn from the
            ' BillingContact columns.
            Dim profileContact As dsProfile.ProfileRow = mobj_DestTable_Profile.NewProfileRow()
            profileContact.OrgInd = False
            profileContact.ProfileId = GetNextProfileID()

            If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.BillingContactFirstName)) Then
                profileContact.FirstName = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.BillingContactFirstName))
            End If

            If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.BillingContactLastName)) Then
                profileContact.LastName = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.BillingContactLastName))
            End If

            If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.BillingContactEmail)) Then
                profileContact.Email = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.BillingContactEmail))
            End If

            If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.BillingContactWorkPhone)) Then
                profileContact.WorkPhone = BelreNo.WC_PhoneUtilities.GetProperPhoneFromString(row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.BillingContactWorkPhone)))
            End If


            If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.BillingContactTitle)) Then
                profileContact.Title = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.BillingContactTitle))
            End If

            Dim profileRelationshipOrgToPointofContact As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
            profileRelationshipOrgToPointofContact.ProfileID = mint_MasterProfileID
            profileRelationshipOrgToPointofContact.RelProfileID = profileContact.ProfileId
            profileRelationshipOrgToPointofContact.RelationTypeID = 1
            profileRelationshipOrgToPointofContact.InvRelationTypeID = 2
            profileRelationshipOrgToPointofContact.Title = profileContact.Title
            profileRelationshipOrgToPointofContact.RelationType = mconst_EmployerRelationType


            Dim profileRelationshipPointofContactToOrg As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
            profileRelationshipPointofContactToOrg.ProfileID = profileContact.ProfileId
            profileRelationshipPointofContactToOrg.RelProfileID = mint_MasterProfileID
            profileRelationshipPointofContactToOrg.RelationTypeID = 2
            profileRelationshipPointofContactToOrg.InvRelationTypeID = 1
            profileRelationshipPointofContactToOrg.RelationType = mconst_EmployeeRelationType
            If IsValidProfile(profileContact) Then
                mobj_DestTable_Profile.Rows.Add(profileContact)
                mobj_DestTable_ProfileRelations.Rows.Add(profileRelationshipOrgToPointofContact)
                mobj_DestTable_ProfileRelations.Rows.Add(profileRelationshipPointofContactToOrg)
            End If
        End If

        'Extract Referral
        If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.ReferralLastName)) Then
            ' Referral: staged like the other contacts and related to the organization with the
            ' same Employer and Employee pair.
            Dim profileContact As dsProfile.ProfileRow = mobj_DestTable_Profile.NewProfileRow()
            profileContact.OrgInd = False
            profileContact.ProfileId = GetNextProfileID()

            If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.ReferralFirstName)) Then
                profileContact.FirstName = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.ReferralFirstName))
            End If

            If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.ReferralLastName)) Then
                profileContact.LastName = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.ReferralLastName))
            End If

            If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.ReferralEmail)) Then
                profileContact.Email = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.ReferralEmail))
            End If

            If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.ReferralWorkPhone)) Then
                profileContact.WorkPhone = BelreNo.WC_PhoneUtilities.GetProperPhoneFromString(row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.ReferralWorkPhone)))
            End If

            If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.ReferralTitle)) Then
                profileContact.Title = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.ReferralTitle))
            End If

            Dim profileRelationshipOrgToPointofContact As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
            profileRelationshipOrgToPointofContact.ProfileID = mint_MasterProfileID
            profileRelationshipOrgToPointofContact.RelProfileID = profileContact.ProfileId
            profileRelationshipOrgToPointofContact.RelationTypeID = 1
            profileRelationshipOrgToPointofContact.InvRelationTypeID = 2
            profileRelationshipOrgToPointofContact.Title = profileContact.Title
            profileRelationshipOrgToPointofContact.RelationType = mconst_EmployerRelationType

            Dim profileRelationshipPointofContactToOrg As dsProfileRelations.ProfileRelationsRow = mobj_DestTable_ProfileRelations.NewProfileRelationsRow
            profileRelationshipPointofContactToOrg.ProfileID = profileContact.ProfileId
            profileRelationshipPointofContactToOrg.RelProfileID = mint_MasterProfileID
            profileRelationshipPointofContactToOrg.RelationTypeID = 2
            profileRelationshipPointofContactToOrg.InvRelationTypeID = 1
            profileRelationshipPointofContactToOrg.RelationType = mconst_EmployeeRelationType
            If IsValidProfile(profileContact) Then
                mobj_DestTable_Profile.Rows.Add(profileContact)
                mobj_DestTable_ProfileRelations.Rows.Add(profileRelationshipOrgToPointofContact)
                mobj_DestTable_ProfileRelations.Rows.Add(profileRelationshipPointofContactToOrg)
            End If
        End If

        ' The listing is attached to the organization's ID. A blank category cell or an empty
        ' string skips it.
        If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.ListingCategory)) Then
            Dim listingCategory As String = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.ListingCategory))
            Dim listingDescription As String = ""
            If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.ListingDescription)) Then
                listingDescription = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.ListingDescription))
            End If

            If listingCategory.Length > 0 Then
                CreateListing(listingCategory, Profile.ProfileId, listingDescription)
            End If
        End If

        If Not Profile Is Nothing Then
            ' The organization row is added after its contacts, so in the staged table the
            ' contacts come first.
            mobj_DestTable_Profile.Rows.Add(Profile)
        End If

        If Not ProfileAddress Is Nothing Then
            mobj_DestTable_ProfileAddress.Rows.Add(ProfileAddress)
        End If
        If Not ProfileNotes Is Nothing Then
            mobj_DestTable_ProfileNotes.Rows.Add(ProfileNotes)
        End If
        If Not ProfileHomePhone Is Nothing Then
            mobj_DestTable_ProfilePhone.Rows.Add(ProfileHomePhone)
        End If
        If Not ProfileWorkPhone Is Nothing Then
            mobj_DestTable_ProfilePhone.Rows.Add(ProfileWorkPhone)
        End If
        ' Member rows are added only for members, matching the condition under which they were
        ' filled in above.
        If Profile.Member Then
            If Not Member Is Nothing Then
                mobj_DestTable_Member.Rows.Add(Member)
            End If
            If Not MemberActivity Is Nothing Then
                mobj_DestTable_MemberActivity.Rows.Add(MemberActivity)
            End If
        End If
    End Function

    ''' <summary>
    ''' Trims each name and removes commas before checking that at least one of organization, first
    ''' or last name is left. For example, first name "," with an empty last and organization name
    ''' fails, and last name "Smith" passes.
    ''' </summary>
    Private Function IsValidProfile(ByRef profile As dsProfile.ProfileRow) As Boolean
        Dim retval As Boolean = False
        Dim organization As String = profile.OrgName.Trim().Replace(",", "")
        Dim firstName As String = profile.FirstName.Trim().Replace(",", "")
        Dim lastName As String = profile.LastName.Trim().Replace(",", "")
        If organization.Length > 0 Or firstName.Length > 0 Or lastName.Length > 0 Then
            retval = True
        End If

        Return retval
    End Function

    ''' <summary>
    ''' Stages one invoice and one line item whenever InvoiceAmount has a value, with quantity 1 and
    ''' the amount used as unit price and total. Both rows go to the current organization.
    ''' </summary>
    Private Function AddOpenInvoices(ByRef row As DataRow, ByRef objRevenueItemManager As WC_RevenueItemManager)
        If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.InvoiceAmount)) Then
            Dim invoice As dsInvoice.InvoiceRow = mobj_DestTable_Invoice.NewInvoiceRow()
            invoice.ProfileID = mint_MasterProfileID

            Dim invoiceLineItem As dsInvoiceLineItem.InvoiceLineItemRow = mobj_DestTable_InvoiceLineItem.NewInvoiceLineItemRow()
            invoiceLineItem.Quantity = 1

            ' Ship-to and bill-to addresses are copied only when an invoice number is present;
            ' without one, the invoice is still staged but has no addresses.
            If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.InvoiceNumber)) Then
                invoice.InvoiceNum = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.InvoiceNumber))
                invoiceLineItem.InvoiceNum = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.InvoiceNumber))

                If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.Address1)) Then
                    invoice.ShipToAddress1 = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.Address1))
                End If

                If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.Address2)) Then
                    invoice.ShipToAddress2 = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.Address2))
                End If

                If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.City)) Then
                    invoice.ShipToCity = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.City))
                End If


                If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.State)) Then
                    invoice.ShipToState = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.State))
                End If


                If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.Zip)) Then
                    invoice.ShipToZip = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.Zip))
                End If

                If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.BillingAddress1)) Then
                    invoice.BillToAddress1 = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.BillingAddress1))
                End If

                If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.BillingAddress2)) Then
                    invoice.BillToAddress2 = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.BillingAddress2))
                End If

                If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.BillingCity)) Then
                    invoice.BillToCity = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.BillingCity))
                End If


                If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.BillingState)) Then
                    invoice.BillToState = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.BillingState))
                End If


                If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.BillingZip)) Then
                    invoice.BillToZip = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.BillingZip))
                End If
            End If

            If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.InvoiceDate)) Then
                invoice.InvoiceDate = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.InvoiceDate))
                invoiceLineItem.DateCreated = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.InvoiceDate))
            End If

            If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.InvoiceAmount)) Then
                ' The amount is rounded to two decimals; for example, 19.999 becomes 20.
                invoiceLineItem.Amount = Math.Round(row(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.InvoiceAmount)), 2)
                invoice.TotalCost = invoiceLineItem.Amount
                invoiceLineItem.UnitPrice = invoiceLineItem.Amount
            End If

            If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.InvoiceDescription)) Then
                invoiceLineItem.Descr = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.InvoiceDescription))

                If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.ItemName)) Then
                    ' A revenue item is linked only when both description and item name are
                    ' present. The invoice description becomes the new item's description.
                    invoiceLineItem.ItemNum = AddRevenueItem(objRevenueItemManager, row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.InvoiceDescription)), row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.ItemName)))
                    invoiceLineItem.Item = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.ItemName))
                End If
            End If

            ' Both rows are staged even without an invoice number or date.
            mobj_DestTable_Invoice.Rows.Add(invoice)
            mobj_DestTable_InvoiceLineItem.Rows.Add(invoiceLineItem)

        End If
    End Function

    ''' <summary>
    ''' Stages one recurring billing for the current organization, but only when both UnitPrice and
    ''' DuesType are present and not just whitespace. The dues type names the revenue item billed.
    ''' </summary>
    Private Function AddBillings(ByRef row As DataRow, ByRef objRevenueItemManager As WC_RevenueItemManager)

        If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.UnitPrice)) And Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.DuesType)) Then
            If row(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.UnitPrice)).ToString().Trim().Length > 0 And row(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.DuesType)).ToString().Trim().Length > 0 Then

                Dim billing As dsBilling.BillingRow = mobj_DestTable_Billing.NewBillingRow

                billing.ProfileID = mint_MasterProfileID

                billing.Quantity = 1


                If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.PaidFrequency)) Then
                    ' Unknown frequency codes throw here and stop the run.
                    billing.BillingCycle = GetBillingFrequencyText(row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.PaidFrequency)))
                End If

                If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.AnchorDayOfMonth)) Then
                    billing.AnchorDay = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.AnchorDayOfMonth))
                End If

                If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.AnchorMonth)) Then
                    billing.AnchorMonth = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.AnchorMonth))
                End If

                If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.DateJoined)) Then
                    ' Only the year of DateJoined is kept, formatted "yyyy".
                    billing.StartingYear = BelreNo.WC_TextUtilities.GetDateFromString(row(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.DateJoined)).ToString).ToString("yyyy")
                End If

                If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.DuesType)) Then
                    ' The item is usually found by name because AddDuesTypes ran first for this
                    ' row, so the empty description is used only if it has to be created.
                    billing.ItemNum = AddRevenueItem(objRevenueItemManager, "", row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.DuesType)))
                    billing.RevenueItem = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.DuesType))
                    If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.UnitPrice)) Then
                        billing.UnitPrice = Math.Round(row(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.UnitPrice)), 2)
                    End If

                End If

                If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.UnitPrice)) And Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.PaidFrequency)) Then
                    Dim paidFrequency As String = row.Item(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.PaidFrequency))
                    Dim unitPrice As Double = Math.Round(row(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.UnitPrice)), 2)
                    ' Example: a unit price of 1200 with frequency "Q" gives 300 per cycle.
                    billing.AmountPerCycle = GetAmountPerCycle(paidFrequency, unitPrice)
                End If

                If Not row.IsNull(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.EndDate)) Then
                    billing.BillingExpireDate = BelreNo.WC_TextUtilities.GetDateFromString(row(mobj_MapManager.GetColumnName(WC_ExcelDataMap.ExcelColumnEnum.EndDate)).ToString)
                    ' An end date makes the billing expiring and stores the parsed date.
                    billing.BillingExpires = True
                End If

                mobj_DestTable_Billing.Rows.Add(billing)

            End If
        End If
    End Function

    ''' <summary>
    ''' Returns progress percentage based on the total and current nummber. Returns 0 if either is less than 1
    ''' </summary>
    ''' <param name="intTotal"></param>
    ''' <param name="intProgress"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetPercentage(intTotal As Integer, intProgress As Integer) As Integer
        Dim intReturn As Integer
        ' Example: 1 of 8 gives 12.5, which becomes 12 because CInt rounds ties to even; 3 of 8
        ' gives 37.5, which becomes 38.
        If intTotal > 0 And intProgress > 0 Then
            intReturn = CInt((intProgress / intTotal) * 100)
        Else
            intReturn = 0
        End If
        Return intReturn
    End Function

    ''' <summary>
    ''' Populates data from a user generated instance of dsExcelData into the specified instance of BelbeNix
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub PopulateTargetDatabase()
        ' Writes the staged tables through the gateway, reporting progress against the total row
        ' count. Profiles go first, then the rows that reference them, and billings last.
        ' populateCategories is passed only to the profile step.
        Dim populateCategories As Boolean = True
        Dim overwriteData As Boolean = mbol_OverwriteExistingData
        AddMessage("Poplulating BelbeNix Connect with imported data", 0)

        Dim totalRows As Integer = 0
        totalRows = mobj_DestCollection_RevenueItems.Count
        totalRows += mobj_DestTable_Member.Count
        totalRows += mobj_DestTable_MemberActivity.Count
        totalRows += mobj_DestTable_Profile.Count
        totalRows += mobj_DestTable_ProfileAddress.Count
        totalRows += mobj_DestTable_ProfileNotes.Count
        totalRows += mobj_DestTable_ProfilePhone.Count
        totalRows += mobj_DestTable_ProfileRelations.Count
        totalRows += mobj_DestTable_Billing.Count
        totalRows += mobj_DestTable_Invoice.Count
        totalRows += mobj_DestTable_InvoiceLineItem.Count
        totalRows += mobj_DestTable_Listing.Count
        totalRows += mobj_DestTable_ListingCategory.Count

        Dim rowsAdded As Integer = 0
        ' Marks every staged row as Unchanged before the tables are passed on. The rows stay in
        ' the tables, so the counts used below are unaffected.
        mobj_DestTable_Member.AcceptChanges()
        mobj_DestTable_MemberActivity.AcceptChanges()
        mobj_DestTable_Profile.AcceptChanges()
        mobj_DestTable_ProfileAddress.AcceptChanges()
        mobj_DestTable_ProfileNotes.AcceptChanges()
        mobj_DestTable_ProfilePhone.AcceptChanges()
        mobj_DestTable_ProfileRelations.AcceptChanges()
        mobj_DestTable_Billing.AcceptChanges()
        mobj_DestTable_Invoice.AcceptChanges()
        mobj_DestTable_InvoiceLineItem.AcceptChanges()
        mobj_DestTable_Listing.AcceptChanges()
        mobj_DestTable_ListingCategory.AcceptChanges()

        If mobj_DestTable_Profile.Count > 0 Then
            ' Each message reports the percentage done before that step; the final message reports
            ' the total.
            AddMessage("Adding profiles", GetPercentage(totalRows, rowsAdded))
            ConversionGateway.PopulateProfileTable(mobj_DestTable_Profile, overwriteData, populateCategories, Nothing)
            rowsAdded += mobj_DestTable_Profile.Count
        End If

        If mobj_DestTable_ProfileAddress.Count > 0 Then
            AddMessage("Adding profile addresses", GetPercentage(totalRows, rowsAdded))
            ConversionGateway.PopulateProfileAddressTable(mobj_DestTable_ProfileAddress, overwriteData, False, Nothing)
            rowsAdded += mobj_DestTable_ProfileAddress.Count
        End If

        If mobj_DestTable_ProfileRelations.Count > 0 Then
            AddMessage("Adding profile relations", GetPercentage(totalRows, rowsAdded))
            ConversionGateway.PopulateProfileRelations(mobj_DestTable_ProfileRelations, overwriteData, False, Nothing)
            rowsAdded += mobj_DestTable_ProfileRelations.Count
        End If

        If mobj_DestTable_ProfileNotes.Count > 0 Then
            AddMessage("Adding profile notes", GetPercentage(totalRows, rowsAdded))
            ConversionGateway.PopulateProfileNotesTable(mobj_DestTable_ProfileNotes, overwriteData, False, Nothing)
            rowsAdded += mobj_DestTable_ProfileNotes.Count
        End If

        If mobj_DestTable_ProfilePhone.Count > 0 Then
            AddMessage("Adding profile phone", GetPercentage(totalRows, rowsAdded))
            ConversionGateway.PopulateProfilePhoneTable(mobj_DestTable_ProfilePhone, overwriteData, False, Nothing)
            rowsAdded += mobj_DestTable_ProfilePhone.Count
        End If

        If mobj_DestTable_Member.Count > 0 Then
            AddMessage("Adding members", GetPercentage(totalRows, rowsAdded))
            ConversionGateway.PopulateMemberTable(mobj_DestTable_Member, overwriteData, False, Nothing)
            rowsAdded += mobj_DestTable_Member.Count
        End If

        If mobj_DestTable_Invoice.Count > 0 Then
            AddMessage("Adding invoices", GetPercentage(totalRows, rowsAdded))
            ConversionGateway.PopulateInvoiceTable(mobj_DestTable_Invoice, overwriteData, True, Nothing)
            rowsAdded += mobj_DestTable_Invoice.Count
        End If

        If mobj_DestTable_InvoiceLineItem.Count > 0 Then
            AddMessage("Adding invoice line items", GetPercentage(totalRows, rowsAdded))
            ConversionGateway.PopulateInvoiceLineItemTable(mobj_DestTable_InvoiceLineItem, overwriteData, False, Nothing)
            rowsAdded += mobj_DestTable_InvoiceLineItem.Count
        End If

        If mobj_DestTable_Listing.Count > 0 Then
            AddMessage("Adding listings", GetPercentage(totalRows, rowsAdded))
            ConversionGateway.PopulateListingTable(mobj_DestTable_Listing, overwriteData, False, Nothing)
            rowsAdded += mobj_DestTable_Listing.Count
        End If

        If mobj_DestTable_ListingCategory.Count > 0 Then
            AddMessage("Adding listing category", GetPercentage(totalRows, rowsAdded))
            ' The listing category call takes one more Boolean than the other populate calls.
            ConversionGateway.PopulateListingCategoryTable(mobj_DestTable_ListingCategory, overwriteData, True, False, Nothing)
            rowsAdded += mobj_DestTable_ListingCategory.Count
        End If

        If mobj_DestTable_Billing.Count > 0 Then
            AddMessage("Adding billings", GetPercentage(totalRows, rowsAdded))
            ConversionGateway.PopulateBillingTable(mobj_DestTable_Billing, overwriteData, False, Nothing)
            rowsAdded += mobj_DestTable_Billing.Count
        End If

        AddMessage("Database import complete!", GetPercentage(totalRows, rowsAdded))

    End Sub


    ''' <summary>
    ''' Loads the map without template data.
    ''' </summary>
    Public Sub LoadExcelDataObjects()
        LoadExcelDataObjects(False)
    End Sub

    ''' <summary>
    ''' Clears the map, then adds one entry for each value of ExcelColumnEnum in declaration order,
    ''' passing includeTemplateData to each. Clearing first keeps repeated calls from duplicating
    ''' entries.
    ''' </summary>
    Public Sub LoadExcelDataObjects(includeTemplateData As Boolean)
        mobj_MapManager.Clear()
        For Each eColumn As WC_ExcelDataMap.ExcelColumnEnum In [System].Enum.GetValues(GetType(WC_ExcelDataMap.ExcelColumnEnum))
            mobj_MapManager.Add(New WC_ExcelDataMap(eColumn, includeTemplateData))
        Next
    End Sub

    ''' <summary>
    ''' Staging tables, filled row by row during RunConversion and written by
    ''' PopulateTargetDatabase. Nothing in this class clears them between runs.
    ''' </summary>
    Private mobj_DestTable_Profile As New dsProfile.ProfileDataTable
    Private mobj_DestTable_ProfileAddress As New dsProfileAddress.ProfileAddressDataTable
    Private mobj_DestTable_ProfileRelations As New dsProfileRelations.ProfileRelationsDataTable
    Private mobj_DestTable_ProfileNotes As New dsProfileNotes.ProfileNotesDataTable
    Private mobj_DestTable_ProfilePhone As New dsProfilePhone.ProfilePhoneDataTable
    Private mobj_DestTable_Member As New dsMember.MemberDataTable
    Private mobj_DestTable_MemberActivity As New dsMemberActivity.MemberActivityDataTable
    ''' <summary>
    ''' Cache of active revenue items. It is loaded on first use, whenever it is empty, and appended
    ''' to by AddRevenueItem.
    ''' </summary>
    Private mobj_activeRevenueItems As List(Of WC_RevenueItem) = New List(Of WC_RevenueItem)

    Private mobj_DestCollection_RevenueItems As New List(Of WC_RevenueItem)
    Private mobj_DestTable_Invoice As New dsInvoice.InvoiceDataTable
    Private mobj_DestTable_InvoiceLineItem As New dsInvoiceLineItem.InvoiceLineItemDataTable
    Private mobj_DestTable_Billing As New dsBilling.BillingDataTable


    ''' <summary>
    ''' Last listing category ID issued. Zero means the counter has not yet been seeded from the
    ''' destination.
    ''' </summary>
    Private mint_CategoryID As Integer = 0

    Private mobj_DestTable_ListingCategory As New dsListingCategory.ListingCategoryDataTable
    Private mobj_DestTable_Listing As New dsListing.ListingDataTable


    ''' <summary>
    ''' Raises notifications for the path, status and messages together, so views bound to any of
    ''' them refresh after validation.
    ''' </summary>
    Protected Sub PropertyChangedExcelFile()
        OnPropertyChanged("ExcelFilePath")
        OnPropertyChanged("Status_ExcelFile")
        OnPropertyChanged("PreValidationMessages")
    End Sub
End Class
