' Holds one SubDepartment record and builds SQL text for it that IG_Data runs, plus two lookups
' that return sub-department lists sorted by name. The string properties store quoted SQL
' literals, and the write methods splice those fields and the integer IDs into their statements.
' Each method creates and disposes its own IG_Data and rethrows any error.
Option Explicit On 
Option Strict On
Imports System
Imports System.Data
Imports System.Globalization

Public Class IG_SubDepartment

#Region "Class variables"

    ''' <summary>
    ''' The insert does not write this field, so the database supplies the value, and the new value
    ''' is not read back. After InsertSubDepartment this field still holds its earlier value. Update
    ''' and delete match rows on it.
    ''' </summary>
    Private mint_SubDepartmentID As Integer = 0
    ' Primary Key (Auto-Increment)
    Private mint_DepartmentID As Integer = 0
    ' Populate from Table
    Private mstr_SubDepartment As String = "''"
    ' Populate from Table
    Private mstr_Descr As String = "''"
    ' Populate from Table

#End Region

#Region "Properties"

    Public Property SubDepartmentID() As Integer
        Get
            SubDepartmentID = mint_SubDepartmentID
        End Get
        Set(ByVal Value As Integer)
            mint_SubDepartmentID = Value
        End Set
    End Property

    Public Property DepartmentID() As Integer
        Get
            DepartmentID = mint_DepartmentID
        End Get
        Set(ByVal Value As Integer)
            mint_DepartmentID = Value
        End Set
    End Property

    Public Property SubDepartment() As String
        Get
            SubDepartment = mstr_SubDepartment
        End Get
        Set(ByVal Value As String)
            mstr_SubDepartment = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Descr() As String
        Get
            Descr = mstr_Descr
        End Get
        Set(ByVal Value As String)
            mstr_Descr = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Sets the current thread's culture to en-US for all later code on that thread.
    ''' </summary>
    Public Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

#Region "Insert, Update, Delete, Save Methods"

    Public Sub InsertSubDepartment()
        Try
            Dim DB As New IG_Data("")
            Dim strSQL As String
            strSQL = "Insert Into SubDepartment(DepartmentID, SubDepartment, Descr)" & _
            "VALUES(" & mint_DepartmentID.ToString & ", " & _
            mstr_SubDepartment & ", " & _
            mstr_Descr & ")"

            DB.ExecuteInsertCommand(strSQL, Nothing, Nothing)
            DB.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub UpdateSubDepartment()
        Try
            Dim DB As New IG_Data("")
            Dim strSQL As String
            strSQL = "Update SubDepartment Set " & _
            "DepartmentID = " & mint_DepartmentID.ToString & " , " & _
            "SubDepartment = " & mstr_SubDepartment & " , " & _
            "Descr = " & mstr_Descr & _
            " Where SubDepartmentID = " & mint_SubDepartmentID.ToString

            DB.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            DB.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub DeleteSubDepartment()
        Try
            Dim DB As New IG_Data("")
            Dim strSQL As String
            strSQL = "Delete From SubDepartment Where SubDepartmentID = " & mint_SubDepartmentID.ToString

            ' Removes the row matched by the current SubDepartmentID; left at its default, the
            ' filter is ID 0.
            DB.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            DB.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The two columns are created before filling so that Fill appends rows into them by matching
    ''' column names. The optional placeholder row goes in first, so it stays ahead of the
    ''' name-sorted results.
    ''' </summary>
    Public Function GetSubDepartments(ByVal IncludeBlankRow As Boolean) As DataTable
        Dim dt As New DataTable
        Try
            Dim col1 As New DataColumn("SubDepartment", GetType(System.String))
            Dim col2 As New DataColumn("SubDepartmentID", GetType(System.Int32))
            dt.Columns.Add(col1)
            dt.Columns.Add(col2)

            If IncludeBlankRow = True Then
                Dim row As DataRow = dt.NewRow
                row.Item(0) = ""
                ' The Int32 column converts the string "0" to 0, giving the placeholder an empty
                ' name and ID 0.
                row.Item(1) = "0"
                dt.Rows.Add(row)
            End If

            Dim strSQL As String
            strSQL = "Select SubDepartment, SubDepartmentID from SubDepartment Order By SubDepartment ASC"

            Dim db As New IG_Data("")
            db.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(dt)
            db.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' Uses the same layout and placeholder rule as GetSubDepartments, but only rows whose
    ''' DepartmentID equals intDepartmentID are appended. With no match, the table holds just the
    ''' placeholder, or no rows when bolIncludeBlankRow is False.
    ''' </summary>
    Public Function GetSubDepartmentsByDepartmentID(ByVal intDepartmentID As Integer, ByVal bolIncludeBlankRow As Boolean) As DataTable
        Dim dt As New DataTable
        Try
            Dim col1 As New DataColumn("SubDepartment", GetType(System.String))
            Dim col2 As New DataColumn("SubDepartmentID", GetType(System.Int32))
            dt.Columns.Add(col1)
            dt.Columns.Add(col2)

            If bolIncludeBlankRow = True Then
                Dim row As DataRow = dt.NewRow
                row.Item(0) = ""
                row.Item(1) = "0"
                dt.Rows.Add(row)
            End If

            Dim strSQL As String
            strSQL = "Select SubDepartment, SubDepartmentID from SubDepartment Where DepartmentID = " & intDepartmentID.ToString & " Order By SubDepartment ASC"

            Dim db As New IG_Data("")
            db.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(dt)
            db.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return dt
    End Function

#End Region

End Class
