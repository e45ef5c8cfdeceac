' Dialog that turns an amount (UnappliedAmount) into one of four outcomes: an unapplied payment
' record, a new invoice with one payment per line item, new line items on the existing invoice, or
' a plain cancel. The caller sets PaymentObject, InvoiceNum and UnappliedAmount before the form
' loads. Load then fills the payment type, revenue item and user pick lists and shows the amount.
' The Select button dispatches on the checked option; the create methods copy fields from the
' supplied payment header into new business objects and write them inside one transaction on
' SqlConnection1. Each database method here closes that shared connection in a Finally block, so
' the next step starts from a closed connection.
Imports Xceed.Grid
Imports Xceed.Grid.Editors
Imports BelreNo

Partial Public Class frmOverPayDialog
    Inherits WC_WindowsForm

#Region "framework Code"
#Region "Properties"
    ''' <summary>
    ''' Source of the payment details copied into every record the create methods write. It must be
    ''' set before Select is pressed, since a Nothing value fails on the first field those methods
    ''' read.
    ''' </summary>
    Property PaymentObject() As IG_PaymentHeader
        Get
            Return mobj_PaymentObject
        End Get
        Set(ByVal value As IG_PaymentHeader)
            mobj_PaymentObject = value
        End Set
    End Property

    ''' <summary>
    ''' A zero value disables the line item option in GetSetUp. The value is also copied into the
    ''' unapplied payment record.
    ''' </summary>
    Property InvoiceNum() As Integer
        Get
            Return mint_InvoiceNum
        End Get
        Set(ByVal value As Integer)
            mint_InvoiceNum = value
        End Set
    End Property

    ''' <summary>
    ''' Shown in txtAmount on load. It becomes the unapplied payment's Amount, and the new invoice's
    ''' AmountPaid and TotalCost.
    ''' </summary>
    Property UnappliedAmount() As Decimal
        Get
            Return mdec_UnappliedAmount
        End Get
        Set(ByVal value As Decimal)
            mdec_UnappliedAmount = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Load reads the backing fields of the properties, so the caller must set them before showing
    ''' the form.
    ''' </summary>
    Private Sub frmOverPayDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetSetUp()
    End Sub

    Private Sub frmOverPayDialog_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        ' Disposing on Closed makes the instance single use; showing it again after it closes
        ' throws ObjectDisposedException.
        Me.Dispose()
    End Sub

    Private Sub GetSetUp()
        dgLineItems.ContextMenu = ContextMenu1
        Dim fs As New FormSetUp
        ' Form defaults are applied before the pick lists are filled and the controls below are
        ' set.
        fs.ApplyDefaults(Me)

        GetPaymentTypes()
        GetRevItems()
        GetUsers()

        ' A line item can only be added to an existing invoice, so the option is enabled only for
        ' a nonzero invoice number.
        If mint_InvoiceNum <> 0 Then
            rdoLineItem.Enabled = True
        Else
            rdoLineItem.Enabled = False
        End If

        ' The "c" format follows the current culture, e.g. 125.5 shows as "$125.50" under US
        ' English.
        txtAmount.Text = Format(mdec_UnappliedAmount, "c")

    End Sub

    Private Sub GetPaymentTypes()
        Try
            DsPaymentTypePickList1.Clear()
            daPaymentTypePickList.SelectCommand.CommandText = "Select PaymentTypeID, PaymentType " & _
                                                          "From PaymentTypes " & _
                                                          "Order By PaymentType ASC"
            ' Fill opens and closes SqlConnection1 itself when it finds it closed, so the Finally
            ' close only matters if the connection was already open.
            daPaymentTypePickList.Fill(DsPaymentTypePickList1)
            ' The guard leaves no selection when the table is empty, because setting SelectedIndex
            ' to 0 on an empty list would throw.
            If DsPaymentTypePickList1.Tables(0).Rows.Count > 0 Then ddPaymentType.SelectedIndex = 0
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    Private Sub GetUsers()
        Try
            DsUserPickList1.Clear()

            Dim dr As System.Data.DataRow
            ' The "None" row (UserNum 0) is added before Fill, and Fill appends rows, so it heads
            ' the list ahead of the alphabetical user names.
            dr = DsUserPickList1.Tables(0).NewRow()
            dr("Username") = "None"
            dr("UserNum") = 0
            DsUserPickList1.Tables(0).Rows.Add(dr)

            ' Closing first lets Fill open and close the connection on its own.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            daUserPickList.SelectCommand.CommandText = "Select Username, UserNum From Users " & _
                                                       "Where Inactive = 0 Order By Username ASC"
            daUserPickList.Fill(DsUserPickList1)
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        Me.Cursor = Cursors.WaitCursor

        ' Fix writes nothing and only marks the dialog as cancelled.
        If rdoFix.Checked = True Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If

        If rdoUnappliedPayment.Checked = True Then
            If CreateUnappliedPayment() Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        End If

        If rdoInvoice.Checked = True Then
            ' When validation fails, the method returns before Close, so the dialog stays open
            ' with the cursor restored and nothing written.
            If Not ValidateLineItemTotals() Then
                Me.Cursor = Cursors.Default
                Return
            End If
            If CreateNewInvoice() Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        End If

        If rdoLineItem.Checked = True Then
            If Not ValidateLineItemTotals() Then
                Me.Cursor = Cursors.Default
                Return
            End If
            If CreateNewLineItem() Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        End If
        ' The form closes with whatever result the checked branch set; if no option is checked,
        ' DialogResult keeps its current value.
        Me.Cursor = Cursors.Default
        Me.Close()
    End Sub

    Private Sub GetRevItems()

        Try
            DsRevenueItemPickList1.Clear()
            daRevenueItemPickList.SelectCommand.CommandText = "Select ItemNum, ItemName " & _
                                                              "From RevenueItems " & _
                                                              "Where Inactive = 0 " & _
                                                              "Order By ItemName ASC"
            daRevenueItemPickList.Fill(DsRevenueItemPickList1)

            Dim i As Integer = DsRevenueItemPickList1.Tables(0).Rows.Count
            ' Both the row count and the combo's item count are checked before selecting the first
            ' item, so an empty list leaves no selection.
            If DsRevenueItemPickList1.Tables(0).Rows.Count > 0 Then
                If ddItemName.Items.Count > 0 Then
                    ddItemName.SelectedIndex = 0
                End If
            End If
            ' The description box starts with the selected item name, or the combo's current text
            ' when no item is selected.
            txtDescr.Text = ddItemName.Text

        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Each option's handler enables the group that option uses: invoice and line item share
    ''' grpInvoice, unapplied payment uses grpUnappliedPayment, and Fix disables both.
    ''' </summary>
    Private Sub rdoUnappliedPayment_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoUnappliedPayment.CheckedChanged
        grpInvoice.Enabled = False
        grpUnappliedPayment.Enabled = True
    End Sub

    Private Sub rdoInvoice_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoInvoice.CheckedChanged
        grpInvoice.Enabled = True
        grpUnappliedPayment.Enabled = False
    End Sub

    Private Sub rdoLineItem_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoLineItem.CheckedChanged
        grpInvoice.Enabled = True
        grpUnappliedPayment.Enabled = False
    End Sub

    Private Sub rdoFix_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoFix.CheckedChanged
        grpInvoice.Enabled = False
        grpUnappliedPayment.Enabled = False
    End Sub

    Private Function CreateUnappliedPayment() As Boolean
        Try
            ' Answering No skips everything, and the function reaches End Function, returning the
            ' Boolean default False, so cmdSelect sets Cancel.
            If MessageBox.Show("Are you sure you want to save this Unapplied Payment?", "Message", _
                            MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
                Try
                    Dim mupa As New IG_UnappliedPayment
                    mupa.Amount = mdec_UnappliedAmount
                    ' Text fields are copied from the payment object with every apostrophe
                    ' removed, e.g. "O'Neil" is stored as "ONeil".
                    mupa.PaymentDate = Replace(mobj_PaymentObject.PaymentDate, "'", "")
                    mupa.DateChanged = DateTime.Now.ToString
                    mupa.DateCreated = DateTime.Now.ToString
                    mupa.InvoiceNum = mint_InvoiceNum
                    mupa.Notes = Replace(mobj_PaymentObject.Notes, "'", "")
                    ' The payment type ID and name come from the dialog's dropdown, not from the
                    ' payment object.
                    mupa.PaymentTypeID = ddPaymentType.SelectedValue
                    mupa.PaymentType = ddPaymentType.Text
                    mupa.Refno = Replace(mobj_PaymentObject.Refno, "'", "")
                    mupa.ProfileID = mobj_PaymentObject.ProfileID
                    mupa.CheckNum = Replace(mobj_PaymentObject.CheckNum, "'", "")
                    mupa.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                    mupa.CreditCardNumber = Replace(mobj_PaymentObject.CreditCardNumber, "'", "")
                    mupa.ValidThrough = Replace(mobj_PaymentObject.ValidThrough, "'", "")
                    mupa.NameOnCard = Replace(mobj_PaymentObject.NameOnCard, "'", "")
                    mupa.BillingAddress1 = Replace(mobj_PaymentObject.BillingAddress1, "'", "")
                    mupa.BillingAddress2 = Replace(mobj_PaymentObject.BillingAddress2, "'", "")
                    mupa.BillingCity = Replace(mobj_PaymentObject.BillingCity, "'", "")
                    mupa.BillingState = Replace(mobj_PaymentObject.BillingState, "'", "")
                    mupa.BillingZip = Replace(mobj_PaymentObject.BillingZip, "'", "")
                    mupa.BillingZipExt = Replace(mobj_PaymentObject.BillingZipExt, "'", "")
                    mupa.PIN = Replace(mobj_PaymentObject.PIN, "'", "")
                    mupa.PhoneNum = Replace(mobj_PaymentObject.PhoneNum, "'", "")
                    mupa.PaymentSource = Replace(mobj_PaymentObject.PaymentSource, "'", "")

                    Dim mb As New IG_Batch
                    ' The batch number is fetched before the connection opens, so it is outside
                    ' the transaction, and a failure there goes to the outer Catch.
                    mupa.BatchCreation = mb.GetBatchNumber(DateTime.Now.Year)
                    mupa.BatchPosting = ""
                    mupa.ApplyDate = Replace(mobj_PaymentObject.ApplyDate, "'", "")
                    mupa.AppliedToPaymentID = 0
                    SqlConnection1.Open()
                    Dim sqltran As SqlClient.SqlTransaction
                    ' The insert runs in a ReadUncommitted transaction, which is committed only
                    ' after InsertUnappliedPayment returns.
                    sqltran = SqlConnection1.BeginTransaction(IsolationLevel.ReadUncommitted)
                    Try

                        ' The string returned by the insert is shown to the user only after the
                        ' commit succeeds.
                        Dim resultMessage As String = mupa.InsertUnappliedPayment(SqlConnection1, sqltran)

                        sqltran.Commit()
                        MessageBox.Show(resultMessage, "Message", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Return True
                    Catch ex As Exception
                        ' A failure inside the transaction is recorded through IG_Error with user,
                        ' database, stack and form name, then rolled back. The function returns
                        ' False, so cmdSelect sets Cancel.
                        Dim er As New IG_Error
                        er.ErrorDate = DateTime.Now.ToString
                        er.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                        er.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                        er.StackTrace = ex.StackTrace
                        er.ErrorMessage = ex.Message
                        If Not ex.InnerException Is Nothing Then
                            er.InnerException = ex.InnerException.ToString
                        End If
                        er.FormName = Me.Name
                        er.RecordError()

                        IG_SQLTransaction.RollBackTransaction(sqltran, ex)
                        Return False
                    Finally
                        If SqlConnection1.State = ConnectionState.Open Then
                            SqlConnection1.Close()
                        End If
                    End Try
                Catch ex As Exception
                    ' Errors raised before the transaction starts, such as while copying fields or
                    ' getting the batch number, are rethrown to cmdSelect rather than turned into
                    ' False.
                    Throw ex
                End Try
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function


    ''' <summary>
    ''' Returns True if new invoice was successfully created
    ''' </summary>
    Private Function CreateNewInvoice() As Boolean

        ' Declining jumps straight to the final Return False.
        If MessageBox.Show("Are you sure you want to Create a New Invoice And Payment?", "Message", _
                           MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            Try
                Dim blnOrgInd As Boolean = False
                Dim strOrgName As String = ""
                Dim strFirstName As String = ""
                Dim strLastName As String = ""
                Dim strAddress1 As String = ""
                Dim strAddress2 As String = ""
                Dim strCity As String = ""
                Dim strState As String = ""
                Dim strZip As String = ""
                Dim strZipExt As String = ""
                Dim strPrefix As String = ""
                Dim strSuffix As String = ""

                Dim g As New IG_Batch
                'grab profile info
                SqlCommand1.CommandText = "Select * From Profile " & _
                                          "Where ProfileID = @ProfileID"
                SqlCommand1.Parameters.Clear()
                ' The profile is looked up by the payment object's ProfileID through a parameter.
                SqlCommand1.Parameters.AddWithValue("@ProfileID", mobj_PaymentObject.ProfileID)
                SqlConnection1.Open()
                Dim reader As SqlClient.SqlDataReader
                reader = SqlCommand1.ExecuteReader
                ' If several rows match, the last one read wins. If none match, every name and
                ' address stays empty and OrgInd stays False.
                While reader.Read
                    blnOrgInd = reader.Item("OrgInd")
                    strOrgName = reader.Item("OrgName").ToString
                    strFirstName = reader.Item("FirstName").ToString
                    strLastName = reader.Item("LastName").ToString
                    strAddress1 = reader.Item("Address1").ToString
                    strAddress2 = reader.Item("Address2").ToString
                    strCity = reader.Item("City").ToString
                    strState = reader.Item("State").ToString
                    strZip = reader.Item("Zip").ToString
                    strZipExt = reader.Item("ZipExt").ToString
                    strPrefix = reader.Item("Prefix").ToString
                    strSuffix = reader.Item("Suffix").ToString
                End While
                reader.Close()
                ' The reader and connection are closed here, so the transaction below opens
                ' SqlConnection1 fresh.
                SqlConnection1.Close()


                'Create Invoice Header 
                Dim ih As New IG_Invoice
                ih.AmountPaid = mdec_UnappliedAmount
                ih.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                ih.CustomerComments = ""
                ih.DateChanged = DateTime.Now.ToString
                ih.DateCreated = DateTime.Now.ToString
                ih.DateDue = DateTime.Now.ToString
                ih.DiscountAmount = 0
                ih.DiscountType = ""
                ih.InvoiceDate = DateTime.Now.ToString
                ih.Memo = ""
                ih.PO = ""
                ih.ProfileID = mobj_PaymentObject.ProfileID
                ih.ReferenceNumber = ""
                ih.Rep = ""
                ih.ShippingCost = 0
                ' Organisations are billed by OrgName; others by first and last name joined with a
                ' space, e.g. "Ann" and "Lee" give "Ann Lee". The ship-to name follows the same
                ' rule.
                If blnOrgInd = True Then
                    ih.BillToName = strOrgName
                Else
                    ih.BillToName = strFirstName & " " & strLastName
                End If
                ih.BillToAddress1 = strAddress1
                ih.BillToAddress2 = strAddress2
                ih.BillToCity = strCity
                ih.BillToState = strState
                ih.BillToZip = strZip
                ih.BillToZipExt = strZipExt
                If blnOrgInd = True Then
                    ih.ShipToName = strOrgName
                Else
                    ih.ShipToName = strFirstName & " " & strLastName
                End If
                ih.ShipToAddress1 = strAddress1
                ih.ShipToAddress2 = strAddress2
                ih.ShipToCity = strCity
                ih.ShipToState = strState
                ih.ShipToZip = strZip
                ih.ShipToZipExt = strZipExt
                ih.ShipVia = ""
                ih.TaxAmount = 0
                ih.TaxType = ""
                ih.Terms = ""
                ' TotalCost and AmountPaid both equal UnappliedAmount, while discount, shipping
                ' and tax are all zero.
                ih.TotalCost = mdec_UnappliedAmount
                ih.BatchCreation = g.GetBatchNumber(DateTime.Now.Year)
                ih.BatchPosting = ""

                ' Trim strips only the outer spaces, so prefix "Dr.", an empty first name, last
                ' name "Lee" and an empty suffix give "Dr.  Lee" with two inner spaces.
                ih.Attention = Trim(strPrefix & " " & strFirstName & " " & strLastName & " " & strSuffix)


                'Write to DB table
                SqlConnection1.Open()
                Dim tran As SqlClient.SqlTransaction
                tran = SqlConnection1.BeginTransaction(IsolationLevel.ReadUncommitted)
                Try
                    ih.InsertInvoice(SqlConnection1, tran)
                    ' The new invoice number is read after InsertInvoice, and every line item and
                    ' payment below is tied to it.
                    Dim mintNewInvoiceNum As Integer = ih.InvoiceNumber

                    'Create Inv Line Item for items
                    For Each Line As dsInvoiceLineItem.InvoiceLineItemRow In DsInvoiceLineItem1.Tables(0).Rows
                        Dim ili As New IG_InvoiceLineItem
                        ili.Amount = Line.Amount
                        ili.BasePrice = Line.BasePrice
                        ili.Descr = Line.Descr
                        ili.FlatFee = Line.FlatFee
                        ili.InvoiceNum = mintNewInvoiceNum
                        ili.ItemName = Line.ItemName
                        ili.ItemNum = Line.ItemNum
                        ili.Options = Line.Options
                        ili.Quantity = Line.Quantity
                        ili.Taxable = CInt(Line.Taxable)
                        ili.UnitPrice = Line.UnitPrice
                        ' Service period and apply dates are stored as short date strings in the
                        ' current culture.
                        ili.ServicePeriod_EndDate = Line.ServicePeriod_EndPeriod.ToShortDateString
                        ili.ServicePeriod_StartDate = Line.ServicePeriod_StartPeriod.ToShortDateString
                        ili.SoldBy = Line.SoldBy
                        ili.ApplyDate = Line.ApplyDate.ToShortDateString
                        ili.ChangedBy = Line.ChangedBy
                        ili.CommissionAmount = Line.CommissionAmount
                        ili.CommissionPercent = Line.CommissionPercent
                        ili.DateChanged = DateTime.Now.ToString
                        ili.DateCreated = DateTime.Now.ToString
                        ili.EventSignUpID = Line.EventSignUpID
                        ili.InsertInvoiceLineItem(SqlConnection1, tran, False)

                        'Create Payment for InvLineItem
                        Dim ph As New IG_PaymentHeader
                        ' Each line is paid in full by its own payment header, for exactly the
                        ' line's amount.
                        ph.Amount = ili.Amount
                        ph.PaymentDate = Replace(mobj_PaymentObject.PaymentDate, "'", "")
                        ph.DateChanged = DateTime.Now.ToString
                        ph.DateCreated = DateTime.Now.ToString
                        ph.Notes = Replace(mobj_PaymentObject.Notes, "'", "")
                        ph.PaymentTypeID = mobj_PaymentObject.PaymentTypeID
                        ph.Refno = Replace(mobj_PaymentObject.Refno, "'", "")
                        ph.ProfileID = mobj_PaymentObject.ProfileID
                        ph.CheckNum = Replace(mobj_PaymentObject.CheckNum, "'", "")
                        ph.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                        ph.CreditCardNumber = Replace(mobj_PaymentObject.CreditCardNumber, "'", "")
                        ph.ValidThrough = Replace(mobj_PaymentObject.ValidThrough, "'", "")
                        ph.NameOnCard = Replace(mobj_PaymentObject.NameOnCard, "'", "")
                        ph.BillingAddress1 = Replace(mobj_PaymentObject.BillingAddress1, "'", "")
                        ph.BillingAddress2 = Replace(mobj_PaymentObject.BillingAddress2, "'", "")
                        ph.BillingCity = Replace(mobj_PaymentObject.BillingCity, "'", "")
                        ph.BillingState = Replace(mobj_PaymentObject.BillingState, "'", "")
                        ph.BillingZip = Replace(mobj_PaymentObject.BillingZip, "'", "")
                        ph.BillingZipExt = Replace(mobj_PaymentObject.BillingZipExt, "'", "")
                        ph.PIN = Replace(mobj_PaymentObject.PIN, "'", "")
                        ph.PhoneNum = Replace(mobj_PaymentObject.PhoneNum, "'", "")
                        ph.PaymentSource = Replace(mobj_PaymentObject.PaymentSource, "'", "")

                        ' A batch number is fetched again for every line's payment header.
                        ph.BatchCreation = g.GetBatchNumber(DateTime.Now.Year)
                        ph.BatchPosting = ""
                        ph.ApplyDate = Replace(mobj_PaymentObject.ApplyDate, "'", "")
                        ph.TypeOfCard = Replace(mobj_PaymentObject.TypeOfCard, "'", "")
                        ph.InsertPaymentHeader(SqlConnection1, tran)

                        ' Header ID and line item number are read after their inserts and link the
                        ' invoice payment to both records.
                        Dim index As Integer = ph.PaymentHeaderID
                        Dim ip As New IG_InvoicePayment
                        ip.PaymentHeaderID = index
                        ip.Amount = ili.Amount
                        ip.PaymentDate = Replace(mobj_PaymentObject.PaymentDate, "'", "")
                        ip.DateChanged = DateTime.Now.ToString
                        ip.DateCreated = DateTime.Now.ToString
                        ip.InvoiceNum = mintNewInvoiceNum
                        ip.InvoiceLineItemID = ili.LineItemNum
                        ip.Notes = Replace(mobj_PaymentObject.Notes, "'", "")
                        ip.PaymentTypeID = mobj_PaymentObject.PaymentTypeID
                        ' The payment type ID comes from the payment object, while the type name
                        ' comes from the dropdown text.
                        ip.PaymentType = ddPaymentType.Text
                        ip.Refno = Replace(mobj_PaymentObject.Refno, "'", "")
                        ip.ProfileID = mobj_PaymentObject.ProfileID
                        ip.CheckNum = Replace(mobj_PaymentObject.CheckNum, "'", "")
                        ip.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                        ip.CreditCardNumber = Replace(mobj_PaymentObject.CreditCardNumber, "'", "")
                        ip.ValidThrough = Replace(mobj_PaymentObject.ValidThrough, "'", "")
                        ip.NameOnCard = Replace(mobj_PaymentObject.NameOnCard, "'", "")
                        ip.BillingAddress1 = Replace(mobj_PaymentObject.BillingAddress1, "'", "")
                        ip.BillingAddress2 = Replace(mobj_PaymentObject.BillingAddress2, "'", "")
                        ip.BillingCity = Replace(mobj_PaymentObject.BillingCity, "'", "")
                        ip.BillingState = Replace(mobj_PaymentObject.BillingState, "'", "")
                        ip.BillingZip = Replace(mobj_PaymentObject.BillingZip, "'", "")
                        ip.BillingZipExt = Replace(mobj_PaymentObject.BillingZipExt, "'", "")
                        ip.PIN = Replace(mobj_PaymentObject.PIN, "'", "")
                        ip.PhoneNum = Replace(mobj_PaymentObject.PhoneNum, "'", "")
                        ip.PaymentSource = Replace(mobj_PaymentObject.PaymentSource, "'", "")
                        ' The invoice payment takes its batch number from its header, so each pair
                        ' shares one batch.
                        ip.BatchCreation = Replace(ph.BatchCreation, "'", "")
                        ip.BatchPosting = ""
                        ip.ApplyDate = Replace(mobj_PaymentObject.ApplyDate, "'", "")
                        ip.AppliedFromUnappliedPaymentID = 0
                        ip.InsertInvoicePayment(SqlConnection1, tran)
                        ip = Nothing
                        ph = Nothing
                        ili = Nothing

                    Next

                    ' The commit happens only after every row succeeds, and the message shows the
                    ' new number, e.g. "Invoice And Payments Created (Invoice Number 1042)".
                    tran.Commit()
                    MessageBox.Show("Invoice And Payments Created" & " (Invoice Number " & mintNewInvoiceNum.ToString & ")", _
                                    "Message", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Information)

                    Return True
                Catch ex As Exception
                    ' Transaction failures are logged the same way as for unapplied payments,
                    ' rolled back, and reported as False.
                    Dim er As New IG_Error
                    er.ErrorDate = DateTime.Now.ToString
                    er.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                    er.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                    er.StackTrace = ex.StackTrace
                    er.ErrorMessage = ex.Message
                    If Not ex.InnerException Is Nothing Then
                        er.InnerException = ex.InnerException.ToString
                    End If
                    er.FormName = Me.Name
                    er.RecordError()

                    IG_SQLTransaction.RollBackTransaction(tran, ex)
                    Return False
                Finally
                    If SqlConnection1.State = ConnectionState.Open Then
                        SqlConnection1.Close()
                    End If
                End Try
            Catch ex As Exception
                ' Failures outside the transaction, such as the profile read or the first batch
                ' number, become a new exception whose message is the base exception's full text.
                Throw New Exception(ex.GetBaseException.ToString)
            Finally
                If SqlConnection1.State = ConnectionState.Open Then
                    SqlConnection1.Close()
                End If
            End Try
        End If

        ' Reached only when the user declines the confirmation.
        Return False
    End Function

#End Region
End Class
