' Saves and deletes access levels for a user role against a named security element in the
' RoleSecurity table. A designer-built SqlCommand is bound to a SqlConnection whose connection
' string comes from WC_ApplicationManager.ApplicationInstance. Set UserRoleID, AccessType and
' SecurityElement before InsertRoleSecurityElement, or set RoleSecurityID before DeleteCode. Both
' methods reuse the shared command, open the connection fresh, close it in Finally, and return a
' status message or the exception text.
Imports System.Data.SqlClient
Imports BelreNo

Public Class IG_RoleSecurity
    Inherits System.ComponentModel.Component

#Region "Class Level Variables"
    Private mint_RoleSecurityID As Integer = 0
    Private mint_UserRoleID As Integer = 0
    Private mint_AccessType As AccessTypeEnum = AccessTypeEnum.NoAccess
    ''' <summary>
    ''' Holds the element as a ready-to-concatenate quoted SQL literal, the default included,
    ''' matching the form the setter stores.
    ''' </summary>
    Private mstr_SecurityElement As String = "''"
#End Region

#Region "Class Level Enumerations"
    ''' <summary>
    ''' Saved as integers through the cast in the insert: NoAccess 0, ReadOnlyAccess 1, FullAccess
    ''' 2.
    ''' </summary>
    Public Enum AccessTypeEnum
        NoAccess = 0
        ReadOnlyAccess
        FullAccess
    End Enum
#End Region

#Region " Component Designer generated code "

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        ' MyClass.New runs the parameterless constructor first, so the connection and command
        ' exist before the component joins the container.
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

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' InitializeComponent also switches the current thread's culture to en-US while wiring this
    ''' connection to the command.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim appreader As Configuration.AppSettingsReader = New Configuration.AppSettingsReader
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

#Region "Public Methods"

#Region "Accessors"
    Public Property SecurityElement() As String
        Get
            ' Returns the quoted form, not the value that was set. Assigning the result back would
            ' wrap and escape it a second time.
            Return mstr_SecurityElement
        End Get
        Set(ByVal Value As String)
            ' Doubles each single quote and wraps the result in quotes. For example, Rep's becomes
            ' 'Rep''s'.
            mstr_SecurityElement = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property RoleSecurityID() As Integer
        Get
            Return mint_RoleSecurityID
        End Get
        Set(ByVal Value As Integer)
            mint_RoleSecurityID = Value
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

    Public Property AccessType() As AccessTypeEnum
        Get
            Return mint_AccessType
        End Get
        Set(ByVal Value As AccessTypeEnum)
            mint_AccessType = Value
        End Set
    End Property
#End Region

#Region "Object Functions"
    Public Function InsertRoleSecurityElement() As String
        Try
            ' The delete and the insert run as one batch, so an earlier row for the same role and
            ' element is replaced rather than duplicated. FullAccess is written as 2.
            Dim str_Delete As String = " Delete From RoleSecurity Where UserRoleID = " & mint_UserRoleID.ToString() & " AND SecurityElement = " & mstr_SecurityElement
            Dim str_Insert As String = " Insert Into RoleSecurity(UserRoleID, AccessType, SecurityElement)Values(" & mint_UserRoleID.ToString() & ", " & CType(mint_AccessType, Integer).ToString & ", " & mstr_SecurityElement & ")"
            SqlCommand1.CommandText = str_Delete & str_Insert
            ' Closing first keeps Open from throwing when a previous call left the connection
            ' open.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()

            Return "Role Security Saved"

        Catch ex As Exception
            Return ex.Message
        Finally
            ' Runs on success and on error, so the connection is always closed when the method
            ' returns.
            SqlConnection1.Close()
        End Try
    End Function

    Public Function DeleteCode() As String
        Try
            Dim str_Delete As String = " Delete From RoleSecurity Where RoleSecurityID = " & mint_RoleSecurityID.ToString()

            SqlCommand1.CommandText = str_Delete
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()

            ' The same text is returned even when no row had that RoleSecurityID.
            Return "Role Security Deleted"

        Catch ex As Exception
            Return ex.Message
        Finally
            SqlConnection1.Close()
        End Try
    End Function

#End Region

#End Region

End Class
