' Fills an event sign-up form from the database and keeps its derived values and payment options
' consistent. GetProfileName copies a profile's contact details into the billing fields, and
' GetEventItems loads an event's price items and then fills Quantity, Price, EstNumberOfAttendees,
' Tax and Amount on each grid row. Those grid steps depend on their order: Tax reads Price and
' Quantity, and Amount reads Tax. GetProfileName shares SqlConnection1 and SqlCommand1 with other
' code. mdt_PaymentTypes, loaded by GetPaymentTypes, is later read by the payment-type dropdown
' handler to decide the invoice checkbox state.
Imports BelreNo
Imports WelviNo

Partial Public Class frmEventSignUpInsert
    Inherits WC_WindowsForm

    Private Sub GetProfileName()
        Try
            ' SqlConnection.Open throws if the connection is already open, so a connection left
            ' open elsewhere is closed first.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
            SqlCommand1.CommandText = "Select * from Profile Where ProfileID = @ProfileID"
            ' Clearing stops parameters from earlier uses of the shared command from piling up.
            ' The single @ProfileID added here is reused by the second query as well.
            SqlCommand1.Parameters.Clear()
            SqlCommand1.Parameters.AddWithValue("@ProfileID", txtProfileID.Text)
            SqlConnection1.Open()
            Dim dr As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader
            ' If several rows come back, the last row's values win. If no row matches, the fields
            ' keep whatever they held before.
            While dr.Read
                txtProfileName.Text = dr.Item("ASF").ToString
                txtPrefix.Text = dr.Item("Prefix").ToString
                txtSuffix.Text = dr.Item("Suffix").ToString
                txtFName.Text = dr.Item("FirstName").ToString
                txtLName.Text = dr.Item("LastName").ToString
                txtAddress1.Text = dr.Item("Address1").ToString
                txtAddress2.Text = dr.Item("Address2").ToString
                txtCity.Text = dr.Item("City").ToString
                ddState.Text = dr.Item("State").ToString
                txtZip.Text = dr.Item("Zip").ToString
                txtZipExt.Text = dr.Item("ZipExt").ToString
                ' Only the exact value "Work" selects WorkPhone. Any other value, including an
                ' empty one, selects HomePhone.
                If dr.Item("PhoneDefault").ToString = "Work" Then
                    txtPhone.Text = dr.Item("WorkPhone").ToString
                Else
                    txtPhone.Text = dr.Item("HomePhone").ToString
                End If
                txtExt.Text = dr.Item("Ext").ToString
                txtEmail.Text = dr.Item("Email").ToString
                txtOrgName.Text = dr.Item("OrgName").ToString
                txtTitle.Text = dr.Item("Title").ToString
                ' The OrgName just set is always overwritten in this branch. Checking a radio
                ' button also raises its CheckedChanged handler, which changes the billing group
                ' caption.
                If dr.Item("OrgInd") Then
                    rdoOrg.Checked = True
                    txtOrgName.Text = dr.Item("ReportName").ToString
                Else
                    rdoInd.Checked = True
                    txtOrgName.Text = ""
                End If
            End While
            dr.Close()
            SqlConnection1.Close()

            ' Because the parameter was not cleared, the same profile ID applies here. When no
            ' billing-default address row exists, the loop body never runs and the Profile address
            ' from the first query stays.
            SqlCommand1.CommandText = "Select Address1, Address2, City, State, Zip, ZipExt From ProfileAddress Inner Join AddressType On ProfileAddress.AddressType = AddressType.AddressType Where AddressType.BillingDefault = 1 AND ProfileAddress.ProfileID = @ProfileID"
            SqlConnection1.Open()
            Dim dr2 As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader
            While dr2.Read
                txtAddress1.Text = dr2.Item("Address1").ToString
                txtAddress2.Text = dr2.Item("Address2").ToString
                txtCity.Text = dr2.Item("City").ToString
                ddState.Text = dr2.Item("State").ToString
                txtZip.Text = dr2.Item("Zip").ToString
                txtZipExt.Text = dr2.Item("ZipExt").ToString
            End While
            dr2.Close()
            SqlConnection1.Close()

        Catch ex As Exception
            Throw ex
        Finally
            ' Covers the error path, where an exception can leave the connection open.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the event's price items and derives the computed grid columns from them. Unlike the
    ''' other helpers, it logs and shows errors instead of rethrowing, because it is called from the
    ''' TextChanged handler.
    ''' </summary>
    Private Sub GetEventItems()
        Try
            DsEventItemPickList1.Clear()
            daEventItemPickList.SelectCommand.CommandText = "Select EventPriceID, Descr, AttendeesForItem, UnitPrice, " & _
                "BasePrice, FlatFee, ItemNum, Taxable From EventPrice Where EventID = @EventID"
            daEventItemPickList.SelectCommand.Parameters.Clear()
            daEventItemPickList.SelectCommand.Parameters.AddWithValue("@EventID", txtEventID.Text)
            daEventItemPickList.Fill(DsEventItemPickList1)
            ' The order matters: Quantity and Price must be set before PopulateTaxFields
            ' multiplies them, and Tax must be set before PopulateAmountFields adds it.
            PopulateQuantityFields()
            PopulatePriceFields()
            PopulateEstAttendeesFields()
            PopulateTaxFields()
            PopulateAmountFields()
            ClearEventItemCheckBoxes()
            Dim newDataGridUtilities As New IG_DataGridUtilities
            newDataGridUtilities.AddEmailAndURLHyperlinks(dgEventItems, Me)
        Catch ex As Exception
            ' The error is recorded with the user, database, stack trace, message and any inner
            ' exception before the base exception is shown.
            Dim newError As New IG_Error
            newError.ErrorDate = Date.Now.ToString
            newError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            newError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            newError.StackTrace = ex.StackTrace
            newError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                newError.InnerException = ex.InnerException.ToString
            End If
            newError.FormName = Me.Name
            newError.RecordError()
            MessageBox.Show(ex.GetBaseException().ToString, "Error", _
              MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    Private Sub PopulateQuantityFields()
        Try
            For Each dataRow As Xceed.Grid.DataRow In dgEventItems.DataRows
                ' Every item starts at a quantity of one.
                dataRow.Cells("Quantity").Value = 1.0
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub PopulatePriceFields()
        Try
            For Each dataRow As Xceed.Grid.DataRow In dgEventItems.DataRows
                ' Price is the sum of the three price parts, for example 10 + 5 + 2.5 = 17.5.
                dataRow.Cells("Price").Value = CDbl(dataRow.Cells("UnitPrice").Value) + CDbl(dataRow.Cells("BasePrice").Value) + CDbl(dataRow.Cells("FlatFee").Value)
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub PopulateAmountFields()
        Try
            For Each dataRow As Xceed.Grid.DataRow In dgEventItems.DataRows
                ' Amount is (UnitPrice + BasePrice + FlatFee) × Quantity + Tax, rounded to two
                ' places away from zero. For example, price 17.5, quantity 2 and tax 2.8 give
                ' 37.8.
                dataRow.Cells("Amount").Value = Math.Round(((CDbl(dataRow.Cells("UnitPrice").Value) + CDbl(dataRow.Cells("BasePrice").Value) + CDbl(dataRow.Cells("FlatFee").Value)) * CDbl(dataRow.Cells("Quantity").Value)) + CDbl(dataRow.Cells("Tax").Value), 2, MidpointRounding.AwayFromZero)
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub ClearEventItemCheckBoxes()
        Try
            Dim rowCount As Integer = 0
            For Each dataRow As Xceed.Grid.DataRow In dgEventItems.DataRows
                dataRow.BeginEdit()
                ' Both branches write False, so every row ends up unselected whatever its
                ' position.
                If rowCount = 0 Then
                    dataRow.Cells("Select").Value = False
                Else
                    dataRow.Cells("Select").Value = False
                End If
                dataRow.EndEdit()
                rowCount += 1
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub PopulateEstAttendeesFields()
        Try
            For Each dataRow As Xceed.Grid.DataRow In dgEventItems.DataRows
                dataRow.BeginEdit()
                ' The estimate starts at AttendeesForItem. At quantity 1 this is the largest value
                ' CheckEstAttendeesValues accepts.
                dataRow.Cells("EstNumberOfAttendees").Value = CInt(dataRow.Cells("AttendeesForItem").Value)
                dataRow.EndEdit()
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' For each taxable row, every tax row with a matching ItemNum adds its own three price parts
    ''' plus either TaxPercent of Price × Quantity or TaxFlatAmount, rounding after each match. For
    ''' example, Price 17.5, Quantity 2, zero price parts and 8 percent give 35 × 0.08 = 2.8. A
    ''' percent of 0 with a flat amount of 1.5 gives 1.5.
    ''' </summary>
    Private Sub PopulateTaxFields()
        Try
            Dim totalTaxAmount As Double = 0
            Dim taxRevenueItemsDataTable As New DataTable
            ' The tax table is loaded once for all rows. When no row is taxable it is an empty
            ' table, but only taxable rows reach the inner loop, so it is never read.
            taxRevenueItemsDataTable = GetTaxRevenueItemsDataTable()

            For Each dataRow As Xceed.Grid.DataRow In dgEventItems.DataRows
                ' Resetting at the start of each row means non-taxable rows get a Tax of 0 and no
                ' row carries tax over from the previous one.
                totalTaxAmount = 0
                If CBool(dataRow.Cells("Taxable").Value) Then
                    For Each taxRevenueItemsDataTableRow As DataRow In taxRevenueItemsDataTable.Rows
                        If CInt(dataRow.Cells("ItemNum").Value) = CInt(taxRevenueItemsDataTableRow("ItemNum")) Then
                            totalTaxAmount = totalTaxAmount + CDbl(taxRevenueItemsDataTableRow("UnitPrice")) + CDbl(taxRevenueItemsDataTableRow("BasePrice")) + CDbl(taxRevenueItemsDataTableRow("FlatFee"))
                            If CDbl(taxRevenueItemsDataTableRow("TaxPercent")) <> 0 Then
                                totalTaxAmount = Math.Round(totalTaxAmount + ((CDbl(dataRow.Cells("Price").Value) * CDbl(dataRow.Cells("Quantity").Value)) * CDbl((CDbl(taxRevenueItemsDataTableRow("TaxPercent")) / 100))), 2, MidpointRounding.AwayFromZero)
                            Else
                                totalTaxAmount = Math.Round(totalTaxAmount + CDbl(taxRevenueItemsDataTableRow("TaxFlatAmount")), 2, MidpointRounding.AwayFromZero)
                            End If
                        End If
                    Next
                    dataRow.BeginEdit()
                    dataRow.Cells("Tax").Value = totalTaxAmount
                    dataRow.EndEdit()
                Else
                    dataRow.BeginEdit()
                    dataRow.Cells("Tax").Value = totalTaxAmount
                    dataRow.EndEdit()
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Collects the ItemNum of every taxable grid row, keeping duplicates, and passes the list to
    ''' IG_RevenueTaxItem. When nothing is taxable, that call is skipped and an empty DataTable is
    ''' returned.
    ''' </summary>
    Private Function GetTaxRevenueItemsDataTable() As DataTable
        Dim taxRevenueItemsDataTable As New DataTable
        Try
            Dim dataRow As Xceed.Grid.DataRow
            Dim revenueItemsDataArrayList As New ArrayList
            For Each dataRow In dgEventItems.DataRows
                If CBool(dataRow.Cells("Taxable").Value) Then
                    revenueItemsDataArrayList.Add(CInt(dataRow.Cells("ItemNum").Value))
                End If
            Next
            If revenueItemsDataArrayList.Count > 0 Then
                Dim newTaxRevenueItem As New IG_RevenueTaxItem()
                taxRevenueItemsDataTable = newTaxRevenueItem.GetTaxRevenueItemsDataTableFromTaxableRevenueItems(revenueItemsDataArrayList)
            End If
            Return taxRevenueItemsDataTable
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Private Sub cmdNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNone.Click
        ' A profile ID of "0" with the placeholder name marks the sign-up as having no profile.
        txtProfileID.Text = "0"
        txtProfileName.Text = "No Associated Profile"
    End Sub

    Private Sub txtEventID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEventID.TextChanged
        ' Loading is skipped only for "0" or blank text after trimming. Any other change, even a
        ' partly typed ID, reloads the items and resets quantities, taxes and selections.
        If Trim(txtEventID.Text) <> "0" And Trim(txtEventID.Text) <> "" Then GetEventItems()
    End Sub

    Private Sub rdoOrg_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoOrg.CheckedChanged
        ' Switching between the two radio buttons raises this handler and rdoInd's. Both set the
        ' caption to match whichever button ends up checked.
        If rdoOrg.Checked Then
            grpBillingContact.Text = "Organization's Billing Contact Information"
        End If

        If rdoOrg.Checked = False Then
            grpBillingContact.Text = "Individual's Billing Information"
        End If
    End Sub

    Private Sub rdoInd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoInd.CheckedChanged
        If rdoInd.Checked Then
            grpBillingContact.Text = "Individual's Billing Information"
        End If
        If rdoInd.Checked = False Then
            grpBillingContact.Text = "Organization's Billing Contact Information"
        End If
    End Sub

    ''' <summary>
    ''' Stops at the first row where AttendeesForItem × Quantity is less than the estimate, shows
    ''' one message and returns False. For example, 4 attendees per item at quantity 2 allows up to
    ''' 8, so an estimate of 9 fails.
    ''' </summary>
    Private Function CheckEstAttendeesValues() As Boolean
        Try
            Dim checkEstAttendeesValue As Boolean = True

            For Each dataRow As Xceed.Grid.DataRow In dgEventItems.DataRows
                If (CInt(dataRow.Cells("AttendeesForItem").Value) * CInt(dataRow.Cells("Quantity").Value)) < CInt(dataRow.Cells("EstNumberOfAttendees").Value) Then
                    MessageBox.Show("the Estimated Number of Attendees cannot be larger than the Attendees Allowed for each event item.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    checkEstAttendeesValue = False
                    Exit For
                End If
            Next

            Return checkEstAttendeesValue
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Private Sub dgEventItems_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgEventItems.Leave

        ' Pending cell edits are committed first, so tax and amount are computed from the values
        ' just typed.
        For Each dataRow As Xceed.Grid.DataRow In dgEventItems.DataRows
            dataRow.EndEdit()
        Next

        PopulateTaxFields()

        PopulateAmountFields()

        ' The result is discarded here; the only effect is the message when a row fails.
        CheckEstAttendeesValues()
    End Sub

    Private Sub GetPaymentTypes()
        Try
            DsEventsPaymentTypePickList1.Clear()
            ' A blank row with ID 0 is inserted before Fill, so the fetched types follow it and
            ' index 0 is an empty choice.
            Dim dr1 As DataRow = DsEventsPaymentTypePickList1.Tables(0).NewRow
            dr1.Item("PaymentType") = ""
            dr1.Item("PaymentTypeID") = 0
            dr1.Item("CreditCardType") = 0
            DsEventsPaymentTypePickList1.Tables(0).Rows.Add(dr1)
            daPaymentType.SelectCommand.CommandText = "Select PaymentType, PaymentTypeID, CreditCardType From PaymentTypes Order By PaymentType ASC"
            daPaymentType.Fill(DsEventsPaymentTypePickList1)
            ddPaymentType.SelectedIndex = 0
            mdt_PaymentTypes.Clear()
            Dim newData As New IG_Data()
            ' A separate full copy of PaymentTypes is loaded for lookups in
            ' ddPaymentType_SelectedIndexChanged.
            newData.GetDataAdapter("Select * From PaymentTypes").Fill(mdt_PaymentTypes)
            newData.Dispose()
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    Private Sub chkDoNotInvoice_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDoNotInvoice.CheckedChanged
        ' Checking this box forces create-invoice off and locks it. Unchecking it only unlocks
        ' create-invoice and leaves it unchecked.
        If chkDoNotInvoice.Checked Then
            chkCreateInvoice.Checked = False
            chkCreateInvoice.Enabled = False
        Else
            chkCreateInvoice.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all four pay radio buttons, so it runs for the button being unchecked and
    ''' for the one being checked. Only the advance credit-card option locks the invoice boxes and
    ''' selects a credit-card payment type; any other option unlocks both boxes and clears
    ''' create-invoice.
    ''' </summary>
    Private Sub rdoPayRadioButtons_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoPayDoor.CheckedChanged, rdoPayInvoice.CheckedChanged, rdoPayAdvance.CheckedChanged, rdoPayAdvanceCreditCard.CheckedChanged
        If rdoPayAdvanceCreditCard.Checked Then
            chkCreateInvoice.Checked = True
            chkCreateInvoice.Enabled = False
            chkDoNotInvoice.Checked = False
            chkDoNotInvoice.Enabled = False
            SetPaymentTypeDropDownSelectedValue()
        Else
            chkCreateInvoice.Checked = False
            chkCreateInvoice.Enabled = True
            chkDoNotInvoice.Enabled = True
        End If
    End Sub

    Private Sub SetPaymentTypeDropDownSelectedValue()
        Try
            ' Selects the first row flagged as a credit-card type, in picklist order. The blank
            ' row has flag 0 and is skipped. If no row is flagged, the selection is left
            ' unchanged.
            For Each dr As DataRow In DsEventsPaymentTypePickList1.Tables(0).Rows
                If CBool(dr.Item("CreditCardType")) Then
                    ddPaymentType.SelectedValue = CInt(dr.Item("PaymentTypeID"))
                    Exit For
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the selected PaymentTypeID in mdt_PaymentTypes. A credit-card type locks the
    ''' invoice boxes the same way as the advance credit-card radio button. The blank entry (ID 0),
    ''' or a table not yet filled, leads to the unlocked state. Errors are logged and shown rather
    ''' than rethrown.
    ''' </summary>
    Private Sub ddPaymentType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddPaymentType.SelectedIndexChanged
        Try
            Dim isCreditCardType As Boolean = False
            For Each paymentDataRow As DataRow In mdt_PaymentTypes.Rows
                If CInt(paymentDataRow("PaymentTypeID")) = CInt(ddPaymentType.SelectedValue) And CBool(paymentDataRow("CreditCardType")) Then
                    isCreditCardType = True
                    Exit For
                End If
            Next
            If isCreditCardType Then
                chkCreateInvoice.Checked = True
                chkCreateInvoice.Enabled = False
                chkDoNotInvoice.Checked = False
                chkDoNotInvoice.Enabled = False
            Else
                chkCreateInvoice.Checked = False
                chkCreateInvoice.Enabled = True
                chkDoNotInvoice.Enabled = True
            End If
        Catch ex As Exception
            Dim newError As New IG_Error
            newError.ErrorDate = Date.Now.ToString
            newError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            newError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            newError.StackTrace = ex.StackTrace
            newError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                newError.InnerException = ex.InnerException.ToString
            End If
            newError.FormName = Me.Name
            newError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
End Class
