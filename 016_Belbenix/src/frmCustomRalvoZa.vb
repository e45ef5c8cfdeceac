' Imports payment rows from a spreadsheet, adds to each row the invoice number, adjusted amount
' due and profile ID looked up by its line item ID, and shows them in the grid. On confirmation it
' writes one payment header and one invoice payment per grid row inside a single SQL transaction.
' Load runs GetSetUp to fill the pick lists and batch number. The import button runs GetExcelData,
' which enables the create button only when both configured columns exist. SqlConnection1 and
' SqlCommand1 are shared by every lookup, so each lookup closes any open connection before opening
' it.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Xceed.Grid
Imports BelreNo


Public Class frmCustomRalvoZa
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Defaults only: GetSetUp and each GetExcelData overwrite both from the text boxes, and the
    ''' resulting names index grid cells during import and creation.
    ''' </summary>
    Private mstr_InvoiceLineItemIDColumnName As String = "Trans Code"
    Private mstr_PaymentAmountColumnName As String = "Dollar Amount"

    Private Sub frmCustomRalvoZa_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        GetSetUp()
    End Sub
    Private Sub frmCustomRalvoZa_Close(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Closed
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Form defaults are applied first, then the pick lists are filled. The batch number is fetched
    ''' once per form load for the current year, and every record created from this form shares it
    ''' through BatchCreation.
    ''' </summary>
    Private Sub GetSetUp()
        Try
            Dim objFormSetup As New FormSetUp
            objFormSetup.ApplyDefaults(Me)
            objFormSetup = Nothing

            GetPaymentSources()
            GetPaymentTypes()

            Dim objBatch As New IG_Batch
            txtBatchNum.Text = objBatch.GetBatchNumber(Date.Now.Year)
            objBatch = Nothing


            ' Taken from the text boxes so that their values, not the field defaults, decide which
            ' spreadsheet headers are looked for.
            mstr_InvoiceLineItemIDColumnName = txtLineItemIDColumnName.Text
            mstr_PaymentAmountColumnName = txtPaymentAmountColumnName.Text

        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        txtFilePath.Text = OpenFileDialog1.FileName
    End Sub

    Private Sub cmdOpenFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpenFile.Click
        OpenFileDialog1.ShowDialog()
    End Sub

    Private Sub GetExcelData()

        ' Read again here so that edits made to the column-name boxes after load take effect on
        ' each import.
        mstr_InvoiceLineItemIDColumnName = txtLineItemIDColumnName.Text
        mstr_PaymentAmountColumnName = txtPaymentAmountColumnName.Text

        ' Late-bound COM objects; the Finally block releases whichever of them got created.
        Dim objExcel, objworkbook, objworksheet
        Dim strWorksheetName As String

        ' Fallback only; it is replaced by the active sheet's name once the workbook opens.
        strWorksheetName = "[Sheet1$]"

        Try
            ' Excel is started before the file check, so the Finally release also runs when the
            ' file is missing.
            objExcel = CreateObject("Excel.Application")

            Dim fi As New FileInfo(txtFilePath.Text)
            If Not fi.Exists Then
                MessageBox.Show("The file does not exist.  Please select a valid file.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' Excel is used only to learn the active sheet's name, for example "Payments"
                ' becomes "[Payments$]". The workbook is closed without saving and Excel quit
                ' before the Jet connection reads the same file.
                objworkbook = objExcel.Workbooks.open(txtFilePath.Text)
                objworksheet = objworkbook.ActiveSheet

                strWorksheetName = "[" & objworksheet.name & "$]"

                objworkbook.close(False, txtFilePath.Text)
                objExcel.quit()

                ' Jet reads the sheet as a table, taking header names from its first row by
                ' default; those headers are what the column checks below compare against.
                Dim ConnectString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & txtFilePath.Text & ";Extended Properties=Excel 8.0"
                Dim myCon As New OleDb.OleDbConnection(ConnectString)
                myCon.Open()

                Dim myCommand As New OleDb.OleDbCommand("SELECT * FROM " & strWorksheetName, myCon)


                Dim myAdapter As New OleDb.OleDbDataAdapter(myCommand)
                Dim myData As New DataSet()
                myAdapter.Fill(myData)

                ' The three lookup columns are added to the table before binding so that every
                ' grid row has cells for them; they start empty and are filled in the loop below.
                Dim ColumnAmountDue As DataColumn = New DataColumn("AmountDue", System.Type.GetType("System.Double"))
                myData.Tables(0).Columns.Add(ColumnAmountDue)

                Dim ColumnInvoiceNum As DataColumn = New DataColumn("InvoiceNum", System.Type.GetType("System.Int32"))
                myData.Tables(0).Columns.Add(ColumnInvoiceNum)

                Dim ColumnProfileID As DataColumn = New DataColumn("ProfileID", System.Type.GetType("System.Int32"))
                myData.Tables(0).Columns.Add(ColumnProfileID)

                ' Binding has to come before the fill loop, because that loop walks the grid's
                ' rows, not the DataTable.
                dgData.DataSource = myData
                dgData.DataMember = myData.Tables(0).TableName

                myCon.Close()

                ' Each missing column produces its own warning, so both can appear. Only when both
                ' are found are the rows filled and creation enabled.
                Dim LineItemIDColumnExists As Boolean = False
                Dim PaymentAmountColumnExists As Boolean = False
                For Each dc As DataColumn In myData.Tables(0).Columns
                    If dc.ColumnName = mstr_InvoiceLineItemIDColumnName Then
                        LineItemIDColumnExists = True
                    End If
                    If dc.ColumnName = mstr_PaymentAmountColumnName Then
                        PaymentAmountColumnExists = True
                    End If
                Next
                If LineItemIDColumnExists = False Then
                    MessageBox.Show("A column called '" & mstr_InvoiceLineItemIDColumnName & "' was not found in the file.  The import cannot proceed without that column.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
                If PaymentAmountColumnExists = False Then
                    MessageBox.Show("A column called '" & mstr_PaymentAmountColumnName & "' was not found in the file.  The import cannot proceed without that column.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If

                If LineItemIDColumnExists = True And PaymentAmountColumnExists = True Then

                    ' Each row costs three database lookups keyed on its line item ID. CInt turns
                    ' a spreadsheet number such as 1234.0 into 1234, but a blank or non-numeric ID
                    ' throws out of this method.
                    Dim objInvoiceLineItem As New IG_InvoiceLineItem
                    For Each dr As Xceed.Grid.DataRow In dgData.DataRows
                        dr.BeginEdit()
                        dr.Cells(mstr_PaymentAmountColumnName).FormatSpecifier = "c"
                        ' The lookup returns 0 when no line item matches, so a 0 here means the ID
                        ' was not found.
                        dr.Cells("InvoiceNum").Value = GetInvoiceNumberForLineItem(CInt(dr.Cells(mstr_InvoiceLineItemIDColumnName).Value))
                        ' The Info background marks the looked-up columns apart from those read
                        ' from the file.
                        dr.Cells("InvoiceNum").BackColor = SystemColors.Info

                        ' The adjusted amount due is shown in currency format beside the file's
                        ' payment amount for comparison.
                        dr.Cells("AmountDue").Value = objInvoiceLineItem.GetAdjustedAmountDueForLineItem(CInt(dr.Cells(mstr_InvoiceLineItemIDColumnName).Value), Nothing, Nothing)
                        dr.Cells("AmountDue").BackColor = SystemColors.Info
                        dr.Cells("AmountDue").FormatSpecifier = "c"

                        dr.Cells("ProfileID").Value = GetProfileIDForLineItem(CInt(dr.Cells(mstr_InvoiceLineItemIDColumnName).Value))
                        dr.Cells("ProfileID").BackColor = SystemColors.Info
                        dr.EndEdit()
                    Next
                    ' Every column, file and lookup alike, gets the same fixed width.
                    For Each c As Column In dgData.Columns
                        c.Width = 150
                    Next

                    cmdCreate.Enabled = True
                End If


            End If
        Catch ex As System.Exception
            Throw ex
        Finally
            ' Releasing in reverse order of creation; worksheet and workbook are still Nothing
            ' when the file did not exist.
            If objworksheet IsNot Nothing Then
                System.Runtime.InteropServices.Marshal.ReleaseComObject(objworksheet)
            End If
            If objworkbook IsNot Nothing Then
                System.Runtime.InteropServices.Marshal.ReleaseComObject(objworkbook)
            End If
            If objExcel IsNot Nothing Then
                System.Runtime.InteropServices.Marshal.ReleaseComObject(objExcel)
            End If

            objworkbook = Nothing
            objworksheet = Nothing
            objExcel = Nothing
        End Try
    End Sub

    Private Sub cmdGetPaymentData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetPaymentData.Click

        GetExcelData()

    End Sub

    ''' <summary>
    ''' All grid rows are saved in one transaction, so a failure on any row sends the whole batch to
    ''' rollback. For each row the header is inserted first, because the invoice payment needs the
    ''' header's ID.
    ''' </summary>
    Private Sub CreatePaymentRecords()
        SqlConnection1.Open()
        Dim objSqlTransaction As SqlTransaction

        ' The connection stays open for the whole loop. The lookup functions close SqlConnection1,
        ' so they must not be called from inside this loop.
        objSqlTransaction = SqlConnection1.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try
            For Each dr As Xceed.Grid.DataRow In dgData.DataRows

                ' create the payment header for this line item
                Dim objPaymentHeader As New IG_PaymentHeader
                Dim strPaymentNotes As String = ""

                ' The same file amount goes to both the header and the payment, one header per
                ' row.
                objPaymentHeader.Amount = CDec(dr.Cells(mstr_PaymentAmountColumnName).Value)
                objPaymentHeader.PaymentDate = Date.Now.ToString
                objPaymentHeader.DateChanged = Date.Now.ToString
                objPaymentHeader.DateCreated = Date.Now.ToString
                objPaymentHeader.Notes = ""

                ' The payment type chosen in the drop-down applies to every row in the batch.
                objPaymentHeader.PaymentTypeID = CInt(ddPaymentType.SelectedValue)
                objPaymentHeader.Refno = ""


                ' Comes from the looked-up column, so a row whose line item was not found carries
                ' 0.
                objPaymentHeader.ProfileID = CInt(dr.Cells("ProfileID").Value)
                objPaymentHeader.CheckNum = ""

                objPaymentHeader.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                objPaymentHeader.CreditCardNumber = ""
                objPaymentHeader.ValidThrough = ""
                objPaymentHeader.NameOnCard = ""
                objPaymentHeader.BillingAddress1 = ""
                objPaymentHeader.BillingAddress2 = ""
                objPaymentHeader.BillingCity = ""
                objPaymentHeader.BillingState = ""
                objPaymentHeader.BillingZip = ""
                objPaymentHeader.BillingZipExt = ""
                objPaymentHeader.PIN = ""
                objPaymentHeader.PhoneNum = ""
                ' The header's source is left empty; the chosen payment source is recorded only on
                ' the invoice payment.
                objPaymentHeader.PaymentSource = ""
                objPaymentHeader.BatchCreation = txtBatchNum.Text
                objPaymentHeader.BatchPosting = ""
                objPaymentHeader.ApplyDate = Date.Now.ToString
                objPaymentHeader.TypeOfCard = ""
                objPaymentHeader.InsertPaymentHeader(SqlConnection1, objSqlTransaction)
                ' Read back after the insert and used to link the invoice payment to its header.
                Dim intPaymentHeaderID As Integer = objPaymentHeader.PaymentHeaderID

                ' create payment
                Dim objPayment As New IG_InvoicePayment
                objPayment.PaymentHeaderID = intPaymentHeaderID
                objPayment.Amount = CDec(dr.Cells(mstr_PaymentAmountColumnName).Value)
                objPayment.PaymentDate = Date.Now.ToString
                objPayment.DateChanged = Date.Now.ToString
                objPayment.DateCreated = Date.Now.ToString
                ' The invoice number and line item ID tie the payment to the invoice line it pays.
                objPayment.InvoiceNum = CInt(dr.Cells("InvoiceNum").Value)
                objPayment.InvoiceLineItemID = CInt(dr.Cells(mstr_InvoiceLineItemIDColumnName).Value)
                objPayment.Notes = ""

                objPayment.PaymentTypeID = CInt(ddPaymentType.SelectedValue)
                objPayment.PaymentType = ddPaymentType.Text
                objPayment.PaymentSource = ddPaymentSource.Text
                objPayment.Refno = ""

                objPayment.ProfileID = CInt(dr.Cells("ProfileID").Value)
                objPayment.CheckNum = ""
                objPayment.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                objPayment.CreditCardNumber = ""
                objPayment.ValidThrough = ""
                objPayment.NameOnCard = ""
                objPayment.BillingAddress1 = ""
                objPayment.BillingAddress2 = ""
                objPayment.BillingCity = ""
                objPayment.BillingState = ""
                objPayment.BillingZip = ""
                objPayment.BillingZipExt = ""
                objPayment.PIN = ""
                objPayment.PhoneNum = ""
                objPayment.BatchCreation = txtBatchNum.Text
                objPayment.BatchPosting = ""
                objPayment.ApplyDate = Date.Now.ToString()
                objPayment.AppliedFromUnappliedPaymentID = 0

                objPayment.InsertInvoicePayment(SqlConnection1, objSqlTransaction)
            Next

            objSqlTransaction.Commit()
            ' Disabled after commit so the same grid cannot be saved twice; only a successful new
            ' import enables it again.
            cmdCreate.Enabled = False
            MessageBox.Show("Payment(s) Saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ' On failure, the error details are logged through IG_Error before the transaction is
            ' handed to rollback. The exception is not rethrown, and no success message appears.
            Dim objError As New IG_Error
            objError.ErrorDate = Date.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()
            IG_SQLTransaction.RollBackTransaction(objSqlTransaction, ex)
        Finally
            ' The connection is closed whether the commit succeeded or failed.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Reads every returned row and keeps the last ProfileID, returning 0 when the line item has no
    ''' joined invoice.
    ''' </summary>
    Private Function GetProfileID(ByVal LineItemID As Integer) As Integer
        Try
            Dim intProfileID As Integer = 0
            SqlCommand1.CommandText = "Select ProfileID From InvoiceLineItem Inner Join Invoice On InvoiceLineItem.InvoiceNum = Invoice.InvoiceNum Where InvoiceLineItem.LineItemID = " & LineItemID.ToString
            SqlConnection1.Open()

            Dim SqlDR As SqlDataReader = SqlCommand1.ExecuteReader()
            While SqlDR.Read()
                intProfileID = SqlDR.GetInt32(0)
            End While
            SqlDR.Close()
            SqlConnection1.Close()
            Return intProfileID
        Catch ex As System.Exception
            Throw ex
        End Try
    End Function

    Private Sub cmdCreate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCreate.Click

        Me.Cursor = Cursors.WaitCursor

        Dim dr_Result As DialogResult = New DialogResult

        dr_Result = MessageBox.Show("Are you sure you want to create these payment records?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
        ' Records are created only on Yes; the wait cursor is reset in either case.
        If dr_Result = Windows.Forms.DialogResult.Yes Then
            CreatePaymentRecords()
        End If

        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' The adapter fills the typed dataset through its own select command. The first type is
    ''' selected when any exist, so SelectedValue has a value before creation.
    ''' </summary>
    Private Sub GetPaymentTypes()
        Try

            DsPaymentTypePickList1.Clear()
            daPaymentTypePickList.SelectCommand.CommandText = "Select PaymentTypeID, PaymentType From PaymentTypes Order By PaymentType ASC"
            daPaymentTypePickList.Fill(DsPaymentTypePickList1)
            If DsPaymentTypePickList1.Tables(0).Rows.Count > 0 Then
                Me.ddPaymentType.SelectedIndex = 0
            End If
        Catch ex As System.Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Items are appended without clearing, so each call adds the full list again. GetSetUp calls
    ''' it once per load.
    ''' </summary>
    Private Sub GetPaymentSources()
        Try
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlCommand1.CommandText = "Select PaymentSource From PaymentSource Order By PaymentSource ASC"
            SqlConnection1.Open()
            Dim dr As SqlDataReader = SqlCommand1.ExecuteReader
            Do While dr.Read()
                ddPaymentSource.Items.Add(dr(0).ToString)
            Loop
            dr.Close()
            SqlConnection1.Close()

        Catch ex As System.Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If

        End Try
    End Sub

    ''' <summary>
    ''' ExecuteScalar yields Nothing when no row matches, and CInt(Nothing) gives 0, so a missing
    ''' line item returns 0 rather than throwing.
    ''' </summary>
    Private Function GetInvoiceNumberForLineItem(ByVal LineItemID As Integer) As Integer
        Try
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            Dim intInvoiceNum As Integer = 0
            SqlCommand1.CommandText = "Select top 1 InvoiceNum From InvoiceLineItem Where LineItemID = " & LineItemID.ToString
            SqlConnection1.Open()
            intInvoiceNum = CInt(SqlCommand1.ExecuteScalar())
            SqlConnection1.Close()
            Return intInvoiceNum
        Catch ex As System.Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' The inner join needs both the line item and its invoice; if either is missing, the result is
    ''' 0.
    ''' </summary>
    Private Function GetProfileIDForLineItem(ByVal LineItemID As Integer) As Integer
        Try
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            Dim intProfileID As Integer = 0
            SqlCommand1.CommandText = "Select top 1 ProfileID From InvoiceLineItem Inner Join Invoice On InvoiceLIneItem.InvoiceNum = Invoice.InvoiceNum Where LineItemID = " & LineItemID.ToString
            SqlConnection1.Open()
            intProfileID = CInt(SqlCommand1.ExecuteScalar())
            SqlConnection1.Close()
            Return intProfileID
        Catch ex As System.Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Opens the profile of each selected row in the profile form, using the looked-up ProfileID.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem1.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            Dim objProfile As New IG_Profile
            For Each dr As Xceed.Grid.DataRow In dgData.DataRows
                If dr.IsSelected Then
                    objProfile.AddProfileToProfileMainForm(CInt(dr.Cells("ProfileID").Value), True, -1)
                End If
            Next
            objProfile = Nothing
        Catch ex As System.Exception
            Throw ex
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem2.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            Dim objInvoice As New IG_Invoice
            Dim strInvoiceList As String = ""
            ' Builds a comma list of selected invoice numbers. For example, rows for invoices 101
            ' and 205 give "101,205", which becomes "Select * From Invoice Where InvoiceNum in
            ' (101,205)". Duplicates are kept.
            For Each dr As Xceed.Grid.DataRow In dgData.DataRows
                If dr.IsSelected Then
                    If strInvoiceList = "" Then
                        strInvoiceList = dr.Cells("InvoiceNum").Value.ToString
                    Else
                        strInvoiceList = strInvoiceList & "," & dr.Cells("InvoiceNum").Value.ToString
                    End If
                End If
            Next
            objInvoice = Nothing

            ' Nothing opens when no rows are selected. Otherwise the invoice form opens maximized
            ' as a child of this form's MDI parent, in edit mode, with the built query.
            If Not strInvoiceList = "" Then
                Dim frmInvoices As New frmInvoicesMain
                frmInvoices.WindowState = FormWindowState.Maximized
                frmInvoices.MdiParent = Me.ParentForm
                frmInvoices.InvoicesEditMode = frmInvoicesMain.EnumInvoicesEditMode.EditInvoice
                frmInvoices.txtSQLText.Text = "Select * From Invoice Where InvoiceNum in (" & strInvoiceList & ")"
                frmInvoices.ShowInSelvaTix()

            End If

        Catch ex As System.Exception
            Throw ex
        End Try

        Me.Cursor = Cursors.Default
    End Sub

End Class
