' Represents one row of the Users table as a designer-built component. Its string fields hold
' values already wrapped as quoted SQL literals, and it runs insert, update, delete and
' password-reset statements built from them over one shared connection. Callers set the
' properties, then call a data method that returns a message string instead of throwing. Each data
' method closes the connection if it is open, opens it, runs its command and closes it again. The
' retrieval methods use IG_Data instead and rethrow errors, while successful writes for the
' current user are copied into WC_ApplicationManager.ApplicationInstance.
Imports System.Data.SqlClient
Imports BelreNo
Imports Belbenix.DataStructures
Imports System.ComponentModel


Public Class IG_User
    Inherits System.ComponentModel.Component

    'Component overrides dispose to clean up the component list.


    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        ' Chains to the parameterless constructor so the command and connection exist first, then
        ' registers with the container so that disposing the container also disposes this
        ' component.
        MyClass.New()
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Only a true disposing flag releases the designer container; the base class disposal runs in
    ''' both cases.
    ''' </summary>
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

    ''' <summary>
    ''' SqlCommand1 is bound to SqlConnection1 in InitializeComponent, so every data-manipulation
    ''' method reuses this one command and connection and changes only CommandText.
    ''' </summary>
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection


    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.

    <System.Diagnostics.DebuggerStepThrough()>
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

    Private mint_UserNum As Integer = 0
    ''' <summary>
    ''' The string fields below hold values already wrapped in single quotes with embedded quotes
    ''' doubled, so they are spliced into SQL text as they stand; a field that is never set stays
    ''' Nothing.
    ''' </summary>
    Private mstr_UserName As String
    Private mint_ProfileID As Integer = 0
    Private mstr_FullName As String
    Private mstr_LevelCode As String
    Private mstr_Email As String
    Private mstr_DateCreated As String
    Private mstr_DateChanged As String
    Private mstr_Password As String
    ''' <summary>
    ''' Defaults to an empty quoted literal, so an insert or update that never sets UserRole still
    ''' has a literal in its Role slot.
    ''' </summary>
    Private mstr_UserRole As String = "''"
    Private mint_UserRoleID As Integer = 0
    ''' <summary>
    ''' Kept as an integer flag; GetUsersDataTable treats 0 as active when it filters on Inactive =
    ''' 0.
    ''' </summary>
    Private mint_Inactive As Integer = 0
    ''' <summary>
    ''' Rate.ToString uses the thread culture, which InitializeComponent sets to en-US, so 12.5 is
    ''' written into the SQL as 12.5 rather than 12,5.
    ''' </summary>
    Private mdbl_Rate As Double = 0
    ''' <summary>
    ''' Pre-quoted default date so DateStarted always has a literal to splice, in the same form the
    ''' setter produces.
    ''' </summary>
    Private mstr_DateStarted As String = "'1/1/1900'"
    Private mint_DepartmentID As Integer = 0
    ''' <summary>
    ''' Same pre-quoted default as DateStarted, used when DateInactive is never set.
    ''' </summary>
    Private mstr_DateInactive As String = "'1/1/1900'"
    Private mint_SubDepartmentID As Integer = 0

    Public Property Rate() As Double
        Get
            Return mdbl_Rate
        End Get
        Set(ByVal Value As Double)
            mdbl_Rate = Value
        End Set
    End Property


    Public Property UserNum() As Integer
        Get
            Return mint_UserNum
        End Get
        Set(ByVal Value As Integer)
            mint_UserNum = Value
        End Set
    End Property

    Public Property UserName() As String
        Get
            Return mstr_UserName
        End Get
        Set(ByVal Value As String)
            ' Wraps the name in quotes and doubles any quote inside it, so the getter returns the
            ' SQL literal and not the raw text; for example O'Neil is stored and returned as
            ' 'O''Neil'. Every string setter below follows the same rule, and callers reading a
            ' property back must allow for the added quotes.
            mstr_UserName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Password() As String
        Get
            Return mstr_Password
        End Get
        Set(ByVal Value As String)
            ' The password is kept in the same quoted form, and that form is what gets written to
            ' Pass and copied into the application instance.
            mstr_Password = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal Value As Integer)
            mint_ProfileID = Value
        End Set
    End Property

    Public Property FullName() As String
        Get
            Return mstr_FullName
        End Get
        Set(ByVal Value As String)
            mstr_FullName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Email() As String
        Get
            Return mstr_Email
        End Get
        Set(ByVal Value As String)
            mstr_Email = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property DateCreated() As String
        Get
            Return mstr_DateCreated
        End Get
        Set(ByVal Value As String)
            mstr_DateCreated = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property DateChanged() As String
        Get
            Return mstr_DateChanged
        End Get
        Set(ByVal Value As String)
            mstr_DateChanged = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property LevelCode() As String
        Get
            Return mstr_LevelCode
        End Get
        Set(ByVal Value As String)
            mstr_LevelCode = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property UserRole() As String
        Get
            Return mstr_UserRole
        End Get
        Set(ByVal Value As String)
            mstr_UserRole = "'" & Replace(Value, "'", "''") & "'"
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

    Public Property Inactive() As Integer
        Get
            Return mint_Inactive
        End Get
        Set(ByVal Value As Integer)
            mint_Inactive = Value
        End Set
    End Property

    Public Property DateStarted As String
        Get
            Return mstr_DateStarted
        End Get
        Set(ByVal Value As String)
            mstr_DateStarted = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property DateInactive As String
        Get
            Return mstr_DateInactive
        End Get
        Set(ByVal Value As String)
            mstr_DateInactive = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property DepartmentID As Integer
        Get
            Return mint_DepartmentID
        End Get
        Set(ByVal Value As Integer)
            mint_DepartmentID = Value
        End Set
    End Property

    Public Property SubDepartmentID As Integer
        Get
            Return mint_SubDepartmentID
        End Get
        Set(ByVal Value As Integer)
            mint_SubDepartmentID = Value
        End Set
    End Property
