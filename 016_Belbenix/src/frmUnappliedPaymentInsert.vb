' Records an unapplied payment for a profile and saves it through IG_UnappliedPayment inside a SQL
' transaction. On load, GetSetUp fills the payment type, payment source and state lists and the
' batch number, then sets a flag so that payment-type changes are handled only after that.
' Choosing a credit-card payment type disables Save, enables card processing and prefills billing
' details from the profile. A card dialog that returns OK copies this form's public property
' values back into the fields and re-enables Save. SqlConnection1 is shared by every query method
' here, and each one closes it in a Finally block.
Imports BelreNo

Public Class frmUnappliedPaymentInsert
    Inherits WC_WindowsForm
    ''' <summary>
    ''' These backing fields are read only in cmdProcessCreditCard_Click after the card dialog
    ''' returns OK, and this class assigns them only through the property setters. If nothing sets
    ''' them first, their defaults (0 and empty strings) are copied into the text boxes.
    ''' </summary>
    Private mdbl_Amount As Double = 0
    Private mstr_NameOnCard As String = ""
    Private mstr_Address1 As String = ""
    Private mstr_Address2 As String = ""
    Private mstr_City As String = ""
    Private mstr_State As String = ""
    Private mstr_Zip As String = ""
    Private mstr_CardNumber As String = ""
    Private mstr_SecurityCode As String = ""
    Private mstr_ValidThru As String = ""
    Private mstr_Notes As String = ""
    ''' <summary>
    ''' This flag keeps ddPaymentType_SelectedIndexChanged idle while GetPaymentTypes sets
    ''' SelectedIndex = 0, which happens before mdt_PaymentTypes is filled and before the form is
    ''' ready.
    ''' </summary>
    Private mbol_LoadComplete As Boolean = False
    ''' <summary>
    ''' This table holds every column of PaymentTypes, including CreditCardType and CCGatewayID,
    ''' because the pick list dataset only carries the ID and the name.
    ''' </summary>
    Private mdt_PaymentTypes As New DataTable
#Region " Properties "
    ''' <summary>
    ''' These properties pass values straight to and from the fields with no checks. Amount is a
    ''' Double, so 12.5 is later written to txtAmount as "12.5", not "12.50".
    ''' </summary>
    Public Property Amount As Double
        Get
            Return mdbl_Amount
        End Get
        Set(ByVal value As Double)
            mdbl_Amount = value
        End Set
    End Property
    Public Property NameOnCard As String
        Get
            Return mstr_NameOnCard
        End Get
        Set(ByVal value As String)
            mstr_NameOnCard = value
        End Set
    End Property
    Public Property Address1 As String
        Get
            Return mstr_Address1
        End Get
        Set(ByVal value As String)
            mstr_Address1 = value
        End Set
    End Property
    Public Property Address2 As String
        Get
            Return mstr_Address2
        End Get
        Set(ByVal value As String)
            mstr_Address2 = value
        End Set
    End Property
    Public Property City As String
        Get
            Return mstr_City
        End Get
        Set(ByVal value As String)
            mstr_City = value
        End Set
    End Property
    Public Property State As String
        Get
            Return mstr_State
        End Get
        Set(ByVal value As String)
            mstr_State = value
        End Set
    End Property
    Public Property Zip As String
        Get
            Return mstr_Zip
        End Get
        Set(ByVal value As String)
            mstr_Zip = value
        End Set
    End Property
    Public Property CardNumber As String
        Get
            Return mstr_CardNumber
        End Get
        Set(ByVal value As String)
            mstr_CardNumber = value
        End Set
    End Property
    Public Property SecurityCode As String
        Get
            Return mstr_SecurityCode
        End Get
        Set(ByVal value As String)
            mstr_SecurityCode = value
        End Set
    End Property
    Public Property ValidThru As String
        Get
            Return mstr_ValidThru
        End Get
        Set(ByVal value As String)
            mstr_ValidThru = value
        End Set
    End Property
    Public Property Notes As String
        Get
            Return mstr_Notes
        End Get
        Set(ByVal value As String)
            mstr_Notes = value
        End Set
    End Property
