' Maintains the table of revenue item codes. It fills the grid from the RevenueItems table and
' fills the dropdowns and tax lists, and it saves, creates or deletes the item shown in the edit
' fields. LoadCodes reloads everything and then reselects the previous grid row by position. A
' change of grid row fills the fields through GetSelectedRevItem. SaveCode inserts when txtItemNum
' is blank and updates otherwise. When the accounting package changes, it first clears the tax
' links between items, then stores the Intacct department and location IDs and rewrites the item's
' tax links from listAddedTaxItems. The button handlers put confirmations around these calls and
' finish with LoadCodes, so the grid always shows what was written.
Option Explicit On
Imports BelreNo
Imports WelviNo
Imports TeltaTia
Imports TelviTo.Intacct.API21

Partial Public Class frmRevenueItemCodes
#Disable Warning IDE1006 ' Naming Styles
    Inherits WC_WindowsForm

    ''' <summary>
    ''' True only when a package object is held and its PackageType is Intacct. Because AndAlso
    ''' stops at the null check, having no selected package gives False instead of throwing.
    ''' </summary>
    Private ReadOnly Property SelectedAccountingPackageIsIntacct As Boolean
        Get
            Return mobj_SelectedAccountingPackage IsNot Nothing AndAlso mobj_SelectedAccountingPackage.PackageType = WelviNo.WC_AccountingPackage.AccountingPackageType.Intacct
        End Get
    End Property


