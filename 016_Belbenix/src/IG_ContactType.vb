' Maintains rows of the ContactType lookup table, each a type code with a description. Code, Descr
' and CodeOLD are stored as quoted SQL literals with embedded quotes doubled, with "''" meaning
' unset. InsertCode saves by deleting the row under CodeOLD and inserting Code and Descr in one
' batch. DeleteCode removes the row under Code. Both return their outcome as a message rather than
' throwing.
Imports System.ComponentModel
Imports System.Globalization
Imports System.Web
Imports System.Web.HttpContext
Imports System.Web.UI
Imports System.Threading
Imports System.Configuration


Public Class IG_ContactType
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
    Private m_Code As String = "''"
    Private m_Descr As String = "''"
    ''' <summary>
    ''' CodeOLD names the row that InsertCode removes before inserting. Set it to the existing code
    ''' when editing; if it is left unset, the delete targets ContactType ''.
    ''' </summary>
    Private m_CodeOLD As String = "''"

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

    Public Property Code() As String
        Get
            Return Me.m_Code
        End Get
        Set(ByVal Value As String)
            Me.m_Code = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Descr() As String
        Get
            Return Me.m_Descr
        End Get
        Set(ByVal Value As String)
            Me.m_Descr = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property CodeOLD() As String
        Get
            Return Me.m_CodeOLD
        End Get
        Set(ByVal Value As String)
            Me.m_CodeOLD = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Function InsertCode() As String
        Try
            ' Only Code is required; Descr may stay '' and is then inserted as an empty string.
            If Me.m_Code = "''" Then
                InsertCode = "Please have a valid code to insert"
                Exit Function
            End If
            Dim Delete As String = " Delete From ContactType Where ContactType = " + Me.m_CodeOLD.ToString
            Dim strString As String = " Insert Into ContactType(ContactType, Descr)" & "Values(" & Me.m_Code & ", " & Me.m_Descr & ")"
            ' The delete and the insert travel in one command, which makes renaming work. With
            ' CodeOLD Call and Code Phone, the Call row is removed and a Phone row is added.
            ' Saving with CodeOLD equal to Code replaces that row's description.
            SqlCommand1.CommandText = Delete + strString
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
            Me.SqlConnection1.Open()
            Me.SqlCommand1.ExecuteNonQuery()
            InsertCode = "Contact Type Saved"
        Catch ex As Exception
            InsertCode = ex.Message
        Finally
            ' This Close also runs after the early Exit Function, when the connection was never
            ' opened; closing a closed SqlConnection has no effect.
            Me.SqlConnection1.Close()
        End Try
    End Function

    Function DeleteCode() As String
        Try
            If Me.m_Code = "''" Then
                DeleteCode = "Please have a valid code to delete"
                Exit Function
            End If
            ' Removes every row whose ContactType equals Code.
            Dim Delete As String = " Delete From ContactType Where ContactType = " + Me.m_Code
            SqlCommand1.CommandText = Delete
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
            Me.SqlConnection1.Open()
            Me.SqlCommand1.ExecuteNonQuery()
            DeleteCode = "Contact Type Deleted"
        Catch ex As Exception
            DeleteCode = ex.Message
        Finally
            Me.SqlConnection1.Close()
        End Try
    End Function

End Class
