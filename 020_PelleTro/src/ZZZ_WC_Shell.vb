' Serves as a template conversion that reads from an Excel file through OLE DB and writes to a SQL
' Server database. InitializeSettings registers six settings keyed by enum name.
' InitializeConversion calls InitializeConnectionStrings, which builds both connection strings and
' adapters from those setting values. It then only warns when the source folder is missing.
' RunConversion calls PopulateTargetDatabase and then disposes the destination adapter, so it
' assumes InitializeConversion has run first. GetSourceDataAdapter gives callers a separate
' adapter with its own connection to the same Excel source.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports WelviNo

<Serializable()>
Public Class ZZZ_WC_Shell
    Inherits WC_ConversionBase
    Implements IWC_Conversion

#Region "Class Attributes"

    Public Overloads Function GetConversionSettingFromEnum(ByVal objEnum As ConversionSettingEnum) As WC_ConversionSetting
        Dim objReturnSetting As New WC_ConversionSetting()
        ' The lookup key is the member name, so Excel_File_Path finds the setting named
        ' "Excel_File_Path".
        objReturnSetting = Me.GetConversionSetting(System.Enum.GetName(GetType(ConversionSettingEnum), objEnum))
        Return objReturnSetting
    End Function

    Public Function CreateConversionSettingFromEnum(ByVal objEnum As ConversionSettingEnum) As WC_ConversionSetting
        Dim objNewSetting As New WC_ConversionSetting
        ' Custom returns a setting with no name. Every other member is named after itself.
        If objEnum = ConversionSettingEnum.Custom Then
            ' Return an empty setting.
        Else
            objNewSetting.Name = System.Enum.GetName(GetType(ConversionSettingEnum), objEnum)
        End If
        Return objNewSetting
    End Function

#End Region
#Region "Enumerators"

    Enum ConversionSettingEnum
        None
        Custom
        ''' <summary>
        ''' The gaps in these numbers are kept, so stored or shared values such as 9 to 12 stay the
        ''' same across conversions.
        ''' </summary>
        Excel_File_Path = 2
        Destination_Database_ServerName = 9
        Destination_Database_Catalog_Name = 10
        Destination_Database_Username = 11
        Destination_Database_Password = 12
        Overwrite_Existing_Data = 14
    End Enum
#End Region
#Region "Constructors"

