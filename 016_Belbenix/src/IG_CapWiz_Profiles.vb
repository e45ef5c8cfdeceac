' Holds one CapWiz profile row keyed by ProfileID and saves it to capWiz_Profiles as concatenated
' SQL text. The string setters store quoted literals, so the getters return quoted text.
' InsertOrUpdate_CapWiz_Profiles counts the rows with the same ProfileID and hands off to the
' update or the insert. Each write opens its own IG_Data without a transaction. Deletion keys on
' ID instead, which the caller must set.
Imports System.Data.SqlClient
Public Class IG_CapWiz_Profiles
    Private mint_ID As Integer = 0
    Public Property ID() As Integer
        Get
            Return mint_ID
        End Get
        Set(ByVal Value As Integer)
            mint_ID = Value
        End Set
    End Property
    Private mint_ProfileID As Integer = 0
    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal Value As Integer)
            mint_ProfileID = Value
        End Set
    End Property
    Private mint_capwiz_id As Integer = 0
    Public Property capwiz_id() As Integer
        Get
            Return mint_capwiz_id
        End Get
        Set(ByVal Value As Integer)
            mint_capwiz_id = Value
        End Set
    End Property
    Private mstr_subscription_status As String = "''"
    Public Property subscription_status() As String
        Get
            Return mstr_subscription_status
        End Get
        Set(ByVal Value As String)
            mstr_subscription_status = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    Private mstr_federal_district As String = "''"
    Public Property federal_district() As String
        Get
            Return mstr_federal_district
        End Get
        Set(ByVal Value As String)
            mstr_federal_district = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    Private mstr_state_district_upper As String = "''"
    Public Property state_district_upper() As String
        Get
            Return mstr_state_district_upper
        End Get
        Set(ByVal Value As String)
            mstr_state_district_upper = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    Private mstr_state_district_lower As String = "''"
    Public Property state_district_lower() As String
        Get
            Return mstr_state_district_lower
        End Get
        Set(ByVal Value As String)
            mstr_state_district_lower = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    ''' <summary>
    ''' last_update is a plain string, quoted like the other fields; whatever text the caller gives
    ''' reaches the SQL unchanged, with no date formatting here.
    ''' </summary>
    Private mstr_last_update As String = "''"
    Public Property last_update() As String
        Get
            Return mstr_last_update
        End Get
        Set(ByVal Value As String)
            mstr_last_update = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    ''' <summary>
    ''' Switches the calling thread's culture to en-US, and the change outlives this object.
    ''' </summary>
    Public Sub New()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub
    ''' <summary>
    ''' A count above zero for this ProfileID updates the existing row; zero inserts a new one. The
    ''' check and the write are separate statements.
    ''' </summary>
    Public Sub InsertOrUpdate_CapWiz_Profiles()
        Try
            Dim SQL As String = ""
            Dim oData As New IG_Data("")
            SQL = "Select Count(*) From capWiz_Profiles Where ProfileID = " + mint_ProfileID.ToString()
            ' CInt converts the scalar returned with the StringType hint, so a count of 1 selects
            ' UpdateCapWiz_Profiles.
            If CInt(oData.ExecuteScalarCommand(SQL, IG_Data.ExpectedType.StringType, Nothing, Nothing)) > 0 Then
                UpdateCapWiz_Profiles()
            Else
                InsertCapWiz_Profiles()
            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub
    Public Sub InsertCapWiz_Profiles()
        Try
            ' The insert writes all seven columns, including capwiz_id and subscription_status,
            ' and discards the result, so ID is not filled.
            Dim SQL As String = "Insert Into capWiz_Profiles(ProfileID, capwiz_id, subscription_status, federal_district, state_district_upper, state_district_lower, last_update)VALUES(" + mint_ProfileID.ToString() + ", " + mint_capwiz_id.ToString() + ", " + mstr_subscription_status + ", " + mstr_federal_district + ", " + mstr_state_district_upper + ", " + mstr_state_district_lower + ", " + mstr_last_update + ")"
            Dim oData As New IG_Data("")
            oData.ExecuteInsertCommand(SQL, Nothing, Nothing)
            oData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Updates only the three district fields and last_update. subscription_status and capwiz_id
    ''' keep whatever the first insert wrote, even if the properties have since changed.
    ''' </summary>
    Public Sub UpdateCapWiz_Profiles()
        Try
            Dim SQL As String = "Update capWiz_Profiles Set " + _
                 "federal_district = " + mstr_federal_district + " , " +
                 "state_district_upper = " + mstr_state_district_upper + " , " +
                 "state_district_lower = " + mstr_state_district_lower + " , " +
                 "last_update = " + mstr_last_update + " " +
                 "Where  ProfileID = " + mint_ProfileID.ToString()
            Dim oData As New IG_Data("")
            oData.ExecuteUpdateCommand(SQL, Nothing, Nothing)
            oData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Deletes by ID rather than by ProfileID, and runs the DELETE through ExecuteUpdateCommand.
    ''' </summary>
    Public Sub DeletecapWiz_Profiles()
        Try
            Dim SQL As String = "Delete From capWiz_Profiles Where " + _
                " ID = " + mint_ID.ToString
            Dim oData As New IG_Data("")
            oData.ExecuteUpdateCommand(SQL, Nothing, Nothing)
            oData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
End Class
