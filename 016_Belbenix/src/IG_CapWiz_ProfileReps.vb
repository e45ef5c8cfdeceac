' Holds one representative row of CapWiz_ProfileReps and saves it as SQL text built by
' concatenating the fields. String setters produce quoted literals by doubling apostrophes and
' wrapping the value in single quotes. InsertOrUpdate_CapWiz_ProfileReps counts the rows that
' match ProfileID and seat_id, then calls either the update or the insert, so that pair acts as
' the lookup key for saving. Deletion keys on ID instead, and nothing here fills ID from the
' database, so the caller must set it. Each statement runs on its own IG_Data instance without a
' transaction.
Imports System.Data.SqlClient
Public Class IG_CapWiz_ProfileReps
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
    ''' <summary>
    ''' Every string field starts as the empty-string literal '', so unset columns are written as
    ''' empty strings.
    ''' </summary>
    Private mstr_title As String = "''"
    Public Property title() As String
        Get
            Return mstr_title
        End Get
        Set(ByVal Value As String)
            mstr_title = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    Private mstr_first_name As String = "''"
    Public Property first_name() As String
        Get
            Return mstr_first_name
        End Get
        Set(ByVal Value As String)
            mstr_first_name = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    Private mstr_last_name As String = "''"
    Public Property last_name() As String
        Get
            Return mstr_last_name
        End Get
        Set(ByVal Value As String)
            mstr_last_name = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    Private mstr_party As String = "''"
    Public Property party() As String
        Get
            Return mstr_party
        End Get
        Set(ByVal Value As String)
            mstr_party = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    Private mstr_office As String = "''"
    Public Property office() As String
        Get
            Return mstr_office
        End Get
        Set(ByVal Value As String)
            mstr_office = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    Private mstr_district As String = "''"
    Public Property district() As String
        Get
            Return mstr_district
        End Get
        Set(ByVal Value As String)
            mstr_district = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    Private mstr_url As String = "''"
    Public Property url() As String
        Get
            Return mstr_url
        End Get
        Set(ByVal Value As String)
            mstr_url = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    Private mstr_full_description As String = "''"
    Public Property full_description() As String
        Get
            Return mstr_full_description
        End Get
        Set(ByVal Value As String)
            mstr_full_description = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    ''' <summary>
    ''' seat_id is quoted like the other fields and compared as a string literal in the existence
    ''' check and the update's WHERE clause. Setting it to 12 produces seat_id = '12'.
    ''' </summary>
    Private mstr_seat_id As String = "''"
    Public Property seat_id() As String
        Get
            Return mstr_seat_id
        End Get
        Set(ByVal Value As String)
            mstr_seat_id = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    Private mstr_RepType As String = "''"
    Public Property RepType() As String
        Get
            Return mstr_RepType
        End Get
        Set(ByVal Value As String)
            mstr_RepType = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    ''' <summary>
    ''' Switches the calling thread's culture to en-US, and the change outlives this object.
    ''' </summary>
    Public Sub New()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub


    ''' <summary>
    ''' A count above zero sends the row to UpdateCapWiz_ProfileReps; zero sends it to
    ''' InsertCapWiz_ProfileReps. The check and the write are separate statements with no shared
    ''' transaction.
    ''' </summary>
    Public Sub InsertOrUpdate_CapWiz_ProfileReps()
        Try
            Dim SQL As String = ""
            Dim oData As New IG_Data("")
            SQL = "Select Count(*) From CapWiz_ProfileReps Where ProfileID = " + mint_ProfileID.ToString() + " AND seat_id = " + mstr_seat_id
            ' The scalar comes back from IG_Data with the StringType hint, and CInt converts it,
            ' so a count of 2 becomes 2 and selects the update path.
            If CInt(oData.ExecuteScalarCommand(SQL, IG_Data.ExpectedType.StringType, Nothing, Nothing)) > 0 Then
                UpdateCapWiz_ProfileReps()
            Else
                InsertCapWiz_ProfileReps()
            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub
    Public Sub InsertCapWiz_ProfileReps()
        Try
            ' The ID column is not in the column list, and the insert's return value is discarded,
            ' so ID keeps whatever value it had before the insert.
            Dim SQL As String = "Insert Into CapWiz_ProfileReps(ProfileID, capwiz_id, title, first_name, last_name, party, office, district, url, full_description, seat_id, RepType)VALUES(" + mint_ProfileID.ToString() + ", " + mint_capwiz_id.ToString() + ", " + mstr_title + ", " + mstr_first_name + ", " + mstr_last_name + ", " + mstr_party + ", " + mstr_office + ", " + mstr_district + ", " + mstr_url + ", " + mstr_full_description + ", " + mstr_seat_id + ", " + mstr_RepType + ")"
            Dim oData As New IG_Data("")
            oData.ExecuteInsertCommand(SQL, Nothing, Nothing)
            oData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Overwrites the descriptive columns but not capwiz_id. If capwiz_id changes for an existing
    ''' ProfileID and seat_id pair, the new value is not saved by this path.
    ''' </summary>
    Public Sub UpdateCapWiz_ProfileReps()
        Try
            Dim SQL As String = "Update CapWiz_ProfileReps Set " + _
                "title = " + mstr_title + " , " +
                "first_name = " + mstr_first_name + " , " +
                "last_name = " + mstr_last_name + " , " +
                "party = " + mstr_party + " , " +
                "office = " + mstr_office + " , " +
                "district = " + mstr_district + " , " +
                "url = " + mstr_url + " , " +
                "full_description = " + mstr_full_description + " , " +
                "RepType = " + mstr_RepType + " " +
                "Where ProfileID = " + mint_ProfileID.ToString() + " AND " +
                "seat_id = " + mstr_seat_id
            Dim oData As New IG_Data("")
            oData.ExecuteUpdateCommand(SQL, Nothing, Nothing)
            oData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Keys on ID rather than on ProfileID and seat_id, and sends the DELETE through
    ''' ExecuteUpdateCommand.
    ''' </summary>
    Public Sub DeleteCapWiz_ProfileReps()
        Try
            Dim SQL As String = "Delete From CapWiz_ProfileReps Where ID = " + mint_ID.ToString
            Dim oData As New IG_Data("")
            oData.ExecuteUpdateCommand(SQL, Nothing, Nothing)
            oData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
End Class
