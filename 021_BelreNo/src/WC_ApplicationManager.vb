' Holds one process-wide set of application, server, feature and user settings, and fills it from
' a remote settings service, a customer record, or an XML file kept beside the executable. Every
' public property also serves as a setting name. LoadSettingsCollectionIfNecessary mirrors the
' property list into the Settings collection, and SetApplicationSettingValue matches incoming
' names to properties by reflection and copies each value into that collection; GetSettingsXML and
' Save then persist the collection, not the fields. During a web request many getters re-read
' web.config app settings on every access, so those values win over anything loaded or set. The
' loaders write into the shared ApplicationInstance, and every loader except the user-settings one
' finishes by rebuilding ConnectionString from DatabaseServer, InitialCatalog, Username and
' Password.
Option Explicit On
Option Strict On
Imports System.Xml
Imports System.Web
Imports System.IO

''' <summary>
''' Code normally reaches this class through ApplicationInstance, and several methods here write
''' into that shared instance rather than into Me, so calling them on another instance still changes
''' the shared one.
''' </summary>
Public Class WC_ApplicationManager

#Region " Private Members "

    ''' <summary>
    ''' Mirror of the public properties as name, scope and value entries. It is empty until
    ''' LoadSettingsCollectionIfNecessary runs, and it is the only source that GetSettingsXML, Save,
    ''' the default Item property and GetApplicationSettingValue read from.
    ''' </summary>
    Dim mobj_Settings As New System.Collections.ObjectModel.Collection(Of WC_Setting)
    ''' <summary>
    ''' An empty or whitespace value means the Settings folder under ApplicationFolder is used; see
    ''' LocalSettingsStorageFolderPath.
    ''' </summary>
    Dim mstr_LocalSettingsStorageFolderPath As String = ""

    ''' <summary>
    ''' Set True only as the last step of PopulateApplicationSettingsFromRemoteServer, so it stays
    ''' False when that method throws partway through.
    ''' </summary>
    Dim mbol_RemoteApplicationSettingsLoaded As Boolean = False
    ''' <summary>
    ''' Set only by PopulateApplicationSettingsFromLocalMachine; loading user settings or all
    ''' settings from the local file leaves this flag as it was.
    ''' </summary>
    Dim mbol_LocalApplicationSettingsLoaded As Boolean = False

    ''' <summary>
    ''' Backing value for LogExceptions; during a web request a LogExceptions app setting replaces
    ''' it on each read.
    ''' </summary>
    Dim mbol_LogExceptions As Boolean = False
    Dim mstr_ApplicationFolder As String = ""

    ''' <summary>
    ''' Default 0; during a web request the CustomerID app setting, when present, replaces it on
    ''' every read.
    ''' </summary>
    Dim mint_CustomerID As Integer = 0
    ''' <summary>
    ''' Built-in default endpoint, replaced when a loader or web.config supplies an AssemblyURL
    ''' value.
    ''' </summary>
    Dim mstr_AssemblyURL As String = "http://development.example/app_server.exe"
    Dim mstr_EmailServer As String = "http://application.example"
    Dim mstr_InitialCatalog As String = ""
    Dim mstr_MessengerServer As String = "application.example"
    Dim mstr_MessengerPort As String = "5000"
    Dim mstr_LicKey As String = ""
    Dim mstr_ConnectionString As String = ""
    Dim mstr_WebRoot As String = "http://rollout.example"
    Dim mstr_WebRootLocalPath As String = ""
    Dim mstr_WebServerDirectory As String = ""
    Dim mstr_WC_Username As String = ""
    Dim mint_WC_UserNum As Integer = 0
    Dim mint_ClientID As Integer = 0
    ''' <summary>
    ''' The default of 20 stays until a UserLicenses setting is loaded; an empty loaded value
    ''' becomes 0 in GetSettingValueObject, not 20.
    ''' </summary>
    Dim mint_UserLicenses As Integer = 20
    Dim mstr_FTPRoot As String = ""
    Dim mstr_FTPpathFromRootToCALLANIXFolder As String = ""
    Dim mstr_FTPUsername As String = ""
    Dim mstr_FTPPassword As String = ""

    Dim mstr_FTPRoot2 As String = ""
    Dim mstr_FTPPathFromRootToCALLANIXFolder2 As String = ""
    Dim mstr_FTPUsername2 As String = ""
    Dim mstr_FTPPassword2 As String = ""
    Dim mbol_FTPUseSSL2 As Boolean = False

    Dim mbol_FTPUseSSL As Boolean = False

    Dim mstr_DatabaseServer As String = ""
    Dim mstr_Username As String = ""
    Dim mstr_Pass As String = ""

    Dim mbol_EntityManagement As Boolean = False
    ''' <summary>
    ''' One backing field shared by both MaxEntiiesToManage and EntityManagementMaxEntities, so
    ''' setting either changes both.
    ''' </summary>
    Dim mint_MaxEntiiesToManage As Integer = 0

    Dim mbol_CMS As Boolean = False
    Dim mbol_eCommerce As Boolean = False
    Dim mbol_IsLegacyClient As Boolean = False

    Dim mstr_ROSqlUsername As String = ""
    Dim mstr_ROSqlPassword As String = ""

    Dim mstr_SSL_HTTPS_URL As String = ""
    Dim mstr_SLL_HTTP_URL As String = ""

    Dim mbol_Directory As Boolean = False
    Dim mbol_Calendar As Boolean = False
    Dim mbol_ENews As Boolean = False
    Dim mbol_Survey As Boolean = False
    Dim mbol_ReportWriter As Boolean = False
    Dim mbol_ProjectManagement As Boolean = False
    Dim mbol_Committees As Boolean = False

    Dim mstr_WC_Email As String = ""
    Dim mint_WC_UserRoleID As Integer = 0
    Dim mint_WC_DepartmentID As Integer = 0
    Dim mint_WC_SubDepartmentID As Integer = 0
    Dim mstr_WC_FullName As String = ""
    Dim mstr_WC_Password As String = ""
    Dim mstr_WC_LevelCode As String = ""
    Dim mstr_WC_UserRole As String = ""

    ''' <summary>
    ''' Endpoint defaults like this one and the other BelbeNix_Server_* fields are overwritten when
    ''' a setting with the matching property name is loaded.
    ''' </summary>
    Dim mstr_BelbeNix_Server_wsReports_EVRATOR_Reports As String = "https://wcws.example/WC_Login/EVRATOR_Reports.asmx"
    Dim mstr_BelbeNix_Server_ETWebService_Interface As String = "http://ws.exacttarget.com/ETWS/ETWS.asmx"
    Dim mstr_BelbeNix_Server_ws_WCWebControlServices_WCWebControlService As String = "http://rollout.example/CALLANIX/External/WCWebServices/WCWebControlService.asmx"
    Dim mstr_BelbeNix_Server_ws_WCExternalService_WCExternalService As String = "http://rollout.example/CALLANIX/External/WCWebServices/WCExternalService.asmx"

    Dim mstr_Server1_ServerName As String = ""
    Dim mstr_Server1_SharedFolderHTTPPath As String = ""
    Dim mstr_Server2_SharedFolderHTTPPath As String = ""
    Dim mstr_Server1_SharedFolderFTPRoot As String = ""
    Dim mstr_Server1_SharedFolderPathFromRootToSharedDirectory As String = ""
    Dim mstr_Server1_SharedFolderFTPUsername As String = ""
    Dim mstr_Server1_SharedFolderFTPPassword As String = ""
    Dim mstr_Server1_SharedFolderLocalPath As String = ""
    Dim mstr_Server1_AtlasBackOfficeSpaUrl As String = ""
    Dim mstr_Server2_AtlasBackOfficeSpaUrl As String = ""
    Dim mstr_Server1_Datacenter As String = ""
    Dim mstr_Server2_SharedFolderFTPRoot As String = ""
    Dim mstr_Server2_SharedFolderPathFromRootToSharedDirectory As String = ""
    Dim mstr_Server2_SharedFolderFTPUsername As String = ""
    Dim mstr_Server2_SharedFolderFTPPassword As String = ""
    Dim mstr_Server2_SharedFolderLocalPath As String = ""

    Dim mstr_BelbeNix_Server_ws_ZipCode_USZip As String = "http://www.webservicex.net/uszip.asmx"
    Dim mstr_BelbeNix_Server_ws_CapWiz_capwizxc As String = "http://capwiz.com/xcapi/"
    Dim mstr_Belbenix_NewsContentIDs As String = ""


    Dim mbol_CapWiz As Boolean = False
    Dim mbol_ZipCodeLookup As Boolean = False
    Dim mbol_Zip4Lookup As Boolean = False

    Dim mstr_BelbeNix_Server_ws_CapWiz_2_capwizxc As String = "https://ssl.capwiz.com/xcapi2_0/"
    Dim mstr_BelbeNix_Server_ws_CapWiz_3_capwizxc As String = "https://ssl.capwiz.com/xcapi2_0/"
    Dim mbol_WC_StandardVersion As Boolean = False
    Dim mint_WC_Corp_ProfileID As Integer = 0

    Dim mbol_WebsiteRootIsCALLANIXFolder As Boolean = False
    Dim mstr_BelbeNix_Server_ws_WCInternalService_WCInternalService As String = "http://rollout.example/CALLANIX/External/WCWebServices/WCInternalService.asmx"


    Dim mbol_Blog As Boolean = False
    Dim mbol_SocialNetwork As Boolean = False
    ''' <summary>
    ''' Holds a Double despite its prefix; the default is 5, and a loaded StorageSpace value is
    ''' converted to Double by GetSettingValueObject before it is assigned.
    ''' </summary>
    Dim mint_StorageSpace As Double = 5
    Dim mbol_URLManagement As Boolean = False
    Dim mbol_SEODirectory As Boolean = False
    Dim mbol_CMS2 As Boolean = False

    Dim mbol_UsesBeta As Boolean = False
    Dim mstr_BetaVersion As String = ""

    Dim mstr_BelbeNix_Server_net_authorize_api_Service As String = "https://api.authorize.net/soap/v1/Service.asmx"

    '5.5.2012
    Dim mbol_LegacyDirectory As Boolean = False

    Dim mbol_ToolboxFramework As Boolean = False

    Dim mbol_CGIGoCastEnabled As Boolean = False
    Dim mstr_CGIGoCastEncodedCustomerId As String = ""
    ''' <summary>
    ''' Starts as Nothing rather than empty so that SvmGuideId can tell a value never looked up from
    ''' a configured empty one; the config lookup runs only while this is Nothing.
    ''' </summary>
    Dim mstr_SvmGuideId As String = Nothing
    Dim mbol_Internal As Boolean = False

    ''' <summary>
    ''' Filled at the end of the remote load; the ProductLicenses getter replaces Nothing with an
    ''' empty list.
    ''' </summary>
    Private mobj_ProductLicenses As List(Of WelviNo.WC_ProductLicense)

    'WC_User_Settings
    Dim mstr_Profile_Search_Operator As String = ""
    ''' <summary>
    ''' One of the three user-scope names listed in GetSettingScope; its property setter also writes
    ''' into the Settings collection so that Save persists it.
    ''' </summary>
    Dim mstr_WPF_Theme As String = ""
    Dim mint_Home_Dashboard_Default_SelectedTabIndex As Integer = 0


    ''' <summary>
    ''' Service proxies here are created on first use and then cached for the life of the instance
    ''' by WCInternalService, WCExternalService, WCWebControlService and Interfax.
    ''' </summary>
    Private mobj_WCInternalService As ws_WCInternalService.WCInternalService
    Private mobj_WCExternalService As ws_WCExternalService.WCExternalService
    Private mobj_WCWebControlService As ws_WCWebControlService.WCWebControlService
    Private mobj_Interfax As wsinterfax.InterFax
    ''' <summary>
    ''' Created together with the instance and exposed through SecurityManager; it is declared
    ''' WithEvents, so Handles clauses in this class can bind to its events.
    ''' </summary>
    Private WithEvents mobj_SecurityManager As New WC_SecurityManager

    ''' <summary>
    ''' Loaded on the first read of SystemSettings; it stays Nothing if that load fails.
    ''' </summary>
    Private mobj_SystemSettings As TeltaTia.WC_SystemSettings = Nothing


#End Region

#Region "Shared Properties"

    ''' <summary>
    ''' Created when the type is first used. The getter may swap it for an instance held in ASP.NET
    ''' application state, and the setter replaces it outright.
    ''' </summary>
    Private Shared mobj_ApplicationInstance As New WC_ApplicationManager
    Public Shared Property ApplicationInstance() As WC_ApplicationManager
        Get

            ' The lookup runs only while the current instance has no connection string and a web
            ' request with application state is present. Outside a web host, or once a connection
            ' string comes from web.config or a loader, the current instance is returned
            ' unchanged.
            If mobj_ApplicationInstance.ConnectionString.Trim = "" AndAlso HttpContext.Current IsNot Nothing AndAlso HttpContext.Current.Application IsNot Nothing Then

                Dim bol_GetSettingsFromLocalMachine As Boolean = False

                ' An object stored earlier under WC_ApplicationInstance is reused only if it is a
                ' WC_ApplicationManager; any other object under that key is ignored and the
                ' license-key path is tried instead.
                If HttpContext.Current.Application("WC_ApplicationInstance") IsNot Nothing Then
                    If TypeOf HttpContext.Current.Application("WC_ApplicationInstance") Is WC_ApplicationManager Then
                        bol_GetSettingsFromLocalMachine = True
                    End If
                End If

                If bol_GetSettingsFromLocalMachine Then

                    mobj_ApplicationInstance = DirectCast(HttpContext.Current.Application("WC_ApplicationInstance"), WC_ApplicationManager)

                Else
                    ' Otherwise, a non-blank license key held in application state triggers a
                    ' remote settings load for that key.
                    If HttpContext.Current.Application("WC_LicKey") IsNot Nothing Then

                        Dim str_LIcKey As String = HttpContext.Current.Application("WC_LicKey").ToString

                        If str_LIcKey.Trim <> "" Then

                            ' The remote load writes into the shared instance, which is then
                            ' stored in application state under the key checked above, so later
                            ' requests can take the reuse branch.
                            WC_ApplicationManager.ApplicationInstance.PopulateApplicationSettingsFromRemoteServer(str_LIcKey)

                            HttpContext.Current.Application.Add("WC_ApplicationInstance", WC_ApplicationManager.ApplicationInstance)

                            ' Reading the entry back keeps the shared field and the
                            ' application-state entry pointing at the same object.
                            mobj_ApplicationInstance = DirectCast(HttpContext.Current.Application("WC_ApplicationInstance"), WC_ApplicationManager)

                        End If

                    End If

                End If

            End If

            Return mobj_ApplicationInstance
        End Get

        Set(value As WC_ApplicationManager)
            ' Assigning here does not touch application state, so in a web host with an empty
            ' connection string the next read can switch back to the stored instance.
            mobj_ApplicationInstance = value
        End Set
    End Property

#End Region

#Region "Properties"

    Public ReadOnly Property RemoteApplicationSettingsLoaded As Boolean
        Get
            Return mbol_RemoteApplicationSettingsLoaded
        End Get
    End Property

    Public ReadOnly Property LocalApplicationSettingsLoaded As Boolean
        Get
            Return mbol_LocalApplicationSettingsLoaded
        End Get
    End Property

    ''' <summary>
    ''' Replacing the collection changes what GetSettingsXML, Save, Item, GetApplicationSettingValue
    ''' and HasApplicationSettingValue see; LoadSettingsCollectionIfNecessary refills the collection
    ''' only when it is empty.
    ''' </summary>
    Public Property Settings As System.Collections.ObjectModel.Collection(Of WC_Setting)
        Get
            Return mobj_Settings
        End Get
        Set(value As System.Collections.ObjectModel.Collection(Of WC_Setting))
            mobj_Settings = value
        End Set
    End Property

    Public Property LocalSettingsStorageFolderPath As String
        Get
            ' A blank or whitespace-only value falls back to the Settings subfolder of
            ' ApplicationFolder, so an executable in folder D gives D\Settings.
            If mstr_LocalSettingsStorageFolderPath.Trim = String.Empty Then
                Return Me.ApplicationFolder.FullName & "\Settings"
            Else
                Return mstr_LocalSettingsStorageFolderPath
            End If
        End Get
        Set(value As String)
            mstr_LocalSettingsStorageFolderPath = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the path of WC_App.xml in the storage folder. If the folder or the file does not
    ''' exist, it creates them, writing the file as plain XML from the current Settings collection,
    ''' so callers get the path of an existing file unless creation throws.
    ''' </summary>
    Public Function GetLocalSettingsFileName() As String

        Dim obj_LocalSettingsDirInfo As New DirectoryInfo(Me.LocalSettingsStorageFolderPath)
        If Not obj_LocalSettingsDirInfo.Exists Then obj_LocalSettingsDirInfo.Create()
        Dim obj_LocalSettingsFileInfo As New FileInfo(obj_LocalSettingsDirInfo.FullName & "\WC_App.xml")
        Dim str_SettingsXML As String
        ' A newly created file is unencrypted; PopulateSettingsFromLocalMachine recognises this
        ' because the text contains the word setting, and a later Save overwrites it with
        ' encrypted text.
        If Not obj_LocalSettingsFileInfo.Exists Then
            Dim obj_SW As StreamWriter
            obj_SW = obj_LocalSettingsFileInfo.CreateText()
            str_SettingsXML = Me.GetSettingsXML
            obj_SW.Write(str_SettingsXML)
            obj_SW.Close()
        End If
        obj_LocalSettingsDirInfo = Nothing
        obj_LocalSettingsFileInfo = Nothing

        ' The result is rebuilt from the property rather than taken from the FileInfo, so it is
        ' the folder text plus \WC_App.xml; for example, a folder D:\Cfg gives D:\Cfg\WC_App.xml.
        GetLocalSettingsFileName = Me.LocalSettingsStorageFolderPath & "\WC_App.xml"
    End Function

    ''' <summary>
    ''' GetLocalSettingsFileName creates the file when it does not exist, so this reports whether
    ''' the file is there after that step; any I/O error from that step is thrown again to the
    ''' caller.
    ''' </summary>
    Public Function LocalSettingsFileExists() As Boolean

        Dim bol_Return As Boolean = False

        Try
            bol_Return = New FileInfo(GetLocalSettingsFileName()).Exists
        Catch ex As Exception
            Throw ex
        End Try

        LocalSettingsFileExists = bol_Return

    End Function