#End Region
#Region "Private Attributes"

    ''' <summary>
    ''' The connection field is replaced in InitializeConnectionStrings before any adapter uses it.
    ''' </summary>
    Dim DestinationConnectionObject As SqlConnection = New SqlConnection()
    Dim DestinationDataAdapter As SqlDataAdapter

    ''' <summary>
    ''' The source objects stay Nothing until InitializeConnectionStrings builds them from the Excel
    ''' path setting.
    ''' </summary>
    Dim SourceConnectionObject As OleDbConnection
    Dim SourceDataAdapter As OleDbDataAdapter
#End Region
#Region "Public Attributes"

#End Region
#Region "Public Functions"

    Public Sub New()
        Me.Name = "ZZZ - Shell for new conversions"
        ' Excel_Custom marks this conversion as one that reads Excel input.
        Me.ConversionType = ConversionTypeEnum.Excel_Custom
    End Sub

    Public Overridable Sub InitializeSettings() Implements IWC_Conversion.InitializeSettings
        'Let's add any conversion-specific settings that my customer will need to configure.
        Me.AddMessage("Intializing Settings " + Me.Name)
        ' The overwrite flag is stored as a Boolean that defaults to False. PopulateTargetDatabase
        ' reads it only when its value reports as Boolean.
        Dim objOverwriteSetting As WC_ConversionSetting = Me.CreateConversionSettingFromEnum(ConversionSettingEnum.Overwrite_Existing_Data)
        objOverwriteSetting.Description = "Please specify true if you want to overwrite existing tables before doing the conversion."
        objOverwriteSetting.DataType = GetType(Boolean)
        objOverwriteSetting.Value = False

        Dim objSourcePathSetting As WC_ConversionSetting = Me.CreateConversionSettingFromEnum(ConversionSettingEnum.Excel_File_Path)
        With objSourcePathSetting
            .Description = "Please enter the folder path to the source Excel file."
            .DataType = GetType(String)
            ' The path is chosen through a folder lookup and can't be typed, which is why a
            ' folder, not a file, is expected.
            .ValueIsFolderLookUp = True
            .ValueIsEditable = False
            .Value = ""
        End With
        Dim objDestinationServerSetting As WC_ConversionSetting = Me.CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_ServerName)
        With objDestinationServerSetting
            .Description = "Please enter the server name where your Belbenix Connect SQL Server database resides."
            .DataType = GetType(String)
            ' The server defaults to the local machine's name.
            .Value = My.Computer.Name
        End With
        Dim objDestinationCatalogSetting As WC_ConversionSetting = Me.CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Catalog_Name)
        With objDestinationCatalogSetting
            .Description = "Please enter the catalog name of your Belbenix Connect SQL Server database."
            .DataType = GetType(String)
            .Value = ""
        End With
        Dim objDestinationUserNameSetting As WC_ConversionSetting = Me.CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Username)
        With objDestinationUserNameSetting
            .Description = "Please enter your Belbenix Connect SQL Server database username."
            .DataType = GetType(String)
            .Value = ""
        End With
        Dim objDestinationPasswordSetting As WC_ConversionSetting = Me.CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Password)
        With objDestinationPasswordSetting
            .Description = "Please enter your Belbenix Connect SQL Server database password."
            .DataType = GetType(String)
            .Value = ""
        End With
        ' The settings are added in this order, which is the order they appear in the collection.
        ' Lookups by name don't depend on it.
        Me.ConversionSettings.Add(objOverwriteSetting)
        Me.ConversionSettings.Add(objSourcePathSetting)
        Me.ConversionSettings.Add(objDestinationServerSetting)
        Me.ConversionSettings.Add(objDestinationCatalogSetting)
        Me.ConversionSettings.Add(objDestinationUserNameSetting)
        Me.ConversionSettings.Add(objDestinationPasswordSetting)

    End Sub

    Public Overridable Sub InitializeConnectionStrings() Implements IWC_Conversion.InitializeConnectionStrings
        'Let's add our source connection string
        Me.SourceConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + Me.GetConversionSettingFromEnum(ConversionSettingEnum.Excel_File_Path).Value.ToString() + "\.XLS;Extended Properties='Excel 8.0;HDR=Yes;IMEX=1;'"

        'Load the destination string from the settings.
        Me.DestinationConnectionString = "Data Source=" + Me.GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_ServerName).Value.ToString() + _
        ";Initial Catalog=" + Me.GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Catalog_Name).Value.ToString() + _
        ";User ID=" + Me.GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Username).Value.ToString() + _
        ";Password=" + Me.GetConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Password).Value.ToString()


        'Create the Excel source connection
        Me.SourceConnectionObject = New OleDbConnection(Me.SourceConnectionString)

        'Create the source data adapter
        Me.SourceDataAdapter = New OleDbDataAdapter()
        Me.SourceDataAdapter.SelectCommand = New OleDbCommand()
        Me.SourceDataAdapter.SelectCommand.Connection = Me.SourceConnectionObject
        Me.SourceDataAdapter.SelectCommand.CommandTimeout = 360

        'Create the SQL-specific data adapters for the conversion gateway
        Me.DestinationConnectionObject = New SqlConnection(Me.DestinationConnectionString)

        Me.DestinationDataAdapter = New SqlDataAdapter()
        Me.DestinationDataAdapter.SelectCommand = New SqlCommand()
        Me.DestinationDataAdapter.SelectCommand.Connection = Me.DestinationConnectionObject
        Me.DestinationDataAdapter.SelectCommand.CommandTimeout = 360

        ' The gateway is created last, after the destination string is set, so it gets the
        ' completed connection string.
        Me.ConversionGateway = New Belbenix_Conversion(Me.DestinationConnectionString)

    End Sub

    Public Overridable Sub InitializeDynamicSettings() Implements IWC_Conversion.InitializeDynamicSettings

    End Sub

    Public Overridable Sub InitializeConversion() Implements IWC_Conversion.InitializeConversion
        Try
            ' Connection strings are rebuilt here from the current setting values, so edits made
            ' after InitializeSettings take effect.
            Me.InitializeConnectionStrings()
            Dim strSourcePath As String = Me.GetConversionSettingFromEnum(ConversionSettingEnum.Excel_File_Path).Value.ToString()
            ' A missing folder only adds a message. Initialization continues and does not throw.
            If System.IO.Directory.Exists(strSourcePath) = False Then
                Me.AddMessage("The path " + strSourcePath + " is invalid.")
            End If

        Catch ex As Exception
            ' Exceptions pass to the caller, unlike RunConversion, which logs them.
            Throw ex
        End Try
    End Sub

    Public Overridable Sub RunConversion() Implements IWC_Conversion.RunConversion
        Try
            Me.AddMessage("Running Conversion " + Me.Name)
            Dim objOverwriteSetting As WC_ConversionSetting = Me.GetConversionSettingFromEnum(ConversionSettingEnum.Overwrite_Existing_Data)

            'Now let's populate the target sql database.
            Me.PopulateTargetDatabase()
            ' The adapter is disposed after population, so a second run needs InitializeConversion
            ' to be called again first.
            DestinationDataAdapter.Dispose()


        Catch ex As Exception
            'Write out our error message.
            Me.AddMessage("Error Captured:  " + ex.ToString + " " + DateTime.Now.ToString.Trim, 0, 0, DateTime.Now, 0)
        End Try
    End Sub

    Public Overridable Sub PopulateTargetDatabase()
        Dim objOverwriteSetting As WC_ConversionSetting = Me.GetConversionSettingFromEnum(ConversionSettingEnum.Overwrite_Existing_Data)
        Dim blnOverwriteExistingData As Boolean = False
        ' Any non-Boolean value leaves the overwrite flag False.
        If objOverwriteSetting.ValueIsBoolean = True Then
            blnOverwriteExistingData = Convert.ToBoolean(objOverwriteSetting.Value)
        End If
        'Let the customer know that we are starting this part of the conversion process.
        Dim dteCurrentDateTime As DateTime = DateTime.Now
        Me.AddMessage("Populating target database  ", 0, 0, dteCurrentDateTime, 0)

        'Let's wrap up by letting the customer know that everything has been saved and committed.
        Message.AddMessage("Conversion Completed:  " + DateTime.Now.ToString().Trim())

    End Sub

    ''' <summary>
    ''' The local variable hides the field of the same name, so the field is left unchanged. Each
    ''' call returns a new adapter with its own unopened connection to SourceConnectionString, which
    ''' must already be set.
    ''' </summary>
    Public Overridable Function GetSourceDataAdapter() As OleDbDataAdapter
        Dim SourceDataAdapter As New OleDbDataAdapter
        SourceDataAdapter.SelectCommand = New OleDbCommand()
        SourceDataAdapter.SelectCommand.Connection = New OleDbConnection(Me.SourceConnectionString)
        SourceDataAdapter.SelectCommand.CommandTimeout = 360

        Return SourceDataAdapter
    End Function

#End Region
#Region "Properties"

#End Region
End Class
