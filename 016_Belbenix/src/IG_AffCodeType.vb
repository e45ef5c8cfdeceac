' Holds one affiliation code type's fields and inserts, updates or deletes its AffCodeType row. It
' uses a SqlCommand bound to its own SqlConnection, both set up in InitializeComponent from the
' application's connection string. String setters store values as quoted SQL literals, ready to
' splice into statement text. Each command method reopens the shared connection, runs one
' statement and closes it in Finally. Errors are reported as the returned text instead of being
' thrown.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data
Imports System.Configuration

Public Class IG_AffCodeType
    Inherits System.ComponentModel.Component

#Region " C-Tor "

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
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If

        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

#End Region

    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Private mstr_AffCodeType As String = "''"
    Private mstr_Descr As String = "''"
    Private mint_AffCodeTypeID As Integer = 0
    Private mint_AssignedTo As Integer = 0
    ''' <summary>
    ''' Unlike the other string fields, this one has no default, so it stays Nothing until its
    ''' setter runs; no statement in this class uses DateCreated.
    ''' </summary>
    Private mstr_DateCreated As String
    ''' <summary>
    ''' DateChanged must be set before InsertAffCodeType or UpdateAffiliation. Left as Nothing, it
    ''' adds no text and leaves an empty slot between commas, and the resulting syntax error comes
    ''' back as the returned message.
    ''' </summary>
    Private mstr_DateChanged As String
    Private mstr_ChangedBy As String = "''"

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim objAppReader As New System.Configuration.AppSettingsReader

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

    Public Property AffCodeType() As String
        Get
            Return mstr_AffCodeType
        End Get
        Set(ByVal Value As String)
            mstr_AffCodeType = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal Value As String)
            mstr_Descr = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property AssignedTo() As Integer
        Get
            Return mint_AssignedTo
        End Get
        Set(ByVal Value As Integer)
            mint_AssignedTo = Value
        End Set
    End Property

    Public Property AffCodeTypeID() As Integer
        Get
            Return mint_AffCodeTypeID
        End Get
        Set(ByVal Value As Integer)
            mint_AffCodeTypeID = Value
        End Set
    End Property

    Public Property DateCreated() As String
        Get
            Return mstr_DateCreated
        End Get
        Set(ByVal Value As String)
            ' The caller passes raw date text; the setter quotes it, so it lands in the statement
            ' as a string literal and the server parses the date.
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

    Public Function InsertAffCodeType() As String

        Try

            ' AffCodeTypeID is not inserted, so the table supplies the key; DateCreated is not
            ' written here.
            Dim strInsertString As String = " Insert Into AffCodeType(AffCodeType, Descr, AssignedTo, DateChanged, ChangedBy)Values(" & mstr_AffCodeType & ", " & mstr_Descr & ", " & mint_AssignedTo.ToString & ", " & mstr_DateChanged & ", " & mstr_ChangedBy & ")"

            SqlCommand1.CommandText = strInsertString

            ' Open throws on a connection that is already open, and all three methods share this
            ' connection field, so it is closed first.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "Aff Code Type Saved"

        Catch Exp As Exception
            Return Exp.Message
        Finally
            SqlConnection1.Close()
        End Try

    End Function

    Public Function UpdateAffiliation() As String

        Try

            ' Rewrites the AffCodeType row chosen by AffCodeTypeID, which must be set; with the
            ' default 0, only a row whose ID is 0 matches.
            Dim strUpdateString As String = " UPDATE AffCodeType Set AffCodeType = " & mstr_AffCodeType & " , Descr = " & mstr_Descr & " , AssignedTo = " & mint_AssignedTo.ToString & ", DateChanged = " & mstr_DateChanged & ", ChangedBy = " & mstr_ChangedBy & " WHERE AffCodeTypeID = " & mint_AffCodeTypeID.ToString

            SqlCommand1.CommandText = strUpdateString
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "Aff Code Type Saved"

        Catch Exp As Exception
            Return Exp.Message
        Finally
            SqlConnection1.Close()
        End Try

    End Function

    Public Function DeleteAffCodeType() As String
        Try

            Dim strDeleteString As String = " Delete From AffCodeType Where AffCodeTypeID = " & mint_AffCodeTypeID.ToString

            SqlCommand1.CommandText = strDeleteString
            ' Same close-then-open order as the other methods, written on one line.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "Aff Code Type Deleted"

        Catch Exp As Exception
            ' As in the other methods, the error message is returned, so callers tell success from
            ' failure only by comparing the text.
            Return Exp.Message
        Finally
            SqlConnection1.Close()
        End Try

    End Function

End Class