#End Region

#Region "Methods"

    ''' <summary>
    ''' Serialises only the Settings collection, one setting element per entry with name, scope and
    ''' value attributes, for example name WPF_Theme, scope User and value Dark. A property value
    ''' that never went through SetApplicationSettingValue or a user-setting setter is written as
    ''' whatever its entry holds, which is Nothing right after LoadSettingsCollectionIfNecessary.
    ''' </summary>
    Public Function GetSettingsXML() As String

        Dim sw As New System.IO.StringWriter
        Dim obj_XmlWriter As New System.Xml.XmlTextWriter(sw)

        ' Use indention for the xml output
        obj_XmlWriter.Formatting = System.Xml.Formatting.Indented

        ' Write the Xml declaration
        obj_XmlWriter.WriteStartDocument()

        ' Write the start of the wc_settings element
        obj_XmlWriter.WriteStartElement("wc_settings")

        ' Write Setting elements
        For Each obj_Setting As WC_Setting In Settings
            obj_XmlWriter.WriteStartElement("setting")
            obj_XmlWriter.WriteAttributeString("name", obj_Setting.Name)
            ' Scope is written as the enum member's name, such as Application or User.
            obj_XmlWriter.WriteAttributeString("scope", obj_Setting.Scope.ToString())
            ' CStr turns the stored value into text; a Boolean True becomes True, which
            ' GetSettingValueObject turns back into a Boolean when the file is loaded.
            obj_XmlWriter.WriteAttributeString("value", CStr(obj_Setting.Value))
            obj_XmlWriter.WriteEndElement()
        Next

        ' Close the wc_settings element
        obj_XmlWriter.WriteEndElement()

        ' Close the document, flushing the result to the StringWriter
        obj_XmlWriter.WriteEndDocument()

        ' Flush and close the XmlTextWriter object. This method is required to ensure
        ' that the underlying object (the StringWriter) gets all of the content before
        ' it is accessed
        obj_XmlWriter.Flush()
        obj_XmlWriter.Close()

        'Flush the content of the StringWriter object
        sw.Flush()

        ' Output the contents of the StringWriter, which will be the resulting XML
        Return sw.ToString

    End Function

    'Initiate Configuration Settings Collection
    Public Sub LoadSettingsCollectionIfNecessary()
        ' Runs only on an empty collection, so repeated calls add no duplicates. It adds one entry
        ' for every public property returned by reflection, including read-only ones, the indexed
        ' Item and the Shared ApplicationInstance.
        If Settings.Count = 0 Then
            For Each obj_PropInfo As System.Reflection.PropertyInfo In GetType(WC_ApplicationManager).GetProperties
                Dim obj_NewSetting As New WC_Setting
                obj_NewSetting.Name = obj_PropInfo.Name
                obj_NewSetting.Value = Nothing
                ' Scope is decided from the name alone by GetSettingScope.
                obj_NewSetting.Scope = GetSettingScope(obj_PropInfo.Name)
                Settings.Add(obj_NewSetting)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Copies a customer record, looked up by license key, into the shared instance, adds server 1
    ''' shared-folder details when the record names a server, and then rebuilds the connection
    ''' string.
    ''' </summary>
    Public Sub PopulateApplicationSettingsFromAppManager(LicenseKey As String)

        Try
            Dim obj_AppManagerCustomerManager As New WC_AppManager_CustomerManager
            Dim obj_AppManagerCustomer As TeltaTia.WC_AppManager_Customer
            ' Every public property of the customer record is copied by name, so only names that
            ' match a property of this class take effect; SetApplicationSettingValue ignores the
            ' rest.
            obj_AppManagerCustomer = obj_AppManagerCustomerManager.GetCustomerByLicKey(LicenseKey)
            For Each obj_PropertyInfo As System.Reflection.PropertyInfo In GetType(TeltaTia.WC_AppManager_Customer).GetProperties
                Dim str_PropertyName As String = obj_PropertyInfo.Name
                ' Values pass through without conversion, unlike in the remote and local loaders,
                ' so a value whose type does not match the target property is skipped without an
                ' error.
                Dim obj_Value As Object = obj_PropertyInfo.GetValue(obj_AppManagerCustomer)
                ApplicationInstance.SetApplicationSettingValue(str_PropertyName, obj_Value)
            Next
            ' Shared-folder details for server 1 are looked up only when the customer's server 1
            ' id is above zero; the server 2 back-office URL is fetched inside the same branch,
            ' using WebServer2ID.
            If obj_AppManagerCustomer.WebServer1ID > 0 Then
                ' These assignments go straight to the properties, not through
                ' SetApplicationSettingValue, so the Settings collection, and therefore any saved
                ' XML, does not receive them.
                ApplicationInstance.Server1_SharedFolderFTPRoot = obj_AppManagerCustomerManager.GetCustomerServerFieldValue(obj_AppManagerCustomer.WebServer1ID, "SharedFolderFTPRoot")
                ApplicationInstance.Server1_SharedFolderPathFromRootToSharedDirectory = obj_AppManagerCustomerManager.GetCustomerServerFieldValue(obj_AppManagerCustomer.WebServer1ID, "SharedFolderPathFromRootToSharedDirectory")
                ApplicationInstance.Server1_SharedFolderFTPUsername = obj_AppManagerCustomerManager.GetCustomerServerFieldValue(obj_AppManagerCustomer.WebServer1ID, "SharedFolderFTPUsername")
                ApplicationInstance.Server1_SharedFolderFTPPassword = obj_AppManagerCustomerManager.GetCustomerServerFieldValue(obj_AppManagerCustomer.WebServer1ID, "SharedFolderFTPPassword")
                ApplicationInstance.Server1_SharedFolderLocalPath = obj_AppManagerCustomerManager.GetCustomerServerFieldValue(obj_AppManagerCustomer.WebServer1ID, "SharedFolderLocalPath")
                ApplicationInstance.Server1_SharedFolderHTTPPath = obj_AppManagerCustomerManager.GetCustomerServerFieldValue(obj_AppManagerCustomer.WebServer1ID, "SharedFolderHTTPPath")
                ApplicationInstance.Server1_Datacenter = obj_AppManagerCustomerManager.GetCustomerServerFieldValue(obj_AppManagerCustomer.WebServer1ID, "Datacenter")
                ApplicationInstance.Server1_AtlasBackOfficeSpaUrl = obj_AppManagerCustomerManager.GetCustomerServerConfigValue(obj_AppManagerCustomer.WebServer1ID, "AtlasBackOfficeSpaUrl")
                ApplicationInstance.Server2_AtlasBackOfficeSpaUrl = obj_AppManagerCustomerManager.GetCustomerServerConfigValue(obj_AppManagerCustomer.WebServer2ID, "AtlasBackOfficeSpaUrl")
            End If
            ' Rebuilt after the copy so ConnectionString reflects the newly set DatabaseServer,
            ' InitialCatalog, Username and Password.
            SetConnectionString()
        Catch ex As Exception
            ' Any failure in the steps above is rethrown with the method name prefixed to the
            ' message and the original exception kept as the inner exception.
            Throw New Exception("Error calling PopulateApplicationSettingsFromAppManager " & ex.Message, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Loads application settings for a license key from the internal web service into the shared
    ''' instance, then rebuilds the connection string and fetches product licenses.
    ''' RemoteApplicationSettingsLoaded turns True only after all of these steps succeed.
    ''' </summary>
    Public Sub PopulateApplicationSettingsFromRemoteServer(Optional ByVal LicenseKey As String = "")

        ' Makes sure the Settings collection has entries, so each value set below is also copied
        ' into it.
        LoadSettingsCollectionIfNecessary()

        Dim str_LicKey As String = ""
        Dim dt_Settings As System.Data.DataTable

        ' A blank argument means the key is read from LicKey.txt beside the executable. The
        ' trimmed text must be longer than 10 characters, so a 10-character key is rejected and an
        ' 11-character key passes.
        If LicenseKey.Trim = "" Then
            Dim str_LicKeyFileName As String = ApplicationInstance.ApplicationFolder.FullName & "\LicKey.txt"
            If Not New FileInfo(str_LicKeyFileName).Exists Then
                Throw New Exception("License Key File Not Found")
            End If
            str_LicKey = My.Computer.FileSystem.ReadAllText(str_LicKeyFileName).Trim
            If str_LicKey.Length <= 10 Then
                Throw New Exception("License Key Not Valid")
            End If
        Else
            str_LicKey = LicenseKey
        End If

        dt_Settings = Nothing

        Try
            ' The encrypted call is tried first. Errors from the call, the decryption or the
            ' deserialisation are swallowed by the empty Catch and leave dt_Settings as Nothing.
            Dim str_EncryptedSettings As String = ApplicationInstance.WCInternalService.GetWCSettingsEncrypted(str_LicKey, "evrator_request")

            Dim obj_TextEncryption As New WC_TextEncryption

            Dim str_xml As String = obj_TextEncryption.Decrypt(str_EncryptedSettings)

            Dim ser As System.Xml.Serialization.XmlSerializer = New System.Xml.Serialization.XmlSerializer(GetType(DataSet))
            Dim ds As DataSet = Nothing

            Using obj_StringReader As New System.IO.StringReader(str_xml)
                Using obj_XmlReader As New System.Xml.XmlTextReader(obj_StringReader)
                    ' Clearing XmlResolver stops the reader from fetching external DTDs or
                    ' entities while the decrypted text is deserialised.
                    obj_XmlReader.XmlResolver = Nothing
                    ds = DirectCast(ser.Deserialize(obj_XmlReader), DataSet)
                End Using
            End Using
            dt_Settings = ds.Tables(0)
        Catch ex As Exception
        End Try


        ' Falls back to the unencrypted service call when the encrypted path produced no table; a
        ' failure here is not caught.
        If dt_Settings Is Nothing Then dt_Settings = ApplicationInstance.WCInternalService.GetWCSettings(str_LicKey, "evrator_request").Tables(0)

        Dim dr_Settings As System.Data.DataRow
        Dim dc_Field As System.Data.DataColumn

        ' Only the first row is read, and a table with no rows throws here. Each column name is
        ' treated as a property name; for example, a CustomerID column holding 42 becomes Integer
        ' 42 and is set on CustomerID.
        dr_Settings = dt_Settings.Rows(0)

        For Each dc_Field In dt_Settings.Columns
            Dim obj_Value As Object = GetSettingValueObject(dc_Field.ColumnName, dr_Settings(dc_Field.ColumnName))
            ApplicationInstance.SetApplicationSettingValue(dc_Field.ColumnName, obj_Value)
        Next

        Me.SetConnectionString()


        Dim obj_ProductLicenseManager As New WC_ProductLicenseManager()

        ' Product licenses are fetched only after the settings and the connection string are in
        ' place.
        ProductLicenses = obj_ProductLicenseManager.GetProductLicenses()


        mbol_RemoteApplicationSettingsLoaded = True

    End Sub

    ''' <summary>
    ''' Reads WC_App.xml, decides whether it is plain or encrypted, and applies each setting element
    ''' whose scope fits the requested retrieval type to the shared instance through
    ''' SetApplicationSettingValue.
    ''' </summary>
    Private Sub PopulateSettingsFromLocalMachine(ByVal SettingScopeRetrievalType As WC_Setting.WC_SettingScopeRetrievalType)
        LoadSettingsCollectionIfNecessary()
        Dim obj_XMLDoc As New XmlDocument
        Dim obj_TextEncryption As New WC_TextEncryption
        If Not Me.LocalSettingsFileExists() Then
            Throw New Exception("The local settings file does not exist at " & Me.GetLocalSettingsFileName)
        End If
        Dim str_Contents As String = My.Computer.FileSystem.ReadAllText(Me.GetLocalSettingsFileName)
        Dim bol_Decrypt As Boolean = True
        ' Text that contains setting, in any case, is taken as plain XML, and anything else is
        ' decrypted first; a file created by GetLocalSettingsFileName is plain, and one written by
        ' Save is encrypted.
        If str_Contents.ToLower.Contains("setting") Then
            bol_Decrypt = False
        End If
        ' The emptiness check uses the raw file text before any decryption, so a file of
        ' whitespace only fails here.
        If str_Contents.Trim = "" Then
            Throw New Exception("The local settings file is empty at " & Me.GetLocalSettingsFileName)
        End If

        Dim str_XMLText As String
        If bol_Decrypt Then
            str_XMLText = obj_TextEncryption.Decrypt(str_Contents)
        Else
            str_XMLText = str_Contents
        End If
        obj_XMLDoc.LoadXml(str_XMLText)

        ' Every setting element is visited and its name and value attributes are read; an element
        ' without a name or value attribute raises a null-reference error.
        For Each obj_XMLNode As XmlNode In obj_XMLDoc.GetElementsByTagName("setting")
            Dim str_Name As String = obj_XMLNode.Attributes("name").Value
            ' Both applies every entry, while Application and User keep only the entries whose
            ' GetSettingScope matches; for example, WPF_Theme is applied in a User load and
            ' skipped in an Application load.
            Select Case SettingScopeRetrievalType
                Case WC_Setting.WC_SettingScopeRetrievalType.Both
                    'load both the application and user settings from the xml file here
                    Dim obj_Value As Object = GetSettingValueObject(str_Name, obj_XMLNode.Attributes("value").Value)
                    ApplicationInstance.SetApplicationSettingValue(str_Name, obj_Value)
                Case WC_Setting.WC_SettingScopeRetrievalType.Application
                    'load the application related settings only
                    'Ensure that you are retrieving application settings
                    If GetSettingScope(str_Name) = WC_Setting.WC_SettingScope.Application Then
                        Dim obj_Value As Object = GetSettingValueObject(str_Name, obj_XMLNode.Attributes("value").Value)
                        ApplicationInstance.SetApplicationSettingValue(str_Name, obj_Value)
                    End If
                Case WC_Setting.WC_SettingScopeRetrievalType.User
                    If GetSettingScope(str_Name) = WC_Setting.WC_SettingScope.User Then
                        'load the user settings only
                        'Ensure that you are retrieving user settings
                        Dim obj_Value As Object = GetSettingValueObject(str_Name, obj_XMLNode.Attributes("value").Value)
                        ApplicationInstance.SetApplicationSettingValue(str_Name, obj_Value)
                    End If
            End Select
        Next

        ' User settings do not feed the connection string, so only Application and Both loads
        ' rebuild it.
        If SettingScopeRetrievalType = WC_Setting.WC_SettingScopeRetrievalType.Application Or SettingScopeRetrievalType = WC_Setting.WC_SettingScopeRetrievalType.Both Then
            SetConnectionString()
        End If

    End Sub

    ''' <summary>
    ''' Only this application-scope load sets LocalApplicationSettingsLoaded;
    ''' PopulateAllSettingsFromLocalMachine does not set it, even though it applies the same
    ''' entries.
    ''' </summary>
    Public Sub PopulateApplicationSettingsFromLocalMachine()
        Me.PopulateSettingsFromLocalMachine(WC_Setting.WC_SettingScopeRetrievalType.Application)
        mbol_LocalApplicationSettingsLoaded = True
    End Sub

    ''' <summary>
    ''' Applies only the three user-scope names and leaves the connection string and the loaded
    ''' flags unchanged.
    ''' </summary>
    Public Sub PopulateUserSettingsFromLocalMachine()
        Me.PopulateSettingsFromLocalMachine(WC_Setting.WC_SettingScopeRetrievalType.User)
    End Sub

    ''' <summary>
    ''' Applies every entry in the file regardless of scope and rebuilds the connection string.
    ''' </summary>
    Public Sub PopulateAllSettingsFromLocalMachine()
        Me.PopulateSettingsFromLocalMachine(WC_Setting.WC_SettingScopeRetrievalType.Both)
    End Sub

    ''' <summary>
    ''' Matches PropertyName against the public property names, ignoring case and surrounding
    ''' spaces, sets the value on the shared ApplicationInstance and then on the matching Settings
    ''' entry. A name that matches no property changes nothing.
    ''' </summary>
    Public Sub SetApplicationSettingValue(PropertyName As String, Value As Object)

        For Each obj_PropertyInfo As System.Reflection.PropertyInfo In GetType(WC_ApplicationManager).GetProperties
            If obj_PropertyInfo.Name.ToLower.Trim = PropertyName.ToLower.Trim Then
                Try
                    ' Reflection does no conversion, so the value must already have the property's
                    ' type, such as a boxed Integer for UserLicenses. A String there, a read-only
                    ' property such as IsEvratorAdmin, or a setter that throws makes SetValue
                    ' fail, and the catch then skips both the property and the Settings update.
                    obj_PropertyInfo.SetValue(ApplicationInstance, Value)
                    'Ensure that settings values in Settings collection match newly set property values
                    UpdateSettingsCollectionValue(PropertyName, Value)
                    Exit For
                Catch ex As Exception
                    'continue to next
                End Try
            End If
        Next

    End Sub

    ''' <summary>
    ''' The first entry whose name matches, ignoring case and spaces, receives the value; when no
    ''' entry matches, as when the collection is still empty, nothing changes.
    ''' </summary>
    Private Sub UpdateSettingsCollectionValue(SettingsName As String, Value As Object)
        For Each obj_Setting As WC_Setting In Me.Settings
            If obj_Setting.Name.ToLower.Trim = SettingsName.ToLower.Trim Then
                obj_Setting.Value = Value
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reads from the Settings collection, not from the property, so it returns Nothing for an
    ''' unknown name and also for a property whose value was never routed through
    ''' SetApplicationSettingValue or a user-setting setter.
    ''' </summary>
    Public Function GetApplicationSettingValue(PropertyName As String) As Object
        GetApplicationSettingValue = Nothing
        For Each obj_Setting As WC_Setting In Me.Settings
            If obj_Setting.Name.ToLower.Trim = PropertyName.ToLower.Trim Then
                GetApplicationSettingValue = obj_Setting.Value
                Exit For
            End If
        Next

    End Function

    ''' <summary>
    ''' True for any name that has an entry in the collection, even when the value is Nothing; once
    ''' the collection is loaded, that includes every public property name.
    ''' </summary>
    Public Function HasApplicationSettingValue(PropertyName As String) As Boolean
        HasApplicationSettingValue = False
        For Each obj_Setting As WC_Setting In Me.Settings
            If obj_Setting.Name.ToLower.Trim = PropertyName.ToLower.Trim Then
                Return True
            End If
        Next

    End Function

    ''' <summary>
    ''' Exactly three names, compared in lower case and trimmed, are user scope; every other name,
    ''' including unknown ones, is application scope.
    ''' </summary>
    Public Function GetSettingScope(SettingName As String) As WC_Setting.WC_SettingScope

        Select Case SettingName.ToLower.Trim
            Case "profile_search_operator", "wpf_theme", "home_dashboard_default_selectedtabindex"
                Return WC_Setting.WC_SettingScope.User
            Case Else
                Return WC_Setting.WC_SettingScope.Application
        End Select

    End Function

    ''' <summary>
    ''' Turns a loaded value into the type its property expects. Text that Boolean.TryParse accepts,
    ''' such as True or false, becomes a Boolean for any setting; otherwise the four integer
    ''' settings become Integer, with empty text giving 0, StorageSpace becomes Double, and any
    ''' other value is returned unchanged.
    ''' </summary>
    Private Function GetSettingValueObject(SettingName As String, Value As Object) As Object

        GetSettingValueObject = Value
        Try

            Dim bol_Result As Boolean
            ' The Boolean test runs before the name switch. A value such as 1 is not Boolean text
            ' for TryParse, so for UserLicenses it goes on to the switch and becomes Integer 1.
            If Boolean.TryParse(CStr(GetSettingValueObject), bol_Result) Then
                GetSettingValueObject = CBool(GetSettingValueObject)
            Else
                Select Case SettingName.ToLower.Trim
                    Case "userlicenses", "wc_corp_profileid", "home_dashboard_default_selectedtabindex", "customerid"
                        If Value.ToString = "" Then
                            GetSettingValueObject = 0
                        Else
                            ' Text such as 12 gives 12; text that cannot be converted, such as
                            ' abc, throws and is wrapped by the Catch below.
                            GetSettingValueObject = CType(Value, Integer)
                        End If
                    Case "storagespace"
                        ' Empty text is not handled specially here, so an empty StorageSpace value
                        ' fails the conversion and throws.
                        GetSettingValueObject = CType(Value, Double)
                End Select
            End If
        Catch ex As Exception
            ' Any conversion failure is reported with the setting name in the message.
            Throw New Exception("Error calling GetSettingValueObject on Setting " & SettingName & ".  " & ex.Message)
        End Try


    End Function

    ''' <summary>
    ''' Builds the main connection string from four properties: server S, catalog C, user U and
    ''' password P give Data Source=S;Initial Catalog=C;User ID=U;Password=P. During a web request,
    ''' a web.config ConnectionString still overrides this on the next read of the property.
    ''' </summary>
    Private Sub SetConnectionString()
        Me.ConnectionString = "Data Source=" & Me.DatabaseServer & ";Initial Catalog=" & Me.InitialCatalog & ";User ID=" & Me.Username & ";Password=" & Me.Password
    End Sub

    ''' <summary>
    ''' Writes the Settings collection as encrypted XML over WC_App.xml, replacing the earlier
    ''' contents; GetLocalSettingsFileName first makes sure the folder exists and may create a plain
    ''' file that this write then overwrites.
    ''' </summary>
    Public Sub Save()
        Dim str_Contents As String = Me.GetSettingsXML
        Dim obj_TextEncryption As New WC_TextEncryption
        Dim str_EncryptedContents As String = obj_TextEncryption.Encrypt(str_Contents)
        Dim str_FullFileName As String = Me.GetLocalSettingsFileName
        My.Computer.FileSystem.WriteAllText(str_FullFileName, str_EncryptedContents, False)
    End Sub

    ''' <summary>
    ''' Another name for Save, with the same behaviour.
    ''' </summary>
    Public Sub SaveSettings()
        Me.Save()
    End Sub

