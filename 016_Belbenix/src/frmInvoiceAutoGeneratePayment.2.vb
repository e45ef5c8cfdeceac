' Generates payment records for the invoices listed in the dgInvoices grid. On load it applies
' form defaults, fills the payment source dropdown, loads every payment type into mdt_PaymentTypes
' with an added Selected flag, and sets up the grid columns. Accounting packages added through
' AddAccountingPackageIDs and IncludeNone become "Name | ID" entries in lstAccountingPackage once
' GetAccountingPackageInfo runs, so those should be set before it is called. On submit, each grid
' row is matched to its package and to a selected payment type for it, then its payment header and
' invoice payment are written in one transaction that commits only if every row succeeds.
Imports Xceed.Grid
Imports System.Data.SqlClient
Imports BelreNo

Partial Public Class frmInvoiceAutoGeneratePayment
    Inherits WC_WindowsForm

#Region "Private Variables"

#End Region

#Region "Public Propertiies"

    ''' <summary>
    ''' Duplicate IDs are ignored, so each package appears once in the IN list built by
    ''' GetAccountingPackageInfo.
    ''' </summary>
    Public Sub AddAccountingPackageIDs(ByVal intAPID As Integer)
        If Not mary_AccountingPackageIDs.Contains(intAPID) Then mary_AccountingPackageIDs.Add(intAPID)
    End Sub

    ''' <summary>
    ''' Only consulted when at least one package ID was added; with no IDs the None row is offered
    ''' regardless of this value.
    ''' </summary>
    Public Property IncludeNone() As Boolean
        Get
            Return mbol_IncludeNone
        End Get
        Set(ByVal value As Boolean)
            mbol_IncludeNone = value
        End Set
    End Property

#End Region

#Region "Form Evnets"

    ''' <summary>
    ''' Setup failures are logged and shown inside GetSetUp, so the grid is still formatted and the
    ''' form still opens.
    ''' </summary>
    Private Sub frmInvoiceAutoGeneratePayment_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call GetSetUp()
        Call FormatGrid()
    End Sub

#End Region

