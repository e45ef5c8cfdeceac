' Holds one committee meeting attendee in memory and writes it to the CommitteeMeetingAttendee
' table by building SQL text from its fields. Callers set the ID and string properties, then call
' the insert or delete function. Each function opens the component's own connection, runs one
' statement on SqlCommand1 and closes the connection again. String properties keep their values
' already wrapped as SQL literals, so the insert joins them into the statement as they are. Both
' functions report the outcome as a returned message instead of throwing.
Imports System.Data.SqlClient

Public Class IG_CommitteeMeetingAttendee
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    ''' <summary>
    ''' Runs the parameterless constructor first, so the command and connection exist before the
    ''' component is added to the container.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()
        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' InitializeComponent below switches the current thread's culture to en-US, so later
    ''' DateTime.Now.ToString calls on that thread use US date formatting. It then takes the
    ''' connection string from the application instance each time a component is built.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim appReader As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader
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
    ''' 0 means unset for the MeetingID and AttendeeID checks below. CommitteeID and ProfileID are
    ''' never checked and are inserted as 0 if not assigned.
    ''' </summary>
    Private mint_AttendeeID As Integer = 0
    Private mint_MeetingID As Integer = 0
    Private mint_ProfileID As Integer = 0
    Private mint_CommitteeID As Integer = 0
    ''' <summary>
    ''' The construction time is stored already wrapped in single quotes as a SQL literal. These
    ''' initializers run right after MyBase.New and before InitializeComponent, so the text follows
    ''' the thread culture in effect at that moment.
    ''' </summary>
    Private mstr_DateCreated As String = "'" & DateTime.Now.ToString() & "'"
    Private mstr_DateChanged As String = "'" & DateTime.Now.ToString() & "'"
    ''' <summary>
    ''' The default is two quote characters, which is an empty SQL string literal.
    ''' </summary>
    Private mstr_ChangedBy As String = "''"

    Public Property AttendeeID() As Integer
        Get
            Return mint_AttendeeID
        End Get
        Set(ByVal Value As Integer)
            mint_AttendeeID = Value
        End Set
    End Property

    Public Property CommitteeID() As Integer
        Get
            Return mint_CommitteeID
        End Get
        Set(ByVal Value As Integer)
            mint_CommitteeID = Value
        End Set
    End Property

    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal Value As Integer)
            mint_ProfileID = Value
        End Set
    End Property

    Public Property MeetingID() As Integer
        Get
            Return mint_MeetingID
        End Get
        Set(ByVal Value As Integer)
            mint_MeetingID = Value
        End Set
    End Property

    Public Property DateCreated() As String
        Get
            Return mstr_DateCreated
        End Get
        Set(ByVal Value As String)
            ' The stored value is the finished SQL literal: embedded quotes are doubled and the
            ' whole value is wrapped. Setting it's stores 'it''s', and the getter returns that
            ' quoted form, not the raw input.
            mstr_DateCreated = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property DateChanged() As String
        Get
            Return mstr_DateChanged
        End Get
        Set(ByVal Value As String)
            mstr_DateChanged = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property ChangedBy() As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(ByVal Value As String)
            mstr_ChangedBy = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Function InsertCommitteeMeetingAttendee() As String

        ' MeetingID is the only required value, and this check returns a message without touching
        ' the database.
        If mint_MeetingID = 0 Then
            Return "Meeting ID must be set"
        End If

        ' Values follow the column order. The string fields are appended without extra quotes
        ' because their setters or initializers already quoted them.
        Dim strSQL As String = "INSERT INTO CommitteeMeetingAttendee(" _
                                & "MeetingID, " _
                                & "CommitteeID, " _
                                & "ProfileID, " _
                                & "DateCreated, " _
                                & "DateChanged, " _
                                & "ChangedBy" _
                                & ")VALUES(" _
                                & mint_MeetingID.ToString() & ", " _
                                & mint_CommitteeID.ToString & ", " _
                                & mint_ProfileID.ToString() & ", " _
                                & mstr_DateCreated & ", " _
                                & mstr_DateChanged & ", " _
                                & mstr_ChangedBy _
                                & ")"

        SqlCommand1.CommandText = strSQL

        Try

            ' Closing first resets a connection left open, since Open throws on a connection that
            ' is already open.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "Committee Meeting Attendee Saved"

        Catch ex As Exception
            ' Failures surface only as the returned message text, so callers must compare the
            ' result string to tell success from failure.
            Return ex.Message
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try

    End Function

    Public Function DeleteCommitteeMeetingAttendee() As String

        ' An AttendeeID of 0 is treated as unset, and no delete is attempted.
        If mint_AttendeeID = 0 Then
            Return "Attendee ID Property Must Be set"
        End If

        SqlCommand1.CommandText = "DELETE FROM CommitteeMeetingAttendee WHERE AttendeeID = " & mint_AttendeeID.ToString()

        Try
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "Committee Meeting Attendee Deleted"
        Catch ex As Exception
            Return ex.Message
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try

    End Function


End Class
