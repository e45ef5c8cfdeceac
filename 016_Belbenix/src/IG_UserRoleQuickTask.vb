Imports System.Data.SqlClient
Imports BelreNo
Imports Belbenix.DataStructures

Public Class IG_UserRoleQuickTask
    Inherits System.ComponentModel.Component

    'Component overrides dispose to clean up the component list.


    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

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
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim c As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader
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

#Region "DATA STRUCTURE"

    'NOTE: if you add a field, you must also add it in the ds.xsd file as well as in any Views and Reports that refer to it

    Private mstr_Role As String = "''"
    Private mstr_QuickTask As String = "''"
    Private mint_UserRoleID As Integer = 0

    Public Property UserRole() As String
        Get
            Return mstr_Role
        End Get
        Set(ByVal Value As String)
            mstr_Role = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property QuickTask() As String
        Get
            Return mstr_QuickTask
        End Get
        Set(ByVal Value As String)
            mstr_QuickTask = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property


    Public Property UserRoleID() As Integer
        Get
            Return mint_UserRoleID
        End Get
        Set(ByVal Value As Integer)
            mint_UserRoleID = Value
        End Set
    End Property


#End Region

#Region "DATA MANIPULATION"
    '------------------------------------
    'InsertQuickTaskRelatedToRole
    'DeleteQuickTaskRelatedToRole
    '------------------------------------

    Public Function InsertQuickTaskRelatedToRole() As String
        Try
            'Make sure we have data to insert
            If mstr_Role = "''" Then
                Return "Please have a valid role"
            End If
            'Delete old record
            Dim mstr_SQLD As String = " Delete From UserRoleQuickTasks Where Role = " & mstr_Role & " AND QuickTask = " & mstr_QuickTask
            'Insert new Record
            Dim mstr_SQLI As String = " Insert Into UserRoleQuickTasks(Role, QuickTask, UserRoleID)" & _
                                        "Values(" & mstr_Role & ", " & _
                                                    mstr_QuickTask & ", " & _
                                                    mint_UserRoleID.ToString & ")"
            'Run our command
            SqlCommand1.CommandText = mstr_SQLD & mstr_SQLI
            'Make sure we are closed
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            'Open connection
            SqlConnection1.Open()
            'Execute SQL
            SqlCommand1.ExecuteNonQuery()
            Return "Items Saved"
        Catch ex As Exception
            Return ex.GetBaseException.ToString
        Finally
            SqlConnection1.Close()
        End Try
    End Function

    Public Function DeleteQuickTaskRelatedToRole() As String
        Try
            'Make sure we have data to delete
            If mstr_Role = "''" Then
                Return "Please have a valid role"
            End If
            'Delete old record
            Dim mstr_SQLD As String = " Delete From UserRoleQuickTasks Where Role = " & mstr_Role & " AND QuickTask = " & mstr_QuickTask
            'Run our command
            SqlCommand1.CommandText = mstr_SQLD
            'Make sure we are closed
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            'Open connection
            SqlConnection1.Open()
            'Execute SQL
            SqlCommand1.ExecuteNonQuery()
            Return "Items Deleted"
        Catch ex As Exception
            Return ex.Message
        Finally
            SqlConnection1.Close()
        End Try
    End Function

#End Region

End Class
