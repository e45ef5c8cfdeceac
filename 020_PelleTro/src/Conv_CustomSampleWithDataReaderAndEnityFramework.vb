' Collects five text settings for a FoxPro source folder and a SQL Server destination, then turns
' their values into a Visual FoxPro OLE DB source connection string, a SQL Server destination
' string, and a DataContext opened on an entity connection string built from the destination
' string. InitializeSettings only registers the settings with empty or default values.
' InitializeConnectionStrings reads them back by key, so it must run after InitializeSettings and
' after the values are filled in. InitializeDynamicSettings adds no settings of its own and only
' rebuilds the connection strings and the DataContext.
Imports BraraLin
Imports WelviNo

Public Class Conv_CustomSampleWithDataReaderAndEnityFramework
    Inherits WC_ConversionBase
    Implements IWC_Conversion

    ''' <summary>
    ''' Replaced on each InitializeConnectionStrings call and Nothing until that call has run.
    ''' </summary>
    Private mobj_DataContext As DataContext

    Public Sub New()
        HasDynamicSettings = True
        Name = "Test Conversion Sample On How To Use Data Readers and/Or Entity Framework"
    End Sub

    Public Sub InitializeSettings() Implements IWC_Conversion.InitializeSettings
        AddMessage("Initializing Settings " & DisplayName)

        ' Each setting's key string is what InitializeConnectionStrings passes to
        ' GetConversionSetting, so a key renamed here must be renamed there as well.
        Dim wcsFoxProFolderPath As New WC_ConversionSetting("FoxPro_Data_Folder_Path", "")

        wcsFoxProFolderPath.Description = "Please enter the folder path to the source FoxPro data files."
        wcsFoxProFolderPath.DataType = GetType(String)
        wcsFoxProFolderPath.ValueIsFolderLookUp = True
        wcsFoxProFolderPath.Value = ""

        Dim wcsDestDatabaseServerName As New WC_ConversionSetting("Destination_Database_ServerName", "")

        wcsDestDatabaseServerName.Description = "Please enter the server name where your SQL Server database resides."
        wcsDestDatabaseServerName.DataType = GetType(String)
        ' The default server is two backslashes plus the local machine name, so on a machine named
        ' SQLBOX the destination string starts with Data Source=\\SQLBOX.
        wcsDestDatabaseServerName.Value = "\\" & My.Computer.Name

        Dim wcsDestDatabaseCatalogName As New WC_ConversionSetting("Destination_Database_Catalog_Name", "")

        wcsDestDatabaseCatalogName.Description = "Please enter the catalog name of your SQL Server database."
        wcsDestDatabaseCatalogName.DataType = GetType(String)
        wcsDestDatabaseCatalogName.Value = ""

        Dim wcsDestDatabaseUserName As New WC_ConversionSetting("Destination_Database_Username", "")

        wcsDestDatabaseUserName.Description = "Please enter your SQL Server database username."
        wcsDestDatabaseUserName.DataType = GetType(String)
        wcsDestDatabaseUserName.Value = ""

        Dim wcsDestDatabasePassword As New WC_ConversionSetting("Destination_Database_Password", "")

        wcsDestDatabasePassword.Description = "Please enter your SQL Server database password."
        wcsDestDatabasePassword.DataType = GetType(String)
        wcsDestDatabasePassword.Value = ""

        ConversionSettings.Add(wcsFoxProFolderPath)
        ConversionSettings.Add(wcsDestDatabaseServerName)
        ConversionSettings.Add(wcsDestDatabaseCatalogName)
        ConversionSettings.Add(wcsDestDatabaseUserName)
        ConversionSettings.Add(wcsDestDatabasePassword)
    End Sub

    Public Sub InitializeConnectionStrings() Implements IWC_Conversion.InitializeConnectionStrings
        ' Each value is inserted exactly as entered, so a folder of C:\Data gives
        ' Provider=vfpoledb.1;Data Source=C:\Data;Collating Sequence=machine; and a setting left
        ' untouched gives an empty Data Source.
        SourceConnectionString = "Provider=vfpoledb.1;Data Source=" & GetConversionSetting("FoxPro_Data_Folder_Path").Value.ToString & ";Collating Sequence=machine;"
        ' Server S, catalog C, user U and password P produce Data Source=S;Initial Catalog=C;User
        ' ID=U;Password=P, with no trailing semicolon.
        DestinationConnectionString = "Data Source=" & GetConversionSetting("Destination_Database_ServerName").Value.ToString & ";Initial Catalog=" & GetConversionSetting("Destination_Database_Catalog_Name").Value.ToString & ";User ID=" & GetConversionSetting("Destination_Database_Username").Value.ToString & ";Password=" & GetConversionSetting("Destination_Database_Password").Value.ToString

        'Create Entity Connection Builder Object
        Dim objEntityConnectionBuilder As New EntityConnectionBuilder(DestinationConnectionString)

        'Initialize DataContext
        mobj_DataContext = New DataContext(objEntityConnectionBuilder.GetEntityConnectionString)
    End Sub

    Public Sub InitializeDynamicSettings() Implements IWC_Conversion.InitializeDynamicSettings
        'do we really need to add anymore dynamic settings? If so this is where we add them. 

        Me.InitializeConnectionStrings()
    End Sub

    Public Sub InitializeConversion() Implements IWC_Conversion.InitializeConversion

    End Sub

    Public Sub RunConversion() Implements IWC_Conversion.RunConversion

    End Sub


End Class
