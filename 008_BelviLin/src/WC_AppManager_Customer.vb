''' <summary>
''' Holds one customer's settings as a flat set of private fields, each read and written through a
''' matching public property. Every setter stores the new value first and then calls
''' OnPropertyChanged with the property's name, so a derived class can override that hook to observe
''' changes; in this class the hook does nothing. No property validates, trims or converts its value
''' on the way in or out. Two read-only properties assemble connection strings on each read, from
''' DatabaseServer or SQLServerIP together with InitialCatalog, Pass and UserName. They therefore
''' track those four settings exactly, but they never produce a change notice of their own.
''' </summary>
Public Class WC_AppManager_Customer
    ''' <summary>
    ''' Numeric fields start at 0 and string fields at an empty string, so a new instance returns no
    ''' Nothing from a string getter until a caller assigns Nothing explicitly, which the setters
    ''' below allow.
    ''' </summary>
    Private mint_ID As Integer = 0
    ''' <summary>
    ''' Held apart from mint_ID; nothing in this class links the two values or checks that either is
    ''' positive or unique.
    ''' </summary>
    Private mint_CustomerID As Integer = 0
    Private mstr_CustomerName As String = ""
    Private mstr_AssemblyURL As String = ""
    Private mstr_DatabaseServer As String = ""
    ''' <summary>
    ''' No range check exists anywhere in the class, so zero, negative or very large counts are
    ''' stored and returned as given.
    ''' </summary>
    Private mint_UserLicenses As Integer = 0
    Private mstr_EmailServer As String = ""
    Private mstr_MessengerServer As String = ""
    ''' <summary>
    ''' The port is held as text rather than a number, so an empty string or non-digit text is
    ''' accepted here and any parsing is left to whatever reads it.
    ''' </summary>
    Private mstr_MessengerPort As String = ""
    Private mstr_InitialCatalog As String = ""
    Private mstr_WebRoot As String = ""
    Private mstr_WebServerDirectory As String = ""
    Private mstr_MapDriveWebRoot As String = ""
    Private mstr_ConfigFileText As String = ""
    Private mstr_UserName As String = ""
    ''' <summary>
    ''' Together with mstr_UserName, mstr_InitialCatalog and one of the two server fields, this
    ''' feeds both connection-string properties at the end of the class.
    ''' </summary>
    Private mstr_Pass As String = ""
    Private mstr_LicKey As String = ""
    ''' <summary>
    ''' Every Boolean flag defaults to False, so a freshly created instance has all of these
    ''' switched off until a caller sets them one by one.
    ''' </summary>
    Private mbol_Inactive As Boolean = False
    Private mbol_FullWC As Boolean = False
    Private mbol_Directory As Boolean = False
    Private mbol_Calendar As Boolean = False
    Private mbol_ENews As Boolean = False
    Private mbol_Survey As Boolean = False
    Private mbol_ReportWriter As Boolean = False
    Private mbol_ProjectManagement As Boolean = False
    Private mbol_Committees As Boolean = False
    ''' <summary>
    ''' Alternative data source read only by ConnectionString_InternalNetwork; ConnectionString
    ''' reads mstr_DatabaseServer instead, and both share the same catalog and credentials.
    ''' </summary>
    Private mstr_SQLServerIP As String = ""
    Private mstr_AssemblyURL_2 As String = ""
    ''' <summary>
    ''' First of two parallel FTP groups; the fields ending in 2 mirror these one for one, and
    ''' nothing in the class keeps the two groups consistent with each other.
    ''' </summary>
    Private mstr_FTPRoot As String = ""
    Private mstr_FTPPathFromRootToCALLANIXFolder As String = ""
    Private mstr_FTPUsername As String = ""
    Private mstr_FTPPassword As String = ""
    Private mbol_FTPUseSSL As Boolean = False
    Private mstr_FTPRoot2 As String = ""
    Private mstr_FTPPathFromRootToCALLANIXFolder2 As String = ""
    Private mstr_FTPUsername2 As String = ""
    Private mstr_FTPPassword2 As String = ""
    Private mbol_FTPUseSSL2 As Boolean = False
    Private mstr_SSL_HTTPS_URL As String = ""
    Private mstr_SSL_HTTP_URL As String = ""
    Private mbol_EntityManagement As Boolean = False
    ''' <summary>
    ''' Stored independently of mbol_EntityManagement: setting this count does not turn the flag on,
    ''' and clearing the flag does not reset the count.
    ''' </summary>
    Private mint_MaxEntitiesToManage As Integer = 0
    Private mbol_CMS As Boolean = False
    Private mbol_eCommerce As Boolean = False
    Private mstr_ROSqlusername As String = ""
    Private mstr_ROSqlPassword As String = ""
    ''' <summary>
    ''' Two web server identifiers sit side by side with no check that they differ, that either is
    ''' non-zero, or that either refers to anything.
    ''' </summary>
    Private mint_WebServer1ID As Integer = 0
    Private mint_WebServer2ID As Integer = 0
    Private mstr_EmailServerUsername As String = ""
    Private mstr_EmailServerPassword As String = ""
    Private mstr_WebRootLocalPath As String = ""
    Private mstr_LogFileLocalPath As String = ""
    Private mbol_CapWiz As Boolean = False
    Private mbol_ZipCodeLookUp As Boolean = False
    Private mbol_Zip4LookUp As Boolean = False
    Private mbol_WC_StandardVersion As Boolean = False
    Private mint_WC_Corp_ProfileID As Integer = 0
    Private mbol_Internal As Boolean = False
    Private mbol_WebsiteRootIsCALLANIXFolder As Boolean = False
    Private mbol_Blog As Boolean = False
    Private mbol_SocialNetwork As Boolean = False
    ''' <summary>
    ''' A Double rather than an Integer, so fractional amounts are kept exactly as assigned; no unit
    ''' is fixed anywhere in this class.
    ''' </summary>
    Private mdbl_StorageSpace As Double = 0.0
    Private mbol_URLManagement As Boolean = False
    Private mbol_SEODirectory As Boolean = False
    Private mbol_CMS2 As Boolean = False
    Private mbol_UsesBeta As Boolean = False
    ''' <summary>
    ''' Stored independently of mbol_UsesBeta; the text is kept whether or not that flag is set.
    ''' </summary>
    Private mstr_BetaVersion As String = ""
    Private mbol_LegacyDirectory As Boolean = False
    Private mbol_ToolboxFramework As Boolean = False
    Private mint_Purgedata As Integer = 0
    ''' <summary>
    ''' Starts at the date constructed here rather than Date.MinValue, and mdte_WCUpdateDate starts
    ''' at the same constructed value, so both read identically on a new instance.
    ''' </summary>
    Private mdte_Purgedate As Date = New Date(1900, 1, 1)
    Private mstr_BetaCode As String = ""
    Private mstr_AlphaCode As String = ""
    Private mdte_WCUpdateDate As Date = New Date(1900, 1, 1)
    Private mbol_WCUpdateOverride As Boolean = False
    Private mstr_WC_ConnectionString As String = ""
    Private mbol_Live As Boolean = False

#Region "OnPropertyChanged"
    ''' <summary>
    ''' Hook called by every setter after the new value has been stored, receiving the property name
    ''' as a string literal. The body is empty, so in this class a set has no effect beyond the
    ''' field; a derived class overrides it to react, and receives the name exactly as spelled in
    ''' the setter.
    ''' </summary>
    Protected Overridable Sub OnPropertyChanged(ByVal PropertyName As String)
    End Sub

    ''' <summary>
    ''' Returns its argument unchanged; it does not look up or confirm that the name belongs to a
    ''' real property.
    ''' </summary>
    Private Function GetPropertyName(ByVal PropertyName As String) As String
        Return PropertyName
    End Function

#End Region

#Region "Propertiies"
    ''' <summary>
    ''' Every property in this region follows one pattern: the getter returns the backing field
    ''' directly, and the setter assigns the field and then calls OnPropertyChanged with a
    ''' hard-coded name. There is no equality check, so assigning the same value again still calls
    ''' the hook.
    ''' </summary>
    Public Property ID As Integer
        Get
            Return mint_ID
        End Get
        Set(ByVal value As Integer)
            ' The field is written before the hook runs so an override that reads ID back sees the
            ' new value; swapping these two lines would hand it the old one.
            mint_ID = value
            ' The literal must match the property name; renaming the property without editing this
            ' string leaves overrides keyed on the name listening for a name that no longer
            ' exists.
            OnPropertyChanged("ID")
        End Set
    End Property
    Public Property CustomerID As Integer
        Get
            Return mint_CustomerID
        End Get
        Set(ByVal value As Integer)
            mint_CustomerID = value
            OnPropertyChanged("CustomerID")
        End Set
    End Property
    Public Property CustomerName As String
        Get
            Return mstr_CustomerName
        End Get
        Set(ByVal value As String)
            ' Nothing is accepted here; the getter then returns Nothing rather than the
            ' empty-string default the field started with.
            mstr_CustomerName = value
            OnPropertyChanged("CustomerName")
        End Set
    End Property
    Public Property AssemblyURL As String
        Get
            Return mstr_AssemblyURL
        End Get
        Set(ByVal value As String)
            mstr_AssemblyURL = value
            OnPropertyChanged("AssemblyURL")
        End Set
    End Property
    ''' <summary>
    ''' Read by ConnectionString as its data source, so a change shows up in that string on its next
    ''' read, though the hook is called with "DatabaseServer" only, not "ConnectionString".
    ''' </summary>
    Public Property DatabaseServer As String
        Get
            Return mstr_DatabaseServer
        End Get
        Set(ByVal value As String)
            mstr_DatabaseServer = value
            OnPropertyChanged("DatabaseServer")
        End Set
    End Property
    ''' <summary>
    ''' Any Integer is stored, including zero or a negative number; enforcement of the count is left
    ''' to whatever reads it.
    ''' </summary>
    Public Property UserLicenses As Integer
        Get
            Return mint_UserLicenses
        End Get
        Set(ByVal value As Integer)
            mint_UserLicenses = value
            OnPropertyChanged("UserLicenses")
        End Set
    End Property
    Public Property EmailServer As String
        Get
            Return mstr_EmailServer
        End Get
        Set(ByVal value As String)
            mstr_EmailServer = value
            OnPropertyChanged("EmailServer")
        End Set
    End Property
    Public Property MessengerServer As String
        Get
            Return mstr_MessengerServer
        End Get
        Set(ByVal value As String)
            mstr_MessengerServer = value
            OnPropertyChanged("MessengerServer")
        End Set
    End Property
    ''' <summary>
    ''' Takes any text, since the value is a String; a caller needing a numeric port must parse and
    ''' handle failure itself.
    ''' </summary>
    Public Property MessengerPort As String
        Get
            Return mstr_MessengerPort
        End Get
        Set(ByVal value As String)
            mstr_MessengerPort = value
            OnPropertyChanged("MessengerPort")
        End Set
    End Property
    ''' <summary>
    ''' Shared by both connection-string properties, so the normal and internal strings always name
    ''' the same catalog.
    ''' </summary>
    Public Property InitialCatalog As String
        Get
            Return mstr_InitialCatalog
        End Get
        Set(ByVal value As String)
            mstr_InitialCatalog = value
            OnPropertyChanged("InitialCatalog")
        End Set
    End Property
    Public Property WebRoot As String
        Get
            Return mstr_WebRoot
        End Get
        Set(ByVal value As String)
            mstr_WebRoot = value
            OnPropertyChanged("WebRoot")
        End Set
    End Property
    Public Property WebServerDirectory As String
        Get
            Return mstr_WebServerDirectory
        End Get
        Set(ByVal value As String)
            mstr_WebServerDirectory = value
            OnPropertyChanged("WebServerDirectory")
        End Set
    End Property
    Public Property MapDriveWebRoot As String
        Get
            Return mstr_MapDriveWebRoot
        End Get
        Set(ByVal value As String)
            mstr_MapDriveWebRoot = value
            OnPropertyChanged("MapDriveWebRoot")
        End Set
    End Property
    Public Property ConfigFileText As String
        Get
            Return mstr_ConfigFileText
        End Get
        Set(ByVal value As String)
            mstr_ConfigFileText = value
            OnPropertyChanged("ConfigFileText")
        End Set
    End Property
    ''' <summary>
    ''' UserName and Pass are reused by both connection strings as the user id and password keys.
    ''' </summary>
    Public Property UserName As String
        Get
            Return mstr_UserName
        End Get
        Set(ByVal value As String)
            mstr_UserName = value
            OnPropertyChanged("UserName")
        End Set
    End Property
    Public Property Pass As String
        Get
            Return mstr_Pass
        End Get
        Set(ByVal value As String)
            mstr_Pass = value
            OnPropertyChanged("Pass")
        End Set
    End Property
    Public Property LicKey As String
        Get
            Return mstr_LicKey
        End Get
        Set(ByVal value As String)
            mstr_LicKey = value
            OnPropertyChanged("LicKey")
        End Set
    End Property
    ''' <summary>
    ''' Stored independently of Live and every feature flag; setting it changes no other property.
    ''' </summary>
    Public Property Inactive As Boolean
        Get
            Return mbol_Inactive
        End Get
        Set(ByVal value As Boolean)
            mbol_Inactive = value
            OnPropertyChanged("Inactive")
        End Set
    End Property
    ''' <summary>
    ''' Set independently of the individual feature flags that follow; turning it on does not switch
    ''' any of them on.
    ''' </summary>
    Public Property FullWC As Boolean
        Get
            Return mbol_FullWC
        End Get
        Set(ByVal value As Boolean)
            mbol_FullWC = value
            OnPropertyChanged("FullWC")
        End Set
    End Property
    Public Property Directory As Boolean
        Get
            Return mbol_Directory
        End Get
        Set(ByVal value As Boolean)
            mbol_Directory = value
            OnPropertyChanged("Directory")
        End Set
    End Property
    Public Property Calendar As Boolean
        Get
            Return mbol_Calendar
        End Get
        Set(ByVal value As Boolean)
            mbol_Calendar = value
            OnPropertyChanged("Calendar")
        End Set
    End Property
    Public Property ENews As Boolean
        Get
            Return mbol_ENews
        End Get
        Set(ByVal value As Boolean)
            mbol_ENews = value
            OnPropertyChanged("ENews")
        End Set
    End Property
    Public Property Survey As Boolean
        Get
            Return mbol_Survey
        End Get
        Set(ByVal value As Boolean)
            mbol_Survey = value
            OnPropertyChanged("Survey")
        End Set
    End Property
    Public Property ReportWriter As Boolean
        Get
            Return mbol_ReportWriter
        End Get
        Set(ByVal value As Boolean)
            mbol_ReportWriter = value
            OnPropertyChanged("ReportWriter")
        End Set
    End Property
    Public Property ProjectManagement As Boolean
        Get
            Return mbol_ProjectManagement
        End Get
        Set(ByVal value As Boolean)
            mbol_ProjectManagement = value
            OnPropertyChanged("ProjectManagement")
        End Set
    End Property
    Public Property Committees As Boolean
        Get
            Return mbol_Committees
        End Get
        Set(ByVal value As Boolean)
            mbol_Committees = value
            OnPropertyChanged("Committees")
        End Set
    End Property
    ''' <summary>
    ''' Feeds ConnectionString_InternalNetwork only; assigning it calls the hook with "SQLServerIP",
    ''' not with the derived property's name.
    ''' </summary>
    Public Property SQLServerIP As String
        Get
            Return mstr_SQLServerIP
        End Get
        Set(ByVal value As String)
            mstr_SQLServerIP = value
            OnPropertyChanged("SQLServerIP")
        End Set
    End Property
    ''' <summary>
    ''' Separate from AssemblyURL with no link between them; either can be set while the other stays
    ''' empty.
    ''' </summary>
    Public Property AssemblyURL_2 As String
        Get
            Return mstr_AssemblyURL_2
        End Get
        Set(ByVal value As String)
            mstr_AssemblyURL_2 = value
            OnPropertyChanged("AssemblyURL_2")
        End Set
    End Property
    ''' <summary>
    ''' FTPRoot, FTPPathFromRootToCALLANIXFolder, FTPUsername, FTPPassword and FTPUseSSL form the
    ''' first group; the properties ending in 2 form a second group that is set separately.
    ''' </summary>
    Public Property FTPRoot As String
        Get
            Return mstr_FTPRoot
        End Get
        Set(ByVal value As String)
            mstr_FTPRoot = value
            OnPropertyChanged("FTPRoot")
        End Set
    End Property
    Public Property FTPPathFromRootToCALLANIXFolder As String
        Get
            Return mstr_FTPPathFromRootToCALLANIXFolder
        End Get
        Set(ByVal value As String)
            mstr_FTPPathFromRootToCALLANIXFolder = value
            OnPropertyChanged("FTPPathFromRootToCALLANIXFolder")
        End Set
    End Property
    Public Property FTPUsername As String
        Get
            Return mstr_FTPUsername
        End Get
        Set(ByVal value As String)
            mstr_FTPUsername = value
            OnPropertyChanged("FTPUsername")
        End Set
    End Property
    Public Property FTPPassword As String
        Get
            Return mstr_FTPPassword
        End Get
        Set(ByVal value As String)
            mstr_FTPPassword = value
            OnPropertyChanged("FTPPassword")
        End Set
    End Property
    ''' <summary>
    ''' Only a stored flag; this class opens no connection and applies the setting nowhere itself.
    ''' </summary>
    Public Property FTPUseSSL As Boolean
        Get
            Return mbol_FTPUseSSL
        End Get
        Set(ByVal value As Boolean)
            mbol_FTPUseSSL = value
            OnPropertyChanged("FTPUseSSL")
        End Set
    End Property
    ''' <summary>
    ''' Second FTP group; changing any of these leaves the first group untouched, and each set calls
    ''' the hook with its own name ending in 2.
    ''' </summary>
    Public Property FTPRoot2 As String
        Get
            Return mstr_FTPRoot2
        End Get
        Set(ByVal value As String)
            mstr_FTPRoot2 = value
            OnPropertyChanged("FTPRoot2")
        End Set
    End Property
    Public Property FTPPathFromRootToCALLANIXFolder2 As String
        Get
            Return mstr_FTPPathFromRootToCALLANIXFolder2
        End Get
        Set(ByVal value As String)
            mstr_FTPPathFromRootToCALLANIXFolder2 = value
            OnPropertyChanged("FTPPathFromRootToCALLANIXFolder2")
        End Set
    End Property
    Public Property FTPUsername2 As String
        Get
            Return mstr_FTPUsername2
        End Get
        Set(ByVal value As String)
            mstr_FTPUsername2 = value
            OnPropertyChanged("FTPUsername2")
        End Set
    End Property
    Public Property FTPPassword2 As String
        Get
            Return mstr_FTPPassword2
        End Get
        Set(ByVal value As String)
            mstr_FTPPassword2 = value
            OnPropertyChanged("FTPPassword2")
        End Set
    End Property
    Public Property FTPUseSSL2 As Boolean
        Get
            Return mbol_FTPUseSSL2
        End Get
        Set(ByVal value As Boolean)
            mbol_FTPUseSSL2 = value
            OnPropertyChanged("FTPUseSSL2")
        End Set
    End Property
    Public Property SSL_HTTPS_URL As String
        Get
            Return mstr_SSL_HTTPS_URL
        End Get
        Set(ByVal value As String)
            mstr_SSL_HTTPS_URL = value
            OnPropertyChanged("SSL_HTTPS_URL")
        End Set
    End Property
    Public Property SSL_HTTP_URL As String
        Get
            Return mstr_SSL_HTTP_URL
        End Get
        Set(ByVal value As String)
            mstr_SSL_HTTP_URL = value
            OnPropertyChanged("SSL_HTTP_URL")
        End Set
    End Property
    ''' <summary>
    ''' Independent of MaxEntitiesToManage, which keeps its value whichever way this flag is set.
    ''' </summary>
    Public Property EntityManagement As Boolean
        Get
            Return mbol_EntityManagement
        End Get
        Set(ByVal value As Boolean)
            mbol_EntityManagement = value
            OnPropertyChanged("EntityManagement")
        End Set
    End Property
    ''' <summary>
    ''' No lower or upper bound is applied; a negative number is stored and returned as given.
    ''' </summary>
    Public Property MaxEntitiesToManage As Integer
        Get
            Return mint_MaxEntitiesToManage
        End Get
        Set(ByVal value As Integer)
            mint_MaxEntitiesToManage = value
            OnPropertyChanged("MaxEntitiesToManage")
        End Set
    End Property
    Public Property CMS As Boolean
        Get
            Return mbol_CMS
        End Get
        Set(ByVal value As Boolean)
            mbol_CMS = value
            OnPropertyChanged("CMS")
        End Set
    End Property
    Public Property eCommerce As Boolean
        Get
            Return mbol_eCommerce
        End Get
        Set(ByVal value As Boolean)
            mbol_eCommerce = value
            OnPropertyChanged("eCommerce")
        End Set
    End Property
    Public Property ROSqlusername As String
        Get
            Return mstr_ROSqlusername
        End Get
        Set(ByVal value As String)
            mstr_ROSqlusername = value
            OnPropertyChanged("ROSqlusername")
        End Set
    End Property
    Public Property ROSqlPassword As String
        Get
            Return mstr_ROSqlPassword
        End Get
        Set(ByVal value As String)
            mstr_ROSqlPassword = value
            OnPropertyChanged("ROSqlPassword")
        End Set
    End Property

    ''' <summary>
    ''' WebServer1ID and WebServer2ID are set one at a time and each calls the hook on its own, so
    ''' an override sees an intermediate state between the two assignments.
    ''' </summary>
    Public Property WebServer1ID As Integer
        Get
            Return mint_WebServer1ID
        End Get
        Set(ByVal value As Integer)
            mint_WebServer1ID = value
            OnPropertyChanged("WebServer1ID")
        End Set
    End Property
    Public Property WebServer2ID As Integer
        Get
            Return mint_WebServer2ID
        End Get
        Set(ByVal value As Integer)
            mint_WebServer2ID = value
            OnPropertyChanged("WebServer2ID")
        End Set
    End Property
    Public Property EmailServerUsername As String
        Get
            Return mstr_EmailServerUsername
        End Get
        Set(ByVal value As String)
            mstr_EmailServerUsername = value
            OnPropertyChanged("EmailServerUsername")
        End Set
    End Property
    Public Property EmailServerPassword As String
        Get
            Return mstr_EmailServerPassword
        End Get
        Set(ByVal value As String)
            mstr_EmailServerPassword = value
            OnPropertyChanged("EmailServerPassword")
        End Set
    End Property
    Public Property WebRootLocalPath As String
        Get
            Return mstr_WebRootLocalPath
        End Get
        Set(ByVal value As String)
            mstr_WebRootLocalPath = value
            OnPropertyChanged("WebRootLocalPath")
        End Set
    End Property
    Public Property LogFileLocalPath As String
        Get
            Return mstr_LogFileLocalPath
        End Get
        Set(ByVal value As String)
            mstr_LogFileLocalPath = value
            OnPropertyChanged("LogFileLocalPath")
        End Set
    End Property
    Public Property CapWiz As Boolean
        Get
            Return mbol_CapWiz
        End Get
        Set(ByVal value As Boolean)
            mbol_CapWiz = value
            OnPropertyChanged("CapWiz")
        End Set
    End Property
    Public Property ZipCodeLookUp As Boolean
        Get
            Return mbol_ZipCodeLookUp
        End Get
        Set(ByVal value As Boolean)
            mbol_ZipCodeLookUp = value
            OnPropertyChanged("ZipCodeLookUp")
        End Set
    End Property
    Public Property Zip4LookUp As Boolean
        Get
            Return mbol_Zip4LookUp
        End Get
        Set(ByVal value As Boolean)
            mbol_Zip4LookUp = value
            OnPropertyChanged("Zip4LookUp")
        End Set
    End Property
    Public Property WC_StandardVersion As Boolean
        Get
            Return mbol_WC_StandardVersion
        End Get
        Set(ByVal value As Boolean)
            mbol_WC_StandardVersion = value
            OnPropertyChanged("WC_StandardVersion")
        End Set
    End Property
    Public Property WC_Corp_ProfileID As Integer
        Get
            Return mint_WC_Corp_ProfileID
        End Get
        Set(ByVal value As Integer)
            mint_WC_Corp_ProfileID = value
            OnPropertyChanged("WC_Corp_ProfileID")
        End Set
    End Property
    Public Property Internal As Boolean
        Get
            Return mbol_Internal
        End Get
        Set(ByVal value As Boolean)
            mbol_Internal = value
            OnPropertyChanged("Internal")
        End Set
    End Property
    Public Property WebsiteRootIsCALLANIXFolder As Boolean
        Get
            Return mbol_WebsiteRootIsCALLANIXFolder
        End Get
        Set(ByVal value As Boolean)
            mbol_WebsiteRootIsCALLANIXFolder = value
            OnPropertyChanged("WebsiteRootIsCALLANIXFolder")
        End Set
    End Property
    Public Property Blog As Boolean
        Get
            Return mbol_Blog
        End Get
        Set(ByVal value As Boolean)
            mbol_Blog = value
            OnPropertyChanged("Blog")
        End Set
    End Property
    Public Property SocialNetwork As Boolean
        Get
            Return mbol_SocialNetwork
        End Get
        Set(ByVal value As Boolean)
            mbol_SocialNetwork = value
            OnPropertyChanged("SocialNetwork")
        End Set
    End Property
    ''' <summary>
    ''' Any Double is accepted, including negative values, NaN or infinity, because the setter
    ''' performs no check.
    ''' </summary>
    Public Property StorageSpace As Double
        Get
            Return mdbl_StorageSpace
        End Get
        Set(ByVal value As Double)
            mdbl_StorageSpace = value
            OnPropertyChanged("StorageSpace")
        End Set
    End Property
    Public Property URLManagement As Boolean
        Get
            Return mbol_URLManagement
        End Get
        Set(ByVal value As Boolean)
            mbol_URLManagement = value
            OnPropertyChanged("URLManagement")
        End Set
    End Property
    Public Property SEODirectory As Boolean
        Get
            Return mbol_SEODirectory
        End Get
        Set(ByVal value As Boolean)
            mbol_SEODirectory = value
            OnPropertyChanged("SEODirectory")
        End Set
    End Property
    Public Property CMS2 As Boolean
        Get
            Return mbol_CMS2
        End Get
        Set(ByVal value As Boolean)
            mbol_CMS2 = value
            OnPropertyChanged("CMS2")
        End Set
    End Property
    ''' <summary>
    ''' Flag only; it does not require BetaVersion, BetaCode or AlphaCode to be filled.
    ''' </summary>
    Public Property UsesBeta As Boolean
        Get
            Return mbol_UsesBeta
        End Get
        Set(ByVal value As Boolean)
            mbol_UsesBeta = value
            OnPropertyChanged("UsesBeta")
        End Set
    End Property
    Public Property BetaVersion As String
        Get
            Return mstr_BetaVersion
        End Get
        Set(ByVal value As String)
            mstr_BetaVersion = value
            OnPropertyChanged("BetaVersion")
        End Set
    End Property
    Public Property LegacyDirectory As Boolean
        Get
            Return mbol_LegacyDirectory
        End Get
        Set(ByVal value As Boolean)
            mbol_LegacyDirectory = value
            OnPropertyChanged("LegacyDirectory")
        End Set
    End Property
    Public Property ToolboxFramework As Boolean
        Get
            Return mbol_ToolboxFramework
        End Get
        Set(ByVal value As Boolean)
            mbol_ToolboxFramework = value
            OnPropertyChanged("ToolboxFramework")
        End Set
    End Property
    ''' <summary>
    ''' Integer with no range check; its meaning is not fixed by anything in this class.
    ''' </summary>
    Public Property Purgedata As Integer
        Get
            Return mint_Purgedata
        End Get
        Set(ByVal value As Integer)
            mint_Purgedata = value
            OnPropertyChanged("Purgedata")
        End Set
    End Property
    ''' <summary>
    ''' Date is a value type, so assigning Nothing here stores Date's default value, which differs
    ''' from the constructed value this field started with.
    ''' </summary>
    Public Property Purgedate As Date
        Get
            Return mdte_Purgedate
        End Get
        Set(ByVal value As Date)
            mdte_Purgedate = value
            OnPropertyChanged("Purgedate")
        End Set
    End Property
    Public Property BetaCode As String
        Get
            Return mstr_BetaCode
        End Get
        Set(ByVal value As String)
            mstr_BetaCode = value
            OnPropertyChanged("BetaCode")
        End Set
    End Property
    Public Property AlphaCode As String
        Get
            Return mstr_AlphaCode
        End Get
        Set(ByVal value As String)
            mstr_AlphaCode = value
            OnPropertyChanged("AlphaCode")
        End Set
    End Property
    ''' <summary>
    ''' Same behavior as Purgedate: Nothing becomes Date's default value, not the field's starting
    ''' value.
    ''' </summary>
    Public Property WCUpdateDate As Date
        Get
            Return mdte_WCUpdateDate
        End Get
        Set(ByVal value As Date)
            mdte_WCUpdateDate = value
            OnPropertyChanged("WCUpdateDate")
        End Set
    End Property
    ''' <summary>
    ''' Stored independently of WCUpdateDate; setting one does not change the other.
    ''' </summary>
    Public Property WCUpdateOverride As Boolean
        Get
            Return mbol_WCUpdateOverride
        End Get
        Set(ByVal value As Boolean)
            mbol_WCUpdateOverride = value
            OnPropertyChanged("WCUpdateOverride")
        End Set
    End Property
    ''' <summary>
    ''' Built fresh on every read by joining four properties under fixed keys, so it has no setter,
    ''' no cache and no notification of its own. With DatabaseServer "srv1", InitialCatalog "db1",
    ''' Pass "x" and UserName "app", it returns "data source=srv1;initial
    ''' catalog=db1;password=x;user id=app". On a new instance all four are empty, giving "data
    ''' source=;initial catalog=;password=;user id=".
    ''' </summary>
    Public ReadOnly Property ConnectionString As String
        Get
            ' The & operator treats Nothing as an empty string, so an unassigned or Nothing value
            ' leaves its key without a value instead of throwing; values are inserted exactly as
            ' stored, without quoting or escaping.
            Return "data source=" & DatabaseServer & ";initial catalog=" & InitialCatalog & ";password=" & Pass & ";user id=" & UserName
        End Get
    End Property
    ''' <summary>
    ''' Differs from ConnectionString only in taking its data source from SQLServerIP; catalog,
    ''' password and user id come from the same properties, so a change to credentials affects both
    ''' strings at once. With SQLServerIP "srv2" and the values above, it returns "data
    ''' source=srv2;initial catalog=db1;password=x;user id=app".
    ''' </summary>
    Public ReadOnly Property ConnectionString_InternalNetwork As String
        Get
            Return "data source=" & SQLServerIP & ";initial catalog=" & InitialCatalog & ";password=" & Pass & ";user id=" & UserName
        End Get
    End Property
    ''' <summary>
    ''' Declared after the read-only properties but follows the same store-then-notify pattern as
    ''' the others, calling the hook with "Live".
    ''' </summary>
    Public Property Live As Boolean
        Get
            Return mbol_Live
        End Get
        Set(ByVal value As Boolean)
            mbol_Live = value
            OnPropertyChanged("Live")
        End Set
    End Property
#End Region
End Class
