' Holds one Budget row in private fields and writes it to the Budget table through IG_Data by
' building SQL text from those fields. Callers set the properties and then call InsertBudget,
' UpdateBudget or DeleteBudget, and each of these creates its own IG_Data, runs one statement and
' disposes it. String properties store their values already quoted as SQL literals, so the
' statement builders can splice them in directly. The constructor fixes the thread culture so that
' numbers render with a period. BudgetID ties the calls together: InsertBudget overwrites it with
' the insert's result, and UpdateBudget and DeleteBudget select the row by it.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data.SqlClient


Public Class IG_Budget

#Region "Private Declarations"

    ''' <summary>
    ''' Stays 0 until a caller sets it or InsertBudget assigns it, and it is the only value the
    ''' Update and Delete Where clauses use.
    ''' </summary>
    Private mint_BudgetID As Integer = 0
    Private mint_BudgetTypeID As Integer = 0
    ''' <summary>
    ''' String fields start as two single quotes, an empty SQL string literal, so an unset text
    ''' column is spliced as an empty string rather than leaving a gap in the value list.
    ''' </summary>
    Private mstr_Descr As String = "''"
    Private mint_Usernum As Integer = 0
    Private mint_ItemNum As Integer = 0
    Private mint_ProfileID As Integer = 0
    Private mint_Month As Integer = 0
    Private mint_Year As Integer = 0
    ''' <summary>
    ''' Decimal fields reach the SQL through ToString, so their text depends on the culture set in
    ''' New.
    ''' </summary>
    Private mdec_Quota As Decimal = 0.0
    Private mdec_Target As Decimal = 0.0
    Private mdec_Actual As Decimal = 0.0
    Private mstr_DateCreated As String = "''"
    Private mstr_DateChanged As String = "''"
    Private mstr_ChangedBy As String = "''"

#End Region

#Region "Public Accessors"

    Public Property BudgetID() As Integer

        Get

            Return mint_BudgetID

        End Get

        Set(ByVal Value As Integer)

            mint_BudgetID = Value

        End Set

    End Property

    Public Property BudgetTypeID() As Integer

        Get

            Return mint_BudgetTypeID

        End Get

        Set(ByVal Value As Integer)

            mint_BudgetTypeID = Value

        End Set

    End Property

    Public Property Descr() As String

        Get

            Return mstr_Descr

        End Get

        Set(ByVal Value As String)

            ' Wraps the value in single quotes and doubles each embedded quote, so setting O'Neil
            ' stores 'O''Neil'; the getter returns this quoted form, not the text originally set.
            mstr_Descr = "'" & Replace(Value, "'", "''") & "'"

        End Set

    End Property

    Public Property Usernum() As Integer

        Get

            Return mint_Usernum

        End Get

        Set(ByVal Value As Integer)

            mint_Usernum = Value

        End Set

    End Property

    Public Property ItemNum() As Integer

        Get

            Return mint_ItemNum

        End Get

        Set(ByVal Value As Integer)

            mint_ItemNum = Value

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

    Public Property Month() As Integer

        Get

            Return mint_Month

        End Get

        Set(ByVal Value As Integer)

            mint_Month = Value

        End Set

    End Property

    Public Property Year() As Integer

        Get

            Return mint_Year

        End Get

        Set(ByVal Value As Integer)

            mint_Year = Value

        End Set

    End Property

    Public Property Quota() As Decimal

        Get

            Return mdec_Quota

        End Get

        Set(ByVal Value As Decimal)

            mdec_Quota = Value

        End Set

    End Property

    Public Property Target() As Decimal

        Get

            Return mdec_Target

        End Get

        Set(ByVal Value As Decimal)

            mdec_Target = Value

        End Set

    End Property

    Public Property Actual() As Decimal

        Get

            Return mdec_Actual

        End Get

        Set(ByVal Value As Decimal)

            mdec_Actual = Value

        End Set

    End Property

    Public Property DateCreated() As String

        Get

            Return mstr_DateCreated

        End Get

        Set(ByVal Value As String)

            ' The date text is quoted as given with no parsing, so the column receives whatever
            ' format the caller supplied.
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

    Public Property ChangedBy() As String

        Get

            Return mstr_ChangedBy

        End Get

        Set(ByVal Value As String)

            mstr_ChangedBy = "'" & Replace(Value, "'", "''") & "'"

        End Set

    End Property

#End Region

#Region "Public Functions"

    Public Sub New()

        ' Under en-US, a Decimal such as 12.5 renders as "12.5"; under a comma-decimal culture it
        ' would render as "12,5" and split into two values in the comma-separated statements. The
        ' setting stays on the current thread after this object is gone.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

    End Sub

    Public Function InsertBudget() As String

        Try

            Dim lobj_Data As New IG_Data("")

            ' Whatever ExecuteInsertCommand returns replaces BudgetID, so a later Update or Delete
            ' on this instance targets that value. The column list and the VALUES list must stay
            ' in the same order.
            mint_BudgetID = lobj_Data.ExecuteInsertCommand("Insert Into Budget(BudgetTypeID, Descr, Usernum, ItemNum, ProfileID, Month, Year, Quota, Target, Actual, DateCreated, DateChanged, ChangedBy)VALUES(" & mint_BudgetTypeID.ToString & ", " & mstr_Descr & ", " & mint_Usernum.ToString & ", " & mint_ItemNum.ToString & ", " & mint_ProfileID.ToString & ", " & mint_Month.ToString & ", " & mint_Year.ToString & ", " & mdec_Quota.ToString & ", " & mdec_Target.ToString & ", " & mdec_Actual.ToString & ", " & mstr_DateCreated & ", " & mstr_DateChanged & ", " & mstr_ChangedBy & ")", Nothing, Nothing)

            lobj_Data.Dispose()

            Return "Budget Saved"

        Catch ex As Exception

            ' Rethrows to the caller, so the "Budget Saved" message is returned only when the
            ' statement ran without an exception.
            Throw ex

        End Try

    End Function

    Public Function UpdateBudget() As String

        Try

            Dim lobj_Data As New IG_Data("")

            ' Every column except DateCreated is written, so the stored creation date is kept. If
            ' BudgetID was never set, the Where clause matches BudgetID = 0.
            lobj_Data.ExecuteUpdateCommand("Update Budget Set" & " BudgetTypeID = " & mint_BudgetTypeID.ToString & " , Descr = " & mstr_Descr & " , Usernum = " & mint_Usernum.ToString & " , ItemNum = " & mint_ItemNum.ToString & " , ProfileID = " & mint_ProfileID.ToString & " , Month = " & mint_Month.ToString & " , Year = " & mint_Year.ToString & " , Quota = " & mdec_Quota.ToString & " , Target = " & mdec_Target.ToString & " , Actual = " & mdec_Actual.ToString & " , DateChanged = " & mstr_DateChanged & " , ChangedBy = " & mstr_ChangedBy & " Where BudgetID = " & mint_BudgetID.ToString, Nothing, Nothing)

            lobj_Data.Dispose()

            Return "Budget Saved"

        Catch ex As Exception

            Throw ex

        End Try

    End Function

    Public Function DeleteBudget() As String

        Try

            Dim lobj_Data As New IG_Data("")

            ' Only BudgetID is read here; the other fields have no effect on which row is removed.
            lobj_Data.ExecuteUpdateCommand("Delete From Budget Where BudgetID = " & mint_BudgetID.ToString, Nothing, Nothing)

            lobj_Data.Dispose()

            Return "Budget Deleted"

        Catch ex As Exception

            Throw ex

        End Try

    End Function

#End Region

End Class