#Region " Combo box data "

    ''' <summary>
    ''' Rebuilds the accounting package and revenue group dropdowns, fills dsCodes from the
    ''' database, restores the grid selection and refreshes the tax lists. Cancel, Save, Delete and
    ''' form load all call it to bring the form back in line with stored data.
    ''' </summary>
    Private Sub LoadCodes()
        Try
            ' Remembers which row index was selected before the reload. If no row is selected the
            ' index stays 0, so the first row gets selected afterwards.
            Dim lint_index As Integer = 0
            Dim mint_RowNum As Integer = 0
            Dim adp As IG_Data

            'loop through rows to find selected row
            For lint_index = 0 To dgCodes.DataRows.Count - 1
                If dgCodes.DataRows(lint_index).IsSelected Then
                    mint_RowNum = lint_index
                    Exit For
                End If
            Next

            Dim lobj_AccountingPackages As New IG_AccountingPackages
            ' The dropdown's DataSource is bound before ValueMember and DisplayMember, and
            ' SaveCode later reads AccountingPackageID from the selected DataRowView.
            ddAccountingPackage.DataSource = lobj_AccountingPackages.GetAccountingPackagesList(0, True, "None")
            ddAccountingPackage.ValueMember = "AccountingPackageID"
            ddAccountingPackage.DisplayMember = "Name"

            lobj_AccountingPackages = Nothing

            Dim lobj_revenueItems As IG_RevenueItem = New IG_RevenueItem()

            lobj_revenueItems.GetRevenueGroupList()

            ddRevenueGroup.DataSource = lobj_revenueItems.GetRevenueGroupList()
            ddRevenueGroup.ValueMember = "RevenueGroupID"
            ddRevenueGroup.DisplayMember = "RevenueGroup"

            lobj_AccountingPackages = Nothing
            GetAccountNumbers()
            GetClasseTypes()

            adp = New IG_Data("")
            ' ISNULL turns a missing DefaultServicePeriodDays into 0 so the grid never holds null
            ' there. Ordering by ItemName fixes the row order that the later index-based
            ' reselection depends on.
            adp.GetDataAdapter("Select ItemName, Descr, UnitPrice, BasePrice, FlatFee, Taxable, " & _
                           "DuesType, GLAccountNum, NormalBalance, ItemNum, DeferredRevenue, DebitAccount, " & _
                           "CreditAccount, CashBasis, TaxType, TaxPercent, TaxFlatAmount, Pledge, Inactive, " & _
                           "ProposalDescr, ProposalPriceFormula, ProposalRenewalFormula, AgreementDescr, ProposalURL, " &
                           "AgreementURL, AccountingPackageID, PercentNotToDefer, RevenueGroupID, ClassTypeID, " &
                           "QboClassId, ISNULL(DefaultServicePeriodDays, 0) AS DefaultServicePeriodDays " &
                           "From RevenueItems Order By ItemName ASC", Nothing, Nothing, CommandType.Text, Nothing).Fill(dsCodes.Tables(0))
            ' The adapter is disposed right after Fill because the filled rows now live in
            ' dsCodes.
            adp.Dispose()

            ' remove all references to deleted code
            GetSelectedRevItem()

            ' reset selected row
            If dgCodes.DataRows.Count > 0 And mint_RowNum <= dgCodes.DataRows.Count - 1 Then
                ' Every row is deselected first so that only the restored row ends up selected.
                For Each r As Xceed.Grid.DataRow In dgCodes.DataRows
                    r.IsSelected = False
                Next
                dgCodes.DataRows(mint_RowNum).IsSelected = True
            End If

            ' chkTaxable here shows the state of the reselected item. Tax lists and the add/remove
            ' buttons are live only for taxable items, which mirrors dgCodes_Click.
            If chkTaxable.Checked Then
                LoadTaxData()
                cmdAdd.Enabled = True
                cmdRemove.Enabled = True
            Else
                listAddedTaxItems.Items.Clear()
                listAvailableTaxItems.Items.Clear()
                cmdAdd.Enabled = False
                cmdRemove.Enabled = False
            End If
        Catch ex As Exception
            ' Rethrown to the caller. None of the shown callers of LoadCodes catch it.
            Throw ex
        End Try

    End Sub


    ''' <summary>
    ''' Clearing txtItemNum is what sends the next SaveCode down the insert branch. Numeric boxes
    ''' are set to "0" so the Double conversions in SaveCode succeed. The debit/credit radios,
    ''' chkTaxType, chkDeferred, the tax amount boxes and the dropdown selections keep their
    ''' previous values.
    ''' </summary>
    Private Sub NewCode()
        'reset form fields
        txtItemName.Text = ""
        txtDescr.Text = ""
        txtUnitPrice.Text = "0"
        txtBaseprice.Text = "0"
        txtFlatFee.Text = "0"
        txtGLAccountNum.Text = ""
        chkTaxable.Checked = False
        chkDuesType.Checked = False
        txtItemNum.Text = ""
        ddDebitAccount.Text = ""
        ddCreditAccount.Text = ""
        chkCashBasis.Checked = False
        chkPledge.Checked = False
        chkInactive.Checked = False
        txtProposal.Text = ""
        txtAgreement.Text = ""
        txtFormula.Text = ""
        txtRenewalFormula.Text = ""
        txtProposalURL.Text = ""
        txtAgreementURL.Text = ""
        txtPercentNotToDefer.Text = "0"
        txtDefaultServicePeriodDays.Text = "0"
        LoadTaxData()
        PreselectIntacctDropdownValuesForCurrentRevenueItem()
    End Sub

    ''' <summary>
    ''' Reads the AccountingPackageID stored for the item and compares it with the new one. For
    ''' example, stored 2 and new 3 gives True. Any exception reaches SaveCode, which returns its
    ''' message.
    ''' </summary>
    Private Function HasAccountingPackageChanged(ByVal intItemNum As Integer, ByVal intNewAccountingPackageID As Integer) As Boolean
        Dim blnHasAccountingPackageChanged As Boolean = False
        Dim intOldAccountingPackageID As Integer
        Try
            Dim adp As New IG_Data("")
            intOldAccountingPackageID = CType(adp.ExecuteScalarCommand("Select AccountingPackageID From RevenueItems Where ItemNum = " & intItemNum.ToString, IG_Data.ExpectedType.NumberType, Nothing, Nothing), Integer)
            adp.Dispose()
            If Not intOldAccountingPackageID = intNewAccountingPackageID Then
                blnHasAccountingPackageChanged = True
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return blnHasAccountingPackageChanged
    End Function

    ''' <summary>
    ''' Counts link rows in RevenueItemTaxItems where this item is the taxable side (ItemNum
    ''' column). One or more rows gives True.
    ''' </summary>
    Private Function HasAssociatedTaxRevenueItems(ByVal intTaxableItemNum As Integer) As Boolean
        Dim blnHasAssociatedTaxRevenueItems As Boolean = False
        Dim intAssociatedTaxRevenueItemsCount As Integer

        Try
            Dim adp As New IG_Data("")
            intAssociatedTaxRevenueItemsCount = CType(adp.ExecuteScalarCommand("Select Count(*) From RevenueItemTaxItems Where ItemNum = " & intTaxableItemNum.ToString, IG_Data.ExpectedType.NumberType, Nothing, Nothing), Integer)
            adp.Dispose()
            If intAssociatedTaxRevenueItemsCount > 0 Then
                blnHasAssociatedTaxRevenueItems = True
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return blnHasAssociatedTaxRevenueItems
    End Function

    ''' <summary>
    ''' Same count as HasAssociatedTaxRevenueItems but from the other side of the link. Here the
    ''' item is the tax item (TaxItemNum column).
    ''' </summary>
    Private Function HasAssociatedTaxableRevenueItems(ByVal intTaxItemNum As Integer) As Boolean
        Dim blnHasAssociatedTaxableRevenueItems As Boolean = False
        Dim intAssociatedTaxableRevenueItemsCount As Integer

        Try
            Dim adp As New IG_Data("")
            intAssociatedTaxableRevenueItemsCount = CType(adp.ExecuteScalarCommand("Select Count(*) From RevenueItemTaxItems Where TaxItemNum = " & intTaxItemNum.ToString, IG_Data.ExpectedType.NumberType, Nothing, Nothing), Integer)
            adp.Dispose()
            If intAssociatedTaxableRevenueItemsCount > 0 Then
                blnHasAssociatedTaxableRevenueItems = True
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return blnHasAssociatedTaxableRevenueItems
    End Function

    ''' <summary>
    ''' Returns the status text that cmdSave_Click shows. Every exception is caught and its message
    ''' returned. For example, "abc" in txtUnitPrice makes the Double conversion throw, and the user
    ''' sees that message instead of a crash.
    ''' </summary>
    Private Function SaveCode() As String
        Dim lobj_codesData As WC_RevenueItemManager = New WC_RevenueItemManager()
        Dim nRevItemNum As Integer = 0

        Try
            ' A blank item number, after trimming, means a new item. Only the insert branch
            ' assigns a number from the database.
            If Trim(txtItemNum.Text) = "" Then
                ' Add a revenue item
                Dim lobj_RevenueItem As WelviNo.WC_RevenueItem = New WelviNo.WC_RevenueItem()
                ' CType from String to Double follows the current culture and throws on blank or
                ' non-numeric text, which ends the save with that exception's message.
                lobj_RevenueItem.BasePrice = CType(txtBaseprice.Text, Double)
                lobj_RevenueItem.UnitPrice = CType(txtUnitPrice.Text, Double)
                lobj_RevenueItem.FlatFee = CType(txtFlatFee.Text, Double)
                lobj_RevenueItem.DateChanged = Date.Now()
                lobj_RevenueItem.DateCreated = Date.Now()
                lobj_RevenueItem.ItemName = txtItemName.Text
                lobj_RevenueItem.Descr = txtDescr.Text
                lobj_RevenueItem.GLAccountNum = txtGLAccountNum.Text

                ' NormalBalance stores the radio button's caption text, so the label wording is
                ' the stored value.
                If rdoDebit.Checked = True Then
                    lobj_RevenueItem.NormalBalance = rdoDebit.Text
                Else
                    lobj_RevenueItem.NormalBalance = rdoCredit.Text
                End If

                lobj_RevenueItem.Taxable = chkTaxable.Checked
                lobj_RevenueItem.DuesType = chkDuesType.Checked
                lobj_RevenueItem.TaxType = chkTaxType.Checked
                lobj_RevenueItem.DeferredRevenue = chkDeferred.Checked
                ' SelectedItem must be a DataRowView with an AccountNum column. With nothing
                ' selected the cast gives Nothing and the indexer throws, which aborts the save.
                lobj_RevenueItem.DebitAccount = CType(ddDebitAccount.SelectedItem, DataRowView)("AccountNum").ToString()
                lobj_RevenueItem.CreditAccount = CType(ddCreditAccount.SelectedItem, DataRowView)("AccountNum").ToString()

                lobj_RevenueItem.CashBasis = chkCashBasis.Checked
                lobj_RevenueItem.TaxFlatAmount = CType(txtTaxFlatAmount.Text, Double)
                lobj_RevenueItem.TaxPercent = CType(txtTaxPercent.Text, Double)

                lobj_RevenueItem.Pledge = chkPledge.Checked
                lobj_RevenueItem.Inactive = chkInactive.Checked

                lobj_RevenueItem.ProposalDescr = txtProposal.Text.Trim()
                lobj_RevenueItem.ProposalPriceFormula = txtFormula.Text.Trim()
                lobj_RevenueItem.ProposalRenewalFormula = txtRenewalFormula.Text.Trim()
                lobj_RevenueItem.AgreementDescr = txtAgreement.Text.Trim()
                lobj_RevenueItem.ProposalURL = txtProposalURL.Text.Trim()
                lobj_RevenueItem.AgreementURL = txtAgreementURL.Text.Trim()
                lobj_RevenueItem.AccountingPackageID = CType(CType(ddAccountingPackage.SelectedItem, DataRowView)("AccountingPackageID"), Integer)
                lobj_RevenueItem.PercentNotToDefer = CType(txtPercentNotToDefer.Text, Double)
                lobj_RevenueItem.RevenueGroupID = CType(CType(ddRevenueGroup.SelectedItem, DataRowView)("RevenueGroupID"), Integer)
                ' DirectCast requires the class type items to be WC_ClassType objects. An empty
                ' selection makes the ClassTypeID access throw.
                lobj_RevenueItem.ClassTypeID = DirectCast(ddClassType.SelectedItem, WelviNo.WC_ClassType).ClassTypeID
                ' QboClassId is taken from the dropdown only when it is visible and has a value;
                ' otherwise an empty string is stored.
                lobj_RevenueItem.QboClassId = If(ddQboClass.Visible AndAlso ddQboClass.SelectedValue IsNot Nothing, ddQboClass.SelectedValue, "")
                ' Unlike the other numeric fields, TryParse does not throw. Text such as "abc"
                ' stores 0 through the ByRef property copy-back.
                Integer.TryParse(txtDefaultServicePeriodDays.Text, lobj_RevenueItem.DefaultServicePeriodDays)

                lobj_codesData.Insert(lobj_RevenueItem, Nothing, Nothing)

                Dim message As String = "Revenue Item Saved"

                ' The new item number is read back from the object after Insert. The tax dialog
                ' and the Intacct save below depend on that number.
                mint_ItemNum = lobj_RevenueItem.ItemNum
                nRevItemNum = lobj_RevenueItem.ItemNum

                lobj_RevenueItem = Nothing

                ' New taxable items can get tax items straight away. The dialog's number, name and
                ' package are set before its LoadTaxData so it loads for this item. ShowDialog
                ' blocks until the user closes it.
                If chkTaxable.Checked Then
                    If MessageBox.Show("You have saved a new taxable revenue item, do you want to associate tax revenue items to it?", "Message",
                            MessageBoxButtons.YesNo, MessageBoxIcon.Question).ToString = "Yes" Then
                        ' Open the Revenue Tax Items code window (really a 2nd step)
                        Dim frmRevTaxItem As New frmRevenueTaxItems()
                        frmRevTaxItem.RevenueItemNum = mint_ItemNum
                        frmRevTaxItem.RevenueItemName = txtItemName.Text
                        frmRevTaxItem.AccountingPackageID = CType(CType(ddAccountingPackage.SelectedItem, DataRowView)("AccountingPackageID"), Integer)
                        frmRevTaxItem.LoadTaxData()
                        frmRevTaxItem.ShowDialog()
                    End If
                End If

            Else
                ' Edit a revenue item
                Dim lobj_RevenueItem As WelviNo.WC_RevenueItem = New WelviNo.WC_RevenueItem()
                ' Edit branch: the item number comes from the read-only identity in txtItemNum,
                ' and CType throws on non-numeric text.
                lobj_RevenueItem.ItemNum = CType(txtItemNum.Text, Integer)
                lobj_RevenueItem.BasePrice = CType(txtBaseprice.Text, Double)
                lobj_RevenueItem.UnitPrice = CType(txtUnitPrice.Text, Double)
                lobj_RevenueItem.FlatFee = CType(txtFlatFee.Text, Double)
                lobj_RevenueItem.DateChanged = Date.Now()
                lobj_RevenueItem.DateCreated = Date.Now()
                lobj_RevenueItem.ItemName = txtItemName.Text
                lobj_RevenueItem.Descr = txtDescr.Text
                lobj_RevenueItem.GLAccountNum = txtGLAccountNum.Text

                If rdoDebit.Checked = True Then
                    lobj_RevenueItem.NormalBalance = rdoDebit.Text
                Else
                    lobj_RevenueItem.NormalBalance = rdoCredit.Text
                End If

                lobj_RevenueItem.Taxable = chkTaxable.Checked
                lobj_RevenueItem.DuesType = chkDuesType.Checked
                lobj_RevenueItem.TaxType = chkTaxType.Checked
                lobj_RevenueItem.DeferredRevenue = chkDeferred.Checked
                lobj_RevenueItem.DebitAccount = CType(ddDebitAccount.SelectedItem, DataRowView)("AccountNum").ToString()
                lobj_RevenueItem.CreditAccount = CType(ddCreditAccount.SelectedItem, DataRowView)("AccountNum").ToString()
                lobj_RevenueItem.CashBasis = chkCashBasis.Checked
                lobj_RevenueItem.TaxFlatAmount = CType(txtTaxFlatAmount.Text, Double)
                lobj_RevenueItem.TaxPercent = CType(txtTaxPercent.Text, Double)

                lobj_RevenueItem.Pledge = chkPledge.Checked
                lobj_RevenueItem.Inactive = chkInactive.Checked
                lobj_RevenueItem.ProposalDescr = txtProposal.Text.Trim()
                lobj_RevenueItem.ProposalPriceFormula = txtFormula.Text.Trim()
                lobj_RevenueItem.ProposalRenewalFormula = txtRenewalFormula.Text.Trim()
                lobj_RevenueItem.AgreementDescr = txtAgreement.Text.Trim()
                lobj_RevenueItem.ProposalURL = txtProposalURL.Text.Trim()
                lobj_RevenueItem.AgreementURL = txtAgreementURL.Text.Trim()
                lobj_RevenueItem.AccountingPackageID = CType(CType(ddAccountingPackage.SelectedItem, DataRowView)("AccountingPackageID"), Integer)
                lobj_RevenueItem.PercentNotToDefer = CType(txtPercentNotToDefer.Text, Double)
                lobj_RevenueItem.RevenueGroupID = CType(CType(ddRevenueGroup.SelectedItem, DataRowView)("RevenueGroupID"), Integer)
                lobj_RevenueItem.ClassTypeID = DirectCast(ddClassType.SelectedItem, WelviNo.WC_ClassType).ClassTypeID
                lobj_RevenueItem.QboClassId = If(ddQboClass.Visible AndAlso ddQboClass.SelectedValue IsNot Nothing, ddQboClass.SelectedValue, "")
                Integer.TryParse(txtDefaultServicePeriodDays.Text, lobj_RevenueItem.DefaultServicePeriodDays)
                nRevItemNum = lobj_RevenueItem.ItemNum

                ' This check has to run before Update. HasAccountingPackageChanged compares with
                ' the stored row, and after Update the two values would match and hide the change.
                Dim intNewAccountingPackageID As Integer = lobj_RevenueItem.AccountingPackageID
                If HasAccountingPackageChanged(lobj_RevenueItem.ItemNum, intNewAccountingPackageID) Then
                    ' Taxable is tested before TaxType, so an item flagged as both only has its
                    ' taxable-side links examined. Declining returns "Save aborted." before
                    ' Update, leaving the stored item unchanged.
                    If lobj_RevenueItem.Taxable Then
                        If HasAssociatedTaxRevenueItems(lobj_RevenueItem.ItemNum) Then
                            If MessageBox.Show("The taxable Revenue Item you have selected to change Accounting Packages is associated with one or more tax type Revenue Items that have the old Accounting Package.  Saving this change will remove those associations.  Do you want to proceed?", "Warning",
                                    MessageBoxButtons.YesNo, MessageBoxIcon.Question).ToString = "Yes" Then
                                Dim lobj_RevenueTaxItem As IG_RevenueTaxItem = New IG_RevenueTaxItem()
                                lobj_RevenueTaxItem.DeleteMultipleRevenueItemTaxItemsByTaxableItemNum(lobj_RevenueItem.ItemNum)
                            Else
                                Return "Save aborted."
                            End If
                        End If
                    ElseIf lobj_RevenueItem.TaxType Then
                        If HasAssociatedTaxableRevenueItems(lobj_RevenueItem.ItemNum) Then
                            If MessageBox.Show("The tax type Revenue Item you have selected to change Accounting Packages is associated with one or more taxable Revenue Items that have the old Accounting Package.  Saving this change will remove those associations.  Do you want to proceed?", "Warning",
                                    MessageBoxButtons.YesNo, MessageBoxIcon.Question).ToString = "Yes" Then
                                Dim lobj_RevenueTaxItem As IG_RevenueTaxItem = New IG_RevenueTaxItem()
                                lobj_RevenueTaxItem.DeleteMultipleRevenueItemTaxItemsByTaxItemNum(lobj_RevenueItem.ItemNum)
                            Else
                                Return "Save aborted."
                            End If
                        End If
                    End If
                End If

                ' Update runs only after any link cleanup the user agreed to above.
                lobj_codesData.Update(lobj_RevenueItem, Nothing, Nothing)

                mint_ItemNum = CType(txtItemNum.Text, Integer)
                lobj_RevenueItem = Nothing
            End If


            ' Runs for both insert and edit, keyed by nRevItemNum. Department and location are
            ' saved only when the package is Intacct and the remote lists have loaded. An empty
            ' selection stores an empty ID.
            If SelectedAccountingPackageIsIntacct AndAlso mbol_IntacctRemoteDataLoaded Then
                Dim dept As department = DirectCast(ddIntacctDepartments.SelectedItem, department)
                Dim loc As location = DirectCast(ddIntacctLocations.SelectedItem, location)

                Dim intacctDeptId = ""
                Dim intacctLocId = ""

                If dept IsNot Nothing Then
                    intacctDeptId = dept.departmentid
                End If
                If loc IsNot Nothing Then
                    intacctLocId = loc.locationid
                End If

                lobj_codesData.SaveIntacctDepartmentIDForRevenueItemNum(nRevItemNum, intacctDeptId)
                lobj_codesData.SaveIntacctLocationIDForRevenueItemNum(nRevItemNum, intacctLocId)
            End If

            'save all added tax items
            'insert all added tax items
            If chkTaxable.Checked Then
                ' Tax links are rewritten as a whole: the previously assigned set is deleted, then
                ' each entry in listAddedTaxItems is inserted for mint_RevenueItemNum.
                Dim objTax As Object
                Dim obj_taxItem As New IG_RevenueTaxItem

                'delete each mary_AssignedTaxItems if mary_AssignedTaxItems is not nothing
                If mary_AssignedTaxItems IsNot Nothing Then
                    obj_taxItem.ItemNum = mint_RevenueItemNum
                    obj_taxItem.DeleteMultipleRevenueItemTaxItems(mary_AssignedTaxItems)
                End If

                'insert values from list box
                For Each objTax In listAddedTaxItems.Items
                    ' parse taxnum from list box
                    Dim ary_Str() As String
                    ' The tax item number is the first space-separated token of the list entry's
                    ' text. For example, "12 Sales Tax" gives 12. A non-numeric first token makes
                    ' CInt throw, and the exception's message is returned.
                    ary_Str = objTax.ToString().Split(" ".ToCharArray())

                    obj_taxItem.ItemNum = mint_RevenueItemNum
                    obj_taxItem.TaxItemNum = CInt(ary_Str(0))
                    ' One IG_RevenueTaxItem object is reused; its TaxItemNum is overwritten before
                    ' each insert.
                    obj_taxItem.InsertRevenueItemTaxItem()
                Next
            End If
            Return "Revenue Item Saved"
        Catch ex As Exception
            Return ex.Message
        End Try

    End Function

    ''' <summary>
    ''' Removes the item's tax links after confirmation, then deletes the item and returns the
    ''' delete call's status text. Declining a confirmation returns "Save aborted." with nothing
    ''' deleted. A blank txtItemNum makes CInt throw, which goes to the logging handler.
    ''' </summary>
    Private Function DeleteCode() As String
        Try
            If chkTaxable.Checked Then
                If HasAssociatedTaxRevenueItems(CInt(txtItemNum.Text)) Then
                    If MessageBox.Show("The taxable Revenue Item you have selected to delete is associated with one or more tax type Revenue Items.  Deleting this Revenue Item will remove those associations.  Do you want to proceed?", "Warning",
                                    MessageBoxButtons.YesNo, MessageBoxIcon.Question).ToString = "Yes" Then
                        Dim lobj_RevenueTaxItem As IG_RevenueTaxItem = New IG_RevenueTaxItem()
                        lobj_RevenueTaxItem.DeleteMultipleRevenueItemTaxItemsByTaxableItemNum(CInt(txtItemNum.Text))
                    Else
                        Return "Save aborted."
                    End If
                End If
            ElseIf chkTaxType.Checked Then
                If HasAssociatedTaxableRevenueItems(CInt(txtItemNum.Text)) Then
                    If MessageBox.Show("The tax type Revenue Item you have selected to delete is associated with one or more taxable Revenue Items.  Deleting this Revenue Item will remove those associations.  Do you want to proceed?", "Warning",
                            MessageBoxButtons.YesNo, MessageBoxIcon.Question).ToString = "Yes" Then
                        Dim lobj_RevenueTaxItem As IG_RevenueTaxItem = New IG_RevenueTaxItem()
                        lobj_RevenueTaxItem.DeleteMultipleRevenueItemTaxItemsByTaxItemNum(CInt(txtItemNum.Text))
                    Else
                        Return "Save aborted."
                    End If
                End If
            End If
            ' The item itself is deleted only after any link rows, so no link rows point at the
            ' removed item.
            Dim lobj_RevenueItem As IG_RevenueItem
            lobj_RevenueItem = New IG_RevenueItem()
            lobj_RevenueItem.ItemNum = CInt(txtItemNum.Text)
            Return lobj_RevenueItem.DeleteCode()
        Catch ex As Exception
            'log error
            Dim lobj_Error As IG_Error
            ' Failures are recorded with user, database, stack and form name before the message is
            ' returned for display.
            lobj_Error = New IG_Error()
            lobj_Error.ErrorDate = Date.Now.ToString
            lobj_Error.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Error.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobj_Error.StackTrace = ex.StackTrace
            lobj_Error.ErrorMessage = ex.Message
            ' InnerException is optional, so it is recorded only when present.
            If ex.InnerException IsNot Nothing Then
                lobj_Error.InnerException = ex.InnerException.ToString
            End If
            lobj_Error.FormName = Me.Name
            lobj_Error.RecordError()
            Return ex.Message
        End Try

    End Function

#End Region

#Region " Menu and Buttons "

    ''' <summary>
    ''' Cancel discards edits by reloading from the database rather than by restoring field values.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object,
                                ByVal e As System.EventArgs) Handles cmdCancel.Click

        'set mouse to wait cursor
        Me.Cursor = Cursors.WaitCursor
        LoadCodes()
        'set mouse back to default
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Clears the fields for a new entry; nothing is written until Save.
    ''' </summary>
    Private Sub cmdNew_Click(ByVal sender As System.Object,
                             ByVal e As System.EventArgs) Handles cmdNew.Click
        'set mouse to wait cursor
        Me.Cursor = Cursors.WaitCursor
        NewCode()
        'set mouse back to default
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Asks for confirmation, checks each non-empty formula, then saves and reloads. The cursor is
    ''' reset before each early Return because Return skips the reset at the end.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object,
                              ByVal e As System.EventArgs) Handles cmdSave.Click
        'set mouse to wait cursor
        Me.Cursor = Cursors.WaitCursor
        If MessageBox.Show("Are you sure you want to save this code?", "Message",
            MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then

            If txtFormula.Text.Trim() <> "" Then
                ' A failed formula check stops the handler before SaveCode, so nothing is written.
                If Not CheckSyntax1() Then
                    MessageBox.Show("Proposal Price Formula Syntax is Incorrect.  No records were saved.", "Message", MessageBoxButtons.OK,
                        MessageBoxIcon.Warning)
                    Me.Cursor = Cursors.Default
                    Return
                End If
            End If

            If txtRenewalFormula.Text.Trim() <> "" Then
                If Not CheckSyntax2() Then
                    MessageBox.Show("Proposal Renewal Formula Syntax is Incorrect.  No records were saved.", "Message", MessageBoxButtons.OK,
                        MessageBoxIcon.Warning)
                    Me.Cursor = Cursors.Default
                    Return
                End If
            End If

            ' The grid is reloaded whatever SaveCode returned, including "Save aborted." or an
            ' error message.
            MessageBox.Show(SaveCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            LoadCodes()
        End If
        'set mouse back to default
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        'set mouse to wait cursor
        Me.Cursor = Cursors.WaitCursor

        ' Stays True unless the IsTaxRevenueItemOnARB check below blocks the delete. A blocked
        ' delete ends here with no message from this handler.
        Dim blnConform As Boolean = True

        If chkTaxable.Checked Then
            'set mouse to wait cursor
            Me.Cursor = Cursors.WaitCursor
            ' The enum value tells the check whether the item is being deleted as a taxable item
            ' or as a tax item.
            If IsTaxRevenueItemOnARB(TaxRevenueItemActionEnum.TaxableRIDeletion) Then
                blnConform = False
            End If
        ElseIf chkTaxType.Checked Then
            'set mouse to wait cursor
            Me.Cursor = Cursors.WaitCursor
            If IsTaxRevenueItemOnARB(TaxRevenueItemActionEnum.TaxRIDeletion) Then
                blnConform = False
            End If
        End If
        'set mouse back to default
        Me.Cursor = Cursors.Default

        If blnConform Then
            ' Deletion needs three Yes answers in a row; any No leaves the item untouched.
            If MessageBox.Show("Deleting this code will also delete all history associated with this code.  Are you sure you want to delete this code?", "Message",
                    MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
                If MessageBox.Show("It is Almost ALWAYS better to flag a Revenue Item as inactive rather than delete it because all history is preserved.  Are you STILL sure you want to delete this code?", "Message",
                    MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
                    If MessageBox.Show("Are you ABSOLUTELY sure you want to delete this code and delete all history associated with this code.  Are you STILL sure you want to delete this code?", "Message",
                                MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
                        MessageBox.Show(DeleteCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        LoadCodes()
                    End If
                End If
            End If
        End If

        'set mouse back to default
        Me.Cursor = Cursors.Default

    End Sub

#End Region

#Region " Grid Code "

    ''' <summary>
    ''' Applies form defaults, loads data, and then sets control visibility and layout from the
    ''' database kind and the product licenses.
    ''' </summary>
    Private Sub frm_Load(ByVal sender As System.Object,
                         ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        ' mbol_InitialLoad is True only while the setup steps run and is cleared once they finish.
        mbol_InitialLoad = True

        'set form defaults
        Dim lobj_FormSetup As FormSetUp = New FormSetUp
        lobj_FormSetup.ApplyDefaults(Me)

        'load combo boxes and grid
        LoadCodes()

        dgCodes.ContextMenu = ContextMenu1


        ' Outside the internal database the revenue group picker and its label are hidden. Inside
        ' it, the Intacct department and location controls are laid out in two columns.
        If Not WC_WelraNoUtilities.IsInternalCorpDatabase() Then
            ddRevenueGroup.Visible = False
            Label28.Visible = False
        Else
            ' Department column starts at X 314; the location column starts at 314 + 173 + 5 =
            ' 492, giving two 173-pixel columns with a 5-pixel gap. Dropdown lists open 300 wide.
            Dim controlWidth As Integer = 173
            Dim deptCol_X As Integer = 314
            Dim locationCol_X As Integer = deptCol_X + controlWidth + 5

            lblIntacctDepartments.Location = New System.Drawing.Point(deptCol_X, lblIntacctDepartments.Location.Y)
            lblIntacctDepartments.Width = controlWidth

            lblLoadingIntacctDepartments.Location = New System.Drawing.Point(deptCol_X, lblLoadingIntacctDepartments.Location.Y)
            lblLoadingIntacctDepartments.Width = controlWidth

            lblLoadingIntacctDepartmentsFailed.Location = New System.Drawing.Point(deptCol_X, lblLoadingIntacctDepartmentsFailed.Location.Y)
            lblLoadingIntacctDepartmentsFailed.Width = controlWidth

            ddIntacctDepartments.Location = New System.Drawing.Point(deptCol_X, ddIntacctDepartments.Location.Y)
            ddIntacctDepartments.Width = controlWidth
            ddIntacctDepartments.DropDownWidth = 300

            lblIntacctLocations.Location = New System.Drawing.Point(locationCol_X, lblIntacctLocations.Location.Y)
            lblIntacctLocations.Width = controlWidth

            lblLoadingIntacctLocations.Location = New System.Drawing.Point(locationCol_X, lblLoadingIntacctLocations.Location.Y)
            lblLoadingIntacctLocations.Width = controlWidth

            lblLoadingIntacctLocationsFailed.Location = New System.Drawing.Point(locationCol_X, lblLoadingIntacctLocationsFailed.Location.Y)
            lblLoadingIntacctLocationsFailed.Width = controlWidth

            ddIntacctLocations.Location = New System.Drawing.Point(locationCol_X, ddIntacctLocations.Location.Y)
            ddIntacctLocations.Width = controlWidth
            ddIntacctLocations.DropDownWidth = 300
        End If

        MenuItem1.Visible = False

        mbol_InitialLoad = False
        Me.Cursor = Cursors.Default

        Dim licenseManager As WC_ProductLicenseManager = WC_WindowsFormApplication.GetProductLicenseManager()

        ' With this license the pledge and deferred boxes are hidden, and chkTaxType and
        ' chkInactive move to fixed spots on row Y 110.
        If licenseManager.HasSyvaTixCore() Then
            chkPledge.Visible = False
            chkDeferred.Visible = False

            chkTaxType.Location = New Point(121, 110)
            chkInactive.Location = New Point(385, 110)
        End If

        ' The EVRATOR admin flag keeps chkDeferred visible even without the deferred revenue license.
        If Not licenseManager.HasDeferredRevenueItems() AndAlso Not WC_ApplicationManager.ApplicationInstance.IsEvratorAdmin Then
            chkDeferred.Visible = False
        End If

        ' Hiding chkPledge moves chkInactive into its place. This runs after the block above, so
        ' it can move chkInactive again.
        If Not licenseManager.HasPledges() AndAlso Not WC_ApplicationManager.ApplicationInstance.IsEvratorAdmin Then
            chkPledge.Visible = False
            chkInactive.Location = chkPledge.Location
        End If

    End Sub

    ''' <summary>
    ''' Runs on each change of grid selection. GetSelectedRevItem runs first so that the Intacct
    ''' preselection and the chkTaxable test below see the newly selected item.
    ''' </summary>
    Private Sub dgCodes_Click(ByVal sender As System.Object,
                              ByVal e As System.EventArgs) Handles dgCodes.SelectedRowsChanged

        GetSelectedRevItem()
        PreselectIntacctDropdownValuesForCurrentRevenueItem()

        If chkTaxable.Checked Then
            LoadTaxData()
            cmdAdd.Enabled = True
            cmdRemove.Enabled = True
        Else
            listAddedTaxItems.Items.Clear()
            listAvailableTaxItems.Items.Clear()
            cmdAdd.Enabled = False
            cmdRemove.Enabled = False
        End If

    End Sub

#End Region

#Region " Close code "

    ''' <summary>
    ''' The form is disposed once its Closed event fires.
    ''' </summary>
    Private Sub frmAffCodes_close(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        MyBase.Dispose()
    End Sub

#End Region

End Class
