' Removes Rich Text markup from stored profile notes in the destination SQL Server database. The
' host must call InitializeConnectionStrings before InitializeConversion, because the data adapter
' is built from DestinationConnectionString. RunConversion then relies on that adapter.
' UpdateNotes reads every note that contains "{\rtf" and keeps any text before the first brace. It
' converts the rest through ConvertRTFToPlainText and writes the joined result back one row at a
' time.
Imports System.Data.SqlClient
Imports WelviNo

<Serializable()>
Public Class WC_ProfileNotesRTFScrubber
    Inherits WC_ConversionBase
    Implements IWC_Conversion

#Region "Class Attributes"

    ''' <summary>
    ''' The enum member's name is used as the setting key, so Destination_Database_Catalog_Name
    ''' looks up the setting named "Destination_Database_Catalog_Name".
    ''' </summary>
    Public Overloads Function GetConversionSettingFromEnum(ByVal objEnum As ConversionSettingEnum) As WC_ConversionSetting
        Dim objReturnSetting As New WC_ConversionSetting()
        objReturnSetting = Me.GetConversionSetting(System.Enum.GetName(GetType(ConversionSettingEnum), objEnum))
        Return objReturnSetting
    End Function

    Public Function CreateConversionSettingFromEnum(ByVal objEnum As ConversionSettingEnum) As WC_ConversionSetting
        Dim objNewSetting As New WC_ConversionSetting
        ' Custom gets no name, so the caller must set one before the setting can be found by
        ' GetConversionSettingFromEnum.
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
        ''' These explicit values skip 2 to 8, so only the four destination settings exist here
        ''' beside None (0) and Custom (1).
        ''' </summary>
        Destination_Database_ServerName = 9
        Destination_Database_Catalog_Name = 10
        Destination_Database_Username = 11
        Destination_Database_Password = 12
    End Enum
#End Region
#Region "Constructors"

#End Region
#Region "Private Attributes"

    ''' <summary>
    ''' The field starts as an empty connection and is replaced in InitializeConversion, so the
    ''' adapter must not be used before that call.
    ''' </summary>
    Dim DestinationConnectionObject As SqlConnection = New SqlConnection()
    Dim DestinationDataAdapter As SqlDataAdapter
#End Region
#Region "Public Attributes"

#End Region
#Region "Public Functions"

    Public Sub New()
        Me.Name = "Profile Notes RTF Scrubber"
        Me.Description = "Clears out all Rich Text characters from all profile notes fields"
        Me.ConversionType = ConversionTypeEnum.SQL_Custom
        Me.IsUtility = True
    End Sub

    Public Overridable Sub InitializeSettings() Implements IWC_Conversion.InitializeSettings
        'Let's add any conversion-specific settings that my customer will need to configure.
        Me.AddMessage("Initializing Settings " & Me.DisplayName)
        ' CreateCustomerSetting supplies the settings that InitializeFromCustomerSettingValue
        ' reads in the next step.
        Me.CreateCustomerSetting()

    End Sub

    Public Overridable Sub InitializeConnectionStrings() Implements IWC_Conversion.InitializeConnectionStrings
        Me.AddMessage("Intializing Connection Strings " + Me.Name)
        Me.InitializeFromCustomerSettingValue(True)
    End Sub

    Public Overridable Sub InitializeDynamicSettings() Implements IWC_Conversion.InitializeDynamicSettings

    End Sub

    Public Overridable Sub InitializeConversion() Implements IWC_Conversion.InitializeConversion

        Me.AddMessage("Intializing Conversion " + Me.Name)

        ' The gateway and the adapter below share the same DestinationConnectionString, so both
        ' work against one database.
        Me.ConversionGateway = New Belbenix_Conversion(DestinationConnectionString)

        'Create the SQL-specific data adapter used to read the notes
        Me.DestinationConnectionObject = New SqlConnection(DestinationConnectionString)
        Me.DestinationDataAdapter = New SqlDataAdapter()
        Me.DestinationDataAdapter.SelectCommand = New SqlCommand()
        Me.DestinationDataAdapter.SelectCommand.Connection = Me.DestinationConnectionObject
        ' The select has a timeout of 360 seconds because it scans the whole profilenotes table
        ' with a leading-wildcard LIKE.
        Me.DestinationDataAdapter.SelectCommand.CommandTimeout = 360

    End Sub
    Public Overridable Sub RunConversion() Implements IWC_Conversion.RunConversion
        ' Any exception from UpdateNotes ends up here and is logged, not rethrown. Rows updated
        ' before the failure stay changed, because each update runs on its own connection with no
        ' transaction.
        Try
            'Now let's populate the target sql database.
            UpdateNotes()
            Message.AddMessage("Update Completed:  " + DateTime.Now.ToString().Trim())

        Catch ex As Exception
            'Write out our error message.
            Me.AddMessage("Error Captured:  " + ex.ToString + " " + DateTime.Now.ToString.Trim, 0, 0, DateTime.Now, 0)
        End Try
    End Sub

    Public Overridable Sub UpdateNotes()
        Dim dtNotes As New DataTable

        ' Every selected row contains "{\rtf", so IndexOf("{") below always finds a brace.
        DestinationDataAdapter.SelectCommand.CommandText = "select noteid, profileid, notes from profilenotes where notes like '%{\rtf%'"
        DestinationDataAdapter.Fill(dtNotes)

        Dim dataadapter As SqlClient.SqlDataAdapter = DestinationDataAdapter
        dataadapter.Dispose()

        For Each drRow As DataRow In dtNotes.Rows

            Try
                Dim strRichText As String = ""
                Dim strPlainText As String = ""
                Dim strRecombinedText As String = ""
                Dim intStartRTFPortion As Integer = 0
                Dim intLength As Integer = 0

                ' For the note "Call back {\rtf1 Hi}", the first brace is at index 10, and the
                ' length is 20.
                intStartRTFPortion = drRow("notes").ToString().Trim().IndexOf("{")
                intLength = (drRow("notes").ToString().Trim().Length())

                ' Left takes Max(10 - 1, 0) = 9 characters, which gives "Call back". A note that
                ' starts with a brace yields an empty prefix.
                Dim nowhere As String = Left(CStr(drRow("notes")), Math.Max(intStartRTFPortion - 1, 0)).ToString().Trim()

                strRichText = drRow("notes").ToString().Trim().Substring(intStartRTFPortion, intLength - intStartRTFPortion)
                strPlainText = ConvertRTFToPlainText(strRichText).ToString().Trim()
                ' The prefix and the plain text are always joined by one space, so an empty prefix
                ' leaves a leading space.
                strRecombinedText = nowhere + " " + strPlainText

                ' Each row opens and closes its own connection. The parameterized update keys on
                ' noteid, so only that row changes.
                Dim cn As New SqlConnection(DestinationConnectionString)
                Dim cmd As New SqlCommand()

                cn.Open()
                cmd.Connection = cn

                cmd.CommandText = "update profilenotes set notes = @notes where noteid = @noteid"
                cmd.Parameters.AddWithValue("@notes", strRecombinedText)
                cmd.Parameters.AddWithValue("@noteid", drRow("noteid"))
                cmd.CommandTimeout = 360

                'Execute the query    
                cmd.ExecuteNonQuery()
                cmd.Dispose()
                cn.Close()


            Catch ex As Exception

                ' The base exception's text is wrapped in a new exception, so the first failing
                ' row stops the loop and RunConversion logs the error.
                Throw New System.Exception(ex.GetBaseException().ToString())

            End Try

        Next

    End Sub

#End Region
#Region "Properties"

#End Region
End Class
