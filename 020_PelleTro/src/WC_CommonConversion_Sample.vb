' Provides a minimal conversion skeleton. An enum names each possible setting, and two helpers map
' enum values to WC_ConversionSetting objects through the enum member names. InitializeSettings
' registers the destination database settings with their defaults. The other interface hooks are
' empty and RunConversion only logs a message, so the class mainly shows how settings are declared
' and looked up.
Imports WelviNo

Public Class WC_CommonConversion_Sample
    Inherits WC_ConversionBase
    Implements IWC_Conversion
    ''' <summary>
    ''' Explicit values leave gaps so each group starts at a fixed number: Custom is 1, the source
    ''' entries are 5 to 8, the destination entries are 9 to 12, and New_Profiles_Starting_ProfileID
    ''' is 13.
    ''' </summary>
    Enum ConversionSettingEnum
        None = 0
        Custom
        'Source
        Source_Database_ServerName = 5
        Source_Database_Catalog_Name
        Source_Database_Username
        Source_Database_Password
        'Destination
        Destination_Database_ServerName = 9
        Destination_Database_Catalog_Name
        Destination_Database_Username
        Destination_Database_Password
        'Other Settings
        New_Profiles_Starting_ProfileID = 13
    End Enum

    ''' <summary>
    ''' Looks up a registered setting by the enum member's name. For example,
    ''' Destination_Database_Catalog_Name searches for a setting with exactly that name, so it
    ''' matches the settings named by CreateConversionSettingFromEnum.
    ''' </summary>
    Public Function GetConversionSettingFromEnum(ByVal objEnum As ConversionSettingEnum) As WC_ConversionSetting
        Dim objCS As New WC_ConversionSetting
        Return GetConversionSetting(System.Enum.GetName(GetType(ConversionSettingEnum), objEnum))

    End Function

    ''' <summary>
    ''' Returns a new setting named after the enum member. Custom is the exception and comes back
    ''' unnamed, so the caller must name it, while None still gets the name "None".
    ''' </summary>
    Public Function CreateConversionSettingFromEnum(ByVal objEnum As ConversionSettingEnum) As WC_ConversionSetting
        Dim objCS As New WC_ConversionSetting

        If Not objEnum = ConversionSettingEnum.Custom Then
            objCS.Name = System.Enum.GetName(GetType(ConversionSettingEnum), objEnum)
        End If

        Return objCS
    End Function


    Sub New()
        MyBase.New()
        Me.Name = "Sample Conversion"

        Me.ConversionType = WC_ConversionBase.ConversionTypeEnum.CCAssist_FoxPro
    End Sub

    Public Overridable Sub InitializeSettings() Implements IWC_Conversion.InitializeSettings
        AddMessage("Initializing Settings " & DisplayName)

        Dim objCSServerName As WC_ConversionSetting
        Dim objCSCatalogName As WC_ConversionSetting
        Dim objCSUsername As WC_ConversionSetting
        Dim objCSPassword As WC_ConversionSetting
        Dim objCSStartingProfileID As WC_ConversionSetting

        objCSServerName = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_ServerName)
        With objCSServerName
            .Description = "Please enter the server name where your destination SQL Server database resides."
            .DataType = GetType(String)
            ' The server name defaults to the local machine name, and catalog, username and
            ' password default to empty strings for the user to fill in.
            .Value = My.Computer.Name
        End With

        objCSCatalogName = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Catalog_Name)
        With objCSCatalogName
            .Description = "Please enter the catalog name of your destination SQL Server database."
            .DataType = GetType(String)
            .Value = ""
        End With

        objCSUsername = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Username)
        With objCSUsername
            .Description = "Please enter your SQL Server destination database username."
            .DataType = GetType(String)
            .Value = ""
        End With

        objCSPassword = CreateConversionSettingFromEnum(ConversionSettingEnum.Destination_Database_Password)
        With objCSPassword
            .Description = "Please enter your SQL Server destination database password."
            .DataType = GetType(String)
            .Value = ""
        End With

        objCSStartingProfileID = CreateConversionSettingFromEnum(ConversionSettingEnum.New_Profiles_Starting_ProfileID)
        With objCSStartingProfileID
            .Description = "Please enter the starting ProfielID for any new profiles that are created that do not already have a memberid in the source data."
            .DataType = GetType(Integer)
            ' Typed as Integer with a default of 2500, this is the first ID given to new profiles
            ' that have no member ID in the source.
            .Value = 2500
        End With

        ' Settings are added in this order, which is the order they hold in ConversionSettings;
        ' none of the source database settings are registered here.
        Me.ConversionSettings.Add(objCSServerName)
        Me.ConversionSettings.Add(objCSCatalogName)
        Me.ConversionSettings.Add(objCSUsername)
        Me.ConversionSettings.Add(objCSPassword)
        Me.ConversionSettings.Add(objCSStartingProfileID)


    End Sub
    Public Overridable Sub InitializeConnectionStrings() Implements IWC_Conversion.InitializeConnectionStrings

    End Sub
    Public Overridable Sub InitializeDynamicSettings() Implements IWC_Conversion.InitializeDynamicSettings

    End Sub

    Public Overridable Sub InitializeConversion() Implements IWC_Conversion.InitializeConversion

    End Sub
    Public Overridable Sub RunConversion() Implements IWC_Conversion.RunConversion

        AddMessage("Running Conversion " & Name)

    End Sub

End Class
