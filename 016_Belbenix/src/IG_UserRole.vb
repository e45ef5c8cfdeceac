Imports System.Data.SqlClient
Imports BelreNo

Public Class IG_UserRole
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

    Private m_Code As String = "''"
    Private m_Descr As String = "''"
    Private m_CodeOLD As String = "''"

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

#Region "DATA MANIPULATION"
    '------------------------------------
    '  InsertCode
    '  UpdateCode
    '  DeleteCode
    '------------------------------------

    Public Function InsertCode() As String
        Try
            'Make sure we have data to insert
            If m_Code = "''" Then
                Return "Please have a valid code to insert"
            End If
            'Delete old record
            Dim mstr_SQLD As String = " Delete From UserRoles Where Role = " & m_CodeOLD.ToString
            'Insert new Record
            Dim mstr_SQLI As String = " Insert Into UserRoles(Role, Descr)" & _
                                        "Values(" & m_Code & ", " & _
                                                  m_Descr & ")"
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
            Dim strID As String = ""
            SqlCommand1.CommandText = "Select @@Identity"
            strID = SqlCommand1.ExecuteScalar.ToString
            Return "User Role Saved - ID " & strID
        Catch ex As Exception
            Return ex.Message
        Finally
            SqlConnection1.Close()
        End Try
    End Function


    Public Function UpdateCode(ByVal RoleID As Integer, ByVal Role As String, ByVal Descr As String) As String
        Try
            'Update
            Dim mstr_SQLU As String = " Update UserRoles Set Role = '" & Replace(Role, "'", "''") & "', Descr = '" & Replace(Descr, "'", "''") & "' Where RoleID = " & RoleID.ToString
            'Run our command
            SqlCommand1.CommandText = mstr_SQLU
            'Make sure we are closed
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlConnection1.Open()
            'Execute SQL
            SqlCommand1.ExecuteNonQuery()
            Return "User Role Saved - ID " & RoleID.ToString
        Catch ex As Exception
            Return ex.Message
        Finally
            SqlConnection1.Close()
        End Try
    End Function


    Public Function DeleteCode() As String
        Try
            'Make sure we have data to delete
            If m_Code = "''" Then
                Return "Please have a valid code to delete"
            End If
            'Delete old record
            Dim mstr_SQLD As String = " Delete From UserRoles Where Role = " & m_Code
            Dim mstr_SQLQD As String = " Delete From UserRoleQuickTasks Where Role = " & m_Code
            Dim mstr_SQLRSD As String = " Delete From RoleSecurity Where RoleID = (select Top 1 RoleID From UserRoles Where userRoles.Role = " & m_Code & ")"
            'Run our command
            SqlCommand1.CommandText = mstr_SQLD & mstr_SQLQD
            'Make sure we are closed
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            'Open connection
            SqlConnection1.Open()
            'Execute SQL
            SqlCommand1.ExecuteNonQuery()
            Return "User Role Deleted"
        Catch ex As Exception
            Return ex.Message
        Finally
            SqlConnection1.Close()
        End Try
    End Function

#End Region

    Public Function GetUserRoles(Optional ByVal IncludeBlankRow As Boolean = False) As DataTable
        Dim dtblUserRole As New DataTable("UserRole")
        Try
            Dim dcRoleID As DataColumn = New DataColumn("RoleID", GetType(System.Int32))
            Dim dcRole As DataColumn = New DataColumn("Role", GetType(System.String))
            dtblUserRole.Columns.Add(dcRoleID)
            dtblUserRole.Columns.Add(dcRole)

            Dim drInsert As DataRow = dtblUserRole.NewRow
            If IncludeBlankRow = True Then
                drInsert(0) = 0
                drInsert(1) = "None"
                dtblUserRole.Rows.Add(drInsert)
            End If

            Dim objData As New IG_Data("")
            Dim da As System.Data.SqlClient.SqlDataAdapter = objData.GetDataAdapter("Select RoleID, Role From UserRoles Order By Role ASC", Nothing, Nothing, CommandType.Text, Nothing)
            da.Fill(dtblUserRole)
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return dtblUserRole
    End Function

End Class