#End Region

    ''' <summary>
    ''' Reads go to the shared instance's Settings collection and writes go through
    ''' SetApplicationSettingValue, so assigning 30 to the UserLicenses item sets both the property
    ''' and its entry, while reading a name whose entry was never set returns Nothing.
    ''' </summary>
    Default Public Property Item(SettingName As String) As Object
        Get
            Return WC_ApplicationManager.ApplicationInstance.GetApplicationSettingValue(SettingName)
        End Get
        Set(value As Object)
            WC_ApplicationManager.ApplicationInstance.SetApplicationSettingValue(SettingName, value)
        End Set
    End Property


    Public ReadOnly Property ApplicationFolder As DirectoryInfo
        Get
            ' The folder of the running process's main executable, worked out again on each read;
            ' under a web host this is the host executable's folder rather than the site's folder.
            Dim fil_App As New FileInfo(Process.GetCurrentProcess.MainModule.FileName)
            Dim str_ApplicationFolder As String = fil_App.DirectoryName
            Return New DirectoryInfo(str_ApplicationFolder)
        End Get
    End Property


    Public Property CustomerID As Integer
        Get
            ' During a web request the CustomerID app setting, when present, replaces the field
            ' through CInt on every read, so a value set earlier is lost, and non-numeric text
            ' throws.
            If HttpContext.Current IsNot Nothing Then
                If System.Configuration.ConfigurationManager.AppSettings("CustomerID") IsNot Nothing Then
                    mint_CustomerID = CInt(System.Configuration.ConfigurationManager.AppSettings("CustomerID").ToString)
                End If
            End If
            Return mint_CustomerID
        End Get
        Set(value As Integer)
            mint_CustomerID = value
        End Set
    End Property

    Public Property AssemblyURL As String
        Get
            ' Same override rule as CustomerID: a present app setting wins on each read during a
            ' web request, and outside one the default or the last value set is returned.
            If HttpContext.Current IsNot Nothing Then
                If System.Configuration.ConfigurationManager.AppSettings("AssemblyURL") IsNot Nothing Then
                    mstr_AssemblyURL = System.Configuration.ConfigurationManager.AppSettings("AssemblyURL").ToString
                End If
            End If
            Return mstr_AssemblyURL
        End Get
        Set(value As String)
            mstr_AssemblyURL = value
        End Set


    End Property


    Public Property EmailServer As String
        Get
            ' Same override rule: during a web request the EmailServer app setting replaces the
            ' field on each read.
            If HttpContext.Current IsNot Nothing Then
                If System.Configuration.ConfigurationManager.AppSettings("EmailServer") IsNot Nothing Then
                    mstr_EmailServer = System.Configuration.ConfigurationManager.AppSettings("EmailServer").ToString
                End If
            End If
            Return mstr_EmailServer
        End Get
        Set(value As String)
            mstr_EmailServer = value
        End Set


    End Property

    Public Property InitialCatalog As String
        Get
            ' Same override rule; this value also feeds both SetConnectionString and
            ' ReadonlyConnectionString.
            If HttpContext.Current IsNot Nothing Then
                If System.Configuration.ConfigurationManager.AppSettings("InitialCatalog") IsNot Nothing Then
                    mstr_InitialCatalog = System.Configuration.ConfigurationManager.AppSettings("InitialCatalog").ToString
                End If
            End If
            Return mstr_InitialCatalog
        End Get
        Set(value As String)
            mstr_InitialCatalog = value
        End Set


    End Property

    ''' <summary>
    ''' Plain stored values with no web.config override; they change only through a loader or a
    ''' direct set.
    ''' </summary>
    Public Property MessengerServer As String
        Get
            Return mstr_MessengerServer
        End Get
        Set(value As String)
            mstr_MessengerServer = value
        End Set
    End Property
    Public Property MessengerPort As String
        Get
            Return mstr_MessengerPort
        End Get
        Set(value As String)
            mstr_MessengerPort = value
        End Set
    End Property

    Public Property LicKey As String
        Get
            ' Same override rule for LicKey; this property is separate from the key that
            ' ApplicationInstance reads from application state.
            If HttpContext.Current IsNot Nothing Then
                If System.Configuration.ConfigurationManager.AppSettings("LicKey") IsNot Nothing Then
                    mstr_LicKey = System.Configuration.ConfigurationManager.AppSettings("LicKey").ToString
                End If
            End If
            Return mstr_LicKey
        End Get
        Set(value As String)
            mstr_LicKey = value
        End Set


    End Property


    Public Property ConnectionString As String
        Get

            ' Two config sources are checked in order, so a connectionStrings entry named
            ' ConnectionString beats an app setting of that name, and either one overrides the
            ' value SetConnectionString built. ApplicationInstance treats an empty result as a
            ' sign that settings are not yet loaded.
            If HttpContext.Current IsNot Nothing Then
                If System.Configuration.ConfigurationManager.AppSettings("ConnectionString") IsNot Nothing Then
                    mstr_ConnectionString = System.Configuration.ConfigurationManager.AppSettings("ConnectionString")
                End If
                If System.Configuration.ConfigurationManager.ConnectionStrings("ConnectionString") IsNot Nothing Then
                    mstr_ConnectionString = System.Configuration.ConfigurationManager.ConnectionStrings("ConnectionString").ToString
                End If
            End If

            Return mstr_ConnectionString


        End Get
        Set(value As String)
            mstr_ConnectionString = value
        End Set


    End Property


    Public Property WebRoot As String
        Get
            ' An attached debugger takes precedence and forces a local host root, which also
            ' replaces the field; only when no debugger is attached does a web request check the
            ' WebRoot app setting.
            If (System.Diagnostics.Debugger.IsAttached()) Then
                mstr_WebRoot = "http://localhost.example"

            ElseIf HttpContext.Current IsNot Nothing Then

                If System.Configuration.ConfigurationManager.AppSettings("WebRoot") IsNot Nothing Then
                    mstr_WebRoot = System.Configuration.ConfigurationManager.AppSettings("WebRoot").ToString
                End If

            End If
            Return mstr_WebRoot
        End Get
        Set(value As String)
            mstr_WebRoot = value
        End Set
    End Property

    ''' <summary>
    ''' Same override rule: during a web request the WebRootLocalPath app setting replaces the field
    ''' on each read.
    ''' </summary>
    Public Property WebRootLocalPath As String
        Get

            If HttpContext.Current IsNot Nothing Then


                If System.Configuration.ConfigurationManager.AppSettings("WebRootLocalPath") IsNot Nothing Then
                    mstr_WebRootLocalPath = System.Configuration.ConfigurationManager.AppSettings("WebRootLocalPath").ToString
                End If
            End If

            Return mstr_WebRootLocalPath
        End Get
        Set(value As String)
            mstr_WebRootLocalPath = value
        End Set
    End Property

    Public Property LogExceptions As Boolean
        Get
            ' Only the text true, in any case, counts as True; a present key with any other text
            ' gives False, and a lookup error keeps the last value.
            Try
                If HttpContext.Current IsNot Nothing Then
                    If System.Configuration.ConfigurationManager.AppSettings("LogExceptions") IsNot Nothing Then
                        mbol_LogExceptions = (CStr(System.Configuration.ConfigurationManager.AppSettings("LogExceptions").ToLower) = "true")
                    End If
                End If
            Catch ex As Exception
            End Try
            Return mbol_LogExceptions
        End Get
        Set(value As Boolean)
            mbol_LogExceptions = value
        End Set
    End Property

    ''' <summary>
    ''' WebsiteRootIsCALLANIXFolder selects the prefix "/external" when True and "/callanix/external"
    ''' otherwise. The path properties below all follow this rule.
    ''' </summary>
    Public ReadOnly Property WebsiteRootFolder As String
        Get

            If ApplicationInstance.WebsiteRootIsCALLANIXFolder = True Then

                Return "/external"

            Else

                Return "/callanix/external"

            End If
        End Get
    End Property

    ''' <summary>
    ''' Returns the same text as WebsiteRootFolder for either flag value.
    ''' </summary>
    Public ReadOnly Property WebsiteRootRelativePathToExternalDirectory As String
        Get

            If ApplicationInstance.WebsiteRootIsCALLANIXFolder = True Then

                Return "/external"

            Else

                Return "/callanix/external"

            End If
        End Get
    End Property

    ''' <summary>
    ''' With WebRoot W and the flag False, this returns W/callanix/external; with the flag True it
    ''' returns W/external.
    ''' </summary>
    Public ReadOnly Property WebsiteFullPathToExternalDirectory As String
        Get

            If ApplicationInstance.WebsiteRootIsCALLANIXFolder = True Then

                Return WebRoot & "/external"

            Else

                Return WebRoot & "/callanix/external"

            End If
        End Get
    End Property

    ''' <summary>
    ''' Same rule as the WebRoot version, but prefixed with SSL_HTTPS_URL, so an empty SSL_HTTPS_URL
    ''' gives a path that starts with a slash.
    ''' </summary>
    Public ReadOnly Property WebsiteFullHTTPSPathToExternalDirectory As String
        Get

            If ApplicationInstance.WebsiteRootIsCALLANIXFolder = True Then

                Return SSL_HTTPS_URL & "/external"

            Else

                Return SSL_HTTPS_URL & "/callanix/external"

            End If
        End Get
    End Property


    ''' <summary>
    ''' The same two prefixes with /wcpages added; the Full and HTTPS variants below put WebRoot or
    ''' SSL_HTTPS_URL in front of this text.
    ''' </summary>
    Public ReadOnly Property WebsiteRootRelativePathToWCPagesDirectory As String
        Get

            If ApplicationInstance.WebsiteRootIsCALLANIXFolder = True Then

                Return "/external/wcpages"

            Else

                Return "/callanix/external/wcpages"

            End If
        End Get
    End Property

    Public ReadOnly Property WebsiteFullPathToWCPagesDirectory As String
        Get

            If ApplicationInstance.WebsiteRootIsCALLANIXFolder = True Then

                Return WebRoot & "/external/wcpages"

            Else

                Return WebRoot & "/callanix/external/wcpages"

            End If
        End Get
    End Property

    Public ReadOnly Property WebsiteFullHTTPSPathToWCPagesDirectory As String
        Get

            If ApplicationInstance.WebsiteRootIsCALLANIXFolder = True Then

                Return SSL_HTTPS_URL & "/external/wcpages"

            Else

                Return SSL_HTTPS_URL & "/callanix/external/wcpages"

            End If
        End Get
    End Property

    ''' <summary>
    ''' The wcpages2 folder follows the same prefix rule as wcpages.
    ''' </summary>
    Public ReadOnly Property WebsiteFullPathToWCPages2Directory As String
        Get

            If ApplicationInstance.WebsiteRootIsCALLANIXFolder = True Then

                Return WebRoot & "/external/wcpages2"

            Else

                Return WebRoot & "/callanix/external/wcpages2"

            End If
        End Get
    End Property

    Public ReadOnly Property WebsiteFullHTTPSPathToWCPages2Directory As String
        Get

            If ApplicationInstance.WebsiteRootIsCALLANIXFolder = True Then

                Return SSL_HTTPS_URL & "/external/wcpages2"

            Else

                Return SSL_HTTPS_URL & "/callanix/external/wcpages2"

            End If
        End Get
    End Property

    ''' <summary>
    ''' FolderName is added after a slash with no checks; for example, Forms with the flag True
    ''' gives W/external/Forms.
    ''' </summary>
    Public ReadOnly Property WebsiteFullPathToCustomWCPagesDirectory(FolderName As String) As String
        Get

            If ApplicationInstance.WebsiteRootIsCALLANIXFolder = True Then

                Return WebRoot & "/external/" & FolderName

            Else

                Return WebRoot & "/callanix/external/" & FolderName

            End If
        End Get
    End Property

    Public ReadOnly Property WebsiteFullHTTPSPathToCustomWCPagesDirectory(FolderName As String) As String
        Get

            If ApplicationInstance.WebsiteRootIsCALLANIXFolder = True Then

                Return SSL_HTTPS_URL & "/external/" & FolderName

            Else

                Return SSL_HTTPS_URL & "/callanix/external/" & FolderName

            End If
        End Get
    End Property

    ''' <summary>
    ''' The temporary-folder properties below all share this root-relative text, with only the
    ''' prefix varying.
    ''' </summary>
    Public ReadOnly Property WebsiteTMPFolder As String
        Get
            If ApplicationInstance.WebsiteRootIsCALLANIXFolder = True Then

                Return "/external/wccontrols/tmp"

            Else

                Return "/callanix/external/wccontrols/tmp"

            End If
        End Get
    End Property

    ''' <summary>
    ''' Returns exactly what WebsiteTMPFolder returns.
    ''' </summary>
    Public ReadOnly Property WebsiteRootRelativeTMPFolder As String
        Get
            Return Me.WebsiteTMPFolder
        End Get
    End Property

    Public ReadOnly Property WebsiteFullyQualifiedTMPFolder As String
        Get
            If ApplicationInstance.WebsiteRootIsCALLANIXFolder = True Then

                Return WebRoot & "/external/wccontrols/tmp"

            Else
                Return WebRoot & "/callanix/external/wccontrols/tmp"

            End If
        End Get
    End Property

    Public ReadOnly Property WebsiteFullyQualifiedHTTPSTMPFolder As String
        Get
            If ApplicationInstance.WebsiteRootIsCALLANIXFolder = True Then

                Return SSL_HTTPS_URL & "/external/wccontrols/tmp"

            Else
                Return SSL_HTTPS_URL & "/callanix/external/wccontrols/tmp"

            End If
        End Get
    End Property

    Public ReadOnly Property WebsiteTMPFolderRelativePath As String
        Get
            If ApplicationInstance.WebsiteRootIsCALLANIXFolder = True Then

                Return "/external/wccontrols/tmp"

            Else
                Return "/callanix/external/wccontrols/tmp"

            End If
        End Get
    End Property

    Public ReadOnly Property WebsiteTMPFolderActualPath As String
        Get

            If HttpContext.Current IsNot Nothing Then

                ' MapPath needs an application-relative path, so ~ is added unless it is already
                ' there; for example, /external/wccontrols/tmp becomes ~/external/wccontrols/tmp
                ' and maps under the site root.
                If Not Me.WebsiteTMPFolderRelativePath.StartsWith("~") Then

                    Return HttpContext.Current.Server.MapPath("~" & Me.WebsiteTMPFolderRelativePath)

                Else

                    Return HttpContext.Current.Server.MapPath(Me.WebsiteTMPFolderRelativePath)

                End If

            Else

                ' Outside a request, the path is built from WebServerDirectory with the
                ' "\callanix\external" segment.
                Return WebServerDirectory & "\callanix\external\wccontrols\tmp"

            End If

        End Get
    End Property

    ''' <summary>
    ''' Same override rule; this value is the base that WebsiteTMPFolderActualPath uses outside a
    ''' web request.
    ''' </summary>
    Public Property WebServerDirectory As String
        Get
            If HttpContext.Current IsNot Nothing Then
                If System.Configuration.ConfigurationManager.AppSettings("WebServerDirectory") IsNot Nothing Then
                    mstr_WebServerDirectory = System.Configuration.ConfigurationManager.AppSettings("WebServerDirectory").ToString
                End If
            End If
            Return mstr_WebServerDirectory
        End Get
        Set(value As String)
            mstr_WebServerDirectory = value
        End Set
    End Property

    ''' <summary>
    ''' Plain stored value; IsEvratorAdmin compares against it.
    ''' </summary>
    Public Property WC_Username As String
        Get
            Return mstr_WC_Username
        End Get
        Set(value As String)
            mstr_WC_Username = value
        End Set
    End Property
    Public ReadOnly Property IsEvratorAdmin As Boolean
        Get
            ' True only for one fixed account name, compared case-insensitively against the stored
            ' username field.
            Return String.Compare(mstr_WC_Username, "wlcadmin", True) = 0
        End Get
    End Property
    Public Property WC_UserNum As Integer
        Get
            Return mint_WC_UserNum
        End Get
        Set(value As Integer)
            mint_WC_UserNum = value
        End Set
    End Property

    Public Property ClientID As Integer
        Get
            Return mint_ClientID
        End Get
        Set(value As Integer)
            mint_ClientID = value
        End Set
    End Property

    Public Property UserLicenses As Integer
        Get
            Return mint_UserLicenses
        End Get
        Set(value As Integer)
            mint_UserLicenses = value
        End Set
    End Property

    ''' <summary>
    ''' This and the FTP properties that follow are plain stored values with no web.config override;
    ''' they change only through loaders or direct sets.
    ''' </summary>
    Public Property FTPRoot As String
        Get
            Return mstr_FTPRoot
        End Get
        Set(value As String)
            mstr_FTPRoot = value
        End Set
    End Property

    Public Property FTPpathFromRootToCALLANIXFolder As String
        Get
            Return mstr_FTPpathFromRootToCALLANIXFolder
        End Get
        Set(value As String)
            mstr_FTPpathFromRootToCALLANIXFolder = value
        End Set
    End Property

    Public Property FTPUsername As String
        Get
            Return mstr_FTPUsername
        End Get
        Set(value As String)
            mstr_FTPUsername = value
        End Set
    End Property
    Public Property FTPPassword As String
        Get
            Return mstr_FTPPassword
        End Get
        Set(value As String)
            mstr_FTPPassword = value
        End Set
    End Property

    ''' <summary>
    ''' A second FTP target, kept separate from the first; the properties ending in 2 never read the
    ''' first set.
    ''' </summary>
    Public Property FTPRoot2 As String
        Get
            Return mstr_FTPRoot2
        End Get
        Set(value As String)
            mstr_FTPRoot2 = value
        End Set
    End Property

    Public Property FTPPathFromRootToCALLANIXFolder2 As String
        Get
            Return mstr_FTPPathFromRootToCALLANIXFolder2
        End Get
        Set(value As String)
            mstr_FTPPathFromRootToCALLANIXFolder2 = value
        End Set
    End Property

    Public Property FTPUsername2 As String
        Get
            Return mstr_FTPUsername2
        End Get
        Set(value As String)
            mstr_FTPUsername2 = value
        End Set
    End Property
    Public Property FTPPassword2 As String
        Get
            Return mstr_FTPPassword2
        End Get
        Set(value As String)
            mstr_FTPPassword2 = value
        End Set
    End Property

    Public Property FTPUseSSL2 As Boolean
        Get
            Return mbol_FTPUseSSL2
        End Get
        Set(value As Boolean)
            mbol_FTPUseSSL2 = value
        End Set
    End Property

    Public Property FTPUseSSL As Boolean
        Get
            Return mbol_FTPUseSSL
        End Get
        Set(value As Boolean)
            mbol_FTPUseSSL = value
        End Set
    End Property

    ''' <summary>
    ''' Another name for DatabaseServer, so a loaded Host setting writes the database server.
    ''' </summary>
    Public Property Host As String
        Get
            Return Me.DatabaseServer
        End Get
        Set(value As String)
            Me.DatabaseServer = value
        End Set
    End Property


    Public Property DatabaseServer As String
        Get
            ' Same override rule: during a web request the DatabaseServer app setting replaces the
            ' field on each read.
            If HttpContext.Current IsNot Nothing Then
                If System.Configuration.ConfigurationManager.AppSettings("DatabaseServer") IsNot Nothing Then
                    mstr_DatabaseServer = System.Configuration.ConfigurationManager.AppSettings("DatabaseServer").ToString
                End If
            End If
            Return mstr_DatabaseServer
        End Get
        Set(value As String)
            mstr_DatabaseServer = value
        End Set
    End Property

    Public Property Username As String
        Get
            ' Same override rule for the SQL user name used by SetConnectionString.
            If HttpContext.Current IsNot Nothing Then
                If System.Configuration.ConfigurationManager.AppSettings("Username") IsNot Nothing Then
                    mstr_Username = System.Configuration.ConfigurationManager.AppSettings("Username").ToString
                End If
            End If
            Return mstr_Username
        End Get
        Set(value As String)
            mstr_Username = value
        End Set


    End Property

    Public Property Pass As String
        Get
            ' Same override rule; Password reads and writes through this property.
            If HttpContext.Current IsNot Nothing Then
                If System.Configuration.ConfigurationManager.AppSettings("Pass") IsNot Nothing Then
                    mstr_Pass = System.Configuration.ConfigurationManager.AppSettings("Pass").ToString
                End If
            End If
            Return mstr_Pass
        End Get
        Set(value As String)
            mstr_Pass = value
        End Set

    End Property

    ''' <summary>
    ''' The Password name used by SetConnectionString. Blank or whitespace-only assignments are
    ''' ignored, so a loaded empty password keeps the previous one.
    ''' </summary>
    Public Property Password As String
        Get
            Return Pass
        End Get
        Set(value As String)
            If value.Trim <> "" Then
                Pass = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Reads and writes EntityManagement, so both names share one value.
    ''' </summary>
    <Obsolete("Use WC_ProductLicenseManager.HasEntityManagement() instead")>
    Public Property EntityManagementEnabled As Boolean
        Get
            Return EntityManagement
        End Get
        Set(value As Boolean)
            EntityManagement = value
        End Set
    End Property
    <Obsolete("Use WC_ProductLicenseManager.HasEntityManagement() instead")>
    Public Property EntityManagement As Boolean
        Get
            ' CBool accepts True, False or numeric text from the app setting; any other text
            ' throws from this getter.
            If HttpContext.Current IsNot Nothing Then
                If System.Configuration.ConfigurationManager.AppSettings("EntityManagement") IsNot Nothing Then
                    mbol_EntityManagement = CBool(System.Configuration.ConfigurationManager.AppSettings("EntityManagement"))
                End If
            End If
            Return mbol_EntityManagement
        End Get
        Set(value As Boolean)
            mbol_EntityManagement = value
        End Set
    End Property
    ''' <summary>
    ''' Shares its backing field with MaxEntiiesToManage.
    ''' </summary>
    <Obsolete("Use WC_ProductLicenseManager.GetNumberOfEntitiesAllowed() instead")>
    Public Property EntityManagementMaxEntities As Integer
        Get
            Return mint_MaxEntiiesToManage
        End Get
        Set(value As Integer)
            mint_MaxEntiiesToManage = value
        End Set
    End Property
    <Obsolete("Use WC_ProductLicenseManager.GetNumberOfEntitiesAllowed() instead")>
    Public Property MaxEntiiesToManage As Integer
        Get
            Return mint_MaxEntiiesToManage
        End Get
        Set(value As Integer)
            mint_MaxEntiiesToManage = value
        End Set
    End Property

    ''' <summary>
    ''' The feature flags from here through Committees are plain stored Booleans, set by loaders
    ''' when a setting with the same name arrives.
    ''' </summary>
    Public Property CMS As Boolean
        Get
            Return mbol_CMS
        End Get
        Set(value As Boolean)
            mbol_CMS = value
        End Set
    End Property

    Public Property eCommerce As Boolean
        Get
            Return mbol_eCommerce
        End Get
        Set(value As Boolean)
            mbol_eCommerce = value
        End Set
    End Property

    Public Property IsLegacyClient As Boolean
        Get
            Return mbol_IsLegacyClient
        End Get
        Set(value As Boolean)
            mbol_IsLegacyClient = value
        End Set
    End Property

    Public Property ROSqlUsername As String
        Get
            ' Same override rule for the read-only credentials used by ReadonlyConnectionString.
            If HttpContext.Current IsNot Nothing Then
                If System.Configuration.ConfigurationManager.AppSettings("ROSqlusername") IsNot Nothing Then
                    mstr_ROSqlUsername = System.Configuration.ConfigurationManager.AppSettings("ROSqlusername")
                End If
            End If
            Return mstr_ROSqlUsername
        End Get
        Set(value As String)
            mstr_ROSqlUsername = value
        End Set
    End Property

    Public Property ROSqlPassword As String
        Get
            If HttpContext.Current IsNot Nothing Then
                If System.Configuration.ConfigurationManager.AppSettings("ROSqlPassword") IsNot Nothing Then
                    mstr_ROSqlPassword = System.Configuration.ConfigurationManager.AppSettings("ROSqlPassword")
                End If
            End If
            Return mstr_ROSqlPassword
        End Get
        Set(value As String)
            mstr_ROSqlPassword = value
        End Set
    End Property

    Public ReadOnly Property ReadonlyConnectionString As String
        Get
            ' Same layout as SetConnectionString, but it uses the read-only credentials and is
            ' built on every read, so it follows config overrides without a loader running.
            Return String.Format("Data Source={0};Initial Catalog={1};User ID={2};Password={3}", Me.DatabaseServer, Me.InitialCatalog, Me.ROSqlUsername, Me.ROSqlPassword)
        End Get
    End Property

    Public Property SSL_HTTPS_URL As String
        Get
            ' Same override rule; this value is the prefix for all the HTTPS path properties.
            If HttpContext.Current IsNot Nothing Then
                If System.Configuration.ConfigurationManager.AppSettings("SSL_HTTPS_URL") IsNot Nothing Then
                    mstr_SSL_HTTPS_URL = System.Configuration.ConfigurationManager.AppSettings("SSL_HTTPS_URL")
                End If
            End If
            Return mstr_SSL_HTTPS_URL
        End Get
        Set(value As String)
            mstr_SSL_HTTPS_URL = value
        End Set
    End Property

    Public Property SLL_HTTP_URL As String
        Get
            If HttpContext.Current IsNot Nothing Then
                ' Reads the app setting keyed SSL_HTTP_URL, even though the property is named
                ' SLL_HTTP_URL; a loaded setting has to use the property's spelling to reach it.
                If System.Configuration.ConfigurationManager.AppSettings("SSL_HTTP_URL") IsNot Nothing Then
                    mstr_SLL_HTTP_URL = System.Configuration.ConfigurationManager.AppSettings("SSL_HTTP_URL")
                End If
            End If
            Return mstr_SLL_HTTP_URL
        End Get
        Set(value As String)
            mstr_SLL_HTTP_URL = value
        End Set
    End Property

    Public Property Directory As Boolean
        Get
            Return mbol_Directory
        End Get
        Set(value As Boolean)
            mbol_Directory = value
        End Set
    End Property

    Public Property Calendar As Boolean
        Get
            Return mbol_Calendar
        End Get
        Set(value As Boolean)
            mbol_Calendar = value
        End Set
    End Property

    Public Property ENews As Boolean
        Get
            Return mbol_ENews
        End Get
        Set(value As Boolean)
            mbol_ENews = value
        End Set
    End Property

    Public Property Survey As Boolean
        Get
            Return mbol_Survey
        End Get
        Set(value As Boolean)
            mbol_Survey = value
        End Set
    End Property

    Public Property ReportWriter As Boolean
        Get
            Return mbol_ReportWriter
        End Get
        Set(value As Boolean)
            mbol_ReportWriter = value
        End Set
    End Property

    Public Property ProjectManagement As Boolean
        Get
            Return mbol_ProjectManagement
        End Get
        Set(value As Boolean)
            mbol_ProjectManagement = value
        End Set
    End Property

    Public Property Committees As Boolean
        Get
            Return mbol_Committees
        End Get
        Set(value As Boolean)
            mbol_Committees = value
        End Set
    End Property

    ''' <summary>
    ''' The user identity values from here through WC_UserRole are plain stored values, set by
    ''' loaders when a matching name arrives or by direct assignment.
    ''' </summary>
    Public Property WC_Email As String
        Get
            Return mstr_WC_Email
        End Get
        Set(value As String)
            mstr_WC_Email = value
        End Set
    End Property

    Public Property WC_UserRoleID As Integer
        Get
            Return mint_WC_UserRoleID
        End Get
        Set(value As Integer)
            mint_WC_UserRoleID = value
        End Set
    End Property

    Public Property WC_DepartmentID As Integer
        Get
            Return mint_WC_DepartmentID
        End Get
        Set(value As Integer)
            mint_WC_DepartmentID = value
        End Set
    End Property

    Public Property WC_SubDepartmentID As Integer
        Get
            Return mint_WC_SubDepartmentID
        End Get
        Set(value As Integer)
            mint_WC_SubDepartmentID = value
        End Set
    End Property

    Public Property WC_FullName As String
        Get
            Return mstr_WC_FullName
        End Get
        Set(value As String)
            mstr_WC_FullName = value
        End Set
    End Property

    Public Property WC_Password As String
        Get
            Return mstr_WC_Password
        End Get
        Set(value As String)
            mstr_WC_Password = value
        End Set
    End Property

    Public Property WC_LevelCode As String
        Get
            Return mstr_WC_LevelCode
        End Get
        Set(value As String)
            mstr_WC_LevelCode = value
        End Set
    End Property

    Public Property WC_UserRole As String
        Get
            Return mstr_WC_UserRole
        End Get
        Set(value As String)
            mstr_WC_UserRole = value
        End Set
    End Property

    ''' <summary>
    ''' The endpoint properties from here on return their field defaults until a setting with the
    ''' same name is loaded; WCExternalService and WCWebControlService read two of them when their
    ''' proxies are created.
    ''' </summary>
    Public Property BelbeNix_Server_wsReports_EVRATOR_Reports As String
        Get
            Return mstr_BelbeNix_Server_wsReports_EVRATOR_Reports
        End Get
        Set(value As String)
            mstr_BelbeNix_Server_wsReports_EVRATOR_Reports = value
        End Set
    End Property


    Public Property BelbeNix_Server_ETWebService_Interface As String
        Get
            Return mstr_BelbeNix_Server_ETWebService_Interface
        End Get
        Set(value As String)
            mstr_BelbeNix_Server_ETWebService_Interface = value
        End Set
    End Property

    Public Property BelbeNix_Server_ws_WCWebControlServices_WCWebControlService As String
        Get
            Return mstr_BelbeNix_Server_ws_WCWebControlServices_WCWebControlService
        End Get
        Set(value As String)
            mstr_BelbeNix_Server_ws_WCWebControlServices_WCWebControlService = value
        End Set
    End Property

    Public Property BelbeNix_Server_ws_WCExternalService_WCExternalService As String
        Get
            Return mstr_BelbeNix_Server_ws_WCExternalService_WCExternalService
        End Get
        Set(value As String)
            mstr_BelbeNix_Server_ws_WCExternalService_WCExternalService = value
        End Set
    End Property

    Public Property Server1_ServerName As String
        Get
            If HttpContext.Current IsNot Nothing Then
                ' Unlike the other config-backed getters, this one assigns even when the key is
                ' absent, so in a web request without a Server1_ServerName setting the result is
                ' Nothing.
                mstr_Server1_ServerName = System.Configuration.ConfigurationManager.AppSettings("Server1_ServerName")
            End If
            Return mstr_Server1_ServerName
        End Get
        Set(value As String)
            mstr_Server1_ServerName = value
        End Set
    End Property

    ''' <summary>
    ''' The shared-folder values from here through Server2_SharedFolderLocalPath are set for server
    ''' 1 by PopulateApplicationSettingsFromAppManager, or by any loader that supplies a matching
    ''' name.
    ''' </summary>
    Public Property Server1_SharedFolderHTTPPath As String
        Get
            Return mstr_Server1_SharedFolderHTTPPath
        End Get
        Set(value As String)
            mstr_Server1_SharedFolderHTTPPath = value
        End Set
    End Property
    Public Property Server2_SharedFolderHTTPPath As String
        Get
            Return mstr_Server2_SharedFolderHTTPPath
        End Get
        Set(value As String)
            mstr_Server2_SharedFolderHTTPPath = value
        End Set
    End Property

    Public Property Server1_SharedFolderFTPRoot As String
        Get
            Return mstr_Server1_SharedFolderFTPRoot
        End Get
        Set(value As String)
            mstr_Server1_SharedFolderFTPRoot = value
        End Set
    End Property

    Public Property Server1_SharedFolderPathFromRootToSharedDirectory As String
        Get
            Return mstr_Server1_SharedFolderPathFromRootToSharedDirectory
        End Get
        Set(value As String)
            mstr_Server1_SharedFolderPathFromRootToSharedDirectory = value
        End Set
    End Property

    Public Property Server1_SharedFolderFTPUsername As String
        Get
            Return mstr_Server1_SharedFolderFTPUsername
        End Get
        Set(value As String)
            mstr_Server1_SharedFolderFTPUsername = value
        End Set
    End Property

    Public Property Server1_SharedFolderFTPPassword As String
        Get
            Return mstr_Server1_SharedFolderFTPPassword
        End Get
        Set(value As String)
            mstr_Server1_SharedFolderFTPPassword = value
        End Set
    End Property

    Public Property Server1_SharedFolderLocalPath As String
        Get
            Return mstr_Server1_SharedFolderLocalPath
        End Get
        Set(value As String)
            mstr_Server1_SharedFolderLocalPath = value
        End Set
    End Property

    Public Property Server1_AtlasBackOfficeSpaUrl As String
        Get
            Return mstr_Server1_AtlasBackOfficeSpaUrl
        End Get
        Set(value As String)
            mstr_Server1_AtlasBackOfficeSpaUrl = value
        End Set
    End Property

    Public Property Server2_AtlasBackOfficeSpaUrl As String
        Get
            Return mstr_Server2_AtlasBackOfficeSpaUrl
        End Get
        Set(value As String)
            mstr_Server2_AtlasBackOfficeSpaUrl = value
        End Set
    End Property

    Public Property Server1_Datacenter As String
        Get
            Return mstr_Server1_Datacenter
        End Get
        Set(value As String)
            mstr_Server1_Datacenter = value
        End Set
    End Property

    Public Property Server2_SharedFolderFTPRoot As String
        Get
            Return mstr_Server2_SharedFolderFTPRoot
        End Get
        Set(value As String)
            mstr_Server2_SharedFolderFTPRoot = value
        End Set
    End Property

    Public Property Server2_SharedFolderPathFromRootToSharedDirectory As String
        Get
            Return mstr_Server2_SharedFolderPathFromRootToSharedDirectory
        End Get
        Set(value As String)
            mstr_Server2_SharedFolderPathFromRootToSharedDirectory = value
        End Set
    End Property

    Public Property Server2_SharedFolderFTPUsername As String
        Get
            Return mstr_Server2_SharedFolderFTPUsername
        End Get
        Set(value As String)
            mstr_Server2_SharedFolderFTPUsername = value
        End Set
    End Property

    Public Property Server2_SharedFolderFTPPassword As String
        Get
            Return mstr_Server2_SharedFolderFTPPassword
        End Get
        Set(value As String)
            mstr_Server2_SharedFolderFTPPassword = value
        End Set
    End Property

    Public Property Server2_SharedFolderLocalPath As String
        Get
            Return mstr_Server2_SharedFolderLocalPath
        End Get
        Set(value As String)
            mstr_Server2_SharedFolderLocalPath = value
        End Set
    End Property

    Public Property BelbeNix_Server_ws_ZipCode_USZip As String
        Get
            Return mstr_BelbeNix_Server_ws_ZipCode_USZip
        End Get
        Set(value As String)
            mstr_BelbeNix_Server_ws_ZipCode_USZip = value
        End Set
    End Property

    Public Property BelbeNix_Server_ws_CapWiz_capwizxc As String
        Get
            Return mstr_BelbeNix_Server_ws_CapWiz_capwizxc
        End Get
        Set(value As String)
            mstr_BelbeNix_Server_ws_CapWiz_capwizxc = value
        End Set
    End Property

    Public Property Belbenix_NewsContentIDs As String
        Get
            Return mstr_Belbenix_NewsContentIDs
        End Get
        Set(value As String)
            mstr_Belbenix_NewsContentIDs = value
        End Set
    End Property

    Public Property CapWiz As Boolean
        Get
            Return mbol_CapWiz
        End Get
        Set(value As Boolean)
            mbol_CapWiz = value
        End Set
    End Property

    Public Property ZipCodeLookup As Boolean
        Get
            Return mbol_ZipCodeLookup
        End Get
        Set(value As Boolean)
            mbol_ZipCodeLookup = value
        End Set
    End Property

    Public Property Zip4Lookup As Boolean
        Get
            Return mbol_Zip4Lookup
        End Get
        Set(value As Boolean)
            mbol_Zip4Lookup = value
        End Set
    End Property

    Public Property BelbeNix_Server_ws_CapWiz_2_capwizxc As String
        Get
            Return mstr_BelbeNix_Server_ws_CapWiz_2_capwizxc
        End Get
        Set(value As String)
            mstr_BelbeNix_Server_ws_CapWiz_2_capwizxc = value
        End Set
    End Property

    Public Property BelbeNix_Server_ws_CapWiz_3_capwizxc As String
        Get
            Return mstr_BelbeNix_Server_ws_CapWiz_3_capwizxc
        End Get
        Set(value As String)
            mstr_BelbeNix_Server_ws_CapWiz_3_capwizxc = value
        End Set
    End Property

    Public Property WC_StandardVersion As Boolean
        Get
            Return mbol_WC_StandardVersion
        End Get
        Set(value As Boolean)
            mbol_WC_StandardVersion = value
        End Set
    End Property

    ''' <summary>
    ''' The config value is used only while the field is zero or negative, so a positive value from
    ''' a loader or setter is kept; non-numeric config text makes CType throw.
    ''' </summary>
    Public Property WC_Corp_ProfileID As Integer
        Get
            If HttpContext.Current IsNot Nothing Then

                If mint_WC_Corp_ProfileID <= 0 Then
                    If System.Configuration.ConfigurationManager.AppSettings("WC_Corp_ProfileID") IsNot Nothing Then
                        mint_WC_Corp_ProfileID = CType(System.Configuration.ConfigurationManager.AppSettings("WC_Corp_ProfileID").ToString, Integer)
                    End If
                End If


            End If
            Return mint_WC_Corp_ProfileID
        End Get
        Set(value As Integer)
            mint_WC_Corp_ProfileID = value
        End Set
    End Property

    ''' <summary>
    ''' Decides which prefix every website path property above uses; during a web request the config
    ''' value is applied again on each read, and CBool throws on text it cannot convert.
    ''' </summary>
    Public Property WebsiteRootIsCALLANIXFolder As Boolean
        Get
            If HttpContext.Current IsNot Nothing Then
                If System.Configuration.ConfigurationManager.AppSettings("WebsiteRootIsCALLANIXFolder") IsNot Nothing Then
                    mbol_WebsiteRootIsCALLANIXFolder = CBool(System.Configuration.ConfigurationManager.AppSettings("WebsiteRootIsCALLANIXFolder"))
                End If
            End If
            Return mbol_WebsiteRootIsCALLANIXFolder
        End Get
        Set(value As Boolean)
            mbol_WebsiteRootIsCALLANIXFolder = value
        End Set
    End Property

    Public Property BelbeNix_Server_ws_WCInternalService_WCInternalService As String
        Get
            Return mstr_BelbeNix_Server_ws_WCInternalService_WCInternalService
        End Get
        Set(value As String)
            mstr_BelbeNix_Server_ws_WCInternalService_WCInternalService = value
        End Set
    End Property


    Public Property Blog As Boolean
        Get
            Return mbol_Blog
        End Get
        Set(value As Boolean)
            mbol_Blog = value
        End Set
    End Property

    Public Property SocialNetwork As Boolean
        Get
            Return mbol_SocialNetwork
        End Get
        Set(value As Boolean)
            mbol_SocialNetwork = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as a Double; loaded text is converted by GetSettingValueObject, so a value such as
    ''' 7.5 arrives as 7.5.
    ''' </summary>
    Public Property StorageSpace As Double
        Get
            Return mint_StorageSpace
        End Get
        Set(value As Double)
            mint_StorageSpace = value
        End Set
    End Property

    Public Property URLManagement As Boolean
        Get
            Return mbol_URLManagement
        End Get
        Set(value As Boolean)
            mbol_URLManagement = value
        End Set
    End Property

    Public Property SEODirectory As Boolean
        Get
            Return mbol_SEODirectory
        End Get
        Set(value As Boolean)
            mbol_SEODirectory = value
        End Set
    End Property


    Public Property CMS2 As Boolean
        Get
            Return mbol_CMS2
        End Get
        Set(value As Boolean)
            mbol_CMS2 = value
        End Set
    End Property

    Public Property UsesBeta As Boolean
        Get
            Return mbol_UsesBeta
        End Get
        Set(value As Boolean)
            mbol_UsesBeta = value
        End Set
    End Property

    ''' <summary>
    ''' Plain stored value with no config override, kept next to UsesBeta.
    ''' </summary>
    Public Property BetaVersion As String
        Get
            Return mstr_BetaVersion
        End Get
        Set(value As String)
            mstr_BetaVersion = value
        End Set
    End Property

    Public Property BelbeNix_Server_net_authorize_api_Service As String
        Get
            Return mstr_BelbeNix_Server_net_authorize_api_Service
        End Get
        Set(value As String)
            mstr_BelbeNix_Server_net_authorize_api_Service = value
        End Set
    End Property

    '5.5.2012
    Public Property LegacyDirectory As Boolean
        Get
            Return mbol_LegacyDirectory
        End Get
        Set(value As Boolean)
            mbol_LegacyDirectory = value
        End Set
    End Property

    Public Property ToolboxFramework As Boolean
        Get
            Return mbol_ToolboxFramework
        End Get
        Set(value As Boolean)
            mbol_ToolboxFramework = value
        End Set
    End Property

    Public Property CGIGoCastEnabled As Boolean
        Get
            ' A config value that CBool cannot convert is ignored, and the last stored value is
            ' returned.
            If HttpContext.Current IsNot Nothing Then
                If System.Configuration.ConfigurationManager.AppSettings("CGIGoCastEnabled") IsNot Nothing Then
                    Try
                        mbol_CGIGoCastEnabled = CBool(System.Configuration.ConfigurationManager.AppSettings("CGIGoCastEnabled"))
                    Catch ex As Exception
                        'Do nothing
                    End Try
                End If
            End If

            Return mbol_CGIGoCastEnabled
        End Get
        Set(value As Boolean)
            mbol_CGIGoCastEnabled = value
        End Set
    End Property

    Public Property CGIGoCastEncodedCustomerId As String
        Get


            ' Same override rule; a conversion error keeps the last stored value.
            If HttpContext.Current IsNot Nothing Then
                If System.Configuration.ConfigurationManager.AppSettings("CGIGoCastEncodedCustomerId") IsNot Nothing Then
                    Try
                        mstr_CGIGoCastEncodedCustomerId = CStr(System.Configuration.ConfigurationManager.AppSettings("CGIGoCastEncodedCustomerId"))
                    Catch ex As Exception
                        'Do nothing
                    End Try
                End If
            End If

            Return mstr_CGIGoCastEncodedCustomerId
        End Get
        Set(value As String)
            mstr_CGIGoCastEncodedCustomerId = value
        End Set
    End Property


    Public Property SvmGuideId As String
        Get

            ' The config lookup runs only while the field is Nothing, so once a value is found or
            ' set it stays; assigning Nothing turns the lookup back on.
            If (mstr_SvmGuideId Is Nothing) Then
                If HttpContext.Current IsNot Nothing Then
                    If System.Configuration.ConfigurationManager.AppSettings("SvmGuideId") IsNot Nothing Then
                        Try
                            mstr_SvmGuideId = CStr(System.Configuration.ConfigurationManager.AppSettings("SvmGuideId"))
                        Catch ex As Exception
                            'Do nothing
                        End Try
                    End If
                End If
            End If

            Return mstr_SvmGuideId
        End Get
        Set(value As String)
            mstr_SvmGuideId = value
        End Set
    End Property


    Public Property Internal As Boolean
        Get
            ' Same override rule: during a web request CBool applies the Internal app setting on
            ' each read, and text it cannot convert throws.
            If HttpContext.Current IsNot Nothing Then
                If System.Configuration.ConfigurationManager.AppSettings("Internal") IsNot Nothing Then
                    mbol_Internal = CBool(System.Configuration.ConfigurationManager.AppSettings("Internal"))
                End If
            End If
            Return mbol_Internal
        End Get
        Set(value As Boolean)
            mbol_Internal = value
        End Set
    End Property

    Public ReadOnly Property IsCALLANIXVersion2WebsiteImplementation As Boolean
        Get
            ' Reads the fields, not the properties. A WebsiteRootIsCALLANIXFolder value from
            ' web.config counts only after that property has been read once.
            If Me.mbol_URLManagement Or Me.mbol_WebsiteRootIsCALLANIXFolder Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public Property ProductLicenses As List(Of WelviNo.WC_ProductLicense)
        Set(value As List(Of WelviNo.WC_ProductLicense))
            mobj_ProductLicenses = value
        End Set
        Get
            ' Never returns Nothing: if the list is Nothing it is replaced by a new empty list,
            ' which later reads reuse.
            If mobj_ProductLicenses Is Nothing Then mobj_ProductLicenses = New List(Of WelviNo.WC_ProductLicense)
            Return mobj_ProductLicenses
        End Get
    End Property

#Region "User Settings"

    'WC_User_Settings
    Public Property Profile_Search_Operator As String
        Get
            Return mstr_Profile_Search_Operator
        End Get
        Set(value As String)
            mstr_Profile_Search_Operator = value
            ' Copying into Settings lets Save persist this user-scope value even when it is set
            ' directly rather than through SetApplicationSettingValue.
            Me.UpdateSettingsCollectionValue("Profile_Search_Operator", value)
        End Set
    End Property

    Public Property WPF_Theme As String
        Get
            Return mstr_WPF_Theme
        End Get
        Set(value As String)
            mstr_WPF_Theme = value
            ' Same copying into the Settings collection as Profile_Search_Operator.
            Me.UpdateSettingsCollectionValue("WPF_Theme", value)
        End Set
    End Property

    Public Property Home_Dashboard_Default_SelectedTabIndex As Integer
        Get
            Return mint_Home_Dashboard_Default_SelectedTabIndex
        End Get
        Set(value As Integer)
            mint_Home_Dashboard_Default_SelectedTabIndex = value
            ' The Integer itself is stored in the entry; after a save and a local load,
            ' GetSettingValueObject converts the text back to an Integer.
            Me.UpdateSettingsCollectionValue("Home_Dashboard_Default_SelectedTabIndex", value)
        End Set
    End Property

#End Region

#Region "WebPreferences Methods"

    ''' <summary>
    ''' Returns the named column from the top row of WebSettings as a value of ExpectedType. The
    ''' field name is placed into the query text exactly as given, so Theme gives Select Top 1 Theme
    ''' From WebSettings.
    ''' </summary>
    Public Function GetWebPreference(WebPreferenceFieldName As String, ExpectedType As WC_Data.ExpectedType) As Object

        Try
            ' WC_Data is created with an empty argument and disposed once the scalar has been
            ' read.
            Dim obj_DataConnection As New WC_Data("")
            Dim obj_Result As Object = obj_DataConnection.ExecuteScalarCommand("Select Top 1 " & WebPreferenceFieldName & " From WebSettings", ExpectedType, Nothing, Nothing)
            obj_DataConnection.Dispose()
            Return obj_Result
        Catch ex As Exception
            Throw ex
        End Try

    End Function

