' Lets a user add tax line items to invoice line items. Callers queue taxable revenue item numbers
' or line item IDs, and on load the form queries which active tax revenue items apply to them into
' mdt_TaxAndTaxableRevenueItems. Those rows feed the taxable items in lstTaxableRI and their tax
' items in chklstTaxRI, and the radio buttons record in each pair's TaxType column whether tax is
' by percent or a flat amount. On submit, AddTax walks every row of dgInvoices, reloads that
' invoice's lines through the shared daInvoiceLineItem adapter, skips pairs already applied and
' passes the computed amount to InsertTaxLineItem. The event handlers catch errors, record them
' with IG_Error and show a message, while the helper methods rethrow to them.
#Region " Imports "

Imports System.Data.SqlClient
Imports BelreNo
Imports Belbenix.twitter_message
Imports Xceed.Grid
Imports Xceed.Editors

#End Region


Partial Public Class frmInvoiceAddTax
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Queues a revenue item number for the query in GetTaxableAndTaxRevenueItems. Unlike
    ''' AddTaxableLineItems it does not filter duplicates, so a number can appear twice in the IN
    ''' list; that does not change the Distinct result.
    ''' </summary>
    Public Overloads Sub AddTaxableRevenueItems(ByVal intRI As Int32)
        mary_TaxableRevenueItems.Add(intRI)
    End Sub

    ''' <summary>
    ''' Keeps mary_TaxableLineItems free of duplicates. GetTaxableAndTaxRevenueItems filters by line
    ''' item IDs instead of revenue item numbers whenever this list is not Nothing.
    ''' </summary>
    Public Overloads Sub AddTaxableLineItems(ByVal intLI As Int32)
        If Not mary_TaxableLineItems.Contains(intLI) Then
            mary_TaxableLineItems.Add(intLI)
        End If
    End Sub


    ''' <summary>
    ''' Load only runs GetSetUp, so InvoicesAddTaxMode and the queued item lists must be set by the
    ''' caller before the form first loads.
    ''' </summary>
    Private Sub frmInvoiceAddTax_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        GetSetUp()

    End Sub


    Private Sub GetSetUp()

        Dim lclsFormSetup As FormSetUp

        Try
            lclsFormSetup = New FormSetUp
            lclsFormSetup.ApplyDefaults(Me)

            ' GroupBox2, txtPercentage and txtSetAmount start disabled. The radio button handlers
            ' enable one of the two text boxes later.
            GroupBox2.Enabled = False

            ' The context menu supplies MenuItem1, which removes selected rows from dgInvoices so
            ' that AddTax leaves them out.
            dgInvoices.ContextMenu = ContextMenu1

            txtPercentage.Enabled = False
            txtSetAmount.Enabled = False

            ' The tax pairs are queried and lstTaxableRI is filled only in DataGridInvoices mode.
            ' In any other mode the table keeps whatever rows it already holds, and the check
            ' below sees those.
            If mobj_InvoiceAddTaxMode = EnumInvoiceAddTaxMode.DataGridInvoices Then
                GetTaxableAndTaxRevenueItems()
                GetTaxableRevenueItems()
            End If


            ' With no tax pairs there is nothing to apply, so the form tells the user and closes.
            ' Execution continues past Close, so mbol_InitialLoad is still set to False.
            If mdt_TaxAndTaxableRevenueItems.Rows.Count = 0 Then
                System.Windows.Forms.MessageBox.Show("No eligible invoices have taxable line items.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
            End If

            mbol_InitialLoad = False
        Catch ex As Exception
            ' Errors from any step, including those rethrown by the query helpers, are recorded
            ' through IG_Error with the user, catalog, stack trace and inner exception, then
            ' shown. The form is not closed here.
            Dim lobjError As IG_Error = New IG_Error
            lobjError.ErrorDate = System.DateTime.Now.ToString
            lobjError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobjError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobjError.StackTrace = ex.StackTrace
            lobjError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                lobjError.InnerException = ex.InnerException.ToString
            End If
            lobjError.FormName = Me.Name
            lobjError.RecordError()

            ' Display the appropriate message
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Fills mdt_TaxAndTaxableRevenueItems with one row per distinct pair of a taxable revenue item
    ''' and an active tax revenue item, linked through RevenueItemTaxItems. It then adds the Checked
    ''' and TaxType columns that the list boxes, the radio handlers and AddTax read and write.
    ''' </summary>
    Private Sub GetTaxableAndTaxRevenueItems()
        Dim lobj_Data As IG_Data
        Dim lstr_Sql As String
        Dim drItem As System.Data.DataRow

        mdt_TaxAndTaxableRevenueItems.Clear()
        Try
            'Dataadapter for taxable revenue items
            lobj_Data = New IG_Data("")
            ' This branch is taken whenever the list object exists, whether or not it holds
            ' entries. Joining InvoiceLineItem returns only pairs whose taxable item appears on
            ' one of the queued line items, and the IDs are turned into text and spliced into the
            ' IN list. The other branch filters directly on the queued revenue item numbers.
            If mary_TaxableLineItems IsNot Nothing Then
                lobj_Data.GetDataAdapter("Select Distinct RI1.ItemNum as TaxableItemNum, " & _
                                "RI1.ItemName as TaxableItemName, " & _
                                "RI1.AccountingPackageID as TaxableAccountingPackageID, " & _
                                "RI2.ItemNum as TaxItemNum, " & _
                                "RI2.ItemName as TaxItemName, " & _
                                "RI2.TaxPercent, " & _
                                "RI2.TaxFlatAmount From RevenueItems as RI1 " & _
                                "Inner Join RevenueItemTaxItems as RITI on RITI.ItemNum = RI1.ItemNum " & _
                                "Inner Join RevenueItems as RI2 on RI2.ItemNum = RITI.TaxItemNum " & _
                                "Inner Join InvoiceLineItem as ILI on ILI.ItemNum = RI1.ItemNum " & _
                                "Where RI2.Inactive = 0 And ILI.LineItemID in (" & lobj_Data.ConvertArraylistToCommaSeperatedString(mary_TaxableLineItems) & ") " & _
                                "Order By RI1.ItemName ASC", Nothing, Nothing, CommandType.Text, Nothing).Fill(mdt_TaxAndTaxableRevenueItems)

            Else
                lobj_Data.GetDataAdapter("Select Distinct RI1.ItemNum as TaxableItemNum, " & _
                                         "RI1.ItemName as TaxableItemName, " & _
                                         "RI1.AccountingPackageID as TaxableAccountingPackageID, " & _
                                         "RI2.ItemNum as TaxItemNum, " & _
                                         "RI2.ItemName as TaxItemName, " & _
                                         "RI2.TaxPercent, " & _
                                         "RI2.TaxFlatAmount From RevenueItems as RI1 " & _
                                         "Inner Join RevenueItemTaxItems as RITI on RITI.ItemNum = RI1.ItemNum " & _
                                         "Inner Join RevenueItems as RI2 on RI2.ItemNum = RITI.TaxItemNum " & _
                                         "Where RI2.Inactive = 0 And RI1.ItemNum in (" & lobj_Data.ConvertArraylistToCommaSeperatedString(mary_TaxableRevenueItems) & ") " & _
                                         "Order By RI1.ItemName ASC", Nothing, Nothing, CommandType.Text, Nothing).Fill(mdt_TaxAndTaxableRevenueItems)


            End If

            'Dispose of the data object
            lobj_Data.Dispose()

            'make the column check
            mdt_TaxAndTaxableRevenueItems.Columns.Add("Checked", System.Type.GetType("System.Int32"))

            'Set the column of tax type
            mdt_TaxAndTaxableRevenueItems.Columns.Add("TaxType", System.Type.GetType("System.Int32"))

            ' Every pair starts checked, and the tax type is inferred from the tax item: a nonzero
            ' TaxPercent means percent (0), otherwise flat amount (1). Example: TaxPercent 6.25
            ' gives TaxType 0, while TaxPercent 0 with TaxFlatAmount 2.00 gives TaxType 1.
            For Each drItem In mdt_TaxAndTaxableRevenueItems.Rows
                'Set to checked 
                drItem.Item("Checked") = 1

                'Set the tax Type
                If CDbl(drItem.Item("TaxPercent")) <> 0 Then
                    drItem.Item("TaxType") = 0 'The tax is by percent
                Else
                    drItem.Item("TaxType") = 1 'The tax has a flat amount.
                End If
            Next


        Catch ex As Exception
            ' The exception goes up to the calling handler, which logs and shows it.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Lists each taxable revenue item once as "num | name", even though the table holds one row
    ''' per linked tax item. For example, item 12 named Dues with two tax items has two rows but the
    ''' single entry "12 | Dues". GetTaxRevenueItems and the radio handlers split that format apart
    ''' again.
    ''' </summary>
    Public Sub GetTaxableRevenueItems()
        Dim drItem As System.Data.DataRow
        Dim str As String

        'Fill the list box 
        Try

            For Each drItem In mdt_TaxAndTaxableRevenueItems.Rows
                str = drItem.Item("TaxableItemNum").ToString + " | " + drItem.Item("TaxableItemName").ToString
                If Not lstTaxableRI.Items.Contains(str) Then
                    lstTaxableRI.Items.Add(str)
                End If
            Next

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Adds to chklstTaxRI the tax items paired with the taxable item selected in lstTaxableRI,
    ''' each checked or unchecked from its row's Checked value. It needs a selection in lstTaxableRI
    ''' and appends to whatever chklstTaxRI already holds.
    ''' </summary>
    Public Sub GetTaxRevenueItems()
        Dim drItem As System.Data.DataRow
        Dim strArray() As String

        Try
            ' Splitting "12 | Dues" on the bar gives "12 " and " Dues". After Trim, the first
            ' part, "12", is compared with TaxableItemNum as text.
            strArray = lstTaxableRI.SelectedItem.ToString.Split("|".ToCharArray())

            For Each drItem In mdt_TaxAndTaxableRevenueItems.Rows
                If drItem.Item("TaxableItemNum").ToString = strArray(0).Trim.ToString Then
                    If CInt(drItem.Item("Checked")) = 1 Then
                        chklstTaxRI.Items.Add(drItem.Item("TaxItemNum").ToString + " | " + drItem.Item("TaxItemName").ToString, CheckState.Checked)
                    Else
                        chklstTaxRI.Items.Add(drItem.Item("TaxItemNum").ToString + " | " + drItem.Item("TaxItemName").ToString, CheckState.Unchecked)
                    End If
                End If
            Next

        Catch ex As Exception
            Throw ex
        Finally
            ' SqlConnection1 is closed here if it was left open, whether or not the loop
            ' succeeded.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Loads the lines marked Taxable for the given invoice numbers into DsInvoiceLineItem3,
    ''' replacing its first table's rows. It sets the command text on daInvoiceLineItem, which
    ''' GetInvoiceLineItems and GetAllInvoiceLineItems also overwrite, so the adapter holds
    ''' whichever query ran last.
    ''' </summary>
    Public Sub GetLineItemsByInvoices(ByVal ary As ArrayList)
        Dim lobj_Data As IG_Data

        Dim lstr_SQL As String

        Try

            lobj_Data = New IG_Data("")

            ' The invoice numbers are converted to text and spliced into the IN list of the query
            ' string.
            lstr_SQL = " Select RevenueItems.ItemName, " _
              & " ISNULL(Users.Username, '') as Username, " _
              & " InvoiceLineItem.LineItemID, " _
              & " InvoiceLineItem.InvoiceNum, " _
              & " InvoiceLineItem.Item, " _
              & " InvoiceLineItem.ItemNum, " _
              & " InvoiceLineItem.UnitPrice, " _
              & " InvoiceLineItem.Quantity, " _
              & " InvoiceLineItem.BasePrice , " _
              & " InvoiceLineItem.FlatFee , " _
              & " InvoiceLineItem.Descr, " _
              & " InvoiceLineItem.Amount, " _
              & " InvoiceLineItem.Taxable, " _
              & " InvoiceLineItem.Options, " _
              & " InvoiceLineItem.DateCreated, " _
              & " InvoiceLineItem.DateChanged, " _
              & " InvoiceLineItem.ChangedBy, " _
              & " InvoiceLineItem.SoldBy, " _
              & " InvoiceLineItem.ApplyDate, " _
              & " InvoiceLineItem.ServicePeriod_StartPeriod, " _
              & " InvoiceLineItem.ServicePeriod_EndPeriod, " _
              & " InvoiceLineItem.CommissionPercent, " _
              & " InvoiceLineItem.CommissionAmount, " _
              & " InvoiceLineItem.EventSignUpID, " _
              & " InvoiceLineItem.BillingID, " _
              & " InvoiceLineItem.PledgeID, " _
              & " InvoiceLineItem.ProjectID, " _
              & " InvoiceLineItem.eCommerceItemID, " _
              & " InvoiceLineItem.Posted, " _
              & " InvoiceLineItem.DatePosted, " _
              & " InvoiceLineItem.Batch_Creation, " _
              & " InvoiceLineItem.Batch_Posting, " _
              & " InvoiceLineItem.PostedBy, " _
              & " InvoiceLineItem.SalesID, " _
              & " InvoiceLineItem.TaxAppliedToLineItemID " _
              & " From InvoiceLineItem " _
              & " Left Outer Join revenueItems ON " _
              & " InvoiceLineItem.ItemNum = RevenueItems.ItemNum" _
              & " Left outer Join Users ON InvoiceLineitem.SoldBy = Users.Usernum" _
              & " Where InvoiceLineItem.Taxable = 1 AND InvoiceNum IN (" & lobj_Data.ConvertArraylistToCommaSeperatedString(ary) & ")"


            DsInvoiceLineItem3.Tables(0).Clear()
            daInvoiceLineItem.SelectCommand.CommandText = lstr_SQL
            daInvoiceLineItem.Fill(DsInvoiceLineItem3)

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Works like GetLineItemsByInvoices but selects by line item IDs, still keeping only lines
    ''' marked Taxable. IDs of untaxable lines in the list are left out of DsInvoiceLineItem3.
    ''' </summary>
    Public Sub GetLineItemsByLineItems(ByVal ary As ArrayList)

        Dim lobj_Data As IG_Data
        Dim lstr_SQL As String

        Try

            lobj_Data = New IG_Data("")

            lstr_SQL = " Select RevenueItems.ItemName, " _
             & " ISNULL(Users.Username, '') as Username, " _
             & " InvoiceLineItem.LineItemID, " _
             & " InvoiceLineItem.InvoiceNum, " _
             & " InvoiceLineItem.Item, " _
             & " InvoiceLineItem.ItemNum, " _
             & " InvoiceLineItem.UnitPrice, " _
             & " InvoiceLineItem.Quantity, " _
             & " InvoiceLineItem.BasePrice , " _
             & " InvoiceLineItem.FlatFee , " _
             & " InvoiceLineItem.Descr, " _
             & " InvoiceLineItem.Amount, " _
             & " InvoiceLineItem.Taxable, " _
             & " InvoiceLineItem.Options, " _
             & " InvoiceLineItem.DateCreated, " _
             & " InvoiceLineItem.DateChanged, " _
             & " InvoiceLineItem.ChangedBy, " _
             & " InvoiceLineItem.SoldBy, " _
             & " InvoiceLineItem.ApplyDate, " _
             & " InvoiceLineItem.ServicePeriod_StartPeriod, " _
             & " InvoiceLineItem.ServicePeriod_EndPeriod, " _
             & " InvoiceLineItem.CommissionPercent, " _
             & " InvoiceLineItem.CommissionAmount, " _
             & " InvoiceLineItem.EventSignUpID, " _
             & " InvoiceLineItem.BillingID, " _
             & " InvoiceLineItem.PledgeID, " _
             & " InvoiceLineItem.ProjectID, " _
             & " InvoiceLineItem.eCommerceItemID, " _
             & " InvoiceLineItem.Posted, " _
             & " InvoiceLineItem.DatePosted, " _
             & " InvoiceLineItem.Batch_Creation, " _
             & " InvoiceLineItem.Batch_Posting, " _
             & " InvoiceLineItem.PostedBy, " _
             & " InvoiceLineItem.SalesID, " _
             & " InvoiceLineItem.TaxAppliedToLineItemID " _
             & " From InvoiceLineItem " _
             & " Left Outer Join revenueItems ON " _
             & " InvoiceLineItem.ItemNum = RevenueItems.ItemNum" _
             & " Left outer Join Users ON InvoiceLineitem.SoldBy = Users.Usernum" _
             & " Where InvoiceLineItem.Taxable = 1 AND InvoiceLineItem.LineItemID IN (" & lobj_Data.ConvertArraylistToCommaSeperatedString(ary) & ")"


            DsInvoiceLineItem3.Tables(0).Clear()
            daInvoiceLineItem.SelectCommand.CommandText = lstr_SQL
            daInvoiceLineItem.Fill(DsInvoiceLineItem3)


        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub GetRevenueItems()

    End Sub

    ''' <summary>
    ''' Clears DsInvoicesAndProfiles1 before disposing the form. This handler writes nothing to the
    ''' database.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        DsInvoicesAndProfiles1.Clear()
        Me.Dispose()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Removes every selected row from dgInvoices in the grid only. AddTax walks
    ''' dgInvoices.DataRows, so removed rows get no tax.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Dim dr As Xceed.Grid.DataRow

        Try

            For Each dr In dgInvoices.DataRows

                If dr.IsSelected Then
                    dr.Remove()
                End If
            Next


        Catch ex As Exception
            Dim lobjError As IG_Error = New IG_Error
            lobjError.ErrorDate = System.DateTime.Now.ToString
            lobjError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobjError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobjError.StackTrace = ex.StackTrace
            lobjError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                lobjError.InnerException = ex.InnerException.ToString
            End If
            lobjError.FormName = Me.Name
            lobjError.RecordError()

            ' Display the appropriate message
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Switching radio buttons raises CheckedChanged on both, so the Checked test lets only the
    ''' newly checked button act. It enables txtPercentage and, when a tax item is selected in
    ''' chklstTaxRI, marks the matching pair as percent (TaxType 0).
    ''' </summary>
    Private Sub rdoPercentage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoPercentage.CheckedChanged
        Dim drItem As System.Data.DataRow
        Dim strArrayTax() As String
        Dim strArrayRevenue() As String

        'Set the value to percentage 
        Try

            If rdoPercentage.Checked Then
                txtPercentage.Enabled = True
                txtSetAmount.Enabled = False
                ' A selection in lstTaxableRI is also needed, because its first part identifies
                ' which taxable item the tax item belongs to.
                If chklstTaxRI.SelectedItems.Count > 0 Then
                    strArrayTax = chklstTaxRI.SelectedItem.ToString.Split("|".ToCharArray())
                    strArrayRevenue = lstTaxableRI.SelectedItem.ToString.Split("|".ToCharArray())

                    ' The row is matched on both the tax item and the taxable item, because one
                    ' tax item can be paired with several taxable items and each pair keeps its
                    ' own TaxType. Example: with tax item 40 linked to items 12 and 15 and "12 |
                    ' Dues" selected, only the 12 and 40 row changes.
                    For Each drItem In mdt_TaxAndTaxableRevenueItems.Rows
                        If strArrayTax(0).Trim.ToString() = drItem.Item("TaxItemNum").ToString And strArrayRevenue(0).Trim.ToString() = drItem.Item("TaxableItemNum").ToString Then
                            drItem.Item("TaxType") = 0
                        End If
                    Next
                End If

            End If
        Catch ex As Exception
            Dim lobjError As IG_Error = New IG_Error
            lobjError.ErrorDate = System.DateTime.Now.ToString
            lobjError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobjError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobjError.StackTrace = ex.StackTrace
            lobjError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                lobjError.InnerException = ex.InnerException.ToString
            End If
            lobjError.FormName = Me.Name
            lobjError.RecordError()

            ' Display the appropriate message
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Mirrors rdoPercentage_CheckedChanged: it enables txtSetAmount and marks the selected pair as
    ''' flat amount (TaxType 1). AddTax then uses TaxFlatAmount instead of TaxPercent for that pair.
    ''' </summary>
    Private Sub rdoSetAmount_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoSetAmount.CheckedChanged
        Dim drItem As System.Data.DataRow
        Dim strArrayTax() As String
        Dim strArrayRevenue() As String

        'Set the value to setAmount
        Try
            If rdoSetAmount.Checked Then
                txtSetAmount.Enabled = True
                txtPercentage.Enabled = False
                If chklstTaxRI.SelectedItems.Count > 0 Then
                    strArrayTax = chklstTaxRI.SelectedItem.ToString.Split("|".ToCharArray())
                    strArrayRevenue = lstTaxableRI.SelectedItem.ToString.Split("|".ToCharArray())
                    For Each drItem In mdt_TaxAndTaxableRevenueItems.Rows
                        If strArrayTax(0).Trim.ToString() = drItem.Item("TaxItemNum").ToString And strArrayRevenue(0).Trim.ToString() = drItem.Item("TaxableItemNum").ToString Then
                            drItem.Item("TaxType") = 1
                        End If
                    Next
                End If

            End If

        Catch ex As Exception
            Dim lobjError As IG_Error = New IG_Error
            lobjError.ErrorDate = System.DateTime.Now.ToString
            lobjError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobjError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobjError.StackTrace = ex.StackTrace
            lobjError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                lobjError.InnerException = ex.InnerException.ToString
            End If
            lobjError.FormName = Me.Name
            lobjError.RecordError()

            ' Display the appropriate message
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The success message is shown and the form is disposed and closed only when AddTax finishes
    ''' without an exception. On failure the error is logged and shown and the form stays open; the
    ''' cursor is reset either way.
    ''' </summary>
    Private Sub cmdSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSubmit.Click

        Cursor = Cursors.WaitCursor

        Try

            AddTax()

            System.Windows.Forms.MessageBox.Show("Tax successfully added for all taxable line items.", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Me.Dispose()
            Me.Close()

        Catch ex As Exception
            Dim lobjError As IG_Error = New IG_Error
            lobjError.ErrorDate = System.DateTime.Now.ToString
            lobjError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobjError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobjError.StackTrace = ex.StackTrace
            lobjError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                lobjError.InnerException = ex.InnerException.ToString
            End If
            lobjError.FormName = Me.Name
            lobjError.RecordError()

            ' Display the appropriate message
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' For each row of dgInvoices, reloads that invoice's lines, then goes through every checked
    ''' tax pair whose taxable item matches the row's ItemNum and has not already been applied. For
    ''' each such pair it computes an amount and passes it to InsertTaxLineItem with the invoice
    ''' number, event sign-up ID, the row's LineItemID and the tax item's number and name.
    ''' </summary>
    Private Sub AddTax()
        ' Add tax to each selected item in the dsInvoiceLineItem

        Dim drInvoicesAndProfiles As Xceed.Grid.DataRow
        Dim drTaxItems As System.Data.DataRow

        Try

            For Each drInvoicesAndProfiles In dgInvoices.DataRows

                'Populate invoice line items with relevant data
                GetInvoiceLineItems(drInvoicesAndProfiles)
                ' GetAllInvoiceLineItems must run before HasTaxAlreadyBeenApplied, which reads
                ' DsInvoiceLineItem2 for this row's invoice. Both loads replace the previous
                ' invoice's rows.
                GetAllInvoiceLineItems(drInvoicesAndProfiles)

                'Now loop though the tax items and check for the correct tax type to apply
                For Each drTaxItems In mdt_TaxAndTaxableRevenueItems.Rows

                    If drInvoicesAndProfiles.Cells("ItemNum").Value.ToString = drTaxItems.Item("TaxableItemNum").ToString And CInt(drTaxItems.Item("Checked")) = 1 Then

                        If Not HasTaxAlreadyBeenApplied(drInvoicesAndProfiles, drTaxItems) Then

                            'Check for accounting package id 
                            Dim dblTaxedAmount As Double = 0
                            ' An amount is computed only when AccountingPackageID matches the
                            ' taxable item's TaxableAccountingPackageID. Otherwise dblTaxedAmount
                            ' stays 0 and InsertTaxLineItem is still called with 0.
                            If mint_AccountingPackageID = CInt(drTaxItems.Item("TaxableAccountingPackageID")) Then
                                ' Percent is Amount times TaxPercent over 100, rounded to cents
                                ' with halves away from zero; for example, Amount 19.99 at 7.5
                                ' gives 1.49925, which rounds to 1.50. Flat is TaxFlatAmount
                                ' rounded to cents, independent of the line's Amount.
                                If CInt(drTaxItems.Item("TaxType")) = 0 Then
                                    'Based off of percentage
                                    dblTaxedAmount = Math.Round(CDbl(drInvoicesAndProfiles.Cells("Amount").Value) * CDbl(drTaxItems.Item("TaxPercent")) / 100, 2, MidpointRounding.AwayFromZero)
                                Else
                                    'Use flat tax 
                                    dblTaxedAmount = Math.Round(CDbl(drTaxItems.Item("TaxFlatAmount")), 2, MidpointRounding.AwayFromZero)
                                End If
                            End If

                            ' Grid cells are converted with CInt, so InvoiceNum, EventSignUpID and
                            ' LineItemID must hold integer values for every row that reaches this
                            ' call.
                            InsertTaxLineItem(dblTaxedAmount, CInt(drInvoicesAndProfiles.Cells("InvoiceNum").Value), _
                                               CInt(drInvoicesAndProfiles.Cells("EventSignUpID").Value), CInt(drInvoicesAndProfiles.Cells("LineItemID").Value), CInt(drTaxItems.Item("TaxItemNum")), drTaxItems.Item("TaxItemName").ToString)

                        End If
                    End If
                Next

            Next

        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

    Private Function HasTaxAlreadyBeenApplied(ByVal dr As Xceed.Grid.DataRow, ByVal dr2 As System.Data.DataRow) As Boolean
        Dim drInvoiceLineItems As System.Data.DataRow
        Dim hasBeenApplied As Boolean = False

        Try

            ' The loop keeps scanning after a match, and the flag only ever goes from False to
            ' True.
            For Each drInvoiceLineItems In DsInvoiceLineItem2.Tables(0).Rows

                If CInt(dr.Cells("LineItemID").Value) = CInt(drInvoiceLineItems.Item("TaxAppliedToLineItemID")) And CInt(drInvoiceLineItems.Item("ItemNum")) = CInt(dr2.Item("TaxItemNum")) Then
                    hasBeenApplied = True
                End If
            Next

            Return hasBeenApplied

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Refreshes DsInvoiceLineItem1 with the taxable lines of the row's invoice, reusing
    ''' daInvoiceLineItem with a parameterised command.
    ''' </summary>
    Private Sub GetInvoiceLineItems(ByVal row As Xceed.Grid.DataRow)

        Dim lstrSQL As String

        Try

            'Clear the dataset if any data
            DsInvoiceLineItem1.Clear()

            lstrSQL = " Select RevenueItems.ItemName, " _
                & " ISNULL(Users.Username, '') as Username, " _
                & " InvoiceLineItem.LineItemID, " _
                & " InvoiceLineItem.InvoiceNum, " _
                & " InvoiceLineItem.Item, " _
                & " InvoiceLineItem.ItemNum, " _
                & " InvoiceLineItem.UnitPrice, " _
                & " InvoiceLineItem.Quantity, " _
                & " InvoiceLineItem.BasePrice , " _
                & " InvoiceLineItem.FlatFee , " _
                & " InvoiceLineItem.Descr, " _
                & " InvoiceLineItem.Amount, " _
                & " InvoiceLineItem.Taxable, " _
                & " InvoiceLineItem.Options, " _
                & " InvoiceLineItem.DateCreated, " _
                & " InvoiceLineItem.DateChanged, " _
                & " InvoiceLineItem.ChangedBy, " _
                & " InvoiceLineItem.SoldBy, " _
                & " InvoiceLineItem.ApplyDate, " _
                & " InvoiceLineItem.ServicePeriod_StartPeriod, " _
                & " InvoiceLineItem.ServicePeriod_EndPeriod, " _
                & " InvoiceLineItem.CommissionPercent, " _
                & " InvoiceLineItem.CommissionAmount, " _
                & " InvoiceLineItem.EventSignUpID, " _
                & " InvoiceLineItem.BillingID, " _
                & " InvoiceLineItem.PledgeID, " _
                & " InvoiceLineItem.ProjectID, " _
                & " InvoiceLineItem.eCommerceItemID, " _
                & " InvoiceLineItem.Posted, " _
                & " InvoiceLineItem.DatePosted, " _
                & " InvoiceLineItem.Batch_Creation, " _
                & " InvoiceLineItem.Batch_Posting, " _
                & " InvoiceLineItem.PostedBy, " _
                & " InvoiceLineItem.SalesID, " _
                & " InvoiceLineItem.TaxAppliedToLineItemID " _
                & " From InvoiceLineItem " _
                & " Left Outer Join revenueItems ON " _
                & " InvoiceLineItem.ItemNum = RevenueItems.ItemNum" _
                & " Left outer Join Users ON InvoiceLineitem.SoldBy = Users.Usernum" _
                & " Where InvoiceNum = @InvoiceNum And InvoiceLineItem.Taxable = 1"

            daInvoiceLineItem.SelectCommand.CommandText = lstrSQL
            With daInvoiceLineItem.SelectCommand.Parameters
                ' The adapter's command is reused for every invoice and by GetAllInvoiceLineItems,
                ' so @InvoiceNum is added only the first time. Adding it again would duplicate the
                ' parameter name, so later calls only set its value.
                If Not .Contains("@InvoiceNum") Then
                    .Add("@InvoiceNum", SqlDbType.Int)
                End If
                .Item("@InvoiceNum").Value = row.Cells("InvoiceNum").Value
            End With
            daInvoiceLineItem.Fill(DsInvoiceLineItem1)

        Catch ex As Exception
            Throw ex
        End Try

    End Sub


    ''' <summary>
    ''' Runs the same query without the Taxable filter into DsInvoiceLineItem2, so every line on the
    ''' invoice, taxable or not, is there for HasTaxAlreadyBeenApplied to find.
    ''' </summary>
    Private Sub GetAllInvoiceLineItems(ByVal row As Xceed.Grid.DataRow)

        Dim lstrSQL As String

        Try

            'Clear the dataset if any data
            DsInvoiceLineItem2.Clear()

            lstrSQL = " Select RevenueItems.ItemName, " _
                & " ISNULL(Users.Username, '') as Username, " _
                & " InvoiceLineItem.LineItemID, " _
                & " InvoiceLineItem.InvoiceNum, " _
                & " InvoiceLineItem.Item, " _
                & " InvoiceLineItem.ItemNum, " _
                & " InvoiceLineItem.UnitPrice, " _
                & " InvoiceLineItem.Quantity, " _
                & " InvoiceLineItem.BasePrice , " _
                & " InvoiceLineItem.FlatFee , " _
                & " InvoiceLineItem.Descr, " _
                & " InvoiceLineItem.Amount, " _
                & " InvoiceLineItem.Taxable, " _
                & " InvoiceLineItem.Options, " _
                & " InvoiceLineItem.DateCreated, " _
                & " InvoiceLineItem.DateChanged, " _
                & " InvoiceLineItem.ChangedBy, " _
                & " InvoiceLineItem.SoldBy, " _
                & " InvoiceLineItem.ApplyDate, " _
                & " InvoiceLineItem.ServicePeriod_StartPeriod, " _
                & " InvoiceLineItem.ServicePeriod_EndPeriod, " _
                & " InvoiceLineItem.CommissionPercent, " _
                & " InvoiceLineItem.CommissionAmount, " _
                & " InvoiceLineItem.EventSignUpID, " _
                & " InvoiceLineItem.BillingID, " _
                & " InvoiceLineItem.PledgeID, " _
                & " InvoiceLineItem.ProjectID, " _
                & " InvoiceLineItem.eCommerceItemID, " _
                & " InvoiceLineItem.Posted, " _
                & " InvoiceLineItem.DatePosted, " _
                & " InvoiceLineItem.Batch_Creation, " _
                & " InvoiceLineItem.Batch_Posting, " _
                & " InvoiceLineItem.PostedBy, " _
                & " InvoiceLineItem.SalesID, " _
                & " InvoiceLineItem.TaxAppliedToLineItemID " _
                & " From InvoiceLineItem " _
                & " Left Outer Join revenueItems ON " _
                & " InvoiceLineItem.ItemNum = RevenueItems.ItemNum" _
                & " Left outer Join Users ON InvoiceLineitem.SoldBy = Users.Usernum" _
                & " Where InvoiceNum = @InvoiceNum"

            daInvoiceLineItem.SelectCommand.CommandText = lstrSQL
            With daInvoiceLineItem.SelectCommand.Parameters
                If Not .Contains("@InvoiceNum") Then
                    .Add("@InvoiceNum", SqlDbType.Int)
                End If
                .Item("@InvoiceNum").Value = row.Cells("InvoiceNum").Value
            End With
            daInvoiceLineItem.Fill(DsInvoiceLineItem2)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub


#Region " Smart Client Methods & Properties"

    ''' <summary>
    ''' GetSetUp reads this during Load, so it must be set before the form loads. Only
    ''' DataGridInvoices triggers the tax pair query there.
    ''' </summary>
    Public Property InvoicesAddTaxMode() As EnumInvoiceAddTaxMode
        Get
            Return mobj_InvoiceAddTaxMode
        End Get
        Set(ByVal Value As EnumInvoiceAddTaxMode)
            mobj_InvoiceAddTaxMode = Value
        End Set
    End Property

    ''' <summary>
    ''' AddTax compares this with each taxable item's TaxableAccountingPackageID. Pairs from another
    ''' accounting package get a zero tax amount.
    ''' </summary>
    Public Property AccountingPackageID() As Integer
        Get
            Return mint_AccountingPackageID
        End Get
        Set(ByVal Value As Integer)
            mint_AccountingPackageID = Value
        End Set
    End Property

#End Region

End Class
