' Lets the user choose an accounting package, fetch the chart of accounts from the QuickBooks
' company file configured for it, and import the chosen accounts as local account codes. Load
' binds the package dropdown. The Get Accounts button connects through mobj_QB, queries QuickBooks
' and adds to dsAccountsToDisplay only the accounts whose number is not already in the local
' Accounts table. The Import button writes each selected grid row in one SQL transaction. Closing
' the form makes any open frmAccountCodes reload its codes.
Imports Belbenix.BL
Imports System.Data.SqlClient
Imports Belbenix.UI.Util
Imports QBFC4Lib
Imports System.Data.OleDb
Imports BelreNo
Public Class frmQuickBooksAccounts
    Inherits WC_WindowsForm

    ''' <summary>
    ''' A single QuickBooks session wrapper reused by every fetch; LoadQuickBooksAccounts connects
    ''' it and its Finally closes it, so each fetch opens a new connection.
    ''' </summary>
    Private mobj_QB As New IG_QuickBooks
    ''' <summary>
    ''' Setup errors are logged through IG_Error and shown in a message box, so the form still opens
    ''' even if the package list fails to load.
    ''' </summary>
    Private Sub frmQuickBooksAccounts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            GetSetUp()
        Catch ex As Exception
            Dim b_Error As New IG_Error
            b_Error.ErrorDate = Date.Now.ToString
            b_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            b_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            b_Error.StackTrace = ex.StackTrace
            b_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then b_Error.InnerException = ex.InnerException.ToString
            b_Error.FormName = Name
            b_Error.RecordError()
            MessageBox.Show(ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try
    End Sub
    ''' <summary>
    ''' Open forms are matched by their Name string, and the matching form is cast to
    ''' frmAccountCodes and told to reload its codes, so accounts imported here show there without
    ''' reopening it.
    ''' </summary>
    Private Sub frmQuickBooksAccounts_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        For Each l_form As Form In WC_WindowsFormApplication.ApplicationInstance.OpenForms
            If l_form.Name = "frmAccountCodes" Then
                CType(l_form, frmAccountCodes).LoadCodes()
            End If
        Next
        MyBase.Dispose()
    End Sub
    ''' <summary>
    ''' The dropdown's value member, AccountingPackageID, is the field that both the fetch and the
    ''' import read back from SelectedItem.
    ''' </summary>
    Private Sub GetSetUp()
        Dim b_SetUp As New FormSetUp
        b_SetUp.ApplyDefaults(Me)
        Dim b_IG_AccountingPackages As New IG_AccountingPackages
        ddAccountingPackage.DataSource = b_IG_AccountingPackages.GetAccountingPackagesList(1, True, "None")
        ddAccountingPackage.ValueMember = "AccountingPackageID"
        ddAccountingPackage.DisplayMember = "Name"
        b_IG_AccountingPackages = Nothing
    End Sub
    ''' <summary>
    ''' Connects to the package's company file, requests its account list and appends to
    ''' dsAccountsToDisplay each account whose trimmed number has no match in the local Accounts
    ''' table. Errors are logged and shown here rather than rethrown.
    ''' </summary>
    Private Sub LoadQuickBooksAccounts(ByVal AccountingPackageID As Integer)
        Try
            Dim b_IG_AccountingPackages As New IG_AccountingPackages
            Dim b_RowAccountingPackage As dsAccountingPackages.AccountingPackagesRow = b_IG_AccountingPackages.GetAccountingPackageDataRow(AccountingPackageID)
            ' The application directory and company file path come from the package row and are
            ' trimmed so that surrounding spaces never reach the connection call.
            mobj_QB.ConnectToQuickBooks(b_RowAccountingPackage.QB_ApplicationDirectory.Trim, b_RowAccountingPackage.QB_CompanyFile.Trim)
            ' mobj_QB is shared across fetches, so any request left in its message set is cleared
            ' before the account query is appended.
            mobj_QB.QBRequestMsgSet.ClearRequests()
            Dim req As IAccountQuery = mobj_QB.QBRequestMsgSet.AppendAccountQueryRq
            Dim accountQueryRq As IORAccountListQuery = req.ORAccountListQuery
            ' The name range filter limits the query to accounts whose names sort from " " through
            ' "ZZ".
            accountQueryRq.AccountListFilter.ORNameFilter.NameRangeFilter.FromName.SetValue(" ")
            accountQueryRq.AccountListFilter.ORNameFilter.NameRangeFilter.ToName.SetValue("ZZ")

            mobj_QB.GetQBRequest(Global.QBFC4Lib.ENResponseType.rtAccountQueryRs)
            Dim retList As IAccountRetList = mobj_QB.QBResponse.Detail
            Dim accountIndex As Integer = 0
            ' The local Accounts table is read again on every fetch, so the duplicate check uses
            ' the current codes.
            dsAccounts.Clear()
            daAccounts.SelectCommand.CommandText = "Select * From Accounts Order By AccountNum"
            daAccounts.Fill(dsAccounts)
            ' Walks indexes 0 to Count-1. With an empty list Count-1 is -1, 0 > -1 holds, and the
            ' body never runs.
            While Not (accountIndex > retList.Count - 1)
                ' Accounts-receivable accounts are skipped and never offered for import.
                If Not (retList.GetAt(accountIndex).AccountType.GetValue = ENAccountType.atAccountsReceivable) Then
                    ' An account without a number stops the whole fetch. Rows added earlier in the
                    ' loop stay in dsAccountsToDisplay.
                    If retList.GetAt(accountIndex).AccountNumber Is Nothing Then
                        Throw New Exception("All Quickbook Accoounts must have an account number to import.")
                    End If
                    Dim l_AccountNum As String = retList.GetAt(accountIndex).AccountNumber.GetValue.ToString.Trim
                    Dim l_AccountDescr As String = retList.GetAt(accountIndex).Name.GetValue.ToString.Trim
                    Dim l_isAlreadyinAtlas As Boolean = False
                    ' Linear scan with exact, case-sensitive matching on trimmed strings. For
                    ' example, a QuickBooks number "4000 " trims to "4000" and matches a local
                    ' "4000".
                    For Each dr As DataRow In dsAccounts.Tables(0).Rows
                        If dr.Item("AccountNum").ToString.Trim = l_AccountNum Then
                            l_isAlreadyinAtlas = True
                            Exit For
                        End If
                    Next
                    If l_isAlreadyinAtlas = False Then
                        Dim drNew As DataRow
                        drNew = dsAccountsToDisplay.Tables(0).NewRow
                        ' Column 0 holds the number and column 1 the name. The import reads grid
                        ' cells 0 and 1 in the same order.
                        drNew.Item(0) = l_AccountNum
                        drNew.Item(1) = l_AccountDescr
                        dsAccountsToDisplay.Tables(0).Rows.Add(drNew)
                    End If
                End If
                accountIndex = accountIndex + 1
            End While

        Catch ex As Exception
            Dim b_Error As New IG_Error
            b_Error.ErrorDate = Date.Now.ToString
            b_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            b_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            b_Error.StackTrace = ex.StackTrace
            b_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then b_Error.InnerException = ex.InnerException.ToString
            b_Error.FormName = Name
            b_Error.RecordError()
            ' Shows the full text of the base exception, unlike the other handlers, which show
            ' only the message.
            MessageBox.Show(ex.GetBaseException.ToString, "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        Finally
            ' Runs on success and on failure, so the QuickBooks connection is released either way.
            mobj_QB.CloseQuickBooksConnection()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts each selected grid row as an account code under the selected package, all on one
    ''' read-uncommitted transaction over SqlConnection1.
    ''' </summary>
    Private Sub ImportSelectedAccountsFromQuickBooks()

        Try
            SqlConnection1.Open()
            Dim oTrans As SqlTransaction = SqlConnection1.BeginTransaction(IsolationLevel.ReadUncommitted)
            Try
                Dim index = 0
                ' One IG_Accounts object serves every row. Its properties are overwritten before
                ' each InsertCode call.
                Dim b_IG_Accounts As New IG_Accounts
                While Not (index > dgAccounts.DataRows.Count - 1)
                    If CType(dgAccounts.DataRows(index), Xceed.Grid.CellRow).IsSelected Then
                        Dim l_Account As String = CType(dgAccounts.DataRows(index), Xceed.Grid.CellRow).Cells(0).Value.ToString.Trim
                        Dim l_Descr As String = CType(dgAccounts.DataRows(index), Xceed.Grid.CellRow).Cells(1).Value.ToString.Trim
                        b_IG_Accounts.Code = l_Account
                        b_IG_Accounts.Descr = l_Descr
                        b_IG_Accounts.CodeOLD = ""
                        ' The package ID is read from the dropdown at import time. If the user
                        ' changes the dropdown after fetching, the rows go under the package shown
                        ' now.
                        b_IG_Accounts.AccountingPackageID = CType(ddAccountingPackage.SelectedItem, DataRowView)("AccountingPackageID")
                        b_IG_Accounts.InsertCode(oTrans, SqlConnection1)
                    End If
                    index = index + 1
                End While
                ' The commit happens only after every selected row has been inserted. An exception
                ' from any insert goes to the Catch, which logs it and passes the transaction to
                ' RollBackTransaction.
                oTrans.Commit()
                b_IG_Accounts = Nothing
            Catch ex As Exception
                Dim b_Error As New IG_Error
                b_Error.ErrorDate = Date.Now.ToString
                b_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                b_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                b_Error.StackTrace = ex.StackTrace
                b_Error.ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then b_Error.InnerException = ex.InnerException.ToString
                b_Error.FormName = Name
                b_Error.RecordError()
                IG_SQLTransaction.RollBackTransaction(oTrans, ex)
            Finally
                ' Closes the connection whether the transaction was committed or rolled back.
                If SqlConnection1.State = ConnectionState.Open Then
                    SqlConnection1.Close()
                End If
            End Try
            MessageBox.Show("Accounts Imported", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Close()
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Sub
    Private Sub cmdImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImport.Click
        Cursor = Cursors.WaitCursor
        Try
            ' Exit Sub skips the cursor reset at the end of this method, so the cursor is reset
            ' here before returning.
            If dgAccounts.SelectedRows.Count = 0 Then
                MessageBox.Show("You must select 1 or more rows to import before proceeding", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Cursor = Cursors.Default
                Exit Sub
            End If
            ' Any answer other than Yes returns without touching the database.
            Dim l_msg As DialogResult = MessageBox.Show("Are you sure you want to import accounts from QuickBooksthat do not currently exist in SyvaTix?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If l_msg = Windows.Forms.DialogResult.Yes Then
                ImportSelectedAccountsFromQuickBooks()
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Cursor = Cursors.Default
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
    Private Sub cmdGetAccounts_Click(sender As System.Object, e As System.EventArgs) Handles cmdGetAccounts.Click
        Cursor = Cursors.WaitCursor
        Try
            ' The SelectedItem cast runs here, outside the handler inside LoadQuickBooksAccounts,
            ' so a failure while reading the package ID is logged by this block.
            LoadQuickBooksAccounts(CType(ddAccountingPackage.SelectedItem, DataRowView)("AccountingPackageID"))
        Catch ex As Exception
            Dim b_Error As New IG_Error
            b_Error.ErrorDate = Date.Now.ToString
            b_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            b_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            b_Error.StackTrace = ex.StackTrace
            b_Error.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then b_Error.InnerException = ex.InnerException.ToString
            b_Error.FormName = Name
            b_Error.RecordError()
            MessageBox.Show(ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Try
        ' Runs after both the success path and the logged-error path, restoring the cursor set at
        ' the start.
        Cursor = Cursors.Default
    End Sub
End Class
