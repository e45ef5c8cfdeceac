' Handlers behind the order grid's menu items on the ad campaign form. Each one walks the selected
' rows of dgAdCampaignOrder and reads the typed dsCampaignOrders.AdCampaignOrderRow behind each
' row. It then passes order IDs, profile IDs, order detail IDs or the whole row to a dialog or a
' business object. Most handlers then reload the grid with
' GetAdCampaignOrders(txtAdCampaignID.Text), so the campaign ID text box must still hold the
' loaded campaign. Every failure is logged through IG_Error and shown to the user, and the
' SqlClient import supplies the SqlTransaction used when assigning a profile.
Imports System.Data.SqlClient
Imports BelreNo

Partial Public Class frmAdCampaign
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Gathers the OrderID of every selected order into one profile creation dialog, so the dialog
    ''' handles all selected orders in a single pass rather than one dialog per order.
    ''' </summary>
    Private Sub MenuItem5_Click(sender As Object, e As EventArgs) Handles MenuItem5.Click
        'Create Profiles
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim AdOrd = New IG_AdCampaignOrder

            Dim row As Xceed.Grid.DataRow
            Dim bHaveRowselected = False

            Dim frm = New frmAdCampaignCreateProfileDialog
            ' A row is used only if it is selected and has a SourceObject, which skips grid rows
            ' that are not bound to data.
            For Each row In dgAdCampaignOrder.DataRows
                If row.IsSelected Then
                    If row.SourceObject Is Nothing = False Then
                        ' The SourceObject is cast to DataRowView and its Row to the typed order
                        ' row. This assumes the grid is bound to a view of the AdCampaignOrder
                        ' table; any other binding throws InvalidCastException, which the Catch
                        ' below handles.
                        Dim dr = CType(row.SourceObject, DataRowView).Row
                        Dim OrderID = CType(dr, dsCampaignOrders.AdCampaignOrderRow).OrderID
                        Dim ProfileID = CType(dr, dsCampaignOrders.AdCampaignOrderRow).ProfileID
                        frm.AddOrderID(OrderID)
                        bHaveRowselected = True
                    End If
                End If
            Next

            ' The dialog is shown and the grid reloaded only if at least one bound row was
            ' selected; otherwise the user gets a prompt and nothing else happens.
            If bHaveRowselected = True Then
                frm.ShowDialog()

                ' Reloads after the modal dialog closes, so any profiles the dialog created show
                ' up in the grid.
                GetAdCampaignOrders(txtAdCampaignID.Text)
            Else
                MessageBox.Show("Please select 1 or more Orders.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            ' Standard error handling: the error date, user, database, stack trace, message, any
            ' inner exception and form name go into IG_Error, RecordError stores them, and then
            ' the message is shown. The exception is not rethrown.
            Dim ig = New IG_Error
            ig.ErrorDate = Date.Now.ToString
            ig.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ig.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig.StackTrace = ex.StackTrace
            ig.ErrorMessage = ex.Message
            If ex.InnerException Is Nothing = False Then ig.InnerException = ex.InnerException.ToString
            ig.FormName = Me.Name
            ig.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Because the Catch does not rethrow, this line runs after both success and failure and
        ' restores the cursor.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' After a Yes/No confirmation, creates a billing record for each selected order that has no
    ''' BillingID yet, using one shared IG_AdCampaignOrder.
    ''' </summary>
    Private Sub MenuItem7_Click(sender As Object, e As EventArgs) Handles MenuItem7.Click
        'Create Billings
        Me.Cursor = Cursors.WaitCursor
        Try
            ' DialogResult.Yes.ToString gives "Yes", so this string comparison matches only a Yes
            ' answer.
            If MessageBox.Show("Are you sure you want to create new billing records?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
                Dim bil = New IG_Billing
                Dim o = New IG_AdCampaignOrder
                For Each row As Xceed.Grid.DataRow In dgAdCampaignOrder.DataRows
                    If row.IsSelected Then
                        If row.SourceObject Is Nothing = False Then
                            Dim dr = CType(row.SourceObject, DataRowView).Row
                            Dim AdOrdDet = CType(dr, dsCampaignOrders.AdCampaignOrderRow)
                            ' A BillingID of 0 means the order has not been billed. Orders that
                            ' already have a billing ID are skipped, so running the command twice
                            ' does not bill the same order twice.
                            If AdOrdDet.BillingID = 0 Then 'if order is already billed then we don't need to bill the profile again
                                o.CreateBillingrecordFromorderDetails(AdOrdDet)
                            End If
                        End If
                    End If
                Next

                ' Shown once after the loop whenever the user confirmed, whether or not any row
                ' needed billing.
                MessageBox.Show("Billings Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            Dim ig = New IG_Error
            ig.ErrorDate = Date.Now.ToString
            ig.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ig.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig.StackTrace = ex.StackTrace
            ig.ErrorMessage = ex.Message
            If ex.InnerException Is Nothing = False Then ig.InnerException = ex.InnerException.ToString
            ig.FormName = Me.Name
            ig.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Collects the OrderID of every selected order into the invoice creation dialog, shows it
    ''' modally and then reloads the grid. It follows the same pattern as profile creation.
    ''' </summary>
    Private Sub MenuItem6_Click(sender As System.Object, e As System.EventArgs) Handles MenuItem6.Click
        '************Create Invoices************
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Cursor = Cursors.WaitCursor
            ' The inner Try handles every failure in the selection and dialog work, so the outer
            ' Catch is reached only by failures outside it.
            Try
                Dim AdCampOrd = New IG_AdCampaignOrder
                Dim frm = New frmAdCampaignOrderCreateInvoicesDialog
                Dim bHaveOrdl = False
                For Each row As Xceed.Grid.DataRow In dgAdCampaignOrder.DataRows
                    If row.IsSelected Then
                        If row.SourceObject Is Nothing = False Then
                            Dim dr = CType(row.SourceObject, DataRowView).Row
                            Dim OrderID = CType(dr, dsCampaignOrders.AdCampaignOrderRow).OrderID
                            Dim InvoiceNum = CType(dr, dsCampaignOrders.AdCampaignOrderRow).InvoiceNum
                            frm.AddOrderID(OrderID)
                            bHaveOrdl = True
                        End If
                    End If
                Next

                ' With no selected bound rows, no dialog opens and the user is asked to select
                ' orders.
                If bHaveOrdl = True Then
                    frm.ShowDialog()

                    GetAdCampaignOrders(txtAdCampaignID.Text)
                Else
                    MessageBox.Show("Please select 1 or more Orders.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Catch ex As Exception
                Dim ig = New IG_Error
                ig.ErrorDate = Date.Now.ToString
                ig.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                ig.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                ig.StackTrace = ex.StackTrace
                ig.ErrorMessage = ex.Message
                If ex.InnerException Is Nothing = False Then ig.InnerException = ex.InnerException.ToString
                ig.FormName = Me.Name
                ig.RecordError()
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            ' Resets the cursor inside the outer Try; the reset after the outer End Try covers the
            ' outer Catch path.
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Dim ig = New IG_Error
            ig.ErrorDate = Date.Now.ToString
            ig.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ig.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig.StackTrace = ex.StackTrace
            ig.ErrorMessage = ex.Message
            If ex.InnerException Is Nothing = False Then ig.InnerException = ex.InnerException.ToString
            ig.FormName = Me.Name
            ig.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens each selected order's profile through IG_Profile. Orders without a profile are
    ''' reported one by one and do not stop the loop.
    ''' </summary>
    Private Sub MenuItem9_Click(sender As Object, e As EventArgs) Handles MenuItem9.Click
        'edit profiles
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim p = New IG_Profile
            For Each row As Xceed.Grid.DataRow In dgAdCampaignOrder.DataRows
                If row.IsSelected Then
                    If row.SourceObject Is Nothing = False Then
                        Dim dr = CType(row.SourceObject, DataRowView).Row
                        Dim ProfileID = CType(dr, dsCampaignOrders.AdCampaignOrderRow).ProfileID
                        Dim OrderID = CType(dr, dsCampaignOrders.AdCampaignOrderRow).OrderID
                        ' A ProfileID of 0 means the order has no linked profile. For example,
                        ' selecting orders 10 (ProfileID 0) and 11 (ProfileID 5) shows a message
                        ' for order 10 and opens profile 5.
                        If ProfileID = 0 Then
                            MessageBox.Show("Order ID " & OrderID.ToString & " is not associated with a ProfileID.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            p.AddProfileToProfileMainForm(ProfileID, True, -1)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Dim ig = New IG_Error
            ig.ErrorDate = Date.Now.ToString
            ig.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ig.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig.StackTrace = ex.StackTrace
            ig.ErrorMessage = ex.Message
            If ex.InnerException Is Nothing = False Then ig.InnerException = ex.InnerException.ToString
            ig.FormName = Me.Name
            ig.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Lets the user pick a profile in a lookup browser, then writes that ProfileID to the first
    ''' selected order inside its own transaction.
    ''' </summary>
    Private Sub MenuItem10_Click(sender As Object, e As EventArgs) Handles MenuItem10.Click
        'assign profileid
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim frm = New frmProfilesBrowser
            ' Lookup mode makes the browser return the chosen profile IDs through ReturnProfileIDs
            ' instead of acting as a normal browser.
            frm.IsLookUpForm = True
            If frm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                ' Only an OK result with at least one returned ID goes on. If several profiles
                ' were picked, only the first one (Item(0)) is used.
                If frm.ReturnProfileIDs.Count > 0 Then
                    Dim ProfileID As Integer = frm.ReturnProfileIDs.Item(0)
                    Dim OrderID As Integer
                    ' Declared outside the loop so the inner Catch can pass it to
                    ' RollBackTransaction. It is still Nothing if the failure happens before
                    ' BeginTransaction.
                    Dim tran As SqlTransaction = Nothing
                    For Each row As Xceed.Grid.DataRow In dgAdCampaignOrder.DataRows
                        If row.IsSelected Then
                            If row.SourceObject Is Nothing = False Then
                                Dim dr = CType(row.SourceObject, DataRowView).Row
                                OrderID = CType(dr, dsCampaignOrders.AdCampaignOrderRow).OrderID
                                ' The inner Try covers only the database update. A failure is
                                ' logged and rolled back without a message box; the grid refresh
                                ' and confirmation below still run after it.
                                Try
                                    Dim ord = New IG_AdCampaignOrder
                                    ' Each update opens a new IG_Data connection and begins a
                                    ' ReadUncommitted transaction on it. UpdateOrderProfileID
                                    ' receives both the connection and the transaction, so its
                                    ' command runs inside that transaction before Commit.
                                    Dim d As New IG_Data("")
                                    d.Connection.Open()
                                    tran = d.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
                                    ord.UpdateOrderProfileID(OrderID, ProfileID, d.Connection, tran)
                                    tran.Commit()
                                    d.Dispose()
                                Catch ex As Exception
                                    Dim ig = New IG_Error
                                    ig.ErrorDate = Date.Now.ToString
                                    ig.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                                    ig.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                                    ig.StackTrace = ex.StackTrace
                                    ig.ErrorMessage = ex.Message
                                    If ex.InnerException Is Nothing = False Then ig.InnerException = ex.InnerException.ToString
                                    ig.FormName = Me.Name
                                    ig.RecordError()
                                    IG_Data.RollBackTransaction(tran, ex)
                                End Try

                                ' Reloads the grid so the new ProfileID appears, then confirms.
                                GetAdCampaignOrders(txtAdCampaignID.Text)
                                MessageBox.Show("Order ProfileID Assigned.")
                                ' Exit For stops after the first selected bound row, so only one
                                ' order is updated even when several are selected.
                                Exit For
                            End If
                        End If
                    Next

                End If
            End If
        Catch ex As Exception
            Dim ig = New IG_Error
            ig.ErrorDate = Date.Now.ToString
            ig.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ig.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig.StackTrace = ex.StackTrace
            ig.ErrorMessage = ex.Message
            If ex.InnerException Is Nothing = False Then ig.InnerException = ex.InnerException.ToString
            ig.FormName = Me.Name
            ig.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the invoice line assignment dialog for the OrderDetailID of the first selected order
    ''' only, then reloads the grid after the dialog closes.
    ''' </summary>
    Private Sub MenuItem12_Click(sender As Object, e As EventArgs) Handles MenuItem12.Click
        'assign invoice line
        Me.Cursor = Cursors.WaitCursor
        Try
            For Each row As Xceed.Grid.DataRow In dgAdCampaignOrder.DataRows
                If row.IsSelected Then
                    If row.SourceObject Is Nothing = False Then
                        Dim dr = CType(row.SourceObject, DataRowView).Row
                        Dim OrderDetailsID = CType(dr, dsCampaignOrders.AdCampaignOrderRow).OrderDetailID
                        Dim frm = New frmAdCampaignOrderAssignInvoiceLineItemID
                        frm.OrderDetailsID = OrderDetailsID
                        frm.ShowDialog()
                        GetAdCampaignOrders(txtAdCampaignID.Text)
                        ' Stops after one row because the dialog works on a single order detail.
                        Exit For
                    End If
                End If
            Next

        Catch ex As Exception
            Dim ig = New IG_Error
            ig.ErrorDate = Date.Now.ToString
            ig.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ig.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig.StackTrace = ex.StackTrace
            ig.ErrorMessage = ex.Message
            If ex.InnerException Is Nothing = False Then ig.InnerException = ex.InnerException.ToString
            ig.FormName = Me.Name
            ig.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds a SQL query for the invoices tied to the selected orders and opens it in the invoices
    ''' form in edit mode, as an MDI child of this form's parent.
    ''' </summary>
    Private Sub MenuItem14_Click(sender As Object, e As EventArgs) Handles MenuItem14.Click
        'select invoices
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Every selected row adds its InvoiceNum, even 0. A BillingID is added only when it is
            ' greater than 0, because 0 means the order has no billing.
            Dim lstInvoiceNum As List(Of Integer) = New List(Of Integer)
            Dim lstBillingID As List(Of Integer) = New List(Of Integer)
            For Each row As Xceed.Grid.DataRow In dgAdCampaignOrder.DataRows
                If row.IsSelected Then
                    If row.SourceObject Is Nothing = False Then
                        Dim dr = CType(row.SourceObject, DataRowView).Row
                        Dim InvoiceNum = CType(dr, dsCampaignOrders.AdCampaignOrderRow).InvoiceNum
                        Dim BillingID = CType(dr, dsCampaignOrders.AdCampaignOrderRow).BillingID
                        lstInvoiceNum.Add(InvoiceNum)
                        If BillingID > 0 Then lstBillingID.Add(BillingID)
                    End If
                End If
            Next

            Dim strOR As String = ""
            ' The OR clause is added only when some order has a billing. It also selects invoices
            ' that have any line item under those billing IDs, which finds invoices that are not
            ' stored on the order row itself.
            If lstBillingID.Count > 0 Then strOR = " OR InvoiceNum in (Select InvoiceLineItem.InvoiceNum From InvoiceLineItem Where InvoiceLineItem.BillingID in (" & IG_ListHelper.ConvertListToCommaSeperatedString(lstBillingID, False) & "))"

            Dim frm = New frmInvoicesMain
            frm.WindowState = FormWindowState.Maximized
            frm.MdiParent = Me.ParentForm
            frm.InvoicesEditMode = frmInvoicesMain.EnumInvoicesEditMode.EditInvoice
            ' For example, InvoiceNum values 12 and 15 with BillingID 7 give a query selecting
            ' invoices 12 and 15, plus any invoice with a line item billed under 7. The IDs are
            ' integers, and the helper joins them into the IN lists.
            frm.txtSQLText.Text = "Select * From Invoice Where InvoiceNum in (" & IG_ListHelper.ConvertListToCommaSeperatedString(lstInvoiceNum, False) & ")" & strOR

            ' The query text is set in txtSQLText before ShowInSelvaTix is called, so the form has
            ' the query when it is shown.
            frm.ShowInSelvaTix()


        Catch ex As Exception
            Dim ig = New IG_Error
            ig.ErrorDate = Date.Now.ToString
            ig.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ig.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig.StackTrace = ex.StackTrace
            ig.ErrorMessage = ex.Message
            If ex.InnerException Is Nothing = False Then ig.InnerException = ex.InnerException.ToString
            ig.FormName = Me.Name
            ig.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the URL of each selected order with the system's default handler, one launch per
    ''' selected row.
    ''' </summary>
    Private Sub MenuItem15_Click(sender As Object, e As EventArgs) Handles MenuItem15.Click
        'open ad url
        Me.Cursor = Cursors.WaitCursor
        Try
            For Each row As Xceed.Grid.DataRow In dgAdCampaignOrder.DataRows
                If row.IsSelected Then
                    If row.SourceObject Is Nothing = False Then
                        Dim dr = CType(row.SourceObject, DataRowView).Row
                        Dim URL = CType(dr, dsCampaignOrders.AdCampaignOrderRow).URL
                        If URL.ToLower.Trim.StartsWith("http://") = False And URL.ToLower.Trim.StartsWith("https://") = False Then URL = "http://" & URL
                        ' Process.Start with a URL hands it to the shell, which opens the default
                        ' browser. A failure on any row ends the loop in the Catch.
                        Process.Start(URL)
                    End If
                End If
            Next

        Catch ex As Exception
            Dim ig = New IG_Error
            ig.ErrorDate = Date.Now.ToString
            ig.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ig.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig.StackTrace = ex.StackTrace
            ig.ErrorMessage = ex.Message
            If ex.InnerException Is Nothing = False Then ig.InnerException = ex.InnerException.ToString
            ig.FormName = Me.Name
            ig.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the completion dialog for the first selected order, passing the typed row itself
    ''' rather than an ID, then reloads the grid.
    ''' </summary>
    Private Sub MenuItem17_Click(sender As Object, e As EventArgs) Handles MenuItem17.Click
        'mark order as complete
        Me.Cursor = Cursors.WaitCursor
        Try
            For Each row As Xceed.Grid.DataRow In dgAdCampaignOrder.DataRows
                If row.IsSelected Then
                    If row.SourceObject Is Nothing = False Then
                        Dim dr = CType(row.SourceObject, DataRowView).Row
                        Dim mark = New frmAdCampaignOrderCompletedDialog
                        ' The dialog receives the bound DataRow object, so it works on the same
                        ' row instance the grid shows until the reload replaces it.
                        mark.AdCampaignOrderDataRow = CType(dr, dsCampaignOrders.AdCampaignOrderRow)
                        mark.ShowDialog()
                        GetAdCampaignOrders(txtAdCampaignID.Text)
                        Exit For
                    End If
                End If
            Next
        Catch ex As Exception
            Dim ig = New IG_Error
            ig.ErrorDate = Date.Now.ToString
            ig.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ig.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig.StackTrace = ex.StackTrace
            ig.ErrorMessage = ex.Message
            If ex.InnerException Is Nothing = False Then ig.InnerException = ex.InnerException.ToString
            ig.FormName = Me.Name
            ig.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' After one confirmation, deletes every selected order through IG_AdCampaignOrder.DeleteOrder.
    ''' The confirmation text warns that the order's detail records go with it. This handler does
    ''' not change the cursor.
    ''' </summary>
    Private Sub MenuItem19_Click(sender As Object, e As EventArgs) Handles MenuItem19.Click
        'delete selected orders
        Try
            ' A single confirmation covers all selected orders, although the prompt is worded for
            ' one.
            Dim result As DialogResult = MessageBox.Show("Are you sure you want to delete this order?  Deleteing this will delete all order details records associated with this orderID.", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = System.Windows.Forms.DialogResult.Yes Then
                Dim ord = New IG_AdCampaignOrder
                For Each row As Xceed.Grid.DataRow In dgAdCampaignOrder.DataRows
                    If row.IsSelected Then
                        If row.SourceObject Is Nothing = False Then
                            Dim dr = CType(row.SourceObject, DataRowView).Row
                            Dim OrderID = CType(dr, dsCampaignOrders.AdCampaignOrderRow).OrderID
                            ' Deletes order by order. If a deletion fails partway through, the
                            ' Catch ends the loop, and orders already deleted stay deleted.
                            ord.DeleteOrder(OrderID)
                        End If
                    End If
                Next
                MessageBox.Show("Orders deleted.")

                ' Reloads the grid so the deleted orders no longer appear. This runs only after
                ' every deletion has succeeded.
                GetAdCampaignOrders(txtAdCampaignID.Text)
            End If
        Catch ex As Exception
            Dim ig = New IG_Error
            ig.ErrorDate = Date.Now.ToString
            ig.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ig.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig.StackTrace = ex.StackTrace
            ig.ErrorMessage = ex.Message
            If ex.InnerException Is Nothing = False Then ig.InnerException = ex.InnerException.ToString
            ig.FormName = Me.Name
            ig.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Starts a new campaign by switching to the second tab (index 1) and clearing the campaign
    ''' record fields there.
    ''' </summary>
    Private Sub MenuItem20_Click(sender As Object, e As EventArgs) Handles MenuItem20.Click
        'create campaign
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The tab is switched before ClearAdCampaignRecord runs, so the user sees the cleared
            ' fields.
            TabControl1.SelectedIndex = 1
            ClearAdCampaignRecord()
        Catch ex As Exception
            Dim ig = New IG_Error
            ig.ErrorDate = Date.Now.ToString
            ig.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ig.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig.StackTrace = ex.StackTrace
            ig.ErrorMessage = ex.Message
            If ex.InnerException Is Nothing = False Then ig.InnerException = ex.InnerException.ToString
            ig.FormName = Me.Name
            ig.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Switches to the second tab (index 1) without clearing anything, so the campaign record
    ''' already loaded there stays on screen.
    ''' </summary>
    Private Sub MenuItem21_Click(sender As Object, e As EventArgs) Handles MenuItem21.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            TabControl1.SelectedIndex = 1
        Catch ex As Exception
            Dim ig = New IG_Error
            ig.ErrorDate = Date.Now.ToString
            ig.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ig.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ig.StackTrace = ex.StackTrace
            ig.ErrorMessage = ex.Message
            If ex.InnerException Is Nothing = False Then ig.InnerException = ex.InnerException.ToString
            ig.FormName = Me.Name
            ig.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

End Class
