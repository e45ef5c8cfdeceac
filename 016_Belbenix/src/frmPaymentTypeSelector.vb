''' <summary>
''' A dialog for picking an accounting package and then one of that package's payment types, with
''' the chosen payment type returned through read-only properties. On load it fills the package
''' list, takes the first package and binds that package's payment types. After that, each change of
''' package reloads the payment-type list. A flag set at the end of load stops the package selection
''' handler from querying before setup is finished. OK and Cancel set the dialog result before
''' closing, so the caller reads PaymentTypeID and PaymentType after ShowDialog returns.
''' </summary>
Public Class frmPaymentTypeSelector
    Inherits WC_WindowsForm
    Private mint_PaymentTypeID As Integer = 0
    ''' <summary>
    ''' Stays False while Load binds the package list, because that binding raises
    ''' SelectedIndexChanged before payment types are loaded.
    ''' </summary>
    Private mbol_InitialSetupComplete As Boolean = False
    Public ReadOnly Property PaymentTypeID As Integer
        Get
            ' With no selected row, such as an empty or unbound list, the ID is 0 instead of a
            ' cast failure.
            If ddPaymentType.SelectedItem Is Nothing Then
                Return 0
            End If
            Return CInt(DirectCast(ddPaymentType.SelectedItem, DataRowView)("PaymentTypeID"))
        End Get
    End Property
    Public ReadOnly Property PaymentType As String
        Get
            ' Gives an empty string rather than Nothing when no row is selected.
            If ddPaymentType.SelectedItem Is Nothing Then
                Return ""
            End If
            Return DirectCast(ddPaymentType.SelectedItem, DataRowView)("PaymentType").ToString
        End Get
    End Property
    Private Sub frmPaymentTypeSelector_Load(sender As Object, e As EventArgs) Handles Me.Load

        Me.Cursor = Cursors.WaitCursor
        Try
            ''Pull together the list of available aplications
            Dim loAct As New IG_AccountingPackages
            Dim lodt_lists As New DataTable
            lodt_lists = loAct.GetAccountingPackagesList(0, True, "None")
            ' If no packages come back, neither list is bound, so both properties later return 0
            ' and "".
            If lodt_lists.Rows.Count > 0 Then
                ddAccountingPackage.DataSource = lodt_lists
                ddAccountingPackage.ValueMember = "AccountingPackageID"
                ddAccountingPackage.DisplayMember = "Name"
                ' The first package becomes the default, and its payment types are loaded here
                ' directly because the change handler is still blocked by the flag.
                ddAccountingPackage.SelectedIndex = 0
                'Select the default value.
                Dim lint_AccountingPackageID As Integer = CInt(DirectCast(ddAccountingPackage.SelectedItem, DataRowView)("AccountingPackageID"))
                Dim loPayType As New IG_PaymentType
                Dim ldt_payment As DataTable = loPayType.GetPaymentTypes(False, lint_AccountingPackageID, Nothing)
                ddPaymentType.DataSource = ldt_payment
                ddPaymentType.DisplayMember = "PaymentType"
                ddPaymentType.ValueMember = "PaymentTypeID"
                ddPaymentType.SelectedIndex = 0
            End If
            ' Set only after both lists bind; if anything above throws, the flag stays False and
            ' later package changes never reload payment types.
            mbol_InitialSetupComplete = True
        Catch ex As Exception
            ' The error record collects the time, user, database, stack, inner exception and form
            ' name before RecordError stores it, and the user sees only the message.
            Dim loError As New IG_Error
            loError.ErrorDate = DateTime.Now.ToString
            loError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            loError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            loError.StackTrace = ex.StackTrace
            loError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                loError.InnerException = ex.InnerException.ToString
            End If
            loError.FormName = Me.Name
            loError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Placed after the Try so the cursor resets on both success and failure.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        ' The dialog result is what tells the caller whether to read the selection properties.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub ddAccountingPackage_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddAccountingPackage.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            If mbol_InitialSetupComplete Then
                ' Unbinding first clears the previous package's rows before the new table is
                ' attached.
                ddPaymentType.DataSource = Nothing
                Dim lint_AccountingPackageID As Integer = CInt(DirectCast(ddAccountingPackage.SelectedItem, DataRowView)("AccountingPackageID"))
                Dim loPayType As New IG_PaymentType
                Dim ldt_payment As DataTable = loPayType.GetPaymentTypes(False, lint_AccountingPackageID, Nothing)
                ddPaymentType.DataSource = ldt_payment
                ddPaymentType.DisplayMember = "PaymentType"
                ddPaymentType.ValueMember = "PaymentTypeID"
                ddPaymentType.SelectedIndex = 0
            End If
        Catch ex As Exception
            Dim loError As New IG_Error
            loError.ErrorDate = DateTime.Now.ToString
            loError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            loError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            loError.StackTrace = ex.StackTrace
            loError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                loError.InnerException = ex.InnerException.ToString
            End If
            loError.FormName = Me.Name
            loError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
End Class
