' Maintains rows of the CommitteeType table through a component holding one SqlCommand bound to
' one SqlConnection, whose connection string comes from ApplicationInstance. Callers set Code,
' Descr and CodeOLD first. Each setter stores its value already wrapped as a quoted SQL literal,
' and the save and delete methods paste these literals straight into SQL text. Each method closes
' any open connection, reopens it, runs one non-query and closes it again. It returns a fixed
' message on success or the exception's message instead of throwing.
#Region " Imports "
Imports System.Data.SqlClient
Imports System.Configuration
Imports BelreNo.WC_ApplicationManager
#End Region


Public Class IG_CommitteeType
    Inherits System.ComponentModel.Component

#Region " Windows Form Designer generated code "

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

    'Required by the Component Designer.
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer.
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    ''' <summary>
    ''' Until a setter runs, each field holds the two-character text '' so the generated SQL still
    ''' has a quoted literal in that place.
    ''' </summary>
    Private m_Code As String = "''"
    Private m_Descr As String = "''"
    Private m_codeOLD As String = "''"
    
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim ConnStr As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection

        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        ' 
        ' SqlConnection1
        '         
        SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString

    End Sub

#End Region

    Public Property Code() As String
        Get
            Return m_Code
        End Get
        Set(ByVal value As String)
            ' Each single quote is doubled and the whole value wrapped in quotes, so O'Neil is
            ' stored as 'O''Neil'. The getter returns this quoted form, not the raw input.
            m_Code = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Public Property Descr() As String
        Get
            Return m_Descr
        End Get
        Set(ByVal value As String)
            m_Descr = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Public Property CodeOLD() As String
        Get
            Return m_codeOLD
        End Get
        Set(ByVal value As String)
            m_codeOLD = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property

    Public Function InsertCode() As String
        Try
            ' The row under the previous code is removed so the insert below can write the new
            ' code and description in its place.
            Dim DeleteSQL As String = _
                    " Delete From CommitteeType " & _
                    " Where CommitteeType = " & m_codeOLD.ToString

            Dim InsertSQL As String = _
                    " Insert Into CommitteeType(" & _
                    "CommitteeType, " & _
                    "Descr)" & _
                    "Values(" & _
                    m_Code & ", " & _
                    m_Descr & ")"

            ' Both statements are joined into one batch and run by a single ExecuteNonQuery call.
            SqlCommand1.CommandText = DeleteSQL & InsertSQL

            ' An already open connection is closed first, so the Open below starts from a closed
            ' state.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If

            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "Committee Type Saved"
        Catch ex As Exception
            ' Failures come back as the return value, so callers must compare the returned text to
            ' tell success from error.
            Return ex.Message
        Finally
            SqlConnection1.Close()
        End Try
    End Function

    Public Function UpdateCode() As String
        Try
            ' The row found by CodeOLD is given the new code and description. If no row matches,
            ' nothing changes, yet the success text is still returned.
            Dim UpDateSql As String = _
                    " Update CommitteeType Set " & _
                    "CommitteeType = " & m_Code & ", " & _
                    "Descr=" & m_Descr & _
                    " Where CommitteeType = " & m_codeOLD
            SqlCommand1.CommandText = UpDateSql

            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If

            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "Committee Type Saved"
        Catch ex As Exception
            Return ex.Message
        Finally
            SqlConnection1.Close()
        End Try

    End Function

    Public Function DeleteCode() As String
        Try
            ' Unlike the save methods, the delete matches on Code rather than CodeOLD.
            Dim SQLDelete As String = " Delete From CommitteeType Where CommitteeType = " & m_Code
            SqlCommand1.CommandText = SQLDelete
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return ("Committee Type Deleted")

        Catch ex As Exception
            Return ex.Message
        Finally
            SqlConnection1.Close()
        End Try
    End Function

End Class
