<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "14.0.0.0"),  _
 Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
Friend NotInheritable Class Settings
    Inherits Global.System.Configuration.ApplicationSettingsBase
    
    Private Shared defaultInstance As Settings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New Settings()),Settings)
    
    Public Shared ReadOnly Property [Default]() As Settings
        Get
            Return defaultInstance
        End Get
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("http://development.vendor.example/app_server.exe")>  _
    Public Property AssemblyURL() As String
        Get
            Return CType(Me("AssemblyURL"),String)
        End Get
        Set
            Me("AssemblyURL") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("http://application.vendor.example")>  _
    Public Property EmailServer() As String
        Get
            Return CType(Me("EmailServer"),String)
        End Get
        Set
            Me("EmailServer") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("CWTDB")>  _
    Public Property InitialCatalog() As String
        Get
            Return CType(Me("InitialCatalog"),String)
        End Get
        Set
            Me("InitialCatalog") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("application.vendor.example")>  _
    Public Property MessengerServer() As String
        Get
            Return CType(Me("MessengerServer"),String)
        End Get
        Set
            Me("MessengerServer") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("5000")>  _
    Public Property MessengerPort() As String
        Get
            Return CType(Me("MessengerPort"),String)
        End Get
        Set
            Me("MessengerPort") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("<license-key>")>  _
    Public Property LicKey() As String
        Get
            Return CType(Me("LicKey"),String)
        End Get
        Set
            Me("LicKey") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property ConnectionString() As String
        Get
            Return CType(Me("ConnectionString"),String)
        End Get
        Set
            Me("ConnectionString") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("http://CWTDB.vendor.example")>  _
    Public Property WebRoot() As String
        Get
            Return CType(Me("WebRoot"),String)
        End Get
        Set
            Me("WebRoot") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("D:\Web\EVRATOR CWTDB")>  _
    Public Property WebServerDirectory() As String
        Get
            Return CType(Me("WebServerDirectory"),String)
        End Get
        Set
            Me("WebServerDirectory") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("jdoe")>  _
    Public Property WC_Username() As String
        Get
            Return CType(Me("WC_Username"),String)
        End Get
        Set
            Me("WC_Username") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("45")>  _
    Public Property WC_UserNum() As Integer
        Get
            Return CType(Me("WC_UserNum"),Integer)
        End Get
        Set
            Me("WC_UserNum") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
    Public Property ClientID() As Integer
        Get
            Return CType(Me("ClientID"),Integer)
        End Get
        Set
            Me("ClientID") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("20")>  _
    Public Property UserLicenses() As Integer
        Get
            Return CType(Me("UserLicenses"),Integer)
        End Get
        Set
            Me("UserLicenses") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property FTPRoot() As String
        Get
            Return CType(Me("FTPRoot"),String)
        End Get
        Set
            Me("FTPRoot") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property FTPpathFromRootToCALLANIXFolder() As String
        Get
            Return CType(Me("FTPpathFromRootToCALLANIXFolder"),String)
        End Get
        Set
            Me("FTPpathFromRootToCALLANIXFolder") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property FTPUsername() As String
        Get
            Return CType(Me("FTPUsername"),String)
        End Get
        Set
            Me("FTPUsername") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property FTPPassword() As String
        Get
            Return CType(Me("FTPPassword"),String)
        End Get
        Set
            Me("FTPPassword") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property FTPRoot2() As String
        Get
            Return CType(Me("FTPRoot2"),String)
        End Get
        Set
            Me("FTPRoot2") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property FTPPathFromRootToCALLANIXFolder2() As String
        Get
            Return CType(Me("FTPPathFromRootToCALLANIXFolder2"),String)
        End Get
        Set
            Me("FTPPathFromRootToCALLANIXFolder2") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property FTPUsername2() As String
        Get
            Return CType(Me("FTPUsername2"),String)
        End Get
        Set
            Me("FTPUsername2") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property FTPPassword2() As String
        Get
            Return CType(Me("FTPPassword2"),String)
        End Get
        Set
            Me("FTPPassword2") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Property FTPUseSSL2() As Boolean
        Get
            Return CType(Me("FTPUseSSL2"),Boolean)
        End Get
        Set
            Me("FTPUseSSL2") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Property FTPUseSSL() As Boolean
        Get
            Return CType(Me("FTPUseSSL"),Boolean)
        End Get
        Set
            Me("FTPUseSSL") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("db04.vendor.example")>  _
    Public Property Host() As String
        Get
            Return CType(Me("Host"),String)
        End Get
        Set
            Me("Host") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("AppDevelopers")>  _
    Public Property Username() As String
        Get
            Return CType(Me("Username"),String)
        End Get
        Set
            Me("Username") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("<password>")>  _
    Public Property Password() As String
        Get
            Return CType(Me("Password"),String)
        End Get
        Set
            Me("Password") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
    Public Property EntityManagementMaxEntities() As Integer
        Get
            Return CType(Me("EntityManagementMaxEntities"),Integer)
        End Get
        Set
            Me("EntityManagementMaxEntities") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Property IsLegacyClient() As Boolean
        Get
            Return CType(Me("IsLegacyClient"),Boolean)
        End Get
        Set
            Me("IsLegacyClient") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property ROSqlUsername() As String
        Get
            Return CType(Me("ROSqlUsername"),String)
        End Get
        Set
            Me("ROSqlUsername") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property ROSqlPassword() As String
        Get
            Return CType(Me("ROSqlPassword"),String)
        End Get
        Set
            Me("ROSqlPassword") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Property Directory() As Boolean
        Get
            Return CType(Me("Directory"),Boolean)
        End Get
        Set
            Me("Directory") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Property Calendar() As Boolean
        Get
            Return CType(Me("Calendar"),Boolean)
        End Get
        Set
            Me("Calendar") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Property ENews() As Boolean
        Get
            Return CType(Me("ENews"),Boolean)
        End Get
        Set
            Me("ENews") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Property Survey() As Boolean
        Get
            Return CType(Me("Survey"),Boolean)
        End Get
        Set
            Me("Survey") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Property ReportWriter() As Boolean
        Get
            Return CType(Me("ReportWriter"),Boolean)
        End Get
        Set
            Me("ReportWriter") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Property ProjectManagement() As Boolean
        Get
            Return CType(Me("ProjectManagement"),Boolean)
        End Get
        Set
            Me("ProjectManagement") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Property Committees() As Boolean
        Get
            Return CType(Me("Committees"),Boolean)
        End Get
        Set
            Me("Committees") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property WC_Email() As String
        Get
            Return CType(Me("WC_Email"),String)
        End Get
        Set
            Me("WC_Email") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Property WC_UserRoleID() As Integer
        Get
            Return CType(Me("WC_UserRoleID"),Integer)
        End Get
        Set
            Me("WC_UserRoleID") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property WC_FullName() As String
        Get
            Return CType(Me("WC_FullName"),String)
        End Get
        Set
            Me("WC_FullName") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property WC_Password() As String
        Get
            Return CType(Me("WC_Password"),String)
        End Get
        Set
            Me("WC_Password") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property WC_LevelCode() As String
        Get
            Return CType(Me("WC_LevelCode"),String)
        End Get
        Set
            Me("WC_LevelCode") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property WC_UserRole() As String
        Get
            Return CType(Me("WC_UserRole"),String)
        End Get
        Set
            Me("WC_UserRole") = value
        End Set
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
     Global.System.Configuration.DefaultSettingValueAttribute("https://wcws.vendor.example/WC_Login/EVRATOR_Reports.asmx")>  _
    Public ReadOnly Property BelbeNix_Server_wsReports_EVRATOR_Reports() As String
        Get
            Return CType(Me("BelbeNix_Server_wsReports_EVRATOR_Reports"),String)
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
     Global.System.Configuration.DefaultSettingValueAttribute("http://ws.exacttarget.com/ETWS/ETWS.asmx")>  _
    Public ReadOnly Property BelbeNix_Server_ETWebService_Interface() As String
        Get
            Return CType(Me("BelbeNix_Server_ETWebService_Interface"),String)
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
     Global.System.Configuration.DefaultSettingValueAttribute("http://rollout.vendor.example/CALLANIX/External/WCWebServices/WCWebControlService.asmx")>  _
    Public ReadOnly Property BelbeNix_Server_ws_WCWebControlServices_WCWebControlService() As String
        Get
            Return CType(Me("BelbeNix_Server_ws_WCWebControlServices_WCWebControlService"),String)
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
     Global.System.Configuration.DefaultSettingValueAttribute("http://rollout.vendor.example/CALLANIX/External/WCWebServices/WCExternalSe"& _ 
        "rvice.asmx")>  _
    Public ReadOnly Property BelbeNix_Server_ws_WCExternalService_WCExternalService() As String
        Get
            Return CType(Me("BelbeNix_Server_ws_WCExternalService_WCExternalService"),String)
        End Get
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property Server1_SharedFolderHTTPPath() As String
        Get
            Return CType(Me("Server1_SharedFolderHTTPPath"),String)
        End Get
        Set
            Me("Server1_SharedFolderHTTPPath") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property Server2_SharedFolderHTTPPath() As String
        Get
            Return CType(Me("Server2_SharedFolderHTTPPath"),String)
        End Get
        Set
            Me("Server2_SharedFolderHTTPPath") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property Server1_SharedFolderFTPRoot() As String
        Get
            Return CType(Me("Server1_SharedFolderFTPRoot"),String)
        End Get
        Set
            Me("Server1_SharedFolderFTPRoot") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property Server1_SharedFolderPathFromRootToSharedDirectory() As String
        Get
            Return CType(Me("Server1_SharedFolderPathFromRootToSharedDirectory"),String)
        End Get
        Set
            Me("Server1_SharedFolderPathFromRootToSharedDirectory") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property Server1_SharedFolderFTPUsername() As String
        Get
            Return CType(Me("Server1_SharedFolderFTPUsername"),String)
        End Get
        Set
            Me("Server1_SharedFolderFTPUsername") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property Server1_SharedFolderFTPPassword() As String
        Get
            Return CType(Me("Server1_SharedFolderFTPPassword"),String)
        End Get
        Set
            Me("Server1_SharedFolderFTPPassword") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property Server1_SharedFolderLocalPath() As String
        Get
            Return CType(Me("Server1_SharedFolderLocalPath"),String)
        End Get
        Set
            Me("Server1_SharedFolderLocalPath") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property Server2_SharedFolderFTPRoot() As String
        Get
            Return CType(Me("Server2_SharedFolderFTPRoot"),String)
        End Get
        Set
            Me("Server2_SharedFolderFTPRoot") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property Server2_SharedFolderPathFromRootToSharedDirectory() As String
        Get
            Return CType(Me("Server2_SharedFolderPathFromRootToSharedDirectory"),String)
        End Get
        Set
            Me("Server2_SharedFolderPathFromRootToSharedDirectory") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property Server2_SharedFolderFTPUsername() As String
        Get
            Return CType(Me("Server2_SharedFolderFTPUsername"),String)
        End Get
        Set
            Me("Server2_SharedFolderFTPUsername") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property Server2_SharedFolderFTPPassword() As String
        Get
            Return CType(Me("Server2_SharedFolderFTPPassword"),String)
        End Get
        Set
            Me("Server2_SharedFolderFTPPassword") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property Server2_SharedFolderLocalPath() As String
        Get
            Return CType(Me("Server2_SharedFolderLocalPath"),String)
        End Get
        Set
            Me("Server2_SharedFolderLocalPath") = value
        End Set
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
     Global.System.Configuration.DefaultSettingValueAttribute("http://www.webservicex.net/uszip.asmx")>  _
    Public ReadOnly Property BelbeNix_Server_ws_ZipCode_USZip() As String
        Get
            Return CType(Me("BelbeNix_Server_ws_ZipCode_USZip"),String)
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
     Global.System.Configuration.DefaultSettingValueAttribute("http://capwiz.com/xcapi/")>  _
    Public ReadOnly Property BelbeNix_Server_ws_CapWiz_capwizxc() As String
        Get
            Return CType(Me("BelbeNix_Server_ws_CapWiz_capwizxc"),String)
        End Get
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property Belbenix_NewsContentIDs() As String
        Get
            Return CType(Me("Belbenix_NewsContentIDs"),String)
        End Get
        Set
            Me("Belbenix_NewsContentIDs") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Property CapWiz() As Boolean
        Get
            Return CType(Me("CapWiz"),Boolean)
        End Get
        Set
            Me("CapWiz") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Property ZipCodeLookup() As Boolean
        Get
            Return CType(Me("ZipCodeLookup"),Boolean)
        End Get
        Set
            Me("ZipCodeLookup") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Property Zip4Lookup() As Boolean
        Get
            Return CType(Me("Zip4Lookup"),Boolean)
        End Get
        Set
            Me("Zip4Lookup") = value
        End Set
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
     Global.System.Configuration.DefaultSettingValueAttribute("https://ssl.capwiz.com/xcapi2_0/")>  _
    Public ReadOnly Property BelbeNix_Server_ws_CapWiz_2_capwizxc() As String
        Get
            Return CType(Me("BelbeNix_Server_ws_CapWiz_2_capwizxc"),String)
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
     Global.System.Configuration.DefaultSettingValueAttribute("https://ssl.capwiz.com/xcapi2_0/")>  _
    Public ReadOnly Property BelbeNix_Server_ws_CapWiz_3_capwizxc() As String
        Get
            Return CType(Me("BelbeNix_Server_ws_CapWiz_3_capwizxc"),String)
        End Get
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property Profile_Search_Operator() As String
        Get
            Return CType(Me("Profile_Search_Operator"),String)
        End Get
        Set
            Me("Profile_Search_Operator") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property WC_StandardVersion() As Boolean
        Get
            Return CType(Me("WC_StandardVersion"),Boolean)
        End Get
        Set
            Me("WC_StandardVersion") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
    Public Property WC_Corp_ProfileID() As Integer
        Get
            Return CType(Me("WC_Corp_ProfileID"),Integer)
        End Get
        Set
            Me("WC_Corp_ProfileID") = value
        End Set
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
     Global.System.Configuration.DefaultSettingValueAttribute("http://rollout.vendor.example/CALLANIX/External/WCWebServices/WCInternalSer"& _ 
        "vice.asmx")>  _
    Public ReadOnly Property BelbeNix_Server_ws_WCInternalService_WCInternalService() As String
        Get
            Return CType(Me("BelbeNix_Server_ws_WCInternalService_WCInternalService"),String)
        End Get
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property Blog() As Boolean
        Get
            Return CType(Me("Blog"),Boolean)
        End Get
        Set
            Me("Blog") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
    Public Property StorageSpace() As Double
        Get
            Return CType(Me("StorageSpace"),Double)
        End Get
        Set
            Me("StorageSpace") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property URLManagement() As Boolean
        Get
            Return CType(Me("URLManagement"),Boolean)
        End Get
        Set
            Me("URLManagement") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property SEODirectory() As Boolean
        Get
            Return CType(Me("SEODirectory"),Boolean)
        End Get
        Set
            Me("SEODirectory") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property CMS2() As Boolean
        Get
            Return CType(Me("CMS2"),Boolean)
        End Get
        Set
            Me("CMS2") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property UsesBeta() As Boolean
        Get
            Return CType(Me("UsesBeta"),Boolean)
        End Get
        Set
            Me("UsesBeta") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property BetaVersion() As String
        Get
            Return CType(Me("BetaVersion"),String)
        End Get
        Set
            Me("BetaVersion") = value
        End Set
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
     Global.System.Configuration.DefaultSettingValueAttribute("https://api.authorize.net/soap/v1/Service.asmx")>  _
    Public ReadOnly Property BelbeNix_Server_net_authorize_api_Service() As String
        Get
            Return CType(Me("BelbeNix_Server_net_authorize_api_Service"),String)
        End Get
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property LegacyDirectory() As Boolean
        Get
            Return CType(Me("LegacyDirectory"),Boolean)
        End Get
        Set
            Me("LegacyDirectory") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property ToolboxFramework() As Boolean
        Get
            Return CType(Me("ToolboxFramework"),Boolean)
        End Get
        Set
            Me("ToolboxFramework") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property EntityManagementEnabled() As Boolean
        Get
            Return CType(Me("EntityManagementEnabled"),Boolean)
        End Get
        Set
            Me("EntityManagementEnabled") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property CMSEnabled() As Boolean
        Get
            Return CType(Me("CMSEnabled"),Boolean)
        End Get
        Set
            Me("CMSEnabled") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property eCommerceEnabled() As Boolean
        Get
            Return CType(Me("eCommerceEnabled"),Boolean)
        End Get
        Set
            Me("eCommerceEnabled") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("http://localhost.vendor.example/external/wcpages")>  _
    Public Property SLL_HTTP_URL() As String
        Get
            Return CType(Me("SLL_HTTP_URL"),String)
        End Get
        Set
            Me("SLL_HTTP_URL") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property WebsiteRootIsCALLANIXFolder() As Boolean
        Get
            Return CType(Me("WebsiteRootIsCALLANIXFolder"),Boolean)
        End Get
        Set
            Me("WebsiteRootIsCALLANIXFolder") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property SocialNetwork() As Boolean
        Get
            Return CType(Me("SocialNetwork"),Boolean)
        End Get
        Set
            Me("SocialNetwork") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("https://localhost.vendor.example/external/wcpages")>  _
    Public Property SSL_HTTPS_URL() As String
        Get
            Return CType(Me("SSL_HTTPS_URL"),String)
        End Get
        Set
            Me("SSL_HTTPS_URL") = value
        End Set
    End Property
End Class
