' Holds one task type's fields as ready-to-use SQL literals and writes or removes the matching row
' in the TaskType table. Each string setter wraps its value in single quotes and doubles any
' embedded quote, so the getters return quoted text rather than the raw value. InsertCode sends a
' delete keyed by CodeOLD followed by an insert of the current values as one batch, while
' DeleteCode removes the row keyed by Code. Both open the designer-built connection afresh, report
' the outcome as a returned string instead of throwing, and close the connection in Finally.
Option Strict On
Imports BelreNo
Public Class IG_TaskType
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim appReader As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader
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
    ''' The literal '' marks an unset code, and InsertCode and DeleteCode both refuse to run while
    ''' it holds.
    ''' </summary>
    Private m_Code As String = "''"
    Property Code() As String
        Get
            Return m_Code
        End Get
        Set(ByVal Value As String)
            ' Setting O'Neil stores 'O''Neil', quotes included, and that is also what the getter
            ' returns.
            m_Code = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property

    Private m_Descr As String = "''"
    Property Descr() As String
        Get
            Return m_Descr
        End Get
        Set(ByVal Value As String)
            m_Descr = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property

    ''' <summary>
    ''' Key of the row to replace on insert; left at '' the delete targets rows with an empty
    ''' TaskType, and the insert adds a new row.
    ''' </summary>
    Private m_CodeOLD As String = "''"
    Property CodeOLD() As String
        Get
            Return m_CodeOLD
        End Get
        Set(ByVal Value As String)
            m_CodeOLD = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property

    Private m_FontColor As String = "'Default'"
    Property FontColor() As String
        Get
            Return m_FontColor
        End Get
        Set(ByVal Value As String)
            m_FontColor = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property

    Private m_BackColor As String = "'Default'"
    Property BackColor() As String
        Get
            Return m_BackColor
        End Get
        Set(ByVal Value As String)
            m_BackColor = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property

    ''' <summary>
    ''' Both timestamps are captured as quoted text when the object is created, have no setter, and
    ''' are written unchanged by every InsertCode call.
    ''' </summary>
    Private m_DateCreated As String = "'" + Date.Now.ToString + "'"
    Private m_DateChanged As String = "'" + Date.Now.ToString + "'"

    ''' <summary>
    ''' The integer fields are written into the SQL unquoted, through ToString.
    ''' </summary>
    Private mint_CostCenterID As Integer = 0
    Public Property CostCenterID() As Integer
        Get
            Return mint_CostCenterID
        End Get
        Set(ByVal Value As Integer)
            mint_CostCenterID = Value
        End Set
    End Property
    Private mint_Inactive As Integer = 0
    Public Property Inactive() As Integer
        Get
            Return mint_Inactive
        End Get
        Set(ByVal Value As Integer)
            mint_Inactive = Value
        End Set
    End Property

    Public Function InsertCode() As String
        Try

            If m_Code = "''" Then Return "Please have a valid code to insert"

            ' To rename a type, set CodeOLD to the old value and Code to the new one; the old row
            ' is removed and the new one inserted.
            Dim DeleteString As String = " Delete From TaskType Where TaskType = " + m_CodeOLD.ToString
            Dim InsertString As String = " Insert Into TaskType" + _
                                         "(TaskType, Descr, DateCreated, DateChanged, FontColor, BackColor, CostCenterID, Inactive)" + _
                                         "Values(" + m_Code + ", " + m_Descr + ", " + m_DateCreated + ", " + m_DateChanged + ", " + m_FontColor + ", " + m_BackColor + ", " + mint_CostCenterID.ToString + ", " + mint_Inactive.ToString + ")"

            ' Both statements go out in a single command text and a single round trip, with no
            ' explicit transaction around them.
            SqlCommand1.CommandText = DeleteString + InsertString
            ' Closing a connection left open keeps Open from throwing on an already-open
            ' connection.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "Task Type Saved"

        Catch ex As Exception
            ' Failures come back as the exception's message, so callers tell success apart only by
            ' comparing with the success text.
            Return ex.Message
        Finally
            SqlConnection1.Close()
        End Try


    End Function
    Public Function DeleteCode() As String
        Try

            If m_Code = "''" Then Return "Please have a valid code to delete"

            ' Unlike InsertCode, the delete is keyed by Code, not CodeOLD.
            Dim DeleteString As String = " Delete From TaskType Where TaskType = " + m_Code

            SqlCommand1.CommandText = DeleteString
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "Task Type Deleted"

        Catch ex As Exception
            Return ex.Message
        Finally
            SqlConnection1.Close()
        End Try


    End Function
End Class
