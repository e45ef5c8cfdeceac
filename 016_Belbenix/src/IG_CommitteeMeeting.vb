' Holds one committee meeting in fields that are pre-formatted as SQL literals, and saves or
' removes it with command text built by concatenation on the component's own connection. String
' setters quote and escape their values, so InsertCommitteeMeeting joins them straight into an
' INSERT and then reads the new key with SELECT @@Identity on the same open connection.
' DeleteCommitteeMeeting removes the meeting and its attendee rows by MeetingID in one batch. Both
' methods report success and failure as returned message text instead of throwing, so callers must
' read the string.
Imports System.Data.SqlClient

Public Class IG_CommitteeMeeting
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    ''' <summary>
    ''' Runs the parameterless constructor first so InitializeComponent has built the command and
    ''' connection, then joins the container so its disposal also disposes this component.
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
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' InitializeComponent binds SqlCommand1 to SqlConnection1 with the application-wide connection
    ''' string and switches the calling thread's culture to en-US. Both save methods reuse this one
    ''' command and connection.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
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

    'Strings
    Private mstr_Title As String = "''"
    ''' <summary>
    ''' Like Title, each text field starts as "''", the empty SQL string literal, so an unset field
    ''' still fills its slot in the INSERT.
    ''' </summary>
    Private mstr_Purpose As String = "''"
    ''' <summary>
    ''' MeetingDate has no quoted default, so set it before InsertCommitteeMeeting to give that
    ''' column a literal.
    ''' </summary>
    Private mstr_MeetingDate As String
    Private mstr_MeetingTime As String = "''"
    Private mstr_MeetingAgenda As String = "''"
    Private mstr_MeetingMinutes As String = "''"
    Private mstr_Notes As String = "''"
    Private mstr_MeetingAddress1 As String = "''"
    Private mstr_MeetingAddress2 As String = "''"
    Private mstr_MeetingCity As String = "''"
    Private mstr_MeetingState As String = "''"
    Private mstr_MeetingZip As String = "''"
    Private mstr_MeetingZipExt As String = "''"
    ''' <summary>
    ''' Creation and change timestamps default to construction time, quoted in the thread culture of
    ''' that moment.
    ''' </summary>
    Private mstr_DateCreated As String = "'" & Date.Now.ToString & "'"
    Private mstr_DateChanged As String = "'" & Date.Now.ToString & "'"
    Private mstr_ChangedBy As String = "''"

    'Integers
    Private mint_MeetingID As Integer = 0
    ''' <summary>
    ''' CommitteeID must be non-zero before insert and MeetingID non-zero before delete. The insert
    ''' does not fill in MeetingID.
    ''' </summary>
    Private mint_CommitteeID As Integer = 0

    'String Properties
    Public Property Title() As String
        Get
            Return mstr_Title
        End Get
        Set(ByVal Value As String)
            mstr_Title = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    ''' <summary>
    ''' Each setter wraps the value in quotes and doubles any embedded quotes, so 3 O'Clock becomes
    ''' '3 O''Clock'. The getter returns that literal, not the original text.
    ''' </summary>
    Public Property Purpose() As String
        Get
            Return mstr_Purpose
        End Get
        Set(ByVal Value As String)
            mstr_Purpose = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    ''' <summary>
    ''' The date is kept as quoted text, so the database interprets whatever format the caller
    ''' supplies.
    ''' </summary>
    Public Property MeetingDate() As String
        Get
            Return mstr_MeetingDate
        End Get
        Set(ByVal Value As String)
            mstr_MeetingDate = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property MeetingTime() As String
        Get
            Return mstr_MeetingTime
        End Get
        Set(ByVal Value As String)
            mstr_MeetingTime = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property MeetingAgenda() As String
        Get
            Return mstr_MeetingAgenda
        End Get
        Set(ByVal Value As String)
            mstr_MeetingAgenda = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property MeetingMinutes() As String
        Get
            Return mstr_MeetingMinutes
        End Get
        Set(ByVal Value As String)
            mstr_MeetingMinutes = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Notes() As String
        Get
            Return mstr_Notes
        End Get
        Set(ByVal Value As String)
            mstr_Notes = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property MeetingAddress1() As String
        Get
            Return mstr_MeetingAddress1
        End Get
        Set(ByVal Value As String)
            mstr_MeetingAddress1 = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property MeetingAddress2() As String
        Get
            Return mstr_MeetingAddress2
        End Get
        Set(ByVal Value As String)
            mstr_MeetingAddress2 = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property MeetingCity() As String
        Get
            Return mstr_MeetingCity
        End Get
        Set(ByVal Value As String)
            mstr_MeetingCity = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property MeetingState() As String
        Get
            Return mstr_MeetingState
        End Get
        Set(ByVal Value As String)
            mstr_MeetingState = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property MeetingZip() As String
        Get
            Return mstr_MeetingZip
        End Get
        Set(ByVal Value As String)
            mstr_MeetingZip = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property MeetingZipExt() As String
        Get
            Return mstr_MeetingZipExt
        End Get
        Set(ByVal Value As String)
            mstr_MeetingZipExt = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property


    'Integer Properties
    Public Property MeetingID() As Integer
        Get
            Return mint_MeetingID
        End Get
        Set(ByVal Value As Integer)
            mint_MeetingID = Value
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
    Public Property DateCreated() As String
        Get
            Return mstr_DateCreated
        End Get
        Set(ByVal Value As String)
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

    ''' <summary>
    ''' Returns a status message: a refusal when CommitteeID is zero, "Committee Meeting Saved - ID"
    ''' followed by the new key on success, or the exception's message on failure.
    ''' </summary>
    Public Function InsertCommitteeMeeting() As String
        If mint_CommitteeID = 0 Then
            Return "Commitee ID must be set"
        End If

        ' The column list and the VALUES list must stay in the same order. CommitteeID is the only
        ' value added without quotes.
        Dim SQL As String = "INSERT INTO CommitteeMeeting " & _
                                "(CommitteeID, " & _
                                "Title, " & _
                                "Purpose, " & _
                                "MeetingDate, " & _
                                "MeetingTime, " & _
                                "MeetingAgenda, " & _
                                "MeetingMinutes, " & _
                                "Notes, " & _
                                "MeetingAddress1, " & _
                                "MeetingAddress2, " & _
                                "MeetingCity, " & _
                                "MeetingState, " & _
                                "MeetingZip, " & _
                                "MeetingZipExt, " & _
                                "DateCreated, " & _
                                "DateChanged, " & _
                                "ChangedBy)" & _
                            "VALUES(" & _
                                mint_CommitteeID.ToString & ", " & _
                                mstr_Title & ", " & _
                                mstr_Purpose & ", " & _
                                mstr_MeetingDate & ", " & _
                                mstr_MeetingTime & ", " & _
                                mstr_MeetingAgenda & ", " & _
                                mstr_MeetingMinutes & ", " & _
                                mstr_Notes & ", " & _
                                mstr_MeetingAddress1 & ", " & _
                                mstr_MeetingAddress2 & ", " & _
                                mstr_MeetingCity & ", " & _
                                mstr_MeetingState & ", " & _
                                mstr_MeetingZip & ", " & _
                                mstr_MeetingZipExt & ", " & _
                                mstr_DateCreated & ", " & _
                                mstr_DateChanged & ", " & _
                                mstr_ChangedBy & ")"

        Dim strMeetingID As String = ""

        SqlCommand1.CommandText = SQL

        Try
            ' Closing any connection left open lets the Open below succeed, since opening an
            ' already open SqlConnection throws.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            ' @@Identity reports the last identity value generated in this session, so it is read
            ' on the same open connection right after the insert, before the Finally closes it.
            SqlCommand1.CommandText = "Select @@Identity"
            strMeetingID = SqlCommand1.ExecuteScalar.ToString
            ' The new key appears only inside the message. MeetingID is left unchanged, so a
            ' delete on this same object still needs MeetingID set.
            Return "Committee Meeting Saved - ID " & strMeetingID
        Catch ex As Exception
            ' Errors are turned into the returned text, so to the caller a failed insert looks
            ' like any other string.
            Return ex.Message
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Function
    ''' <summary>
    ''' Needs MeetingID set. Deletes the meeting row and its attendee rows and returns a status
    ''' message instead of throwing.
    ''' </summary>
    Public Function DeleteCommitteeMeeting() As String

        If mint_MeetingID = 0 Then
            Return "Meeting ID Property Must Be set"
        End If

        Dim SQL As String = " DELETE FROM CommitteeMeeting WHERE MeetingID = " & mint_MeetingID.ToString
        Dim SQL1 As String = " DELETE FROM CommitteeMeetingAttendee WHERE MeetingID = " & mint_MeetingID.ToString

        ' Each statement starts with a space, so the two run as one batch. For MeetingID 12 the
        ' text is " DELETE FROM CommitteeMeeting WHERE MeetingID = 12 DELETE FROM
        ' CommitteeMeetingAttendee WHERE MeetingID = 12". There is no transaction, so if the
        ' second statement fails, the first delete still stands.
        SqlCommand1.CommandText = SQL & SQL1

        Try
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "Committee Meeting Deleted"
        Catch ex As Exception
            Return ex.Message
        Finally
            ' The Finally closes the connection on every path, including after the Return inside
            ' Try.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Function


End Class
