' Holds one AuditDetails row, a field name with its old and new text tied to an AuditID, and
' writes it with parameterized SQL. Inserts are split from connection handling: OpenConnection
' either opens SqlConnection1 or attaches the caller's connection and transaction,
' InsertAuditDetails then only executes, and CloseConnection ends the pairing. This lets many
' detail rows go out over one open connection. UpdateAuditDetails and DeleteAuditDetails instead
' open and close the connection themselves unless a transaction is given.
Imports System.Data.SqlClient

<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
Public Class IG_AuditDetails
    Inherits System.ComponentModel.Component

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim AppSettings As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader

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

#Region "Database Code"

    ''' <summary>
    ''' UpdateAuditDetails and DeleteAuditDetails use this value as their key. Nothing in this class
    ''' reads it back from the database, so the caller must set it.
    ''' </summary>
    Dim mint_AuditDetailID As Integer = 0
    ''' <summary>
    ''' This parent Audit key is written into each detail row, for example the value
    ''' IG_Audit.InsertAudit reads into its own AuditID.
    ''' </summary>
    Dim mint_AuditID As Integer = 0
    ''' <summary>
    ''' These are quoted forms for the getters. The ...Value fields below hold the raw text that is
    ''' actually bound as parameters.
    ''' </summary>
    Dim mstr_FieldName As String = "''"
    Dim mstr_OldValue As String = "''"
    Dim mstr_NewValue As String = "''"
    Dim mstr_FieldNameValue As String = String.Empty
    Dim mstr_OldValueValue As String = String.Empty
    Dim mstr_NewValueValue As String = String.Empty


    Public Property AuditDetailID() As Integer
        Get
            Return mint_AuditDetailID
        End Get
        Set(ByVal Value As Integer)
            mint_AuditDetailID = Value
        End Set
    End Property

    Public Property AuditID() As Integer
        Get
            Return mint_AuditID
        End Get
        Set(ByVal Value As Integer)
            mint_AuditID = Value
        End Set
    End Property

    Public Property FieldName() As String
        Get
            Return mstr_FieldName
        End Get
        Set(ByVal Value As String)
            ' A value like it's becomes 'it''s' for the getter and stays it's for the parameter.
            ' Nothing is stored raw as String.Empty.
            mstr_FieldNameValue = If(Value, String.Empty)
            mstr_FieldName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property OldValue() As String
        Get
            Return mstr_OldValue
        End Get
        Set(ByVal Value As String)
            mstr_OldValueValue = If(Value, String.Empty)
            mstr_OldValue = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property NewValue() As String
        Get
            Return mstr_NewValue
        End Get
        Set(ByVal Value As String)
            mstr_NewValueValue = If(Value, String.Empty)
            mstr_NewValue = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' Call this before InsertAuditDetails, which neither opens a connection nor sets a
    ''' transaction. With IsInTransaction False, opening an already open SqlConnection1 throws, so
    ''' pair each call with CloseConnection.
    ''' </summary>
    Public Sub OpenConnection(ByVal IsInTransaction As Boolean, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            If IsInTransaction Then
                SqlCommand1.Connection = TransactionConnection
                SqlCommand1.Transaction = TransactionObject
            Else
                SqlConnection1.Open()
            End If

        Catch Ex As Exception
            Throw Ex
        End Try
    End Sub

    ''' <summary>
    ''' In transaction mode nothing is closed: the command is only pointed again at the caller's
    ''' connection and transaction, which the caller still owns. Otherwise SqlConnection1 is closed,
    ''' and closing a connection that is already closed does not throw.
    ''' </summary>
    Public Sub CloseConnection(ByVal IsInTransaction As Boolean, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            If IsInTransaction Then
                SqlCommand1.Connection = TransactionConnection
                SqlCommand1.Transaction = TransactionObject
            Else
                SqlConnection1.Close()
            End If

        Catch Ex As Exception
            Throw Ex
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one detail row from the current fields, using whatever connection and transaction
    ''' OpenConnection set up. It returns a fixed string and never closes the connection, so
    ''' repeated calls can reuse it.
    ''' </summary>
    Public Function InsertAuditDetails() As String
        Try
            SqlCommand1.Parameters.Clear()
            SqlCommand1.CommandText = "Insert Into AuditDetails(AuditID, FieldName, OldValue, " & _
                "NewValue)" & _
                "VALUES(@AuditID, @FieldName, " & _
                "@OldValue, @NewValue)"
            SqlCommand1.Parameters.AddWithValue("@AuditID", mint_AuditID)
            SqlCommand1.Parameters.AddWithValue("@FieldName", mstr_FieldNameValue)
            SqlCommand1.Parameters.AddWithValue("@OldValue", mstr_OldValueValue)
            SqlCommand1.Parameters.AddWithValue("@NewValue", mstr_NewValueValue)
            SqlCommand1.ExecuteNonQuery()
            Return ("AuditDetails Saved")

        Catch Ex As Exception
            Throw Ex
        Finally
        End Try
    End Function

    ''' <summary>
    ''' Rewrites the row whose AuditDetailID matches the field, including its AuditID. When
    ''' IsInTransaction is False it opens SqlConnection1 here, so SqlConnection1 must not still be
    ''' open from OpenConnection.
    ''' </summary>
    Public Function UpdateAuditDetails(ByVal IsInTransaction As Boolean, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing) As String
        Try
            SqlCommand1.Parameters.Clear()
            SqlCommand1.CommandText = "Update AuditDetails Set AuditID = @AuditID , FieldName = " & _
                "@FieldName , OldValue = @OldValue , NewValue = @NewValue" & _
                " Where AuditDetailID = @AuditDetailID"
            SqlCommand1.Parameters.AddWithValue("@AuditID", mint_AuditID)
            SqlCommand1.Parameters.AddWithValue("@FieldName", mstr_FieldNameValue)
            SqlCommand1.Parameters.AddWithValue("@OldValue", mstr_OldValueValue)
            SqlCommand1.Parameters.AddWithValue("@NewValue", mstr_NewValueValue)
            SqlCommand1.Parameters.AddWithValue("@AuditDetailID", mint_AuditDetailID)
            If IsInTransaction Then
                SqlCommand1.Connection = TransactionConnection
                SqlCommand1.Transaction = TransactionObject
            Else
                SqlConnection1.Open()
            End If
            SqlCommand1.ExecuteNonQuery()
            Return ("AuditDetails Saved")

        Catch Ex As Exception
            Throw Ex
        Finally
            If IsInTransaction = False Then
                If SqlConnection1.State = ConnectionState.Open Then
                    SqlConnection1.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Deletes by AuditDetailID, written into the SQL as integer text; for example, ID 7 gives
    ''' Where AuditDetailID = 7. The finally block closes only a connection this method opened.
    ''' </summary>
    Public Function DeleteAuditDetails(ByVal IsInTransaction As Boolean, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing) As String
        Try
            SqlCommand1.Parameters.Clear()
            SqlCommand1.CommandText = "Delete From AuditDetails Where AuditDetailID = " & mint_AuditDetailID.ToString
            If IsInTransaction Then
                SqlCommand1.Connection = TransactionConnection
                SqlCommand1.Transaction = TransactionObject
            Else
                SqlConnection1.Open()
            End If
            SqlCommand1.ExecuteNonQuery()
            Return ("AuditDetails Deleted")

        Catch Ex As Exception
            Throw Ex
        Finally
            If IsInTransaction = False Then
                If SqlConnection1.State = ConnectionState.Open Then
                    SqlConnection1.Close()
                End If
            End If
        End Try

    End Function


#End Region

End Class
