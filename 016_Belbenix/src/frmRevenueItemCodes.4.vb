' Fills and maintains the edit panel of a revenue item form. A selected grid row is copied into
' the edit controls, and the debit account, credit account, class type and QBO class picklists are
' loaded. The QBO class lists are cached per accounting package in mdct_QboClassesByAcctPkgId.
' Changing the accounting package reloads the account lists, refreshes
' mobj_SelectedAccountingPackage and then rebuilds the package-specific fields, in that order. The
' price and renewal formulas are checked by running them against Profile_View. Tax item list
' moves, and unticking a tax type, are gated by IsTaxRevenueItemOnARB, and handlers check
' mbol_InitialLoad so that loading the form does not trigger them.
Imports BelreNo
Imports WelviNo
Imports TeltaTia.QuickBooksOnline

Partial Class frmRevenueItemCodes
    Inherits WC_WindowsForm

#Region "Properties & Methods"

    ''' <summary>
    ''' Copies the cells of the selected grid row into the edit controls. The loop visits every row
    ''' and fills from each selected one, so with several rows selected the last one wins. Money
    ''' cells are formatted as "0.00", so a UnitPrice of 12.5 shows as "12.50". The wait cursor is
    ''' reset in Finally even when the exception is rethrown.
    ''' </summary>
    Private Sub GetSelectedRevItem()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            'CLICK WAS IN DETAIL SECTION SO CAPTURE ROW
            For i As Integer = 0 To dgCodes.DataRows.Count - 1
                'Determine if Row is Selected
                If dgCodes.DataRows(i).IsSelected Then
                    Me.txtItemName.Text = dgCodes.DataRows(i).Cells("ItemName").Value.ToString()
                    Me.txtDescr.Text = dgCodes.DataRows(i).Cells("Descr").Value.ToString()
                    Me.txtUnitPrice.Text = Format(dgCodes.DataRows(i).Cells("UnitPrice").Value, "0.00")
                    Me.txtBaseprice.Text = Format(dgCodes.DataRows(i).Cells("BasePrice").Value, "0.00")
                    Me.txtFlatFee.Text = Format(dgCodes.DataRows(i).Cells("FlatFee").Value, "0.00")
                    If CBool(dgCodes.DataRows(i).Cells("Taxable").Value) Then
                        Me.chkTaxable.Checked = True
                    Else
                        Me.chkTaxable.Checked = False
                    End If
                    If CBool(dgCodes.DataRows(i).Cells("DuesType").Value) Then
                        Me.chkDuesType.Checked = True
                    Else
                        Me.chkDuesType.Checked = False
                    End If
                    If CBool(dgCodes.DataRows(i).Cells("TaxType").Value) Then
                        Me.chkTaxType.Checked = True
                    Else
                        Me.chkTaxType.Checked = False
                    End If
                    Me.txtDefaultServicePeriodDays.Text = dgCodes.DataRows(i).Cells("DefaultServicePeriodDays").Value
                    Me.txtGLAccountNum.Text = dgCodes.DataRows(i).Cells("GLAccountNum").Value.ToString()
                    ' Only the exact text "Debit" selects the debit option; any other value,
                    ' including an empty cell or "debit", selects Credit.
                    If dgCodes.DataRows(i).Cells("NormalBalance").Value.ToString() = "Debit" Then
                        Me.rdoDebit.Checked = True
                        Me.rdoCredit.Checked = False
                    Else
                        Me.rdoDebit.Checked = False
                        Me.rdoCredit.Checked = True
                    End If
                    Me.txtItemNum.Text = dgCodes.DataRows(i).Cells("ItemNum").Value.ToString()
                    ' The cell value is assigned directly and relies on implicit conversion to
                    ' Boolean, unlike the CBool calls around it.
                    Me.chkDeferred.Checked = dgCodes.DataRows(i).Cells("DeferredRevenue").Value
                    If CBool(dgCodes.DataRows(i).Cells("CashBasis").Value) Then
                        Me.chkCashBasis.Checked = True
                    Else
                        Me.chkCashBasis.Checked = False
                    End If
                    Me.txtTaxPercent.Text = dgCodes.DataRows(i).Cells("TaxPercent").Value.ToString()
                    Me.txtTaxFlatAmount.Text = Format(dgCodes.DataRows(i).Cells("TaxFlatAmount").Value, "0.00")
                    'W-000176 | Pledge property
                    If CBool(dgCodes.DataRows(i).Cells("Pledge").Value) Then
                        Me.chkPledge.Checked = True
                    Else
                        Me.chkPledge.Checked = False
                    End If
                    If CBool(dgCodes.DataRows(i).Cells("Inactive").Value) Then
                        Me.chkInactive.Checked = True
                    Else
                        Me.chkInactive.Checked = False
                    End If


                    Me.txtProposal.Text = dgCodes.DataRows(i).Cells("ProposalDescr").Value.ToString()
                    Me.txtFormula.Text = dgCodes.DataRows(i).Cells("ProposalPriceFormula").Value.ToString()
                    Me.txtRenewalFormula.Text = dgCodes.DataRows(i).Cells("ProposalRenewalFormula").Value.ToString()
                    Me.txtAgreement.Text = dgCodes.DataRows(i).Cells("AgreementDescr").Value.ToString()

                    Me.txtProposalURL.Text = dgCodes.DataRows(i).Cells("ProposalURL").Value.ToString()
                    Me.txtAgreementURL.Text = dgCodes.DataRows(i).Cells("AgreementURL").Value.ToString()

                    'INTACCT ADDITIONS
                    Me.ddAccountingPackage.SelectedValue = CInt(dgCodes.DataRows(i).Cells("AccountingPackageID").Value)
                    ' Setting ddAccountingPackage.SelectedValue first can raise its
                    ' SelectedIndexChanged handler, which rebinds both account dropdowns to the
                    ' new package before these values are selected.
                    Me.ddDebitAccount.SelectedValue = dgCodes.DataRows(i).Cells("DebitAccount").Value.ToString()
                    Me.ddCreditAccount.SelectedValue = dgCodes.DataRows(i).Cells("CreditAccount").Value.ToString()
                    Me.txtPercentNotToDefer.Text = dgCodes.DataRows(i).Cells("PercentNotToDefer").Value.ToString()
                    ddRevenueGroup.SelectedValue = CInt(dgCodes.DataRows(i).Cells("RevenueGroupID").Value)
                    ddClassType.SelectedValue = CInt(dgCodes.DataRows(i).Cells("ClassTypeID").Value)

                    ' The QBO class dropdown is rebound for this row's package before QboClassId
                    ' is selected, so the id is looked up among that package's classes.
                    SetupOrTearDownQuickBooksOnline(CInt(dgCodes.DataRows(i).Cells("AccountingPackageID").Value))
                    ddQboClass.SelectedValue = CStr(dgCodes.DataRows(i).Cells("QboClassId").Value)
                End If
            Next
        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Hands the whole grid to IG_ExcelExport, which builds the export file from it.
    ''' </summary>
    Private Sub cmdExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim XE As New IG_ExcelExport()
        '        Call procedure to Export Datagrid to Excel
        XE.CreateExcelFileFromXceedGrid(dgCodes)
        XE = Nothing
    End Sub

    ''' <summary>
    ''' Handles change in tax checkbox
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub chkTaxType_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTaxType.CheckedChanged
        ' Skipped while mbol_InitialLoad is set, so check-state changes made while the form loads
        ' do not run the ARB lookup.
        If Not mbol_InitialLoad Then
            Dim i As Integer = 0
            Dim row As Xceed.Grid.DataRow = Nothing
            ' Finds the first selected row; row stays Nothing when nothing is selected, and then
            ' only the tax amount group is toggled.
            While i <= dgCodes.DataRows.Count - 1
                If dgCodes.DataRows(i).IsSelected Then
                    row = dgCodes.DataRows(i)
                    Exit While
                End If
                i = i + 1
            End While
            ' The tax amount fields can be edited only while the item is marked as a tax type.
            If chkTaxType.Checked Then
                Me.grpTaxAmounts.Enabled = True
            Else
                Me.grpTaxAmounts.Enabled = False
            End If
            If Not row Is Nothing Then
                'We must check if the tax revenue item ids being used by any active ARB subscriptions. If so
                'don't allow changes to this tax revenue item
                If (chkTaxType.Checked = False And (CBool(row.Cells("TaxType").Value))) Then
                    Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                    If Me.IsTaxRevenueItemOnARB(TaxRevenueItemActionEnum.TaxRIModification) Then
                        Me.chkTaxType.Checked = True
                    End If
                End If
                Me.Cursor = System.Windows.Forms.Cursors.Default
            End If

        End If
    End Sub

    Private Sub GetAccountNumbers()
        Try
            Dim objAccounts As New IG_Accounts
            ' Reads the id from the DataRowView behind the selected package, so the package
            ' dropdown must be bound to rows that have an AccountingPackageID column.
            Dim intAccountingPackageID As Integer = CType(ddAccountingPackage.SelectedItem, DataRowView)("AccountingPackageID")
            ' Each dropdown gets its own copy of the accounts table. If both combos were bound to
            ' one table they would share a binding position, and choosing a debit account would
            ' also move the credit selection.
            Dim dt As DataTable = objAccounts.GetAccounts(True, False, intAccountingPackageID, True).Copy()
            Dim dt2 As DataTable = objAccounts.GetAccounts(True, False, intAccountingPackageID, True).Copy()

            Me.ddDebitAccount.DataSource = dt
            Me.ddDebitAccount.DisplayMember = "Descr"
            Me.ddDebitAccount.ValueMember = "AccountNum"

            Me.ddCreditAccount.DataSource = dt2
            Me.ddCreditAccount.DisplayMember = "Descr"
            Me.ddCreditAccount.ValueMember = "AccountNum"
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Binds the class type dropdown to the picklist from WC_ClassTypeManager, showing ClassType
    ''' and storing ClassTypeID.
    ''' </summary>
    Private Sub GetClasseTypes()
        Dim objClass As New WC_ClassTypeManager
        Dim sysClass As New WC_ClassType
        Dim lstClass As New List(Of WC_ClassType)

        Try
            lstClass = objClass.GetClassTypePickList()
            Me.ddClassType.DataSource = lstClass
            Me.ddClassType.DisplayMember = "ClassType"
            Me.ddClassType.ValueMember = "ClassTypeID"
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    'W-004962 | Dynamically populate QBO Class Drop-Down
    Private Sub SetupOrTearDownQuickBooksOnline(ByVal AccountingPackageId As Object)
        'Sets up or tears down the QBO Class Dropdown based on the AccountingPackageID selected
        Dim pkg As WC_AccountingPackage = Nothing
        ' AccountingPackageId is an Object, so this comparison is late-bound. A value of zero or
        ' less leaves pkg as Nothing, and the method exits without changing the dropdown's current
        ' contents.
        If AccountingPackageId > 0 Then
            Dim accountigPackageManager As New WC_AccountingPackageManager
            pkg = accountigPackageManager.GetAccountingPackage(AccountingPackageId)
        End If
        ' Only a package whose PackageType is 4 goes on to load QBO classes.
        If pkg Is Nothing OrElse pkg.PackageType <> 4 Then Exit Sub

        Dim classes As List(Of TeltaTia.QuickBooksOnline.Dto.ClassDto) = GetQuickBooksOnlineClassesPicklistForAccountingPackage(pkg)
        If classes Is Nothing Then
            classes = New List(Of Dto.ClassDto)()
        End If

        ' Keeps the current selection across the rebind. A previous value of Nothing becomes "",
        ' which matches the "-- None --" entry. An id that is not in the new list leaves no
        ' matching item selected.
        Dim previouslySelectedValue As String = ddQboClass.SelectedValue
        ddQboClass.DataSource = classes
        ddQboClass.DisplayMember = "FullyQualifiedName"
        ddQboClass.ValueMember = "Id"
        ddQboClass.SelectedValue = If(previouslySelectedValue Is Nothing, "", previouslySelectedValue)
    End Sub

    'W-004962 | Dynamically populate QBO Class Drop-Down
    ' Passing AccountingPackage object to allow calling this method on the List Tab, where there will 
    ' be an AcctPkg Object that we are looping on.
    Private Function GetQuickBooksOnlineClassesPicklistForAccountingPackage(
        ByVal AccountingPackage As WC_AccountingPackage) As List(Of TeltaTia.QuickBooksOnline.Dto.ClassDto)
        'Get the QBO Classes list or returns an empty list if not applicable for this AcctPkg
        If AccountingPackage Is Nothing OrElse AccountingPackage.PackageType <> 4 Then
            ' Returns QBO classes for a package in dropdown order. An empty list is returned when
            ' there is no package or its PackageType is not 4. When authorization fails, a
            ' one-entry "-- None --" list is returned and is not cached, so the next call tries
            ' again. Otherwise the list holds the active classes sorted by FullyQualifiedName,
            ' with "-- None --" inserted first, and is cached by AccountingPackageID.
            Return New List(Of Dto.ClassDto)() ' Return empty list so we clear the data source
        End If
        ' A cached entry that is Nothing counts as missing, so it is reloaded. A hit returns the
        ' cached list instance itself.
        If mdct_QboClassesByAcctPkgId.ContainsKey(AccountingPackage.AccountingPackageID) AndAlso
            mdct_QboClassesByAcctPkgId(AccountingPackage.AccountingPackageID) IsNot Nothing Then
            Return mdct_QboClassesByAcctPkgId(AccountingPackage.AccountingPackageID)
        End If

        Dim AccountsClient As New SyvaLio.WebAPIClient()
        Dim qboClasses As List(Of TeltaTia.QuickBooksOnline.Dto.ClassDto) = Nothing

        ' The command object's result is converted to Boolean. Classes are requested only when the
        ' package's tokens are valid or were renewed.
        If CType(WC_WindowsFormApplication.GetWPFCommandObject().RenewOrAuthorizeQuickBooksOnlineIfNeccessary _
            (AccountingPackage.AccountingPackageID), Boolean) Then
            'if AcctPkg QBO tokens are successfully validated or renewed, Load Classes from QBO
            qboClasses = AccountsClient.QuickBooksOnline.GetClasses(AccountingPackage.AccountingPackageID) _
                .Where(Function(x) x.Active).ToList()
        Else
            Return New List(Of Dto.ClassDto)() _
                    From {New Dto.ClassDto With {.Id = "", .FullyQualifiedName = "-- None --"}}
        End If
        ' A Nothing result from the client becomes an empty list, so the "-- None --" entry is
        ' still inserted and the empty result is cached.
        If qboClasses Is Nothing Then
            qboClasses = New List(Of Dto.ClassDto)()
        End If

        ' Sorting happens before the insert so that "-- None --" stays at index 0. For example,
        ' active classes "B" and "A" plus an inactive "C" become "-- None --", "A", "B".
        qboClasses = qboClasses.OrderBy(Function(x) x.FullyQualifiedName).ToList()
        qboClasses.Insert(0, New Dto.ClassDto With {.Id = "", .FullyQualifiedName = "-- None --"})

        'Now that we have the Classes (or empty List), store it on this cache so we don't try to 
        '  load it every time.
        mdct_QboClassesByAcctPkgId(AccountingPackage.AccountingPackageID) = qboClasses

        Return qboClasses
    End Function

    ''' <summary>
    ''' Opens the field picker modally and puts the chosen field into the price formula at the
    ''' caret, replacing any selected text. This handler is wired to cmdFieldLookUp.
    ''' </summary>
    Private Sub cmdFieldLookUp2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFieldLookUp.Click
        Dim frm As New frmARCFieldList()

        frm.ShowDialog()

        Me.txtFormula.SelectedText = frm.SelectedField
    End Sub

    ''' <summary>
    ''' Validates the price formula in two stages. IG_SQLValidator runs first. If it accepts the
    ''' text, the formula is run as a select expression, so "UnitPrice * 2" becomes "Select TOP 1
    ''' UnitPrice * 2 From Profile_View ", and the scalar result is thrown away. Any exception is
    ''' logged through IG_Error and shown to the user, and the method returns False.
    ''' </summary>
    Private Function CheckSyntax1() As Boolean
        Dim bolIsValid As Boolean = True
        Dim str As String = txtFormula.Text.Trim()

        Dim objSQLValidator As IG_SQLValidator

        Try

            objSQLValidator = New IG_SQLValidator()
            If Not objSQLValidator.IsValidSQL(str) Then
                bolIsValid = False
            Else
                ' The trimmed formula is placed between "Select TOP 1 " and " From Profile_View ",
                ' so it must be an expression over Profile_View columns.
                Me.SqlCommand1.CommandText = "Select TOP 1 " & str & " From Profile_View "

                Me.SqlConnection1.Open()
                Me.SqlCommand1.ExecuteScalar()
                Me.SqlConnection1.Close()

                bolIsValid = True
            End If


        Catch ex As Exception

            'Record Error
            Dim objError As New IG_Error()

            objError.ErrorDate = Date.Now.ToString()

            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username

            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog

            objError.StackTrace = ex.StackTrace

            objError.ErrorMessage = ex.Message

            If ex.InnerException IsNot Nothing Then
                objError.InnerException = ex.InnerException.ToString()
            End If

            objError.FormName = Me.Name

            objError.RecordError()
            'Record Error End

            bolIsValid = False

            MessageBox.Show(ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Finally
            ' Closes the connection when an exception was raised after Open and before the Close
            ' in the Try block.
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try

        Return bolIsValid
    End Function

    ''' <summary>
    ''' Works the same way as CheckSyntax1, but checks the renewal formula in txtRenewalFormula.
    ''' </summary>
    Private Function CheckSyntax2() As Boolean
        Dim bolIsValid As Boolean = True
        Dim str As String = txtRenewalFormula.Text.Trim()

        Dim objSQLValidator As IG_SQLValidator

        Try

            objSQLValidator = New IG_SQLValidator()
            If Not objSQLValidator.IsValidSQL(str) Then
                bolIsValid = False
            Else
                Me.SqlCommand1.CommandText = "Select TOP 1 " & str & " From Profile_View "

                Me.SqlConnection1.Open()
                Me.SqlCommand1.ExecuteScalar()
                Me.SqlConnection1.Close()

                bolIsValid = True
            End If


        Catch ex As Exception

            'Record Error
            Dim objError As New IG_Error()

            objError.ErrorDate = Date.Now.ToString()

            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username

            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog

            objError.StackTrace = ex.StackTrace

            objError.ErrorMessage = ex.Message

            If ex.InnerException IsNot Nothing Then
                objError.InnerException = ex.InnerException.ToString()
            End If

            objError.FormName = Me.Name

            objError.RecordError()
            'Record Error End

            bolIsValid = False

            MessageBox.Show(ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try

        Return bolIsValid
    End Function

    ''' <summary>
    ''' Shows whether the price formula passed CheckSyntax1. When an exception occurred, the user
    ''' sees both its message and "Syntax Error".
    ''' </summary>
    Private Sub cmdCheckSyntax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCheckSyntax.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        If CheckSyntax1() Then
            MessageBox.Show("Syntax Is Valid")
        Else
            MessageBox.Show("Syntax Error")
        End If

        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is wired to cmdFieldLookUp2 and inserts the chosen field into
    ''' the renewal formula.
    ''' </summary>
    Private Sub cmdFieldLookUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFieldLookUp2.Click
        Dim frm As New frmARCFieldList()

        frm.ShowDialog()

        Me.txtRenewalFormula.SelectedText = frm.SelectedField
    End Sub

    ''' <summary>
    ''' Shows whether the renewal formula passed CheckSyntax2.
    ''' </summary>
    Private Sub cmdCheckSyntax2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCheckSyntax2.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        If CheckSyntax2() Then
            MessageBox.Show("Syntax Is Valid")
        Else
            MessageBox.Show("Syntax Error")
        End If

        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Deferred and cash basis exclude each other. Ticking deferred unticks cash basis and enables
    ''' the percent-not-to-defer field. Unticking deferred disables that field and resets it to "0".
    ''' </summary>
    Private Sub chkDeferred_CheckedChanged(sender As Object, e As EventArgs) Handles chkDeferred.CheckedChanged
        If chkDeferred.Checked = True Then
            chkCashBasis.Checked = False
            txtPercentNotToDefer.Enabled = True
        Else
            txtPercentNotToDefer.Enabled = False
            txtPercentNotToDefer.Text = "0"
        End If
    End Sub

    ''' <summary>
    ''' Ticking cash basis unticks deferred, which raises chkDeferred_CheckedChanged. That handler
    ''' then disables the percent field and sets it to "0".
    ''' </summary>
    Private Sub chkCashBasis_CheckedChanged(sender As Object, e As EventArgs) Handles chkCashBasis.CheckedChanged
        If chkCashBasis.Checked = True Then
            chkDeferred.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Order matters here. The account lists are reloaded first, and tax data is reloaded only
    ''' after the initial load. Then the class dropdown visibility is set, and
    ''' mobj_SelectedAccountingPackage is refreshed before SetupOrTearDownIntacctFields and the QBO
    ''' class setup run. Errors are logged and shown, not rethrown, so a failed change leaves the
    ''' form open.
    ''' </summary>
    Private Sub ddAccountingPackage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles ddAccountingPackage.SelectedIndexChanged
        Try
            'Intacct Integration
            GetAccountNumbers()
            If Not mbol_InitialLoad Then
                LoadTaxData()
            End If
            ShowHideClassDropDown(CInt(CType(ddAccountingPackage.SelectedItem, DataRowView)("AccountingPackageID")))

            ' A package id of zero or less leaves mobj_SelectedAccountingPackage as Nothing.
            Dim AccountingPackageId As Integer = CInt(CType(ddAccountingPackage.SelectedItem, DataRowView)("AccountingPackageID"))
            mobj_SelectedAccountingPackage = Nothing
            If AccountingPackageId > 0 Then
                Dim objAccountingPackage As New WC_AccountingPackageManager
                mobj_SelectedAccountingPackage = objAccountingPackage.GetAccountingPackage(AccountingPackageId)
            End If
            SetupOrTearDownIntacctFields()

            'W-004962 | Dynamically populate QBO Class Drop-Down
            SetupOrTearDownQuickBooksOnline(AccountingPackageId)
        Catch ex As Exception
            'Show Error
            Dim objError As New IG_Error()

            objError.ErrorDate = Date.Now.ToString()

            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username

            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog

            objError.StackTrace = ex.StackTrace

            objError.ErrorMessage = ex.Message

            If ex.InnerException IsNot Nothing Then
                objError.InnerException = ex.InnerException.ToString()
            End If

            objError.FormName = Me.Name

            objError.RecordError()

            MessageBox.Show(ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the tax item dialog for each selected grid row that is taxable. A row that is not
    ''' taxable gets a message instead. With several rows selected, the same dialog instance is
    ''' reloaded and shown once for each row.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
       Handles MenuItem1.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim frm As frmRevenueTaxItems
        Try
            frm = New frmRevenueTaxItems()
            For Each row As Xceed.Grid.DataRow In dgCodes.DataRows
                If row.IsSelected Then
                    If CBool(row.Cells("Taxable").Value) Then
                        frm.RevenueItemNum = CInt(row.Cells("ItemNum").Value)
                        frm.RevenueItemName = row.Cells("ItemName").Value.ToString()
                        frm.AccountingPackageID = CInt(row.Cells("AccountingPackageID").Value)
                        ' LoadTaxData is called after the item number, name and package id are
                        ' set, because the dialog loads data for the values assigned just before
                        ' it.
                        frm.LoadTaxData()
                        frm.ShowDialog()
                    Else
                        MessageBox.Show("The selected revenue item must be taxable in order to associated a tax revenue item to it.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            Next
        Catch ex As Exception
            'Record Error
            Dim objError As New IG_Error()

            objError.ErrorDate = Date.Now.ToString()

            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username

            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog

            objError.StackTrace = ex.StackTrace

            objError.ErrorMessage = ex.Message

            If ex.InnerException IsNot Nothing Then
                objError.InnerException = ex.InnerException.ToString()
            End If

            objError.FormName = Me.Name

            objError.RecordError()

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        ' Moves the selected available tax items one at a time and repeats the ARB check for each
        ' one. Removing the item from the source list also removes it from SelectedItems, which is
        ' what lets the loop finish. The first refusal stops the loop and leaves the remaining
        ' items selected in place.
        While Me.listAvailableTaxItems.SelectedItems.Count <> 0
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            'We must check if the tax revenue item ids being used by any active ARB subscriptions. If so
            'don't allow changes to this tax revenue item
            If Not Me.IsTaxRevenueItemOnARB(TaxRevenueItemActionEnum.TaxRIAssociation) Then
                ' The item is added to the target list before it is removed, so SelectedItems(0)
                ' still refers to the same item on both lines.
                Me.listAddedTaxItems.Items.Add(Me.listAvailableTaxItems.SelectedItems(0))
                Me.listAvailableTaxItems.Items.Remove(Me.listAvailableTaxItems.SelectedItems(0))
            Else
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit While
            End If
        End While
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Mirrors cmdAdd_Click in the other direction, with the dissociation check run for each item
    ''' before it is moved back to the available list.
    ''' </summary>
    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        While Me.listAddedTaxItems.SelectedItems.Count <> 0
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            'We must check if the tax revenue item ids being used by any active ARB subscriptions. If so
            'don't allow changes to this tax revenue item
            If Not Me.IsTaxRevenueItemOnARB(TaxRevenueItemActionEnum.TaxRIDissociation) Then
                Me.listAvailableTaxItems.Items.Add(Me.listAddedTaxItems.SelectedItems(0))
                Me.listAddedTaxItems.Items.Remove(Me.listAddedTaxItems.SelectedItems(0))
            Else
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit While
            End If
        End While
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

#End Region

End Class
