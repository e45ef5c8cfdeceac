' Maintains rows of the PhoneType table through a component whose Code, Descr and CodeOLD
' properties hold values already turned into SQL string literals. A caller sets the properties and
' then calls InsertCode, UpdateCode or DeleteCode. Each of these builds SQL text from the fields
' and runs it through SqlCommand1 on SqlConnection1. The outcome comes back as a message string,
' not an exception. CodeOLD names the existing row and Code the new value, and the code Default,
' in any letter case, is refused.
Imports System.Data.SqlClient
Imports BelreNo

Public Class IG_PhoneType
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

        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim AppReader As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader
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

#End Region

    ''' <summary>
    ''' Each field keeps the form its setter produces, so the getters also return the quotes.
    ''' Setting Code to O'Neil stores 'O''Neil': the value is wrapped in single quotes and each
    ''' inner quote is doubled.
    ''' </summary>
    Private m_Code As String = "''"
    Private m_Descr As String = "''"
    Private m_CodeOLD As String = "''"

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

    Public Function InsertCode() As String

        Try
            ' The stored value includes its quotes, so the comparison does too. Setting Code to
            ' default stores 'default', which UCase turns into 'DEFAULT', and the insert is
            ' rejected.
            If UCase(m_Code) = "'DEFAULT'" Then
                Return "You cannot insert or change the 'Default' code"
            End If
            ' Both statements run as one batch. The row named by CodeOLD is removed before the new
            ' row is inserted, so saving under a changed code replaces the old row instead of
            ' adding a second one.
            Dim strSQL1 As String = " Delete From PhoneType Where PhoneType = " + Me.m_CodeOLD.ToString()
            Dim strSQL2 As String = " Insert Into PhoneType(PhoneType, PhoneTypeDescr)" + "Values(" + Me.m_Code + ", " + Me.m_Descr + ")"
            SqlCommand1.CommandText = strSQL1 + strSQL2
            '
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            ' The connection is closed first if already open, because Open on an open
            ' SqlConnection throws.
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "Phone Type Saved"
            '
        Catch ex As Exception
            ' Failures are returned as the exception text rather than thrown, so callers tell
            ' success from failure only by comparing the returned string.
            Return ex.Message
            '
        Finally
            ' This runs on every path, including the early Default return, so the connection is
            ' always left closed.
            SqlConnection1.Close()
            '
        End Try


    End Function
    Public Function UpdateCode() As String

        Try
            ' Unlike InsertCode, this check is on CodeOLD, the row being changed, not on the new
            ' Code.
            If UCase(m_CodeOLD) = "'DEFAULT'" Then
                Return "You cannot insert or change the 'Default' code"
            End If
            ' Changes both key and description in place, finding the row by its old code.
            Dim strSQL1 As String = " Update PhoneType Set " & _
                                    "PhoneType = " & Me.m_Code & ", " & _
                                    "PhoneTypeDescr=" & m_Descr & _
                                    " Where PhoneType = " & Me.m_CodeOLD

            SqlCommand1.CommandText = strSQL1
            '
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "Phone Type Saved"
            '
        Catch ex As Exception
            Return ex.Message
            '
        Finally
            SqlConnection1.Close()
            '
        End Try


    End Function
    Public Function DeleteCode() As String

        Try
            ' The Default row is protected from deletion by the same quoted, case-insensitive
            ' comparison.
            If UCase(m_CodeOLD) = "'DEFAULT'" Then
                Return "You cannot delete the 'Default' code"
            End If
            Dim s As String = " Delete From PhoneType Where PhoneType = " & Me.m_CodeOLD
            SqlCommand1.CommandText = s
            '
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "PhoneType Deleted"
            '
        Catch ex As Exception
            Return ex.Message
            '
        Finally
            SqlConnection1.Close()
            '
        End Try


    End Function

End Class
