' Fills a billing entry form's revenue-item, pricing, tax, address and recurring-payment fields.
' It reads from SQL Server through the SqlConnection1/SqlCommand1 pair that the query methods here
' share, then writes the results into the form's controls. Several queries follow the same
' sequence: close the connection if open, clear parameters, set text and parameters, open, and
' read every row (the last row wins). A Finally block then closes the connection and clears the
' parameters so the next caller starts clean. Price edits flow through GetTax into txtTaxAmount,
' then through GetAmountPerCycleAndYearlyAmount, which scales the cycle amount to a yearly figure
' via GetYearlyAmount. Checking chkARB loads payment types and copies profile data into the
' payment fields, and ddPaymentType decides which payment tabs are enabled and sets mstr_Gateway.
Partial Public Class frmBillingInsert
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Loads the chosen revenue item's prices, description and taxable flag, resets quantity to
    ''' 1.00, then recomputes tax and amounts. SelectedItem must be a DataRowView, so ddRevenueItem
    ''' has to be bound to a data source; otherwise the CType throws and the exception is rethrown
    ''' to the caller.
    ''' </summary>
    Private Sub AutoPopulateRevenueItemInfo()

        Try

            ' Parameters are cleared before adding @ItemNum because SqlCommand1 is shared with the
            ' other query methods here and may still hold their parameters.
            SqlCommand1.Parameters.Clear()
            SqlCommand1.CommandText = "Select * From RevenueItems " & _
                                      "Where ItemNum = @ItemNum"
            SqlCommand1.Parameters.AddWithValue("@ItemNum", CType(ddRevenueItem.SelectedItem, DataRowView).Item("ItemNum"))

            SqlConnection1.Open()
            Dim RS As SqlClient.SqlDataReader
            RS = SqlCommand1.ExecuteReader

            ' If no row matches, the boxes keep their old values; if several match, the last row's
            ' values are what remain.
            While RS.Read

                ' Each assignment that changes a price box fires txt_TextChanged, which
                ' recalculates from a mix of new and old box values. The calls after the loop
                ' repeat the calculation once every box holds the new item's values.
                txtUnitPrice.Text = Format(CDec(RS("UnitPrice")), "0.00").ToString
                txtBasePrice.Text = Format(CDec(RS("BasePrice")), "0.00").ToString
                txtFlatFee.Text = Format(CDec(RS("FlatFee")), "0.00").ToString
                txtQuantity.Text = "1.00"
                txtDescr.Text = RS("Descr").ToString

                chkTaxable.Checked = CBool(RS("Taxable"))

            End While

            RS.Close()
            SqlConnection1.Close()
            ' Tax runs first because GetAmountPerCycleAndYearlyAmount converts txtTaxAmount with
            ' CDec and needs a number there.
            GetTax(CInt(ddRevenueItem.SelectedValue))
            GetAmountPerCycleAndYearlyAmount()

        Catch ex As Exception
            Throw ex
        Finally
            ' Closes the connection even after a failure, and clears parameters so the next method
            ' starts with an empty list.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlCommand1.Parameters.Clear()
        End Try

    End Sub

    ''' <summary>
    ''' Computes quantity × unit price + base price + flat fee and shows it with two decimals, then
    ''' shows the yearly figure from GetYearlyAmount. Example: quantity 2, unit price 10, base 5 and
    ''' flat fee 1 give 26.00 per cycle; with "Every 3 Months" the yearly amount is 104.00.
    ''' </summary>
    Private Sub GetAmountPerCycleAndYearlyAmount()

        Try

            ' With no billing cycle chosen nothing is recalculated, and both amount boxes keep
            ' their previous text.
            If Trim(ddBillingCycle.Text) <> "" Then

                Dim decQty, decUnitPrice, decBasePrice, decFlatFee, decAmountPerCycle, _
                    decYearlyAmount, decTaxAmount As Decimal

                ' CDec throws on blank or non-numeric text, so all five boxes must hold numbers;
                ' the exception goes back to the event handler that started the recalculation.
                decQty = CDec(txtQuantity.Text)
                decUnitPrice = CDec(txtUnitPrice.Text)
                decBasePrice = CDec(txtBasePrice.Text)
                decFlatFee = CDec(txtFlatFee.Text)
                decTaxAmount = CDec(txtTaxAmount.Text)
                decAmountPerCycle = 0.0

                decAmountPerCycle = decQty * decUnitPrice + decBasePrice + decFlatFee
                txtAmountPerCycle.Text = Format(decAmountPerCycle, "0.00")

                decYearlyAmount = GetYearlyAmount(decAmountPerCycle)
                txtYearlyAmount.Text = Format(decYearlyAmount, "0.00")


            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Maps the billing cycle text to a multiplier of 1, 2, 4 or 12. It rounds to two places by
    ''' formatting and letting the string convert back to Decimal. Matching is on the exact dropdown
    ''' wording.
    ''' </summary>
    Private Function GetYearlyAmount(ByVal CycleAmount As Decimal) As Decimal

        Dim decYearlyAmount As Decimal
        Dim strBillingCycle As String = ddBillingCycle.Text

        decYearlyAmount = 0.0

        Select Case strBillingCycle
            Case Is = "Every 12 Months"
                decYearlyAmount = Format(CycleAmount, "0.00")
            Case Is = "Every 6 Months"
                decYearlyAmount = Format(CycleAmount * 2, "0.00")
            Case Is = "Every 3 Months"
                decYearlyAmount = Format(CycleAmount * 4, "0.00")
            Case Is = "Every Month"
                decYearlyAmount = Format(CycleAmount * 12, "0.00")
            ' Reached for any other text, including edited or misspelled cycle text; after the
            ' message the caller shows 0.00 as the yearly amount.
            Case Else
                MessageBox.Show("Please select as valid billing cycle", "Message", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End Select

        Return decYearlyAmount

    End Function

    ''' <summary>
    ''' Any edit to quantity, unit price, flat fee or base price recomputes tax first, then the
    ''' cycle and yearly amounts; this runs whether or not chkTaxable is checked.
    ''' </summary>
    Private Sub txt_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtQuantity.TextChanged, _
        txtUnitPrice.TextChanged, _
        txtFlatFee.TextChanged, _
        txtBasePrice.TextChanged

        GetTax(CInt(ddRevenueItem.SelectedValue))
        GetAmountPerCycleAndYearlyAmount()

    End Sub

    ''' <summary>
    ''' Fills txtProfileName from the ASF column of the profile whose ID is in txtProfileID. A blank
    ''' ID does nothing, and an ID with no matching row leaves the previous name in place.
    ''' </summary>
    Private Sub GetProfileName()

        Try

            If Trim(txtProfileID.Text) <> "" Then

                ' Closed first because Open throws on an already open connection, and
                ' SqlConnection1 is shared across these methods.
                If (SqlConnection1.State = ConnectionState.Open) Then
                    SqlConnection1.Close()
                End If

                SqlCommand1.Parameters.Clear()
                SqlCommand1.CommandText = "Select ASF from Profile Where ProfileID = @ProfileID"
                SqlCommand1.Parameters.AddWithValue("@ProfileID", txtProfileID.Text)

                SqlConnection1.Open()

                Dim RS As SqlClient.SqlDataReader
                RS = SqlCommand1.ExecuteReader

                While RS.Read

                    txtProfileName.Text = RS(0).ToString

                End While

                RS.Close()

            End If

        Catch ex As Exception
            Throw ex
        Finally

            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
            SqlCommand1.Parameters.Clear()

        End Try

    End Sub

    ''' <summary>
    ''' Skips the lookup for "0" and for blank or whitespace text, so clearing the box or resetting
    ''' it to 0 leaves the last profile name showing.
    ''' </summary>
    Private Sub txtProfileID_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtProfileID.TextChanged

        If txtProfileID.Text <> "0" And Trim(txtProfileID.Text) <> "" Then
            GetProfileName()
        End If

    End Sub

    ''' <summary>
    ''' The expiry date can be edited only while chkExpires is checked.
    ''' </summary>
    Private Sub chkExpires_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkExpires.CheckedChanged

        If chkExpires.Checked Then
            dteDateExpires.Enabled = True
        Else
            dteDateExpires.Enabled = False
        End If

    End Sub

    Private Sub ddBillingCycle_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ddBillingCycle.SelectedIndexChanged
        GetAmountPerCycleAndYearlyAmount()
    End Sub

    ''' <summary>
    ''' Checking Inactive asks for confirmation; on OK the inactive date becomes today and chkARB is
    ''' cleared and locked. Cancel leaves the box checked but changes neither the date nor chkARB.
    ''' Unchecking re-enables chkARB without restoring its checked state.
    ''' </summary>
    Private Sub chkInactive_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkInactive.CheckedChanged

        If chkInactive.Checked = True Then

            If MessageBox.Show("Setting a billing record to 'Inactive' status will set the inactive date to the current date only.", "Message", _
                            MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk) = Windows.Forms.DialogResult.OK Then

                dteDateInactive.Value = Date.Today
                chkARB.Checked = False
                chkARB.Enabled = False

            End If

        Else
            chkARB.Enabled = True

        End If

        ' The inactive date picker stays disabled in every path, so the date changes only through
        ' this checkbox.
        dteDateInactive.Enabled = False

    End Sub

    ''' <summary>
    ''' Copies the current profile's address of the selected type into the first address block, then
    ''' puts both pickers back on their first entry.
    ''' </summary>
    Private Sub ddBTAddressPicker_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ddBTAddressPicker.SelectedIndexChanged

        'If first entry is clicked in the list, then do nothing.
        If ddBTAddressPicker.SelectedIndex > 0 Then

            Try

                ' Blanked first so that, when no address of that type exists, the boxes end up
                ' empty instead of showing the previous address.
                txtBTAddress1.Text = ""
                txtBTAddress2.Text = ""
                txtBTCity.Text = ""
                txtBTState.Text = ""
                txtBTZip.Text = ""
                txtBTZipExt.Text = ""

                If SqlConnection1.State = ConnectionState.Open Then
                    SqlConnection1.Close()
                End If

                SqlCommand1.Parameters.Clear()
                SqlCommand1.CommandText = "Select * from ProfileAddress " & _
                                          "Where ProfileID = @ProfileID AND AddressType = @AddressType"
                SqlCommand1.Parameters.AddWithValue("@ProfileID", txtProfileID.Text)
                SqlCommand1.Parameters.AddWithValue("@AddressType", ddBTAddressPicker.Text)

                SqlConnection1.Open()

                Dim RS As SqlClient.SqlDataReader
                RS = SqlCommand1.ExecuteReader

                While (RS.Read)

                    txtBTAddress1.Text = RS("Address1").ToString
                    txtBTAddress2.Text = RS("Address2").ToString
                    txtBTCity.Text = RS("City").ToString
                    txtBTState.Text = RS("State").ToString
                    txtBTZip.Text = RS("Zip").ToString
                    txtBTZipExt.Text = RS("ZipExt").ToString

                End While

                RS.Close()
                ' Resetting to index 0 raises SelectedIndexChanged again on both pickers, but the
                ' index > 0 check makes those calls do nothing. Each picker therefore acts as a
                ' one-time copy command, not a stored selection.
                ddBTAddressPicker.SelectedIndex = 0
                ddSTAddressPicker.SelectedIndex = 0

            Catch ex As Exception

                ' Unlike the other query methods here, failures are recorded through IG_Error with
                ' user, catalog, form name and stack trace, then shown to the user instead of
                ' rethrown.
                Dim objError As New IG_Error
                objError.ErrorDate = Date.Now.ToString
                objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
                objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
                objError.StackTrace = ex.StackTrace
                objError.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then objError.InnerException = ex.InnerException.ToString
                objError.FormName = Me.Name
                objError.RecordError()

                MessageBox.Show(ex.Message & ex.GetBaseException().ToString, _
                                       "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
                SqlCommand1.Parameters.Clear()
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Same steps as the other picker handler, but fills the second address block; it also resets
    ''' both pickers afterwards.
    ''' </summary>
    Private Sub ddSTAddressPicker_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ddSTAddressPicker.SelectedIndexChanged

        'If first entry is clicked in the list, then do nothing.
        If ddSTAddressPicker.SelectedIndex > 0 Then

            Try

                txtSTAddress1.Text = ""
                txtSTAddress2.Text = ""
                txtSTCity.Text = ""
                txtSTState.Text = ""
                txtSTZip.Text = ""
                txtSTZipExt.Text = ""


                If SqlConnection1.State = ConnectionState.Open Then
                    SqlConnection1.Close()
                End If

                SqlCommand1.Parameters.Clear()
                SqlCommand1.CommandText = "Select * from ProfileAddress " & _
                                          "Where ProfileID = @ProfileID AND AddressType = @AddressType"
                SqlCommand1.Parameters.AddWithValue("@ProfileID", txtProfileID.Text)
                SqlCommand1.Parameters.AddWithValue("@AddressType", ddSTAddressPicker.Text)

                SqlConnection1.Open()

                Dim RS As SqlClient.SqlDataReader
                RS = SqlCommand1.ExecuteReader

                While (RS.Read)

                    txtSTAddress1.Text = RS("Address1").ToString
                    txtSTAddress2.Text = RS("Address2").ToString
                    txtSTCity.Text = RS("City").ToString
                    txtSTState.Text = RS("State").ToString
                    txtSTZip.Text = RS("Zip").ToString
                    txtSTZipExt.Text = RS("ZipExt").ToString

                End While

                RS.Close()
                ddBTAddressPicker.SelectedIndex = 0
                ddSTAddressPicker.SelectedIndex = 0

            Catch ex As Exception

                Dim objError As New IG_Error
                objError.ErrorDate = Date.Now.ToString
                objError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
                objError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
                objError.StackTrace = ex.StackTrace
                objError.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then objError.InnerException = ex.InnerException.ToString
                objError.FormName = Me.Name
                objError.RecordError()

                MessageBox.Show(ex.Message & ex.GetBaseException().ToString, _
                                        "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
                SqlCommand1.Parameters.Clear()
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Builds both picker lists: a placeholder at index 0, then each AddressType in ascending
    ''' order. Items are appended without clearing, so a second call would duplicate the entries.
    ''' </summary>
    Private Sub GetAddressTypes()

        Try

            SqlCommand1.CommandText = "Select AddressType From AddressType " & _
                                      "Order By AddressType ASC"

            SqlConnection1.Open()
            Dim RS As SqlClient.SqlDataReader
            RS = SqlCommand1.ExecuteReader

            ' The placeholders go in before the query rows so they sit at index 0, which the
            ' picker handlers treat as no selection.
            ddBTAddressPicker.Items.Add("Bill To:")
            ddSTAddressPicker.Items.Add("Ship To:")

            While RS.Read

                ddBTAddressPicker.Items.Add(RS(0).ToString)
                ddSTAddressPicker.Items.Add(RS(0).ToString)

            End While


            ddBTAddressPicker.SelectedIndex = 0
            ddSTAddressPicker.SelectedIndex = 0


        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Trims the anchor day list to the month's length: April, June, September and November end at
    ''' 30, February at 28, and other months get 29–31 back. Months are matched with Contains on the
    ''' item text.
    ''' </summary>
    Private Sub ddAnchorMonth_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ddAnchorMonth.SelectedIndexChanged

        If ddAnchorMonth.SelectedItem.ToString.Contains("April") Or _
            ddAnchorMonth.SelectedItem.ToString.Contains("June") Or _
            ddAnchorMonth.SelectedItem.ToString.Contains("September") Or _
            ddAnchorMonth.SelectedItem.ToString.Contains("November") Then

            AddDays()
            ' AddDays runs first so that 29 and 30 return after a February selection before 31 is
            ' removed.
            ddAnchorDay.Items.Remove("31")

        ElseIf ddAnchorMonth.SelectedItem.ToString.Contains("February") Then

            ' February never calls AddDays, and Remove on an item not in the list does nothing, so
            ' this works whatever month was chosen before; 29 is removed in every year.
            ddAnchorDay.Items.Remove("29")
            ddAnchorDay.Items.Remove("30")
            ddAnchorDay.Items.Remove("31")

        Else

            AddDays()

        End If

    End Sub

    ''' <summary>
    ''' Adds 29, 30 and 31 only when missing, appending them to the end, so repeated calls never
    ''' duplicate them.
    ''' </summary>
    Private Sub AddDays()

        If Not ddAnchorDay.Items.Contains("29") Then
            ddAnchorDay.Items.Add("29")
        End If

        If Not ddAnchorDay.Items.Contains("30") Then
            ddAnchorDay.Items.Add("30")
        End If

        If Not ddAnchorDay.Items.Contains("31") Then
            ddAnchorDay.Items.Add("31")
        End If

    End Sub

    ''' <summary>
    ''' Checking chkARB enables TabPage5, clears and locks the manual-billing, separate-invoice and
    ''' period fields, loads payment types and pre-fills the payment fields from the profile.
    ''' Unchecking lifts those locks. Any error, such as CInt failing on a non-numeric profile ID,
    ''' is shown in a message box.
    ''' </summary>
    Private Sub chkARB_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkARB.CheckedChanged

        Try
            If chkARB.Checked Then
                TabPage5.Enabled = True
                chkBillManually.Checked = False
                chkBillManually.Enabled = False
                chkInvoiceSeparately.Checked = False
                chkInvoiceSeparately.Enabled = False
                txtStartPeriod.Enabled = False
                txtEndPeriod.Enabled = False

                GetARBPaymentTypes(CInt(ddRevenueItem.SelectedValue))

                Dim objProfileMgr As New BelreNo.WC_ProfileManager
                Dim objProfile As WelviNo.WC_Profile

                objProfile = objProfileMgr.GetProfileFromProfileID(CInt(txtProfileID.Text))

                ' When OrgInd is True the company is ReportName and the person comes from the MC_
                ' name fields; otherwise the company is left blank and the profile's own names are
                ' used.
                If objProfile.OrgInd = True Then

                    txtAuthNetCompany.Text = objProfile.ReportName
                    txtAuthNetFirstName.Text = objProfile.MC_FirstName
                    txtAuthNetLastName.Text = objProfile.MC_LastName

                Else

                    txtAuthNetCompany.Text = ""
                    txtAuthNetFirstName.Text = objProfile.FirstName
                    txtAuthNetLastName.Text = objProfile.LastName

                End If

                ' Trim removes the joining space when Address2 is empty.
                txtAuthNetAddress.Text = Trim(objProfile.Address1 & " " & objProfile.Address2)
                ddAuthNetState.Text = objProfile.State
                txtAuthNetCity.Text = objProfile.City
                txtAuthNetZip.Text = objProfile.Zip
                txtAuthNetCountry.Text = objProfile.Country
                txtAuthNetPhone.Text = objProfile.WorkPhone
                txtAuthNetDescription.Text = ddRevenueItem.Text
                txtArbEmail.Text = objProfile.Email

                ' Shows either the tokenizer control or the plain card number box, depending on
                ' IsCardConnectArb; any typed number is cleared when the tokenizer takes over.
                If IsCardConnectArb() Then
                    ucCardConnectTokenizer.Visible = True
                    txtAuthNetCCNumber.Visible = False
                    txtAuthNetCCNumber.Text = ""
                Else
                    ucCardConnectTokenizer.Visible = False
                    txtAuthNetCCNumber.Visible = True
                End If

            Else

                TabPage5.Enabled = False
                chkBillManually.Enabled = True
                chkInvoiceSeparately.Enabled = True
                chkTaxable.Enabled = True
                txtStartPeriod.Enabled = True
                txtEndPeriod.Enabled = True

                ' The tokenizer is hidden whenever chkARB is off, whatever the gateway.
                ucCardConnectTokenizer.Visible = False
                txtAuthNetCCNumber.Visible = True

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message & ex.GetBaseException().ToString, _
                            "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Returns True only if the anchor date is strictly after today. The month is the first two
    ''' characters of ddAnchorMonth, joined with day and year as month/day/year and parsed by CDate
    ''' under the current culture. An anchor equal to today gives CompareTo 0 and returns False, and
    ''' unparseable parts make CDate throw.
    ''' </summary>
    Private Function IsAnchorDateARBOk() As Boolean

        Dim anchor_date As Date = CDate(Trim(Mid(ddAnchorMonth.Text, 1, 2)).ToString & "/" & ddAnchorDay.Text.ToString & "/" & txtStartingYear.Text.Trim.ToString())
        ' Converting the short date string back to Date drops the time of day, so the comparison
        ' is by date only.
        Dim start_period_date As Date = System.DateTime.Now.ToShortDateString()
        Dim diff As Integer

        diff = anchor_date.CompareTo(start_period_date)
        Return diff > 0

    End Function

    ''' <summary>
    ''' Index 0 counts as no payment type and disables both tabs. Otherwise the gateway flags of the
    ''' chosen type decide which tab is enabled, and mstr_Gateway is set to the gateway type name.
    ''' </summary>
    Private Sub ddPaymentType_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ddPaymentType.SelectedIndexChanged

        Try

            If ddPaymentType.SelectedIndex > 0 Then

                Dim objGeneral As New Belbenix.IG_Data("")
                ' ISNULL turns a missing gateway type into an empty name, so GetString(3) does not
                ' meet a null.
                objGeneral.OpenDataReader("Select CCGateways.AuthNet_eCheck, PaymentTypes.ACHType, PaymentTypes.CreditCardType," &
                                         " ISNULL(GatewayType.GatewayTypeName, '') as GatewayTypeName " & _
                                          "From PaymentTypes Inner Join CCGateways " & _
                                              "on PaymentTypes.CCGatewayID = CCGateways.CCGatewayID " &
                                              "Left Outer Join GatewayType on CCGateways.GatewayTypeID = GatewayType.GatewayTypeNumber " &
                                            "Where PaymentTypeID = " & ddPaymentType.SelectedValue.ToString)

                Dim bIsAuthnetEcheck As Boolean = False
                Dim bIsCreditCard As Boolean = False
                Dim bIsECheck As Boolean = False

                While (objGeneral.DataReader.Read)
                    ' Columns are read by position, so the select list order must stay eCheck
                    ' flag, ACH type, credit card type, gateway name.
                    bIsAuthnetEcheck = objGeneral.DataReader.GetBoolean(0)
                    bIsECheck = objGeneral.DataReader.GetBoolean(1)
                    bIsCreditCard = objGeneral.DataReader.GetBoolean(2)
                    mstr_Gateway = objGeneral.DataReader.GetString(3)
                End While

                objGeneral.CloseDataReader()
                objGeneral.Dispose()
                ' With the eCheck flag set, an ACH type enables only TabPage7, a credit card type
                ' enables only TabPage6, and neither leaves both disabled. Without the flag, only
                ' TabPage6 is enabled.
                If bIsAuthnetEcheck Then
                    If bIsECheck Then
                        TabPage6.Enabled = False
                        TabPage7.Enabled = True
                    Else
                        If bIsCreditCard Then
                            TabPage6.Enabled = True
                            TabPage7.Enabled = False
                        Else
                            TabPage6.Enabled = False
                            TabPage7.Enabled = False
                        End If
                    End If
                Else
                    TabPage6.Enabled = True
                    TabPage7.Enabled = False
                End If
                ' Label65 is shown only for one specific gateway name and hidden for all others.
                If mstr_Gateway = "Beanstream" Then
                    Label65.Visible = True
                Else
                    Label65.Visible = False
                End If

            Else
                ' mstr_Gateway is not reset here, so it keeps the gateway name from the last type
                ' chosen.
                TabPage6.Enabled = False
                TabPage7.Enabled = False
            End If

            ' Runs for index 0 too, so the tokenizer visibility is refreshed on every payment type
            ' change.
            If IsCardConnectArb() Then
                ucCardConnectTokenizer.Visible = True
                ucCardConnectTokenizer.Enabled = True
                txtAuthNetCCNumber.Visible = False
            Else
                ucCardConnectTokenizer.Visible = False
                txtAuthNetCCNumber.Visible = True
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message & ex.GetBaseException().ToString, _
                            "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Binds ddPaymentType to the list IG_PaymentType returns for the revenue item; the
    ''' PaymentTypeID value member is what ddPaymentType_SelectedIndexChanged puts into its query.
    ''' </summary>
    Private Sub GetARBPaymentTypes(ByVal intItemNum As Integer)

        Try

            Dim paymentTypes As New Belbenix.IG_PaymentType
            ddPaymentType.DataSource = paymentTypes.GetARBPaymentTypes(True, intItemNum)
            ddPaymentType.ValueMember = "PaymentTypeID"
            ddPaymentType.DisplayMember = "PaymentType"

            paymentTypes = Nothing

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Opens the help page in the default browser through the application's WPF command object.
    ''' </summary>
    Private Sub imgARBHelp_Click(sender As Object, e As EventArgs) Handles imgARBHelp.Click
        Dim strURL As String = "http://support.help.example/default.asp?id=1222&Lang=1&SID="
        Call WC_WindowsFormApplication.GetWPFCommandObject().WebBrowsing_ViewWebPageInDefaultBrowser(strURL)
    End Sub

    ''' <summary>
    ''' Sums a two-place rounded amount for each tax revenue item linked to the given revenue item
    ''' and shows the total with two decimals; with no linked items it shows 0.00. Items with
    ''' TaxFlatAmount above zero take the first branch, so their TaxPercent is not consulted.
    ''' </summary>
    Private Sub GetTax(ByVal intRevenueItem As Integer)

        Dim ri_mgr As New BelreNo.WC_RevenueItemManager
        Dim xTaxRevenueItems As New List(Of WelviNo.WC_RevenueItem)
        xTaxRevenueItems = ri_mgr.GetTaxRevenueItemsForTaxableRevenueItem(intRevenueItem, "")

        Dim intQty, intUnitPrice, intBasePrice, intFlatFee As Decimal
        Dim decTaxAmount, decTaxBasedOnFlatAmount, decTaxBasedOnPercent As Double

        decTaxAmount = 0.00

        If xTaxRevenueItems.Count > 0 Then

            ' The four boxes are read only when a tax item exists, so blank price boxes make CDec
            ' throw here only in that case.
            intQty = CDec(txtQuantity.Text)
            intUnitPrice = CDec(txtUnitPrice.Text)
            intBasePrice = CDec(txtBasePrice.Text)
            intFlatFee = CDec(txtFlatFee.Text)

            For Each ri As WelviNo.WC_RevenueItem In xTaxRevenueItems

                If ri.TaxFlatAmount > 0.0 Then
                    decTaxBasedOnFlatAmount = CDbl(intQty * intUnitPrice + intBasePrice + intFlatFee)
                    decTaxAmount += Math.Round(decTaxBasedOnFlatAmount + ri.FlatFee, 2)
                ElseIf ri.TaxPercent > 0.0 Then
                    ' Example: quantity 2, unit price 10, base 5, flat fee 1 and TaxPercent 8 give
                    ' 20 × 0.08 + 5 + 1 = 7.60.
                    decTaxBasedOnPercent = CDbl(intQty * intUnitPrice)
                    decTaxAmount += Math.Round((decTaxBasedOnPercent * (ri.TaxPercent / 100) + CDbl(intBasePrice) + CDbl(intFlatFee)), 2)
                End If
            Next

        End If

        txtTaxAmount.Text = Format(decTaxAmount, "0.00")
    End Sub

    ''' <summary>
    ''' Checking recomputes tax and amounts. Unchecking hides the tax fields and sets the tax to
    ''' "0", which txt_TextChanged overwrites through GetTax on the next price edit.
    ''' </summary>
    Private Sub chkTaxable_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkTaxable.CheckedChanged
        If chkTaxable.Checked Then
            txtTaxAmount.Visible = True
            lblTaxAmount.Visible = True
            GetTax(CInt(ddRevenueItem.SelectedValue))
            GetAmountPerCycleAndYearlyAmount()
        ElseIf chkTaxable.Checked = False Then
            txtTaxAmount.Visible = False
            txtTaxAmount.Text = "0"
            lblTaxAmount.Visible = False
        End If
    End Sub

End Class
