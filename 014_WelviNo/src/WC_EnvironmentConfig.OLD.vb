''' <summary>
''' Holds environment settings as plain auto-properties with no logic of its own: nothing here reads
''' a file or checks values, so callers fill and read them directly. Every string starts as an empty
''' string, every Boolean as False, and CustomSettings as a new empty dictionary, so an unset value
''' is indistinguishable from one deliberately set to those defaults.
''' </summary>
Public Class WC_EnvironmentConfig

    ''' <summary>
    ''' Property initializers run before this empty body, so every new instance already carries the
    ''' defaults.
    ''' </summary>
    Public Sub New()

    End Sub
    Public Property EnvironmentConfigFilePath As String = ""
    Public Property AppManagerDbServerCatalog As String = ""
    Public Property AppManagerDbServerName As String = ""
    Public Property AppManagerDbServerPassword As String = ""
    Public Property AppManagerDbServerUsername As String = ""
    ''' <summary>
    ''' Stored independently of the server, catalog and credential properties above; nothing keeps
    ''' them consistent.
    ''' </summary>
    Public Property AppManagerDbProviderConnectionString As String = ""
    Public Property AtlasBackOfficeSpaUrl As String = ""
    Public Property AtlasPublicSpaSpaUrl As String = ""
    Public Property AtlasBackOfficeUrlPrefix As String = ""
    Public Property CrystalVersion As String = ""
    Public Property InAWS As Boolean = False
    Public Property PublicApiIsSingleInstance As Boolean = False
    Public Property PublicApiUrl As String = ""
    Public Property SharedAssetLocation As String = ""
    Public Property SmartClientZipFileDownloadUrl As String = ""
    Public Property WC_SharedFolderPath As String = ""
    Public Property WCExternalWebServiceUrl As String = ""
    Public Property WCInternalWebServiceUrl As String = ""
    Public Property WCZipCodeWebServiceUrl As String = ""
    Public Property WebApiIsSingleInstance As Boolean = False
    Public Property WebApiUrl As String = ""
    Public Property BelbenixAuthUrl As String = ""
    Public Property WelraNoDbCatalog As String = ""
    Public Property WelraNoDbPassword As String = ""
    Public Property WelraNoDbServerName As String = ""
    Public Property WelraNoDbUsername As String = ""
    Public Property WelraNoDbPasswordReadOnly As String = ""
    Public Property WelraNoDbUsernameReadOnly As String = ""
    Public Property WelraNoDbProviderConnectionString As String = ""
    ''' <summary>
    ''' The ReadOnly variants form a second, separate set of credentials and connection string,
    ''' likewise unsynchronised with the main set.
    ''' </summary>
    Public Property WelraNoDbProviderConnectionStringReadOnly As String = ""
    Public Property CrystalReportsDoNotUseNativeSqlClient As Boolean = False
    Public Property LoggingEnabled As Boolean = False
    Public Property LogFileFolderPath As String = ""
    Public Property LogFileName As String = ""
    ''' <summary>
    ''' Each instance gets its own dictionary; values are Object, so readers must cast them.
    ''' </summary>
    Public Property CustomSettings As New Dictionary(Of String, Object)
    Public Property SMTPServer As String = ""
    ''' <summary>
    ''' Held as a String, so callers must parse it, and the empty default is not a valid number.
    ''' </summary>
    Public Property SMTPPort As String = ""
    Public Property SMTPUsername As String = ""
    Public Property SMTPPassword As String = ""
    Public Property FSXFilePathToShareDirectory As String = ""
End Class
