' Keeps one notes text for each profile in ProfileNotes. SaveNotesText replaces the profile's row
' with a delete and an insert sent in one command, and GetProfileNotes reads the Notes column
' back. NotesText keeps its value already quoted as a SQL literal, and ProfileID picks the row for
' both methods.
Option Explicit On
Option Strict On

Imports System.Data.SqlClient
Imports BelreNo

Public Class IG_ProfileNotes
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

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
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents SqlCommand1 As SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As SqlClient.SqlConnection
    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim appReader As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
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

    Private m_ProfileID As Integer = 0
    ''' <summary>
    ''' The quoted empty literal is the default, so saving without setting NotesText stores an empty
    ''' string.
    ''' </summary>
    Private m_NotesText As String = "''"

    Public Property ProfileID() As Integer

        Get
            ProfileID = m_ProfileID

        End Get
        Set(ByVal value As Integer)
            m_ProfileID = value

        End Set
    End Property
    Public Property NotesText() As String

        Get
            NotesText = m_NotesText

        End Get
        Set(ByVal value As String)
            ' Encloses the text in quotes and doubles any quote marks inside it, so it's 'a'b'
            ' becomes 'it''s ''a''b'''. The getter returns this quoted form, not the raw text.
            m_NotesText = "'" + Replace(value, "'", "''") + "'"

        End Set
    End Property

#Region "Methods"

    Public Function SaveNotesText() As String


        Dim delsql As String = " Delete From ProfileNotes Where ProfileID = " & m_ProfileID.ToString
        ' Both statements run in one ExecuteNonQuery, so the profile ends up with the single row
        ' just inserted.
        Dim inssql As String = " Insert Into ProfileNotes(ProfileID, Notes)Values(" & m_ProfileID.ToString & ", " & m_NotesText & ")"

        Try
            SqlConnection1.Open()
            SqlCommand1.CommandText = delsql & inssql
            SqlCommand1.ExecuteNonQuery()
            SqlConnection1.Close()
            Return "Profile Notes Saved"

        Catch ex As Exception
            ' Errors from saving reach the caller as exceptions, while GetProfileNotes returns the
            ' message as text.
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Function

    Public Function GetProfileNotes() As String

        Dim sqlstring As String = " Select * From ProfileNotes Where ProfileID = " & m_ProfileID
        Dim strReturn As String = ""

        Try
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlCommand1.CommandText = sqlstring
            SqlConnection1.Open()

            Dim dr As SqlDataReader = SqlCommand1.ExecuteReader
            ' If several rows match, the last one read wins. If none match, the empty string is
            ' returned, and a NULL Notes value also comes back empty through ToString.
            While dr.Read
                strReturn = dr.Item("Notes").ToString
            End While
            dr.Close()

            Return strReturn

        Catch ex As Exception
            ' On failure the exception message is returned in place of the notes, in the same
            ' string the caller would display.
            Return ex.Message
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Function

#End Region

End Class
