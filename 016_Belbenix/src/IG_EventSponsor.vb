' Holds one event sponsor's values and inserts or deletes the matching EventSponsors row. String
' properties store their values already wrapped in single quotes, with embedded quotes doubled, so
' InsertEventSponsor can paste them straight into its VALUES list, while integer IDs are appended
' as plain numbers. Each data method checks its key first and returns a message at once if the key
' is not set. Otherwise it opens SqlConnection1 for a single ExecuteNonQuery, closes the
' connection in Finally, and returns either the success text or the exception message.
Imports System.Data.SqlClient

Imports BelreNo.WC_Enumerations

Public Class IG_EventSponsor
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    ''' <summary>
    ''' Registers the new instance with the container so it is disposed along with the container.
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

    ''' <summary>
    ''' One command bound to one connection serves both insert and delete; each call sets
    ''' CommandText before opening.
    ''' </summary>
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Dim appSettings As New System.Configuration.AppSettingsReader()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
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
    ''' SponsorID is used only by DeleteEventSponsor; InsertEventSponsor leaves it out of the column
    ''' list.
    ''' </summary>
    Private mint_SponsorID As Integer = 0 'Primary key
    Private mint_EventID As Integer = 0 'Foreign Key to EventID on Event table
    Private mint_ProfileID As Integer = 0  'Foreign Key to ProfileID on Profile table
    ''' <summary>
    ''' DateCreated and DateChanged have no default, so both must be set before InsertEventSponsor.
    ''' Left as Nothing, they join as empty text and leave blank slots in VALUES, and the resulting
    ''' SQL error comes back as the returned message.
    ''' </summary>
    Private mstr_DateCreated As String
    Private mstr_DateChanged As String
    ''' <summary>
    ''' The default is the two-character SQL literal '', so an unset text column is inserted as an
    ''' empty string.
    ''' </summary>
    Private mstr_SponsorMessage As String = "''" 'null
    Private mstr_SponsorLogoURL As String = "''" 'null
    Private mstr_SponsorWebsite As String = "''" 'null
    Private mstr_SponsorName As String = "''" 'null

    Public Property SponsorID() As Integer
        Get
            Return mint_SponsorID
        End Get
        Set(ByVal Value As Integer)
            mint_SponsorID = Value
        End Set
    End Property
    Public Property EventID() As Integer
        Get
            Return mint_EventID
        End Get
        Set(ByVal Value As Integer)
            mint_EventID = Value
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
    Public Property DateCreated() As String

        Get
            Return mstr_DateCreated
        End Get
        Set(ByVal Value As String)
            ' The setter stores SQL-ready text and the getter returns it as stored: setting It's
            ' gives back 'It''s', so read-back values include the quotes.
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
    Public Property SponsorMessage() As String

        Get
            Return mstr_SponsorMessage
        End Get
        Set(ByVal Value As String)
            mstr_SponsorMessage = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property SponsorLogoURL() As String

        Get
            Return mstr_SponsorLogoURL
        End Get
        Set(ByVal Value As String)
            mstr_SponsorLogoURL = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property SponsorWebsite() As String

        Get
            Return mstr_SponsorWebsite
        End Get
        Set(ByVal Value As String)
            mstr_SponsorWebsite = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property SponsorName() As String

        Get
            Return mstr_SponsorName
        End Get
        Set(ByVal Value As String)
            mstr_SponsorName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

#Region "Data Access"


    Public Function InsertEventSponsor() As String

        ' EventID must be at least 1; ProfileID is not checked and is inserted as 0 when unset.
        If mint_EventID < 1 Then
            Return "Event ID must be set"
        End If


        Dim l_String_Sql As String
        ' With EventID 5, ProfileID 0, both dates set and the other text left at defaults, the
        ' list reads (0, 5, <DateCreated>, <DateChanged>, '', '', '', '').
        l_String_Sql = " Insert Into EventSponsors(ProfileID, EventID, DateCreated, DateChanged, SponsorMessage, SponsorLogoURL, SponsorWebsite, SponsorName)VALUES(" & _
        mint_ProfileID.ToString & ", " & _
        mint_EventID.ToString & ", " & _
        mstr_DateCreated & ", " & _
        mstr_DateChanged & ", " & _
       mstr_SponsorMessage & ", " & _
       mstr_SponsorLogoURL & ", " & _
       mstr_SponsorWebsite & ", " & _
       mstr_SponsorName & ")"
        SqlCommand1.CommandText = l_String_Sql

        Try
            ' Closing first avoids the exception Open throws on a connection that is already open.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If

            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()

            Return "Event Sponsor Saved"

        Catch ex As Exception
            Return ex.Message
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Function

    Public Function DeleteEventSponsor() As String

        ' Only a SponsorID of 1 or more is accepted; the default 0 returns this message without
        ' touching the database.
        If mint_SponsorID < 1 Then
            Return "Event Sponsor ID must be set"
        End If


        Dim l_String_Sql As String
        ' Only SponsorID is used to pick the row; all other fields are ignored.
        l_String_Sql = " Delete From EventSponsors Where SponsorID = " & mint_SponsorID.ToString

        SqlCommand1.CommandText = l_String_Sql

        Try
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If

            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()

            Return "Event Sponsor Deleted"

        Catch ex As Exception
            ' Errors are returned as the message text, not thrown.
            Return ex.Message
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Function

#End Region

End Class