#End Region

#Region "DATA MANIPULATION"
    '----------------
    'InsertUser
    'UpdateUser
    'DeleteUser
    'UpdateUserPassword used with Reset Button on User Form
    '----------------

    Public Function InsertUser() As String

        ' Comparing with two quotes catches a UserName set to an empty string, because the setter
        ' turns "" into ''.
        If mstr_UserName = "''" Then
            Return "Please select a username"
        End If
        If mstr_Password = "''" Then
            Return "Please select a password"
        End If
        ' ProfileID 0 passes this check; only negative values are rejected.
        If mint_ProfileID < 0 Then
            Return "Please enter a valid ProfileID Code"
        End If

        Dim lbln_exists As Boolean = False
        Try
            ' Open on an already open SqlConnection throws, so the shared connection is closed
            ' first in case an earlier call left it open.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            ' Duplicate check: any returned row means the quoted name already exists, and the loop
            ' only drains the reader while setting the flag.
            SqlCommand1.CommandText = "Select UserNum From Users Where Username = " & mstr_UserName
            SqlConnection1.Open()
            Dim objReader As SqlDataReader
            objReader = SqlCommand1.ExecuteReader
            While objReader.Read
                lbln_exists = True
            End While
            objReader.Close()
            ' The message shows the stored literal, so a name bob appears as 'bob'.
            If lbln_exists = True Then
                Return "A user with the username " & mstr_UserName & " already exists.  Please use a different Username. "
            End If
        Catch ex As Exception
            ' A failed lookup ends the call here with the exception text, and the Finally block
            ' still closes the connection; the insert is not attempted.
            Return ex.Message
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

        ' The value order must match the column list. DateCreated is written only here and never
        ' by UpdateUser, and the integers and Rate go in unquoted.
        Dim strSQL As String = "INSERT INTO Users(UserName, FullName, Pass, DateCreated, DateChanged, Email, ProfileID, Role, UserRoleID, Inactive, Rate, DateStarted, DateInactive, DepartmentID, SubDepartmentID) Values(" & mstr_UserName & ", " & mstr_FullName & ", " & mstr_Password & ", " & mstr_DateCreated & ", " & mstr_DateChanged & ", " & mstr_Email & ", " & mint_ProfileID.ToString & ", " & mstr_UserRole & ", " & mint_UserRoleID & ", " & mint_Inactive.ToString & ", " & mdbl_Rate.ToString & ", " & mstr_DateStarted & ", " & mstr_DateInactive & ", " & mint_DepartmentID.ToString & ", " & mint_SubDepartmentID.ToString & ")"
        Try
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlCommand1.CommandText = strSQL
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            'update copy of usernum if new user is the current user
            If WC_ApplicationManager.ApplicationInstance.WC_UserNum = mint_UserNum Then
                ' When this record's UserNum equals the application's current user number, the
                ' in-memory copy of the signed-in user is refreshed from the quoted fields and
                ' persisted with Save, so the values held there carry the surrounding quotes.
                WC_ApplicationManager.ApplicationInstance.WC_Username = mstr_UserName
                WC_ApplicationManager.ApplicationInstance.WC_UserNum = mint_UserNum
                WC_ApplicationManager.ApplicationInstance.WC_LevelCode = mstr_LevelCode
                WC_ApplicationManager.ApplicationInstance.WC_FullName = mstr_FullName
                WC_ApplicationManager.ApplicationInstance.WC_Password = mstr_Password
                WC_ApplicationManager.ApplicationInstance.WC_UserRole = mstr_UserRole
                WC_ApplicationManager.ApplicationInstance.WC_UserRoleID = mint_UserRoleID
                WC_ApplicationManager.ApplicationInstance.Save()
            End If
            ' Success is reported by this fixed text; callers must compare the returned string to
            ' tell it apart from a validation or exception message.
            Return "User Saved"
        Catch ex As Exception
            Return ex.Message.ToString
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Function

    Public Function UpdateUser() As String
        ' UserNum must be at least 1 because it selects the row in the WHERE clause; unlike
        ' InsertUser, no duplicate-name lookup is made.
        If mint_UserNum < 1 Then
            Return "Please have a valid usernum"
        End If
        If mstr_UserName = "''" Then
            Return "Please select a username"
        End If
        If mstr_Password = "''" Then
            Return "Please select a password"
        End If
        If mint_ProfileID < 0 Then
            Return "Please enter a valid ProfileID Code"
        End If

        ' DateCreated is left out so the stored creation date is kept. Calling ToString on the
        ' Role string returns the same text.
        Dim strSQL As String = "Update Users set UserName = " & mstr_UserName & " , FullName = " & mstr_FullName & " , Pass = " & mstr_Password & " , DateChanged = " & mstr_DateChanged & " , Email = " & mstr_Email & " , ProfileID = " & mint_ProfileID.ToString & " , Role = " & mstr_UserRole.ToString & ", UserRoleID = " & mint_UserRoleID.ToString & ", Inactive = " & mint_Inactive.ToString & ", Rate = " & mdbl_Rate.ToString & ", DateStarted = " & mstr_DateStarted & ", DateInactive = " & mstr_DateInactive & ", DepartmentID = " & mint_DepartmentID.ToString & ", SubDepartmentID = " & mint_SubDepartmentID.ToString & " WHERE UserNum = " & mint_UserNum.ToString
        Try
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlCommand1.CommandText = strSQL
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            'update copy of usernum if new user is the current user
            If WC_ApplicationManager.ApplicationInstance.WC_UserNum = mint_UserNum Then
                ' Same current-user refresh as InsertUser, except that Save is not called here.
                WC_ApplicationManager.ApplicationInstance.WC_Username = mstr_UserName
                WC_ApplicationManager.ApplicationInstance.WC_UserNum = mint_UserNum
                WC_ApplicationManager.ApplicationInstance.WC_LevelCode = mstr_LevelCode
                WC_ApplicationManager.ApplicationInstance.WC_FullName = mstr_FullName
                WC_ApplicationManager.ApplicationInstance.WC_Password = mstr_Password
                WC_ApplicationManager.ApplicationInstance.WC_UserRole = mstr_UserRole
                WC_ApplicationManager.ApplicationInstance.WC_UserRoleID = mint_UserRoleID
            End If
            Return "User Saved"
        Catch ex As Exception
            Return ex.Message.ToString
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Function

    Public Function DeleteUser() As String
        ' No checks run before the delete. The row is chosen only by the current UserNum, and
        ' "User Deleted" is returned even if no row matched.
        Dim strSQL As String = "DELETE FROM Users WHERE Usernum = " & mint_UserNum.ToString
        SqlCommand1.CommandText = strSQL
        Try
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            Return "User Deleted"
        Catch ex As Exception
            Return ex.Message
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Function

    Public Function UpdateUserPassword() As String
        Dim mstr_SQL As String = ""
        Try
            ' Writes only the Pass column for the current UserNum, using the quoted Password
            ' field; no empty or range checks are made first.
            mstr_SQL = "Update Users Set Pass = " & mstr_Password & " Where Usernum = " & mint_UserNum.ToString
            SqlCommand1.CommandText = mstr_SQL
            SqlConnection1.Open()
            ' The update runs through ExecuteReader and the returned reader is not read. "Password
            ' Saved" is returned whenever no exception is raised, whether or not a row matched.
            Dim objReader As SqlDataReader = SqlCommand1.ExecuteReader()
            SqlConnection1.Close()
            Return "Password Saved"
        Catch ex As Exception
            Return ex.Message
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Function
#End Region

