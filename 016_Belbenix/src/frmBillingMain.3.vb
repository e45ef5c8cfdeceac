' Recalculates billing amounts, looks up addresses and profile details, and keeps the anchor-day
' list in step with the anchor month on the billing edit form. The price, cycle, revenue-item and
' taxable handlers compare the edited control with the current row of the Billing table in
' DsBilling21 at bsBilling.Position. When the value differs, GetTax computes a tax figure and
' GetAmountPerCycleAndYearlyAmount writes the amounts back into the row whose BillingID matches
' txtBillingID. All database reads share SqlConnection1 and SqlCommand1, so handlers close a
' connection left open before reusing it and again in Finally. GetAddressTypes must run before the
' address pickers are used, because the pickers treat index 0 as a header.
Imports BelreNo
Imports WelviNo

Partial Public Class frmBillingMain
    Inherits WC_WindowsForm
#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' Recalculates only when a quantity is entered, a row is current, and the chosen cycle differs
    ''' from the stored BillingCycle, so picking the same cycle again does not rewrite the row.
    ''' </summary>
    Private Sub ddBillingCycle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddBillingCycle.SelectedIndexChanged
        Dim dblTaxAmount As Double = 0.0
        If Trim(txtQuantity.Text) <> "" Then

            If bsBilling.Position >= 0 Then
                If ddBillingCycle.Text <> DsBilling21.Tables("Billing").Rows(bsBilling.Position).Item("BillingCycle") Then
                    If chkTaxable.Checked Then
                        ' Tax is worked out here and passed in, because
                        ' GetAmountPerCycleAndYearlyAmount only stores the tax it is given and
                        ' never computes it.
                        dblTaxAmount = GetTax(ddRevenueItem.SelectedValue)
                    End If
                    GetAmountPerCycleAndYearlyAmount(dblTaxAmount)
                End If

            End If
        End If
    End Sub


    ''' <summary>
    ''' Builds the per-cycle amount from the four price boxes and scales it to a yearly figure by
    ''' cycle. It then stores both, with the inputs and the tax, into the Billing row matching
    ''' txtBillingID. If any of the five fields is blank, it does nothing. Non-numeric text makes
    ''' CDbl throw, and the exception goes back to the calling handler.
    ''' </summary>
    Private Sub GetAmountPerCycleAndYearlyAmount(ByVal TaxAmount As Double)

        Try

            If Trim(ddBillingCycle.Text) <> "" _
                And Trim(txtQuantity.Text) <> "" _
                And Trim(txtUnitPrice.Text) <> "" _
                And Trim(txtBasePrice.Text) <> "" _
                And Trim(txtFlatFee.Text) <> "" Then

                ' Each input is rounded to two decimals before the arithmetic, so the stored
                ' inputs and the total use the same figures.
                Dim dblQuantity As Double = Math.Round(CDbl(txtQuantity.Text), 2)
                Dim dblUnitPrice As Double = Math.Round(CDbl(txtUnitPrice.Text), 2)
                Dim dblBasePrice As Double = Math.Round(CDbl(txtBasePrice.Text), 2)
                Dim dblFlatFee As Double = Math.Round(CDbl(txtFlatFee.Text), 2)
                Dim m_decAmountPerCycle As Decimal = 0.0
                ' Quantity times unit price plus base and flat fee, e.g. 1.5 × 10.00 + 5.00 + 2.00
                ' = 22.00.
                m_decAmountPerCycle = Math.Round((dblQuantity * dblUnitPrice) + dblBasePrice + dblFlatFee, 2)
                Dim m_dblYearlyAmount As Double = 0.0
                ' With 22.00 per cycle, Every Month gives 264.00, Every 3 Months 88.00 and Every
                ' 12 Months 22.00. Any other cycle text shows the message, but the yearly amount
                ' stays 0 and the row below is still updated.
                Select Case ddBillingCycle.Text
                    Case "Every 12 Months"
                        m_dblYearlyAmount = m_decAmountPerCycle
                    Case "Every 6 Months"
                        m_dblYearlyAmount = m_decAmountPerCycle * 2
                    Case "Every 3 Months"
                        m_dblYearlyAmount = m_decAmountPerCycle * 4
                    Case "Every Month"
                        m_dblYearlyAmount = m_decAmountPerCycle * 12
                    Case Else
                        MessageBox.Show("Please select as valid billing cycle", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Select
                ' The row is found by BillingID, not by bsBilling.Position. A non-integer
                ' txtBillingID throws here.
                For Each oRow As DataRow In DsBilling21.Tables("Billing").Rows
                    If CType(oRow("BillingID"), Integer) = CType(txtBillingID.Text, Integer) Then
                        ' BeginEdit and EndEdit group the field changes so the row commits them as
                        ' one edit.
                        oRow.BeginEdit()
                        oRow("BillingCycle") = ddBillingCycle.SelectedItem
                        oRow("AmountPerCycle") = m_decAmountPerCycle
                        oRow("YearlyAmount") = m_dblYearlyAmount
                        oRow("Quantity") = dblQuantity
                        oRow("UnitPrice") = dblUnitPrice
                        oRow("BasePrice") = dblBasePrice
                        oRow("FlatFee") = dblFlatFee
                        oRow("TaxAmount") = Math.Round(TaxAmount, 2)
                        ' PreTaxAmount receives the same per-cycle figure. Tax is kept only in
                        ' TaxAmount and is not added to AmountPerCycle or YearlyAmount.
                        oRow("PreTaxAmount") = m_decAmountPerCycle
                        oRow("Taxable") = chkTaxable.Checked
                        oRow.EndEdit()
                        Dim blnIsTaxable As Boolean = chkTaxable.Checked
                    End If
                Next
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Fills both address pickers with a header entry followed by every address type in ascending
    ''' order, then selects the header. The picker handlers ignore index 0, so selecting the header
    ''' here loads nothing.
    ''' </summary>
    Private Sub GetAddressTypes()
        Try
            SqlCommand1.CommandText = "Select AddressType From AddressType Order By AddressType ASC"
            SqlConnection1.Open()
            Dim oReader As Data.SqlClient.SqlDataReader
            oReader = SqlCommand1.ExecuteReader
            ddBTAddressPicker.Items.Add("Bill To:")
            ddSTAddressPicker.Items.Add("Ship To:")
            While oReader.Read
                ddBTAddressPicker.Items.Add(oReader.Item(0).ToString)
                ddSTAddressPicker.Items.Add(oReader.Item(0).ToString)
            End While
            oReader.Close()
            SqlConnection1.Close()
            ddBTAddressPicker.SelectedIndex = 0
            ddSTAddressPicker.SelectedIndex = 0
        Catch ex As Exception
            Throw ex
        Finally
            ' Covers the case where the reader or an Items.Add threw before the explicit Close
            ' ran.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Choosing a bill-to address type clears the bill-to boxes and refills them from
    ''' ProfileAddress for the current profile. If several rows match, the last row read wins. If
    ''' none match, the boxes stay blank.
    ''' </summary>
    Private Sub ddBTAddressPicker_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddBTAddressPicker.SelectedIndexChanged
        If ddBTAddressPicker.SelectedIndex > 0 Then
            Try
                txtBTAddress1.Text = ""
                txtBTAddress2.Text = ""
                txtBTCity.Text = ""
                txtBTState.Text = ""
                txtBTZip.Text = ""
                txtBTZipExt.Text = ""
                ' The connection is shared with other handlers, and Open throws on a connection
                ' that is already open, so any leftover open state is cleared first.
                If SqlConnection1.State = ConnectionState.Open Then
                    SqlConnection1.Close()
                End If
                ' ProfileID goes through CInt, so non-numeric text throws and is logged below.
                ' Single quotes in the picker text are doubled so the type stays inside the SQL
                ' string literal.
                SqlCommand1.CommandText = "Select * from ProfileAddress Where ProfileID = " & CInt(txtProfileID.Text).ToString _
                & " AND AddressType = '" & Replace(ddBTAddressPicker.Text, Chr(39), Chr(39) & Chr(39)) & Chr(39)

                SqlConnection1.Open()
                Dim oReader As Data.SqlClient.SqlDataReader
                oReader = SqlCommand1.ExecuteReader

                While oReader.Read

                    txtBTAddress1.Text = oReader.Item("Address1").ToString
                    txtBTAddress2.Text = oReader.Item("Address2").ToString
                    txtBTCity.Text = oReader.Item("City").ToString
                    txtBTState.Text = oReader.Item("State").ToString
                    txtBTZip.Text = oReader.Item("Zip").ToString
                    txtBTZipExt.Text = oReader.Item("ZipExt").ToString

                End While
                oReader.Close()
                ' Commits pending edits on the binding source after the address boxes have been
                ' filled.
                bsBilling.EndEdit()
                ' Resetting both pickers to the header raises this handler again, but index 0
                ' fails the guard, so nothing reloads. It also lets the same address type be
                ' chosen again later.
                ddBTAddressPicker.SelectedIndex = 0
                ddSTAddressPicker.SelectedIndex = 0

            Catch ex As Exception
                ' Failures are recorded through IG_Error with the user, database and form name,
                ' then shown. They are not rethrown, so the form stays usable.
                Dim oError As New IG_Error
                With oError
                    .ErrorDate = Date.Now.ToString
                    .UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                    .DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                    .StackTrace = ex.StackTrace
                    .ErrorMessage = ex.Message

                    If ex.InnerException IsNot Nothing Then
                        .InnerException = ex.InnerException.ToString
                    End If
                    .FormName = Me.Name
                    .RecordError()
                End With

                MessageBox.Show(ex.Message & ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Finally
                If SqlConnection1.State = ConnectionState.Open Then
                    SqlConnection1.Close()
                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Ship-to version of the bill-to handler, filling the ship-to boxes from the same
    ''' ProfileAddress query.
    ''' </summary>
    Private Sub ddSTAddressPicker_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddSTAddressPicker.SelectedIndexChanged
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
                SqlCommand1.CommandText = "Select * from ProfileAddress Where ProfileID = " & CInt(txtProfileID.Text).ToString _
                 & " AND AddressType = '" & Replace(ddSTAddressPicker.Text, Chr(39), Chr(39) & Chr(39)) & Chr(39)
                SqlConnection1.Open()
                Dim oReader As Data.SqlClient.SqlDataReader
                oReader = SqlCommand1.ExecuteReader
                While oReader.Read
                    txtSTAddress1.Text = oReader.Item("Address1").ToString
                    txtSTAddress2.Text = oReader.Item("Address2").ToString
                    txtSTCity.Text = oReader.Item("City").ToString
                    txtSTState.Text = oReader.Item("State").ToString
                    txtSTZip.Text = oReader.Item("Zip").ToString
                    txtSTZipExt.Text = oReader.Item("ZipExt").ToString
                End While
                oReader.Close()
                SqlConnection1.Close()
                bsBilling.EndEdit()
                ddBTAddressPicker.SelectedIndex = 0
                ddSTAddressPicker.SelectedIndex = 0

            Catch ex As Exception
                Dim oError As New IG_Error
                With oError
                    .ErrorDate = Date.Now.ToString
                    .UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                    .DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                    .StackTrace = ex.StackTrace
                    .ErrorMessage = ex.Message

                    If ex.InnerException IsNot Nothing Then
                        .InnerException = ex.InnerException.ToString
                    End If
                    .FormName = Me.Name
                    .RecordError()
                End With

                MessageBox.Show(ex.Message & ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Finally
                If SqlConnection1.State = ConnectionState.Open Then
                    SqlConnection1.Close()
                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Reads the ASF column of Profile for txtProfileID into txtProfileName. A blank ID does
    ''' nothing, and the last row read wins.
    ''' </summary>
    Private Sub GetProfileName()
        Dim s As String

        Try
            If Trim(txtProfileID.Text) <> "" Then
                If SqlConnection1.State = ConnectionState.Open Then
                    SqlConnection1.Close()
                End If
                SqlCommand1.CommandText = "Select ASF from Profile Where ProfileID = " & CInt(txtProfileID.Text).ToString
                SqlConnection1.Open()
                Dim oReader As Data.SqlClient.SqlDataReader
                oReader = SqlCommand1.ExecuteReader
                While oReader.Read
                    s = oReader.Item(0).ToString
                    txtProfileName.Text = s
                End While
                oReader.Close()
                SqlConnection1.Close()
            End If

        Catch ex As Exception
            Dim oError As New IG_Error
            With oError
                .ErrorDate = Date.Now.ToString
                .UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                .DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                .StackTrace = ex.StackTrace
                .ErrorMessage = ex.Message

                If ex.InnerException IsNot Nothing Then
                    .InnerException = ex.InnerException.ToString
                End If
                .FormName = Me.Name
                .RecordError()
            End With

            ' Only the base exception text is shown here. The message and stack trace go to the
            ' error record above.
            MessageBox.Show(ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try


    End Sub


    ''' <summary>
    ''' Skips "0" and blank so an unset profile causes no query. Other non-numeric text reaches CInt
    ''' in GetProfileName and is logged there.
    ''' </summary>
    Private Sub txtProfileID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProfileID.TextChanged
        If txtProfileID.Text <> "0" And Trim(txtProfileID.Text) <> "" Then
            GetProfileName()
        End If
    End Sub

    ''' <summary>
    ''' The expiry date can be edited only while Expires is checked.
    ''' </summary>
    Private Sub chkExpires_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkExpires.CheckedChanged
        If chkExpires.Checked Then
            dteDateExpires.Enabled = True
        Else
            dteDateExpires.Enabled = False
        End If
    End Sub

    Private Sub chkInactive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkInactive.CheckedChanged
        ' boolInitialLoad keeps the prompt from appearing while the form is being filled from
        ' data.
        If boolInitialLoad = False Then
            If chkInactive.Checked Then
                ' Pressing Cancel leaves the date unchanged, but the box stays checked.
                If MessageBox.Show("Setting a billing record to 'Inactive' status will set the inactive date to the current date only.", "Message", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = Windows.Forms.DialogResult.OK Then
                    dteDateInactive.Value = Date.Today
                End If
            End If
        End If
        ' Runs in every path, so the inactive date cannot be edited by hand and changes only
        ' through the prompt above.
        dteDateInactive.Enabled = False
    End Sub

    ''' <summary>
    ''' Handles Enter despite its name. Entering the picker replaces any stored date with today.
    ''' </summary>
    Private Sub dteDateInactive_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dteDateInactive.Enter
        dteDateInactive.Value = Date.Today
    End Sub

    ''' <summary>
    ''' Also handles Enter. Focusing the expiry picker resets it to today, overwriting a stored
    ''' expiry date.
    ''' </summary>
    Private Sub dteDateExpires_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dteDateExpires.Enter
        dteDateExpires.Value = Date.Today
    End Sub
    ''' <summary>
    ''' Runs on Leave, not on every keystroke. Comparing as Decimal with the stored Quantity means
    ''' tabbing through an unchanged field does not recalculate. CDec throws on non-numeric text,
    ''' and this handler has no Try.
    ''' </summary>
    Private Sub txtQuantity_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQuantity.Leave
        Dim dblTaxAmount As Double = 0.0
        If Trim(txtQuantity.Text) <> "" Then
            If bsBilling.Position >= 0 Then
                If CDec(txtQuantity.Text) <> CDec(DsBilling21.Tables("Billing").Rows(bsBilling.Position).Item("Quantity")) Then
                    If chkTaxable.Checked Then
                        dblTaxAmount = GetTax(ddRevenueItem.SelectedValue)
                    End If
                    GetAmountPerCycleAndYearlyAmount(dblTaxAmount)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same Leave-time check as quantity, compared against the stored UnitPrice.
    ''' </summary>
    Private Sub txtUnitPrice_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUnitPrice.Leave
        Dim dblTaxAmount As Double = 0.0
        If Trim(txtUnitPrice.Text) <> "" Then

            If bsBilling.Position >= 0 Then
                If CDec(txtUnitPrice.Text) <> CDec(DsBilling21.Tables("Billing").Rows(bsBilling.Position).Item("UnitPrice")) Then
                    If chkTaxable.Checked Then
                        dblTaxAmount = GetTax(ddRevenueItem.SelectedValue)
                    End If
                    GetAmountPerCycleAndYearlyAmount(dblTaxAmount)
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Same Leave-time check, compared against the stored BasePrice.
    ''' </summary>
    Private Sub txtBasePrice_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBasePrice.Leave
        Dim dblTaxAmount As Double = 0.0
        If Trim(txtBasePrice.Text) <> "" Then
            If bsBilling.Position >= 0 Then
                If CDec(txtBasePrice.Text) <> CDec(DsBilling21.Tables("Billing").Rows(bsBilling.Position).Item("BasePrice")) Then
                    If chkTaxable.Checked Then
                        dblTaxAmount = GetTax(ddRevenueItem.SelectedValue)
                    End If
                    GetAmountPerCycleAndYearlyAmount(dblTaxAmount)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same Leave-time check, compared against the stored FlatFee.
    ''' </summary>
    Private Sub txtFlatFee_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFlatFee.Leave
        Dim dblTaxAmount As Double = 0.0
        If Trim(txtFlatFee.Text) <> "" Then
            If bsBilling.Position >= 0 Then
                If CDec(txtFlatFee.Text) <> CDec(DsBilling21.Tables("Billing").Rows(bsBilling.Position).Item("FlatFee")) Then
                    If chkTaxable.Checked Then
                        dblTaxAmount = GetTax(ddRevenueItem.SelectedValue)
                    End If
                    GetAmountPerCycleAndYearlyAmount(dblTaxAmount)
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' When the chosen item differs from the row's ItemNum, it stores the item number and name in
    ''' the current row. It then loads the item's default prices, description and taxable flag, sets
    ''' quantity to 1.00 and recalculates. Setting chkTaxable.Checked to true also raises its
    ''' CheckedChanged handler, which runs GetTax and the recalculation as well.
    ''' </summary>
    Private Sub ddRevenueItem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddRevenueItem.SelectedIndexChanged

        Dim dblTaxAmount As Double = 0.0
        Try


            If ddRevenueItem.SelectedValue IsNot Nothing And DsBilling21.Tables("Billing").Rows.Count > 0 Then
                If bsBilling.Position >= 0 Then
                    If Not CType(ddRevenueItem.SelectedValue, Integer) = CType(DsBilling21.Tables("Billing").Rows(bsBilling.Position).Item("ItemNum"), Integer) Then
                        DsBilling21.Tables("Billing").Rows(bsBilling.Position).BeginEdit()
                        DsBilling21.Tables("Billing").Rows(bsBilling.Position).Item("ItemNum") = CType(ddRevenueItem.SelectedValue, Integer)
                        DsBilling21.Tables("Billing").Rows(bsBilling.Position).Item("RevenueItem") = ddRevenueItem.Text
                        DsBilling21.Tables("Billing").Rows(bsBilling.Position).EndEdit()

                        ' The item is looked up by name with quotes doubled. If several rows share
                        ' the name, the last one read sets the boxes.
                        SqlCommand1.CommandText = "Select * From RevenueItems Where ItemName = '" & Replace(ddRevenueItem.Text, Chr(39), Chr(39) & Chr(39)) & Chr(39)
                        SqlConnection1.Open()
                        Dim oReader As Data.SqlClient.SqlDataReader

                        oReader = SqlCommand1.ExecuteReader
                        While oReader.Read
                            ' Prices are shown with two decimals, e.g. 12.5 becomes "12.50".
                            txtUnitPrice.Text = Format(CType(oReader.Item("UnitPrice"), Decimal), "0.00").ToString
                            txtBasePrice.Text = Format(CType(oReader.Item("BasePrice"), Decimal), "0.00").ToString
                            txtFlatFee.Text = Format(CType(oReader.Item("FlatFee"), Decimal), "0.00").ToString
                            ' Setting Text in code does not raise the Leave handlers, so the
                            ' amounts are recalculated explicitly below.
                            txtQuantity.Text = "1.00"
                            txtDescr.Text = oReader.Item("Descr").ToString
                            chkTaxable.Checked = CType(oReader.Item("Taxable"), Boolean)
                        End While
                        oReader.Close()
                        SqlConnection1.Close()

                        If chkTaxable.Checked Then
                            dblTaxAmount = GetTax(ddRevenueItem.SelectedValue)
                        End If
                        GetAmountPerCycleAndYearlyAmount(dblTaxAmount)

                    End If
                End If
            End If
        Catch ex As Exception

            Dim oError As New IG_Error

            With oError
                .ErrorDate = Date.Now.ToString
                .UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                .DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                .StackTrace = ex.StackTrace
                .ErrorMessage = ex.Message

                If ex.InnerException IsNot Nothing Then
                    .InnerException = ex.InnerException.ToString
                End If
                .FormName = Me.Name
                .RecordError()
            End With

            MessageBox.Show(ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Limits the day list to the month's length. April, June, September and November drop 31.
    ''' February drops 29 to 31, so no leap day is offered. Other months restore the days through
    ''' AddDays. Only the Case Else branch writes AnchorMonth into the current row.
    ''' </summary>
    Private Sub ddAnchorMonth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddAnchorMonth.SelectedIndexChanged
        Select Case ddAnchorMonth.SelectedItem.ToString
            Case "4", "6", "9", "11"
                AddDays()
                ddAnchorDay.Items.Remove("31")
            Case "2"
                ddAnchorDay.Items.Remove("29")
                ddAnchorDay.Items.Remove("30")
                ddAnchorDay.Items.Remove("31")
            Case Else
                AddDays()
                If ddAnchorMonth.Text.Trim <> "" Then
                    DsBilling21.Tables("Billing").Rows(bsBilling.Position).Item("AnchorMonth") = CType(ddAnchorMonth.Text, Integer)
                End If
        End Select


    End Sub

    ''' <summary>
    ''' Appends whichever of 29, 30 and 31 are missing, in that order. The Contains checks prevent
    ''' duplicates when the month changes repeatedly.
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

    Private Sub ddAnchorDay_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddAnchorDay.SelectedIndexChanged
        If ddAnchorDay.Text.Trim <> "" Then
            ' The selected day is written straight into the current row. It relies on
            ' bsBilling.Position being a valid row index.
            DsBilling21.Tables("Billing").Rows(bsBilling.Position).Item("AnchorDay") = CType(ddAnchorDay.Text, Integer)
        End If

    End Sub

    ''' <summary>
    ''' When the selection is a data row, it fills the attention text with its ReportName, but only
    ''' while the current row's Attention is empty, so a stored attention is never overwritten. A
    ''' ProfileID of 0 clears the text instead.
    ''' </summary>
    Private Sub ddAttention_SelectedValueChanged(sender As Object, e As EventArgs) Handles ddAttention.SelectedValueChanged
        Try
            If TypeOf Me.ddAttention.SelectedItem Is DataRowView Then
                Dim intSelectedProfileID As Integer = CType(DirectCast(Me.ddAttention.SelectedItem, DataRowView)("ProfileID"), Integer)
                Dim strSelectedReportName As String = DirectCast(Me.ddAttention.SelectedItem, DataRowView)("ReportName").ToString
                If DsBilling21.Tables("Billing").Rows(bsBilling.Position).Item("Attention").ToString = "" Then
                    If intSelectedProfileID <> 0 Then
                        Me.txtAttentionTo.Text = strSelectedReportName
                    Else
                        Me.txtAttentionTo.Text = ""
                    End If
                End If
            End If
        Catch ex As Exception

            Dim oError As New IG_Error

            With oError
                .ErrorDate = Date.Now.ToString
                .UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                .DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                .StackTrace = ex.StackTrace
                .ErrorMessage = ex.Message

                If ex.InnerException IsNot Nothing Then
                    .InnerException = ex.InnerException.ToString
                End If
                .FormName = Me.Name
                .RecordError()
            End With

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub ddNavigator_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddNavigator.SelectedIndexChanged
        ' The navigator index is used as the binding position, so the navigator list must be in
        ' the same order as the bound rows.
        bsBilling.Position = ddNavigator.SelectedIndex
    End Sub

    ''' <summary>
    ''' Opens the profile browser in lookup mode. On OK, the first returned ID goes to txtProfileID,
    ''' which raises TextChanged and so GetProfileName. The ID is also stored in ProfileID of the
    ''' row at the form's BindingContext position.
    ''' </summary>
    Private Sub cmdProfileLookUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProfileLookUp.Click
        Cursor = Cursors.WaitCursor

        Dim oProfileBrowser As New frmProfilesBrowser
        With oProfileBrowser
            .IsLookUpForm = True
            If .ShowDialog = DialogResult.OK Then
                txtProfileID.Text = .ReturnProfileIDs(0).ToString
                DsBilling21.Tables("Billing").Rows(BindingContext.Item(DsBilling21, "Billing").Position).Item("ProfileID") = CType(txtProfileID.Text, Integer)
            End If
        End With
        Cursor = Cursors.Default
    End Sub

    Private Sub imgARBHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgARBHelp.Click
        Dim strURL As String = "http://support.helpdesk.example/default.asp?id=1222&Lang=1&SID="
        ' Opens the help page in the user's default browser through the application's command
        ' object.
        WC_WindowsFormApplication.GetWPFCommandObject.WebBrowsing_ViewWebPageInDefaultBrowser(strURL)

    End Sub

    ''' <summary>
    ''' Reads and writes txtSQLText directly and has no storage of its own.
    ''' </summary>
    Public Property SQLText() As String
        Get
            Return txtSQLText.Text
        End Get
        Set(ByVal Value As String)
            txtSQLText.Text = Value
        End Set
    End Property
    ''' <summary>
    ''' Sums tax over each tax revenue item linked to the given revenue item. It returns 0 when no
    ''' items are linked. TaxFlatAmount is tested before TaxPercent, so an item with both uses the
    ''' first branch.
    ''' </summary>
    Private Function GetTax(ByVal intRevenueItem As Integer) As Double
        Dim dblTaxAmount As Double = 0.0
        Dim oRevenueItemManger As New WC_RevenueItemManager
        Dim lstTaxRevenueItem As New List(Of WC_RevenueItem)
        Try
            lstTaxRevenueItem = oRevenueItemManger.GetTaxRevenueItemsForTaxableRevenueItem(intRevenueItem, "")
            If lstTaxRevenueItem.Count > 0 Then
                ' Blank or non-numeric price text makes CType throw, and the exception is rethrown
                ' to the handler that asked for tax.
                Dim decQuantity As Decimal = CType(txtQuantity.Text, Decimal)
                Dim decUnitPrice As Decimal = CType(txtUnitPrice.Text, Decimal)
                Dim decBasePrice As Decimal = CType(txtBasePrice.Text, Decimal)
                Dim decFlatFee As Decimal = CType(txtFlatFee.Text, Decimal)

                For Each oRI As WC_RevenueItem In lstTaxRevenueItem
                    If oRI.TaxFlatAmount > 0.0 Then
                        ' Adds the rounded line total plus the tax item's FlatFee, e.g. 2 × 10.00
                        ' + 5.00 + 1.00 + 3.00 = 29.00.
                        dblTaxAmount += Math.Round(((decQuantity * decUnitPrice) + decBasePrice + decFlatFee + oRI.FlatFee), 2)
                    ElseIf oRI.TaxPercent > 0.0 Then

                        ' Applies the percent to quantity times unit price only, then adds base
                        ' and flat fee, e.g. 2 × 10.00 × 0.08 + 5.00 + 1.00 = 7.60.
                        dblTaxAmount += Math.Round(((decQuantity * decUnitPrice) _
                           * (oRI.TaxPercent / 100) + decBasePrice + decFlatFee), 2)
                    End If
                Next
            End If
        Catch ex As Exception

            Throw ex
        End Try
        Return dblTaxAmount

    End Function
    ''' <summary>
    ''' Checking shows the tax controls and recalculates. Unchecking hides them and zeroes the text
    ''' box but does not recalculate, so the row keeps its previous TaxAmount and Taxable values
    ''' until the next recalculation.
    ''' </summary>
    Private Sub chkTaxable_CheckedChanged(sender As Object, e As EventArgs) Handles chkTaxable.CheckedChanged
        If chkTaxable.Checked Then
            Dim dblTaxAmount As Double = 0.0
            Me.txtTaxAmount.Visible = True
            Me.lblTaxAmount.Visible = True
            dblTaxAmount = GetTax(Me.ddRevenueItem.SelectedValue)
            GetAmountPerCycleAndYearlyAmount(dblTaxAmount)
        ElseIf chkTaxable.Checked = False Then
            Me.txtTaxAmount.Visible = False
            Me.txtTaxAmount.Text = "0"
            Me.lblTaxAmount.Visible = False
        End If
    End Sub
#End Region

End Class
