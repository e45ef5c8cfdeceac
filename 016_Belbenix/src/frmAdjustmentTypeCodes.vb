' Maintains adjustment type codes in a Windows Forms screen: a grid bound to a dataset filled from
' the AdjustmentType table, with edit fields that mirror the selected row. LoadCodes is the
' central refresh. It rebinds the accounting package dropdown, reloads the debit and credit
' account lists for that package, refills the grid, copies the selected row into the fields and
' restores the earlier selection by position. Save and delete go through IG_AdjustmentType, and
' the string each returns is shown to the user before the grid is reloaded. An empty hidden ID
' field marks a new code, so NewCode must run before one is entered. Errors in save, delete and
' dropdown handlers are logged through IG_Error and shown as text rather than rethrown.
Imports BelreNo

Public Class frmAdjustmentTypeCodes


    ''' <summary>
    ''' Form defaults are applied before LoadCodes so that the data binding happens on controls that
    ''' are already configured.
    ''' </summary>
    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Cursor = Cursors.WaitCursor

        'Apply defaults
        Dim oFormSetUp As New FormSetUp
        oFormSetUp.ApplyDefaults(Me)

        'Load codes
        LoadCodes()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Releases the form's resources once it has closed.
    ''' </summary>
    Private Sub frmAffCodes_close(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        Dispose()
    End Sub

    ''' <summary>
    ''' Refreshes every list on the form from the database while trying to keep the user's place in
    ''' the grid. Exceptions are passed up to the caller.
    ''' </summary>
    Private Sub LoadCodes()
        Try
            Dim intResult As Integer
            Dim intSaveSelectedRow As Integer = 0

            ' Remembers the index of the first selected row, defaulting to 0, so the first row is
            ' selected after reload if none was. Selection is kept by position, not by ID: if row
            ' 3 was selected and an insert sorts a new code ahead of it, index 3 now holds a
            ' different code.
            For intResult = 0 To dgCodes.DataRows.Count - 1
                If dgCodes.DataRows.Item(intResult).IsSelected = True Then
                    intSaveSelectedRow = intResult
                    Exit For
                End If
            Next

            'Load Accounting Package dropdown
            Dim oPackages As New IG_AccountingPackages
            ' Must be bound before GetAccountNumbers, which reads the package ID from this
            ' dropdown's selected item.
            ddAccountingPackage.DataSource = oPackages.GetAccountingPackagesList(0, True, "None")
            ddAccountingPackage.ValueMember = "AccountingPackageID"
            ddAccountingPackage.DisplayMember = "Name"
            oPackages = Nothing

            GetAccountNumbers()

            ' Fill adds rows to what the dataset already holds, so clearing first keeps reloads
            ' from stacking old rows. The ascending sort gives the row order that the saved index
            ' relies on.
            DsCodes.Clear()
            daCodes.SelectCommand.CommandText = "Select AdjustmentType, Descr, GLAccountNum, NormalBalance, DebitAccount, " _
                & "CreditAccount, CashBasis, AdjustmentTypeID, AccountingPackageID, ReversingEntry From AdjustmentType Order By AdjustmentType ASC"
            daCodes.Fill(DsCodes)

            ' Copies whichever row is selected after the refill into the edit fields.
            GetSelectedRevItem()

            ' Restores the selection only when the saved index still exists. For example, if index
            ' 9 was selected and deleting it leaves 9 rows (indices 0 to 8), then 9 <= 8 is false
            ' and no row is reselected.
            If dgCodes.DataRows.Count > 0 And intSaveSelectedRow <= dgCodes.DataRows.Count - 1 Then
                Dim dreNewSelection As Xceed.Grid.DataRow
                'Deselect all rows
                For Each dreNewSelection In dgCodes.DataRows
                    dreNewSelection.IsSelected = False
                Next
                'Select previously selected row
                dgCodes.DataRows.Item(intSaveSelectedRow).IsSelected = True
            End If

            'Enable/Disable Debit and Credit fields for Reversing Entry
            EnableDisableReversingEntryFields()

        Catch ex As Exception
            'Throw exception to calling sub
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Blanks the fields for a new entry. The empty ID is what makes SaveCode insert rather than
    ''' update. The Debit/Credit radio buttons and the accounting package keep their previous
    ''' values.
    ''' </summary>
    Private Sub NewCode()
        txtCode.Text = ""
        txtDescr.Text = ""
        txtAdjustmentTypeID.Text = ""
        txtGLAccount.Text = ""
        ddDebitAccount.Text = ""
        ddCreditAccount.Text = ""
        chkCashBasis.Checked = False
        chkReversingEntry.Checked = False

    End Sub

    ''' <summary>
    ''' Returns a message for the caller to display. It is either the result of InsertCode or
    ''' UpdateCode, or the text of any exception raised while building or saving the record.
    ''' </summary>
    Private Function SaveCode() As String
        Try
            ' A blank hidden ID means the fields were cleared by NewCode, so a new row is
            ' inserted. Otherwise the shown row is updated.
            If txtAdjustmentTypeID.Text.Trim = "" Then
                'Insert new code
                Dim oAdjustmentType As New IG_AdjustmentType

                oAdjustmentType.Code = txtCode.Text
                oAdjustmentType.Descr = txtDescr.Text
                oAdjustmentType.GLAccountNum = txtGLAccount.Text

                ' Any state other than Debit checked is stored as Credit.
                If rdoDebit.Checked Then
                    oAdjustmentType.NormalBalance = "Debit"
                Else
                    oAdjustmentType.NormalBalance = "Credit"
                End If
                ' Both account dropdowns need a selected item. With none, SelectedItem is Nothing,
                ' reading AccountNum throws, and the catch below returns that message.
                oAdjustmentType.DebitAccount = CType(ddDebitAccount.SelectedItem, DataRowView).Item("AccountNum").ToString
                oAdjustmentType.CreditAccount = CType(ddCreditAccount.SelectedItem, DataRowView).Item("AccountNum").ToString
                ' Check boxes are stored as the integers 1 or 0.
                If chkCashBasis.Checked Then
                    oAdjustmentType.CashBasis = 1
                Else
                    oAdjustmentType.CashBasis = 0
                End If
                oAdjustmentType.AccountingPackageID = CInt(CType(ddAccountingPackage.SelectedItem, DataRowView).Item("AccountingPackageID"))
                If chkReversingEntry.Checked Then
                    oAdjustmentType.ReversingEntry = 1
                Else
                    oAdjustmentType.ReversingEntry = 0
                End If

                Return oAdjustmentType.InsertCode()

            Else
                'Save existing code
                Dim oAdjustmentType As New IG_AdjustmentType

                ' The ID text comes from the grid's AdjustmentTypeID cell. Text that is not
                ' numeric throws and ends up in the catch.
                oAdjustmentType.AdjustmentTypeID = CType(txtAdjustmentTypeID.Text, Integer)
                oAdjustmentType.Code = txtCode.Text
                oAdjustmentType.Descr = txtDescr.Text
                oAdjustmentType.GLAccountNum = txtGLAccount.Text

                If rdoDebit.Checked Then
                    oAdjustmentType.NormalBalance = "Debit"
                Else
                    oAdjustmentType.NormalBalance = "Credit"
                End If
                oAdjustmentType.DebitAccount = CType(ddDebitAccount.SelectedItem, DataRowView).Item("AccountNum").ToString
                oAdjustmentType.CreditAccount = CType(ddCreditAccount.SelectedItem, DataRowView).Item("AccountNum").ToString
                If chkCashBasis.Checked Then
                    oAdjustmentType.CashBasis = 1
                Else
                    oAdjustmentType.CashBasis = 0
                End If
                oAdjustmentType.AccountingPackageID = CInt(CType(ddAccountingPackage.SelectedItem, DataRowView).Item("AccountingPackageID"))
                If chkReversingEntry.Checked Then
                    oAdjustmentType.ReversingEntry = 1
                Else
                    oAdjustmentType.ReversingEntry = 0
                End If

                Return oAdjustmentType.UpdateCode()

            End If

        Catch ex As Exception
            'Record the error
            Dim oError As New IG_Error
            ' Logs the failure with the current user and database from the application instance.
            ' It then returns the message instead of rethrowing, so the Save click still shows a
            ' result and reloads.
            oError.ErrorDate = Date.Now.ToString
            oError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oError.StackTrace = ex.StackTrace
            oError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then oError.InnerException = ex.InnerException.ToString
            oError.FormName = Me.Name
            oError.RecordError()

            'Send message to calling sub
            Return ex.Message
        End Try
    End Function


    ''' <summary>
    ''' Deletes by ID alone. After NewCode the ID is blank, so the conversion throws and that
    ''' message is returned instead.
    ''' </summary>
    Private Function DeleteCode() As String
        Try

            Dim oAdjustmentType As New IG_AdjustmentType
            oAdjustmentType.AdjustmentTypeID = CType(txtAdjustmentTypeID.Text, Integer)
            Return oAdjustmentType.DeleteCode()

        Catch ex As Exception

            'Record the error
            Dim oError As New IG_Error
            oError.ErrorDate = Date.Now.ToString
            oError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oError.StackTrace = ex.StackTrace
            oError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then oError.InnerException = ex.InnerException.ToString
            oError.FormName = Me.Name
            oError.RecordError()

            'Send message to calling sub
            Return ex.Message

        End Try

    End Function

    ''' <summary>
    ''' Discards unsaved edits by reloading everything from the database.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Cursor = Cursors.WaitCursor
        LoadCodes()
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Me.Cursor = Cursors.WaitCursor
        NewCode()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor

        ' Compares the DialogResult's name to "Yes". The grid reloads after the message whether or
        ' not the save succeeded.
        If MessageBox.Show("Are you sure you want to save this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            MessageBox.Show(SaveCode, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            LoadCodes()
        End If

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Me.Cursor = Cursors.WaitCursor

        ' Three confirmations in a row. Answering No to any of them cancels the delete.
        If MessageBox.Show("Deleting this code will also delete all history associated with this code.  Are you sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            If MessageBox.Show("There is a possibility that you will delete valuable history.  Are you STILL sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
                If MessageBox.Show("Are you ABSOLUTELY sure you want to delete this code and delete all history associated with this code.  Are you STILL sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
                    MessageBox.Show(DeleteCode, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    LoadCodes()
                End If
            End If
        End If

        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Despite its name, this handler is wired to SelectedRowsChanged, so every change of grid
    ''' selection refreshes the fields.
    ''' </summary>
    Private Sub dgCodes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgCodes.SelectedRowsChanged
        GetSelectedRevItem()

    End Sub

    Private Sub GetSelectedRevItem()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim intResult As Integer
            ' The loop does not stop at the first match, so if several rows are selected, the last
            ' one fills the fields. If none is selected, the fields keep their previous values.
            For intResult = 0 To dgCodes.DataRows.Count - 1
                If dgCodes.DataRows.Item(intResult).IsSelected = True Then

                    txtCode.Text = dgCodes.DataRows.Item(intResult).Cells("AdjustmentType").Value.ToString
                    txtDescr.Text = dgCodes.DataRows.Item(intResult).Cells("Descr").Value.ToString
                    txtGLAccount.Text = dgCodes.DataRows.Item(intResult).Cells("GLAccountNum").Value.ToString
                    If dgCodes.DataRows.Item(intResult).Cells("NormalBalance").Value.ToString = "Debit" Then
                        rdoDebit.Checked = True : rdoCredit.Checked = False
                    Else
                        rdoDebit.Checked = False : rdoCredit.Checked = True
                    End If

                    txtAdjustmentTypeID.Text = dgCodes.DataRows.Item(intResult).Cells("AdjustmentTypeID").Value.ToString

                    If CBool(dgCodes.DataRows.Item(intResult).Cells("CashBasis").Value) Then
                        chkCashBasis.Checked = True
                    Else
                        chkCashBasis.Checked = False
                    End If

                    ' The package is set first. Changing its index raises SelectedIndexChanged,
                    ' which rebinds the account lists for that package before the debit and credit
                    ' values are matched against them.
                    ddAccountingPackage.SelectedValue = CInt(dgCodes.DataRows.Item(intResult).Cells("AccountingPackageID").Value)
                    ' SelectedValue is matched against the AccountNum value member. An account not
                    ' in the current package's list leaves that dropdown without a selection.
                    ddDebitAccount.SelectedValue = CStr(dgCodes.DataRows.Item(intResult).Cells("DebitAccount").Value.ToString)
                    ddCreditAccount.SelectedValue = CStr(dgCodes.DataRows.Item(intResult).Cells("CreditAccount").Value.ToString)
                    ' Set last on purpose. Checking it raises CheckedChanged, which clears and
                    ' disables the account dropdowns that were just filled.
                    If CBool(dgCodes.DataRows.Item(intResult).Cells("ReversingEntry").Value) Then
                        chkReversingEntry.Checked = True
                    Else
                        chkReversingEntry.Checked = False
                    End If

                End If
            Next
        Catch ex As Exception
            'Throw exception to calling sub
            Throw ex
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelExport.Click

        'Export grid to an Excel spreadsheet
        Dim oExcelExport As New IG_ExcelExport
        ' Exports the grid as it is currently displayed.
        oExcelExport.CreateExcelFileFromXceedGrid(dgCodes)
        oExcelExport = Nothing

    End Sub

    Private Sub GetAccountNumbers()
        Try

            Dim oAccount As New IG_Accounts
            ' Throws, and is rethrown to the caller, if the package dropdown has no selected item.
            Dim intAccountingPackageID As Integer = CInt(CType(ddAccountingPackage.SelectedItem, DataRowView).Item("AccountingPackageID"))

            'Get all account numbers for selected accounting package
            Dim dtAccountsDebit As DataTable
            Dim dtAccountsCredit As DataTable

            ' Each dropdown gets its own copy of the table. Binding both to one data source would
            ' share a single binding position, so choosing a debit account would also move the
            ' credit dropdown.
            dtAccountsDebit = oAccount.GetAccounts(True, False, intAccountingPackageID, True).Copy
            dtAccountsCredit = oAccount.GetAccounts(True, False, intAccountingPackageID, True).Copy

            ddDebitAccount.DataSource = dtAccountsDebit
            ddDebitAccount.DisplayMember = "Descr"
            ddDebitAccount.ValueMember = "AccountNum"

            ddCreditAccount.DataSource = dtAccountsCredit
            ddCreditAccount.DisplayMember = "Descr"
            ddCreditAccount.ValueMember = "AccountNum"

        Catch ex As Exception
            'Throw exception to calling sub
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Event handler, so failures are logged and shown here rather than thrown.
    ''' </summary>
    Private Sub ddAccountingPackage_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddAccountingPackage.SelectedIndexChanged
        Try

            'Get accounts for selected accounting package
            GetAccountNumbers()

        Catch ex As Exception
            'Record the error
            Dim oError As New IG_Error
            oError.ErrorDate = Date.Now.ToString
            oError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oError.StackTrace = ex.StackTrace
            oError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then oError.InnerException = ex.InnerException.ToString
            oError.FormName = Me.Name
            oError.RecordError()

            MessageBox.Show(ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Keeps the account dropdowns in step whenever the check box changes, whether the user clicks
    ''' it or GetSelectedRevItem sets it.
    ''' </summary>
    Private Sub chkReversingEntry_CheckedChanged(sender As Object, e As EventArgs) Handles chkReversingEntry.CheckedChanged
        EnableDisableReversingEntryFields()

    End Sub

    ''' <summary>
    ''' Checking the box blanks and locks both account dropdowns. Unchecking only unlocks them and
    ''' does not bring back earlier values, so the user must pick accounts again before saving.
    ''' </summary>
    Private Sub EnableDisableReversingEntryFields()
        Try
            'If Reversing Entry is Checked then Debit/Credit fields should be blanked out and disabled otherwise, they should be enabled
            If chkReversingEntry.Checked Then
                'disable credit/debit account fields
                ddDebitAccount.SelectedValue = ""
                ddCreditAccount.SelectedValue = ""
                ddDebitAccount.Enabled = False
                ddCreditAccount.Enabled = False
            Else
                'enable credit/debit account fields
                ddDebitAccount.Enabled = True
                ddCreditAccount.Enabled = True
            End If
        Catch ex As Exception
            'Record the error
            Dim oError As New IG_Error
            oError.ErrorDate = Date.Now.ToString
            oError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            oError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oError.StackTrace = ex.StackTrace
            oError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then oError.InnerException = ex.InnerException.ToString
            oError.FormName = Me.Name
            oError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


End Class