#End Region

#Region "ApplicationPreferences Methods"

    ''' <summary>
    ''' Same pattern as GetWebPreference, reading from the Settings table instead of WebSettings.
    ''' </summary>
    Public Function GetApplicationPreference(ApplicationPreferenceFieldName As String, ExpectedType As WC_Data.ExpectedType) As Object

        Try
            Dim obj_DataConnection As New WC_Data("")
            Dim obj_Result As Object = obj_DataConnection.ExecuteScalarCommand("Select Top 1 " & ApplicationPreferenceFieldName & " From Settings", ExpectedType, Nothing, Nothing)
            obj_DataConnection.Dispose()
            Return obj_Result
        Catch ex As Exception
            Throw ex
        End Try

    End Function

#End Region

#Region "Web Service Instances"

    ''' <summary>
    ''' Creates the internal service proxy on the first call and reuses it afterwards; unlike
    ''' WCExternalService and WCWebControlService, it assigns no Url from a property of this class.
    ''' </summary>
    Public Function WCInternalService() As ws_WCInternalService.WCInternalService
        If mobj_WCInternalService Is Nothing Then
            Dim obj_WebServiceLocater As New WC_WebserviceLocator
            Try
                mobj_WCInternalService = New ws_WCInternalService.WCInternalService

                mobj_WCInternalService.AllowAutoRedirect = True
                ' SetWebServiceURLs(False) runs after construction; if any step in this block
                ' fails, it is called again with True before the first error is reported.
                obj_WebServiceLocater.SetWebServiceURLs(False)
            Catch ex As Exception
                Try
                    obj_WebServiceLocater.SetWebServiceURLs(True)
                Catch ex2 As Exception
                    ' If that second call fails, its exception is thrown instead of the first one.
                    Throw ex2
                End Try
                Throw New Exception("There was an error trying to connect to the web service located at " & ApplicationInstance.WCInternalService.Url & "." & vbCrLf & vbCrLf & "Details:  " & ex.Message)
            End Try
        End If
        WCInternalService = mobj_WCInternalService

    End Function

    Public Function WCExternalService() As ws_WCExternalService.WCExternalService
        If mobj_WCExternalService Is Nothing Then
            Dim obj_WebServiceLocater As New WC_WebserviceLocator
            Try
                mobj_WCExternalService = New ws_WCExternalService.WCExternalService

                mobj_WCExternalService.AllowAutoRedirect = True
                ' The endpoint comes from the matching settings property, so settings must be
                ' loaded before the first call for a loaded endpoint to be used; later changes to
                ' that property do not reach the cached proxy.
                mobj_WCExternalService.Url = ApplicationInstance.BelbeNix_Server_ws_WCExternalService_WCExternalService
                obj_WebServiceLocater.SetWebServiceURLs(False)
            Catch ex As Exception
                Try
                    obj_WebServiceLocater.SetWebServiceURLs(True)
                Catch ex2 As Exception
                    Throw ex2
                End Try
                Throw New Exception("There was an error trying to connect to the web service located at " & ApplicationInstance.WCExternalService.Url & "." & vbCrLf & vbCrLf & "Details:  " & ex.Message)
            End Try
        End If
        WCExternalService = mobj_WCExternalService
    End Function

    Public Function WCWebControlService() As ws_WCWebControlService.WCWebControlService
        If mobj_WCWebControlService Is Nothing Then
            Dim obj_WebServiceLocater As New WC_WebserviceLocator
            Try
                mobj_WCWebControlService = New ws_WCWebControlService.WCWebControlService

                mobj_WCWebControlService.AllowAutoRedirect = True
                ' Same rule as WCExternalService: the URL is fixed when the proxy is first
                ' created.
                mobj_WCWebControlService.Url = ApplicationInstance.BelbeNix_Server_ws_WCWebControlServices_WCWebControlService
                obj_WebServiceLocater.SetWebServiceURLs(False)
            Catch ex As Exception
                Try
                    obj_WebServiceLocater.SetWebServiceURLs(True)
                Catch ex2 As Exception
                    Throw ex2
                End Try
                Throw New Exception("There was an error trying to connect to the web service located at " & ApplicationInstance.WCWebControlService.Url & "." & vbCrLf & vbCrLf & "Details:  " & ex.Message)
            End Try
        End If
        WCWebControlService = mobj_WCWebControlService
    End Function

    ''' <summary>
    ''' Created on first use and reused, at the InterFaxURL app setting when it is set.
    ''' </summary>
    Public Function Interfax() As wsinterfax.InterFax
        If mobj_Interfax Is Nothing Then
            Dim sInterFaxURL As String = System.Configuration.ConfigurationManager.AppSettings("InterFaxURL")
            mobj_Interfax = New wsinterfax.InterFax
            If sInterFaxURL IsNot Nothing Then mobj_Interfax.Url = sInterFaxURL
        End If
        Return mobj_Interfax
    End Function

#End Region

    ''' <summary>
    ''' Replaces the instance created with the class; handlers bound through WithEvents follow the
    ''' new object.
    ''' </summary>
    Public Property SecurityManager As WC_SecurityManager
        Get
            Return mobj_SecurityManager
        End Get
        Set(value As WC_SecurityManager)
            mobj_SecurityManager = value
        End Set
    End Property

    Public Property SystemSettings As TeltaTia.WC_SystemSettings
        Get
            If mobj_SystemSettings Is Nothing Then
                Try
                    Dim obj_SystemSettingsManager As New WC_SystemSettingsManager()
                    ' The first entry of the system settings list is kept. Any failure, including
                    ' an empty list, is swallowed and leaves the field Nothing, so the next read
                    ' tries the load again.
                    mobj_SystemSettings = obj_SystemSettingsManager.GetSettingsList()(0)
                Catch ex As Exception
                End Try

            End If
            Return mobj_SystemSettings
        End Get
        Set(value As TeltaTia.WC_SystemSettings)
            mobj_SystemSettings = value
        End Set
    End Property

End Class
