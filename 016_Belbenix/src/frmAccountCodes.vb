Option Explicit On
Option Strict Off
Imports BelreNo
Imports WelviNo
''' <summary>
''' Form for maintaining the Accounts table. The grid lists every account row, and clicking a row
''' copies it into the edit fields. Save, Delete and Cancel each finish by calling LoadCodes, so the
''' grid and fields are refilled from the database. The link labels open related import, bank and
''' checkbook forms under the same MDI parent.
''' </summary>
Public Class frmAccountCodes

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The wait cursor is restored only at the end of Load, after the lists, the codes and the
        ' link visibility are all set up.
        Me.Cursor = Cursors.WaitCursor

        Dim setup As New FormSetUp
        setup.ApplyDefaults(Me)

        Dim igAccountingPackageManager As IG_AccountingPackages = New IG_AccountingPackages
        Dim IgQBO As New BelreNo.WC_AccountingPackageManager
        ' The package list must be bound, with its ValueMember set, before LoadCodes runs.
        ' LoadCodes sets SelectedValue from the first row, and that only picks an item once
        ' DataSource and ValueMember are in place.
        ddAccountingPackage.DataSource = igAccountingPackageManager.GetAccountingPackagesList(0, True, "None")
        ddAccountingPackage.ValueMember = "AccountingPackageID"
        ddAccountingPackage.DisplayMember = "Name"

        Dim igCheckbooks As New IG_Checkbooks
        ' The checkbook list has the same ordering need. It must be bound with CheckbookID as
        ' ValueMember before LoadCodes or NewCode set SelectedValue.
        ddCheckbook.DataSource = igCheckbooks.GetCheckbooks(True)
        ddCheckbook.ValueMember = "CheckbookID"
        ddCheckbook.DisplayMember = "CheckbookName"

        ' The adapter's connection has to point at the current application database before
        ' LoadCodes fills dsCodes.
        Me.SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString

        LoadCodes()

        'Determine which accounting package instructions to show
        lnkGPImport.Visible = igAccountingPackageManager.UsesMicrosoftDynamicsGPAccountingPackage()
        ' Each import link is shown only when its matching check reports that package in use, so
        ' more than one link can be visible at once.
        lnkQBImport.Visible = igAccountingPackageManager.UsesQuickBooksAccountingPackage()

        lnkIntacctImport.Visible = IgQBO.UsesIntacctAccountingPackage()
        lnkIQuickBooksOnlineImport.Visible = IgQBO.UsesQuickBooksOnlineAccountingPackage()

        ' lblQboImportOnly is made visible when any returned package has PackageType 4. It is only
        ' ever shown here, never hidden, and a Nothing list leaves it untouched.
        Dim accountingPackages As List(Of WC_AccountingPackage) = IgQBO.GetAllAccountingPackages(False, "None")
        If accountingPackages IsNot Nothing AndAlso accountingPackages.Any(Function(x) x.PackageType = 4) Then
            lblQboImportOnly.Visible = True
        End If


        Me.Cursor = Cursors.Default

    End Sub

    Private Sub frmAffCodes_close(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed

        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Rebuilds dsCodes from the Accounts table, ordered by account number. When at least one row
    ''' comes back, it selects the first grid row and copies it into the edit fields. On an empty
    ''' table the fields keep whatever they held, and any exception is rethrown to the caller.
    ''' </summary>
    Public Sub LoadCodes()

        Try
            ' Clearing first means the refill replaces the old rows rather than adding to them.
            dsCodes.Clear()

            ' The grid is read by position here and in dgCodes_click, so this column order is a
            ' contract: 0 AccountNum, 1 Descr, 2 AccountingPackageID, 3 CheckbookID, 4
            ' ExternalAccountId, 5 ID. Adding a column earlier in the list would shift every
            ' index.
            daCodes.SelectCommand.CommandText = "Select AccountNum, Descr, AccountingPackageID, CheckbookID, ExternalAccountId, ID From Accounts Order By AccountNum ASC"

            daCodes.Fill(dsCodes)

            If dsCodes.Tables(0).Rows.Count > 0 Then

                dgCodes.DataMember = dsCodes.Tables(0).TableName
                dgCodes.CurrentRowIndex = 0

                Me.txtExternalAccountId.Text = Me.dgCodes.Item(dgCodes.CurrentRowIndex, 4).ToString()
                txtCode.Text = Me.dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString()
                txtDescr.Text = Me.dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString()
                ' txtCodeOLD keeps the account number as loaded, so a later save carries both the
                ' edited code and the code it started from.
                txtCodeOLD.Text = Me.dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString()
                ' Setting SelectedValue picks the list entry whose ID matches the row's package or
                ' checkbook ID.
                ddAccountingPackage.SelectedValue = CType(dgCodes.Item(dgCodes.CurrentRowIndex, 2), Integer)
                ddCheckbook.SelectedValue = CType(dgCodes.Item(dgCodes.CurrentRowIndex, 3), Integer)
                txtID.Text = CInt(dgCodes.Item(dgCodes.CurrentRowIndex, 5))

            End If

        Catch ex As Exception

            Throw ex

        End Try

    End Sub
    ''' <summary>
    ''' Blanks the text fields and sets the checkbook list to value 0. The package selection and
    ''' txtID are left as they were.
    ''' </summary>
    Private Sub NewCode()

        Me.txtExternalAccountId.Text = ""
        txtCode.Text = ""
        txtDescr.Text = ""
        txtCodeOLD.Text = ""
        ddCheckbook.SelectedValue = 0

    End Sub
    ''' <summary>
    ''' Copies the edit fields into an IG_Accounts object and returns the message from InsertCode.
    ''' On any exception it records the details through IG_Error and returns the exception message
    ''' instead, so the caller always gets text to show.
    ''' </summary>
    Private Function SaveCode() As String

        Dim strMessage As String

        Try

            Dim IG_Codes As New IG_Accounts
            ' Blank or whitespace-only input is sent as an empty string; for example, "   "
            ' becomes "".
            IG_Codes.ExternalAccountId = If(String.IsNullOrWhiteSpace(Me.txtExternalAccountId.Text), "", Me.txtExternalAccountId.Text)
            IG_Codes.Code = txtCode.Text
            IG_Codes.Descr = txtDescr.Text
            IG_Codes.CodeOLD = txtCodeOLD.Text
            ' The package and checkbook IDs are read from the selected DataRowView's ID column,
            ' not from SelectedValue.
            IG_Codes.AccountingPackageID = CInt(CType(ddAccountingPackage.SelectedItem, System.Data.DataRowView)("AccountingPackageID"))
            IG_Codes.CheckbookID = CInt(CType(ddCheckbook.SelectedItem, System.Data.DataRowView)("CheckbookID"))

            strMessage = IG_Codes.InsertCode(Nothing, Nothing)

        Catch ex As Exception
            Dim igError As New IG_Error
            igError.ErrorDate = Date.Now.ToString
            igError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            igError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            igError.StackTrace = ex.StackTrace
            igError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                igError.InnerException = ex.InnerException.ToString
            End If
            igError.FormName = Name
            igError.RecordError()

            strMessage = ex.Message

        End Try

        Return strMessage

    End Function
    ''' <summary>
    ''' Deletes by the row ID held in txtID, which LoadCodes and dgCodes_click set from grid column
    ''' 5. A non-numeric txtID makes CInt throw, and that error is logged and returned as the
    ''' message.
    ''' </summary>
    Private Function DeleteCode() As String

        Dim strMessage As String

        Try

            Dim IG_Code As New IG_Accounts
            IG_Code.ID = CInt(txtID.Text)

            strMessage = IG_Code.DeleteCode()

        Catch ex As Exception
            Dim igError As New IG_Error
            igError.ErrorDate = Date.Now.ToString
            igError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            igError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            igError.StackTrace = ex.StackTrace
            igError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                igError.InnerException = ex.InnerException.ToString
            End If
            igError.FormName = Name
            igError.RecordError()

            strMessage = ex.Message

        End Try

        Return strMessage

    End Function
    ''' <summary>
    ''' Cancel discards unsaved edits by reloading from the database and reselecting the first row.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        Me.Cursor = Cursors.WaitCursor

        LoadCodes()

        Me.Cursor = Cursors.Default

    End Sub
    Private Sub cmdNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdNew.Click

        Me.Cursor = Cursors.WaitCursor

        NewCode()

        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Save first looks up the selected package. For a PackageType 4 package it shows a notice and
    ''' returns before the confirmation prompt, so nothing is saved.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click


        Try
            'if account is part of a QuickBooks Online package, alert the user that they can not edit this info in Belbenix
            Dim selectedPackageID As Integer = CInt(CType(ddAccountingPackage.SelectedItem, System.Data.DataRowView)("AccountingPackageID"))
            Dim IgQBO As New BelreNo.WC_AccountingPackageManager
            Dim selectedPackage As WC_AccountingPackage = IgQBO.GetAccountingPackage(selectedPackageID)
            If selectedPackage IsNot Nothing AndAlso selectedPackage.AccountingPackageID > 0 AndAlso selectedPackage.PackageType = 4 Then
                MessageBox.Show(Me, "This account is tied to a QuickBooks Online Accounting Package and cannot be manually created/updated. To add or update an account, click ""Import accounts from Quickbooks Online.""", "QuickBooks Online", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
        Catch ex As Exception
            'it is expected that some clients won't have the intacct-sync columns in their database, we are just skipping if such is the case
        End Try

        Me.Cursor = Cursors.WaitCursor

        ' DialogResult.Yes.ToString() gives "Yes", so only the Yes button proceeds. After saving,
        ' the grid reloads and reselects the first row, not the one just saved.
        If MessageBox.Show("Are you sure you want to save this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString() = "Yes" Then

            MessageBox.Show(SaveCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

            LoadCodes()

        End If

        Me.Cursor = Cursors.Default

    End Sub
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click

        Me.Cursor = Cursors.WaitCursor

        ' Uses the same Yes check as Save, and the returned message is shown whether the delete
        ' succeeded or failed.
        If MessageBox.Show("Deleting this code will also delete all history associated with this code.  Are you sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString() = "Yes" Then

            MessageBox.Show(DeleteCode(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

            LoadCodes()

        End If

        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Copies the current grid row into the fields using the same column positions as LoadCodes, so
    ''' the two must be kept in step.
    ''' </summary>
    Private Sub dgCodes_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgCodes.Click

        Me.txtExternalAccountId.Text = Me.dgCodes.Item(dgCodes.CurrentRowIndex, 4).ToString()
        txtCode.Text = Me.dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString()
        txtDescr.Text = Me.dgCodes.Item(dgCodes.CurrentRowIndex, 1).ToString()
        txtCodeOLD.Text = Me.dgCodes.Item(dgCodes.CurrentRowIndex, 0).ToString()
        ddAccountingPackage.SelectedValue = CType(dgCodes.Item(dgCodes.CurrentRowIndex, 2), Integer)
        ddCheckbook.SelectedValue = CType(dgCodes.Item(dgCodes.CurrentRowIndex, 3), Integer)
        txtID.Text = CInt(dgCodes.Item(dgCodes.CurrentRowIndex, 5))

    End Sub
    Private Sub cmdExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelExport.Click

        Dim ExcelExport As New IG_ExcelExport

        ' Exports the first table of dsCodes as loaded by the last LoadCodes, so unsaved edits in
        ' the fields are not included.
        ExcelExport.CreateExcelFile(dsCodes, dsCodes.Tables(0).TableName)

        ExcelExport = Nothing

    End Sub
    ''' <summary>
    ''' Each link handler creates a new form, maximizes it, gives it this form's MDI parent and
    ''' opens it with ShowInSelvaTix.
    ''' </summary>
    Private Sub lnkQBImport_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkQBImport.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        Dim accountsFrom As New frmQuickBooksAccounts
        accountsFrom.WindowState = FormWindowState.Maximized
        accountsFrom.MdiParent = Me.MdiParent
        accountsFrom.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub lnkGPImport_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkGPImport.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        Dim accountsFrom As New frmMicrosoftDynamicsGPAccounts
        accountsFrom.WindowState = FormWindowState.Maximized
        accountsFrom.MdiParent = Me.MdiParent
        accountsFrom.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub lnkIntacctImport_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkIntacctImport.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        Dim accountsFrom As New frmIntacctAccounts
        accountsFrom.WindowState = FormWindowState.Maximized
        accountsFrom.MdiParent = Me.MdiParent
        accountsFrom.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub lnkIQuickBooksOnlineImport_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkIQuickBooksOnlineImport.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        Dim accountsFrom As New frmQuickBooksOnlineAccounts
        accountsFrom.WindowState = FormWindowState.Maximized
        accountsFrom.MdiParent = Me.MdiParent
        accountsFrom.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub lnkBanks_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkBanks.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        Dim banks As New frmBanks
        banks.WindowState = FormWindowState.Maximized
        banks.MdiParent = Me.MdiParent
        banks.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Checkbooks added in that form reach ddCheckbook only after this form loads again, since only
    ''' Load binds that list.
    ''' </summary>
    Private Sub lnkCheckBooks_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkCheckBooks.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        Dim checkBooks As New frmCheckbooks
        checkBooks.WindowState = FormWindowState.Maximized
        checkBooks.MdiParent = Me.MdiParent
        checkBooks.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub

End Class
