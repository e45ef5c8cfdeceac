' Base class for data conversions: it holds source and destination connection details, a list of
' named conversion settings, test-mode IDs and flags, and reports every status, progress and error
' message through the ProgressReported event. Subclasses must provide InitializeConversion,
' RunConversion and InitializeSettings; the constructor enforces this, and GetValidationData later
' calls InitializeConversion late-bound. The customer path runs in a fixed order:
' CreateCustomerSetting adds a picklist setting, the chosen value is fed to
' InitializeFromCustomerSettingValue, which fills Customer, LicenseKey and the destination fields,
' and only then do EnsureCustomerSettingExists and IsTargetLive succeed. Settings are saved as
' encrypted XML and loaded back by matching names onto settings that already exist, so settings
' must be created before a file is loaded.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Linq
Imports System.Windows.Forms
Imports System.Xml.Serialization
Imports BelreNo
Imports WelviNo

''' <summary>
''' The False argument makes use of this class a compiler warning rather than an error, so
''' subclasses still build.
''' </summary>
<Obsolete("This project has been depreciated.  The supported project lives at https://code.example/data-conversion/commits/main", False)>
<Serializable()> Public Class WC_ConversionBase
    Inherits WC_DataStructureBase

#Region "Constructors"
    ''' <summary>
    ''' The check runs on Me inside the base constructor, so it inspects the derived type; a
    ''' subclass missing any one of the three methods fails at construction with the same message
    ''' whichever one is absent.
    ''' </summary>
    Public Sub New()
        'A conversion class must implement an InitializeConversion and RunConversion sub routine.
        If Not ObjectHasMethod(Me, "InitializeConversion") Or Not ObjectHasMethod(Me, "RunConversion") Or Not ObjectHasMethod(Me, "InitializeSettings") Then
            Throw New Exception("The conversion class must contain an IntializeConversion, a RunConversion and an InitializeSettings sub routine.")
        End If

        ' The industry code list is rebuilt for each instance here; GetUSCC_ByValue and
        ' GetUSCC_ByDescription read this field, so replacing it through Common_USCC_Codes changes
        ' what they find.
        mobj_Common_USCC_Codes = BuildUSCCCodesAsAffiliations()
    End Sub
#End Region


#Region "Properties"
    ''' <summary>
    ''' Every message method below builds a new WC_ConversionMessage and raises only this event;
    ''' none of them add to the Messages collection.
    ''' </summary>
    Public Event ProgressReported(ConversionMessage As WC_ConversionMessage)

    Private mobj_ConversionGateway As Belbenix_Conversion
    ''' <summary>The conversion runner that is running all of this</summary>
    ''' <returns></returns>
    Public Property ConversionGateway() As Belbenix_Conversion
        Get
            Return mobj_ConversionGateway
        End Get
        Set(ByVal value As Belbenix_Conversion)
            mobj_ConversionGateway = value
            OnPropertyChanged("ConversionGateway")
        End Set
    End Property

    Private mstr_SourceConnectionString As String = ""
    Public Property SourceConnectionString() As String
        Get
            Return mstr_SourceConnectionString
        End Get
        Set(ByVal value As String)
            mstr_SourceConnectionString = value
            OnPropertyChanged("SourceConnectionString")
        End Set
    End Property
    Private mstr_DestinationConnectionString As String = ""
    Public Property DestinationConnectionString() As String
        Get
            Return mstr_DestinationConnectionString
        End Get
        Set(ByVal value As String)
            mstr_DestinationConnectionString = value
            OnPropertyChanged("DestinationConnectionString")
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other setters, replacing this collection raises no PropertyChanged notification.
    ''' </summary>
    Dim mlst_Messages As New WC_ObservableCollection(Of WC_ConversionMessage)
    Public Property Messages() As WC_ObservableCollection(Of WC_ConversionMessage)
        Get
            Return mlst_Messages
        End Get
        Set(ByVal value As WC_ObservableCollection(Of WC_ConversionMessage))
            mlst_Messages = value
        End Set
    End Property


    ''' <summary>
    ''' Returns the conversion itself, so anything reading Message gets this object rather than a
    ''' WC_ConversionMessage.
    ''' </summary>
    Public ReadOnly Property Message As WC_ConversionBase
        Get
            Return Me
        End Get
    End Property

    Private mint_AppManagerCustomerID As Integer = 0
    Public Property AppManagerCustomerID As Integer
        Get
            Return mint_AppManagerCustomerID
        End Get
        Set(ByVal value As Integer)
            mint_AppManagerCustomerID = value
            Me.OnPropertyChanged("AppManagerCustomerID")
        End Set
    End Property

    ''' <summary>
    ''' Creates a new customer manager and queries on every read, with no caching; DisplayName
    ''' triggers this lookup each time it is read while AppManagerCustomerID is above zero.
    ''' </summary>
    Public ReadOnly Property AppManagerCustomer() As WC_AppManager_Customer
        Get
            Dim objCustMgr As New WC_AppManager_CustomerManager
            Return objCustMgr.GetCustomer(Me.AppManagerCustomerID)
        End Get
    End Property

    ''' <summary>
    ''' The list is also what SaveConversionSettingsAsXML writes and LoadConversionSettingsFromXML
    ''' fills by name.
    ''' </summary>
    Private mlst_ConversionSettings As New WC_ObservableCollection(Of WC_ConversionSetting)
    'The following lets us save subclasses of WC_ConversionSetting as WC_ConversionSetting when serializing to XML along with the original object
    <XmlArrayItem(GetType(WC_ConversionSetting))>
    <XmlArrayItem(GetType(WC_DataStructureBase))>
    Public Property ConversionSettings() As WC_Observablecollection(Of WC_ConversionSetting)
        Get
            Return mlst_ConversionSettings
        End Get
        Set(ByVal value As WC_Observablecollection(Of WC_ConversionSetting))
            mlst_ConversionSettings = value
            OnPropertyChanged("ConversionSettings")
        End Set
    End Property
    ''' <summary>
    ''' Matching ignores case and surrounding spaces and stops at the first hit, so " Customer "
    ''' finds a setting named "customer". With no match it returns a new empty WC_ConversionSetting,
    ''' never Nothing, so use HasConversionSetting to test for presence.
    ''' </summary>
    Public Function GetConversionSetting(SettingName As String) As WC_ConversionSetting
        Dim CurrentSetting As New WC_ConversionSetting
        For Each Setting In mlst_ConversionSettings
            If Setting.Name.ToLower.Trim = SettingName.ToLower.Trim Then
                CurrentSetting = Setting
                Exit For
            End If
        Next
        Return CurrentSetting
    End Function

    ''' <summary>
    ''' Uses the same trimmed, case-insensitive comparison as GetConversionSetting; the result is
    ''' returned through the function name, False when the list is empty.
    ''' </summary>
    Public Function HasConversionSetting(SettingName As String) As Boolean
        HasConversionSetting = False
        For Each Setting In mlst_ConversionSettings
            If Setting.Name.ToLower.Trim = SettingName.ToLower.Trim Then
                HasConversionSetting = True
                Exit For
            End If
        Next
    End Function

    Private mstr_Name As String = ""
    Public Property Name() As String
        Get
            Return mstr_Name
        End Get
        Set(ByVal value As String)
            mstr_Name = value
            OnPropertyChanged("Name")
        End Set
    End Property

    Public ReadOnly Property DisplayName() As Object
        Get
            Dim strDisplayName As String = ""
            ' With a customer ID set, this shows the customer name, " - ", and the type name
            ' without the "PelleTro." prefix. Otherwise it shows Name, or the full type name when
            ' Name is blank.
            If AppManagerCustomerID > 0 Then strDisplayName = AppManagerCustomer.CustomerName & " - " & Me.GetType.ToString.Replace("PelleTro.", "") Else If Name.Trim = "" Then strDisplayName = Me.GetType.ToString Else strDisplayName = Name

            ' The prefix is added after the name is chosen, so a utility named "Import" with no
            ' customer displays as "UTILITY - Import".
            If Me.IsUtility = True Then strDisplayName = "UTILITY - " & strDisplayName
            Return strDisplayName
        End Get
    End Property
    Private mstr_Description As String = ""
    Public Property Description() As String
        Get
            Return mstr_Description
        End Get
        Set(ByVal value As String)
            mstr_Description = value
            OnPropertyChanged("Description")
        End Set
    End Property

    Private mstr_Type As Type = Nothing
    Public Enum ConversionTypeEnum
        NotDefined = 0
        CCAssist_FoxPro
        CCAssist_SQL
        ChamberMaster
        Excel_Standard
        Excel_Custom
        Affiniscape
        LANROVIO
        Membee
        iMIS
        ReMember
        ChamberWare
        Avectra
        OBTARA
        Universal
        ''' <summary>
        ''' Members without a value count up from the one before. NotDefined to Universal run 0 to
        ''' 14, 15 is not used, and SelvaTix_Excel onward continue 17, 18 and so on. Inserting a
        ''' member renumbers everything after it in its run.
        ''' </summary>
        CSV_Custom = 16
        SelvaTix_Excel
        EVLEVIA_Custom
        PhoneNumberStandardizer
        EVLEVIA_Lormenia_ProfileAddressUpdate
        Ixvevo_OneOff
        Sql_To_CSV_Data_Export
        QuickBooks
        SQL_Custom
        Universal_From_SQL_Server
        CSVExport
        BuilderFusion
        AssociatedBuildersAndContractors
        SBAMPv2
        ExcelDIY
        ExcelVELVETIX
    End Enum

    ''' <summary>
    ''' Defaults to NotDefined (0) until a subclass or caller picks a member.
    ''' </summary>
    Private mobj_ConversionType As ConversionTypeEnum = ConversionTypeEnum.NotDefined
    Public Property ConversionType() As ConversionTypeEnum
        Get
            Return mobj_ConversionType
        End Get
        Set(value As ConversionTypeEnum)
            mobj_ConversionType = value
            OnPropertyChanged("ConversionType")
        End Set
    End Property

    ''' <summary>
    ''' One list backs three properties: this one, the comma-separated text form and the SQL-ready
    ''' form, so each setter notifies all three names.
    ''' </summary>
    Private mlst_TestModeIDs As List(Of WC_StringValue) = New List(Of WC_StringValue)
    Public Property TestModeIDs() As List(Of WC_StringValue)
        Get
            Return mlst_TestModeIDs
        End Get
        Set(ByVal value As List(Of WC_StringValue))
            mlst_TestModeIDs = value
            OnPropertyChanged("TestModeIDs")
            OnPropertyChanged("TestModeIDs_CommaSeperatedStrings")
            OnPropertyChanged("TestModeIDs_CommaSeperatedSQLReadyStrings")

        End Set
    End Property
    ''' <summary>
    ''' The getter passes False to the list helper, the SQL-ready property passes True. The setter
    ''' clears and refills the existing list instance instead of replacing it, so code holding a
    ''' reference from TestModeIDs sees the new items.
    ''' </summary>
    Public Property TestModeIDs_CommaSeperatedStrings() As String
        Get
            Return WC_ListHelper.ConvertListToCommaSeperatedString(mlst_TestModeIDs, False)
        End Get
        Set(ByVal value As String)
            mlst_TestModeIDs.Clear()
            For Each item In WC_ListHelper.ConvertCommaSeperatedStringToList(value, False)
                mlst_TestModeIDs.Add(New WC_StringValue(item))
            Next
            OnPropertyChanged("TestModeIDs")
            OnPropertyChanged("TestModeIDs_CommaSeperatedStrings")
            OnPropertyChanged("TestModeIDs_CommaSeperatedSQLReadyStrings")
        End Set
    End Property
    ''' <summary>
    ''' Derived from the same list with no setter of its own; it changes only through the two
    ''' setters above, which raise its notification.
    ''' </summary>
    Public ReadOnly Property TestModeIDs_CommaSeperatedSQLReadyStrings() As String
        Get
            Return WC_ListHelper.ConvertListToCommaSeperatedString(mlst_TestModeIDs, True)
        End Get
    End Property

    Private mbol_TestMode As Boolean = False
    Public Property TestMode() As Boolean
        Get
            Return mbol_TestMode
        End Get
        Set(value As Boolean)
            mbol_TestMode = value
            OnPropertyChanged("TestMode")
        End Set
    End Property

    Private mbol_AdminMode As Boolean = False
    Public Property AdminMode() As Boolean
        Get
            Return mbol_AdminMode
        End Get
        Set(value As Boolean)
            mbol_AdminMode = value
            OnPropertyChanged("AdminMode")
        End Set
    End Property

    Private mbol_IsUtility As Boolean = False
    Public Property IsUtility() As Boolean
        Get
            Return mbol_IsUtility
        End Get
        Set(ByVal value As Boolean)
            mbol_IsUtility = value
            OnPropertyChanged("IsUtility")
        End Set
    End Property

    Private mbol_Inactive As Boolean = False
    Public Property Inactive() As Boolean
        Get
            Return mbol_Inactive
        End Get
        Set(ByVal value As Boolean)
            mbol_Inactive = value
            OnPropertyChanged("Inactive")
        End Set
    End Property

    ''' <summary>
    ''' The setter also notifies DynamicSettingsLoaded because that getter's result depends on this
    ''' flag.
    ''' </summary>
    Private mbol_HasDynamicSettings As Boolean = False
    Public Property HasDynamicSettings() As Boolean
        Get
            Return mbol_HasDynamicSettings
        End Get
        Set(ByVal value As Boolean)
            mbol_HasDynamicSettings = value
            OnPropertyChanged("HasDynamicSettings")
            OnPropertyChanged("DynamicSettingsLoaded")
        End Set
    End Property

    Private mbol_HasDynamicDocumentation As Boolean = False
    Public Property HasDynamicDocumentation() As Boolean
        Get
            Return mbol_HasDynamicDocumentation
        End Get
        Set(ByVal value As Boolean)
            mbol_HasDynamicDocumentation = value
            OnPropertyChanged("HasDynamicDocumentation")
        End Set
    End Property

    Private mbol_DynamicSettingsLoaded As Boolean = False
    Public Property DynamicSettingsLoaded() As Boolean
        Get
            ' The getter writes the field, so once read while HasDynamicSettings is False the
            ' field stays True even if HasDynamicSettings is set True later, until
            ' DynamicSettingsLoaded is set explicitly.
            If Not Me.HasDynamicSettings Then mbol_DynamicSettingsLoaded = True 'We don't need to know if there is none
            Return mbol_DynamicSettingsLoaded
        End Get
        Set(ByVal value As Boolean)
            mbol_DynamicSettingsLoaded = value
            OnPropertyChanged("DynamicSettingsLoaded")
        End Set
    End Property

    ''' <summary>
    ''' Set by both LoadConversionSettingsFromXML and
    ''' GetConversionTypeStringFromConversionSettingsFile before the file is read, so it changes
    ''' even when reading the file then fails.
    ''' </summary>
    Private mstr_LoadedConversionSettingsFilePath As String = ""
    Public Property LoadedConversionSettingsFilePath() As String
        Get
            Return mstr_LoadedConversionSettingsFilePath
        End Get
        Set(ByVal value As String)
            mstr_LoadedConversionSettingsFilePath = value
            OnPropertyChanged("LoadedConversionSettingsFilePath")
        End Set
    End Property

    ''' <summary>Common Standard Industrial Classifcation Codes from the US Department of Labor (see https://www.osha.gov/oshstats/sicser.html</summary>
    Private mobj_Common_USCC_Codes As New List(Of WC_NameNameValue)
    ''' <summary>
    ''' Holds the list from BuildUSCCCodesAsAffiliations, where each entry's Value is a two-digit
    ''' code, AlternateName the description and Name both joined.
    ''' </summary>
    Public Property Common_USCC_Codes() As List(Of WC_NameNameValue)
        Get
            Return mobj_Common_USCC_Codes
        End Get
        Set(ByVal value As List(Of WC_NameNameValue))
            mobj_Common_USCC_Codes = value
            OnPropertyChanged("Common_USCC_Codes")
        End Set
    End Property

#Region "Output"
#Region "Licensing"
    ''' <summary>
    ''' Filled from the customer's LicKey by InitializeFromCustomerSettingValue.
    ''' </summary>
    Private mstr_LicenseKey As String = ""
    Public Property LicenseKey() As String
        Get
            Return mstr_LicenseKey
        End Get
        Set(ByVal value As String)
            mstr_LicenseKey = value
            OnPropertyChanged("LicenseKey")
        End Set
    End Property
#End Region

#Region "SQLServerOutput"

    Private mstr_DestinationDatabaseName As String
    ''' <summary>
    ''' These destination properties are filled together by InitializeFromCustomerSettingValue;
    ''' setting any of them directly does not rebuild DestinationConnectionString, which only that
    ''' method composes.
    ''' </summary>
    Public Property DestinationServerName() As String
        Get
            Return mstr_DestinationServerName
        End Get
        Set(ByVal value As String)
            mstr_DestinationServerName = value
            OnPropertyChanged("DestinationServerName")
        End Set
    End Property

    Private mstr_DestinationServerName As String
    Public Property DestinationDatabaseName() As String
        Get
            Return mstr_DestinationDatabaseName
        End Get
        Set(ByVal value As String)
            mstr_DestinationDatabaseName = value
            OnPropertyChanged("DestinationDatabaseName")
        End Set
    End Property

    Private mstr_DestinationUsername As String
    Public Property DestinationUsername() As String
        Get
            Return mstr_DestinationUsername
        End Get
        Set(ByVal value As String)
            mstr_DestinationUsername = value
            OnPropertyChanged("DestinationUsername")
        End Set
    End Property

    Private mstr_DestinationPassword As String
    Public Property DestinationPassword() As String
        Get
            Return mstr_DestinationPassword
        End Get
        Set(ByVal value As String)
            mstr_DestinationPassword = value
            OnPropertyChanged("DestinationPassword")
        End Set
    End Property

    ''' <summary>
    ''' Stays Nothing until InitializeFromCustomerSettingValue finds a customer;
    ''' EnsureCustomerSettingExists treats Nothing and a non-positive CustomerID alike.
    ''' </summary>
    Private mobj_Customer As WC_AppManager_Customer
    Public Property Customer() As WC_AppManager_Customer
        Get
            Return mobj_Customer
        End Get
        Set(ByVal value As WC_AppManager_Customer)
            mobj_Customer = value
            OnPropertyChanged("Customer")
        End Set
    End Property

    ''' <summary>
    ''' Adds the setting only once, keyed by the name "Customer", so repeated calls from
    ''' InitializeSettings leave the first one in place. The picklist label is the display text and
    ''' the CustomerID is the value that InitializeFromCustomerSettingValue later converts back to
    ''' an Integer.
    ''' </summary>
    Public Sub CreateCustomerSetting()
        If Not HasConversionSetting("Customer") Then
            Dim CustomerSetting As New WC_ConversionSetting("Customer")
            CustomerSetting.Description = "Please select the customer database you are converting into."
            CustomerSetting.DataType = GetType(String)
            CustomerSetting.DynamicSetting = False
            CustomerSetting.ValueIsCustomerLookUp = True
            Dim objCustomerManager As New WC_AppManager_CustomerManager
            Dim Customers As New List(Of WC_AppManager_Customer)

            Dim objTxtEnc As New WC_TextEncryption
            Dim strCustomers As String = ""

            ' The cache file sits in the user's temp folder, so every conversion run by the same
            ' user shares it.
            Dim strCachePath As String = System.IO.Path.GetTempPath & "\wc_cl.xml"
            Try
                ' A cached file that HasCachedFile accepts, with 30 passed as its age limit, is
                ' decrypted and deserialized as is; it was sorted when written, so no ordering is
                ' applied here.
                If WC_FileSystemUtilities.HasCachedFile(strCachePath, 30) Then
                    strCustomers = System.IO.File.ReadAllText(strCachePath)
                    strCustomers = objTxtEnc.Decrypt(strCustomers)
                    Customers = WC_ListHelper.ConvertXMLTextToList(Of WC_AppManager_Customer)(strCustomers)
                Else
                    ' OrderBy on Booleans puts False before True, so non-internal customers come
                    ' first, then non-live before live within each group, then alphabetical by
                    ' name.
                    Customers = objCustomerManager.GetActiveCustomerList.OrderBy(Function(x) x.Internal).ThenBy(Function(x) x.Live).ThenBy(Function(x) x.CustomerName).ToList
                    strCustomers = WC_ListHelper.ConvertListToXML(Customers)
                    Dim strCustEncrypted As String = objTxtEnc.Encrypt(strCustomers)
                    ' Overwrites any older cache file with the freshly fetched list, encrypted the
                    ' same way the read branch decrypts it.
                    My.Computer.FileSystem.WriteAllText(strCachePath, strCustEncrypted, False)
                End If
            Catch ex As Exception
                Customers = objCustomerManager.GetActiveCustomerList.OrderBy(Function(x) x.Internal).ThenBy(Function(x) x.Live).ThenBy(Function(x) x.CustomerName).ToList
            End Try

            ' A customer named "Sample" that is both live and internal appears as "Sample (LIVE)
            ' (INTERNAL)", with its CustomerID as the picklist value.
            For Each oCust In Customers
                Dim CustomerName As String = oCust.CustomerName
                If oCust.Live Then CustomerName &= " (LIVE)"
                If oCust.Internal Then CustomerName &= " (INTERNAL)"
                Dim NameVal As New WC_NameValue(CustomerName, oCust.CustomerID)
                CustomerSetting.ValuesPicklist.Add(NameVal)
            Next
            ' Appended at the end of ConversionSettings, so its position depends on when
            ' InitializeSettings calls this method.
            Me.ConversionSettings.Add(CustomerSetting)
        End If
    End Sub

    ''' <summary>
    ''' Only the first setting flagged ValueIsCustomerLookUp is used because the loop exits on
    ''' success. A Value that does not convert to an Integer throws a cast error, and a customer
    ''' that is not found or has a CustomerID of zero or less throws "Customer Setting Value Not
    ''' Valid".
    ''' </summary>
    Public Sub InitializeFromCustomerSettingValue(Optional ThrowErrorIfSettingNotFound As Boolean = True)
        Dim intCustomerID As Integer = 0
        For Each oSetting In ConversionSettings
            If oSetting.ValueIsCustomerLookUp Then
                intCustomerID = CType(oSetting.Value.ToString, Integer)
                Dim CustomerMgr As New WC_AppManager_CustomerManager
                Me.Customer = CustomerMgr.GetCustomer(intCustomerID)
                If Not Me.Customer Is Nothing Then
                    If Me.Customer.CustomerID > 0 Then
                        Me.LicenseKey = Me.Customer.LicKey
                        ' When the user's Windows domain name equals the literal here, the
                        ' customer's SQLServerIP is used as the server; otherwise DatabaseServer
                        ' is used.
                        If Not Environment.UserDomainName Is Nothing AndAlso Environment.UserDomainName.ToLower.Trim = "pelnovel" Then
                            Me.DestinationServerName = Me.Customer.SQLServerIP
                        Else
                            Me.DestinationServerName = Me.Customer.DatabaseServer
                        End If
                        Me.DestinationDatabaseName = Me.Customer.InitialCatalog
                        Me.DestinationUsername = Me.Customer.UserName
                        Me.DestinationPassword = Me.Customer.Pass
                        ' Composed from the four values just set; for server db1, catalog C1, user
                        ' u and password p it yields "Data Source=db1;Initial Catalog=C1;User
                        ' ID=u;Password=p".
                        Me.DestinationConnectionString = "Data Source=" & Me.DestinationServerName & ";Initial Catalog=" & Me.DestinationDatabaseName & ";User ID=" & Me.DestinationUsername & ";Password=" & Me.DestinationPassword
                        Exit For
                    Else
                        Throw New Exception("Customer Setting Value Not Valid")
                    End If
                Else
                    Throw New Exception("Customer Setting Value Not Valid")
                End If
            End If
        Next
        ' intCustomerID stays 0 when no setting is flagged as a customer lookup; passing False
        ' lets that case return quietly with Customer and the destination fields unchanged.
        If ThrowErrorIfSettingNotFound AndAlso intCustomerID = 0 Then
            Throw New Exception("Customer Setting Value Not Found")
        End If
    End Sub

#End Region

#End Region

#End Region

#Region "Public Methods"
    ''' <summary>Adds a Conversion Status Message and reports progress back</summary>
    ''' <param name="progressPercent"></param>
    Public Sub ReportProgress(ByVal progressPercent As Integer)
        ' Carries only a percentage with a blank text and no timestamp, for callers that just move
        ' a progress bar.
        Dim ConversionMessage As New WC_ConversionMessage
        ConversionMessage.Message = ""
        ConversionMessage.MessageType = WC_ConversionMessage.MessageTypeEnum.Message
        ConversionMessage.ProgressPercent = progressPercent
        RaiseEvent ProgressReported(ConversionMessage)
    End Sub


    ''' <summary>Adds a Conversion Status Message and reports progress back</summary>
    ''' <param name="Message"></param>
    ''' <param name="DateTime"></param>
    Public Sub AddStatusMessage(ByVal Message As String, ByVal DateTime As DateTime)
        ' Uses the caller's timestamp instead of the current time; Message must not be Nothing,
        ' because Trim is called on it, and the same holds for every message method below.
        Dim ConversionMessage As New WC_ConversionMessage
        ConversionMessage.Message = Message.Trim
        ConversionMessage.MessageDateTime = DateTime
        RaiseEvent ProgressReported(ConversionMessage)
    End Sub


    ''' <summary>Adds a Conversion Status Message and reports progress back</summary>
    ''' <param name="Message"></param>
    ''' <param name="progressPercent"></param>
    Public Sub AddStatusMessage(ByVal Message As String, ByVal progressPercent As Integer)
        ' Stamps the message with the current time when it is created.
        Dim ConversionMessage As New WC_ConversionMessage
        ConversionMessage.Message = Message.Trim
        ConversionMessage.MessageDateTime = DateTime.Now
        RaiseEvent ProgressReported(ConversionMessage)
    End Sub

    ''' <summary>Adds a Conversion Status Message and reports progress back</summary>
    ''' <param name="Message"></param>
    Public Sub AddStatusMessage(ByVal Message As String)
        ' Forwards to the overload above with 0.
        AddStatusMessage(Message, 0)
    End Sub

    ''' <summary>Adds a Conversion Message and reports progress back</summary>
    ''' <param name="Message"></param>
    ''' <param name="progressPercent"></param>
    Public Sub AddMessage(ByVal Message As String, ByVal progressPercent As Integer)
        ' Unlike the status overloads, this sets ProgressPercent as well as the current time.
        Dim ConversionMessage As New WC_ConversionMessage
        ConversionMessage.Message = Message.Trim
        ConversionMessage.MessageDateTime = DateTime.Now
        ConversionMessage.ProgressPercent = progressPercent
        RaiseEvent ProgressReported(ConversionMessage)
    End Sub

    ''' <summary>Adds a Conversion Message and reports progress back</summary>
    ''' <param name="Message"></param>
    Public Sub AddMessage(ByVal Message As String)
        ' Forwards with 0, so the listener receives a 0 percent value with the text.
        AddMessage(Message, 0)
    End Sub

    ''' <summary>Adds a Conversion Message and reports progress back</summary>
    ''' <param name="Message"></param>
    ''' <param name="totalCount"></param>
    ''' <param name="currentItem"></param>
    ''' <param name="startDate"></param>
    ''' <param name="overallProgressPercent"></param>
    Public Sub AddMessage(ByVal Message As String, ByVal totalCount As Integer, ByVal currentItem As Integer, ByVal startDate As DateTime, Optional ByVal overallProgressPercent As Integer = 0)
        ' Per-item progress: for 200 rows with the 50th being processed, pass totalCount 200 and
        ' currentItem 50 plus the loop's start time so the listener can work out the rate. This
        ' overload sets no MessageDateTime, unlike the error version below.
        Dim ConversionMessage As New WC_ConversionMessage
        ConversionMessage.Message = Message.Trim
        ConversionMessage.ProgressCurrentItem = currentItem
        ConversionMessage.ProgressStartTime = startDate
        ConversionMessage.ProgressTotalCount = totalCount
        ConversionMessage.ProgressOverallPercent = overallProgressPercent
        RaiseEvent ProgressReported(ConversionMessage)
    End Sub

    ''' <summary>Adds a Conversion Message and reports progress back</summary>
    ''' <param name="Message"></param>
    ''' <param name="totalCount"></param>
    ''' <param name="currentItem"></param>
    ''' <param name="startDate"></param>
    ''' <param name="overallProgressPercent"></param>
    Public Sub AddErrorMessage(ByVal Message As String, ByVal totalCount As Integer, ByVal currentItem As Integer, ByVal startDate As DateTime, Optional ByVal overallProgressPercent As Integer = 0)
        ' Same fields as the per-item AddMessage, plus the current time and the Exception message
        ' type so listeners can tell errors apart.
        Dim ConversionMessage As New WC_ConversionMessage
        ConversionMessage.Message = Message.Trim
        ConversionMessage.ProgressCurrentItem = currentItem
        ConversionMessage.ProgressStartTime = startDate
        ConversionMessage.ProgressTotalCount = totalCount
        ConversionMessage.ProgressOverallPercent = overallProgressPercent
        ConversionMessage.MessageDateTime = DateTime.Now
        ConversionMessage.MessageType = WC_ConversionMessage.MessageTypeEnum.[Exception]
        RaiseEvent ProgressReported(ConversionMessage)
    End Sub

    ''' <summary>
    ''' Short form with no progress fields, only the text, the current time and the Exception type.
    ''' </summary>
    Public Sub AddErrorMessage(ByVal Message As String)
        Dim ConversionMessage As New WC_ConversionMessage
        ConversionMessage.Message = Message.Trim
        ConversionMessage.MessageDateTime = DateTime.Now
        ConversionMessage.MessageType = WC_ConversionMessage.MessageTypeEnum.[Exception]
        RaiseEvent ProgressReported(ConversionMessage)
    End Sub

#Region "Save/Load Settings"
    ''' <summary>Saves the current ConversionSettings list as XML</summary>
    ''' <param name="FilePath">Full path of the file to save the ValidationData in.</param>
    Public Sub SaveConversionSettingsAsXML(ByVal FilePath As String)
        ' Each setting is stamped with the full runtime type name of this conversion;
        ' LoadConversionSettingsFromXML compares the first entry's stamp against the loading
        ' conversion's type.
        If Me.ConversionSettings.Count > 0 Then
            For Each oSetting In Me.ConversionSettings
                oSetting.ConversionType = Me.GetType.ToString
            Next
        End If
        ' The XML is encrypted before writing and any existing file is overwritten.
        Dim strXML As String = WC_ListHelper.ConvertListToXML(Me.ConversionSettings.ToList)
        Dim objTxtEnc As New WC_TextEncryption
        Dim strEncrypted As String = objTxtEnc.Encrypt(strXML)
        My.Computer.FileSystem.WriteAllText(FilePath, strEncrypted, False)
    End Sub

    ''' <summary>Loads a list of WC_ConversionSetting objects that were sent in as XML.  This is used for the command line
    ''' interface so they can be loaded from a file instead of manually a ton of command line arguments.
    ''' </summary>
    ''' <param name="FilePath"></param>
    Public Overridable Sub LoadConversionSettingsFromXML(ByVal FilePath As String)
        ' The path is recorded before the read, so it is set even if reading fails.
        Me.LoadedConversionSettingsFilePath = FilePath
        Dim strSettings As String = My.Computer.FileSystem.ReadAllText(FilePath)
        Dim strConfig As String = ""
        ' Text containing "<?xml" anywhere, in any case, is taken as plain XML; anything else is
        ' decrypted first. This lets both encrypted saved files and plain XML files load.
        If strSettings.ToLower.Trim.Contains("<?xml") Then
            strConfig = strSettings
        Else
            Dim objTxtEnc As New WC_TextEncryption
            strConfig = objTxtEnc.Decrypt(strSettings)
        End If
        Dim lstSettings As List(Of WC_ConversionSetting) = WC_ListHelper.ConvertXMLTextToList(Of WC_ConversionSetting)(strConfig)
        'Verify that this conversion type matches the one specified in the file
        If lstSettings.Count > 0 Then
            If lstSettings(0).ConversionType.ToLower.Trim <> "" Then
                If lstSettings(0).ConversionType.ToLower.Trim <> Me.GetType.ToString.ToLower.Trim Then
                    Throw New Exception("You are trying to load a saved settings file for a conversion type of " & lstSettings(0).ConversionType.Trim & " while the currently selected conversion type is " & Me.GetType.ToString.Trim & ".  Please select the proper conversion type before loading a saved settings file.")
                End If
            End If
        End If
        ' Values are copied only onto settings that already exist in ConversionSettings; loaded
        ' names with no match are ignored. The inner loop does not stop at a match, so if the file
        ' repeats a name, the last entry wins. Whether Value or Values is copied depends on the
        ' existing setting's ValueIsListOfObjects.
        For Each oCompletedSetting In Me.ConversionSettings
            For Each oLoadedSetting In lstSettings
                If oCompletedSetting.Name.ToLower.Trim = oLoadedSetting.Name.ToLower.Trim Then
                    If Not oCompletedSetting.ValueIsListOfObjects Then
                        oCompletedSetting.Value = oLoadedSetting.Value
                        oCompletedSetting.RaisePropertyChangedEvent("Value")  'Just sets something, shouldn't end up in dependancy setting more than once
                    Else
                        oCompletedSetting.Values = oLoadedSetting.Values
                        oCompletedSetting.RaisePropertyChangedEvent("Values")  'Just sets something, shouldn't end up in dependancy setting more than once
                    End If
                End If
            Next
        Next
    End Sub


    ''' <summary>
    ''' Uses the same plain-or-encrypted detection as LoadConversionSettingsFromXML and returns the
    ''' first entry's ConversionType, or "" when the list is Nothing or empty; it also records
    ''' FilePath in LoadedConversionSettingsFilePath.
    ''' </summary>
    Public Function GetConversionTypeStringFromConversionSettingsFile(ByVal FilePath As String) As String
        GetConversionTypeStringFromConversionSettingsFile = ""
        Me.LoadedConversionSettingsFilePath = FilePath
        Dim strSettings As String = My.Computer.FileSystem.ReadAllText(FilePath)
        Dim strConfig As String = ""
        If strSettings.ToLower.Trim.Contains("<?xml") Then
            strConfig = strSettings
        Else
            Dim objTxtEnc As New WC_TextEncryption
            strConfig = objTxtEnc.Decrypt(strSettings)
        End If
        Dim lstSettings As List(Of WC_ConversionSetting) = WC_ListHelper.ConvertXMLTextToList(Of WC_ConversionSetting)(strConfig)
        If Not lstSettings Is Nothing AndAlso lstSettings.Count > 0 Then
            Return lstSettings(0).ConversionType
        End If
    End Function
#End Region

#Region "Validation Data"
    ''' <summary>Sets the internal wc_validation_XXXX tables and then fills a list of WC_NameValueValue objects out of the version.</summary>
    Public Function GetValidationData() As List(Of WC_NameValueValue)
        ' InitializeConversion is called late-bound through CObj, which the constructor check
        ' makes possible; it must leave DestinationConnectionString set, or the next line throws.
        Dim objAppValidation As New WC_ConversionValidationManager
        CObj(Me).InitializeConversion()
        If Me.DestinationConnectionString.Trim = "" Then Throw New Exception("Connection String Not Set.")
        Return objAppValidation.GetValidationData(Me.DestinationConnectionString)
    End Function

    ''' <summary>Gets the validation data and saves it as XML</summary>
    ''' <param name="FilePath">Full path of the file to save the ValidationData in.</param>
    Public Sub SaveValidationDataAsXML(ByVal FilePath As String)
        ' Unlike the settings file, validation data is written as plain XML without encryption,
        ' overwriting any existing file.
        Dim strXML As String = WC_ListHelper.ConvertListToXML(GetValidationData)
        My.Computer.FileSystem.WriteAllText(FilePath, strXML, False)
    End Sub
#End Region

    ''' <summary>Gets the value of a specified conversion setting.</summary>
    ''' <param name="SettingName"></param>
    ''' <returns>The setting object for the specified setting name.</returns>
    Public Function GetConversionSettingValue(SettingName As String) As Object
        ' Uses the same trimmed, case-insensitive match as GetConversionSetting, but does not stop
        ' at a hit, so the last matching setting's Value is returned; Nothing when none match.
        Dim oValue As Object = Nothing
        For Each oSetting In Me.ConversionSettings
            If oSetting.Name.ToLower.Trim = SettingName.ToLower.Trim Then
                'Found the Setting
                oValue = oSetting.Value
            End If
        Next
        Return oValue
    End Function


    ''' <summary>
    ''' A Customer of Nothing raises a NullReferenceException inside the Try, which the Catch turns
    ''' into the same guidance message as a non-positive CustomerID, so callers see one message for
    ''' both cases.
    ''' </summary>
    Public Sub EnsureCustomerSettingExists()
        Try
            If Me.Customer.CustomerID <= 0 Then
                Throw New Exception("Please call CreateCustomerSetting in initialize settings to produce the needed Customer object setting and then InitializeFromCustomerSettingValue to populate the necessary values from it.")
            End If
        Catch ex As Exception
            Throw New Exception("Please call CreateCustomerSetting in initialize settings to produce the needed Customer object setting and then InitializeFromCustomerSettingValue to populate the necessary values from it.")
        End Try
    End Sub

    ''' <summary>Checks if the destination customer is live.
    ''' Please note that I wrote this to just return customer.live from the DB since you can't test with
    ''' a live customer.  So, if you want it to return false for testing with live or vice versa please just write
    ''' the code to make it do what you want it to do.  Don't change the method name or anything, just switch 
    ''' true and false in here for your testing so you don't check it in accidentally and break it. :)
    '''</summary>
    Public Function IsTargetLive() As Boolean
        ' Throws unless InitializeFromCustomerSettingValue has loaded a customer, then returns
        ' that customer's Live flag as loaded at that time.
        EnsureCustomerSettingExists()
        Return Customer.Live
    End Function

    ''' <summary>
    ''' Each entry starts with a blank Name, the description as AlternateName and a two-digit code
    ''' string as Value.
    ''' </summary>
    Private Function BuildUSCCCodesAsAffiliations() As List(Of WC_NameNameValue)
        Dim lstAffiliations As New List(Of WC_NameNameValue)
        lstAffiliations.Add(New WC_NameNameValue("", "Amusement", "01"))
        lstAffiliations.Add(New WC_NameNameValue("", "Automotive", "02"))
        lstAffiliations.Add(New WC_NameNameValue("", "Construction", "03"))
        lstAffiliations.Add(New WC_NameNameValue("", "Financial: Banks S&L's", "04"))
        lstAffiliations.Add(New WC_NameNameValue("", "Financial: Investment & Finance", "05"))
        lstAffiliations.Add(New WC_NameNameValue("", "Hotels & Motels", "06"))
        lstAffiliations.Add(New WC_NameNameValue("", "Apartments", "07"))
        lstAffiliations.Add(New WC_NameNameValue("", "Insurance", "08"))
        lstAffiliations.Add(New WC_NameNameValue("", "Real Estate", "09"))
        lstAffiliations.Add(New WC_NameNameValue("", "Manufacturers", "10"))
        lstAffiliations.Add(New WC_NameNameValue("", "Professional", "11"))
        lstAffiliations.Add(New WC_NameNameValue("", "Public Utilities", "12"))
        lstAffiliations.Add(New WC_NameNameValue("", "Publishers & Printers", "13"))
        lstAffiliations.Add(New WC_NameNameValue("", "Radio & Television", "14"))
        lstAffiliations.Add(New WC_NameNameValue("", "Restaurants, Cafes & Taverns", "15"))
        lstAffiliations.Add(New WC_NameNameValue("", "Retailers", "16"))
        lstAffiliations.Add(New WC_NameNameValue("", "Wholesalers & Distributors", "17"))
        lstAffiliations.Add(New WC_NameNameValue("", "Services", "18"))
        lstAffiliations.Add(New WC_NameNameValue("", "Transportation", "19"))
        lstAffiliations.Add(New WC_NameNameValue("", "Diversified", "20"))
        lstAffiliations.Add(New WC_NameNameValue("", "Individuals", "21"))
        lstAffiliations.Add(New WC_NameNameValue("", "Education", "22"))
        ' Builds the display name from the code and description, so code "04" becomes "04
        ' Financial: Banks S&L's".
        For Each nnv As WC_NameNameValue In lstAffiliations
            nnv.Name = nnv.Value.ToString & " " & nnv.AlternateName
        Next
        Return lstAffiliations
    End Function

    ''' <summary>
    ''' Matches the trimmed text exactly against the two-digit code strings, so "04" finds
    ''' Financial: Banks S&amp;L's but "4" finds nothing; with no match it returns Nothing.
    ''' </summary>
    Public Overridable Function GetUSCC_ByValue(strValue As String) As WC_NameNameValue
        strValue = strValue.Trim
        Return (From nnv As WC_NameNameValue In mobj_Common_USCC_Codes Where nnv.Value.ToString = strValue Select nnv).FirstOrDefault
    End Function

    ''' <summary>
    ''' Matches exactly and case-sensitively against the description after trimming, so "Retailers"
    ''' returns the entry with code "16" while "retailers" returns Nothing.
    ''' </summary>
    Public Overridable Function GetUSCC_ByDescription(strDescription As String) As WC_NameNameValue
        strDescription = strDescription.Trim
        Return (From nnv As WC_NameNameValue In mobj_Common_USCC_Codes Where nnv.AlternateName = strDescription Select nnv).FirstOrDefault
    End Function

    ''' <summary>Given an RTF string, returns its plain text equivelant
    ''' </summary>
    Public Function ConvertRTFToPlainText(RTF As String) As String
        ' Uses a Windows Forms RichTextBox to parse the RTF and read back its Text; text that is
        ' not valid RTF makes the Rtf setter throw.
        Dim objRTFBox As New RichTextBox()
        objRTFBox.Rtf = RTF
        Return objRTFBox.Text
    End Function

    ''' <summary>
    ''' A FieldName that is not a column of the row's table throws at once; otherwise the value is
    ''' read from the row, and DefaultValue or the column type's default applies only in the Nothing
    ''' branch.
    ''' </summary>
    Public Function GetDataRowValueOrDefault(Row As DataRow, FieldName As String, Optional DefaultValue As Object = Nothing) As Object
        Dim valObj As Object
        If Row.Table.Columns(FieldName) Is Nothing Then
            Throw New Exception("Error calling GetDataRowValueOrDefault.  There is no FieldName called " & FieldName & " on the given data row.")
        Else
            If Not Row(FieldName) Is Nothing Then
                If Row.Table.Columns(FieldName).GetType Is GetType(String) Then
                    valObj = Strings.Left(Row(FieldName).ToString, (Row.Table.Columns(FieldName).MaxLength - 1))
                Else
                    valObj = Row(FieldName)
                End If
            Else   'Field is Nothing 
                If Not DefaultValue Is Nothing Then
                    valObj = DefaultValue
                Else
                    valObj = WC_DataStructureBase.GetObjectDefaultValue(Row.Table.Columns(FieldName).DataType, True)
                End If
            End If
        End If
        Return valObj
    End Function

    ''' <summary>
    ''' Allows a conversion to reload its dynamic Settings so you can have the order you need to load it in. 
    ''' This is used, for example, during the conversion initialization since customer determines which conversion settings are loaded 
    ''' in the form and needs to know which customer to set determines the destination server and DB's.
    ''' </summary>
    Public Sub ReloadDynamicSettings()
        'We need to remove any current settings that were loaded dynamically from the XML file and then reload them 
        'so they go in the collection in the correct order.
        Dim dynamicSettings As List(Of WC_ConversionSetting) = ConversionSettings.ToList()
        ' Iterates a copy of the collection because removing items from ConversionSettings while
        ' looping over it directly would throw.
        For Each setting In dynamicSettings
            If setting.DynamicSetting = True Then
                ConversionSettings.Remove(setting)
            End If
        Next

        ' Requires the subclass to implement IWC_Conversion, which the constructor check does not
        ' cover; the re-added dynamic settings land after the remaining non-dynamic ones.
        CType(Me, IWC_Conversion).InitializeDynamicSettings()
    End Sub

#End Region

End Class
