' Holds the column values of one COM_CommunicationQueue row, and inserts or deletes that row
' inside the caller's connection and transaction. Each string setter stores its value already
' quoted for SQL, so InsertCOMCommunicationQueue can splice the fields straight into its statement
' text. After the insert, the new identity value is read back into CommunicationID.
' DeleteCOMCommunicationsQueue then uses CommunicationID to pick the row. Both methods reuse the
' one designer-built command and swap in the caller's connection and transaction on each call, so
' the caller opens the connection and commits or rolls back.
Option Explicit On 
Option Strict On

Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Configuration
Imports System.Threading
Imports System.Globalization


Imports Belbenix.BL
Imports Belbenix.Data
Imports Belbenix.COM
Imports BelreNo

Public Class IG_COMCommunicationQueue
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' Chains to the parameterless constructor so InitializeComponent still runs, then adds this
    ''' component to the container so it is disposed along with the container.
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
    ''' <summary>
    ''' The designer connection takes its connection string from the application instance, but both
    ''' data methods replace it on the command with the caller's connection.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
        Dim configurationAppSettings As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString


    End Sub


    'Properties
    Private mint_CommunicationID As Integer
    ''' <summary>
    ''' Numeric fields default to 0 and are written as bare numbers, so an unset MessageID or
    ''' ProfileID inserts 0.
    ''' </summary>
    Private mint_MessageID As Integer = 0
    Private mint_ProfileID As Integer = 0
    Private mint_ContactID As Integer = 0
    Private mint_Email As Integer = 0
    Private mint_Fax As Integer = 0
    ''' <summary>
    ''' String fields hold SQL literal text, quotes included, rather than raw values. The default of
    ''' two quote characters is an empty SQL literal, so an unset field inserts empty text rather
    ''' than NULL.
    ''' </summary>
    Private mstr_SendTO As String = "''"
    Private mstr_SendCC As String = "''"
    Private mstr_SendBCC As String = "''"
    Private mstr_FaxNum As String = "''"
    ''' <summary>
    ''' Both dates default to the moment the object is built. Date.ToString formats them under the
    ''' thread's current culture, and they are then wrapped in quotes, so the database must be able
    ''' to parse that text.
    ''' </summary>
    Private mstr_DateCreated As String = "'" & Date.Now.ToString & "'"
    Private mstr_DateChanged As String = "'" & Date.Now.ToString & "'"
    Private mstr_ChangedBy As String = "''"
    Private mstr_SendToDisplayName As String = "''"

    'Methods
    Public Function InsertCOMCommunicationQueue(ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction) As String
        'this method will insert a record into the COM_CommunicationQueue table
        Try
            ' Values go into the statement exactly as stored. The setters have already quoted and
            ' escaped the strings, so nothing is quoted again here.
            Dim str_SQL As String = " Insert Into COM_CommunicationQueue" & _
                         "(MessageID, ProfileID, ContactID, Email, Fax, SendTO, SendCC, SendBCC, " & _
                         "FaxNum, DateCreated, DateChanged, ChangedBy, SendToDisplayName)" & _
                         "VALUES(" & mint_MessageID.ToString & ", " & _
                         mint_ProfileID.ToString & ", " & _
                         mint_ContactID.ToString & ", " & _
                         mint_Email.ToString & ", " & _
                         mint_Fax.ToString & ", " & _
                         mstr_SendTO & ", " & _
                         mstr_SendCC & ", " & _
                         mstr_SendBCC & ", " & _
                         mstr_FaxNum & ", " & _
                         mstr_DateCreated & ", " & _
                         mstr_DateChanged & ", " & _
                         mstr_ChangedBy & ", " & _
                         mstr_SendToDisplayName & ")"

            SqlCommand1.CommandText = str_SQL

            ' The caller's connection and transaction override the designer ones. The connection
            ' must already be open, and the command must carry the transaction when one is pending
            ' on that connection.
            SqlCommand1.Connection = TransactionConnection
            SqlCommand1.Transaction = TransactionObject

            SqlCommand1.ExecuteNonQuery()

            ' Reuses the same command, connection and transaction, so the identity value read
            ' belongs to the insert just run.
            SqlCommand1.CommandText = "Select @@Identity"

            ' @@Identity comes back as a numeric value, which CInt converts to the integer key
            ' kept for a later delete.
            mint_CommunicationID = CInt(SqlCommand1.ExecuteScalar())

            Return "Communication Queue Item Saved"

        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function DeleteCOMCommunicationsQueue(ByVal TransactionConnection As SqlConnection, ByVal TransactionObject As SqlTransaction) As String
        Try
            ' Targets the row by mint_CommunicationID. That value is set either through the
            ' CommunicationID property or by an earlier insert on this object, and it stays 0 if
            ' neither happened.
            Dim str_SQL As String = " Delete From COM_CommunicationQueue" & _
                                     " Where CommunicationID = " & mint_CommunicationID

            SqlCommand1.CommandText = str_SQL
            SqlCommand1.Connection = TransactionConnection
            SqlCommand1.Transaction = TransactionObject

            SqlCommand1.ExecuteNonQuery()

            Return "Communication Queue Item Deleted"

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Property CommunicationID() As Integer
        Get
            Return mint_CommunicationID
        End Get
        Set(ByVal Value As Integer)
            mint_CommunicationID = Value
        End Set
    End Property
    Public Property MessageID() As Integer
        Get
            Return mint_MessageID
        End Get
        Set(ByVal Value As Integer)
            mint_MessageID = Value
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
    Public Property ContactID() As Integer
        Get
            Return mint_ContactID
        End Get
        Set(ByVal Value As Integer)
            mint_ContactID = Value
        End Set
    End Property
    Public Property Email() As Integer
        Get
            Return mint_Email
        End Get
        Set(ByVal Value As Integer)
            mint_Email = Value
        End Set
    End Property
    Public Property Fax() As Integer
        Get
            Return mint_Fax
        End Get
        Set(ByVal Value As Integer)
            mint_Fax = Value
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the stored SQL literal, not the value given to the setter. Setting O'Neil
    ''' stores and returns 'O''Neil', so passing a getter result back into a setter quotes it twice.
    ''' </summary>
    Public Property SendTO() As String
        Get
            Return mstr_SendTO
        End Get
        Set(ByVal Value As String)
            mstr_SendTO = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property SendCC() As String
        Get
            Return mstr_SendCC
        End Get
        Set(ByVal Value As String)
            mstr_SendCC = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property SendBCC() As String
        Get
            Return mstr_SendBCC
        End Get
        Set(ByVal Value As String)
            mstr_SendBCC = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property FaxNum() As String
        Get
            Return mstr_FaxNum
        End Get
        Set(ByVal Value As String)
            mstr_FaxNum = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property DateCreated() As String
        Get
            Return mstr_DateCreated
        End Get
        Set(ByVal Value As String)
            ' Date text supplied here is stored as-is inside quotes, so its format must be one the
            ' database accepts.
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
    Public Property SendToDisplayName() As String
        Get
            Return mstr_SendToDisplayName
        End Get
        Set(ByVal Value As String)
            mstr_SendToDisplayName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

End Class
