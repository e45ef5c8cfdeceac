' Loads the budget form's lookup lists and budget grid when the form opens. On load, GetSetUp
' applies the form defaults and fills three copies each of the revenue item, user and budget type
' data sets. It then loads every budget row and binds three month drop-downs to separate tables
' built by GetMonths. GetBudgets rewrites daBudget's select text before filling DsBudgets1, either
' unfiltered or with the text from GetBudgetsWhereClause, and closes SqlConnection1 afterwards.
' Setup errors are recorded through IG_Error and shown in a message box, while GetBudgets rethrows
' everything except the NextResult message.
#Region "Imports"
Imports BelreNo
Imports System.Data.SqlClient
#End Region
#Region "Namespaces"
Partial Public Class frmBudget
    Inherits Belbenix.WC_WindowsForm
#End Region

#Region "Form"
#Region "Events"
    ''' <summary>
    ''' GetSetUp catches its own exceptions, so the cursor is reset to default even when setup
    ''' fails.
    ''' </summary>
    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        GetSetUp()
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Functions"
    Private Sub GetSetUp()
        Try
            Dim defaultsSetUp As New FormSetUp
            defaultsSetUp.ApplyDefaults(Me)

            ' Each data set copy is a separate object filled by its own call, so every copy holds
            ' its own rows.
            GetRevenueItems(DsBudgetRevenueItems1)
            GetRevenueItems(DsBudgetRevenueItems2)
            GetRevenueItems(DsBudgetRevenueItems3)
            GetUsers(DsBudgetUsers1)
            GetUsers(DsBudgetUsers2)
            GetUsers(DsBudgetUsers3)
            GetBudgetTypes(DsBudgetTypes1)
            GetBudgetTypes(DsBudgetTypes2)
            GetBudgetTypes(DsBudgetTypes3)
            ' True skips the where clause, so the grid starts with every budget row.
            GetBudgets(True)

            ' Each drop-down gets its own table from a separate GetMonths call. Binding one
            ' DataTable to several combo boxes would share one position, so choosing a month in
            ' one would move the others.
            Dim MonthsRowItem = GetMonths()
            ddMonth.DataSource = MonthsRowItem
            ddMonth.DisplayMember = "MonthName"
            ddMonth.ValueMember = "MonthID"

            Dim DDMonthRowItemSearch = GetMonths()
            ddMonthSearch.DataSource = DDMonthRowItemSearch
            ddMonthSearch.DisplayMember = "MonthName"
            ddMonthSearch.ValueMember = "MonthID"

            Dim DDMonthRowItemNew = GetMonths()
            ddMonthNew.DataSource = DDMonthRowItemNew
            ddMonthNew.DisplayMember = "MonthName"
            ddMonthNew.ValueMember = "MonthID"


            ' The search boxes start at "0" rather than blank.
            txtActualSearch.Text = "0"
            txtQuotaSearch.Text = "0"
            txtTargetSearch.Text = "0"

            txtProfileIDSearch.Text = "0"

            dgBudget.ContextMenu = ContextMenu1

        Catch ex As Exception
            ' Collects the time, user, database, stack trace, message and form name, then writes
            ' them with RecordError before showing the message. InnerException is only set when
            ' the exception has one.
            Dim ierror As New Belbenix.IG_Error
            ierror.ErrorDate = Date.Now.ToString
            ierror.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ierror.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ierror.StackTrace = ex.StackTrace
            ierror.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                ierror.InnerException = ex.InnerException.ToString
            End If
            ierror.FormName = Me.Name
            ierror.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Builds a 13-row table whose row position equals its MonthID: row 0 has an empty name, then 1
    ''' is "January" through 12, which is "December". For example, MonthID 3 reads "March", and the
    ''' blank row gives the drop-downs an entry before January.
    ''' </summary>
    Private Function GetMonths() As DataTable
        Dim MonthsTable As New DataTable
        Dim MonthID As New DataColumn("MonthID", GetType(Integer))
        Dim MonthName As New DataColumn("MonthName", GetType(String))
        MonthsTable.Columns.Add(MonthID)
        MonthsTable.Columns.Add(MonthName)


        ' Starting at 0 rather than 1 is what produces the blank row through Case Else.
        For Month As Integer = 0 To 12
            Select Case Month
                Case 1
                    Dim MonthsRow As DataRow = MonthsTable.NewRow
                    MonthsRow("MonthID") = Month
                    MonthsRow("MonthName") = "January"
                    MonthsTable.Rows.Add(MonthsRow)
                Case 2
                    Dim MonthsRow As DataRow = MonthsTable.NewRow
                    MonthsRow("MonthID") = Month
                    MonthsRow("MonthName") = "February"
                    MonthsTable.Rows.Add(MonthsRow)
                Case 3
                    Dim MonthsRow As DataRow = MonthsTable.NewRow
                    MonthsRow("MonthID") = Month
                    MonthsRow("MonthName") = "March"
                    MonthsTable.Rows.Add(MonthsRow)
                Case 4
                    Dim MonthsRow As DataRow = MonthsTable.NewRow
                    MonthsRow("MonthID") = Month
                    MonthsRow("MonthName") = "April"
                    MonthsTable.Rows.Add(MonthsRow)
                Case 5
                    Dim MonthsRow As DataRow = MonthsTable.NewRow
                    MonthsRow("MonthID") = Month
                    MonthsRow("MonthName") = "May"
                    MonthsTable.Rows.Add(MonthsRow)
                Case 6
                    Dim MonthsRow As DataRow = MonthsTable.NewRow
                    MonthsRow("MonthID") = Month
                    MonthsRow("MonthName") = "June"
                    MonthsTable.Rows.Add(MonthsRow)
                Case 7
                    Dim MonthsRow As DataRow = MonthsTable.NewRow
                    MonthsRow("MonthID") = Month
                    MonthsRow("MonthName") = "July"
                    MonthsTable.Rows.Add(MonthsRow)
                Case 8
                    Dim MonthsRow As DataRow = MonthsTable.NewRow
                    MonthsRow("MonthID") = Month
                    MonthsRow("MonthName") = "August"
                    MonthsTable.Rows.Add(MonthsRow)
                Case 9
                    Dim MonthsRow As DataRow = MonthsTable.NewRow
                    MonthsRow("MonthID") = Month
                    MonthsRow("MonthName") = "September"
                    MonthsTable.Rows.Add(MonthsRow)
                Case 10
                    Dim MonthsRow As DataRow = MonthsTable.NewRow
                    MonthsRow("MonthID") = Month
                    MonthsRow("MonthName") = "October"
                    MonthsTable.Rows.Add(MonthsRow)
                Case 11
                    Dim MonthsRow As DataRow = MonthsTable.NewRow
                    MonthsRow("MonthID") = Month
                    MonthsRow("MonthName") = "November"
                    MonthsTable.Rows.Add(MonthsRow)
                Case 12
                    Dim MonthsRow As DataRow = MonthsTable.NewRow
                    MonthsRow("MonthID") = Month
                    MonthsRow("MonthName") = "December"
                    MonthsTable.Rows.Add(MonthsRow)
                Case Else
                    Dim MonthsRow As DataRow = MonthsTable.NewRow
                    MonthsRow("MonthID") = Month
                    MonthsRow("MonthName") = ""
                    MonthsTable.Rows.Add(MonthsRow)
            End Select

        Next
        Return MonthsTable
    End Function
    ''' <summary>
    ''' Every call overwrites daBudget's command text, so the adapter runs whichever query was set
    ''' last. IntialLoad True ignores any filter.
    ''' </summary>
    Private Sub GetBudgets(IntialLoad As Boolean)
        Try
            ' Clearing first stops rows from an earlier query from staying alongside the new ones
            ' after Fill.
            DsBudgets1.Clear()
            If IntialLoad Then
                ' Each ISNULL subquery turns a missing lookup into an empty string. Budget rows
                ' with no matching user, item, profile or budget type therefore still appear with
                ' blank names, followed by all Budget columns.
                daBudget.SelectCommand.CommandText = "Select ISNULL((Select UserName From Users Where Users.UserNum = Budget.UserNum), '') as UserName, " &
                        "ISNULL((Select ItemName From RevenueItems Where RevenueItems.ItemNum = Budget.ItemNum), '') as ItemName, " &
                        "ISNULL((Select ASF From Profile Where Profile.ProfileID = Budget.ProfileID), '') as ProfileName, " &
                        "ISNULL((Select BudgetType From BudgetType Where BudgetType.BudgetTypeID = Budget.BudgetTypeID), '') as BudgetTypeName, " &
                        "Budget.* FROM Budget Order By BudgetID ASC"
            Else
                ' The same query, with GetBudgetsWhereClause's text placed between "FROM Budget"
                ' and "Order By". That text must be valid SQL in that position, such as a WHERE
                ' clause.
                daBudget.SelectCommand.CommandText = "Select ISNULL((Select UserName From Users Where Users.UserNum = Budget.UserNum), '') as UserName, " &
                        "ISNULL((Select ItemName From RevenueItems Where RevenueItems.ItemNum = Budget.ItemNum), '') as ItemName, " &
                        "ISNULL((Select ASF From Profile Where Profile.ProfileID = Budget.ProfileID), '') as ProfileName, " &
                        "ISNULL((Select BudgetType From BudgetType Where BudgetType.BudgetTypeID = Budget.BudgetTypeID), '') as BudgetTypeName, " &
                        "Budget.* FROM Budget " & GetBudgetsWhereClause() & " Order By BudgetID ASC"
            End If

            daBudget.Fill(DsBudgets1, "Budget")

        Catch ex As Exception
            ' An exception whose message contains "call NextResult" is swallowed, so the load ends
            ' quietly with whatever rows were filled. Any other exception goes back to the caller.
            If ex.Message.Contains("call NextResult") Then
            Else
                Throw ex
            End If
        Finally
            ' Runs whether the fill succeeded or not, closing the connection only if it was left
            ' open.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub
#End Region
#End Region

End Class
