''' <summary>
''' summary for sales opportunity probability maint
''' </summary>
Public Class IG_SalesOpportunityProbability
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

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim appSettingsReader1 As New System.Configuration.AppSettingsReader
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
    Private m_Code As String = "''"
    Private m_Descr As String = "''"
    Private m_CodeOLD As String = "''"
    ''' <summary>
    ''' kind of the primary key
    ''' </summary>
    ''' <returns>code</returns>
    Public Property Code() As String
        Get
            Return m_Code
        End Get
        Set(ByVal Value As String)
            m_Code = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    ''' <summary>
    ''' description
    ''' </summary>
    ''' <returns>descr</returns>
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
    ''' <summary>
    ''' summary for inserting  Maint
    ''' </summary>
    ''' <returns>message of the outcome</returns>
    Public Function InsertCode() As String

        Try
            If (m_Code = "''") Then Return "Please have a valid code to insert"

            Dim strSqlSeniority1 As String = " Delete From SalesOpportunityProbability Where Probability = " + m_CodeOLD.ToString

            Dim strSqlSeniority2 As String = " Insert Into SalesOpportunityProbability(Probability, Descr)" &
                                             "Values(" + m_Code + ", " + m_Descr + ")"

            SqlCommand1.CommandText = strSqlSeniority1 & strSqlSeniority2
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "Sales Opportunity Probability Saved"
        Catch ex As Exception
            Return ex.Message
        Finally
            SqlConnection1.Close()
        End Try

    End Function
    ''' <summary>
    ''' summary for deletion - kind of low level function ... 
    ''' </summary>
    ''' <returns>success of operation or not</returns>
    ''' <remarks>
    ''' no controls done
    ''' </remarks>
    Public Function DeleteCode() As String

        Try
            If (m_Code = "''") Then : Return "Please have a valid code to delete" : End If
            Dim strSqlSeniority1 As String = " Delete From SalesOpportunityProbability Where Probability = " + m_Code
            SqlCommand1.CommandText = strSqlSeniority1
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "Sales Opportunity Probability Deleted"
        Catch ex As Exception
            Return ex.Message
        Finally
            SqlConnection1.Close()
        End Try

    End Function

End Class
