' Holds one MemberActivityType record and inserts, updates or deletes it using the component's own
' connection rather than a caller's transaction. Text setters store values as quoted SQL literals
' with apostrophes doubled, and each method pastes them into its statement. Every method reports
' its outcome as a returned message string, including exception text, instead of throwing.
Imports System
Imports System.Data.SqlClient
Imports System.Threading
Imports System.Globalization
Imports System.Configuration


Public Class IG_MemberActivityType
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
    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
        Dim AppSettings As New System.Configuration.AppSettingsReader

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

    ''' <summary>
    ''' The default "''" is what the save and delete guards test for. Assigning an empty string to
    ''' Code produces the same "''", so an unset code and a blank code are both refused.
    ''' </summary>
    Private m_Code As String = "''"
    Private m_Descr As String = "''"
    Private m_CodeOLD As String = "''"
    ''' <summary>
    ''' These flags are written unquoted. AddCode or DropCode of 1 is what IG_MemberActivity's
    ''' profile check looks for.
    ''' </summary>
    Private m_AddCode As Integer = 0
    Private m_DropCode As Integer = 0
    Private m_ChangeCode As Integer = 0
    ''' <summary>
    ''' Key for UpdateCode's WHERE clause; DeleteCode ignores it and matches on Code instead.
    ''' </summary>
    Private m_CodeID As Integer = 0

    Public Property Code() As String
        Get
            Return m_Code
        End Get
        Set(ByVal Value As String)
            m_Code = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Descr() As String
        Get
            Return m_Descr
        End Get
        Set(ByVal Value As String)
            m_Descr = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property CodeOLD() As String
        Get
            Return m_CodeOLD
        End Get
        Set(ByVal Value As String)
            m_CodeOLD = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property AddCode() As Integer
        Get
            Return m_AddCode
        End Get
        Set(ByVal Value As Integer)
            m_AddCode = Value
        End Set
    End Property

    Public Property DropCode() As Integer
        Get
            Return m_DropCode
        End Get
        Set(ByVal Value As Integer)
            m_DropCode = Value
        End Set
    End Property

    Public Property ChangeCode() As Integer
        Get
            Return m_ChangeCode
        End Get
        Set(ByVal Value As Integer)
            m_ChangeCode = Value
        End Set
    End Property

    Public Property CodeID() As Integer
        Get
            Return m_CodeID
        End Get
        Set(ByVal Value As Integer)
            m_CodeID = Value
        End Set
    End Property

    Public Function InsertCode() As String

        Try
            'do not insert if Code is empty
            If m_Code = "''" Then
                Return "Please have a valid code to insert"
            End If
            Dim strSQL As String

            ' Code is stored in the ActivityType column. Both date columns take DateTime.Now
            ' formatted by the current thread culture, which construction set to en-US, so the
            ' text is month-first with an AM/PM time.
            strSQL = " Insert Into MemberActivityType" & _
                "(ActivityType, Descr, AddCode, DropCode, ChangeCode, DateCreated, DateChanged)" & _
                "Values(" & m_Code & ", " & m_Descr & ", " & _
                 "" & m_AddCode.ToString & ", " & _
                 "" & m_DropCode.ToString & ", " & _
                 "" & m_ChangeCode.ToString & ", " & _
                 "'" & DateTime.Now.ToString & "', " & _
                 "'" & DateTime.Now.ToString & "' " & _
                 ")"

            SqlCommand1.CommandText = strSQL

            ' Closing first stops a connection left open by an earlier call from making Open
            ' throw. The Finally block closes it again on every path, including the guard's early
            ' Return, and closing an already closed SqlConnection does nothing.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "Member Activity Type Saved"
        Catch ex As Exception
            ' Failures come back as the exception's message, so callers must compare the returned
            ' text with the success message to tell the outcome.
            Return ex.Message
        Finally
            SqlConnection1.Close()
        End Try
    End Function
    Public Function UpdateCode() As String
        Try
            'do not save if Code is empty
            If m_Code = "''" Then
                Return "Please have a valid code to insert"
            End If
            Dim strSQL As String

            ' DateCreated is left as it was and only DateChanged is refreshed. The guard checks
            ' Code, but the row is chosen by CodeID, so with CodeID left at 0 the WHERE clause
            ' targets ActivityTypeID = 0.
            strSQL = " Update MemberActivityType Set" & _
                " ActivityType = " & m_Code & ", " & _
                "Descr = " & m_Descr & ", " & _
                "AddCode=" & m_AddCode.ToString & ", " & _
                "DropCode=" & m_DropCode.ToString & ", " & _
                "ChangeCode = " & m_ChangeCode.ToString & ", " & _
                "DateChanged = '" & DateTime.Now.ToString & "' " & _
                "Where ActivityTypeID = " & m_CodeID

            SqlCommand1.CommandText = strSQL

            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "Member Activity Type Saved"
        Catch ex As Exception
            Return ex.Message
        Finally
            SqlConnection1.Close()
        End Try
    End Function
    Public Function DeleteCode() As String
        Try
            'do not delete if Code is empty
            If m_Code = "''" Then
                Return "Please have a valid code to delete"
            End If
            Dim strSQL As String
            ' Removes every MemberActivityType row whose ActivityType equals the quoted Code, so
            ' duplicate codes are all deleted.
            strSQL = " Delete From MemberActivityType" & _
                " Where ActivityType = " & m_Code
            SqlCommand1.CommandText = strSQL

            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "Member Activity Type Deleted"
        Catch ex As Exception
            Return ex.Message
        Finally
            SqlConnection1.Close()
        End Try
    End Function
End Class
