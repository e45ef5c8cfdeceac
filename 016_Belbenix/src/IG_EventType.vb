Imports System.Data.SqlClient

Imports BelreNo.WC_Enumerations

Public Class IG_EventType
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
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Dim appSettings As New System.Configuration.AppSettingsReader()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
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


    Private m_Code As String = "''"
    Private m_Descr As String = "''"
    Private m_CodeOLD As String = "''"
    Private m_IsPublic As Integer = 0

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
    ''' <summary>
    ''' Holds the original code used to delete the old code
    ''' </summary>
    Public Property CodeOLD() As String
        Get
            Return m_CodeOLD
        End Get
        Set(ByVal Value As String)
            m_CodeOLD = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property IsPublic() As Integer
        Get
            Return m_IsPublic
        End Get
        Set(ByVal Value As Integer)
            m_IsPublic = Value
        End Set
    End Property


    Public Function InsertCode() As String
        Try
            If m_Code = "''" Then Return "Please have a valid code to insert"

            Dim l_String_DeleteSQL As String = ""
            l_String_DeleteSQL = " Delete From EventTypes Where EventType = " & m_CodeOLD.ToString

            'Changes to an existing code should process as a deletion a re-add not strictly update.  

            Dim l_String_Sql As String = ""
            l_String_Sql = " Insert Into EventTypes(EventType, Descr, DateCreated, DateChanged, IsPublic)" & _
                           "Values(" & m_Code & ", " & m_Descr & ", '" & System.DateTime.Today.ToString & "', '" & System.DateTime.Today.ToString & "', " & m_IsPublic.ToString & ")"

            SqlCommand1.CommandText = l_String_DeleteSQL & l_String_Sql

            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()

            SqlConnection1.Open()

            SqlCommand1.ExecuteNonQuery()

            Return "Event Type Saved"


        Catch ex As Exception

            Return ex.Message


        Finally

            SqlConnection1.Close()

        End Try

    End Function


    Public Function DeleteCode() As String


        Try
            If m_Code = "''" Then
                Return "Please have a valid code to delete"
            End If

            Dim l_String_Sql As String = ""
            l_String_Sql = " Delete From EventTypes Where EventType = " & m_Code
            SqlCommand1.CommandText = l_String_Sql

            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If


            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()

            Return "Event Type Deleted"


        Catch ex As Exception
            Return ex.Message
        Finally
            SqlConnection1.Close()
        End Try

    End Function


End Class
