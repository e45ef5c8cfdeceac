' Handles the campaign and campaign-item maintenance actions of the ad campaign form: saving,
' clearing and deleting a campaign, following the selected campaign, and loading, showing and
' saving its line items. Data moves from the bound grids and typed dataset rows into the edit
' controls, and from those controls into IG_AdCampaign and IG_AdCampaignItem objects that do the
' inserts, updates and deletes. The ID text boxes hold the state the handlers share: "0" in
' txtAdCampaignID or txtAdCampaignItemID marks a new record. Campaign items are saved under
' whatever ID txtAdCampaignID holds at that moment. Nearly every handler reports failures the same
' way, by recording an IG_Error and then showing the message.
Imports System.Net.Mail
Imports System.Data.SqlClient
Imports System.Windows.Threading
Imports BelreNo

Partial Public Class frmAdCampaign
    Inherits WC_WindowsForm

#Region " Member Variables "
#End Region

#Region " Campaign Maintenance Region "
    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click
        ' The wait cursor is reset after the Try block, so it goes back to normal whether the save
        ' succeeds, is cancelled or fails.
        Me.Cursor = Cursors.WaitCursor

        Try
            'Confirm the record Save
            Dim dr As DialogResult = MessageBox.Show("Are you sure you want to save this record?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If dr = Windows.Forms.DialogResult.Yes Then

                'Create a new AdCampaign object in preparation insert/update
                Dim AdCampaign As New IG_AdCampaign()

                'Set the properties for the AdCampaign
                AdCampaign.AdCampaignTypeID = CType(CType(ddAdCampaignType.SelectedItem, System.Data.DataRowView)("AdCampaignTypeID"), Integer)
                ' CInt and the CType-to-Double conversions below throw on blank or non-numeric
                ' text, so bad input ends the save before anything is written.
                AdCampaign.AgreementID = CInt(txtAgreementID.Text)
                AdCampaign.AdAgreementYearID = CType(CType(ddAgreementYear.SelectedItem, System.Data.DataRowView)("AdAgreementYearID"), Integer)
                AdCampaign.AssignedTo = CType(CType(ddAssignedTo.SelectedItem, System.Data.DataRowView)("UserNum"), Integer)
                ' The checkbox is stored as 1 or 0, not as a Boolean.
                If chkClosed.Checked = True Then
                    AdCampaign.Closed = 1
                Else
                    AdCampaign.Closed = 0
                End If
                AdCampaign.Descr = txtDescr.Text.Trim
                ' Dates are passed as short date strings, so their format follows the current
                ' culture settings.
                AdCampaign.EndDate = dteEndDate.Value.ToShortDateString
                AdCampaign.InitialInvestmentRecoup = CType(txtInitialInvestmentRecoup.Text.Trim(), Double)
                AdCampaign.Notes = txtNotes.Text.Trim
                AdCampaign.PhaseID = CType(CType(ddPhase.SelectedItem, System.Data.DataRowView)("PhaseID"), Integer)
                AdCampaign.ProfileID = CInt(txtProfileID.Text.Trim)
                AdCampaign.Quota = CType(txtQuota.Text.Trim(), Double)
                ' The sales opportunity is optional; when nothing is selected, SalesID is not
                ' assigned here.
                If ddSalesOpportunity.SelectedItem IsNot Nothing Then
                    AdCampaign.SalesID = CType(CType(ddSalesOpportunity.SelectedItem, System.Data.DataRowView)("SalesID"), Integer)
                End If
                AdCampaign.Split_Client = CType(txtSplit_Client.Text.Trim(), Double)
                AdCampaign.Split_Seller = CType(txtSplit_Seller.Text.Trim(), Double)
                AdCampaign.StartDate = dteStartDate.Value.ToShortDateString
                AdCampaign.Status = ddStatus.Text.Trim()
                AdCampaign.Target = CType(txtTarget.Text.Trim(), Double)
                AdCampaign.WorkingWithProfileID = CType(CType(ddWorkingWith.SelectedItem, System.Data.DataRowView)("ProfileID"), Integer)

                'Save the object
                If txtAdCampaignID.Text.Trim = "0" Then
                    AdCampaign.InsertAdCampaign(True)
                Else
                    AdCampaign.AdCampaignID = CInt(txtAdCampaignID.Text.Trim)
                    AdCampaign.UpdateAdCampaign()
                End If
                MessageBox.Show("Record Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

                ' Reloads the campaign list, passing the object's AdCampaignID; on the update path
                ' this is the ID parsed from txtAdCampaignID.
                GetAdCampaigns(AdCampaign.AdCampaignID)

            End If

        Catch ex As Exception
            ' Builds an error record from the current user, the database catalog, the stack trace,
            ' the message, the inner exception when there is one, and the form name. RecordError
            ' is called before the message box, so the error is logged even if the user just
            ' dismisses the box.
            Dim eData As New IG_Error
            eData.ErrorDate = Date.Now.ToString
            eData.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            eData.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            eData.StackTrace = ex.StackTrace
            eData.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                eData.InnerException = ex.InnerException.ToString
            End If
            eData.FormName = Me.Name
            eData.RecordError()

            'Let the user know about the exception.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Prepares the form for a new campaign under the agreement selected in dgAgreements, and does
    ''' nothing when no agreement row is selected.
    ''' </summary>
    Private Sub ClearAdCampaignRecord()
        'Only execute if the Agreements Grid has a row selected.
        If dgAgreements.SelectedRows.Count > 0 Then

            'Clear the Summary Web Page
            wbCampaignSummary.DocumentText = ""
            wbOrderForm.DocumentText = ""
            ' DoEvents lets the two browser controls process their blank documents before the
            ' fields are refilled, so no older summary stays on screen.
            Application.DoEvents()

            ' Reads the agreement row from AdCampaignAgreementBindingSource.Current, relying on
            ' the binding source following the grid's selected row.
            Dim dr As Belbenix.dsAdCampaignAgreement.AdCampaignAgreementRow = CType(CType(Me.AdCampaignAgreementBindingSource.Current, DataRowView).Row, dsAdCampaignAgreement.AdCampaignAgreementRow)

            ' Financial fields, the profile, the sales opportunity and the working-with contact
            ' are taken from the agreement. Type, phase, status, assignee, agreement year and the
            ' two dates keep whatever they showed before.
            chkClosed.Checked = False
            txtDescr.Text = ""
            txtInitialInvestmentRecoup.Text = dr.InitialInvestmentRecoup.ToString
            txtNotes.Text = ""
            txtProfileID.Text = dr.ProfileID.ToString()
            txtQuota.Text = dr.Quota.ToString()
            ddSalesOpportunity.SelectedValue = dr.SalesID
            txtSplit_Client.Text = dr.Split_Client.ToString
            txtSplit_Seller.Text = dr.Split_Seller.ToString
            txtTarget.Text = dr.Target.ToString
            ' Setting the ID to "0" makes the next cmdSave click insert a new campaign instead of
            ' updating one.
            txtAdCampaignID.Text = "0"
            ddWorkingWith.SelectedValue = dr.WorkingWithProfileID
            lblProfileName.Text = dr.ReportName
            txtAgreementID.Text = dr.AgreementID.ToString

            Call PopulateAdCampaignDescription()

        End If
    End Sub
    ''' <summary>
    ''' Only clears the form; nothing is written until the user saves.
    ''' </summary>
    Private Sub cmdNew_Click(sender As System.Object, e As System.EventArgs) Handles cmdNew.Click
        ClearAdCampaignRecord()
    End Sub
    ''' <summary>
    ''' Runs the same wait-cursor, confirmation and error-logging pattern as cmdSave_Click.
    ''' </summary>
    Private Sub cmdDelete_Click(sender As System.Object, e As System.EventArgs) Handles cmdDelete.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            'Confirm the Delete
            Dim dr As DialogResult = MessageBox.Show("Are you sure you want to delete the current record?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If dr = Windows.Forms.DialogResult.Yes Then

                'Create a new AdCampaign object in preparation for delete
                Dim AdCampaign As New IG_AdCampaign()

                'Set the AdCampaignID for the AdCampaign
                AdCampaign.AdCampaignID = CInt(txtAdCampaignID.Text.Trim)

                'Delete the object
                AdCampaign.DeleteAdCampaign()
                MessageBox.Show("Record deleted.")

                ' Reloads the campaign list with 0, not the ID of the deleted record.
                GetAdCampaigns(0)

            End If

        Catch ex As Exception
            Dim eData As New IG_Error
            eData.ErrorDate = Date.Now.ToString
            eData.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            eData.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            eData.StackTrace = ex.StackTrace
            eData.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                eData.InnerException = ex.InnerException.ToString
            End If
            eData.FormName = Me.Name
            eData.RecordError()

            'Let the user know about the exception.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Does nothing while mbol_InitialLoadComplete is False, so a change of current row only loads
    ''' a record once that flag is set.
    ''' </summary>
    Private Sub AdCampaignBindingSource_CurrentChanged(sender As Object, e As EventArgs) Handles AdCampaignBindingSource.CurrentChanged
        If Me.mbol_InitialLoadComplete = True Then
            Me.Cursor = Cursors.WaitCursor

            Try

                'Populate the AdCampaignItem Record based on the currently selected AdCampaign record
                If Me.AdCampaignBindingSource.Current IsNot Nothing Then
                    Dim AdCampaignID As Integer = 0
                    Dim dr As dsAdCampaign.AdCampaignRow = CType(CType(Me.AdCampaignBindingSource.Current, DataRowView).Row, dsAdCampaign.AdCampaignRow)
                    AdCampaignID = dr.AdCampaignID
                    GetCurrentAdCampaignRecord(AdCampaignID)
                End If

            Catch ex As Exception
                Dim eData As New IG_Error
                eData.ErrorDate = Date.Now.ToString
                eData.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                eData.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                eData.StackTrace = ex.StackTrace
                eData.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then
                    eData.InnerException = ex.InnerException.ToString
                End If
                eData.FormName = Me.Name
                eData.RecordError()

                'Let the user know about the exception.
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Me.Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Process.Start hands the link text to the shell, which opens it with the default handler for
    ''' that kind of address. Blank or unusable text throws and is logged like any other error.
    ''' </summary>
    Private Sub lnkWebsite_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkWebsite.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim linkAddress As String = lnkWebsite.Text
            System.Diagnostics.Process.Start(linkAddress)
        Catch ex As Exception
            Dim eData As New IG_Error
            eData.ErrorDate = Date.Now.ToString
            eData.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            eData.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            eData.StackTrace = ex.StackTrace
            eData.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                eData.InnerException = ex.InnerException.ToString
            End If
            eData.FormName = Me.Name
            eData.RecordError()

            'Let the user know about the exception.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Opens a new mail message to the working-with contact of the current campaign through the
    ''' shell's mailto handler.
    ''' </summary>
    Private Sub lnkWorkingWith_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkWorkingWith.LinkClicked
        Me.Cursor = Cursors.WaitCursor

        Try
            ' With no current campaign the cast yields Nothing and reading Row throws. A DBNull
            ' email column can also throw from the typed row accessor; both end in the Catch
            ' block.
            Dim dr As dsAdCampaign.AdCampaignRow = CType(CType(Me.AdCampaignBindingSource.Current, DataRowView).Row, dsAdCampaign.AdCampaignRow)

            Dim linkAddress As String = "mailto:" & dr.Email_WorkingWith
            System.Diagnostics.Process.Start(linkAddress)

        Catch ex As Exception
            Dim eData As New IG_Error
            eData.ErrorDate = Date.Now.ToString
            eData.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            eData.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            eData.StackTrace = ex.StackTrace
            eData.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                eData.InnerException = ex.InnerException.ToString
            End If
            eData.FormName = Me.Name
            eData.RecordError()

            'Let the user know about the exception.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub cmdNone_Click(sender As System.Object, e As System.EventArgs) Handles cmdNone.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            txtProfileID.Text = "0"
            lblProfileName.Text = ""

        Catch ex As Exception
            Dim eData As New IG_Error
            eData.ErrorDate = Date.Now.ToString
            eData.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            eData.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            eData.StackTrace = ex.StackTrace
            eData.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                eData.InnerException = ex.InnerException.ToString
            End If
            eData.FormName = Me.Name
            eData.RecordError()

            'Let the user know about the exception.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region " Campaign Item Maintenance "
    ''' <summary>
    ''' Resets the item edit fields to the state of a new item: ID "0" so the next save inserts, and
    ''' quantities, rates and taxes at zero.
    ''' </summary>
    Private Sub ClearAdCampaignItemRecord()
        txtAdCampaignItemID.Text = "0"
        txtAdCampaignItemDescr.Text = ""
        ' Value 0 selects the "None" entry that GetRevenueItems puts first in this combo.
        ddAdCampaignItemItemNum.SelectedValue = 0
        txtAdCampaignItemQuantity.Text = "0"
        txtAdCampaignItemRate.Text = "0"
        txtAdCampaignItemTaxPercent.Text = "0"
        txtAdCampaignItemTaxFlatfee.Text = "0"
        txtSold.Text = "0"
        txtAvailable.Text = "0"
        ' A new item starts with a default service period of 12.
        txtDefaultServicePeriodMonths.Text = "12"
    End Sub
    Private Sub cmdNewCampaignItem_Click(sender As System.Object, e As System.EventArgs) Handles cmdNewCampaignItem.Click
        ClearAdCampaignItemRecord()
    End Sub
    Private Sub cmdSaveCampaignItem_Click(sender As System.Object, e As System.EventArgs) Handles cmdSaveCampaignItem.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            'Confirm the record Save
            Dim dr As DialogResult = MessageBox.Show("Are you sure you want to save this record?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If dr = Windows.Forms.DialogResult.Yes Then

                'Create a new AdCampaignItem object in preparation insert/update
                Dim AdCampaignItem As New IG_AdCampaignItem()

                'Set the properties for the AdCampaignItem
                AdCampaignItem.AdCampaignID = CType(txtAdCampaignID.Text.Trim, Integer)
                AdCampaignItem.DefaultServicePeriodMonths = CType(txtDefaultServicePeriodMonths.Text.Trim, Integer)
                AdCampaignItem.Descr = txtAdCampaignItemDescr.Text.Trim
                ' Choosing "None" in the revenue item combo gives ItemNum 0.
                AdCampaignItem.ItemNum = CType(CType(ddAdCampaignItemItemNum.SelectedItem, System.Data.DataRowView)("ItemNum"), Integer)
                AdCampaignItem.Quantity = CType(txtAdCampaignItemQuantity.Text.Trim, Double)
                AdCampaignItem.Rate = CType(txtAdCampaignItemRate.Text.Trim, Double)
                AdCampaignItem.TaxFlatFee = CType(txtAdCampaignItemTaxFlatfee.Text.Trim, Double)
                AdCampaignItem.TaxPercent = CType(txtAdCampaignItemTaxPercent.Text.Trim, Double)

                'Save the object
                If txtAdCampaignItemID.Text.Trim = "0" Then
                    AdCampaignItem.InsertAdCampaignItem()
                Else
                    AdCampaignItem.AdCampaignItemID = CInt(txtAdCampaignItemID.Text.Trim)
                    AdCampaignItem.UpdateAdCampaignItem()
                End If
                MessageBox.Show("Record Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

                ' Reloads the item grid for the campaign, which also refreshes the edit fields
                ' from the current grid row.
                GetAdCampaignItems(CInt(txtAdCampaignID.Text))
            End If

        Catch ex As Exception
            Dim eData As New IG_Error
            eData.ErrorDate = Date.Now.ToString
            eData.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            eData.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            eData.StackTrace = ex.StackTrace
            eData.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                eData.InnerException = ex.InnerException.ToString
            End If
            eData.FormName = Me.Name
            eData.RecordError()

            'Let the user know about the exception.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Refills the campaign-item table for one campaign. Errors are rethrown, so the caller must
    ''' handle them.
    ''' </summary>
    Public Sub GetAdCampaignItems(ByVal AdCampaignID As Integer)
        Try
            ' Clearing first stops Fill from adding this campaign's rows to the ones already
            ' loaded.
            Me.DsAdCampaignItem.AdCampaignItem.Clear()
            Dim myData As IG_Data = New IG_Data("")
            ' The correlated subquery adds up the ordered Quantity for each item in
            ' AdCampaignOrderDetails. ISNULL gives 0 when an item has no orders, because SUM over
            ' no rows is NULL. For example, order lines of 3 and 2 give ItemsSold 5.
            Dim SQLstring As String = "Select AdCampaignItem.*, " & _
                                      "ISNULL((Select sum(Quantity) From AdCampaignOrderDetails Where AdCampaignOrderDetails.AdCampaignItemID = AdCampaignItem.AdCampaignItemID), 0) as ItemsSold " & _
                                      "from AdCampaignItem Where AdCampaignID = " & AdCampaignID.ToString() & "Order By Descr ASC"
            Dim da As SqlDataAdapter = myData.GetDataAdapter(SQLstring, Nothing, Nothing, CommandType.Text, Nothing)
            da.Fill(DsAdCampaignItem.AdCampaignItem)
            ' Called after the fill so the edit fields show the row the grid now has current, or
            ' are cleared when there is none.
            GetCurrentAdCampaignItemRecord()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Copies the current campaign-item row into the edit fields, using the grid's selection count
    ''' to decide whether a row is available.
    ''' </summary>
    Public Sub GetCurrentAdCampaignItemRecord()
        Me.Cursor = Cursors.WaitCursor
        Try
            'Populate the AdCampaignItem Record based on the currently selected AdCampaignItem record
            If Me.dgAdCampaignItem.SelectedRows.Count > 0 Then
                ' The row comes from AdCampaignItemBindingSource.Current, relying on it following
                ' the grid's selected row.
                Dim dr As dsAdCampaignItem.AdCampaignItemRow = CType(CType(Me.AdCampaignItemBindingSource.Current, DataRowView).Row, dsAdCampaignItem.AdCampaignItemRow)

                txtAdCampaignItemID.Text = dr.AdCampaignItemID.ToString
                txtAdCampaignItemDescr.Text = dr.Descr.Trim
                ' This only finds a match once GetRevenueItems has bound the combo, where the
                ' value is an ItemNum.
                ddAdCampaignItemItemNum.SelectedValue = dr.ItemNum
                txtAdCampaignItemQuantity.Text = dr.Quantity.ToString
                txtAdCampaignItemRate.Text = dr.Rate.ToString
                txtAdCampaignItemTaxPercent.Text = dr.TaxPercent.ToString
                txtAdCampaignItemTaxFlatfee.Text = dr.TaxFlatFee.ToString
                txtDefaultServicePeriodMonths.Text = dr.DefaultServicePeriodMonths.ToString
                txtSold.Text = dr.ItemsSold.ToString
                ' Available is derived rather than stored: a quantity of 10 with ItemsSold 5 shows
                ' 5. If more was sold than the quantity, the result is negative.
                txtAvailable.Text = (dr.Quantity - dr.ItemsSold).ToString

            Else
                ' With no selected item row, the fields are set to the new-item state, so a save
                ' inserts.
                ClearAdCampaignItemRecord()
            End If

        Catch ex As Exception
            Dim eData As New IG_Error
            eData.ErrorDate = Date.Now.ToString
            eData.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            eData.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            eData.StackTrace = ex.StackTrace
            eData.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                eData.InnerException = ex.InnerException.ToString
            End If
            eData.FormName = Me.Name
            eData.RecordError()

            'Let the user know about the exception.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Fills the revenue item combo from active RevenueItems and puts a "None" entry with value 0
    ''' in front. Errors are rethrown to the caller.
    ''' </summary>
    Public Sub GetRevenueItems()
        Try
            Dim myData As IG_Data = New IG_Data("")
            Dim dt As New DataTable
            ' The column names match the selected fields, so Fill writes the query's rows into
            ' these columns by name.
            Dim ItemName As New DataColumn("ItemName", GetType(String))
            Dim ItemNum As New DataColumn("ItemNum", GetType(Integer))
            dt.Columns.Add(ItemName)
            dt.Columns.Add(ItemNum)

            'Populate with Default value
            Dim dr As DataRow = dt.NewRow()
            dr(0) = "None"
            dr(1) = 0
            dt.Rows.Add(dr)

            Dim SQLstring As String = "Select ItemName, ItemNum " & _
                                      "From RevenueItems " & _
                                      "Where Inactive = 0 " & _
                                      "Order By ItemName ASC"
            Dim da As SqlDataAdapter = myData.GetDataAdapter(SQLstring, Nothing, Nothing, CommandType.Text, Nothing)
            da.Fill(dt)
            ' The adapter has already filled the table, so disposing the data object here does not
            ' affect the bound list.
            myData.Dispose()

            ' ValueMember ItemNum is what ClearAdCampaignItemRecord and
            ' GetCurrentAdCampaignItemRecord set through SelectedValue, and what
            ' cmdSaveCampaignItem reads back through SelectedItem.
            ddAdCampaignItemItemNum.DataSource = dt
            ddAdCampaignItemItemNum.DisplayMember = "ItemName"
            ddAdCampaignItemItemNum.ValueMember = "ItemNum"

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

End Class
