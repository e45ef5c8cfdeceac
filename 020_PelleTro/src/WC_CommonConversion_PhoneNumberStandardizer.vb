' Standardizes the Phone column of every ProfilePhone row in the destination database. It loads
' the whole table into a typed DataTable, rewrites each non-blank number through
' WC_TextUtilities.GetProperPhoneFromString, and saves the rows back in one adapter update. The
' settings hooks create a customer setting and initialize connection strings from its value.
' InitializeConversion builds the conversion gateway, and RunConversion does the reading and
' writing against DestinationConnectionString. The class marks itself as a utility with no dynamic
' settings.
Imports BelreNo
Imports WelviNo

Public Class WC_CommonConversion_PhoneNumberStandardizer
    Inherits PelleTro.WC_ConversionBase
    Implements PelleTro.IWC_Conversion

    Private mobj_DestinationConnectionObject As New SqlClient.SqlConnection
    Private mobj_DestinationDataAdapter As SqlClient.SqlDataAdapter

    Sub New()
        MyBase.New()
        Me.Name = "Phone Number Standardizer"
        Me.Description = "Standardizes all profile phone number fields"
        Me.ConversionType = WC_ConversionBase.ConversionTypeEnum.PhoneNumberStandardizer
        Me.HasDynamicSettings = False
        Me.IsUtility = True
    End Sub

    Public Overridable Sub InitializeSettings() Implements PelleTro.IWC_Conversion.InitializeSettings
        AddMessage("Initializing Settings " & DisplayName)

        CreateCustomerSetting()
    End Sub
    Public Overridable Sub InitializeConnectionStrings() Implements PelleTro.IWC_Conversion.InitializeConnectionStrings
        AddMessage("Intializing Connection Strings " & Name)
        InitializeFromCustomerSettingValue(True)
    End Sub
    Public Overridable Sub InitializeDynamicSettings() Implements PelleTro.IWC_Conversion.InitializeDynamicSettings

    End Sub

    Public Overridable Sub InitializeConversion() Implements PelleTro.IWC_Conversion.InitializeConversion
        AddMessage("Intializing Conversion " & Name)

        Me.ConversionGateway = New Belbenix_Conversion(Me.DestinationConnectionString)
    End Sub
    Public Overridable Sub RunConversion() Implements PelleTro.IWC_Conversion.RunConversion
        AddMessage("Running phone number standardization")
        AddMessage("Getting phone numbers from database")

        ' A new local connection and adapter are used here rather than the class fields; Fill
        ' opens the closed connection itself and closes it again when it finishes.
        Dim dt As New dsProfilePhone.ProfilePhoneDataTable
        Dim conn As New SqlClient.SqlConnection
        Dim da As New SqlClient.SqlDataAdapter

        conn.ConnectionString = DestinationConnectionString
        da.SelectCommand = New SqlClient.SqlCommand("select ProfilePhoneID, ProfileID, Phone, PhoneType, Descr, DateCreated, DateChanged from ProfilePhone", conn)
        ' The command builder derives the UPDATE command that da.Update runs from this select, so
        ' the select must keep returning a primary key column.
        Dim cb As New SqlClient.SqlCommandBuilder(da)
        da.Fill(dt)

        Dim total_count As Integer = dt.Rows.Count
        Dim count As Integer = 0
        Dim start_time As Date = Date.Now
        For Each dr As dsProfilePhone.ProfilePhoneRow In dt.Rows
            AddMessage("Standardizing phone numbers", total_count, count, start_time, 50)
            ' Empty or whitespace-only numbers are skipped, so their text is left exactly as
            ' stored.
            If dr.Phone.Trim.Length > 0 Then
                dr.Phone = WC_TextUtilities.GetProperPhoneFromString(dr.Phone)
            End If
            count += 1
        Next dr


        AddMessage("Updating database with standardized phone numbers")
        da.Update(dt)

        If conn.State <> ConnectionState.Closed Then
            conn.Close()
        End If



    End Sub

    ''' <summary>
    ''' Builds an adapter whose select command has no text yet, bound to a new unopened connection
    ''' on DestinationConnectionString with a 360-second timeout; the caller must supply the command
    ''' text before using it.
    ''' </summary>
    Public Overridable Function GetDestDataAdapter() As SqlClient.SqlDataAdapter
        GetDestDataAdapter = New SqlClient.SqlDataAdapter
        GetDestDataAdapter.SelectCommand = New SqlClient.SqlCommand
        GetDestDataAdapter.SelectCommand.Connection = New SqlClient.SqlConnection(DestinationConnectionString)
        GetDestDataAdapter.SelectCommand.CommandTimeout = 360
    End Function


End Class
