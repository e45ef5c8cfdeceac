' Creates and deletes rows in the CONTACT table for a profile. Text and date properties are stored
' already wrapped in single quotes, with embedded quotes doubled, so InsertContact can splice the
' fields straight into its INSERT statement; "''" is the unset state. InsertContact either opens
' the component's own connection or joins a caller's connection and transaction, then reads the
' new identity back into ContactID. DeleteContact works from ContactID, checks prospect-protection
' rights through IG_Settings, and reports its outcome as a returned message rather than an
' exception. InitializeComponent wires SqlCommand1 to SqlConnection1 with the application's
' connection string and sets the thread culture to en-US.
Imports System.ComponentModel
Imports System.Globalization
Imports System.Web
Imports System.Web.HttpContext
Imports System.Web.UI
Imports System.Threading
Imports System.Configuration
Imports System.Data.SqlClient

Public Class IG_Contact
    Inherits System.ComponentModel.Component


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

    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    ''' <summary>
    ''' Unset text fields hold "''", an empty SQL string literal, and that is also what
    ''' InsertContact writes for any of them left unset.
    ''' </summary>
    Private mstr_ContactType As String = "''"
    Private mint_ProfileID As Integer = 0
    Private mint_ContactID As Integer = 0
    Private mstr_Descr As String = "''"
    Private mstr_TalkedWith As String = "''"
    ''' <summary>
    ''' Both timestamps are formatted when the instance is created, before InitializeComponent
    ''' switches the thread to en-US, so they use whatever culture the thread had at that moment. No
    ''' property sets either one.
    ''' </summary>
    Private mstr_DateCreated As String = "'" + System.DateTime.Now.ToString + "'"
    Private mstr_DateChanged As String = "'" + System.DateTime.Now.ToString + "'"
    Private mstr_ReminderDate As String = "''"
    Private mstr_ContactDate As String = "''"
    Private mstr_Contactee As String = "''"
    Private mstr_Subject As String = "''"
    Private mdec_Hours As Decimal = 0
    Private mstr_ChangedBy As String = "''"
    Private mint_SalesID As Integer = 0
    Private mint_TaskID As Integer = 0
    Private mint_IsPublic As Integer = 0
    Private mint_ProjectID As Integer = 0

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

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
        Dim appReader As New AppSettingsReader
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

    Property ProjectID() As Integer
        Get
            Return Me.mint_ProjectID
        End Get
        Set(ByVal Value As Integer)
            Me.mint_ProjectID = Value
        End Set
    End Property

    Property ContactType() As String
        Get
            Return Me.mstr_ContactType
        End Get
        Set(ByVal Value As String)
            ' The getter returns the quoted form, not the raw value: setting O'Neil gives back
            ' 'O''Neil'. Every text setter in this class follows the same pattern, and an empty or
            ' Nothing value ends up as ''.
            Me.mstr_ContactType = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Property ContactDescription() As String
        Get
            Return Me.mstr_Descr
        End Get
        Set(ByVal Value As String)
            Me.mstr_Descr = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Property ProfileID() As Integer
        Get
            Return Me.mint_ProfileID
        End Get
        Set(ByVal Value As Integer)
            Me.mint_ProfileID = Value
        End Set
    End Property

    Property ContactDate() As String
        Get
            Return Me.mstr_ContactDate
        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                ' An empty ContactDate means now: the current time is formatted with the thread
                ' culture and then quoted.
                Me.mstr_ContactDate = "'" + System.DateTime.Now.ToString + "'"
            Else
                Me.mstr_ContactDate = "'" & Replace(Value, "'", "''") & "'"
            End If
        End Set
    End Property

    Property ReminderDate() As String
        Get
            Return Me.mstr_ReminderDate
        End Get
        Set(ByVal Value As String)
            If Value = "" Then
                ' An empty reminder date is stored as the literal '1/1/1900' rather than as an
                ' empty string.
                Me.mstr_ReminderDate = "'1/1/1900'"
            Else
                Me.mstr_ReminderDate = "'" & Replace(Value, "'", "''") & "'"
            End If
        End Set
    End Property

    Property TalkedWith() As String
        Get
            Return Me.mstr_TalkedWith
        End Get
        Set(ByVal Value As String)
            Me.mstr_TalkedWith = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Property ContactID() As Integer
        Get
            Return Me.mint_ContactID
        End Get
        Set(ByVal Value As Integer)
            Me.mint_ContactID = Value
        End Set
    End Property

    Property Contactee() As String
        Get
            Return Me.mstr_Contactee
        End Get
        Set(ByVal Value As String)
            Me.mstr_Contactee = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Property Subject() As String
        Get
            Return Me.mstr_Subject
        End Get
        Set(ByVal Value As String)
            Me.mstr_Subject = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Property Hours() As Decimal
        Get
            Return Me.mdec_Hours
        End Get
        Set(ByVal Value As Decimal)
            Me.mdec_Hours = Value
        End Set
    End Property

    Property ChangedBy() As String
        Get
            Return Me.mstr_ChangedBy
        End Get
        Set(ByVal Value As String)
            Me.mstr_ChangedBy = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Property SalesID() As Integer
        Get
            Return Me.mint_SalesID
        End Get
        Set(ByVal Value As Integer)
            Me.mint_SalesID = Value
        End Set
    End Property

    Property TaskID() As Integer
        Get
            Return Me.mint_TaskID
        End Get
        Set(ByVal Value As Integer)
            Me.mint_TaskID = Value
        End Set
    End Property

    Property IsPublic() As Integer
        Get
            Return Me.mint_IsPublic
        End Get
        Set(ByVal Value As Integer)
            Me.mint_IsPublic = Value
        End Set
    End Property

    Public Sub InsertContact(Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        ' ProfileID 0 counts as unset. The check runs before any SQL is built, so no connection is
        ' touched when it fails.
        If Me.mint_ProfileID = 0 Then
            Throw New Exception("Profile ID must be set for all contact records")
        End If

        ' Covers a ContactDate that was never assigned; assigning an empty string through the
        ' property already gives the current time.
        If Me.mstr_ContactDate = "''" Then
            Me.mstr_ContactDate = "'" + System.DateTime.Now.ToString + "'"
        End If

        Dim strString As String
        ' The column list and the value list must stay in the same order. Numbers use ToString
        ' with the thread culture, which is en-US on the thread that built this component, so
        ' Hours 1.5 is written as 1.5.
        strString = "INSERT INTO CONTACT(ProfileID, ContactDate, ContactType, Descr, ReminderDate, TalkedWith, DateCreated, " & _
                    "DateChanged, Contactee, Subject, Hours, ChangedBy, SalesID, TaskID, IsPublic, ProjectID) VALUES(" & Me.mint_ProfileID & ", " & Me.mstr_ContactDate & ", " & _
                    Me.mstr_ContactType & ", " & Me.mstr_Descr & ", " & Me.mstr_ReminderDate & ", " & Me.mstr_TalkedWith & ", " & _
                    Me.mstr_DateCreated & ", " & Me.mstr_DateChanged & ", " & _
                    Me.mstr_Contactee & ", " & Me.mstr_Subject & ", " & _
                    Me.mdec_Hours.ToString & ", " & Me.mstr_ChangedBy & ", " & _
                    Me.mint_SalesID.ToString & ", " & Me.mint_TaskID.ToString & ", " & Me.mint_IsPublic.ToString & ", " & Me.mint_ProjectID.ToString & ")"
        SqlCommand1.CommandText = strString
        Try
            ' Without a caller connection, the component's own connection is closed if it is open
            ' and then reopened, so each call starts from a fresh open.
            If TransactionConnection Is Nothing Then
                If SqlConnection1.State = ConnectionState.Open Then
                    SqlConnection1.Close()
                End If
                SqlConnection1.Open()
            Else
                ' With a caller connection, the command is pointed at it and enlisted in the given
                ' transaction. The caller is responsible for opening it and for committing. The
                ' command keeps these settings after this call returns.
                SqlCommand1.Connection = TransactionConnection
                SqlCommand1.Transaction = TransactionObject
            End If
            SqlCommand1.ExecuteNonQuery()
            ' @@Identity runs on the same connection right after the insert, so it returns the
            ' identity generated there, and that value becomes ContactID.
            SqlCommand1.CommandText = "Select @@Identity"
            Me.mint_ContactID = SqlCommand1.ExecuteScalar()
        Catch ex As Exception
            Throw ex
        Finally
            ' Only the component's own connection is closed here; a caller's connection stays open
            ' for the rest of its transaction.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    Public Function DeleteContact(ByVal ProfileID As Integer) As String
        ' ContactID 0 means no record is selected, so the message is returned and nothing is
        ' queried.
        If Me.mint_ContactID = 0 Then
            DeleteContact = "Contact ID Property Must Be set"
        Else
            Dim SettingsObject As New IG_Settings
            ' The rights check uses the ProfileID argument, not the ProfileID property of this
            ' object.
            Dim UserWithRights As Integer = SettingsObject.GetTheUserWhoHasProspectProtectedRightsToThePassedProfileID(ProfileID)

            ' A result of zero or less means no user holds protection rights, so the delete goes
            ' ahead. A positive result must equal the current user's WC_UserNum; otherwise the
            ' function returns a refusal that names that user.
            If Not UserWithRights <= 0 Then
                If Not UserWithRights = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserNum Then
                    DeleteContact = "Prospect Protection is enabled and only " & SettingsObject.UserNameWithProspectProtectionRights & " may alter this Profile's Contact records."
                    Exit Function
                End If
            End If

            Me.SqlCommand1.CommandText = "DELETE FROM CONTACT WHERE ContactID = " & Me.mint_ContactID
            Try
                If SqlConnection1.State = ConnectionState.Open Then
                    SqlConnection1.Close()
                End If
                SqlConnection1.Open()
                SqlCommand1.ExecuteNonQuery()
                DeleteContact = "Contact Deleted"
            Catch ex As Exception
                ' Database errors come back as the exception message instead of being thrown, so
                ' callers detect success by comparing the result with "Contact Deleted".
                DeleteContact = ex.Message
            Finally
                If SqlConnection1.State = ConnectionState.Open Then
                    SqlConnection1.Close()
                End If
            End Try
        End If
    End Function

End Class
