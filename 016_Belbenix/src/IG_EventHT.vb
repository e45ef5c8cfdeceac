' Builds and runs SQL against the EVENTLISTHT table: inserting one event from property values,
' flagging an event approved or rejected, and deleting one. Each string property stores its value
' already as a SQL string literal, wrapped in single quotes with apostrophes doubled, so
' InsertEventHT can splice the fields straight into its VALUES list. InsertEventHT stores the new
' row's identity in EventID, which DeleteEventHT then uses, while the approve and reject methods
' take the ID as a parameter. All statements run on the shared SqlConnection1/SqlCommand1 pair,
' opened per call and closed in Finally, with errors returned as the exception message.
Imports System.Configuration
Imports System.Data.SqlClient

Public Class IG_EventHT
    Inherits System.ComponentModel.Component

#Region " Component Designer Generated Code "

    ''' <summary>
    ''' Bound to SqlConnection1 in InitializeComponent; every method replaces CommandText before
    ''' executing, and InsertEventHT runs two texts in turn on it.
    ''' </summary>
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer


    Public Sub New(Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    ''' <summary>
    ''' InitializeComponent sets the calling thread's CurrentCulture to en-US, which affects
    ''' formatting of later Date.Now.ToString calls on that thread, including the timestamp defaults
    ''' of instances created afterwards.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    ' NOTE: The following procedure is required by the Component Designer
    ' It can be modified using the Component Designer.
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim appSettings As New System.Configuration.AppSettingsReader()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString

    End Sub

#End Region

    ''' <summary>
    ''' Defaults to '' (the SQL empty-string literal), so an unset property still yields a valid
    ''' entry in the VALUES list. The setter turns O'Hara into 'O''Hara' and the getter returns that
    ''' quoted form, so copying one instance's getter value into another setter quotes it a second
    ''' time.
    ''' </summary>
    Private mstr_EventType As String = "''"
    Public Property EventType() As String
        Get
            Return mstr_EventType
        End Get
        Set(Value As String)
            ' If Value is Nothing, the concatenation still produces '', the empty literal.
            mstr_EventType = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Private mstr_Descr As String = "''"
    Public Property EventDescription() As String
        Get
            Return mstr_Descr
        End Get
        Set(Value As String)
            mstr_Descr = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' Held as a plain integer, not a quoted literal; InsertEventHT fills it from the new row's
    ''' identity and DeleteEventHT reads it.
    ''' </summary>
    Private mint_EventID As Integer
    Public Property EventID() As Integer
        Get
            Return mint_EventID
        End Get
        Set(Value As Integer)
            mint_EventID = Value
        End Set
    End Property


    ''' <summary>
    ''' Sent as quoted text into the EventDate column; the property name and the column name differ.
    ''' </summary>
    Private mstr_StartDate As String = "''"
    Public Property EventStartDate() As String
        Get
            Return mstr_StartDate
        End Get
        Set(Value As String)
            mstr_StartDate = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Private mstr_EndDate As String = "''"
    Public Property EventEndDate() As String
        Get
            Return mstr_EndDate
        End Get
        Set(Value As String)
            mstr_EndDate = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' The field behind StartTime is written to the EventTime column.
    ''' </summary>
    Private mstr_EventTime As String = "''"
    Public Property StartTime() As String
        Get
            Return mstr_EventTime
        End Get
        Set(Value As String)
            mstr_EventTime = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Private mstr_EventName As String = "''"
    Public Property EventName() As String
        Get
            Return mstr_EventName
        End Get
        Set(Value As String)
            mstr_EventName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Private mstr_Location As String = "''"
    Public Property Location() As String
        Get
            Return mstr_Location
        End Get
        Set(Value As String)
            mstr_Location = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Private mstr_Email As String = "''"
    Public Property Email() As String
        Get
            Return mstr_Email
        End Get
        Set(Value As String)
            mstr_Email = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' Written to the Phone column.
    ''' </summary>
    Private mstr_PhoneNumber As String = "''"
    Public Property PhoneNumber() As String
        Get
            Return mstr_PhoneNumber
        End Get
        Set(Value As String)
            mstr_PhoneNumber = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' Taken from Date.Now when the instance is created, not when InsertEventHT runs, so an
    ''' instance kept around inserts its creation time unless this is set.
    ''' </summary>
    Private mstr_DateCreated As String = "'" & Date.Now.ToString & "'"
    Public Property DateCreated() As String
        Get
            Return mstr_DateCreated
        End Get
        Set(Value As String)
            mstr_DateCreated = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' A separate Date.Now call from DateCreated, so the two default values can differ slightly.
    ''' </summary>
    Private mstr_DateChanged As String = "'" & Date.Now.ToString & "'"
    Public Property DateChanged() As String
        Get
            Return mstr_DateChanged
        End Get
        Set(Value As String)
            mstr_DateChanged = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Private mstr_Address1 As String = "''"
    Public Property Address1() As String
        Get
            Return mstr_Address1
        End Get
        Set(Value As String)
            mstr_Address1 = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Private mstr_Address2 As String = "''"
    Public Property Address2() As String
        Get
            Return mstr_Address2
        End Get
        Set(Value As String)
            mstr_Address2 = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Private mstr_City As String = "''"
    Public Property City() As String
        Get
            Return mstr_City
        End Get
        Set(Value As String)
            mstr_City = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Private mstr_State As String = "''"
    Public Property State() As String
        Get
            Return mstr_State
        End Get
        Set(Value As String)
            mstr_State = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Private mstr_Zip As String = "''"
    Public Property Zip() As String
        Get
            Return mstr_Zip
        End Get
        Set(Value As String)
            mstr_Zip = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Private mstr_ZipExt As String = "''"
    Public Property ZipExt() As String
        Get
            Return mstr_ZipExt
        End Get
        Set(Value As String)
            mstr_ZipExt = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Private mstr_EndTime As String = "''"
    Public Property EndTime() As String
        Get
            Return mstr_EndTime
        End Get
        Set(Value As String)
            mstr_EndTime = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Private mstr_SpecialRegistrationURL As String = "''"
    Public Property SpecialRegistrationURL() As String
        Get
            Return mstr_SpecialRegistrationURL
        End Get
        Set(Value As String)
            mstr_SpecialRegistrationURL = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' Written to the RelatedWebsite column.
    ''' </summary>
    Private mstr_Website As String = "''"
    Public Property Website() As String
        Get
            Return mstr_Website
        End Get
        Set(Value As String)
            mstr_Website = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property


    ''' <summary>
    ''' Inserts one row from the current property values, then sets EventID to the new identity and
    ''' returns a thank-you text, or the exception message on failure.
    ''' </summary>
    Public Function InsertEventHT() As String
        ' The column list and the value list must stay in the same order, twenty entries each;
        ' adding a property means adding both a column name and its field at matching positions.
        Dim SQL As String = "INSERT INTO EVENTLISTHT(EventType, EventDate, EventEndDate, EventTime, " &
                            "Descr, DateCreated, DateChanged, Phone, Email, Location, EventName, Address1, " &
                            "Address2, City, State, Zip, ZipExt, EndTime, SpecialRegistrationURL, RelatedWebsite) VALUES" &
                             "(" & mstr_EventType & ", " &
                             mstr_StartDate & ", " &
                             mstr_EndDate & ", " &
                             mstr_EventTime & ", " &
                             mstr_Descr & ", " &
                             mstr_DateCreated & ", " &
                             mstr_DateChanged & ", " &
                             mstr_PhoneNumber & ", " &
                             mstr_Email & ", " &
                             mstr_Location & ", " &
                             mstr_EventName & ", " &
                             mstr_Address1 & ", " &
                             mstr_Address2 & ", " &
                             mstr_City & ", " &
                             mstr_State & ", " &
                             mstr_Zip & ", " &
                             mstr_ZipExt & ", " &
                             mstr_EndTime & ", " &
                             mstr_SpecialRegistrationURL & ", " &
                             mstr_Website & ")"
        SqlCommand1.CommandText = SQL
        Try
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            ' @@Identity gives the last identity value made on this session, which holds only
            ' because the connection stays open between the INSERT and this query.
            SqlCommand1.CommandText = "Select @@Identity"
            ' @@Identity comes back as a decimal, so CInt converts it for EventID.
            mint_EventID = CInt(SqlCommand1.ExecuteScalar)
            ' Closed here on success; the Finally check then finds it closed and does nothing.
            SqlConnection1.Close()
            InsertEventHT = "Thank you for your event submission."
        Catch ex As Exception
            InsertEventHT = ex.Message
            Exit Function
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Sets Approved and clears Rejected in one statement so the two flags never both read 1; uses
    ''' the parameter and leaves the EventID property unchanged.
    ''' </summary>
    Public Function UpdateEventHTSetAsApproved(EventID As Integer) As String
        Dim SQL As String = "UPDATE EVENTLISTHT Set Approved = 1, Rejected = 0 Where EventID = " & EventID.ToString
        SqlCommand1.CommandText = SQL
        Try
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            SqlConnection1.Close()
            UpdateEventHTSetAsApproved = "Event Approved"
        Catch ex As Exception
            UpdateEventHTSetAsApproved = ex.Message
            Exit Function
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Mirror of the approve method: clears Approved and sets Rejected together.
    ''' </summary>
    Public Function UpdateEventHTSetAsRejected(EventID As Integer) As String
        Dim SQL As String = "UPDATE EVENTLISTHT Set Approved = 0, Rejected = 1 Where EventID = " & EventID.ToString
        SqlCommand1.CommandText = SQL
        Try
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            SqlConnection1.Close()
            UpdateEventHTSetAsRejected = "Event Rejected"
        Catch ex As Exception
            UpdateEventHTSetAsRejected = ex.Message
            Exit Function
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Only zero is turned away by the guard, so this must be set by InsertEventHT or the EventID
    ''' property first; any other value, including a negative one, is sent to the DELETE.
    ''' </summary>
    Public Function DeleteEventHT() As String
        If mint_EventID = 0 Then
            DeleteEventHT = "EventID Property Must Be set"
            Exit Function
        End If
        Dim SQL As String = ""
        SQL = " DELETE FROM EVENTLISTHT WHERE EventID = " & mint_EventID.ToString
        SqlCommand1.CommandText = SQL
        Try
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            DeleteEventHT = "Event Deleted"
        Catch ex As Exception
            DeleteEventHT = ex.Message
            Exit Function
        Finally
            ' Reached on success and failure alike, so the shared connection is never left open by
            ' this method.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Function


End Class