#Region "Form Functions"
    ''' <summary>
    ''' GetPaymentSources and GetAllPaymentTypes rethrow their errors to here, where they are
    ''' recorded through IG_Error and shown; anything loaded before the failure stays on the form.
    ''' </summary>
    Private Sub GetSetUp()
        Try
            Dim fs As New FormSetUp
            fs.ApplyDefaults(Me)

            Call GetPaymentSources()
            Call GetAllPaymentTypes()
            ' This menu carries MenuItem1, which removes the selected invoice rows before
            ' submitting.
            dgInvoices.ContextMenu = ContextMenu1
        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = Date.Now.ToString()
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' The column names collected here are handed with the invoice grid to ShowListingDataColumns
    ''' as its list argument.
    ''' </summary>
    Private Sub FormatGrid()
        Dim grid As New XceedGridDisplay
        Dim ary_RemovalList As New ArrayList

        ary_RemovalList.Add("InvoiceNum")
        ary_RemovalList.Add("InvoiceDate")
        ary_RemovalList.Add("ASF")
        ary_RemovalList.Add("TotalCost")
        ary_RemovalList.Add("AmountPaid")
        ary_RemovalList.Add("Batch_Creation")
        ary_RemovalList.Add("Batch_Posting")
        ary_RemovalList.Add("Posted")
        ary_RemovalList.Add("DateDue")
        ary_RemovalList.Add("SoldByName")
        ary_RemovalList.Add("CollectionRepName")
        ary_RemovalList.Add("RevenueItem")
        ary_RemovalList.Add("MemberSince")
        ary_RemovalList.Add("InvoiceAnchorMonth")
        ary_RemovalList.Add("ProfileDuesAnchorMonth")

        grid.ShowListingDataColumns(Me.dgInvoices, ary_RemovalList)
    End Sub

    ''' <summary>
    ''' The ID/Name table is turned into list text of the form "Name | ID", e.g. package 7 named
    ''' Dues shows as "Dues | 7"; GetPaymentTypesFromSelectedAccoutingPackage splits that text on
    ''' the pipe to recover the ID, so both formats must stay in step.
    ''' </summary>
    Public Sub GetAccountingPackageInfo()
        Dim dt_AccountingPackages As DataTable
        Dim dc_APID, dc_Name As DataColumn
        Dim adtr_Payments As IG_Data
        Dim ndr_AddRow, ndr_Row As System.Data.DataRow

        Try
            dt_AccountingPackages = New DataTable()
            dc_APID = New DataColumn("AccountingPackageID", System.Type.GetType("System.Int32"))
            dc_Name = New DataColumn("Name", System.Type.GetType("System.String"))
            adtr_Payments = New IG_Data("")

            dt_AccountingPackages.Columns.Add(dc_APID)
            dt_AccountingPackages.Columns.Add(dc_Name)

            ' With IDs, they are joined into the IN clause, e.g. 3 and 7 give "In (3,7)"; with
            ' none, only the None row with ID 0 is produced.
            If mary_AccountingPackageIDs.Count > 0 Then

                With adtr_Payments
                    .OpenDataReader("Select AccountingPackageID, Name From AccountingPackages Where AccountingPackageID In (" + .ConvertArraylistToCommaSeperatedString(mary_AccountingPackageIDs) + ")")
                    'Prepend a row for none.
                    If mbol_IncludeNone = True Then
                        ndr_AddRow = dt_AccountingPackages.NewRow
                        ndr_AddRow(0) = 0
                        ndr_AddRow(1) = "None"
                        dt_AccountingPackages.Rows.Add(ndr_AddRow)
                    End If
                    While .DataReader.Read
                        ndr_AddRow = dt_AccountingPackages.NewRow
                        ndr_AddRow(0) = .DataReader.GetInt32(0) 'APID
                        ndr_AddRow(1) = .DataReader.GetString(1) 'Name
                        dt_AccountingPackages.Rows.Add(ndr_AddRow)
                    End While
                    .CloseDataReader()
                    .Dispose()
                End With

            Else
                ndr_AddRow = dt_AccountingPackages.NewRow
                ndr_AddRow(0) = 0
                ndr_AddRow(1) = "None"
                dt_AccountingPackages.Rows.Add(ndr_AddRow)
            End If

            ' Entries already present are skipped, so calling this again after adding more IDs
            ' only appends the new packages.
            For Each ndr_Row In dt_AccountingPackages.Rows
                If Not lstAccountingPackage.Items.Contains(ndr_Row("Name").ToString() + " | " + ndr_Row("AccountingPackageID").ToString()) Then
                    lstAccountingPackage.Items.Add(ndr_Row("Name").ToString() + " | " + ndr_Row("AccountingPackageID").ToString())
                End If
            Next

            mbol_InitialLoad = False

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Every payment type for all packages is held in mdt_PaymentTypes; filtering by package
    ''' happens in memory later, from this one query.
    ''' </summary>
    Private Sub GetAllPaymentTypes()
        Dim adtr_PaymentType As IG_Data
        Dim ndr_PaymentType As System.Data.DataRow

        Try
            adtr_PaymentType = New IG_Data("")
            adtr_PaymentType.GetDataAdapter("Select * From PaymentTypes Order By PaymentType ASC", Nothing, Nothing, CommandType.Text, Nothing).Fill(mdt_PaymentTypes)
            adtr_PaymentType.Dispose()

            'Add the selected column.
            mdt_PaymentTypes.Columns.Add("Selected", System.Type.GetType("System.Int32"))

            'Set the initial selected column value to 0.
            For Each ndr_PaymentType In mdt_PaymentTypes.Rows
                ' Starting at 0 means no type counts as chosen until Selected is set to 1, which
                ' is what cmdSubmit_Click and the checked list look for.
                ndr_PaymentType("Selected") = 0
            Next

        Catch ex As Exception
            Throw ex
        Finally
            ' Leaves SqlConnection1 closed so later code that opens it, such as cmdSubmit_Click,
            ' does not hit an already-open connection, which SqlConnection.Open rejects.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Splitting "Dues | 7" on the pipe gives "Dues " and " 7"; the trimmed "7" is compared as text
    ''' with each type's AccountingPackageID. Matching types are added checked when Selected is 1.
    ''' This method does not clear chklstPaymentType, so repeated calls append, and with no selected
    ''' package the null SelectedItem raises an exception that is rethrown.
    ''' </summary>
    Private Sub GetPaymentTypesFromSelectedAccoutingPackage()
        Dim ndr_PaymentType As System.Data.DataRow
        Dim PackageInfo As String()

        Try
            'Parse the information.
            PackageInfo = lstAccountingPackage.SelectedItem.ToString().Split("|".ToCharArray())

            For Each ndr_PaymentType In mdt_PaymentTypes.Rows
                If ndr_PaymentType("AccountingPackageID").ToString() = PackageInfo(1).Trim().ToString() Then
                    If CType(ndr_PaymentType("Selected"), Integer) = 1 Then
                        chklstPaymentType.Items.Add(ndr_PaymentType("PaymentType").ToString + " | " + ndr_PaymentType("PaymentTypeID").ToString(), CheckState.Checked)
                    Else
                        chklstPaymentType.Items.Add(ndr_PaymentType("PaymentType").ToString + " | " + ndr_PaymentType("PaymentTypeID").ToString(), CheckState.Unchecked)
                    End If
                End If
            Next

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub GetPaymentSources()
        Try
            ' Closed first because opening an already-open SqlConnection throws.
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
            SqlCommand1.CommandText = "Select PaymentSource From PaymentSource Order By PaymentSource ASC"
            Me.SqlConnection1.Open()
            Dim TestDR As SqlDataReader
            TestDR = SqlCommand1.ExecuteReader

            ' Each PaymentSource value is added in alphabetical order; existing dropdown items are
            ' kept.
            While TestDR.Read
                ddPaymentSource.Items.Add(TestDR(0).ToString)
            End While

            TestDR.Close()

        Catch ex As Exception
            Throw ex
        Finally
            If Me.SqlConnection1.State = ConnectionState.Open Then Me.SqlConnection1.Close()
        End Try
    End Sub

#End Region

#Region "Button Events"
    ''' <summary>
    ''' Clears DsInvoicesAndProfiles1 before the form is disposed and closed.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ''First, clear out the existing dataset.
        Me.DsInvoicesAndProfiles1.Clear()

        Dispose()
        Me.Close()
    End Sub


    ''' <summary>
    ''' The warning lets the user cancel before anything is written; OK opens the connection and
    ''' starts one ReadUncommitted transaction that covers every grid row, so one failing row rolls
    ''' back the rows already written.
    ''' </summary>
    Private Sub cmdSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubmit.Click
        Dim selectRow As Xceed.Grid.DataRow
        Dim response As DialogResult
        Dim transaction As SqlTransaction
        Dim rowInvoice As System.Data.DataRow
        Dim intPaymentTypeID As Integer
        Dim adtr_Invoice As IG_Data
        Dim intAccountingPackageID As Integer

        Me.Cursor = Cursors.WaitCursor
        response = MessageBox.Show("If you have selected a credit card payment type, please note that generating a payment record using this method does not charge a credit card.", "Message", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)

        If response = DialogResult.OK Then
            SqlConnection1.Open()
            transaction = SqlConnection1.BeginTransaction(IsolationLevel.ReadUncommitted)

            Try
                For Each selectRow In dgInvoices.DataRows
                    adtr_Invoice = New IG_Data("")
                    ' The package lookup runs through its own IG_Data object, outside the
                    ' transaction, using the invoice number from the row's InvoiceNum cell.
                    intAccountingPackageID = CType(adtr_Invoice.ExecuteScalarCommand("Select RevenueItems.AccountingPackageID From RevenueItems Inner Join InvoiceLineItem On InvoiceLineItem.ItemNum = RevenueItems.ItemNum Where InvoiceLineItem.InvoiceNum = " + CLng(selectRow.Cells("InvoiceNum").Value).ToString(), IG_Data.ExpectedType.NumberType, Nothing, Nothing), Integer)
                    adtr_Invoice.Dispose()
                    ' Reset per row so a type found for an earlier invoice is never reused for a
                    ' later one.
                    intPaymentTypeID = 0

                    For Each rowInvoice In mdt_PaymentTypes.Rows
                        ' The loop does not stop at a match, so if several selected types share
                        ' the package, the last in PaymentType order wins; e.g. types 4 and 9 both
                        ' selected for package 7 gives 9 when it comes later. A Selected value of
                        ' 1 converts to True.
                        If CType(rowInvoice("AccountingPackageID"), Integer) = intAccountingPackageID And CType(rowInvoice("Selected"), Boolean) = True Then intPaymentTypeID = CType(rowInvoice("PaymentTypeID"), Integer)
                    Next

                    ' Zero means no selected type exists for this invoice's package; the throw
                    ' lands in the catch below, which rolls back everything.
                    If intPaymentTypeID = 0 Then Throw New Exception("Please select a Payment Type.")
                    ' The header is written first; CreateInvoicePayment follows for the same row
                    ' with the same transaction and type.
                    CreatePaymentHeader(selectRow, transaction, intPaymentTypeID)
                    CreateInvoicePayment(selectRow, transaction, intPaymentTypeID)
                Next

                ' Reached only after every row succeeded, so payments are saved all together or
                ' not at all.
                transaction.Commit()
                MessageBox.Show("Payment records sucessfully created.", "Success!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Dispose()
                Me.Close()

            Catch ex As Exception
                Dim err As New IG_Error
                err.ErrorDate = Date.Now.ToString()
                err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                err.StackTrace = ex.StackTrace
                err.ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then
                    err.InnerException = ex.InnerException.ToString
                End If
                err.FormName = Me.Name
                err.RecordError()
                ' Rollback happens after the error is recorded, and the message then tells the
                ' user why.
                IG_SQLTransaction.RollBackTransaction(transaction, ex)

                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Finally
                ' The connection is closed on both the success and the failure path.
                If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            End Try

        End If

        ' Runs on cancel, success and failure alike.
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub MenuItem1_Click(sender As Object, e As EventArgs) Handles MenuItem1.Click
        Dim selectRow As Xceed.Grid.DataRow

        Try
            For Each selectRow In dgInvoices.DataRows
                ' Removed rows are no longer in dgInvoices.DataRows, so cmdSubmit_Click creates no
                ' payments for them.
                If selectRow.IsSelected = True Then selectRow.Remove()
            Next
        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = Date.Now.ToString()
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
#End Region

#Region "Database Access"
    ''' <summary>
    ''' Builds a header for one grid row from its TotalCost and ProfileID plus the form's payment
    ''' date, apply date and payment source; card, billing and check fields are left blank. The
    ''' insert uses the caller's connection and transaction, so a rollback in cmdSubmit_Click undoes
    ''' it, and the new ID is kept in mint_PaymentHeaderID.
    ''' </summary>
    Private Sub CreatePaymentHeader(ByVal row As Xceed.Grid.DataRow, ByVal TransactionObject As SqlTransaction, ByVal intPaymentTypeID As Integer)
        Try
            Dim PH As New IG_PaymentHeader
            ' Uses the TotalCost cell as it is; AmountPaid is not subtracted.
            PH.Amount = CType(row.Cells("TotalCost").Value, Decimal)
            PH.PaymentDate = dtePaymentDate.Value.ToString()
            PH.DateChanged = Date.Now.ToString()
            PH.DateCreated = Date.Now.ToString()
            PH.Notes = ""
            PH.PaymentTypeID = intPaymentTypeID
            PH.Refno = ""
            PH.ProfileID = CInt(row.Cells("ProfileID").Value)
            PH.CheckNum = ""
            ' The current application user is stamped as the one who made the change.
            PH.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
            PH.CreditCardNumber = ""
            PH.ValidThrough = ""
            PH.NameOnCard = ""
            PH.BillingAddress1 = ""
            PH.BillingAddress2 = ""
            PH.BillingCity = ""
            PH.BillingState = ""
            PH.BillingZip = ""
            PH.BillingZipExt = ""
            PH.PIN = ""
            PH.PhoneNum = ""
            PH.PaymentSource = ddPaymentSource.Text
            PH.BatchCreation = ""
            PH.BatchPosting = ""
            PH.ApplyDate = dteApplyDate.Value.ToString()
            PH.TypeOfCard = ""
            PH.InsertPaymentHeader(Me.SqlConnection1, TransactionObject)
            ' Overwritten for each row, so it holds the header just inserted when
            ' CreateInvoicePayment is called next.
            mint_PaymentHeaderID = PH.PaymentHeaderID
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

End Class
