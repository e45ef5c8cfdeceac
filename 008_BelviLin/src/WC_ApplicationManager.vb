' Holds one process-wide set of configuration values, each a public property backed by a private
' field, and mirrors them in a Settings collection of name, scope and value entries. Values come
' from a customer record looked up by license key, from a remote service that returns a DataSet
' (encrypted call first, plain call as fallback), or from a local XML file that may be encrypted.
' Every load path goes through SetApplicationSettingValue, which finds a property by
' case-insensitive name through reflection, converts the value, sets it on the shared
' ApplicationInstance and updates the matching collection entry. LoadSettingsCollectionIfNecessary
' has to build the collection before values can be mirrored, and Save writes the collection, not
' the fields, back to disk encrypted. Application-scope loads end by rebuilding ConnectionString
' from the server, catalog, user and password properties.
Imports System.IO
Imports System.Xml
Imports System.Net
Imports System.Security.Cryptography


''' <summary>
''' Most members read or write the shared ApplicationInstance rather than Me. Any other instance
''' still changes the shared fields, while collection lookups use its own Settings.
''' </summary>
Public Class WC_ApplicationManager

    ''' <summary>
    ''' Empty constructor. The shared instance below is created when the type is first used, and
    ''' every field starts from its declared default.
    ''' </summary>
    Sub New()

    End Sub

