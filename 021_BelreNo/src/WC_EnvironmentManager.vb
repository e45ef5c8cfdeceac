Imports System.IO
Imports Newtonsoft.Json

''' <summary>
''' Reads the environment configuration (servers, service URLs, the AppManager database) from its
''' JSON file, and lays a web server's own settings over it.
''' </summary>
Public Class WC_EnvironmentManager

    ''' <summary>
    ''' The file name looked for beside the program when no path is configured.
    ''' </summary>
    Public Const DefaultEnvironmentConfigFileName As String = "EnvironmentConfig.json"

    Public Sub New()
    End Sub

    ''' <summary>
    ''' The configuration file: the "EnvironmentConfigFilePath" application setting, else the
    ''' WC_ENVIRONMENT_CONFIG environment variable, else EnvironmentConfig.json in the program's
    ''' folder.
    ''' </summary>
    Public Function GetEnvironmentConfigFilePath() As String
        Dim strPath As String = System.Configuration.ConfigurationManager.AppSettings("EnvironmentConfigFilePath")
        If String.IsNullOrWhiteSpace(strPath) Then strPath = Environment.GetEnvironmentVariable("WC_ENVIRONMENT_CONFIG")
        If String.IsNullOrWhiteSpace(strPath) Then strPath = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, DefaultEnvironmentConfigFileName)
        Return strPath
    End Function

    ''' <summary>
    ''' The configuration read from the file; a file that is missing gives the defaults (all
    ''' values empty). EnvironmentConfigFilePath names the file either way.
    ''' </summary>
    Public Function GetEnvironmentConfig() As WC_EnvironmentConfig
        Dim strPath As String = GetEnvironmentConfigFilePath()
        Dim objConfig As WC_EnvironmentConfig = Nothing
        If File.Exists(strPath) Then
            objConfig = JsonConvert.DeserializeObject(Of WC_EnvironmentConfig)(File.ReadAllText(strPath))
        End If
        If objConfig Is Nothing Then objConfig = New WC_EnvironmentConfig
        objConfig.EnvironmentConfigFilePath = strPath
        Return objConfig
    End Function

    ''' <summary>
    ''' Sets each setting that the web server names in its configuration (ServerConfig rows whose
    ''' ConfigName is the setting's name) over the values read from the file.
    ''' </summary>
    Public Sub ApplyServerConfigOverrides(ByVal ServerID As Integer, ByVal Config As WC_EnvironmentConfig)
        If Config Is Nothing OrElse ServerID <= 0 Then Exit Sub
        Dim objCustomerManager As New WC_AppManager_CustomerManager
        For Each prop As Reflection.PropertyInfo In GetType(WC_EnvironmentConfig).GetProperties()
            If Not prop.CanWrite OrElse prop.Name = "EnvironmentConfigFilePath" Then Continue For
            If Not (prop.PropertyType Is GetType(String) OrElse prop.PropertyType Is GetType(Boolean)) Then Continue For
            Dim strValue As String = objCustomerManager.GetCustomerServerConfigValue(ServerID, prop.Name)
            If strValue = "" Then Continue For
            If prop.PropertyType Is GetType(Boolean) Then
                prop.SetValue(Config, strValue.Trim.ToLower = "true" OrElse strValue.Trim = "1", Nothing)
            Else
                prop.SetValue(Config, strValue, Nothing)
            End If
        Next
    End Sub

End Class
