' Part of a conversion class that declares a callback signature for finished tables and a numbered
' list of conversion settings.
Imports BraraLin
Imports WelviNo

Partial Public Class WC_CommonConversion_OBTARA_v2
    Inherits WC_ConversionBase
    Implements IWC_Conversion

    ''' <summary>
    ''' Handlers receive the table ByRef, so they can replace the object the caller holds, along
    ''' with its System.Type.
    ''' </summary>
    Public Delegate Sub TableCompleteEventHandler(ByRef DataTable As Object, type As System.Type)


    ''' <summary>
    ''' Values are set explicitly and skip 4 and 6, so each name keeps its number even if members
    ''' are reordered.
    ''' </summary>
    Public Enum ConversionSettingEnum
        ''' <summary>
        ''' Zero is the value an unassigned variable of this enum holds in Visual Basic.
        ''' </summary>
        None = 0
        Custom = 1
        FoxPro_Data_Folder_Path = 2
        Member_Status_Codes_To_Convert = 3
        Prospect_Status_Codes_To_Convert = 5
        Other_Status_Codes_To_Convert = 7
        Convert_Transactions = 8
        Destination_Database_ServerName = 9
        Destination_Database_Catalog_Name = 10
        Destination_Database_Username = 11
        Destination_Database_Password = 12
        Convert_Contacts = 13
        Default_Employee_Count_From = 14
        Original_Conversion_Date = 15
        Convert_Referrals = 16
        Allow_Duplicate_RevenueItem_Names = 17
        Default_Debit_Account = 18
        Include_USCC_As_Affiliations = 19
        Convert_Records_Start_Date = 20
    End Enum

End Class
