' Keeps the MemberType table in step with a code, a description and four integer icon columns. A
' caller fills the string properties and the icon integers, then runs an insert, update or delete.
' Each of these builds one command on the shared designer connection, opens the connection,
' executes, closes it and reports the outcome as a returned string. String values travel as SQL
' parameters, while the four icon integers are concatenated into the command text as literals.
' Icon values persist on the instance, so whatever was last assigned goes into every later insert
' or update.
Imports System.Data.SqlClient
Imports System.Configuration
Imports System.Threading
Imports System.Globalization
Imports System.Math
Imports BelreNo

Public Class IG_MemberType
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    ''' <summary>
    ''' Registers the component with a designer container after the parameterless constructor has
    ''' created the command and connection.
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
        ' components is never assigned in InitializeComponent, so the null check is what lets
        ' disposal succeed.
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
    ''' One command reused by every write method; CommandText and parameters are rebuilt on each
    ''' call.
    ''' </summary>
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection


    Private m_Code As String = "''"
    Private m_Descr As String = "''"
    ''' <summary>
    ''' Starts as the quoted empty sentinel, so the CodeOLD getter returns '' until assigned; the
    ''' SQL binds m_CodeOLDValue, not this field.
    ''' </summary>
    Private m_CodeOLD As String = "''"
    ''' <summary>
    ''' Icon values default to 0 and are written into the SQL as the decimal text of the Integer, so
    ''' they are neither quoted nor parameterized.
    ''' </summary>
    Private m_MemberIconBlue As Integer = 0
    Private m_MemberIconGreen As Integer = 0
    Private m_MemberIconPurple As Integer = 0
    Private m_MemberIconYellow As Integer = 0

    ''' <summary>
    ''' Raw values passed to AddWithValue; a Nothing assignment is stored as an empty string.
    ''' </summary>
    Private m_CodeValue As String = ""
    Private m_DescrValue As String = ""
    Private m_CodeOLDValue As String = ""

    ' NOTE: The following procedure is required by the Component Designer
    ' It can be modified using the Component Designer.  Do not modify it
    ' using the code editor.
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim AppReader As New System.Configuration.AppSettingsReader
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

    Public Property Code() As String
        Get
            Return m_Code
        End Get
        Set(ByVal value As String)
            ' Example: assigning A'B stores 'A''B' here for the emptiness check and A'B in
            ' m_CodeValue for the parameter.
            m_Code = "'" & Replace(value, "'", "''") & "'"
            m_CodeValue = If(value, "")
        End Set
    End Property

    Public Property Descr() As String
        Get
            Return m_Descr
        End Get
        Set(ByVal value As String)
            m_Descr = "'" & Replace(value, "'", "''") & "'"
            m_DescrValue = If(value, "")
        End Set
    End Property

    Public Property CodeOLD() As String
        Get
            Return m_CodeOLD
        End Get
        Set(ByVal value As String)
            m_CodeOLD = "'" & Replace(value, "'", "''") & "'"
            m_CodeOLDValue = If(value, "")
        End Set
    End Property

    ''' <summary>
    ''' No range check: any integer assigned is written to MemberIconBlue by the next insert or
    ''' update, and the same holds for the other three icon properties.
    ''' </summary>
    Public Property MemberIconBlue() As Integer
        Get
            Return m_MemberIconBlue
        End Get
        Set(ByVal value As Integer)
            m_MemberIconBlue = value
        End Set
    End Property
    Public Property MemberIconGreen() As Integer
        Get
            Return m_MemberIconGreen
        End Get
        Set(ByVal value As Integer)
            m_MemberIconGreen = value
        End Set
    End Property
    Public Property MemberIconPurple() As Integer
        Get
            Return m_MemberIconPurple
        End Get
        Set(ByVal value As Integer)
            m_MemberIconPurple = value
        End Set
    End Property
    Public Property MemberIconYellow() As Integer
        Get
            Return m_MemberIconYellow
        End Get
        Set(ByVal value As Integer)
            m_MemberIconYellow = value
        End Set
    End Property

    Public Function InsertCode() As String
        Try

            ' The check compares the quoted form, so only an empty Code (stored as '') is
            ' rejected; a Code made of spaces passes.
            If m_Code = "''" Then
                Return "Please have a valid code to insert"

            End If

            ' Delete and insert form one batch, so the insert replaces the row keyed by CodeOLD;
            ' with icons 1, 0, 2, 0 the VALUES list reads (@Code, @Descr, 1, 0, 2, 0).
            Dim vstrSQL As String = " Delete From MemberType Where MemberType = @CodeOLD"
            Dim pstrSQL As String = " Insert Into MemberType(MemberType, MemberTypeDescr, MemberIconBlue, MemberIconGreen, MemberIconPurple, MemberIconYellow)" & _
                                  "Values(@Code, @Descr, " & _
                                  m_MemberIconBlue.ToString & ", " & _
                                  m_MemberIconGreen.ToString & ", " & _
                                  m_MemberIconPurple.ToString & ", " & _
                                  m_MemberIconYellow.ToString & ")"

            SqlCommand1.CommandText = vstrSQL & pstrSQL
            SqlCommand1.Parameters.Clear()
            SqlCommand1.Parameters.AddWithValue("@CodeOLD", m_CodeOLDValue)
            SqlCommand1.Parameters.AddWithValue("@Code", m_CodeValue)
            SqlCommand1.Parameters.AddWithValue("@Descr", m_DescrValue)
            ' Closing first keeps Open from throwing on a connection left open; Finally closes it
            ' on every path.
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
            Me.SqlConnection1.Open()
            Me.SqlCommand1.ExecuteNonQuery()

            Return "Profile Status Saved"

        Catch ex As Exception
            Return ex.Message
        Finally
            Me.SqlConnection1.Close()
        End Try
    End Function

    Public Function UpdateCode() As String
        Try

            If m_Code = "''" Then
                Return "Please have a valid code to insert"

            End If

            ' With MemberIconBlue 3 and the others 0 this reads MemberIconBlue = 3,
            ' MemberIconGreen = 0, MemberIconPurple = 0, MemberIconYellow = 0 Where MemberType =
            ' @CodeOLD, and the key itself may change through @Code.
            Dim vstrSQL As String = " Update MemberType Set MemberType=@Code, MemberTypeDescr = @Descr, MemberIconBlue = " & _
                m_MemberIconBlue.ToString & ", MemberIconGreen = " & _
                m_MemberIconGreen.ToString & ", MemberIconPurple = " & _
                m_MemberIconPurple.ToString & ", MemberIconYellow = " & _
                m_MemberIconYellow.ToString & _
                " Where MemberType = @CodeOLD"

            SqlCommand1.CommandText = vstrSQL
            SqlCommand1.Parameters.Clear()
            SqlCommand1.Parameters.AddWithValue("@Code", m_CodeValue)
            SqlCommand1.Parameters.AddWithValue("@Descr", m_DescrValue)
            SqlCommand1.Parameters.AddWithValue("@CodeOLD", m_CodeOLDValue)
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
            Me.SqlConnection1.Open()
            ' Zero matched rows is not an error, so the saved message comes back even when CodeOLD
            ' names no existing row.
            Me.SqlCommand1.ExecuteNonQuery()

            Return "Profile Status Saved"

        Catch ex As Exception
            ' Failures are returned as the exception message instead of being thrown.
            Return ex.Message
        Finally
            Me.SqlConnection1.Close()
        End Try
    End Function

    Public Function DeleteCode() As String
        Try
            If m_Code = "''" Then
                Return "Please have a valid code to delete"

            End If

            ' Keyed by Code alone; the icon values and CodeOLD are ignored.
            Dim vstrSQL As String = " Delete From MemberType Where MemberType = @Code"
            SqlCommand1.CommandText = vstrSQL
            SqlCommand1.Parameters.Clear()
            SqlCommand1.Parameters.AddWithValue("@Code", m_CodeValue)

            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlConnection1.Open()

            SqlCommand1.ExecuteNonQuery()
            Return "Profile Status Deleted"

        Catch ex As Exception
            Return ex.Message
        Finally
            SqlConnection1.Close()
        End Try
    End Function

End Class
