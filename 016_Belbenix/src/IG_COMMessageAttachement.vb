''' <summary>
''' Holds the values of one message attachment row and writes or removes that row in
''' COM_MessageAttachement, using a connection and transaction the caller supplies. Each string
''' property stores its value already wrapped in single quotes, with embedded quotes doubled, so it
''' can be joined straight into SQL text. Integer properties are written as plain numbers. The
''' insert fills AttachementID from the identity value, and the delete is keyed on that ID, so the
''' ID must be set or come from an insert before a delete.
''' </summary>
Public Class IG_COMMessageAttachement
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    ''' <summary>
    ''' Builds the component, then adds it to the container so the container disposes it along with
    ''' its other components.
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
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim AppReader As System.Configuration.AppSettingsReader
        AppReader = New System.Configuration.AppSettingsReader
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

    Private mint_AttachementID As Integer
    Public Property AttachementID() As Integer
        Get
            Return mint_AttachementID
        End Get
        Set(ByVal Value As Integer)
            mint_AttachementID = Value
        End Set
    End Property
    Private mint_MessageID As Integer = 0
    Public Property MessageID() As Integer
        Get
            Return mint_MessageID
        End Get
        Set(ByVal Value As Integer)
            mint_MessageID = Value
        End Set
    End Property
    ''' <summary>
    ''' The default is an empty SQL string literal, so an unset path is inserted as an empty string.
    ''' </summary>
    Private mstr_AttachementPath As String = "''"
    Public Property AttachementPath() As String
        Get
            Return mstr_AttachementPath
        End Get
        Set(ByVal Value As String)
            ' The getter returns a SQL literal, not the raw value. For example, setting O'Brien
            ' stores 'O''Brien' with the outer quotes.
            mstr_AttachementPath = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Private mstr_FileName As String = "''"
    Public Property FileName() As String
        Get
            Return mstr_FileName
        End Get
        Set(ByVal Value As String)
            mstr_FileName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    ''' <summary>
    ''' The default is the creation time as text, in the thread's current culture, already quoted.
    ''' </summary>
    Private mstr_DateCreated As String = "'" & System.DateTime.Now.ToString & "'"
    Public Property DateCreated() As String
        Get
            Return mstr_DateCreated
        End Get
        Set(ByVal Value As String)
            mstr_DateCreated = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Private mstr_DateChanged As String = "'" & System.DateTime.Now.ToString & "'"
    Public Property DateChanged() As String
        Get
            Return mstr_DateChanged
        End Get
        Set(ByVal Value As String)
            mstr_DateChanged = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Private mstr_ChangedBy As String = "''"
    Public Property ChangedBy() As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(ByVal Value As String)
            mstr_ChangedBy = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Private mint_ContentID As Integer = 0
    Public Property ContentID() As Integer
        Get
            Return mint_ContentID
        End Get
        Set(ByVal Value As Integer)
            mint_ContentID = Value
        End Set
    End Property

    Public Function InsertCOMMessageAttachement(ByVal TransactionConnection As SqlClient.SqlConnection, ByVal TransactionObject As SqlClient.SqlTransaction) As String
        Try
            Dim InsertCommand As String
            InsertCommand = " Insert Into COM_MessageAttachement(MessageID, AttachementPath, FileName, DateCreated, DateChanged, ChangedBy, ContentID)" & _
            "VALUES(" & mint_MessageID.ToString & ", " & mstr_AttachementPath & ", " & mstr_FileName & ", " & mstr_DateCreated & ", " & mstr_DateChanged & ", " & mstr_ChangedBy & ", " & mint_ContentID & ")"
            Me.SqlCommand1.CommandText = InsertCommand
            ' The transaction must belong to this connection, or ExecuteNonQuery throws.
            Me.SqlCommand1.Connection = TransactionConnection
            Me.SqlCommand1.Transaction = TransactionObject
            Me.SqlCommand1.ExecuteNonQuery()
            ' Runs on the same connection and transaction, so it reads the identity value this
            ' session last produced.
            Me.SqlCommand1.CommandText = "Select @@Identity"
            Me.mint_AttachementID = CInt(Me.SqlCommand1.ExecuteScalar)
            Return "Message Attachment Saved"
        Catch ex As Exception
            ' Errors go back to the caller, and no rollback happens here, so the caller's
            ' transaction decides the outcome.
            Throw ex
        End Try
    End Function

    Public Function DeleteCOMMessageAttachemnt(ByVal TransactionConnection As SqlClient.SqlConnection, ByVal TransactionObject As SqlClient.SqlTransaction) As String
        Try
            Dim DeleteCommand As String
            ' AttachementID is 0 if it was never set or never filled by an insert.
            DeleteCommand = " Delete From COM_MessageAttachement Where AttachementID = " & mint_AttachementID
            Me.SqlCommand1.CommandText = DeleteCommand
            Me.SqlCommand1.Connection = TransactionConnection
            Me.SqlCommand1.Transaction = TransactionObject

            Me.SqlCommand1.ExecuteNonQuery()
            Return "Message Attachment Deleted"
        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
