Imports System.Data.SqlClient
Imports BelreNo

''' <summary>
''' Opening, saving and closing of the new billing record screen: the lists are filled on Load; Save
''' writes the billing (WC_BillingManager) and, for an automatic recurring billing, sets up its
''' subscription with the card or bank account entered (WC_ARBSubscriptionManager).
''' </summary>
Partial Public Class frmBillingInsert

    Private Shared ReadOnly mary_Months As String() = {"1 - January", "2 - February", "3 - March", "4 - April", "5 - May", "6 - June", "7 - July", "8 - August", "9 - September", "10 - October", "11 - November", "12 - December"}

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fs As New FormSetUp
        fs.ApplyDefaults(Me)
        Dim dtItems As New DataTable
        Using da As New SqlDataAdapter("SELECT ItemNum, ItemName FROM RevenueItems WHERE ISNULL(Inactive, 0) = 0 ORDER BY ItemName", WC_ApplicationManager.ApplicationInstance.ConnectionString)
            da.Fill(dtItems)
        End Using
        ddRevenueItem.DisplayMember = "ItemName"
        ddRevenueItem.ValueMember = "ItemNum"
        ddRevenueItem.DataSource = dtItems
        Dim dtUsers As New DataTable
        Using da As New SqlDataAdapter("SELECT 0 AS UserNum, '' AS UserName UNION ALL SELECT UserNum, UserName FROM Users WHERE ISNULL(Inactive, 0) = 0 ORDER BY UserName", WC_ApplicationManager.ApplicationInstance.ConnectionString)
            da.Fill(dtUsers)
        End Using
        ddSoldBy.DisplayMember = "UserName"
        ddSoldBy.ValueMember = "UserNum"
        ddSoldBy.DataSource = dtUsers
        If ddBillingCycle.Items.Count = 0 Then ddBillingCycle.Items.AddRange(New Object() {"Every 12 Months", "Every 6 Months", "Every 3 Months", "Every Month"})
        If ddAnchorMonth.Items.Count = 0 Then ddAnchorMonth.Items.AddRange(mary_Months)
        If ddAnchorDay.Items.Count = 0 Then
            For i As Integer = 1 To 31
                ddAnchorDay.Items.Add(i.ToString)
            Next
        End If
        ddBillingCycle.SelectedIndex = 0
        ddAnchorMonth.SelectedIndex = Date.Today.Month - 1
        ddAnchorDay.Text = "1"
        If txtStartingYear.Text.Trim = "" Then txtStartingYear.Text = Date.Today.Year.ToString
        GetAddressTypes()
        If txtProfileID.Text.Trim <> "" Then GetProfileName()
    End Sub

    Private Sub ddRevenueItem_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddRevenueItem.SelectedIndexChanged
        If ddRevenueItem.SelectedItem Is Nothing OrElse Not TypeOf ddRevenueItem.SelectedItem Is DataRowView Then Exit Sub
        AutoPopulateRevenueItemInfo()
        If chkARB.Checked Then GetARBPaymentTypes(CInt(ddRevenueItem.SelectedValue))
    End Sub

    ''' <summary>Writes the billing; returns False (and says why) when it could not be saved.</summary>
    Private Function SaveBilling() As Boolean
        Dim iProfileID As Integer = 0
        If Not Integer.TryParse(txtProfileID.Text.Trim, iProfileID) OrElse iProfileID < 1 OrElse ddRevenueItem.SelectedValue Is Nothing Then
            MessageBox.Show("Please enter a profile and choose a revenue item.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        Try
            Dim objBilling As New WelviNo.WC_Billing
            objBilling.ProfileID = iProfileID
            objBilling.ItemNum = CInt(ddRevenueItem.SelectedValue)
            objBilling.RevenueItem = ddRevenueItem.Text
            objBilling.Quantity = Val(txtQuantity.Text)
            objBilling.UnitPrice = Val(txtUnitPrice.Text)
            objBilling.BasePrice = Val(txtBasePrice.Text)
            objBilling.FlatFee = Val(txtFlatFee.Text)
            objBilling.BillingCycle = ddBillingCycle.Text
            objBilling.AmountPerCycle = Val(txtAmountPerCycle.Text)
            objBilling.YearlyAmount = Val(txtYearlyAmount.Text)
            objBilling.TaxAmount = Val(txtTaxAmount.Text)
            objBilling.PreTaxAmount = Val(txtAmountPerCycle.Text) - Val(txtTaxAmount.Text)
            objBilling.AnchorMonth = ddAnchorMonth.SelectedIndex + 1
            objBilling.AnchorDay = CInt(Val(ddAnchorDay.Text))
            objBilling.StartingYear = CInt(Val(txtStartingYear.Text))
            objBilling.ServicePeriod_StartPeriodDay = CInt(Val(txtStartPeriod.Text))
            objBilling.ServicePeriod_EndPeriodDay = CInt(Val(txtEndPeriod.Text))
            objBilling.Descr = txtDescr.Text
            objBilling.Options = txtOptions.Text
            objBilling.Notes = txtNotes.Text
            objBilling.Attention = ddAttention.Text
            objBilling.Contract = txtContract.Text
            objBilling.FairShare = Val(txtFairShare.Text)
            objBilling.SoldBy = If(ddSoldBy.SelectedValue Is Nothing, 0, CInt(ddSoldBy.SelectedValue))
            objBilling.Taxable = chkTaxable.Checked
            objBilling.InvoiceSeparately = chkInvoiceSeparately.Checked
            objBilling.BillManually = chkBillManually.Checked
            objBilling.Inactive = chkInactive.Checked
            If chkInactive.Checked Then objBilling.DateInactive = dteDateInactive.Value.Date
            objBilling.BillingExpires = chkExpires.Checked
            If chkExpires.Checked Then objBilling.BillingExpireDate = dteDateExpires.Value.Date
            objBilling.BTName = txtBTName.Text : objBilling.BTAddress1 = txtBTAddress1.Text : objBilling.BTAddress2 = txtBTAddress2.Text
            objBilling.BTCity = txtBTCity.Text : objBilling.BTState = txtBTState.Text : objBilling.BTZip = txtBTZip.Text : objBilling.BTZipExt = txtBTZipExt.Text
            objBilling.STName = txtSTName.Text : objBilling.STAddress1 = txtSTAddress1.Text : objBilling.STAddress2 = txtSTAddress2.Text
            objBilling.STCity = txtSTCity.Text : objBilling.STState = txtSTState.Text : objBilling.STZip = txtSTZip.Text : objBilling.STZipExt = txtSTZipExt.Text
            objBilling.IsARB = chkARB.Checked
            objBilling.DateCreated = Date.Now
            objBilling.DateChanged = Date.Now
            objBilling.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

            Dim objManager As New WC_BillingManager
            objManager.Insert(objBilling)

            If chkARB.Checked Then
                If ddPaymentType.SelectedValue Is Nothing Then Throw New Exception("Please choose the payment type that the recurring billing charges.")
                Dim aryCC() As Object = Nothing
                Dim aryACH() As Object = Nothing
                If txtAuthNetCCNumber.Text.Trim <> "" Then
                    aryCC = New Object() {(txtAuthNetFirstName.Text & " " & txtAuthNetLastName.Text).Trim, txtAuthNetCCNumber.Text.Trim, txtAuthNetCCPIN.Text.Trim, CInt(Val(ddAuthNetExpiresMonth.Text)), CInt(Val(ddAuthNetExpiresYear.Text))}
                Else
                    aryACH = New Object() {txtAuthNetNameOnAccount.Text.Trim, txtAuthNetBankName.Text.Trim, txtAuthNetRoutingNumber.Text.Trim, txtAuthNetAccountNumber.Text.Trim, ddAuthNetBankAccountType.Text}
                End If
                Dim objArbManager As New WC_ARBSubscriptionManager
                Dim strResult As String = objArbManager.CreateARBSubscription(objBilling, txtAuthNetFirstName.Text.Trim, txtAuthNetLastName.Text.Trim, txtAuthNetAddress.Text.Trim, txtAuthNetCity.Text.Trim, ddAuthNetState.Text,
                                                                              txtAuthNetZip.Text.Trim, txtAuthNetCountry.Text.Trim, txtAuthNetPhone.Text.Trim, CInt(ddPaymentType.SelectedValue), txtAuthNetCompany.Text.Trim,
                                                                              txtAuthNetDescription.Text.Trim, 9999, aryCC, aryACH)
                txtARBBillingMessage.Text = strResult
            End If
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If SaveBilling() Then MessageBox.Show("Billing Record Saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub cmdDone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDone.Click
        If SaveBilling() Then Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>Refreshes the billing lists of the screens that show this profile's billings.</summary>
    Private Sub frm_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        For Each frm As Form In WC_WindowsFormApplication.ApplicationInstance.OpenForms()
            If TypeOf frm Is frmProfilesMainBilling Then CType(frm, frmProfilesMainBilling).GetData()
        Next
    End Sub

End Class
