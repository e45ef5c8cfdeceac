' Maintains rows of the ArticleType table, each a code with its description, through SQL text
' built from quoted property values. Each setter stores its value as a quoted literal with any
' inner quotes doubled. InsertCode sends a delete of the CodeOLD row followed by an insert of Code
' and Descr as one batch, which acts as an update when CodeOLD names an existing code and as a
' plain insert when it does not. DeleteCode removes the row for Code. Both open the shared
' connection only for the call, close it in Finally, and return a status or error message.
Imports BelreNo
Imports System.Data.SqlClient

Public Class IG_ArticleType
    Inherits System.ComponentModel.Component


#Region " Component Designer Generated Code "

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
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' Configured in InitializeComponent from WC_ApplicationManager.ApplicationInstance, and shared
    ''' by InsertCode and DeleteCode.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    <System.Diagnostics.DebuggerStepThrough()> _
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
        SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString

    End Sub

#End Region
#Region "Class Level Variables"
    'Class Level Variables
    Private m_Code As String = "''"
    Private m_Descr As String = "''"
    ''' <summary>
    ''' While CodeOLD is unset, the delete half of InsertCode matches only a row whose code is
    ''' empty.
    ''' </summary>
    Private m_CodeOLD As String = "''"
#End Region

#Region "Properties"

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

#End Region

#Region "Functions"
    Public Function InsertCode() As String
        Dim TransString0 As String
        Dim TransString As String
        Try
            ' The guard sits inside Try, so the Finally close still runs on this early return.
            If m_Code = "''" Then
                Return "Please have a valid code to insert"
            End If

            ' Removes the row being renamed or replaced before the new one is inserted. ToString
            ' on a String returns the same text.
            TransString0 = " Delete From ArticleType Where ArticleType = " & m_CodeOLD.ToString

            TransString = " Insert Into ArticleType(ArticleType, ArticleTypeDescr)" & _
                               "Values(" & m_Code & ", " & m_Descr & ")"


            ' Both pieces start with a space, so they join into two statements. For example,
            ' CodeOLD A and Code B give Delete From ArticleType Where ArticleType = 'A' Insert
            ' Into ArticleType(...)Values('B', ...).
            SqlCommand1.CommandText = TransString0 & TransString

            'Execute Sql command
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()

            Return "Article Type Saved"
        Catch ex As Exception
            Return ex.Message
        Finally
            SqlConnection1.Close()
        End Try

    End Function


    Public Function DeleteCode() As String
        Try
            ' Code is compared in its quoted form, so an empty or unset code is rejected before
            ' any SQL runs.
            If m_Code = "''" Then
                Return "Please have a valid code to delete"
            End If

            'Concatenates SQL String
            Dim TransCmd As String = " Delete From ArticleType Where ArticleType = " & m_Code

            SqlCommand1.CommandText = TransCmd

            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()

            SqlCommand1.ExecuteNonQuery()

            Return "Article Type Deleted"
        Catch ex As Exception
            Return ex.Message
        Finally
            SqlConnection1.Close()
        End Try
    End Function
#End Region
End Class
