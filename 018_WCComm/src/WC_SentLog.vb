' Writes and updates rows in the COM_SentLog table for a sent communication. Callers set the ID,
' message and status properties plus ConnectionString, then call InsertSentLog, which inserts the
' row through parameters and reads the new identity back into SentID. UpdateSentLog later changes
' EmailResponse and FaxTransactionID on an existing row identified by its SentID argument. Both
' methods reuse the designer-created SqlConnection1 and SqlCommand1, clearing and rebuilding the
' parameters on each call. On failure they write to WC_EventLog and return Nothing instead of
' throwing.
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlClient

Public Class WC_SentLog
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    ''' <summary>
    ''' The designer constructor runs the parameterless constructor, then adds the component to the
    ''' container so the container disposes it.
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
    ''' InitializeComponent binds the command to this connection once, and each method sets the
    ''' connection string just before opening.
    ''' </summary>
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '

    End Sub

#End Region

#Region " Local Variable Assignment "

    ''' <summary>
    ''' Stays 0 until InsertSentLog assigns the identity value of the inserted row.
    ''' </summary>
    Private mint_SentID As Integer
    Private mint_CommunicationID As Integer = 0
    Private mint_MessageID As Integer = 0
    Private mint_ProfileID As Integer = 0
    Private mint_ContactID As Integer = 0
    Private mstr_ExpandedMessage As String = ""
    Private mstr_FaxTransactionID As String = ""
    Private mstr_EmailResponse As String = ""
    Private mint_FaxRecieved As Integer = 0
    Private mint_EmailReceived As Integer = 0
    Private mint_MessageRead As Integer = 0
    ''' <summary>
    ''' The read dates default to the text "1/1/1900" and are bound as string parameters, so any
    ''' conversion to a date happens in the database.
    ''' </summary>
    Private mstr_FirstRead As String = "1/1/1900"
    Private mstr_LastRead As String = "1/1/1900"
    Private mint_TotalRead As Integer = 0
    Private mstr_ConnectionString As String = ""
    Private mstr_ServiceName As String = ""

#End Region

#Region " Properties "

    Property ServiceName() As String
        Get
            Return mstr_ServiceName
        End Get
        Set(ByVal value As String)
            mstr_ServiceName = value
        End Set
    End Property

    Property SentID() As Integer
        Get
            Return mint_SentID
        End Get
        Set(ByVal value As Integer)
            mint_SentID = value
        End Set
    End Property

    Property CommunicationID() As Integer
        Get
            Return mint_CommunicationID
        End Get
        Set(ByVal value As Integer)
            mint_CommunicationID = value
        End Set
    End Property

    Property MessageID() As Integer
        Get
            Return mint_MessageID
        End Get
        Set(ByVal value As Integer)
            mint_MessageID = value
        End Set
    End Property

    Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal value As Integer)
            mint_ProfileID = value
        End Set
    End Property

    Property ContactID() As Integer
        Get
            Return mint_ContactID
        End Get
        Set(ByVal value As Integer)
            mint_ContactID = value
        End Set
    End Property

    ''' <summary>
    ''' This getter and the other string getters return the value wrapped in single quotes with
    ''' inner quotes doubled, while InsertSentLog binds the raw fields. For example, setting O'Brien
    ''' reads back as 'O''Brien', and assigning that back would wrap it again.
    ''' </summary>
    Property ExpandedMessage() As String
        Get
            Return QuoteSqlText(mstr_ExpandedMessage)
        End Get
        Set(ByVal value As String)
            mstr_ExpandedMessage = value
        End Set
    End Property

    Property FaxTransactionID() As String
        Get
            Return QuoteSqlText(mstr_FaxTransactionID)
        End Get
        Set(ByVal value As String)
            mstr_FaxTransactionID = value
        End Set
    End Property

    Property EmailResponse() As String
        Get
            Return QuoteSqlText(mstr_EmailResponse)
        End Get
        Set(ByVal value As String)
            mstr_EmailResponse = value
        End Set
    End Property

    Property FaxReceived() As Integer
        Get
            Return mint_FaxRecieved
        End Get
        Set(ByVal value As Integer)
            mint_FaxRecieved = value
        End Set
    End Property

    Property EmailReceived() As Integer
        Get
            Return mint_EmailReceived
        End Get
        Set(ByVal value As Integer)
            mint_EmailReceived = value
        End Set
    End Property

    Property MessageRead() As Integer
        Get
            Return mint_MessageRead
        End Get
        Set(ByVal value As Integer)
            mint_MessageRead = value
        End Set
    End Property

    Property FirstRead() As String
        Get
            Return QuoteSqlText(mstr_FirstRead)
        End Get
        Set(ByVal value As String)
            mstr_FirstRead = value
        End Set
    End Property

    Property LastRead() As String
        Get
            Return QuoteSqlText(mstr_LastRead)
        End Get
        Set(ByVal value As String)
            mstr_LastRead = value
        End Set
    End Property

    Property TotalRead() As Integer
        Get
            Return mint_TotalRead
        End Get
        Set(ByVal value As Integer)
            mint_TotalRead = value
        End Set
    End Property

    Property ConnectionString() As String
        Get
            Return mstr_ConnectionString
        End Get
        Set(ByVal value As String)
            mstr_ConnectionString = value
        End Set
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' Returns "Sent Log Saved" on success. If anything fails, the catch block logs the error and
    ''' falls through, so the function returns Nothing.
    ''' </summary>
    Function InsertSentLog() As String

        Try
            Me.SqlConnection1.ConnectionString = mstr_ConnectionString

            Me.SqlCommand1.CommandText = "Insert Into COM_SentLog(CommunicationID, MessageID, ProfileID, ContactID, ExpandedMessage, FaxTransactionID, EmailResponse, FaxReceived, EmailReceived, MessageRead, FirstRead, LastRead, TotalRead)" _
                & "VALUES(" _
                & "@CommunicationID, @MessageID, @ProfileID, @ContactID, @ExpandedMessage, @FaxTransactionID, @EmailResponse, " _
                & "@FaxReceived, @EmailReceived, @MessageRead, @FirstRead, @LastRead, @TotalRead" _
                & ")"
            Me.SqlCommand1.Parameters.Clear()
            Me.SqlCommand1.Parameters.AddWithValue("@CommunicationID", mint_CommunicationID)
            Me.SqlCommand1.Parameters.AddWithValue("@MessageID", mint_MessageID)
            Me.SqlCommand1.Parameters.AddWithValue("@ProfileID", mint_ProfileID)
            Me.SqlCommand1.Parameters.AddWithValue("@ContactID", mint_ContactID)
            ' If(..., "") substitutes an empty string for Nothing so no parameter is bound without
            ' a value.
            Me.SqlCommand1.Parameters.AddWithValue("@ExpandedMessage", If(mstr_ExpandedMessage, ""))
            Me.SqlCommand1.Parameters.AddWithValue("@FaxTransactionID", If(mstr_FaxTransactionID, ""))
            Me.SqlCommand1.Parameters.AddWithValue("@EmailResponse", If(mstr_EmailResponse, ""))
            Me.SqlCommand1.Parameters.AddWithValue("@FaxReceived", mint_FaxRecieved)
            Me.SqlCommand1.Parameters.AddWithValue("@EmailReceived", mint_EmailReceived)
            Me.SqlCommand1.Parameters.AddWithValue("@MessageRead", mint_MessageRead)
            Me.SqlCommand1.Parameters.AddWithValue("@FirstRead", If(mstr_FirstRead, ""))
            Me.SqlCommand1.Parameters.AddWithValue("@LastRead", If(mstr_LastRead, ""))
            Me.SqlCommand1.Parameters.AddWithValue("@TotalRead", mint_TotalRead)

            Me.SqlConnection1.Open()
            Me.SqlCommand1.ExecuteNonQuery()
            ' This reuses the same open connection. @@IDENTITY is the last identity value
            ' generated on that connection in any scope, including by triggers.
            Me.SqlCommand1.CommandText = "Select @@Identity"
            ' @@IDENTITY comes back as a numeric value, and CType converts it to Integer.
            mint_SentID = CType(Me.SqlCommand1.ExecuteScalar, Integer)
            Me.SqlConnection1.Close()

            Return "Sent Log Saved"

        Catch ex As Exception
            Dim objEventLog As New WC_EventLog(Me.ServiceName)
            ' CommandText shows which step failed: the INSERT text means the insert failed, while
            ' "Select @@Identity" means the row was inserted but the ID read failed.
            objEventLog.WriteToEventLog("SQL: " & Me.SqlCommand1.CommandText & vbCrLf & ex.GetBaseException.ToString, WC_EventLog.EventType.EventError)

        Finally
            ' Closing in Finally covers both the success path, where the connection is already
            ' closed, and failures that happen after Open.
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Example: it's becomes 'it''s', a quoted SQL string literal.
    ''' </summary>
    Private Shared Function QuoteSqlText(ByVal value As String) As String
        Return "'" & Replace(value, "'", "''") & "'"
    End Function

    ''' <summary>
    ''' Uses its ConnectionString and SentID arguments, not the matching properties. The connection
    ''' is closed only in Finally.
    ''' </summary>
    Function UpdateSentLog(ByVal ConnectionString As String, ByVal EmailResponse As String, ByVal FaxTransactionID As String, ByVal SentID As Integer) As String

        Try
            Me.SqlConnection1.ConnectionString = ConnectionString

            ' SentID is an Integer, so its text contains only digits and an optional minus sign.
            ' An ID with no matching row updates nothing and still returns "Sent Log Saved",
            ' because the affected-row count is not checked.
            Me.SqlCommand1.CommandText = "Update COM_SentLog " _
                & "Set EmailResponse = @EmailResponse, " _
                & "FaxTransactionID = @FaxTransactionID " _
                & "WHERE SentID = " & SentID.ToString
            Me.SqlCommand1.Parameters.Clear()
            Me.SqlCommand1.Parameters.AddWithValue("@EmailResponse", If(EmailResponse, ""))
            Me.SqlCommand1.Parameters.AddWithValue("@FaxTransactionID", If(FaxTransactionID, ""))

            Me.SqlConnection1.Open()
            Me.SqlCommand1.ExecuteNonQuery()

            Return "Sent Log Saved"

        Catch ex As Exception
            Dim objEventLog As New WC_EventLog(Me.ServiceName)
            objEventLog.WriteToEventLog("SQL: " & Me.SqlCommand1.CommandText & vbCrLf & ex.GetBaseException.ToString, WC_EventLog.EventType.EventError)

        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try
    End Function

#End Region

End Class
