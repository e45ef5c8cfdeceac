' Loads the billing records of one profile into the Billing table of DsBilling21 through
' daBilling2, using the select statement held in txtSQLText. It fills the revenue item, user and
' related-profile pick lists, lets the user move through the records with bsBilling, and saves
' modified rows one at a time through WC_BillingManager. It can also delete a record, cancelling
' its ARB subscription first. The Billing table and bsBilling.Position together identify the
' current record, which GetRelatedProfiles, GetARBInfo and cmdDelete_Click all read. After a save,
' and whenever the form closes, any open frmProfilesMain reloads its child records.
Imports System.Data.SqlClient
Imports System.Exception
Imports System.Math
Imports System.Web.UI.WebControls
Imports Microsoft.VisualBasic.FileIO
Imports Telerik.Windows.Controls.Interactivity.Core
Imports BelreNo
Imports WelviNo
Imports TeltaTia
Imports ElsaRo

Partial Public Class frmBillingMain
    Inherits WC_WindowsForm

    ''' <summary>
    ''' All setup happens in GetSetUp, so the form's pick lists and records exist only after Load
    ''' has run.
    ''' </summary>
    Private Sub frmBillingInsert_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GetSetUp()
    End Sub

    Private Sub frmBillingInsert_close(sender As Object, e As EventArgs) Handles Me.Closed
        'There are other controls on this form that raise the DirtyFlagChanged, but we can't compare them to see if they are dirty a different way, so just compare
        'data to the records in the billing table.
        Dim boolChangesMade As Boolean = False
        ' Every column of every row is compared between its Original and Current versions as text.
        ' A DBNull and an empty string both give "", so changing one into the other does not count
        ' as a change. Exit For leaves only the column loop, but the flag stays True once set.
        For Each dr As DataRow In DsBilling21.Tables("Billing").Rows
            For Each dc As DataColumn In DsBilling21.Tables("Billing").Columns
                If dr(dc.ColumnName, DataRowVersion.Original).ToString <> dr(dc.ColumnName, DataRowVersion.Current).ToString Then
                    boolChangesMade = True
                    Exit For
                End If
            Next
        Next
        If boolChangesMade = True Then
            ' The dialog result is compared by its enum name, so only Yes saves. No closes the
            ' form without saving.
            If MessageBox.Show("Do you want to save your changes?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question).ToString = "Yes" Then
                UpdateBillingTable()
            End If
        End If
        ' This refresh runs whether or not the user chose to save.
        For Each oForm In WC_WindowsFormApplication.ApplicationInstance.OpenForms
            If oForm.Name = "frmProfilesMain" Then
                CType(oForm, frmProfilesMain).GetProfileChildRecords(True, Nothing)
            End If
        Next
    End Sub
    Private Sub GetSetUp()
        ' boolInitialLoad is True only between here and the last line of GetSetUp.
        boolInitialLoad = True
        Dim oFormSetUp As New FormSetUp
        oFormSetUp.ApplyDefaults(Me)
        ' The pick lists are filled before GetBillings, so they already exist when the billing
        ' rows are loaded and bound.
        GetRevenueItems()
        GetUsers()
        GetAddressTypes()
        ' GetUsers puts the "None" row at index 0, so a record with no matching user falls back to
        ' None.
        If ddSoldBy.SelectedIndex < 0 Then
            ddSoldBy.SelectedIndex = 0
        End If
        ' txtSQLText must already hold the billing select statement before the form loads.
        GetBillings(txtSQLText.Text)
        GetRelatedProfiles(txtProfileID.Text)
        ' An ARB record is locked by disabling every control on the tabs. Only navigation and New
        ' are turned back on, plus Save, Delete and the Inactive box while the record is still
        ' active.
        If chkARB.Checked = True Then
            Call DisableAllControlsInTab(TabControl1)
            If chkInactive.Checked = False Then
                cmdSave.Enabled = True
                cmdDelete.Enabled = True
                chkInactive.Enabled = True
            End If
            cmdNew.Enabled = True
            ddNavigator.Enabled = True
        End If
        imgARBHelp.Enabled = True
        boolInitialLoad = False
    End Sub
    ''' <summary>
    ''' Only the direct children of each tab page are set. Controls inside a container become
    ''' unusable because their container is disabled.
    ''' </summary>
    Private Sub DisableAllControlsInTab(ByVal Tab As TabControl)
        Try
            Dim page As TabPage
            For Each page In Tab.TabPages 'pages
                Dim ctl As Control
                For Each ctl In page.Controls 'controls in page
                    ctl.Enabled = False
                Next
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' This reverses DisableAllControlsInTab, walking the same direct children of each tab page.
    ''' </summary>
    Private Sub EnableAllControlsInTab(ByVal Tab As TabControl)
        Try
            Dim page As TabPage
            For Each page In Tab.TabPages 'pages
                Dim ctl As Control
                For Each ctl In page.Controls 'controls in page
                    ctl.Enabled = True
                Next
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' The "None" row, with UserNum "0", is built before the fill but inserted after it, so it sits
    ''' at index 0 despite the Order By.
    ''' </summary>
    Private Sub GetUsers()
        Try
            ' A closed connection lets DataAdapter.Fill open and close it by itself.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If

            DsUserPickList1.Clear()
            Dim dr As DataRow = DsUserPickList1.Users.NewRow
            dr(0) = "None"
            dr(1) = "0"
            ' Only active users are listed, sorted by user name.
            daUserPickList.SelectCommand.CommandText = "Select Username, UserNum From Users Where Inactive = 0 Order By Username ASC"
            daUserPickList.Fill(DsUserPickList1)

            DsUserPickList1.Users.Rows.InsertAt(dr, 0)

        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Builds a two-column table whose first row is "None"/0, then appends every profile whose
    ''' ProfileRelations row points at ProfileID through RelProfileID. The table becomes the data
    ''' source of ddAttention.
    ''' </summary>
    Private Sub GetRelatedProfiles(ByVal ProfileID As Integer)
        Try
            If txtProfileID.Text <> "" Then
                Dim data As New IG_Data("")
                Dim oDT As New DataTable
                Dim ocolReportName As New DataColumn("ReportName", GetType(System.String))
                Dim ocolProfileID As New DataColumn("ProfileID", GetType(System.Int32))
                oDT.Columns.Add(ocolReportName)
                oDT.Columns.Add(ocolProfileID)
                Dim dr As DataRow = oDT.NewRow
                dr(0) = "None"
                dr(1) = 0
                oDT.Rows.Add(dr)

                Dim sSQL As String = "Select Profile.ReportName, Profile.ProfileID From ProfileRelations " & _
                                 "Inner Join Profile ON ProfileRelations.ProfileID = Profile.ProfileID " & _
                                 "Where ProfileRelations.RelProfileID = " & ProfileID.ToString() & " Order By Profile.ReportName ASC"
                data.GetDataAdapter(sSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(oDT)


                ddAttention.DataSource = oDT
                ddAttention.DisplayMember = "ReportName"
                ddAttention.ValueMember = "ProfileID"
                ' The current billing row's CommunicateWithProfileID chooses the attention entry,
                ' so a value of 0 selects the "None" row.
                ddAttention.SelectedValue = CType(Me.DsBilling21.Tables("Billing").Rows(Me.bsBilling.Position).Item("CommunicateWithProfileID"), Integer)
                data.Dispose()

            End If
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' After each move the navigator drop-down is set to bsBilling.Position, which keeps the two in
    ''' step as long as the navigator lists the records in binding-source order.
    ''' </summary>
    Private Sub cmdNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdNext.Click
        bsBilling.MoveNext()
        ddNavigator.SelectedIndex = bsBilling.Position
    End Sub

    Private Sub cmdPrevious_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdPrevious.Click
        bsBilling.MovePrevious()
        ddNavigator.SelectedIndex = bsBilling.Position
    End Sub

    Private Sub cmdFirst_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdFirst.Click
        bsBilling.MoveFirst()
        ddNavigator.SelectedIndex = bsBilling.Position
    End Sub

    Private Sub cmdLast_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdLast.Click
        ' MoveLast and the navigator sync run only when the Billing table has rows.
        If DsBilling21.Tables("Billing").Rows.Count > 0 Then
            bsBilling.MoveLast()
            ddNavigator.SelectedIndex = bsBilling.Position
        End If
    End Sub
    ''' <summary>
    ''' Either branch disables chkARB, so after its first change the box cannot be toggled again on
    ''' this form. Errors are shown in a message box rather than passed up.
    ''' </summary>
    Private Sub chkARB_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkARB.CheckedChanged
        Try
            If chkARB.Checked = True Then
                TabPage5.Enabled = True
                chkARB.Enabled = False
                GetARBInfo()
            Else
                TabPage5.Enabled = False
                chkARB.Enabled = False
            End If
            Exit Sub
        Catch ex As Exception
            MessageBox.Show(ex.Message & ex.GetBaseException.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Reads the ARB row for the current record's ARBID. If several rows match, the last one read
    ''' wins. If none matches, PaymentTypeID stays 0 and [Type] stays "".
    ''' </summary>
    Private Sub GetARBInfo()
        'Get the Subscription Key
        Dim PaymentTypeID As Integer = 0
        Dim [Type] As String = ""

        Dim data As New IG_Data("")
        Dim sSQL As String = "SELECT * FROM ARB WHERE ARBID = " + Me.DsBilling21.Tables("Billing").Rows(Me.bsBilling.Position).Item("ARBID").ToString
        data.OpenDataReader(sSQL)
        While data.DataReader.Read = True
            txtSubscriptionKey.Text = data.DataReader("SubscriptionKey").ToString.Trim
            ' Only the stored last four digits are shown, behind twelve asterisks.
            txtAccountNumber.Text = "************" + data.DataReader("Last4Digits").ToString.Trim
            PaymentTypeID = CType(data.DataReader("PaymentTypeID"), Integer)
            [Type] = data.DataReader("CCType").ToString.Trim
        End While
        data.CloseDataReader()

        Dim sSQLPayment As String = "SELECT PaymentType FROM PaymentTypes WHERE PaymentTypeID = " + PaymentTypeID.ToString
        Dim sPayment As String = data.ExecuteScalarCommand(sSQLPayment, IG_Data.ExpectedType.StringType, Nothing, Nothing).ToString
        txtPaymentType.Text = sPayment

        ' An empty card type is taken to mean a bank account. Any other value selects the credit
        ' card option.
        If [Type] = "" Then
            rdoBank.Checked = True
        Else
            rdoCC.Checked = True
        End If

    End Sub
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' On Yes, the rows are saved first and only then is frmProfilesMain refreshed, so the
            ' profile form reloads data that is already saved.
            If MessageBox.Show("Are you sure you want to save the data?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation).ToString = "Yes" Then
                UpdateBillingTable()
                For Each oform In WC_WindowsFormApplication.ApplicationInstance.OpenForms
                    If oform.Name = "frmProfilesMain" Then
                        CType(oform, frmProfilesMain).GetProfileChildRecords(True, Nothing)
                    End If
                Next
            End If
        Catch ex As Exception
            ' A failed save is recorded with its time, user, database, stack trace, inner
            ' exception and form name before the message is shown. Because the exception is caught
            ' here, the cursor reset below still runs.
            Dim belbenixEx As New IG_Error
            belbenixEx.ErrorDate = Date.Now.ToString
            belbenixEx.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            belbenixEx.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            belbenixEx.StackTrace = ex.StackTrace
            belbenixEx.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                belbenixEx.InnerException = ex.InnerException.ToString
            End If
            belbenixEx.FormName = Me.Name
            belbenixEx.RecordError()
            MessageBox.Show(ex.Message.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub cmdLookup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdLookup.Click
        Me.Cursor = Cursors.WaitCursor
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub cmdNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdNew.Click
        Me.Cursor = Cursors.WaitCursor
        ' The insert form receives the same profile ID and MDI parent and opens maximized.
        Dim newBilling As New frmBillingInsert
        newBilling.txtProfileID.Text = txtProfileID.Text
        newBilling.MdiParent = Me.MdiParent
        newBilling.WindowState = FormWindowState.Maximized
        newBilling.ShowInSelvaTix()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDelete.Click
        If MessageBox.Show("Are you sure you want to delete the current Billing record?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation).ToString = "Yes" Then
            ' Whether the record has an ARB is read from the current row before anything is
            ' deleted.
            Dim hasArb As Boolean = CType(DsBilling21.Tables("Billing").Rows(bsBilling.Position)("ARBID"), Integer) > 0

            Dim data = New WC_Data("")
            ' The database delete runs inside a transaction, so it can still be rolled back after
            ' the ARB cancellation is attempted. The cancellation call itself is not part of that
            ' transaction.
            data.BeginTransaction(IsolationLevel.ReadUncommitted)
            Try
                Dim oBillingManger As New WC_BillingManager
                Dim success As Boolean = True
                oBillingManger.Delete(New WelviNo.WC_Billing With {.BillingID = CType(txtBillingID.Text, Integer)}, data.Connection, data.Transaction)

                If hasArb Then
                    Dim res As WC_ArbCommandResult = WC_WindowsFormApplication.GetWPFCommandObject.CancelARBSubscription(CType(DsBilling21.Tables("Billing").Rows(bsBilling.Position)("ARBID"), Integer))
                    ' The user is asked to confirm only when a gateway is involved (GatewayTypeId
                    ' > 0) and the cancellation failed. With GatewayTypeId 0 the delete commits
                    ' without this check.
                    If res.GatewayTypeId > 0 AndAlso Not res.Success Then
                        Dim message As String = String.Format("Could not deactivate the ARB subscription: ({1}) through the credit card gateway.{0}{0}{2}", vbNewLine, res.SubscriptionKey, res.Message)
                        Dim message2 As String = String.Format("If you would like to deactivate this anyway, please type ""deactivate"" below.{0}Note: You also must deactivate this ARB on your gateway if you wish to stop billing the customer.", vbNewLine)
                        Dim confirmText As String = "deactivate"
                        ' The user must type "deactivate" to go ahead. For example, with ARBID 15,
                        ' GatewayTypeId 1 and Success False, any other answer rolls back the
                        ' delete, success becomes False, and no message is shown.
                        If Not CBool(WC_WindowsFormApplication.GetWPFCommandObject.Dialogs_ThoughtfulConfirmationDialog(message, message2, confirmText, Me)) Then
                            data.Transaction.Rollback()
                            success = False
                        End If
                    End If
                End If

                If success Then
                    data.Transaction.Commit()
                    If hasArb Then
                        MessageBox.Show("Billing record deleted and ARB subscription cancelled.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show("Billing record deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            Catch ex As Exception
                ' The exception is rethrown after Finally closes and disposes the connection, so
                ' GetBillings is skipped when an error occurs.
                Throw
            Finally
                data.Connection.Close()
                data.Dispose()
            End Try

            ' The list is reloaded after both a commit and a rollback.
            GetBillings(txtSQLText.Text)
        End If
    End Sub


    Friend Sub GetBillings(ByVal sSQLSelectCommand As String)
        Try
            ' The table is cleared first so the new select replaces the old rows instead of adding
            ' to them.
            DsBilling21.Tables("Billing").Clear()
            daBilling2.SelectCommand.CommandText = sSQLSelectCommand
            daBilling2.Fill(DsBilling21, "Billing")
        Catch ex As Exception
            ' An error whose message contains "NEXTRESULT" is swallowed only if the match starts
            ' after the first character. A message that begins with it is rethrown.
            If ex.Message.ToUpper.IndexOf("NEXTRESULT") > 0 Then
                '"Result consisted of more than one row" then result should be Nothing for the next youth for which doesn't exist yet.
            Else
                Throw ex
            End If
        End Try
    End Sub
    Friend Sub UpdateBillingTable()
        Dim billingManager As New BelreNo.WC_BillingManager
        Dim inactivate As Boolean = False
        Dim numOfRows As Integer = 0
        Try
            ' EndEdit pushes any pending edit from the bound controls into the row, so HasChanges
            ' and RowState reflect it.
            bsBilling.EndEdit()


            Dim data As New IG_Data("")
            If DsBilling21.HasChanges = True Then
                numOfRows = DsBilling21.Tables("Billing").GetChanges.Rows.Count
                For Each orow As DataRow In DsBilling21.Tables("Billing").Rows
                    ' Only Modified rows are sent to billingManager. Added or deleted rows are
                    ' counted in numOfRows but not saved here.
                    If orow.RowState = DataRowState.Modified Then
                        ' A negative amount stops the whole save with a message. Rows already sent
                        ' earlier in the loop stay saved, and no audit or "Saved" message follows.
                        ' For example, AmountPerCycle -5 on the second modified row leaves the
                        ' first row updated.
                        If CType(orow("AmountPerCycle"), Decimal) < 0 Or CType(orow("YearlyAmount"), Decimal) < 0 Then

                            MessageBox.Show("The Amount Per Cycle and Yearly Amount must be zero or greater.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                            Exit Sub
                        End If

                        orow.BeginEdit()

                        orow("DateChanged") = Date.Now.ToString
                        orow("ChangedBy") = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username

                        ' A null CommunicateWithProfileID is stored as 0 so the Integer conversion
                        ' further down succeeds.
                        If orow("CommunicateWithProfileID").GetType Is GetType(System.DBNull) Then
                            orow("CommunicateWithProfileID") = 0
                        Else
                            If CType(orow("CommunicateWithProfileID"), Integer) > 0 Then
                            End If
                        End If

                        ' And evaluates both sides, so ARBID is converted even for active rows.
                        ' Cancellation is attempted only for inactive rows that have an ARBID
                        ' above 0.
                        If CType(orow("Inactive"), Boolean) = True And CType(orow("ARBID"), Integer) > 0 Then
                            Dim result As WC_ArbCommandResult = WC_WindowsFormApplication.GetWPFCommandObject.CancelARBSubscription(CType(orow("ARBID"), Integer))
                            If result.GatewayTypeId > 0 AndAlso Not result.Success Then
                                Dim message As String = String.Format("Could not deactivate the ARB subscription: ({1}) through the credit card gateway.{0}{0}{2}", vbNewLine, result.SubscriptionKey, result.Message)
                                Dim message2 As String = String.Format("If you would like to deactivate this anyway, please type ""deactivate"" below.{0}Note: You also must deactivate this ARB on your gateway if you wish to stop billing the customer.", vbNewLine)
                                Dim confirmText As String = "deactivate"
                                If Not CBool(WC_WindowsFormApplication.GetWPFCommandObject.Dialogs_ThoughtfulConfirmationDialog(message, message2, confirmText, Me)) Then
                                    ' Continue For skips EndEdit and the Update call, so this row
                                    ' is not saved while the rest of the loop continues.
                                    Continue For
                                End If
                            End If
                        End If

                        orow.EndEdit()

                        ' Each column is copied into a WC_Billing. ChangedBy and the two dates
                        ' take the current user and time, and PreTaxAmount takes the
                        ' AmountPerCycle value.
                        Dim objBilling As New WelviNo.WC_Billing
                        objBilling.AmountPerCycle = CType(orow("AmountPerCycle"), Double)
                        objBilling.AnchorDay = CType(orow("AnchorDay"), Integer)
                        objBilling.AnchorMonth = CType(orow("AnchorMonth"), Integer)
                        objBilling.ARBID = CType(orow("ARBID"), Integer)
                        objBilling.Attention = orow("Attention").ToString
                        objBilling.BasePrice = CType(orow("BasePrice"), Double)
                        objBilling.BillingCycle = orow("BillingCycle").ToString
                        objBilling.BillingExpireDate = CType(orow("BillingExpireDate"), Date)
                        objBilling.BillingExpires = CType(orow("BillingExpires"), Boolean)
                        objBilling.BillingID = CType(orow("BillingID"), Integer)
                        objBilling.BillManually = CType(orow("BillManually"), Boolean)
                        objBilling.BTAddress1 = orow("BTAddress1").ToString
                        objBilling.BTAddress2 = orow("BTAddress2").ToString
                        objBilling.BTCity = orow("BTCity").ToString
                        objBilling.BTName = orow("BTName").ToString
                        objBilling.BTState = orow("BTState").ToString
                        objBilling.BTZip = orow("BTZip").ToString
                        objBilling.BTZipExt = orow("BTZipExt").ToString
                        objBilling.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                        objBilling.CommunicateWithProfileID = CType(orow("CommunicateWithProfileID"), Integer)
                        objBilling.Contract = orow("Contract").ToString
                        objBilling.DateChanged = Date.Now
                        objBilling.DateCreated = Date.Now
                        objBilling.DateInactive = CType(orow("DateInactive"), Date)
                        objBilling.Descr = orow("Descr").ToString
                        objBilling.FairShare = CType(orow("FairShare"), Double)
                        objBilling.FlatFee = CType(orow("FlatFee"), Double)
                        objBilling.Inactive = CType(orow("Inactive"), Boolean)
                        objBilling.InvoiceSeparately = CType(orow("InvoiceSeparately"), Boolean)
                        objBilling.IsARB = CType(orow("IsARB"), Boolean)
                        objBilling.ItemNum = CType(orow("ItemNum"), Integer)
                        objBilling.Notes = orow("Notes").ToString
                        objBilling.Options = orow("Options").ToString
                        objBilling.PledgeID = CType(orow("PledgeID"), Integer)
                        objBilling.ProfileID = CType(orow("ProfileID"), Integer)
                        objBilling.Quantity = CType(orow("Quantity"), Double)
                        objBilling.RevenueItem = orow("RevenueItem").ToString
                        objBilling.ServicePeriod_EndPeriodDay = CType(orow("ServicePeriod_EndPeriodDay"), Integer)
                        objBilling.ServicePeriod_StartPeriodDay = CType(orow("ServicePeriod_StartPeriodDay"), Integer)
                        objBilling.SoldBy = CType(orow("SoldBy"), Integer)
                        objBilling.STAddress1 = orow("STAddress1").ToString
                        objBilling.STAddress2 = orow("STAddress2").ToString
                        objBilling.StartingYear = CType(orow("StartingYear"), Integer)
                        objBilling.STCity = orow("STCity").ToString
                        objBilling.STName = orow("STName").ToString
                        objBilling.STState = orow("STState").ToString
                        objBilling.STZip = orow("STZip").ToString
                        objBilling.STZipExt = orow("STZipExt").ToString
                        objBilling.Taxable = CType(orow("Taxable"), Boolean)
                        objBilling.UnitPrice = CType(orow("UnitPrice"), Double)
                        objBilling.YearlyAmount = CType(orow("YearlyAmount"), Double)
                        objBilling.PreTaxAmount = CType(orow("AmountPerCycle"), Double)
                        objBilling.TaxAmount = CType(orow("TaxAmount"), Double)

                        billingManager.Update(objBilling, Nothing, Nothing)
                    End If
                Next
                ' Changes are not accepted in this method, so GetChanges still returns the
                ' modified rows, including the DateChanged and ChangedBy stamps added above. Audit
                ' records are written only when billing auditing is on.
                Dim audit As New IG_Audit()
                If audit.AuditBilling() = True Then
                    audit.CreateAuditRecordsForUpdate(DsBilling21.Tables("Billing").GetChanges,
                                                         "BillingID", "Billing", WC_ApplicationManager.ApplicationInstance.WC_UserNum, "", False, Nothing, Nothing)
                End If

            End If
            If inactivate Then
                MessageBox.Show("The Billing Record is now Inactive in BelbeNix Connect. The corresponding ARB Subscription in your credit card gateway has been set to Inactive as well.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Billing Record(s) Saved", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception

            Throw ex
        End Try
    End Sub
    Private Sub GetRevenueItems()
        Try
            ' Only active items are queried, sorted by name. Inactive items still used by billing
            ' rows are added afterwards.
            DsRevenueItemPickList1.Clear()
            daRevenueItemPickList.SelectCommand.CommandText = "Select ItemNum, ItemName From RevenueItems Where Inactive = 0 Order By ItemName ASC"
            daRevenueItemPickList.Fill(DsRevenueItemPickList1)
            AddInactiveRevenueItemsToRevenueItemsDataset()
        Catch ex As Exception
            ' Same "NextResult" rule as GetBillings, but the match here is case-sensitive.
            If ex.Message.IndexOf("NextResult") > 0 Then
                '"Result consisted of more than one row" then result should be Nothing for the next youth for which doesn't exist yet.
            Else
                Throw
            End If
        End Try
    End Sub
    ''' <summary>
    ''' For each billing row, ItemNum is looked up through the pick-list table's primary key. A
    ''' missing item is added under the billing row's RevenueItem text. For example, two billing
    ''' rows with inactive ItemNum 42 add one entry, because the second Find sees the row the first
    ''' one added.
    ''' </summary>
    Friend Sub AddInactiveRevenueItemsToRevenueItemsDataset()
        Try
            'Add in inactive revenue items
            For Each dRow As DataRow In DsBilling21.Tables("Billing").Rows
                If DsRevenueItemPickList1.Tables(0).Rows.Find(dRow("ItemNum")) Is Nothing Then
                    Dim row As DataRow = DsRevenueItemPickList1.Tables(0).NewRow()
                    row("ItemNum") = dRow("ItemNum")
                    row("ItemName") = dRow("RevenueItem").ToString
                    DsRevenueItemPickList1.Tables(0).Rows.Add(row)
                End If
            Next
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub


End Class
