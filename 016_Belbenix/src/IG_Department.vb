' Holds one department's fields and writes them to the Department table with insert, update and
' delete statements built as text. Each statement runs through a fresh IG_Data that is disposed
' afterwards. GetDepartments reads code and ID pairs, sorted by code, into a DataTable that can
' start with a blank row. The string setters store quoted SQL literals with embedded quotes
' doubled, so update and delete depend on DepartmentID having been set beforehand. Constructing
' the class switches the current thread's culture to en-US.
Imports System.Threading

Public Class IG_Department
    'member variables
    Private mint_DepartmentID As Integer = 0
    ''' <summary>
    ''' Two single quotes form an already-quoted SQL literal, so unset fields can still be spliced
    ''' into statements.
    ''' </summary>
    Private mstr_DepartmentCode As String = "''"
    Private mstr_DepartmentDescr As String = "''"
    Private mstr_DateCreated As String = "''"
    Private mstr_DateChanged As String = "''"

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Sub New()
        'Dim to force money style to be in english
        Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub
    '''''''''''''''''''''''''PROPERTIES'''''''''''''''''''''''''''''''''

    Public Property DepartmentID() As Integer
        Get
            Return (Me.mint_DepartmentID)
        End Get
        Set(ByVal Value As Integer)
            Me.mint_DepartmentID = Value
        End Set
    End Property

    Public Property DepartmentCode() As String
        Get
            Return (Me.mstr_DepartmentCode)
        End Get
        Set(ByVal Value As String)
            ' Setting R'D stores 'R''D', ready to be placed in SQL; the getter returns this quoted
            ' form.
            Me.mstr_DepartmentCode = Chr(39) + Replace(Value, "'", "''") + Chr(39)
        End Set
    End Property
    Public Property DepartmentDescr() As String
        Get
            Return (Me.mstr_DepartmentDescr)
        End Get
        Set(ByVal Value As String)
            Me.mstr_DepartmentDescr = Chr(39) + Replace(Value, "'", "''") + Chr(39)
        End Set
    End Property

    Public Property DateCreated() As String
        Get
            Return (Me.mstr_DateCreated)
        End Get
        Set(ByVal Value As String)
            Me.mstr_DateCreated = Chr(39) + Replace(Value, "'", "''") + Chr(39)
        End Set
    End Property

    Public Property DateChanged() As String
        Get
            Return (Me.mstr_DateChanged)
        End Get
        Set(ByVal Value As String)
            Me.mstr_DateChanged = Chr(39) + Replace(Value, "'", "''") + Chr(39)
        End Set
    End Property
    '''''''''''''''''''''''''PUBLIC FUNCTIONS''''''''''''''''''''''''''''''''''''
    Public Sub InsertDepartment()
        Dim obj_Data As IG_Data
        Dim str_SQL As String

        Try

            ' DepartmentID is not part of the insert column list.
            str_SQL = "Insert Into Department(DepartmentCode, DepartmentDescr, DateCreated, DateChanged)" +
            "VALUES(" + Me.mstr_DepartmentCode + ", " + Me.mstr_DepartmentDescr + ", " + Me.mstr_DateCreated + ", " + Me.mstr_DateChanged + ")"

            obj_Data = New IG_Data("")
            obj_Data.ExecuteInsertCommand(str_SQL, Nothing, Nothing)
            obj_Data.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Public Sub UpdateDepartment()
        Dim obj_Data As IG_Data
        Dim str_SQL As String

        Try

            ' Every column is rewritten, DateCreated included. Any string property left unset
            ' writes its default literal over the stored value.
            str_SQL = "Update Department Set DepartmentCode = " + Me.mstr_DepartmentCode + " , " +
            "DepartmentDescr = " + Me.mstr_DepartmentDescr + " , " +
            "DateCreated = " + Me.mstr_DateCreated + " , " +
            "DateChanged = " + Me.mstr_DateChanged +
            " Where DepartmentID = " + Me.mint_DepartmentID.ToString()

            obj_Data = New IG_Data("")
            obj_Data.ExecuteUpdateCommand(str_SQL, Nothing, Nothing)
            obj_Data.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Public Sub DeleteDepartment()
        Dim obj_Data As IG_Data
        Dim str_SQL As String

        Try
            ' DepartmentID is used exactly as set, so the default 0 goes into the WHERE clause
            ' unchanged.
            str_SQL = "Delete From Department Where DepartmentID = " + Me.mint_DepartmentID.ToString()

            obj_Data = New IG_Data("")
            obj_Data.ExecuteUpdateCommand(str_SQL, Nothing, Nothing)
            obj_Data.Dispose()

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Public Function GetDepartments(ByVal IncludeBlankRow As Boolean) As DataTable
        Dim obj_DataTable As New DataTable
        Dim obj_DataColumn As DataColumn
        Dim obj_DataRow As DataRow
        Dim obj_dataAdapter As SqlClient.SqlDataAdapter
        Dim obj_Data As IG_Data

        Try
            ' The columns are defined before filling so the optional blank row can be added first.
            ' That keeps it ahead of the rows sorted by code.
            obj_DataColumn = New DataColumn("DepartmentCode", GetType(System.String))
            obj_DataTable.Columns.Add(obj_DataColumn)

            obj_DataColumn = New DataColumn("DepartmentID", GetType(System.Int32))
            obj_DataTable.Columns.Add(obj_DataColumn)

            If IncludeBlankRow Then
                obj_DataRow = obj_DataTable.NewRow()
                obj_DataRow(0) = ""
                ' The string "0" is converted to the column's Int32 type when assigned, giving the
                ' blank row an ID of 0.
                obj_DataRow(1) = "0"
                obj_DataTable.Rows.Add(obj_DataRow)
            End If

            obj_Data = New IG_Data("")
            obj_dataAdapter = obj_Data.GetDataAdapter("Select DepartmentCode, " +
                                                      "DepartmentID " +
                                                      "from Department " +
                                                      "Order By DepartmentCode ASC", Nothing, Nothing, CommandType.Text, Nothing)

            ' Fill maps the result columns onto the existing columns by name and appends the rows
            ' after any blank row.
            obj_dataAdapter.Fill(obj_DataTable)
            obj_Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

        Return obj_DataTable
    End Function

End Class
