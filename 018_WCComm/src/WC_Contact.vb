' Collects the fields of one CONTACT record and inserts it with InsertContact. Each text setter
' stores its value already wrapped in single quotes, with embedded quotes doubled. InsertContact
' splices these stored strings and the numeric fields directly into the INSERT text. Callers set
' ConnectionString and the fields first, then call InsertContact, after which ContactID holds the
' new key. The text getters return the quoted form, not the value that was assigned.
Imports System.Globalization
Public Class WC_Contact
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' Registers the component with a designer container after the normal construction.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        Me.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' InitializeComponent wires SqlCommand1 to SqlConnection1, and InsertContact reuses this pair
    ''' for both of its statements.
    ''' </summary>
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        '
        'SqlCommand1
        '
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        '
        'SqlConnection1
        '
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1

    End Sub

    ''' <summary>
    ''' Each text default is the SQL literal '', so an unset field inserts an empty string and the
    ''' statement still parses.
    ''' </summary>
    Private mstrContactType As String = "''"
    Private mintProfileID As Integer = 0
    Private mintContactID As Integer = 0
    Private mstrDescr As String = "''"
    Private mstrTalkedWith As String = "''"
    ''' <summary>
    ''' Creation and change times are fixed when the instance is built, are formatted by the current
    ''' culture and have no setters.
    ''' </summary>
    Private mstrDateCreated As String = "'" & Now.ToString & "'"
    Private mstrDateChanged As String = "'" & Now.ToString & "'"
    Private mstrReminderDate As String = "''"
    Private mstrContactDate As String = "''"
    Private mstrContactee As String = "''"
    Private mstrSubject As String = "''"
    Private mdecHours As Decimal = 0
    Private mintMessageID As Integer = 0
    Private mstr_ConnectionString As String = ""

    Property ConnectionString() As String
        Get
            Return mstr_ConnectionString
        End Get
        Set(ByVal Value As String)
            mstr_ConnectionString = Value
        End Set
    End Property

    Property ContactType() As String
        Get
            Return mstrContactType
        End Get
        Set(ByVal Value As String)
            ' Example: O'Brien is stored as 'O''Brien', which SQL Server reads back as O'Brien
            ' once it parses the literal.
            mstrContactType = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property


    Property ContactDescription() As String
        Get
            Return mstrDescr
        End Get
        Set(ByVal Value As String)
            mstrDescr = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Property ProfileID() As Integer
        Get
            Return mintProfileID
        End Get
        Set(ByVal value As Integer)
            mintProfileID = value
        End Set
    End Property

    Property ContactDate() As String
        Get
            Return mstrContactDate
        End Get
        Set(ByVal Value As String)
            ' An empty contact date is replaced by the current time.
            If Value = "" Then
                mstrContactDate = "'" & Now.ToString & "'"
            Else
                mstrContactDate = "'" & Replace(Value, "'", "''") & "'"
                mstrContactDate = mstrContactDate.ToString(CultureInfo.CreateSpecificCulture("en-US"))
            End If
        End Set
    End Property

    Property ReminderDate() As String
        Get
            Return mstrReminderDate
        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                ' An empty reminder date becomes 1/1/1900 rather than NULL, so the column always
                ' receives a date.
                mstrReminderDate = "'1/1/1900'"
            Else
                mstrReminderDate = "'" & Replace(Value, "'", "''") & "'"
                mstrReminderDate = mstrReminderDate.ToString(CultureInfo.CreateSpecificCulture("en-US"))
            End If
        End Set
    End Property

    Property TalkedWith() As String
        Get
            Return mstrTalkedWith
        End Get
        Set(ByVal Value As String)
            mstrTalkedWith = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property ContactID() As Integer
        Get
            Return mintContactID
        End Get
        Set(ByVal Value As Integer)
            mintContactID = Value
        End Set
    End Property

    Public Property Contactee() As String
        Get
            Return mstrContactee
        End Get
        Set(ByVal Value As String)
            mstrContactee = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property [Subject]() As String
        Get
            Return mstrSubject
        End Get
        Set(ByVal Value As String)
            mstrSubject = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Hours() As Decimal
        Get
            Return mdecHours
        End Get
        Set(ByVal Value As Decimal)
            mdecHours = Value
        End Set
    End Property

    Public Property MessageID() As Integer
        Get
            Return mintMessageID
        End Get
        Set(ByVal Value As Integer)
            mintMessageID = Value
        End Set
    End Property

    Function InsertContact() As String

        Dim strTemp As String
        Dim strReturn As String

        Try
            strTemp = "INSERT INTO CONTACT(ProfileID, ContactDate, ContactType, Descr, ReminderDate, TalkedWith, DateCreated, DateChanged, Contactee, Subject, Hours, MessageID) " & _
                      "VALUES(" & _
                      mintProfileID & ", " & _
                       mstrContactDate & ", " & _
                       mstrContactType & ", " & _
                       mstrDescr & ", " & _
                       mstrReminderDate & ", " & _
                       mstrTalkedWith & ", " & _
                       mstrDateCreated & ", " & _
                       mstrDateChanged & ", " & _
                       mstrContactee & ", " & _
                       mstrSubject & ", " & _
                       mdecHours.ToString & ", " & _
                       mintMessageID.ToString & _
                      ")"

            SqlCommand1.CommandText = strTemp
            ' The connection string is read from the property on every call, so it must be set
            ' beforehand.
            SqlConnection1.ConnectionString = mstr_ConnectionString

            ' A connection left open is closed first, because opening an already open
            ' SqlConnection throws.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()

            strReturn = ""
            ' @@Identity is scoped to the session, so this must run before the Finally block
            ' closes the connection.
            SqlCommand1.CommandText = "Select @@Identity"
            Me.mintContactID = CInt(SqlCommand1.ExecuteScalar)
            strReturn = "Contact Saved - Contact ID " & mintContactID.ToString
            Return strReturn
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try


    End Function

End Class
