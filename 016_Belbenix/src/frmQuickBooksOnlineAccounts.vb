' Lets the user pick a QuickBooks Online accounting package, fetch its accounts through the web
' API and insert the chosen ones into Accounts. Load binds the package dropdown, and the Get
' Accounts button passes the selected id to LoadAccounts, which renews the package's tokens, then
' shows only the accounts whose Id is not already stored. The grid's three columns must stay in
' the order code, description, external id, because the import reads cells by index. Import
' requires selected rows and a Yes answer, then inserts all of them in one transaction on
' SqlConnection1 and closes the form.
Imports Xceed.Grid
Imports System.Data.SqlClient
Imports WelviNo
Imports BelreNo

''' <summary>
''' Imports QuickBooks Online accounts into Accounts, as frmIntacctAccounts does for Intacct: the accounts of
''' the chosen QuickBooks Online package (through the web API) that no Accounts row of that package holds yet
''' (matched on ExternalAccountId = the QuickBooks account Id) are listed; the selected ones are inserted.
''' </summary>
Public Class frmQuickBooksOnlineAccounts
    Inherits Belbenix.WC_WindowsForm

    Private Sub frmQuickBooksOnlineAccounts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetSetUp()
    End Sub
    ''' <summary>
    ''' Each open form whose Name is "frmAccountCodes" is cast to frmAccountCodes and reloads its
    ''' codes, so accounts imported here appear there once this form closes.
    ''' </summary>
    Private Sub frmQuickBooksOnlineAccounts_Close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Closed
        Dim frm As Form
        For Each frm In WC_WindowsFormApplication.ApplicationInstance.OpenForms()
            If frm.Name = "frmAccountCodes" Then
                CType(frm, Belbenix.frmAccountCodes).LoadCodes()
            End If
        Next
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' The list is requested with True and "None" as extra arguments; whichever entry is picked,
    ''' cmdGetAccounts refuses an id below 1.
    ''' </summary>
    Private Sub GetSetUp()
        Dim form_setup As FormSetUp = New FormSetUp()
        form_setup.ApplyDefaults(Me)

        Dim WbManager As WC_AccountingPackageManager = New WC_AccountingPackageManager()

        Me.ddAccountingPackage.DataSource = WbManager.GetAccountingPackagesList(WelviNo.WC_AccountingPackage.AccountingPackageType.QuickbooksOnline, True, "None")
        ' This name must match the column read back through CType(SelectedItem,
        ' DataRowView)("AccountingPackageID") in cmdGetAccounts and in the import.
        Me.ddAccountingPackage.ValueMember = "AccountingPackageID"
        Me.ddAccountingPackage.DisplayMember = "Name"
        WbManager = Nothing
    End Sub

    Private Sub LoadAccounts(ByVal AccountingPackageID As Integer)
        Try
            ' The package's QuickBooks Online tokens are checked (renewed or authorized) first, as for its classes.
            If Not CType(WC_WindowsFormApplication.GetWPFCommandObject().RenewOrAuthorizeQuickBooksOnlineIfNeccessary(AccountingPackageID), Boolean) Then
                ' A False result ends the method here with the grid left as it was and no message.
                Exit Sub
            End If

            Dim lobj_Data As New IG_Data("")
            Dim ldt_Existing As New DataTable
            Dim lary_Params As New ArrayList
            lary_Params.Add(New SqlParameter("@AccountingPackageID", AccountingPackageID))
            ' Only this package's rows with a non-null ExternalAccountId are read, so stored
            ' accounts without an id never hide a QuickBooks account.
            lobj_Data.GetDataAdapter("Select ExternalAccountId From Accounts Where AccountingPackageID = @AccountingPackageID And ExternalAccountId Is Not Null", Nothing, Nothing, CommandType.Text, lary_Params).Fill(ldt_Existing)
            lobj_Data.Dispose()
            ' The stored ids are trimmed before going into the set, and each API Id is checked
            ' against it once; for example, a stored "7" leaves out the account whose Id is 7.
            Dim lhs_Existing As New HashSet(Of String)
            For Each ldr As DataRow In ldt_Existing.Rows
                lhs_Existing.Add(ldr("ExternalAccountId").ToString.Trim)
            Next

            ' The column order is what ImportSelectedAccountsFromQuickBooksOnline relies on:
            ' Cells(0) is the code, Cells(1) the description and Cells(2) the external id.
            Dim dt As New DataTable
            dt.Columns.Add("Account", GetType(String))
            dt.Columns.Add("Descr", GetType(String))
            dt.Columns.Add("ExternalAccountId", GetType(String))
            Dim AccountsClient As New SyvaLio.WebAPIClient()
            ' The loop variable is typed Object, so Id, AcctNum, Name and FullyQualifiedName are
            ' resolved by late binding at run time.
            For Each account As Object In AccountsClient.QuickBooksOnline.GetAccounts(AccountingPackageID)
                ' The account number is the code where the company uses numbers, else the name.
                Dim lstr_Id As String = CStr(account.Id)
                If lhs_Existing.Contains(lstr_Id) Then Continue For
                ' For example, AcctNum "4000" gives the code "4000"; an empty AcctNum with the
                ' Name "Sales" gives "Sales".
                Dim lstr_Code As String = If(String.IsNullOrEmpty(CStr(account.AcctNum)), CStr(account.Name), CStr(account.AcctNum))
                dt.Rows.Add(lstr_Code, CStr(account.FullyQualifiedName), lstr_Id)
            Next

            ' When every account already exists, the grid is not rebound and keeps whatever it
            ' showed before; only the first two columns get fixed widths.
            If dt.Rows.Count > 0 Then
                Me.dgAccounts.DataSource = dt
                Me.dgAccounts.Columns(0).Width = 200
                Me.dgAccounts.Columns(1).Width = 400
            End If

        Catch ex As Exception
            ' The error is logged and shown here instead of being rethrown, so the Catch in
            ' cmdGetAccounts does not see failures from inside this method.
            Dim belbenixError As IG_Error = New IG_Error
            belbenixError.ErrorDate = Date.Now.ToString
            belbenixError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            belbenixError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            belbenixError.StackTrace = ex.StackTrace
            belbenixError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                belbenixError.InnerException = ex.InnerException.ToString()
            End If
            belbenixError.FormName = Me.Name()
            belbenixError.RecordError()

            Dim errormessage = ex.Message

            ' With a debugger attached, the full text of the base exception is shown instead of
            ' the short message.
            If System.Diagnostics.Debugger.IsAttached Then
                errormessage = ex.GetBaseException.ToString
            End If
            MessageBox.Show(errormessage, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try
    End Sub

    Private Sub ImportSelectedAccountsFromQuickBooksOnline()
        Try
            Dim dtrDT As IG_Data

            dtrDT = New IG_Data("")
            SqlConnection1.ConnectionString = dtrDT.ConnectionString
            SqlConnection1.Open()
            ' Every selected row is inserted under this one transaction, so they are committed
            ' together by the Commit below or handed to the rollback helper together.
            Dim tRANS As System.Data.SqlClient.SqlTransaction = SqlConnection1.BeginTransaction(IsolationLevel.ReadUncommitted)
            Try
                Dim I As Integer = 0
                ' One IG_Accounts object is reused for every row; each field, including an empty
                ' CodeOLD, is set again before each InsertCode.
                Dim account As IG_Accounts = New IG_Accounts
                While I <= (Me.dgAccounts.DataRows.Count - 1)
                    Dim row As Xceed.Grid.DataRow = Me.dgAccounts.DataRows(I)
                    If row.IsSelected = True Then
                        Dim cd As String = Me.dgAccounts.DataRows(I).Cells(0).Value.ToString.Trim
                        Dim dsc As String = Me.dgAccounts.DataRows(I).Cells(1).Value.ToString.Trim

                        account.Code = cd
                        account.Descr = dsc
                        account.CodeOLD = ""
                        account.ExternalAccountId = Me.dgAccounts.DataRows(I).Cells(2).Value.ToString.Trim
                        ' The package id is read from the dropdown at import time, not taken from
                        ' the id that loaded the grid.
                        account.AccountingPackageID = CInt(CType(ddAccountingPackage.SelectedItem, System.Data.DataRowView)("AccountingPackageID"))
                        account.InsertCode(tRANS, Me.SqlConnection1)
                    End If
                    I = I + 1
                End While
                tRANS.Commit()
                account = Nothing
            Catch ex As Exception
                Dim belbenixError As IG_Error = New IG_Error
                belbenixError.ErrorDate = Date.Now.ToString
                belbenixError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                belbenixError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                belbenixError.StackTrace = ex.StackTrace
                belbenixError.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then
                    belbenixError.InnerException = ex.InnerException.ToString()
                End If
                belbenixError.FormName = Me.Name()
                belbenixError.RecordError()
                ' The failure is recorded before the transaction and exception are passed to
                ' IG_SQLTransaction.RollBackTransaction.
                IG_SQLTransaction.RollBackTransaction(tRANS, ex)
            Finally
                ' This closes the connection after both commit and failure; the outer Finally
                ' closes it again only if it is still open.
                If Me.SqlConnection1.State = ConnectionState.Open Then
                    Me.SqlConnection1.Close()
                End If
            End Try
            dtrDT.Dispose()
            MessageBox.Show("Accounts Imported", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            ' Closing the form raises the Closed handler, which makes any open frmAccountCodes
            ' reload its codes.
            Me.Close()
        Catch ex As Exception
            Throw

        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try
    End Sub
    Private Sub cmdImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImport.Click
        Try
            ' The grid's SelectedRows count is checked before the confirmation, so the import loop
            ' is only reached with at least one selected row.
            If Me.dgAccounts.SelectedRows.Count = 0 Then
                MessageBox.Show("You must select 1 or more rows to import before proceeding", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Exit Sub
            End If
            Dim msgStrings As DialogResult = System.Windows.Forms.MessageBox.Show("Are you sure you want to import the selected accounts from QuickBooks Online that do not currently exist in SyvaTix?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If msgStrings = DialogResult.Yes Then
                ' The Finally below restores the default cursor whether or not the import throws.
                Me.Cursor = Cursors.WaitCursor
                ImportSelectedAccountsFromQuickBooksOnline()
            End If

        Catch ex As Exception
            Throw
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdGetAccounts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetAccounts.Click
        Try
            Dim accountingPackageId = CInt(CType(ddAccountingPackage.SelectedItem, System.Data.DataRowView)("AccountingPackageID"))

            ' An id below 1 is rejected before any call to QuickBooks Online or the database.
            If accountingPackageId < 1 Then
                System.Windows.Forms.MessageBox.Show("Please select an accounting package from which to import accounts.")
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor
            ' LoadAccounts catches and reports its own errors, so this handler mainly sees
            ' failures from reading the dropdown selection.
            LoadAccounts(accountingPackageId)
        Catch ex As Exception
            Dim belbenixError As IG_Error = New IG_Error
            belbenixError.ErrorDate = Date.Now.ToString
            belbenixError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            belbenixError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            belbenixError.StackTrace = ex.StackTrace
            belbenixError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                belbenixError.InnerException = ex.InnerException.ToString()
            End If
            belbenixError.FormName = Me.Name()
            belbenixError.RecordError()

            MessageBox.Show(ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub
End Class
