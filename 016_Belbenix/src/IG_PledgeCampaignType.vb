' Maintains rows of the PledgeCampaignType lookup table, keyed by a code string, through one
' SqlConnection/SqlCommand pair. Code, Descr and CodeOLD store their values as quoted SQL
' literals. InsertCode uses CodeOLD to remove the previous row before inserting the current code,
' and DeleteCode removes the row for Code. Both methods return a status or exception message
' string instead of throwing.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Configuration
Public Class IG_PledgeCampaignType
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

#End Region


    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

        Dim resources As New System.Configuration.AppSettingsReader

        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        '
        ' SqlCommand1
        '
        Me.SqlCommand1.Connection = SqlConnection1
        '
        'SqlConnection1
        '

        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString

    End Sub

  
    ''' <summary>
    ''' The default of two quotes is the empty literal, which InsertCode and DeleteCode treat as no
    ''' code; setting Code to an empty string yields the same value and is rejected too.
    ''' </summary>
    Dim m_Code As String = "''"
    Public Property Code() As String
        Get
            Return m_Code
        End Get
        Set(ByVal Value As String)
            m_Code = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Dim m_Descr As String = "''"
    Public Property Descr() As String
        Get
            Return m_Descr
        End Get
        Set(ByVal Value As String)
            m_Descr = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Dim m_CodeOLD As String = "''"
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
            If m_Code = "''" Then Return "Please have a valid code to insert"
            ' Deleting the CodeOLD row first lets one call rename or replace an entry: with
            ' CodeOLD A and Code B, row A is removed and B is added. If CodeOLD was never set, the
            ' delete matches the empty code.
            Dim sDelete As String = " Delete From PledgeCampaignType Where PledgeCampaignType = " & m_CodeOLD.ToString
            Dim sInsert As String = " Insert Into PledgeCampaignType(PledgeCampaignType, Descr)" & _
            "Values(" & m_Code & ", " & m_Descr & ")"

            ' Both statements are joined into one command text and sent as a single batch by one
            ' ExecuteNonQuery.
            SqlCommand1.CommandText = sDelete & sInsert

            ' An already open connection is closed first, because calling Open on an open
            ' SqlConnection throws.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If

            SqlConnection1.Open()

            SqlCommand1.ExecuteNonQuery()

            Return "Pledge Campaign Type Saved"


        Catch e As Exception
            Return e.Message
        Finally
            ' Closes unconditionally; Close on a connection that is already closed does not throw.
            SqlConnection1.Close()
        End Try
    End Function

    Public Function DeleteCode() As String
        Try
            If m_Code = "''" Then Return "Please have a valid code to delete"
            Dim sDelete As String = " Delete From PledgeCampaignType Where PledgeCampaignType = " & m_Code

            SqlCommand1.CommandText = sDelete

            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()

            SqlCommand1.ExecuteNonQuery()

            Return "Pledge Campaign Type Deleted"


        Catch e As Exception
            Return e.Message
        Finally
            SqlConnection1.Close()
        End Try
    End Function
End Class
