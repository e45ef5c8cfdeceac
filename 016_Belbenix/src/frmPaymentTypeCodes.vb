' Maintains the PaymentTypes table through a grid paired with an editor. LoadCodes queries every
' payment type, and a change of grid selection copies the chosen row into the editor controls.
' SaveCode writes the editor back as an insert or an update, and DeleteCode removes the record.
' Picking an accounting package rebinds the debit and credit account lists and decides whether the
' Intacct department and location fields appear. For an Intacct package those lists are fetched on
' a background thread and handed to the UI thread through BeginInvoke, where results for a package
' no longer selected are discarded.
Imports System.Threading
Imports BelreNo
Imports WelviNo
Imports TelviTo
Imports TelviTo.Intacct.API21

Public Class frmPaymentTypeCodes : Inherits WC_WindowsForm

#Region "Class variables and Properties"

    'Intacct Accounting Package Related Stuff
    Private mobj_IntacctInterfaceForCurrenltlySelectedAccount As WC_Intacct = Nothing
    ''' <summary>
    ''' Set false by the background loader before it fetches, and true only after both departments
    ''' and locations came back. SaveCode writes the Intacct mappings only while this is true, so a
    ''' save made during loading or after a failed load does not touch them.
    ''' </summary>
    Private mbol_IntacctRemoteDataLoaded As Boolean = False
    'End Intacct Accounting Package Related Stuff
    Private mobj_SelectedAccountingPackage As WC_AccountingPackage

    ''' <summary>
    ''' Holds a DateTime tick count, not seconds: the moment the last Intacct failure message was
    ''' shown. It starts at 0, so the first failure that reaches the throttle is displayed.
    ''' </summary>
    Private mbol_ShowedLastIntacctErrorSeconds As Long = 0
#End Region

#Region "Properties"

    ''' <summary>
    ''' True only when a package record is loaded and its PackageType is 3. Every Intacct step in
    ''' this form checks this first. It turns false whenever the package dropdown moves to an ID of
    ''' 0 or below, because the change handler then leaves mobj_SelectedAccountingPackage as
    ''' Nothing.
    ''' </summary>
    Private ReadOnly Property SelectedAccountingPackageIsIntacct() As Boolean
        Get
            Return (mobj_SelectedAccountingPackage IsNot Nothing AndAlso mobj_SelectedAccountingPackage.PackageType = 3)
        End Get
    End Property
#End Region


    ''' <summary>
    ''' Applies the shared form defaults before loading, so the dropdowns and grid are filled on an
    ''' already styled form; the wait cursor covers the database calls.
    ''' </summary>
    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        Dim frmSetUp As New FormSetUp
        frmSetUp.ApplyDefaults(Me)

        Call LoadCodes()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Disposing the form once it closes lets an Intacct loader still running see IsDisposed and
    ''' skip posting its UI update.
    ''' </summary>
    Private Sub frmAffCodes_close(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Reloads the dropdowns and grid from the database and restores the row position. The index of
    ''' the first selected row is remembered before the reload and selected again afterwards if it
    ''' still exists. For example, with row 4 selected and five rows after the reload, row 4 is
    ''' reselected. If a delete leaves four rows (indexes 0 to 3), index 4 is out of range and no
    ''' row is reselected. With nothing selected the index stays 0, so the first row is selected
    ''' whenever the grid has rows.
    ''' </summary>
    Private Sub LoadCodes()
        Try
            Dim intX As Integer
            Dim intSelIndex As Integer

            intX = 0
            intSelIndex = 0

            For intX = 0 To dgCodes.DataRows.Count - 1

                If dgCodes.DataRows(intX).IsSelected = True Then intSelIndex = intX : Exit For
            Next intX

            '//Fill the AccountingPackage dropdown: AccountingPackageID
            Dim dalAccountingPackage As New IG_AccountingPackages()
            ' The package list must be bound before GetAccountNumbers runs, because that method
            ' reads the selected package's ID from this dropdown.
            ddAccountingPackage.DataSource = dalAccountingPackage.GetAccountingPackagesList(0, True, "None")
            ddAccountingPackage.ValueMember = "AccountingPackageID"
            ddAccountingPackage.DisplayMember = "Name"
            dalAccountingPackage = Nothing
            '//End AccountingPackage dropdown


            '//Fill the CC Gateway dropdown
            Dim dalCCGateway As New IG_CCGateway()
            ddCCGateway.DataSource = dalCCGateway.GetCCGateways(True)
            ddCCGateway.ValueMember = "CCGatewayID"
            ddCCGateway.DisplayMember = "Name"
            dalCCGateway = Nothing
            '//End CC Gateway dropdown

            GetAccountNumbers()

            ' Clearing first keeps Fill from adding the query's rows on top of those already held
            ' from the previous load.
            dsCodes.Clear()

            ' The column names here are the cell names GetSelectedRevItem reads, so renaming one
            ' means renaming it there too.
            daCodes.SelectCommand.CommandText = "Select PaymentType, Descr, GLAccountNum, NormalBalance, PaymentTypeID, DebitAccount, CreditAccount, CashBasis, CreditCardType, AccountingPackageID, CCGatewayID, CheckType, CashType, ACHType From PaymentTypes Order By PaymentType ASC"

            daCodes.Fill(dsCodes)
            ' Copies the selected row into the editor before the selection is reset below.
            Call GetSelectedRevItem()

            If dgCodes.DataRows.Count > 0 And intSelIndex <= dgCodes.DataRows.Count - 1 Then

                ' Every row is deselected first, so that only the remembered index ends up
                ' selected.
                For Each row As Xceed.Grid.DataRow In dgCodes.DataRows

                    row.IsSelected = False

                Next

                dgCodes.DataRows(intSelIndex).IsSelected = True

            End If

        Catch ex As Exception

            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Blanks the editor for a new entry. An empty txtPaymentTypeID is what makes SaveCode insert
    ''' rather than update. The normal-balance radios and the package and gateway dropdowns keep
    ''' their current values. With no ID, the Intacct preselection falls back to the placeholder
    ''' item at index 0.
    ''' </summary>
    Private Sub NewCode()
        txtCode.Text = ""
        txtDescr.Text = ""
        txtGLAccount.Text = ""
        txtPaymentTypeID.Text = ""
        ddDebitAccount.Text = ""
        ddCreditAccount.Text = ""
        chkCashBasis.Checked = False
        chkCreditCardType.Checked = False
        chkCheckType.Checked = False
        chkCashType.Checked = False
        chkACHType.Checked = False
        PreselectIntacctDropdownValuesForCurrentPaymentType()
    End Sub

    ''' <summary>
    ''' Builds an IG_PaymentType from the editor and returns the text the caller shows: the result
    ''' of InsertCode or UpdateCode, or the message of any exception, which is also logged through
    ''' IG_Error. A missing dropdown selection or a non-numeric ID makes a cast throw, so that input
    ''' ends in the catch and no later line runs.
    ''' </summary>
    Private Function SaveCode() As String
        Try
            Dim objPayment As New IG_PaymentType

            objPayment.Code = txtCode.Text
            objPayment.Descr = txtDescr.Text
            objPayment.GLAccount = txtGLAccount.Text
            objPayment.DateChanged = Date.Now.ToString
            ' NormalBalance is stored as the radio button's caption text. GetSelectedRevItem
            ' treats only the exact text Debit as debit when reading it back.
            If rdoDebit.Checked = True Then
                objPayment.NormalBalance = rdoDebit.Text
            Else
                objPayment.NormalBalance = rdoCredit.Text
            End If
            ' The account number comes from the bound row's AccountNum column. If nothing is
            ' selected, the cast yields Nothing and indexing it throws.
            objPayment.DebitAccount = CType(ddDebitAccount.SelectedItem, System.Data.DataRowView)("AccountNum").ToString()
            objPayment.CreditAccount = CType(ddCreditAccount.SelectedItem, System.Data.DataRowView)("AccountNum").ToString()
            ' Each of these checkboxes is stored as 1 or 0.
            If chkCashBasis.Checked = True Then
                objPayment.CashBasis = 1
            Else
                objPayment.CashBasis = 0
            End If

            If chkCreditCardType.Checked = True Then
                objPayment.CreditCardType = 1
            Else
                objPayment.CreditCardType = 0
            End If

            objPayment.AccountingPackageID = CInt(CType(ddAccountingPackage.SelectedItem, System.Data.DataRowView)("AccountingPackageID"))
            objPayment.CCGatewayID = CInt(CType(ddCCGateway.SelectedItem, System.Data.DataRowView)("CCGatewayID"))

            If chkCheckType.Checked = True Then
                objPayment.CheckType = 1
            Else
                objPayment.CheckType = 0
            End If

            If chkCashType.Checked = True Then
                objPayment.CashType = 1
            Else
                objPayment.CashType = 0
            End If

            If chkACHType.Checked = True Then
                objPayment.ACHType = 1
            Else
                objPayment.ACHType = 0
            End If


            Dim strResult As String = ""

            ' A blank or whitespace-only ID means a new record. Otherwise the text must parse as
            ' an integer or CType throws.
            If Trim(txtPaymentTypeID.Text) = "" Then
                strResult = objPayment.InsertCode()
            Else
                objPayment.PaymentTypeID = CType(txtPaymentTypeID.Text, Integer)
                strResult = objPayment.UpdateCode()
            End If

            '//Save the default Intacct ID Selections if they changed.
            If (SelectedAccountingPackageIsIntacct AndAlso mbol_IntacctRemoteDataLoaded) Then
                ' Mappings are saved only for an Intacct package whose remote lists finished
                ' loading. An unselected dropdown and the placeholder row both save an empty ID.
                Dim dalPaymentTypes As New WC_PaymentTypesManager
                Dim objSelectedItem As department = CType(ddIntacctDepartments.SelectedItem, department)
                Dim objSelectedLocation As location = CType(ddIntacctLocations.SelectedItem, location)
                Dim strSelectedDepartment = ""
                Dim strSelectedLocation = ""
                If (objSelectedItem IsNot Nothing) Then
                    strSelectedDepartment = objSelectedItem.departmentid
                End If
                If (objSelectedLocation IsNot Nothing) Then
                    strSelectedLocation = objSelectedLocation.locationid
                End If

                ' Both mappings are keyed by objPayment.PaymentTypeID, which is set from
                ' txtPaymentTypeID only on the update path above.
                dalPaymentTypes.SaveIntacctDepartmentIDForPaymentTypeID(objPayment.PaymentTypeID, strSelectedDepartment)
                dalPaymentTypes.SaveIntacctLocationIDForPaymentTypeID(objPayment.PaymentTypeID, strSelectedLocation)
            End If

            Return strResult

        Catch exception As Exception
            ' Logs the failure with user, database, stack trace and form name, then returns the
            ' message so that cmdSave_Click displays it in place of a result.
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = exception.StackTrace
            objError.ErrorMessage = exception.Message
            If exception.InnerException IsNot Nothing Then objError.InnerException = exception.InnerException.ToString()
            objError.FormName = Me.Name
            objError.RecordError()
            Return exception.Message

        End Try
    End Function

    ''' <summary>
    ''' Deletes by the ID in txtPaymentTypeID. With no record loaded the text is empty, the integer
    ''' cast throws, and the returned string is that exception's message after it has been logged.
    ''' </summary>
    Private Function DeleteCode() As String
        Try
            Dim objPayment As New IG_PaymentType

            objPayment.PaymentTypeID = CType(txtPaymentTypeID.Text, Integer)
            Return objPayment.DeleteCode()

        Catch exception As Exception

            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = exception.StackTrace
            objError.ErrorMessage = exception.Message
            If exception.InnerException IsNot Nothing Then objError.InnerException = exception.InnerException.ToString()
            objError.FormName = Me.Name
            objError.RecordError()
            Return exception.Message

        End Try
    End Function

    ''' <summary>
    ''' Discards unsaved edits by reloading everything from the database.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Cursor = Cursors.WaitCursor
        Call LoadCodes()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Me.Cursor = Cursors.WaitCursor
        Call NewCode()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor

        ' The DialogResult is compared by its name, so only a Yes answer proceeds. The result is
        ' shown and the grid reloaded even when SaveCode returned an error message.
        If MessageBox.Show("Are you sure you want to save this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then

            MessageBox.Show(SaveCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Call LoadCodes()

        End If

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Me.Cursor = Cursors.WaitCursor

        ' Three separate Yes answers are required before the delete runs. Any No stops at once and
        ' leaves the data untouched.
        If MessageBox.Show("Deleting this code will also delete all history associated with this code.  Are you sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            If MessageBox.Show("There is a possibility that you will delete valuable history.  Are you STILL sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then

                If MessageBox.Show("Are you ABSOLUTELY sure you want to delete this code and delete all history associated with this code.  Are you STILL sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
                    MessageBox.Show(DeleteCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Call LoadCodes()

                End If
            End If
        End If

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Despite its name, this runs on SelectedRowsChanged. The editor is refreshed first so that
    ''' txtPaymentTypeID holds the new ID before the Intacct mappings for it are looked up.
    ''' </summary>
    Private Sub dgCodes_Click(ByVal sender As Object, ByVal e As EventArgs) Handles dgCodes.SelectedRowsChanged
        Call GetSelectedRevItem()
        PreselectIntacctDropdownValuesForCurrentPaymentType()
    End Sub

    ''' <summary>
    ''' Copies each selected grid row into the editor. Rows are scanned in order, so with several
    ''' selected the last one's values remain. With no row selected the editor keeps its previous
    ''' contents.
    ''' </summary>
    Private Sub GetSelectedRevItem()
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim intX As Integer
            intX = 0

            For intX = 0 To dgCodes.DataRows.Count - 1
                If CType(dgCodes.DataRows(intX), Xceed.Grid.Row).IsSelected = True Then
                    txtCode.Text = CType(dgCodes.DataRows(intX), Xceed.Grid.DataRow).Cells("PaymentType").Value.ToString()
                    txtDescr.Text = CType(dgCodes.DataRows(intX), Xceed.Grid.DataRow).Cells("Descr").Value.ToString()
                    txtGLAccount.Text = CType(dgCodes.DataRows(intX), Xceed.Grid.DataRow).Cells("GLAccountNum").Value.ToString()

                    ' Only the exact text Debit selects the debit radio; any other value,
                    ' including an empty one, selects credit.
                    If CType(dgCodes.DataRows(intX), Xceed.Grid.DataRow).Cells("NormalBalance").Value.ToString() = "Debit" Then
                        rdoDebit.Checked = True
                        rdoCredit.Checked = False
                    Else
                        rdoDebit.Checked = False
                        rdoCredit.Checked = True
                    End If

                    txtPaymentTypeID.Text = CType(dgCodes.DataRows(intX), Xceed.Grid.DataRow).Cells("PaymentTypeID").Value.ToString()
                    If CType(CType(dgCodes.DataRows(intX), Xceed.Grid.DataRow).Cells("CashBasis").Value, Boolean) Then
                        chkCashBasis.Checked = True
                    Else
                        chkCashBasis.Checked = False
                    End If

                    ' Setting these checkboxes raises their CheckedChanged handlers, and ticking
                    ' one unticks the other payment types. Credit card is set before check, cash
                    ' and ACH, so a row with several of those flags true ends up showing only the
                    ' last one set true.
                    If CType(CType(dgCodes.DataRows(intX), Xceed.Grid.DataRow).Cells("CreditCardType").Value, Boolean) Then
                        chkCreditCardType.Checked = True
                    Else
                        chkCreditCardType.Checked = False
                    End If

                    ' The package is set before the debit and credit accounts. Changing it raises
                    ' ddAccountingPackage_SelectedIndexChanged, which rebinds both account lists
                    ' for that package. Setting the accounts first would let that rebinding
                    ' replace them.
                    ddAccountingPackage.SelectedValue = CType(CType(dgCodes.DataRows(intX), Xceed.Grid.DataRow).Cells("AccountingPackageID").Value, Integer)
                    ddDebitAccount.SelectedValue = CType(dgCodes.DataRows(intX), Xceed.Grid.DataRow).Cells("DebitAccount").Value.ToString()
                    ddCreditAccount.SelectedValue = CType(dgCodes.DataRows(intX), Xceed.Grid.DataRow).Cells("CreditAccount").Value.ToString()
                    ddCCGateway.SelectedValue = CType(CType(dgCodes.DataRows(intX), Xceed.Grid.DataRow).Cells("CCGatewayID").Value, Integer)

                    If CType(CType(dgCodes.DataRows(intX), Xceed.Grid.DataRow).Cells("CheckType").Value, Boolean) Then
                        chkCheckType.Checked = True
                    Else
                        chkCheckType.Checked = False
                    End If

                    If CType(CType(dgCodes.DataRows(intX), Xceed.Grid.DataRow).Cells("CashType").Value, Boolean) Then
                        chkCashType.Checked = True
                    Else
                        chkCashType.Checked = False
                    End If

                    If CType(CType(dgCodes.DataRows(intX), Xceed.Grid.DataRow).Cells("ACHType").Value, Boolean) Then
                        chkACHType.Checked = True
                    Else
                        chkACHType.Checked = False
                    End If
                End If
            Next intX
            ' The gateway state is recomputed only after all the type checkboxes have settled.
            EnableDisableCCGatewayDropDown()
        Catch ex As Exception

            Throw ex

        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Exports whatever the grid currently holds through the shared Excel helper.
    ''' </summary>
    Private Sub cmdExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelExport.Click
        Dim objX As New IG_ExcelExport
        objX.CreateExcelFileFromXceedGrid(dgCodes)
        objX = Nothing
    End Sub

    ''' <summary>
    ''' Binds the debit and credit dropdowns to the accounts of the package selected in
    ''' ddAccountingPackage. That dropdown must already have a selected item, or the cast throws.
    ''' Each dropdown gets its own copied DataTable, so the two lists do not share a binding
    ''' position and picking a debit account does not move the credit selection.
    ''' </summary>
    Private Sub GetAccountNumbers()
        Try

            '//Fill the Expense Accounts dropdown
            Dim objAccounts As New IG_Accounts
            Dim intSelectedAccountingPackageID As Integer = CInt(CType(ddAccountingPackage.SelectedItem, DataRowView)("AccountingPackageID"))

            Dim dtExpenseAccounts As DataTable = objAccounts.GetAccounts(True, False, intSelectedAccountingPackageID, True).Copy()
            Dim dtCreditAccounts As DataTable = objAccounts.GetAccounts(True, False, intSelectedAccountingPackageID, True).Copy()

            ddDebitAccount.DataSource = dtExpenseAccounts
            ddDebitAccount.DisplayMember = "Descr"
            ddDebitAccount.ValueMember = "AccountNum"

            ddCreditAccount.DataSource = dtCreditAccounts
            ddCreditAccount.DisplayMember = "Descr"
            ddCreditAccount.ValueMember = "AccountNum"
            '//End Expense Accounts Dropdown


        Catch ex As Exception

            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Runs whenever the package selection changes, including changes made from code such as
    ''' GetSelectedRevItem. The account lists are rebound first. The package record is fetched only
    ''' for a positive ID, so ID 0 leaves mobj_SelectedAccountingPackage as Nothing and the Intacct
    ''' fields are torn down. Errors are logged and shown rather than rethrown.
    ''' </summary>
    Private Sub ddAccountingPackage_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddAccountingPackage.SelectedIndexChanged
        Try

            GetAccountNumbers()

            '//load Additional dropdowns (Locations/Departments) by the selected AccountingPackage.
            Dim intSelectedAccountingPackageID As Integer = CInt(CType(ddAccountingPackage.SelectedItem, DataRowView)("AccountingPackageID"))

            'Reset the Selected Accounting Packages properties
            mobj_SelectedAccountingPackage = Nothing

            If (intSelectedAccountingPackageID > 0) Then

                Dim dalAccountpackages As New WC_AccountingPackageManager
                mobj_SelectedAccountingPackage = dalAccountpackages.GetAccountingPackage(intSelectedAccountingPackageID)
            End If

            SetupOrTearDownIntacctFields()

        Catch exception As Exception

            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = exception.StackTrace
            objError.ErrorMessage = exception.Message
            If exception.InnerException IsNot Nothing Then objError.InnerException = exception.InnerException.ToString()
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(exception.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' The gateway dropdown is enabled only while credit card or ACH is ticked. SaveCode still
    ''' reads its selected item in either state.
    ''' </summary>
    Private Sub EnableDisableCCGatewayDropDown()
        Try
            If chkCreditCardType.Checked = True Or chkACHType.Checked = True Then
                ddCCGateway.Enabled = True
            Else
                ddCCGateway.Enabled = False
            End If
        Catch exception As Exception

            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = exception.StackTrace
            objError.ErrorMessage = exception.Message
            If exception.InnerException IsNot Nothing Then objError.InnerException = exception.InnerException.ToString()
            objError.FormName = Me.Name
            objError.RecordError()
            MessageBox.Show(exception.Message)

        End Try
    End Sub

#Region "Intacct Accounting Package Related Stuff"

    ''' <summary>
    '''     This method should be called whenever an accounting package is chosen.  It depending on the new package's Intaccty-ness, it will set up or tear down the Intacct fields.
    ''' </summary>
    Private Sub SetupOrTearDownIntacctFields()
        ' Each package change restarts from the loading state. Only
        ' HandleIntacctInfoLoadASYNCComplete reveals the dropdowns, and only
        ' HandleIntacctInfoLoadASYNCFailed shows the failure labels.
        Dim boolWasIntactedChosen As Boolean = SelectedAccountingPackageIsIntacct

        'The following shows/hides the fields as appropriate
        Me.lblIntacctDepartments.Visible = boolWasIntactedChosen
        Me.lblLoadingIntacctDepartments.Visible = boolWasIntactedChosen
        Me.lblLoadingIntacctDepartmentsFailed.Visible = False
        Me.ddIntacctDepartments.Visible = False

        'The following shows/hides the fields as appropriate
        Me.lblIntacctLocations.Visible = boolWasIntactedChosen
        Me.lblLoadingIntacctLocations.Visible = boolWasIntactedChosen
        Me.lblLoadingIntacctLocationsFailed.Visible = False
        Me.ddIntacctLocations.Visible = False


        If (boolWasIntactedChosen = False) Then
            ' A loader still running for the earlier package posts a result that the handlers
            ' discard, because the selection is no longer Intacct.
            mobj_IntacctInterfaceForCurrenltlySelectedAccount = Nothing
        Else
            'Setup New Intacct Class
            mobj_IntacctInterfaceForCurrenltlySelectedAccount = New WC_Intacct(mobj_SelectedAccountingPackage.Intacct_CustomerID, mobj_SelectedAccountingPackage.Intacct_UserID, mobj_SelectedAccountingPackage.Intacct_Password)

            'Load remote Intacct data for selected payment type
            Call LoadAllIntacctInfoForSelectedPaymentTypeASYNC()
        End If
    End Sub


    ''' <summary>
    ''' Snapshots the package ID at spawn time and runs the fetch on a background thread, which does
    ''' not keep the process alive on exit. The snapshot is what both completion handlers compare
    ''' against the current selection.
    ''' </summary>
    Private Sub LoadAllIntacctInfoForSelectedPaymentTypeASYNC()
        Dim intSelectedAcctPacIDWhenSpawned As Integer = mobj_SelectedAccountingPackage.AccountingPackageID
        'This line below calls LoadAllIntacctInfoForSelectedPaymentType() it in a thread without blocking to prevent UI freeze
        Dim ChannelAdvisorProductsThread As New Thread(New ThreadStart(Sub() LoadAllIntacctInfoForSelectedPaymentType(intSelectedAcctPacIDWhenSpawned)))
        ChannelAdvisorProductsThread.IsBackground = True
        ChannelAdvisorProductsThread.Start()
    End Sub

    ''' <summary>
    ''' Runs off the UI thread, so it touches no controls. It only calls the Intacct interface and
    ''' then posts the outcome to the UI thread with BeginInvoke. Departments are fetched before
    ''' locations. If either call throws, the failure handler receives the exception and the
    ''' completion handler is not posted.
    ''' </summary>
    Private Sub LoadAllIntacctInfoForSelectedPaymentType(intSelectedAcctPckgIDWhenSpawned As Integer)
        'Note, pass in the selected AcctPckg when spawning the thread, because by the time the thread is done, the user selection would have changed to something else.
        mbol_IntacctRemoteDataLoaded = False            'Assume false until it has been proven true
        Dim List_OfIntacctDepartments As List(Of department)      'This collection will hold the departments from Intacct
        Dim List_OfIntacctLocations As List(Of location)          'This collection will hold the locations from Intacct
        Try
            'Load the Intacct Departments
            List_OfIntacctDepartments = mobj_IntacctInterfaceForCurrenltlySelectedAccount.GetIntacctDepartments(False)
            If (mobj_IntacctInterfaceForCurrenltlySelectedAccount IsNot Nothing) Then
                'Load the Intacct Locations
                List_OfIntacctLocations = mobj_IntacctInterfaceForCurrenltlySelectedAccount.GetIntacctLocations(False)
                mbol_IntacctRemoteDataLoaded = True
            End If

        Catch ex As Exception
            ' The IsDisposed check keeps a late result from being posted to a form that has
            ' already been closed and disposed.
            If Not Me.IsDisposed Then Me.BeginInvoke(New Action(Sub() HandleIntacctInfoLoadASYNCFailed(intSelectedAcctPckgIDWhenSpawned, ex)))
            Exit Sub
        End Try
        If Not Me.IsDisposed Then Me.BeginInvoke(New Action(Sub() HandleIntacctInfoLoadASYNCComplete(List_OfIntacctDepartments, List_OfIntacctLocations, intSelectedAcctPckgIDWhenSpawned)))
    End Sub

    ''' <summary>
    '''     This method handles all the ui stuff needed (after fields are loaded) - in the case of consumer package SHOW the FIELDS
    ''' </summary>
    ''' <param name="Departments"></param>
    ''' <param name="Locations"></param>
    Private Sub HandleIntacctInfoLoadASYNCComplete(Departments As List(Of department), Locations As List(Of location), intSelectedAcctPckgIDWhenSpawned As Integer)
        ' Runs on the UI thread by way of BeginInvoke. For example, a load spawned for package 5
        ' that finishes after the user moved to package 7 compares 5 with 7 and leaves the
        ' controls alone.
        If (mobj_SelectedAccountingPackage Is Nothing OrElse mobj_SelectedAccountingPackage.AccountingPackageID <> intSelectedAcctPckgIDWhenSpawned) Then
            Exit Sub            'Make sure that the data that was just returned is for what is currently selected, if not throw it away.  This prevents the case where a user selects something, then quickly changes it, and results from the first choice because loaded into the second choice's stuff.
        End If
        If (SelectedAccountingPackageIsIntacct = False) Then
            Exit Sub            'Make sure that the data that was just returned is for what is currently selected, if not throw it away.  This prevents the case where a user selects something, then quickly changes it, and results from the coinsumer package is replaced with an intacct package with already loaded data
        End If


        ' The dropdowns are filled before being shown and before preselection, because the
        ' preselection searches their DataSource lists for the stored IDs.
        PopulateIntacctDepartmentDropdown(Departments)
        PopulateIntacctLocationDropdown(Locations)

        'The following shows/hides the fields as appropriate
        Me.ddIntacctDepartments.Visible = True
        Me.lblLoadingIntacctDepartments.Visible = False
        Me.ddIntacctLocations.Visible = True
        Me.lblLoadingIntacctLocations.Visible = False

        PreselectIntacctDropdownValuesForCurrentPaymentType()
    End Sub

    ''' <summary>
    ''' Applies the same staleness checks as the completion handler, then swaps the loading labels
    ''' for failure labels. The dropdowns stay hidden, and the loaded flag stays false, so no
    ''' mapping is saved.
    ''' </summary>
    Private Sub HandleIntacctInfoLoadASYNCFailed(intSelectedAcctPckgIDWhenSpawned As Integer, Optional FailureException As Exception = Nothing)
        If (mobj_SelectedAccountingPackage Is Nothing OrElse mobj_SelectedAccountingPackage.AccountingPackageID <> intSelectedAcctPckgIDWhenSpawned) Then
            Exit Sub            'Make sure that the data that was just returned is for what is currently selected, if not throw it away.  This prevents the case where a user selects something, then quickly changes it, and results from the first choice because loaded into the second choice's stuff.
        End If
        If (SelectedAccountingPackageIsIntacct = False) Then
            Exit Sub            'Make sure that the data that was just returned is for what is currently selected, if not throw it away.  This prevents the case where a user selects a package type indicating to laod intact data and shows the fail message, then before the fail happens another accounting package is selected with no intact, in this case we want to ignore the fail message because it is una expected.
        End If

        Me.lblLoadingIntacctDepartments.Visible = False
        Me.lblLoadingIntacctDepartmentsFailed.Visible = True

        Me.lblLoadingIntacctLocations.Visible = False
        Me.lblLoadingIntacctLocationsFailed.Visible = True

        If (FailureException IsNot Nothing) Then
            ' Divides the tick gap by TicksPerSecond (10,000,000) to get seconds. With the field
            ' at 0 the gap is enormous and the message shows. A second failure 5 seconds later
            ' gives 50,000,000 / 10,000,000 = 5, which is under 20, so it is suppressed. A failure
            ' 25 seconds after the last shown message passes.
            If (DateTime.Now.Ticks - mbol_ShowedLastIntacctErrorSeconds) / TimeSpan.TicksPerSecond >= 20 Then
                mbol_ShowedLastIntacctErrorSeconds = DateTime.Now.Ticks
                'Only show error once every 20 seconds to prevent a DOS if the service is failing
                MessageBox.Show(FailureException.Message)
            End If
        End If
    End Sub

    ''' <summary>
    '''     This method populates the Intacct drop downs with a new item at the top = "-- Select One --".  If no items are to be loaded then it loads only "Select One".
    ''' </summary>
    ''' <param name="Departments"></param>
    Public Sub PopulateIntacctDepartmentDropdown(Departments As List(Of department))
        ' Nothing is treated as an empty list, so the dropdown holds at least the placeholder at
        ' index 0. The placeholder goes into the list passed in, and that list becomes the
        ' DataSource later cast back in PreselectIntacctDropdownValuesForCurrentPaymentType. Its
        ' empty departmentid is what SaveCode stores when no department is chosen.
        If (Departments Is Nothing) Then Departments = New List(Of department)
        Dim ObjSelectDepartment As New department
        ObjSelectDepartment.departmentid = ""
        ObjSelectDepartment.title = "-- Select One --"
        Departments.Insert(0, ObjSelectDepartment)
        ddIntacctDepartments.DataSource = Departments
        ddIntacctDepartments.DisplayMember = "title"
    End Sub

    ''' <summary>
    '''     This method populates the Intacct drop downs with a new item at the top = "-- Select One --".  If no items are to be loaded then it loads only "Select One".
    ''' </summary>
    ''' <param name="Locations"></param>
    Public Sub PopulateIntacctLocationDropdown(Locations As List(Of location))
        ' Mirrors the department version. The placeholder's empty locationid sits at index 0,
        ' which preselection falls back to when no mapping matches.
        If (Locations Is Nothing) Then Locations = New List(Of location)
        Dim objSelectLocation As New location
        objSelectLocation.locationid = ""
        objSelectLocation.name = "-- Select One --"
        Locations.Insert(0, objSelectLocation)
        ddIntacctLocations.DataSource = Locations
        ddIntacctLocations.DisplayMember = "name"
    End Sub

    ''' <summary>
    ''' Selects the stored department and location for the payment type in the editor. A blank or
    ''' non-numeric ID becomes 0, and ID 0 skips the lookups, so a new entry shows the placeholder.
    ''' Each mapping's ExternalID is compared with the items in order; the first match wins, and no
    ''' match keeps index 0. For example, if the saved department ID equals the departmentid at list
    ''' position 3, index 3 is selected. Until the asynchronous load binds the dropdowns they have
    ''' no items, so no index is set.
    ''' </summary>
    Private Sub PreselectIntacctDropdownValuesForCurrentPaymentType()
        If (SelectedAccountingPackageIsIntacct = False) Then
            Exit Sub
        End If

        Dim intPaymentTypeID As Integer = 0
        If (IsNumeric(txtPaymentTypeID.Text)) Then intPaymentTypeID = CInt(txtPaymentTypeID.Text)

        Dim intSelectedDepartmentListBoxIndex As Integer = 0
        Dim intSelectedLocationListBoxIndex As Integer = 0
        If (intPaymentTypeID > 0) Then
            Dim PaymentTypeManager As New WC_PaymentTypesManager

            ' Skips the lookup and cast when the department list has not been bound yet, as
            ' happens when this runs from NewCode or a grid change before loading ends.
            If (ddIntacctDepartments.DataSource IsNot Nothing) Then
                Dim IntaccttDepartmentMapping As WC_ExternalSystemMap = PaymentTypeManager.GetExternalReferenceToIntacctDepartmentForPaymentTypeID(intPaymentTypeID)
                Dim DepartmentsList As List(Of department) = CType(ddIntacctDepartments.DataSource, List(Of department))
                If (IntaccttDepartmentMapping IsNot Nothing AndAlso IntaccttDepartmentMapping.ExternalID IsNot Nothing) Then
                    Dim CurrentID = IntaccttDepartmentMapping.ExternalID
                    For i = 0 To DepartmentsList.Count - 1
                        If (DepartmentsList(i).departmentid = CurrentID) Then
                            intSelectedDepartmentListBoxIndex = i
                            Exit For            'Exit the loop if mapping was found
                        End If
                    Next
                End If
            End If

            If (ddIntacctLocations.DataSource IsNot Nothing) Then
                Dim IntaccttLocationMapping As WC_ExternalSystemMap = PaymentTypeManager.GetExternalReferenceToIntacctLocationForPaymentTypeID(intPaymentTypeID)
                Dim LocationsList As List(Of location) = CType(ddIntacctLocations.DataSource, List(Of location))
                If (IntaccttLocationMapping IsNot Nothing AndAlso IntaccttLocationMapping.ExternalID IsNot Nothing) Then
                    Dim CurrentID = IntaccttLocationMapping.ExternalID
                    For i = 0 To LocationsList.Count - 1
                        If (LocationsList(i).locationid = CurrentID) Then
                            intSelectedLocationListBoxIndex = i
                            Exit For            'Exit the loop if mapping was found
                        End If
                    Next
                End If
            End If
        End If
        'If there is a saved Correct Index, the select the appropriate item in the drop down.
        If (ddIntacctDepartments.Items.Count > 0) Then ddIntacctDepartments.SelectedIndex = intSelectedDepartmentListBoxIndex
        If (ddIntacctLocations.Items.Count > 0) Then ddIntacctLocations.SelectedIndex = intSelectedLocationListBoxIndex
    End Sub

#End Region

    ''' <summary>
    ''' Credit card, check, cash and ACH act as mutually exclusive choices: ticking one unticks the
    ''' other three, and each untick raises that box's own handler. Only the credit card and ACH
    ''' handlers recompute the gateway dropdown. Unticking either of them runs its handler, so the
    ''' gateway state follows every change.
    ''' </summary>
    Private Sub chkCreditCardType_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCreditCardType.CheckedChanged
        EnableDisableCCGatewayDropDown()
        If chkCreditCardType.Checked = True Then
            chkCheckType.Checked = False
            chkCashType.Checked = False
            chkACHType.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Ticking check needs no gateway update of its own. Any credit card or ACH box it unticks
    ''' recalculates the gateway through that box's handler.
    ''' </summary>
    Private Sub chkCheckType_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCheckType.CheckedChanged
        If chkCheckType.Checked = True Then
            chkCreditCardType.Checked = False
            chkCashType.Checked = False
            chkACHType.Checked = False
        End If
    End Sub

    Private Sub chkCashType_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCashType.CheckedChanged
        If chkCashType.Checked = True Then
            chkCheckType.Checked = False
            chkCreditCardType.Checked = False
            chkACHType.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' ACH enables the gateway dropdown just as credit card does, and unticks the other three
    ''' types.
    ''' </summary>
    Private Sub chkACHType_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkACHType.CheckedChanged
        EnableDisableCCGatewayDropDown()
        If chkACHType.Checked = True Then
            chkCheckType.Checked = False
            chkCreditCardType.Checked = False
            chkCashType.Checked = False
        End If
    End Sub

End Class
