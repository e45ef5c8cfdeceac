' Holds one StandardCategoryDescr record in memory and reads or writes it by building SQL text and
' handing it to IG_Data. The string properties keep their values already formatted as SQL
' literals: the setter wraps the text in single quotes and doubles any embedded quote. The insert
' and update statements splice these fields in directly. Each database method creates its own
' IG_Data, disposes it after the command, and rethrows any error to the caller.
Option Explicit On 
Option Strict On
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Globalization
Imports system.collections
Imports System.Resources

Public Class IG_StandardCategories

#Region "Class variables"

    ''' <summary>
    ''' This key is supplied by the caller. The insert writes it explicitly, and the update, delete
    ''' and save statements match rows on it, so it must be set before any of them runs.
    ''' </summary>
    Private mint_StandardCategoryID As Integer = 0
    ' Populate from Table
    Private mstr_Descr As String = "''"
    ' Populate from Table
    Private mstr_Keywords As String = "''"
    ' Populate from Table

#End Region

#Region "Properties"

    Public Property StandardCategoryID() As Integer
        Get
            StandardCategoryID = mint_StandardCategoryID
        End Get
        Set(ByVal Value As Integer)
            mint_StandardCategoryID = Value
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

    Public Property Keywords() As String
        Get
            Keywords = mstr_Keywords
        End Get
        Set(ByVal Value As String)
            mstr_Keywords = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Sets the current thread's culture to en-US, which affects all later formatting on that
    ''' thread, not only in this class.
    ''' </summary>
    Public Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

#Region "Insert, Update, Delete, Save Methods"

    Public Sub InsertStandardCategoryDescr()
        Try
            Dim DB As New IG_Data("")
            Dim strSQL As String
            strSQL = "Insert Into StandardCategoryDescr(StandardCategoryID, Descr, Keywords)" & _
            "VALUES(" & mint_StandardCategoryID.ToString & ", " & _
            mstr_Descr & ", " & _
            mstr_Keywords & ")"

            DB.ExecuteInsertCommand(strSQL, Nothing, Nothing)
            DB.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub UpdateStandardCategoryDescr()
        Try
            Dim DB As New IG_Data("")
            Dim strSQL As String
            strSQL = "Update StandardCategoryDescr Set " & _
            "StandardCategoryID = " & mint_StandardCategoryID.ToString & " , " & _
            "Descr = " & mstr_Descr & " , " & _
            "Keywords = " & mstr_Keywords & _
            " Where StandardCategoryID = " & mint_StandardCategoryID.ToString

            DB.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            DB.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub DeleteStandardCategoryDescr()
        Try
            Dim DB As New IG_Data("")
            Dim strSQL As String
            strSQL = "Delete From StandardCategoryDescr Where StandardCategoryID = " & _
            mint_StandardCategoryID.ToString

            DB.ExecuteDeleteCommand(strSQL, Nothing, Nothing)
            DB.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub SaveStandardCategoryDescr()
        Try
            Dim db As New IG_Data("")
            Dim strSQL As String


            strSQL = "Select Count(*) From StandardCategoryDescr Where StandardCategoryID = " & StandardCategoryID.ToString
            Dim intResult As Integer
            intResult = CInt(db.ExecuteScalarCommand(strSQL, IG_Data.ExpectedType.NumberType, Nothing, Nothing))
            db.Dispose()

            ' A count of 0 leads to InsertStandardCategoryDescr and any other count leads to
            ' UpdateStandardCategoryDescr. Each of those creates its own IG_Data, and this
            ' instance is already disposed before either one runs.
            If intResult = 0 Then
                InsertStandardCategoryDescr()
            Else
                UpdateStandardCategoryDescr()
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The StandardCategoryID parameter hides the property of the same name, so the query uses the
    ''' argument, not the object's field. The object's own fields are not loaded from the result.
    ''' </summary>
    Public Function GetStandardCategoryDescr(ByVal StandardCategoryID As Integer) As DataRow
        Try
            Dim db As New IG_Data("")
            Dim strSQL As String

            strSQL = "Select StandardCategoryID, Descr, " & _
            "Keywords from StandardCategoryDescr Where StandardCategoryID = " & StandardCategoryID.ToString
            Dim dt As New DataTable
            db.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(dt)
            db.Dispose()

            ' With no match, this returns a fresh row from NewRow that is never added to dt. The
            ' row carries the table's columns with no data, so callers get a DataRow in both
            ' cases.
            If dt.Rows.Count > 0 Then
                Return dt.Rows(0)
            Else
                Return dt.NewRow
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region

End Class
