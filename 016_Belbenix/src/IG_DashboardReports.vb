' Stores per-user dashboard tab entries in the DashboardReports table: tab name, tab position,
' report path and three integer flags. InsertDashboardReports and UpdateDashboardReports write the
' instance's fields as one row, then call UpdateTabPosition so that any other row of the same user
' holding the same position moves past the current maximum. DeleteDashboardReports removes a row
' by ID, and GetMaxTabPositionRecord reports the highest position. All methods share
' SqlConnection1 and SqlCommand1, open the connection themselves without checking its state, close
' it before returning and rethrow errors to the caller.
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlClient
Imports BelreNo
Public Class IG_DashboardReports
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        ' Replaces the fixed connection string set in InitializeComponent with the application's.
        ' It must follow InitializeComponent, which creates SqlConnection1.
        SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString

    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = "Data Source=sqlserver.example;Initial Catalog=cwtdb;User ID=sa"
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False

    End Sub
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection

#End Region
#Region " Properties "

    ''' <summary>
    ''' Row key used by the update, by the delete and by the exclusion in UpdateTabPosition.
    ''' InsertDashboardReports overwrites it with the new row's identity.
    ''' </summary>
    Private mint_ID As Integer = 0
    Private mint_UserNum As Integer = 0
    ''' <summary>
    ''' String fields default to '' and their setters store quoted SQL literals with embedded quotes
    ''' doubled; for example, TabName "Q's" becomes 'Q''s'.
    ''' </summary>
    Private mstr_TabName As String = "''"
    Private mint_TabPosition As Integer = 0
    Private mstr_ReportPath As String = "''"
    ''' <summary>
    ''' The flags are written into the statements as plain, unquoted integers.
    ''' </summary>
    Private mint_IsWebPage As Integer = 0
    Private mint_PassUserNum As Integer = 0
    Private mint_OpenInBrowser As Integer = 0

    Public Property ID() As Integer
        Get
            Return mint_ID
        End Get
        Set(ByVal Value As Integer)
            mint_ID = Value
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

    Public Property TabName() As String
        Get
            Return mstr_TabName
        End Get
        Set(ByVal Value As String)
            mstr_TabName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property TabPosition() As Integer
        Get
            Return mint_TabPosition
        End Get
        Set(ByVal Value As Integer)
            mint_TabPosition = Value
        End Set
    End Property

    Public Property ReportPath() As String
        Get
            Return mstr_ReportPath
        End Get
        Set(ByVal Value As String)
            mstr_ReportPath = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property IsWebPage() As Integer
        Get
            Return mint_IsWebPage
        End Get
        Set(ByVal Value As Integer)
            mint_IsWebPage = Value
        End Set
    End Property

    Public Property PassUserNum() As Integer
        Get
            Return mint_PassUserNum
        End Get
        Set(ByVal Value As Integer)
            mint_PassUserNum = Value
        End Set
    End Property

    Public Property OpenInBrowser() As Integer
        Get
            Return mint_OpenInBrowser
        End Get
        Set(ByVal Value As Integer)
            mint_OpenInBrowser = Value
        End Set
    End Property
#End Region
    '
    Public Sub InsertDashboardReports()
        Try
            Me.SqlCommand1.CommandText = "Insert Into DashboardReports(UserNum, TabName, TabPosition, ReportPath, IsWebPage, PassuserNum, OpenInBrowser)" & _
                  "VALUES(" & mint_UserNum.ToString & ", " & mstr_TabName & ", " & mint_TabPosition.ToString & ", " & mstr_ReportPath & ", " & mint_IsWebPage.ToString & ", " & _
                              mint_PassUserNum.ToString & ", " & mint_OpenInBrowser.ToString & ")"

            ' Open throws if the connection is already open, so every method relies on the
            ' previous one having closed it.
            Me.SqlConnection1.Open()
            Me.SqlCommand1.ExecuteNonQuery()

            Me.SqlCommand1.CommandText = "Select @@Identity"

            ' @@Identity comes back as a decimal and is narrowed to Integer on assignment. Storing
            ' it in mint_ID makes UpdateTabPosition skip the new row.
            mint_ID = Me.SqlCommand1.ExecuteScalar

            ' Closed before UpdateTabPosition, which opens the same connection itself.
            Me.SqlConnection1.Close()
            Me.UpdateTabPosition(mint_UserNum, mint_TabPosition, mint_ID)
        Catch ex As Exception
            Throw ex
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
        End Try

    End Sub
    '
    Public Sub UpdateDashboardReports()
        Try
            ' Overwrites every column of the row whose ID is mint_ID. ID must be set, and all
            ' other fields loaded first, or those fields are written with their defaults.
            Me.SqlCommand1.CommandText = "Update DashboardReports Set UserNum = " & mint_UserNum.ToString & _
                    " , TabName = " & mstr_TabName & _
                    " , TabPosition = " & mint_TabPosition.ToString & _
                    " , ReportPath = " & mstr_ReportPath & _
                    ", IsWebPage = " & mint_IsWebPage.ToString & _
                    ", PassUserNum = " & mint_PassUserNum.ToString & _
                    ", OpenInBrowser = " & mint_OpenInBrowser.ToString & _
                    " Where ID = " & mint_ID.ToString

            Me.SqlConnection1.Open()
            Me.SqlCommand1.ExecuteNonQuery()
            Me.SqlConnection1.Close()
            Me.UpdateTabPosition(mint_UserNum, mint_TabPosition, mint_ID)
        Catch ex As Exception
            Throw ex
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
        End Try
    End Sub
    '
    Public Sub DeleteDashboardReports()
        Try
            Me.SqlCommand1.CommandText = "Delete From DashboardReports Where ID = " & mint_ID.ToString
            Me.SqlConnection1.Open()
            Me.SqlCommand1.ExecuteNonQuery()
            Me.SqlConnection1.Close()
        Catch ex As Exception
            Throw ex
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
        End Try
    End Sub
    '
    Public Sub UpdateTabPosition(ByVal UserNum As Integer, ByVal CurrentTabPosition As Integer, ByVal CurrentID As Integer)
        Try
            ' Example: user 7 has rows at positions 0, 1 and 2, and a row with ID 10 is saved at
            ' position 1. Max + 1 gives 3, so the other row at position 1 moves to 3 and the new
            ' row keeps 1. The row excluded is the one matching this instance's ID property.
            ' ISNULL yields 0 when the user has no rows.
            Me.SqlCommand1.CommandText = "Update DashboardReports Set TabPosition = ISNULL((Select Max(TabPosition) + 1 From DashboardReports Where UserNum = " & UserNum.ToString & ")" & ", 0)" & _
                " Where UserNum = " & UserNum.ToString & " AND TabPosition = " & CurrentTabPosition.ToString & " AND ID <> " & Me.ID.ToString
            Me.SqlConnection1.Open()
            Me.SqlCommand1.ExecuteNonQuery()
            Me.SqlConnection1.Close()
        Catch ex As Exception
            Throw ex
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
        End Try
    End Sub
    '

    Public Function GetMaxTabPositionRecord(ByVal UserNum As Integer) As Integer
        Try
            Dim mint_Max As Integer = 0
            ' ISNULL makes a user with no rows return 0, the same result as a user whose only row
            ' sits at position 0.
            Me.SqlCommand1.CommandText = "Select ISNULL(Max(TabPosition), 0) from DashboardReports Where UserNum = " & UserNum.ToString
            Me.SqlConnection1.Open()
            mint_Max = Me.SqlCommand1.ExecuteScalar
            Me.SqlConnection1.Close()
            Return mint_Max
        Catch ex As Exception
            Throw ex
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
        End Try
    End Function
End Class