#Region "DATA RETRIEVAL"
    ''' <summary>
    ''' Returns a Datatable with the UserName and UserNum columns of the users, optionally with a blank row and the inactive users
    ''' </summary>
    Function GetUsersDataTable(Optional ByVal IncludeBlankUser As Boolean = False, Optional ByVal IncludeInactiveusers As Boolean = False) As DataTable
        ' Columns are defined before Fill so the optional blank row can be added first. Fill then
        ' appends the query rows after it, matching them to these columns by name.
        Dim dtblUsers As New DataTable

        Try
            Dim dc1 As DataColumn = New DataColumn("UserName", GetType(System.String))
            Dim dc2 As DataColumn = New DataColumn("UserNum", GetType(System.Int32))

            dtblUsers.Columns.Add(dc1)
            dtblUsers.Columns.Add(dc2)

            Dim strSQL As String = ""
            If IncludeInactiveusers = False Then
                ' Without inactive users, only rows with Inactive = 0 are returned; both queries
                ' sort by name.
                strSQL = "Select UserName, userNum From Users Where Inactive = 0 Order By Username ASC"
            Else
                strSQL = "Select UserName, userNum From Users Order By Username ASC"
            End If
            ' The blank row has an empty name and number 0, so a list bound to this table starts
            ' with a no-selection entry ahead of the sorted users.
            If IncludeBlankUser = True Then
                Dim drInsert As DataRow = dtblUsers.NewRow
                drInsert("UserName") = ""
                drInsert("userNum") = 0
                dtblUsers.Rows.Add(drInsert)
            End If
            ' Retrieval goes through IG_Data rather than the component's own connection, and these
            ' methods rethrow errors instead of returning message text.
            Dim objData As New IG_Data("")
            Dim da As System.Data.SqlClient.SqlDataAdapter = objData.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing)
            da.Fill(dtblUsers)
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return dtblUsers
    End Function

    Public Function GetUserName(ByVal intUserNum As Integer) As String
        Dim strUserName As String = ""
        Try
            Dim objData As New IG_Data("")
            ' The number is inserted as unquoted integer text, and the method returns the ToString
            ' of whatever ExecuteScalarCommand yields.
            strUserName = objData.ExecuteScalarCommand("Select Username From users Where userNum = " & intUserNum.ToString, IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return strUserName
    End Function


    Public Function GetUserEmail(ByVal intUserNum As Integer) As String
        Dim strEmail As String = ""
        Try
            Dim objData As New IG_Data("")
            ' Same pattern as GetUserName, reading the Email column instead.
            strEmail = objData.ExecuteScalarCommand("Select Email From users Where userNum = " & intUserNum.ToString, IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return strEmail
    End Function

#End Region

End Class