#Region "Singleton Properties"
    ''' <summary>
    ''' Shared and settable. SetApplicationSettingValue, Item and the WebsiteRootFolder checks all
    ''' go through whatever instance this holds, so assigning a new one discards every loaded value
    ''' at once.
    ''' </summary>
    Public Shared Property ApplicationInstance As WC_ApplicationManager = New WC_ApplicationManager

#End Region

#Region "Private or Protected Variables and Settings"
    ''' <summary>
    ''' Starts empty. LoadSettingsCollectionIfNecessary fills it with one entry per public property.
    ''' GetApplicationSettingValue, GetSettingsXML and Save work only on this collection, never on
    ''' the fields.
    ''' </summary>
    Private mobj_Settings As New System.Collections.ObjectModel.Collection(Of WC_Setting)

    ''' <summary>
    ''' An empty or whitespace value means the LocalSettingsStorageFolderPath getter falls back to
    ''' the Settings folder beside the executable.
    ''' </summary>
    Private mstr_LocalSettingsStorageFolderPath As String = ""
    Private mstr_ApplicationFolder As String = ""
    ''' <summary>
    ''' Backing field shared by AssemblyURL_2 and AssemblyURL, so writing either changes both.
    ''' </summary>
    Private mstr_AssemblyURL_2 As String = "http://development.vendor.example/app_server.exe"
    Private mstr_EmailServer As String = "http://application.vendor.example"
    Private mstr_InitialCatalog As String = ""
    Private mstr_MessengerServer As String = "application.vendor.example"
    ''' <summary>
    ''' Kept as text. GetSettingValueObject has no integer rule for this name, so a loaded value
    ''' stays a string.
    ''' </summary>
    Private mstr_MessengerPort As String = "5000"
    Private mstr_LicKey As String = ""
    Private mstr_ConnectionString As String = ""
    Private mstr_WebRoot As String = "http://CWTDB.vendor.example"
    Private mstr_WebServerDirectory As String = ""
    Private mstr_WC_Username As String = ""
    Private mint_WC_UserNum As Integer = 0
    ''' <summary>
    ''' Backing field for both CustomerID and ClientID.
    ''' </summary>
    Private mint_CustomerID As Integer = 0
    ''' <summary>
    ''' Default of 20 applies until a load supplies UserLicenses. An empty loaded value becomes 0,
    ''' not 20.
    ''' </summary>
    Private mint_UserLicenses As Integer = 20
    Private mstr_FTPRoot As String = ""
    Private mstr_FTPpathFromRootToCALLANIXFolder As String = ""
    Private mstr_FTPUsername As String = ""
    Private mstr_FTPPassword As String = ""
    Private mstr_FTPRoot2 As String = ""
    Private mstr_FTPPathFromRootToCALLANIXFolder2 As String = ""
    Private mstr_FTPUsername2 As String = ""
    Private mstr_FTPPassword2 As String = ""
    Private mbol_FTPUseSSL2 As Boolean = False
    Private mbol_FTPUseSSL As Boolean = False
    Private mstr_DatabaseServer As String = ""
    Private mstr_Username As String = ""
    ''' <summary>
    ''' Backing field for both Pass and Password. SetConnectionString reads it through Password.
    ''' </summary>
    Private mstr_Pass As String = ""
    ''' <summary>
    ''' Shared by EntityManagementEnabled and EntityManagement, as mint_MaxEntitiesToManage is
    ''' shared by EntityManagementMaxEntities and MaxEntitiesToManage.
    ''' </summary>
    Private mbol_EntityManagement As Boolean = False
    Private mint_MaxEntitiesToManage As Integer = 0
    Private mbol_CMS As Boolean = False
    Private mbol_eCommerce As Boolean = False ' is not in the web services
    Private mbol_FullWC As Boolean = False
    Private mstr_ROSqlUsername As String = ""
    Private mstr_ROSqlPassword As String = ""
    Private mstr_SSL_HTTPS_URL As String = ""
    Private mstr_SLL_HTTP_URL As String = ""
    Private mbol_Directory As Boolean = False
    Private mbol_Calendar As Boolean = False
    Private mbol_ENews As Boolean = False
    Private mbol_Survey As Boolean = False
    Private mbol_ReportWriter As Boolean = False
    Private mbol_ProjectManagement As Boolean = False
    Private mbol_Committees As Boolean = False
    Private mstr_WC_Email As String = ""
    Private mint_WC_UserRoleID As Integer = 0
    Private mint_WC_DepartmentID As Integer = 0
    Private mint_WC_SubDepartmentID As Integer = 0
    Private mstr_WC_FullName As String = ""
    Private mstr_WC_Password As String = ""
    Private mstr_WC_LevelCode As String = ""
    Private mstr_WC_UserRole As String = ""

    ''' <summary>
    ''' Endpoint defaults. Each is overwritten whenever a loaded setting or remote column carries
    ''' the matching property name.
    ''' </summary>
    Private mstr_BelbeNix_Server_wsReports_EVRATOR_Reports As String = "https://wcws.vendor.example/WC_Login/EVRATOR_Reports.asmx"
    Private mstr_BelbeNix_Server_ETWebService_Interface As String = "http://ws.exacttarget.com/ETWS/ETWS.asmx"
    Private mstr_BelbeNix_Server_ws_WCWebControlServices_WCWebControlService As String = "http://rollout.vendor.example/CALLANIX/External/WCWebServices/WCWebControlService.asmx"
    Private mstr_BelbeNix_Server_ws_WCExternalService_WCExternalService As String = "http://rollout.vendor.example/CALLANIX/External/WCWebServices/WCExternalService.asmx"


    Private mstr_Server1_SharedFolderHTTPPath As String = ""
    Private mstr_Server2_SharedFolderHTTPPath As String = ""

    Private mstr_Server1_SharedFolderFTPRoot As String = ""
    Private mstr_Server1_SharedFolderPathFromRootToSharedDirectory As String = ""
    Private mstr_Server1_SharedFolderFTPUsername As String = ""
    Private mstr_Server1_SharedFolderFTPPassword As String = ""
    Private mstr_Server1_SharedFolderLocalPath As String = ""
    Private mstr_Server2_SharedFolderFTPRoot As String = ""
    Private mstr_Server2_SharedFolderPathFromRootToSharedDirectory As String = ""
    Private mstr_Server2_SharedFolderFTPUsername As String = ""
    Private mstr_Server2_SharedFolderFTPPassword As String = ""
    Private mstr_Server2_SharedFolderLocalPath As String = ""

    Private mstr_BelbeNix_Server_ws_ZipCode_USZip As String = "http://www.webservicex.net/uszip.asmx"
    Private mstr_BelbeNix_Server_ws_CapWiz_capwizxc As String = "http://capwiz.com/xcapi/"

    Private mstr_Belbenix_NewsContentIDs As String = ""
    Private mbol_CapWiz As Boolean = False
    Private mbol_ZipCodeLookup As Boolean = False
    Private mbol_Zip4Lookup As Boolean = False

    Private mstr_BelbeNix_Server_ws_CapWiz_2_capwizxc As String = "https://ssl.capwiz.com/xcapi2_0/"
    Private mstr_BelbeNix_Server_ws_CapWiz_3_capwizxc As String = "https://ssl.capwiz.com/xcapi2_0/"

    Private mbol_WC_StandardVersion As Boolean = False
    Private mint_WC_Corp_ProfileID As Integer = 0

    Private mbol_WebsiteRootIsCALLANIXFolder As Boolean = False

    ''' <summary>
    ''' Read once, when WCInternalService first creates its proxy. Changing it later does not move
    ''' an existing proxy.
    ''' </summary>
    Private mstr_BelbeNix_Server_ws_WCInternalService_WCInternalService As String = "http://rollout.vendor.example/CALLANIX/External/WCWebServices/WCInternalService.asmx"

    Private mbol_Blog As Boolean = False
    Private mbol_SocialNetwork As Boolean = False
    ''' <summary>
    ''' Declared Double despite its prefix. GetSettingValueObject converts the loaded "storagespace"
    ''' value with CType to Double.
    ''' </summary>
    Private mint_StorageSpace As Double = 5
    Private mbol_URLManagement As Boolean = False
    Private mbol_SEODirectory As Boolean = False

    Private mbol_CMS2 As Boolean = False
    Private mbol_UsesBeta As Boolean = False
    Private mstr_BetaVersion As String = ""


    Private mstr_BelbeNix_Server_net_authorize_api_Service As String = "https://api.authorize.net/soap/v1/Service.asmx"
    Private mbol_LegacyDirectory As Boolean = False
    Private mbol_ToolboxFramework As Boolean = False
    Private mbol_Internal As Boolean = False

    ''' <summary>
    ''' These three fields hold the only names GetSettingScope reports as User scope. Their property
    ''' setters also update the collection directly.
    ''' </summary>
    Private mstr_Profile_Search_Operator As String = ""
    Private mstr_WPF_Theme As String = ""
    Private mint_Home_Dashboard_Default_SelectedTabIndex As Integer = 0


#End Region

#Region "Properties"

    ''' <summary>
    ''' Assigning a new empty collection makes the next LoadSettingsCollectionIfNecessary call
    ''' rebuild the entries with Nothing values.
    ''' </summary>
    Public Property Settings() As System.Collections.ObjectModel.Collection(Of WC_Setting)
        Get
            Return mobj_Settings
        End Get
        Set(ByVal value As System.Collections.ObjectModel.Collection(Of WC_Setting))
            mobj_Settings = value
        End Set
    End Property

    ''' <summary>
    ''' For an executable in C:\App with no override set, this returns C:\App\Settings. Any
    ''' non-blank value is returned untrimmed and exactly as assigned.
    ''' </summary>
    Public Property LocalSettingsStorageFolderPath As String
        Get
            If mstr_LocalSettingsStorageFolderPath.Trim = String.Empty Then
                Return ApplicationFolder.FullName & "\Settings"
            Else
                Return mstr_LocalSettingsStorageFolderPath
            End If
        End Get
        Set(value As String)
            mstr_LocalSettingsStorageFolderPath = value
        End Set
    End Property
    ''' <summary>
    ''' Creates the folder if needed and, when WC_App.xml is absent, seeds it with the current
    ''' collection as plain, unencrypted XML. Callers can then read the returned path at once. Save
    ''' later overwrites the seed with encrypted text.
    ''' </summary>
    Public Function GetLocalSettingsFileName() As String
        Dim objDir As New DirectoryInfo(Me.LocalSettingsStorageFolderPath)
        If objDir.Exists = False Then
            objDir.Create()
        End If
        ' The file name is fixed, so every manager that uses the same storage folder shares one
        ' file.
        Dim objFileInfo As New FileInfo(objDir.FullName & "\WC_App.xml")
        If Not objFileInfo.Exists() Then
            ' CreateText writes UTF-8. The seed is plain XML, which the loader recognizes because
            ' its text contains "setting".
            Dim objStreamWriter As StreamWriter = objFileInfo.CreateText()
            ' Write char.
            Dim strXML As String = GetSettingsXML()

            objStreamWriter.Write(strXML)
            ' Close the stream:
            objStreamWriter.Close()
        End If
        objDir = Nothing
        objFileInfo = Nothing

        ' Rebuilds the path from the property rather than from objDir.FullName. Both come from the
        ' same folder string, so they point to the same file.
        Return LocalSettingsStorageFolderPath & "\WC_App.xml"
    End Function
    ''' <summary>
    ''' GetLocalSettingsFileName creates the file when it is missing, so this returns True unless
    ''' creating the file failed or it was removed in between. Errors from that creation reach the
    ''' caller.
    ''' </summary>
    Public Function LocalSettingsFileExists() As Boolean
        Dim bolReturn As Boolean = False

        Try

            Dim objFileInfo As FileInfo = New FileInfo(Me.GetLocalSettingsFileName())
            bolReturn = objFileInfo.Exists()
        Catch ex As Exception
            Throw ex
        End Try

        Return bolReturn

    End Function
    ''' <summary>
    ''' Writes an indented document with a wc_settings root and one setting element per collection
    ''' entry. For example: name="WPF_Theme" scope="User" value="Dark". The scope is the enum member
    ''' name. An empty collection yields only the root element, whose name still contains "setting".
    ''' </summary>
    Public Function GetSettingsXML() As String

        Dim sw As New StringWriter
        Dim xml As New XmlTextWriter(sw)
        xml.Formatting = Formatting.Indented
        xml.WriteStartDocument()

        xml.WriteStartElement("wc_settings")

        ' Order follows the collection. When two alias properties share one field, both entries
        ' are written, and the later one wins on reload.
        For Each objSetting In Me.Settings

            xml.WriteStartElement("setting")
            xml.WriteAttributeString("name", objSetting.Name)
            xml.WriteAttributeString("scope", objSetting.Scope.ToString)
            xml.WriteAttributeString("value", objSetting.Value)
            xml.WriteEndElement()

        Next

        xml.WriteEndElement()

        xml.WriteEndDocument()

        ' The writer has to be flushed and closed before the StringWriter is read, or buffered
        ' text would be missing from the result.
        xml.Flush()
        xml.Close()
        sw.Flush()

        Return sw.ToString

    End Function
    ''' <summary>
    ''' Runs only when the collection is empty, so existing entries and their values are kept.
    ''' Reflection returns every public instance property, including read-only and computed ones
    ''' such as ApplicationFolder, WebsiteRootFolder, Settings, SecurityManager and the Item
    ''' indexer, and each alias gets its own entry.
    ''' </summary>
    Public Sub LoadSettingsCollectionIfNecessary()
        If Me.Settings.Count = 0 Then

            For Each objProperty As System.Reflection.PropertyInfo In GetType(WC_ApplicationManager).GetProperties

                Dim objWC_Setting As New WC_Setting
                objWC_Setting.Name = objProperty.Name
                objWC_Setting.Value = Nothing
                objWC_Setting.Scope = GetSettingScope(objProperty.Name)

                Me.Settings.Add(objWC_Setting)

            Next

        End If
    End Sub
    ''' <summary>
    ''' Copies each public property of the customer record into the manager property with the same
    ''' name. Names with no matching property are skipped silently. This method does not build the
    ''' collection first, so entries are updated only if they already exist. Any failure is rethrown
    ''' with a message prefix and the original as inner exception.
    ''' </summary>
    Public Sub PopulateApplicationSettingsFromAppManager(LicenseKey As String)
        Try
            Dim objCustomer As WC_AppManager_Customer = New WC_AppManager_CustomerManager().GetCustomerByLicKey(LicenseKey)
            For Each pi As System.Reflection.PropertyInfo In GetType(WC_AppManager_Customer).GetProperties

                Dim strPropertyName As String = pi.Name
                Dim objValue As Object = pi.GetValue(objCustomer)

                ApplicationInstance.SetApplicationSettingValue(strPropertyName, objValue)

            Next


            SetConnectionString()
        Catch ex As Exception
            Throw New Exception("Error calling PopulateApplicationSettingsFromAppManager " & ex.Message, ex)

        End Try
    End Sub
    ''' <summary>
    ''' Builds the collection, then gets the license key from the argument or from LicKey.txt beside
    ''' the executable. A key from the file must be longer than 10 characters after trimming, so 10
    ''' characters are rejected and 11 accepted. A key passed as an argument is used without that
    ''' check.
    ''' </summary>
    Public Sub PopulateApplicationSettingsFromRemoteServer(Optional LicenseKey As String = "")

        LoadSettingsCollectionIfNecessary()

        Dim strLicenseKey As String = ""
        If LicenseKey.Trim = "" Then
            Dim strPath As String = ApplicationInstance.ApplicationFolder.FullName & "\LicKey.txt"
            Dim objFileInfo As New FileInfo(strPath)
            If Not objFileInfo.Exists Then
                Throw New Exception("License Key File Not Found")
            End If
            strLicenseKey = My.Computer.FileSystem.ReadAllText(strPath).Trim()

            If strLicenseKey.Length <= 10 Then
                Throw New Exception("License Key Not Valid")
            End If
        Else
            strLicenseKey = LicenseKey
        End If

        Dim objDataTable As DataTable = Nothing

        Try
            ' Transition to TLS 1.2
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls Or SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls12
            Dim strEncryptedSettingsSet As String = ApplicationInstance.WCInternalService().GetWCSettingsEncrypted(strLicenseKey, "evrator_request")
            ' decrypt 

            Dim objTextEncryption As WC_TextEncryption = New WC_TextEncryption
            ' The decrypted text must be an XmlSerializer-serialized DataSet, and only its first
            ' table is used.
            Dim strSetDataSetXML As String = objTextEncryption.Decrypt(strEncryptedSettingsSet)
            Dim ser As New System.Xml.Serialization.XmlSerializer(GetType(DataSet))

            ' Deserialize the reader set into an Dataset
            Dim set0 As DataSet = Nothing
            Using objStringReader As New System.IO.StringReader(strSetDataSetXML)

                Using objXMLReader As New System.Xml.XmlTextReader(objStringReader)
                    set0 = CType(ser.Deserialize(objXMLReader), DataSet)
                End Using

            End Using
            ' Any exception in this block leaves objDataTable as Nothing. That silently triggers
            ' the unencrypted call below instead of surfacing the error.
            objDataTable = set0.Tables(0)

        Catch

        End Try


        ' The fallback call is outside any Try, so its failures reach the caller.
        If objDataTable Is Nothing Then
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls Or SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls12
            objDataTable = ApplicationInstance.WCInternalService().GetWCSettings(strLicenseKey, "evrator_request").Tables(0)
        End If
        ' Only the first row is used. A table with no rows throws here before any value is
        ' applied.
        Dim objDataRow As DataRow = objDataTable.Rows(0)

        ' Every column name is treated as a setting name. Its value is normalized by
        ' GetSettingValueObject and then converted again to the target property type inside
        ' SetApplicationSettingValue.
        For Each objColumn As System.Data.DataColumn In objDataTable.Columns

            Dim objValue As Object = Me.GetSettingValueObject(objColumn.ColumnName, objDataRow(objColumn.ColumnName))
            ApplicationInstance.SetApplicationSettingValue(objColumn.ColumnName, objValue)


        Next


        ' Runs after all columns are applied, so DatabaseServer, InitialCatalog, Username and
        ' Password already hold their remote values.
        SetConnectionString()

    End Sub

    ''' <summary>
    ''' Loads the local file and applies either every setting element or only those whose name
    ''' GetSettingScope assigns to the requested scope. The scope attribute stored in the file is
    ''' never read.
    ''' </summary>
    Private Sub PopulateSettingsFromLocalMachine(SettingScopeRetrievalType As WC_Setting.WC_SettingScopeRetrievalType)

        LoadSettingsCollectionIfNecessary()

        Dim objXMLDocument As New XmlDocument()
        Dim objTextEncryption As WC_TextEncryption = New WC_TextEncryption

        ' Calling LocalSettingsFileExists creates a plain seed file when none exists, so this
        ' throw is reached only if creation failed.
        If Me.LocalSettingsFileExists = False Then
            Throw New Exception("The local settings file does not exist at " & Me.GetLocalSettingsFileName())
        End If

        Dim strXML As String = My.Computer.FileSystem.ReadAllText(GetLocalSettingsFileName())
        Dim bolDecryption As Boolean = True
        ' The test is a case-insensitive search for "setting". Plain files always contain it
        ' through the root name wc_settings, even with no entries. Text without it is assumed to
        ' be encrypted output from Save.
        If strXML.ToLower.Contains("setting") Then bolDecryption = False

        ' Checked after the encryption test but before decrypting. An empty file fails the
        ' "setting" test and would otherwise be sent to Decrypt.
        If strXML.Trim = "" Then
            Throw New Exception("The local settings file is empty at " & Me.GetLocalSettingsFileName())
        End If

        Dim strDecryptedXML As String
        If bolDecryption Then
            strDecryptedXML = objTextEncryption.Decrypt(strXML)
        Else
            strDecryptedXML = strXML
        End If

        objXMLDocument.LoadXml(strDecryptedXML)
        Dim objXMLNode As XmlNode

        ' Each setting element needs both a name and a value attribute. If either is missing, its
        ' lookup returns Nothing, and reading .Value then throws.
        For Each objXMLNode In objXMLDocument.GetElementsByTagName("setting")

            Dim strPropertyName As String = objXMLNode.Attributes("name").Value

            Select Case SettingScopeRetrievalType

                ' Both applies every entry, whatever its scope.
                Case WC_Setting.WC_SettingScopeRetrievalType.Both

                    Dim objValue As Object = Me.GetSettingValueObject(strPropertyName, objXMLNode.Attributes("value").Value)
                    ApplicationInstance.SetApplicationSettingValue(strPropertyName, objValue)

                Case WC_Setting.WC_SettingScopeRetrievalType.Application

                    If GetSettingScope(strPropertyName) = WC_Setting.WC_SettingScope.Application Then

                        Dim objValue As Object = Me.GetSettingValueObject(strPropertyName, objXMLNode.Attributes("value").Value)
                        ApplicationInstance.SetApplicationSettingValue(strPropertyName, objValue)

                    End If

                Case WC_Setting.WC_SettingScopeRetrievalType.User

                    If GetSettingScope(strPropertyName) = WC_Setting.WC_SettingScope.User Then

                        Dim objValue As Object = Me.GetSettingValueObject(strPropertyName, objXMLNode.Attributes("value").Value)
                        ApplicationInstance.SetApplicationSettingValue(strPropertyName, objValue)

                    End If

            End Select

        Next

        ' The connection string is rebuilt only when application-scope values may have changed,
        ' since no User-scope name feeds it.
        If SettingScopeRetrievalType = WC_Setting.WC_SettingScopeRetrievalType.Application Or SettingScopeRetrievalType = WC_Setting.WC_SettingScopeRetrievalType.Both Then
            Me.SetConnectionString()
        End If

    End Sub
    ''' <summary>
    ''' Loads only application-scope settings from the local file and then rebuilds
    ''' ConnectionString.
    ''' </summary>
    Public Sub PopulateApplicationSettingsFromLocalMachine()

        PopulateSettingsFromLocalMachine(WC_Setting.WC_SettingScopeRetrievalType.Application)

    End Sub
    ''' <summary>
    ''' Loads only the three user-scope settings and leaves ConnectionString untouched.
    ''' </summary>
    Public Sub PopulateUserSettingsFromLocalMachine()

        PopulateSettingsFromLocalMachine(WC_Setting.WC_SettingScopeRetrievalType.User)

    End Sub
    ''' <summary>
    ''' Loads every setting from the local file and then rebuilds ConnectionString.
    ''' </summary>
    Public Sub PopulateAllSettingsFromLocalMachine()

        PopulateSettingsFromLocalMachine(WC_Setting.WC_SettingScopeRetrievalType.Both)

    End Sub
    ''' <summary>
    ''' Scans the public properties for a case-insensitive, trimmed name match, and stops at the
    ''' first one. A name with no matching property does nothing. Integer, Boolean and Double
    ''' targets are converted with CType first, so "25" becomes 25 and Nothing becomes 0. An empty
    ''' string sent to an integer target throws. A read-only property such as ApplicationFolder
    ''' cannot be set through PropertyInfo.SetValue and throws.
    ''' </summary>
    Public Sub SetApplicationSettingValue(PropertyName As String, Value As Object)

        For Each objProperty As System.Reflection.PropertyInfo In GetType(WC_ApplicationManager).GetProperties

            If objProperty.Name.ToLower.Trim = PropertyName.ToLower.Trim Then

                Select Case objProperty.PropertyType.Name

                    Case "Int32"
                        Value = CType(Value, Integer)

                    Case "Boolean"
                        Value = CType(Value, Boolean)

                    Case "Double"
                        Value = CType(Value, Double)

                End Select

                ' The value is always set on the shared instance, whichever instance this method
                ' was called on.
                objProperty.SetValue(ApplicationInstance, Value, Nothing)

                ' Passes the name as given rather than the property's own name. Matching is
                ' case-insensitive, so the same collection entry is found either way.
                UpdateSettingsCollectionValue(PropertyName, Value)

                Return
            End If
        Next


    End Sub
    ''' <summary>
    ''' Updates only the first matching entry. Before the collection is loaded there is nothing to
    ''' match, and the value is kept only in the field.
    ''' </summary>
    Private Sub UpdateSettingsCollectionValue(SettingsName As String, Value As Object)
        For Each ObjSetting As WC_Setting In Me.Settings

            If ObjSetting.Name.ToLower.Trim = SettingsName.ToLower.Trim Then

                ObjSetting.Value = Value

                Return
            End If
        Next
    End Sub
    ''' <summary>
    ''' Reads from the collection, not the property. It returns Nothing before the collection is
    ''' loaded, and for most properties it misses values assigned directly through their setters.
    ''' When names repeat, the last matching entry wins.
    ''' </summary>
    Public Function GetApplicationSettingValue(PropertyName As String) As Object

        Dim objValue As Object = Nothing

        For Each ObjSetting In Me.Settings

            If ObjSetting.Name.ToLower.Trim = PropertyName.ToLower.Trim Then

                objValue = ObjSetting.Value
            End If

        Next

        Return objValue

    End Function

    ''' <summary>
    ''' Only the three listed names are user-scoped. Every other name, including one that matches no
    ''' property, counts as Application.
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
    ''' Any value that Boolean.TryParse accepts, such as "true" or "False", becomes a Boolean
    ''' whatever the setting name. Then, for the three listed integer names, "" becomes 0 and "12"
    ''' becomes 12. For storagespace, "7.5" becomes 7.5. Every other value is returned unchanged.
    ''' </summary>
    Private Function GetSettingValueObject(ByVal SettingName As String, Value As Object) As Object

        Dim bolBoolReturn As Boolean

        If Boolean.TryParse(Value, bolBoolReturn) Then
            Return CType(Value, Boolean)
        End If


        Select Case SettingName.ToLower.Trim

            Case "userlicenses", "wc_corp_profileid", "home_dashboard_default_selectedtabindex"

                If Value.ToString = "" Then Return 0

                Return CType(Value, Integer)

            Case "storagespace"

                Return CType(Value, Double)

            Case Else

                Return Value

        End Select


    End Function

    ''' <summary>
    ''' With DatabaseServer "db1", InitialCatalog "Main", Username "app" and Password "pw", this
    ''' gives "Data Source=db1;Initial Catalog=Main;User ID=app;Password=pw". Values are inserted
    ''' exactly as stored.
    ''' </summary>
    Private Sub SetConnectionString()

        ConnectionString = "Data Source=" & DatabaseServer & ";Initial Catalog=" & InitialCatalog & ";User ID=" & Username & ";Password=" & Password

    End Sub
    ''' <summary>
    ''' Serializes the collection, encrypts it and overwrites the file. Only values recorded in the
    ''' collection are saved. GetLocalSettingsFileName may first create a plain seed, which is
    ''' replaced immediately.
    ''' </summary>
    Public Sub Save()
        Dim strXML As String = GetSettingsXML()
        Dim objEncryption As New WC_TextEncryption()
        Dim strEncryptedVersion As String = objEncryption.Encrypt(strXML)
        Dim strFileLocation As String = GetLocalSettingsFileName()
        My.Computer.FileSystem.WriteAllText(strFileLocation, strEncryptedVersion, False)
    End Sub

    ''' <summary>
    ''' Same as Save.
    ''' </summary>
    Public Sub SaveSettings()
        Save()
    End Sub

    ''' <summary>
    ''' The default property, so manager("UserLicenses") = "30" stores 30 in both the field and the
    ''' collection entry. Reading goes through GetApplicationSettingValue and returns the collection
    ''' value.
    ''' </summary>
    Default Public Property Item(SettingName As String) As Object
        Get
            Return ApplicationInstance.GetApplicationSettingValue(SettingName)
        End Get
        Set(value As Object)
            ApplicationInstance.SetApplicationSettingValue(SettingName, value)
        End Set
    End Property
    ''' <summary>
    ''' Recomputed on every read from the main module of the running process. When the library runs
    ''' inside another host executable, this is that host's folder.
    ''' </summary>
    Public ReadOnly Property ApplicationFolder As DirectoryInfo
        Get
            Dim objFileInfo As FileInfo = New FileInfo(System.Diagnostics.Process.GetCurrentProcess.MainModule.FileName)
            Dim strFileName As String = objFileInfo.DirectoryName

            Dim objDirInfo As DirectoryInfo = New DirectoryInfo(strFileName)

            Return objDirInfo
        End Get
    End Property

    Public Property AssemblyURL_2 As String
        Get
            Return mstr_AssemblyURL_2
        End Get
        Set(value As String)
            mstr_AssemblyURL_2 = value
        End Set
    End Property
    ' Needed for backwards compatibility
    Public Property AssemblyURL As String
        Get
            ' Shares its field with AssemblyURL_2, so both properties always read the same URL.
            Return mstr_AssemblyURL_2
        End Get
        Set(value As String)
            mstr_AssemblyURL_2 = value
        End Set
    End Property

    Public Property EmailServer As String
        Get
            Return mstr_EmailServer
        End Get
        Set(value As String)
            mstr_EmailServer = value
        End Set
    End Property
    Public Property InitialCatalog As String
        Get
            Return mstr_InitialCatalog
        End Get
        Set(value As String)
            mstr_InitialCatalog = value
        End Set
    End Property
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
            Return mstr_LicKey
        End Get
        Set(value As String)
            mstr_LicKey = value
        End Set
    End Property
    Public Property ConnectionString As String
        Get
            Return mstr_ConnectionString
        End Get
        Set(value As String)
            mstr_ConnectionString = value
        End Set
    End Property
    Public Property WebRoot As String
        Get
            Return mstr_WebRoot
        End Get
        Set(value As String)
            mstr_WebRoot = value
        End Set
    End Property
    ''' <summary>
    ''' Returns "/external" when the shared instance's WebsiteRootIsCALLANIXFolder is True, and
    ''' "/callanix/external" otherwise.
    ''' </summary>
    Public ReadOnly Property WebsiteRootFolder As String
        Get
            If ApplicationInstance.WebsiteRootIsCALLANIXFolder Then
                Return "/external"
            Else
                Return "/callanix/external"
            End If

        End Get
    End Property
    ''' <summary>
    ''' Appends the same suffix as WebsiteRootFolder to WebRoot. The flag is read from the shared
    ''' instance, but the root comes from this instance's field.
    ''' </summary>
    Public ReadOnly Property WebsiteFullPathToExternalDirectory As String
        Get
            If ApplicationInstance.WebsiteRootIsCALLANIXFolder Then
                Return mstr_WebRoot & "/external"
            Else
                Return mstr_WebRoot & "/callanix/external"
            End If

        End Get
    End Property
    Public Property WebServerDirectory As String
        Get
            Return mstr_WebServerDirectory
        End Get
        Set(value As String)
            mstr_WebServerDirectory = value
        End Set
    End Property
    Public Property WC_Username As String
        Get
            Return mstr_WC_Username
        End Get
        Set(value As String)
            mstr_WC_Username = value
        End Set
    End Property
    Public Property WC_UserNum As Integer
        Get
            Return mint_WC_UserNum
        End Get
        Set(value As Integer)
            mint_WC_UserNum = value
        End Set
    End Property
    Public Property CustomerID As Integer
        Get
            Return mint_CustomerID
        End Get
        Set(value As Integer)
            mint_CustomerID = value
        End Set
    End Property
    ''' <summary>
    ''' Alias of CustomerID; both read and write mint_CustomerID.
    ''' </summary>
    Public Property ClientID As Integer
        Get
            Return mint_CustomerID
        End Get
        Set(value As Integer)
            mint_CustomerID = value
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
    ''' Alias of DatabaseServer, so a loaded "Host" value ends up in the Data Source part of the
    ''' connection string.
    ''' </summary>
    Public Property Host As String
        Get
            Return DatabaseServer
        End Get
        Set(value As String)
            DatabaseServer = value
        End Set
    End Property
    Public Property DatabaseServer As String
        Get
            Return mstr_DatabaseServer
        End Get
        Set(value As String)
            mstr_DatabaseServer = value
        End Set
    End Property
    Public Property Username As String
        Get
            Return mstr_Username
        End Get
        Set(value As String)
            mstr_Username = value
        End Set
    End Property
    Public Property Pass As String
        Get
            Return mstr_Pass
        End Get
        Set(value As String)
            mstr_Pass = value
        End Set
    End Property
    ''' <summary>
    ''' Alias of Pass; SetConnectionString reads the shared field through this property.
    ''' </summary>
    Public Property Password As String
        Get
            Return mstr_Pass
        End Get
        Set(value As String)
            mstr_Pass = value
        End Set
    End Property
    ''' <summary>
    ''' Alias of EntityManagement over the same field.
    ''' </summary>
    <Obsolete("Use WC_ProductLicenseManager.HasEntityManagement() instead")>
    Public Property EntityManagementEnabled As Boolean
        Get
            Return mbol_EntityManagement
        End Get
        Set(value As Boolean)
            mbol_EntityManagement = value
        End Set
    End Property
    <Obsolete("Use WC_ProductLicenseManager.HasEntityManagement() instead")>
    Public Property EntityManagement As Boolean
        Get
            Return mbol_EntityManagement
        End Get
        Set(value As Boolean)
            mbol_EntityManagement = value
        End Set
    End Property
    ''' <summary>
    ''' Alias of MaxEntitiesToManage over the same field.
    ''' </summary>
    <Obsolete("Use WC_ProductLicenseManager.GetNumberOfEntitiesAllowed() instead")>
    Public Property EntityManagementMaxEntities As Integer
        Get
            Return mint_MaxEntitiesToManage
        End Get
        Set(value As Integer)
            mint_MaxEntitiesToManage = value
        End Set
    End Property
    <Obsolete("Use WC_ProductLicenseManager.GetNumberOfEntitiesAllowed() instead")>
    Public Property MaxEntitiesToManage As Integer
        Get
            Return mint_MaxEntitiesToManage
        End Get
        Set(value As Integer)
            mint_MaxEntitiesToManage = value
        End Set
    End Property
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
    Public Property FullWC As Boolean
        Get
            Return mbol_FullWC
        End Get
        Set(value As Boolean)
            mbol_FullWC = value
        End Set
    End Property
    ''' <summary>
    ''' Reading always returns False, whatever was assigned. Assigning writes mbol_FullWC and so
    ''' changes FullWC.
    ''' </summary>
    Public Property IsLegacyClient As Boolean
        Get
            Return False  'Needed to Check LiCense on WebControls
        End Get
        Set(value As Boolean)
            mbol_FullWC = value
        End Set
    End Property
    Public Property ROSqlUsername As String
        Get
            Return mstr_ROSqlUsername
        End Get
        Set(value As String)
            mstr_ROSqlUsername = value
        End Set
    End Property
    Public Property ROSqlPassword As String
        Get
            Return mstr_ROSqlPassword
        End Get
        Set(value As String)
            mstr_ROSqlPassword = value
        End Set
    End Property
    Public Property SSL_HTTPS_URL As String
        Get
            Return mstr_SSL_HTTPS_URL
        End Get
        Set(value As String)
            mstr_SSL_HTTPS_URL = value
        End Set
    End Property
    Public Property SLL_HTTP_URL As String
        Get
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
    Public Property WC_Corp_ProfileID As Integer
        Get
            Return mint_WC_Corp_ProfileID
        End Get

        Set(value As Integer)
            mint_WC_Corp_ProfileID = value
        End Set
    End Property
    Public Property WebsiteRootIsCALLANIXFolder As Boolean
        Get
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
    Public Property Internal As Boolean
        Get
            Return mbol_Internal
        End Get
        Set(value As Boolean)
            mbol_Internal = value
        End Set
    End Property
    ''' <summary>
    ''' The setter also updates the collection entry, so values assigned directly are returned by
    ''' Item and written by Save. This holds for this property, WPF_Theme and
    ''' Home_Dashboard_Default_SelectedTabIndex.
    ''' </summary>
    Public Property Profile_Search_Operator As String
        Get
            Return mstr_Profile_Search_Operator  ' Not getting from web.config anymore
        End Get
        Set(value As String)
            mstr_Profile_Search_Operator = value
            UpdateSettingsCollectionValue("Profile_Search_Operator", value)
        End Set
    End Property
    Public Property WPF_Theme As String
        Get
            Return mstr_WPF_Theme   ' Not getting from web.config anymore
        End Get
        Set(value As String)
            mstr_WPF_Theme = value
            UpdateSettingsCollectionValue("WPF_Theme", value)
        End Set
    End Property
    Public Property Home_Dashboard_Default_SelectedTabIndex As Integer
        Get
            Return mint_Home_Dashboard_Default_SelectedTabIndex   ' Not getting from web.config anymore
        End Get
        Set(value As Integer)
            mint_Home_Dashboard_Default_SelectedTabIndex = value
            UpdateSettingsCollectionValue("Home_Dashboard_Default_SelectedTabIndex", value)
        End Set
    End Property


    ''' <summary>
    ''' Cached proxy that WCInternalService creates on first use and returns on later calls.
    ''' </summary>
    Private mobj_WCInternalService As ws_WCInternalService.WCInternalService
    ''' <summary>
    ''' On the first call, creates the proxy with the URL held by the shared instance and then calls
    ''' SetWebServiceURLs(False). If any step fails, it tries SetWebServiceURLs(True), lets that
    ''' call's exception propagate, and otherwise throws a connection error that includes the proxy
    ''' URL. A proxy assigned before a later step failed stays cached, so later calls return it
    ''' without repeating these steps.
    ''' </summary>
    Public Function WCInternalService() As ws_WCInternalService.WCInternalService

        If mobj_WCInternalService Is Nothing Then

            Dim objWebserviceLocator As WC_WebserviceLocator = New WC_WebserviceLocator
            ' The mask is set again here so the proxy's first request uses it, even if this runs
            ' before any populate method.
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls Or SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls12

            Try
                mobj_WCInternalService = New ws_WCInternalService.WCInternalService
                mobj_WCInternalService.Url = WC_ApplicationManager.ApplicationInstance.BelbeNix_Server_ws_WCInternalService_WCInternalService

                objWebserviceLocator.SetWebServiceURLs(False)
            Catch ex As Exception

                Try
                    objWebserviceLocator.SetWebServiceURLs(True)
                Catch ex2 As Exception

                    Throw ex2
                End Try

                Throw New Exception("There was an error trying to connect to the web service located at " & WC_ApplicationManager.ApplicationInstance.WCInternalService.Url & "." & vbCrLf & vbCrLf &
                                    "Details:  " & ex.Message)

            End Try

        End If
        Return mobj_WCInternalService

    End Function

    ''' <summary>
    ''' Created along with each manager instance and replaceable through SecurityManager. It is not
    ''' included in the Settings collection's saved values.
    ''' </summary>
    Private WithEvents mobj_SecurityManager As New WC_SecurityManager
    Public Property SecurityManager() As WC_SecurityManager
        Get
            Return mobj_SecurityManager
        End Get
        Set(ByVal value As WC_SecurityManager)
            mobj_SecurityManager = value
        End Set
    End Property

#End Region

End Class