#End Region
    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        GetSetUp()
    End Sub

    ''' <summary>
    ''' Open forms are matched by Name rather than by type, and each match is cast and told to
    ''' reload its profile child records before this form disposes itself.
    ''' </summary>
    Private Sub frm_Close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Closed
        Try
            For Each Form As Form In WC_WindowsFormApplication.ApplicationInstance.OpenForms()
                If Form.Name = "frmProfilesMain" Then
                    CType(Form, frmProfilesMain).GetProfileChildRecords(True, Nothing)
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Dispose()
    End Sub

    ''' <summary>
    ''' The order matters: defaults are applied first, the lists are filled next, and
    ''' mbol_LoadComplete is set last so that list filling does not trigger the payment-type
    ''' handler.
    ''' </summary>
    Private Sub GetSetUp()
        Dim objFormSetUp As New FormSetUp
        Call objFormSetUp.ApplyDefaults(Me)
        GetPaymentTypes()
        GetPaymentSources()
        Dim objStates As New CALLANIXStateList
        Call objStates.PopulateDropDownListWithStates(ddState)
        objStates = Nothing
        Dim objBatch As New IG_Batch
        ' The batch number shown comes from IG_Batch and is keyed on the current calendar year.
        txtBatchNumber.Text = objBatch.GetBatchNumber(Date.Now.Year)
        objBatch = Nothing
        mbol_LoadComplete = True
    End Sub

    Private Sub GetPaymentTypes()
        Try
            DsPaymentTypePickList1.Clear()
            ' The pick list is sorted by name, so index 0 is the alphabetically first type.
            ' Because the load flag is still False, selecting it does not change the button
            ' states.
            daPaymentTypePickList.SelectCommand.CommandText = "Select PaymentTypeID, PaymentType From PaymentTypes Order By PaymentType ASC"
            daPaymentTypePickList.Fill(DsPaymentTypePickList1)
            If DsPaymentTypePickList1.Tables(0).Rows.Count > 0 Then
                ddPaymentType.SelectedIndex = 0
            End If
            mdt_PaymentTypes.Clear()
            Dim objData As New IG_Data("")
            ' IG_Data uses its own adapter, separate from SqlConnection1, and is disposed right
            ' after the fill.
            objData.GetDataAdapter("Select * From PaymentTypes", Nothing, Nothing, CommandType.Text, Nothing).Fill(mdt_PaymentTypes)
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        Finally
            ' The shared connection is closed if it was left open, because a later Open on an
            ' already open SqlConnection throws.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor
        ' The dialog result is compared as the string "Yes"; answering No skips the save and
        ' leaves the form open.
        If MessageBox.Show("Are you sure you want to save this Unapplied Payment?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString() = "Yes" Then
            Try
                Dim objPayment As New IG_UnappliedPayment
                Dim objEncrypt As New IG_Encryption
                With objPayment
                    ' CDec and CInt throw on blank or non-numeric text. For example, an empty
                    ' txtInvoiceNum raises InvalidCastException, which the outer Catch rethrows
                    ' before any transaction is opened.
                    .Amount = CDec(txtAmount.Text)
                    .PaymentDate = dtePaymentDate.Value.ToShortDateString
                    .DateChanged = Date.Now.ToString
                    .DateCreated = Date.Now.ToString
                    .InvoiceNum = CInt(txtInvoiceNum.Text)
                    .Notes = txtNotes.Text
                    .PaymentTypeID = CInt(ddPaymentType.SelectedValue)
                    .PaymentType = ddPaymentType.Text
                    .Refno = txtRefno.Text
                    .ProfileID = CInt(txtProfileID.Text)
                    .CheckNum = txtCheckNum.Text
                    .ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                    ' A non-blank card number without the substring "ccid_" is encrypted. A blank
                    ' number, or one containing "ccid_", is stored exactly as typed.
                    If txtCreditCardNum.Text.Trim <> "" And txtCreditCardNum.Text.Contains("ccid_") = False Then
                        .CreditCardNumber = objEncrypt.Encrypt(txtCreditCardNum.Text)
                    Else
                        .CreditCardNumber = txtCreditCardNum.Text
                    End If
                    .ValidThrough = txtValidThrough.Text
                    .NameOnCard = txtNameOnCard.Text
                    .BillingAddress1 = txtAddress1.Text
                    .BillingAddress2 = txtAddress2.Text
                    .BillingCity = txtCity.Text
                    .BillingState = ddState.Text
                    .BillingZip = txtZip.Text
                    .BillingZipExt = txtZipExt.Text
                    .PIN = txtPIN.Text
                    .PhoneNum = txtPhonenum.Text
                    .PaymentSource = ddPaymentSource.Text
                    .BatchCreation = txtBatchNumber.Text
                    ' A new record starts with an empty posting batch and AppliedToPaymentID 0.
                    .BatchPosting = ""
                    .ApplyDate = dteApplyDate.Value.ToString
                    .AppliedToPaymentID = 0
                    'Pass the transaction to the insert
                    SqlConnection1.Open()
                    ' The transaction is opened on the shared connection at ReadUncommitted and
                    ' passed into the insert so that the insert runs inside it. The string the
                    ' insert returns is shown only after the commit.
                    Dim trans = SqlConnection1.BeginTransaction(IsolationLevel.ReadUncommitted)
                    Try
                        Dim str As String = .InsertUnappliedPayment(SqlConnection1, trans)
                        trans.Commit()
                        MessageBox.Show(str, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Catch ex As Exception
                        ' Rollback is handed to IG_SQLTransaction along with the exception. The
                        ' Finally block still closes the connection, and the form closes next
                        ' unless that call throws.
                        IG_SQLTransaction.RollBackTransaction(trans, ex)
                    Finally
                        If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
                    End Try
                End With
                Close()
            Catch ex As Exception
                Throw ex
            End Try
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The text is trimmed and converted to two decimals, so "12.5" becomes "12.50" and " 7 "
    ''' becomes "7.00". Blank or whitespace-only text returns "", and non-numeric text throws.
    ''' </summary>
    Private Function GetNumberFormat(ByVal NumberToFormat As String) As String
        Try
            If Trim(NumberToFormat) <> "" Then
                Return Format(CDec(NumberToFormat), "0.00").ToString
            Else
                Return Trim(NumberToFormat)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Private Sub FormatAmountTextBoxes()
        Try
            txtAmount.Text = GetNumberFormat(txtAmount.Text)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub txtAmountFields_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAmount.Leave
        FormatAmountTextBoxes()
    End Sub

    ''' <summary>
    ''' Leaving txtRefno also reformats txtAmount, not txtRefno itself.
    ''' </summary>
    Private Sub AmountFields_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRefno.Leave
        FormatAmountTextBoxes()
    End Sub

    ''' <summary>
    ''' This resets the amount to 0.00 and clears the notes, card number and billing address fields.
    ''' </summary>
    Private Sub ClearForm()
        txtAmount.Text = "0.00"
        txtNotes.Text = ""
        txtCreditCardNum.Text = ""
        txtAddress1.Text = ""
        txtAddress2.Text = "'"
        txtCity.Text = ""
        txtZip.Text = ""
        txtZipExt.Text = ""
        ddState.Text = ""
    End Sub

    Private Sub cmdDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDone.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The lookup is skipped for "0" and for blank text. Because TextChanged fires on each
    ''' keystroke, typing "123" queries 1, then 12, then 123. If no row is found, the label keeps
    ''' its previous text; if several rows are found, the last one wins.
    ''' </summary>
    Private Sub GetProfileName()
        If txtProfileID.Text <> "0" And Trim(txtProfileID.Text) <> "" Then
            Try
                SqlCommand1.CommandText = "Select ASF From Profile Where ProfileID = @ProfileID"
                SqlCommand1.Parameters.Clear()
                SqlCommand1.Parameters.AddWithValue("@ProfileID", txtProfileID.Text)
                SqlConnection1.Open()
                Dim SqlDataReader1 As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader
                While SqlDataReader1.Read
                    lblProfileName.Text = SqlDataReader1.Item(0).ToString
                End While
                SqlDataReader1.Close()
            Catch ex As Exception
                Throw ex
            Finally
                If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            End Try
        End If
    End Sub

    Private Sub txtProfileID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProfileID.TextChanged
        GetProfileName()
    End Sub

    Private Sub GetPaymentSources()
        Try
            ' The connection is closed first so that the Open below cannot fail on an already open
            ' connection.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlCommand1.CommandText = "Select PaymentSource From PaymentSource Order By PaymentSource ASC"
            SqlConnection1.Open()
            Dim SqlDataReader1 As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader
            While SqlDataReader1.Read
                ' Items are appended without clearing the list, so the list is only correct
                ' because GetSetUp calls this once.
                ddPaymentSource.Items.Add(SqlDataReader1.Item(0).ToString)
            End While
            SqlDataReader1.Close()
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub

    Private Sub ddPaymentType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddPaymentType.SelectedIndexChanged
        If mbol_LoadComplete = True Then
            Dim bol_Found As Boolean = False
            ' A matching credit-card row enables card processing and stops the loop. Every other
            ' row sets the opposite button states, so if no card row matches, Save ends up
            ' enabled. An empty table leaves the buttons unchanged and takes the clearing branch
            ' below.
            For Each dr_Row As DataRow In mdt_PaymentTypes.Rows
                If CInt(dr_Row.Item("PaymentTypeID")) = CInt(ddPaymentType.SelectedValue) And CBool(dr_Row.Item("CreditCardType")) = True Then
                    cmdProcessCreditCard.Enabled = True
                    cmdSave.Enabled = False
                    bol_Found = True
                    Exit For
                Else
                    cmdProcessCreditCard.Enabled = False
                    cmdSave.Enabled = True
                End If
            Next
            If bol_Found = True Then
                ' For card types, the billing fields are prefilled from the profile named in
                ' txtProfileID.
                GetBillingAddressAndPhoneNum()
            Else
                ' Any non-card type clears all card, billing and phone fields so that no card data
                ' is saved with it.
                txtCreditCardNum.Text = ""
                txtValidThrough.Text = ""
                txtPIN.Text = ""
                txtAddress1.Text = ""
                txtAddress2.Text = ""
                txtNameOnCard.Text = ""
                txtCity.Text = ""
                ddState.Text = ""
                txtZip.Text = ""
                txtZipExt.Text = ""
                txtPhonenum.Text = ""
            End If
        End If
    End Sub

    Private Sub GetBillingAddressAndPhoneNum()
        Try
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            ' Every listed column must exist in Profile; a missing one throws
            ' IndexOutOfRangeException, which is rethrown. If no row is found, the fields are left
            ' unchanged.
            SqlCommand1.CommandText = "Select * From Profile Where ProfileID = @ProfileID"
            SqlCommand1.Parameters.Clear()
            SqlCommand1.Parameters.AddWithValue("@ProfileID", txtProfileID.Text)
            SqlConnection1.Open()
            Dim SqlDataReader1 As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader
            While SqlDataReader1.Read
                txtAddress1.Text = SqlDataReader1.Item("Address1").ToString
                txtAddress2.Text = SqlDataReader1.Item("Address2").ToString
                ' The profile's ReportName is used as the name on the card.
                txtNameOnCard.Text = SqlDataReader1.Item("ReportName").ToString
                txtCity.Text = SqlDataReader1.Item("City").ToString
                ddState.Text = SqlDataReader1.Item("State").ToString
                txtZip.Text = SqlDataReader1.Item("Zip").ToString
                txtZipExt.Text = SqlDataReader1.Item("ZipExt").ToString
                txtPhonenum.Text = SqlDataReader1.Item("HomePhone").ToString
            End While
            SqlDataReader1.Close()
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub

    Private Sub cmdProcessCreditCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProcessCreditCard.Click
        Dim frm_ProcessCreditCard As New frmCreditCardProcess
        Try
            frm_ProcessCreditCard = New frmCreditCardProcess
            frm_ProcessCreditCard.OriginatingForm = frmCreditCardProcess.OriginatingFormEnum.UnappliedPaymentInsert
            ' The loop does not exit early, so the last matching row sets the gateway. If nothing
            ' matches, CCGatewayID keeps whatever the dialog started with.
            For Each dr_Row As DataRow In mdt_PaymentTypes.Rows
                If CInt(dr_Row.Item("PaymentTypeID")) = CInt(ddPaymentType.SelectedValue) Then
                    frm_ProcessCreditCard.CCGatewayID = CInt(dr_Row.Item("CCGatewayID"))
                End If
            Next
            ' A blank or non-numeric amount throws here, and the exception is logged and shown by
            ' the Catch below.
            frm_ProcessCreditCard.Amount = CDbl(txtAmount.Text)
            frm_ProcessCreditCard.AppliedAmount = 0
            frm_ProcessCreditCard.PurchaseDescr = txtNotes.Text
            ' Billing details are passed only when Address1 is filled. Phone and ProfileID are
            ' always passed, and TryParse leaves ProfileID at 0 for text such as "abc".
            If txtAddress1.Text <> "" Then
                frm_ProcessCreditCard.NameOnCard = txtNameOnCard.Text
                frm_ProcessCreditCard.Address1 = txtAddress1.Text
                frm_ProcessCreditCard.Address2 = txtAddress2.Text
                frm_ProcessCreditCard.City = txtCity.Text
                frm_ProcessCreditCard.State = ddState.Text
                frm_ProcessCreditCard.Zip = txtZip.Text
            End If
            frm_ProcessCreditCard.Phone = txtPhonenum.Text.Trim
            Dim int_ProfileID As Integer = 0
            Integer.TryParse(txtProfileID.Text, int_ProfileID)
            frm_ProcessCreditCard.ProfileID = int_ProfileID
            frm_ProcessCreditCard.ShowDialog()
            ' On OK, the fields are refilled from this form's properties, the amount and payment
            ' type are locked, and Save becomes available. Any other result restores editing and
            ' requires processing again.
            If frm_ProcessCreditCard.DialogResult = Windows.Forms.DialogResult.OK Then
                txtAddress1.Text = Me.mstr_Address1
                txtAddress2.Text = Me.mstr_Address2
                txtCity.Text = Me.mstr_City
                ddState.Text = Me.mstr_State
                txtZip.Text = Me.mstr_Zip
                ' There is no ZipExt property, so the extension is cleared rather than carried
                ' back.
                txtZipExt.Text = ""
                txtNameOnCard.Text = Me.mstr_NameOnCard
                txtCreditCardNum.Text = Me.mstr_CardNumber
                txtPIN.Text = Me.mstr_SecurityCode
                txtValidThrough.Text = Me.mstr_ValidThru
                txtAmount.Text = Me.mdbl_Amount.ToString
                txtNotes.Text = Me.mstr_Notes

                cmdProcessCreditCard.Enabled = False
                cmdSave.Enabled = True
                txtAmount.ReadOnly = True
                ddPaymentType.Enabled = False
            Else
                cmdProcessCreditCard.Enabled = True
                cmdSave.Enabled = False
                txtAmount.ReadOnly = False
                ddPaymentType.Enabled = True
            End If
        Catch ex As Exception
            ' Unlike the other handlers, failures here are recorded through IG_Error and shown to
            ' the user instead of being rethrown.
            Dim objErr As New IG_Error
            With objErr
                .ErrorDate = Date.Now.ToString
                .UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                .DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                .StackTrace = ex.StackTrace
                .ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then .InnerException = ex.InnerException.ToString
                .FormName = Me.Name
                .RecordError()
            End With
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
End Class
