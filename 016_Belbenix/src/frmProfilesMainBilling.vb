''' <summary>
''' Shows the billing records of one profile in a grid, totals their yearly amounts, and lets the
''' user add, open or delete records through the grid's context menu. The caller sets ProfileID
''' before the form loads. On load, GetSetup attaches the menu, applies the user's access level to
''' the billing tab, then runs GetData. Later refreshes from the inactive checkbox and from deletes
''' call GetData again. Open and delete act on the selected grid rows, and delete first cancels any
''' linked ARB subscription before removing the record inside a transaction.
''' </summary>
Public Class frmProfilesMainBilling
    Inherits WC_WindowsForm
    ''' <summary>
    ''' Profile whose billing rows are loaded. It stays 0 unless ProfileID is set, and GetData puts
    ''' it straight into the SQL filter, so it must be set before Load runs.
    ''' </summary>
    Private mint_ProfileID As Integer = 0
    Property ProfileID() As Integer
        Get
            Return Me.mint_ProfileID
        End Get
        Set(ByVal value As Integer)
            Me.mint_ProfileID = value
        End Set
    End Property

    Private Sub frmProfilesMainBilling_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call GetSetup()
    End Sub
    ''' <summary>
    ''' The menu is attached to the grid before the security check may disable its items, and form
    ''' defaults are applied only after the data has been loaded.
    ''' </summary>
    Private Sub GetSetup()
        Try
            Me.dgBilling.ContextMenu = Me.mnuBilling
            Call SetBillingTabSecurity()
            Call GetData()
            Dim lobj_Form As New FormSetUp
            lobj_Form.ApplyDefaults(Me)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub GetData()
        Try
            Dim mobj_Data As New IG_Data("")
            Dim strSQL As String = ""

            ' Empties the dataset first, so a refresh replaces the rows instead of adding to them.
            Me.DsProfileBilling21.Clear()

            ' Unchecked, the query keeps only rows with Inactive = 0. Checked, inactive rows are
            ' included and sort after active ones because of the Inactive ASC ordering.
            If Me.chkShowInactiveBillings.Checked = True Then
                strSQL = "Select Billing.*, RevenueItems.ItemName From Billing Left Outer Join RevenueItems ON Billing.ItemNum = RevenueItems.ItemNum WHERE ProfileID = " & Me.mint_ProfileID.ToString & " Order By Billing.Inactive ASC, RevenueItem ASC"
            Else
                strSQL = "Select Billing.*, RevenueItems.ItemName From Billing Left Outer Join RevenueItems ON Billing.ItemNum = RevenueItems.ItemNum WHERE Billing.Inactive = 0 AND ProfileID = " & Me.mint_ProfileID.ToString & " Order By Billing.Inactive ASC, RevenueItem ASC"
            End If

            mobj_Data.GetDataAdapter(strSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(DsProfileBilling21, "Billing")
            ' Reset here so an empty result shows 0.00 instead of the total from an earlier load.
            Me.txtYearlyBillingAmount.Text = "0.00"

            If DsProfileBilling21.Tables(0).Rows.Count > 0 Then
                Dim lcurYearlyBillingsTotal As Decimal
                For Each lrowData As System.Data.DataRow In DsProfileBilling21.Tables(0).Rows
                    ' A row adds nothing when it is inactive, or when it expires and its expiry
                    ' date is before tomorrow, so a billing expiring today already counts as
                    ' expired. For example, active rows of 100 and 25 plus an inactive row of 50
                    ' give 125.00; if the 25 row expires today, the total is 100.00.
                    If CBool(lrowData("Inactive")) = True Or (CBool(lrowData("BillingExpires")) = True And CDate(lrowData("BillingExpireDate")) < System.DateTime.Today.AddDays(1)) Then
                        lcurYearlyBillingsTotal += 0
                    Else
                        lcurYearlyBillingsTotal += CDec(lrowData("YearlyAmount"))
                    End If
                Next
                Me.txtYearlyBillingAmount.Text = Format(lcurYearlyBillingsTotal, "0.00")
            End If
            mobj_Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Wired to Click, so each click reloads the grid with the new filter.
    ''' </summary>
    Private Sub chkShowInactiveBillings_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkShowInactiveBillings.Click
        Call GetData()
    End Sub
    Private Sub cmdExcelBilling_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExcelBilling.Click
        Dim lobj_ExcelExport As New IG_ExcelExport
        lobj_ExcelExport.CreateExcelFileFromXceedGrid(Me.dgBilling)
        lobj_ExcelExport = Nothing
    End Sub

    Private Sub SetBillingTabSecurity()
        Dim obj_IGUserSecurity As New IG_UserSecurity
        ' Access type 1 for the billing tab element locks editing by disabling menu items and
        ' making text boxes read-only. Types 0 and 2 leave the form unchanged.
        Select Case obj_IGUserSecurity.GetAccessTypeForSecurityElementandUserRoleID(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_UserRoleID, "    Billing Tab")
            Case 0
            Case 1
                Call DisableContextMenu(Me.mnuBilling)
                Call MakeTextBoxesReadOnly()
            Case 2
        End Select
    End Sub

    ''' <summary>
    ''' Walks the form's top-level controls and one level of their children. Text boxes nested
    ''' deeper than that are not reached.
    ''' </summary>
    Private Sub MakeTextBoxesReadOnly()
        Dim intcount As Integer = 0
        While intcount <= Me.Controls.Count - 1
            If TypeOf Me.Controls(intcount) Is System.Windows.Forms.TextBox Then
                CType(Me.Controls(intcount), System.Windows.Forms.TextBox).ReadOnly = True
            Else
                Dim child As System.Windows.Forms.Control
                For Each child In Me.Controls(intcount).Controls
                    If TypeOf child Is System.Windows.Forms.TextBox Then
                        CType(child, System.Windows.Forms.TextBox).ReadOnly = True
                    End If
                Next
            End If
            intcount = intcount + 1
        End While
    End Sub
    ''' <summary>
    ''' Uses the same two-level walk as MakeTextBoxesReadOnly, but disables combo boxes instead.
    ''' </summary>
    Private Sub DisableComboBoxes()
        Dim intcount As Integer = 0
        While intcount <= Me.Controls.Count - 1
            If TypeOf Me.Controls(intcount) Is ComboBox Then
                CType(Me.Controls(intcount), ComboBox).Enabled = False
            Else
                Dim child As System.Windows.Forms.Control
                For Each child In Me.Controls(intcount).Controls
                    If TypeOf child Is ComboBox Then
                        CType(child, ComboBox).Enabled = False
                    End If
                Next
            End If
            intcount = intcount + 1
        End While
    End Sub
    ''' <summary>
    ''' Disables every item except the two grid-layout items, so a restricted user can still save or
    ''' reset the grid layout.
    ''' </summary>
    Private Sub DisableContextMenu(ByVal ContextMenu As System.Windows.Forms.ContextMenu)
        Dim intCount As Integer = 0
        While intCount <= ContextMenu.MenuItems.Count - 1
            If ContextMenu.MenuItems.Item(intCount).Text = "Save Grid State" Or _
                ContextMenu.MenuItems.Item(intCount).Text = "Restore Default Grid On Next Open" Then
            Else
                ContextMenu.MenuItems.Item(intCount).Enabled = False
            End If
            intCount = intCount + 1
        End While
    End Sub

    ''' <summary>
    ''' Collects the BillingID of each selected grid row into an SQL IN list and opens the billing
    ''' form with that query. For selected IDs 12 and 15, the text becomes Select * From Billing
    ''' Where BillingID in (12,15).
    ''' </summary>
    Private Sub MenuItem21_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem21.Click
        Me.Cursor = Cursors.WaitCursor
        Dim intcount As Integer = 0
        Dim strBillingID As String = ""
        While intcount <= Me.dgBilling.DataRows.Count - 1
            If Me.dgBilling.DataRows(intcount).IsSelected = True Then
                If strBillingID = "" Then
                    strBillingID = "(" & Me.dgBilling.DataRows.Item(intcount).Cells("BillingID").Value.ToString
                Else
                    strBillingID = strBillingID & "," & Me.dgBilling.DataRows.Item(intcount).Cells("BillingID").Value.ToString
                End If
            End If
            intcount = intcount + 1
        End While
        strBillingID = strBillingID & ")"


        If Me.dgBilling.DataRows.Count > 0 Then
            ' The billing form opens as a maximized child of the main MDI window.
            Dim fmmain As New frmBillingMain
            fmmain.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
            fmmain.txtSQLText.Text = "Select * From Billing Where BillingID in " & strBillingID
            fmmain.WindowState = FormWindowState.Maximized
            fmmain.ShowInSelvaTix()
        End If
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub MenuItem22_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem22.Click
        Try
            ' The dialog result is compared by its name, so only the Yes button proceeds.
            Dim res As String = MessageBox.Show("Are you sure you want to delete the selected Billing records?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString
            If res = "Yes" Then
                Dim intCount As Integer = 0
                ' The grid is not refreshed until the loop ends, so row indexes stay valid while
                ' records are deleted one by one.
                While intCount <= Me.dgBilling.DataRows.Count - 1
                    If Me.dgBilling.DataRows(intCount).IsSelected = True Then
                        ' Each selected row gets its own connection and transaction, so a rollback
                        ' on one row does not undo rows already committed.
                        Dim mobj_Data As New BelreNo.WC_Data("")
                        mobj_Data.BeginTransaction(IsolationLevel.ReadUncommitted)
                        Try
                            Dim bDeleteArbSucceeded As Boolean = True
                            ' An ARBID above zero marks a linked subscription, which is cancelled
                            ' before the billing row is removed.
                            Dim bHasAnARB As Boolean = CType(Me.dgBilling.DataRows(intCount).Cells("ARBID").Value, Integer) > 0
                            If bHasAnARB Then
                                Dim arbResult As WelviNo.WC_ArbCommandResult = WC_WindowsFormApplication.GetWPFCommandObject().CancelARBSubscription(CType(Me.dgBilling.DataRows(intCount).Cells("ARBID").Value, Integer))
                                ' Only a failure reported for a gateway type above zero asks for
                                ' confirmation. The user must type deactivate to continue;
                                ' otherwise the transaction is rolled back and this row is kept.
                                If arbResult.GatewayTypeId > 0 AndAlso arbResult.Success = False Then
                                    Dim strARBCancelFailed As String = String.Format("Could not deactivate the ARB subscription: ({1}) through the credit card gateway.{0}{0}{2}", vbNewLine, arbResult.SubscriptionKey, arbResult.Message)
                                    Dim strConfirm As String = String.Format("If you would like to deactivate this anyway, please type ""deactivate"" below.{0}Note: You also must deactivate this ARB on your gateway if you wish to stop billing the customer.", vbNewLine)
                                    Dim strConfirmSuccessValue As String = "deactivate"
                                    If (WC_WindowsFormApplication.GetWPFCommandObject.Dialogs_ThoughtfulConfirmationDialog(strARBCancelFailed, strConfirm, strConfirmSuccessValue, Me) = False) Then
                                        mobj_Data.Transaction.Rollback()
                                        bDeleteArbSucceeded = False
                                    End If
                                End If
                            End If
                            If bDeleteArbSucceeded Then
                                Dim mobj_Billing As New BelreNo.WC_BillingManager
                                Dim mstruct_Billing As New WelviNo.WC_Billing
                                mstruct_Billing.BillingID = Me.dgBilling.DataRows(intCount).Cells("BillingID").Value
                                ' The delete runs on this row's connection and transaction and is
                                ' committed right after. The ARB cancellation itself happens
                                ' outside that transaction.
                                mobj_Billing.Delete(mstruct_Billing, mobj_Data.Connection, mobj_Data.Transaction)
                                mobj_Data.Transaction.Commit()
                                If bHasAnARB Then
                                    MessageBox.Show("Billing record deleted and ARB subscription cancelled.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Else
                                    MessageBox.Show("Billing record deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                End If
                            End If
                        Catch
                            Throw
                        Finally
                            ' Runs whether the row was deleted, skipped or threw, so each row's
                            ' connection is closed before the next one is opened.
                            mobj_Data.Connection.Close()
                            mobj_Data.Dispose()
                        End Try
                    End If
                    intCount = intCount + 1
                End While
                ' Reloads the grid and the yearly total once all selected rows are handled.
                Call GetData()
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Opens the insert form with this profile's ID already filled in. The grid here is not
    ''' reloaded afterwards.
    ''' </summary>
    Private Sub MenuItem20_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem20.Click
        Try
            Dim lfrmBilling As New frmBillingInsert
            lfrmBilling.WindowState = FormWindowState.Maximized
            lfrmBilling.MdiParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
            lfrmBilling.txtProfileID.Text = Me.mint_ProfileID.ToString
            lfrmBilling.ShowInSelvaTix()
        Catch ex As Exception
            Throw ex
        End Try


    End Sub
End Class
