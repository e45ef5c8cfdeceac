' Lists e-commerce invoice line items for a date range, optionally narrowed by item and by sent
' status, and lets the user open or flag as sent the invoices behind the selected grid rows. On
' load the form fills the item drop-down, runs the transaction query and then resets the status
' drop-down. GetItems and GetTransactions pass their exceptions up to the event handlers, which
' record them through IG_Error and show the message. Both context actions read the InvoiceNum cell
' of each selected grid row.
Imports BelreNo

Public Class frmeComTransactions

    Private Sub frmeComOrders_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            ' ContextMenu1 becomes the grid's right-click menu; the two actions further down act
            ' on the grid's selected rows.
            dgTransactions.ContextMenu = ContextMenu1

            ' Set up form
            Dim formsetup As New FormSetUp
            formsetup.ApplyDefaults(Me)
            ' GetItems has to run before GetTransactions, because the query reads
            ' ddItems.SelectedIndex. Index 0 is then the "All eCommerce Items" row, so the first
            ' query has no item filter.
            GetItems()
            GetTransactions()
            ' This is set after the first query has run. Before that the index may still be -1,
            ' which the greater-than-zero test in GetTransactions also treats as no status filter.
            ddStatus.SelectedIndex = 0
        Catch ex As Exception
            ' The catch does not rethrow, so the cursor reset after End Try still runs when
            ' loading fails.
            Dim err As New IG_Error
            err.ErrorDate = Date.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub GetTransactions()
        Try
            ' Clearing first makes each refresh replace the grid rows instead of adding to them.
            DseCommerceTransactions1.Tables(0).Clear()
            Dim IG1 As New IG_Data("")
            ' The upper bound is the day after the end date and is exclusive, so an end date of
            ' day N keeps every ApplyDate before midnight of day N+1, including times late on day
            ' N. Both dates use the current culture's short date format as SQL string literals, so
            ' the server has to read that format.
            Dim strWhere As String = " WHERE ApplyDate >= '" & dteStartDate.Value.ToShortDateString & "' AND ApplyDate < '" & dteEndDate.Value.AddDays(1).ToShortDateString & "'"
            ' Index 0 is the "All" row with ItemID 0, so only a real item adds a filter.
            If ddItems.SelectedIndex > 0 Then
                strWhere += " AND eCom_Items.ItemID = " & CType(ddItems.SelectedItem, DataRowView)("ItemID").ToString
            End If
            ' Index 0 means any status. Index 1 selects unsent invoices (InvoiceSent = 0), and any
            ' higher index selects sent ones (InvoiceSent = 1).
            If ddStatus.SelectedIndex > 0 Then
                Dim intSentValue As Integer = 0
                If ddStatus.SelectedIndex = 1 Then
                    intSentValue = 0
                Else
                    intSentValue = 1
                End If
                strWhere += " AND Invoice.InvoiceSent = " & intSentValue.ToString
            End If

            ' The ISNULL subqueries give '' or 0 when no category, type, inventory or revenue item
            ' matches. The inner joins drop line items that have no matching eCom item or invoice,
            ' while the left join keeps lines with no revenue item.
            Dim txtSQL As String = "Select eCom_Items.Title, eCom_Items.LimitedInventory, " & _
                                "ISNULL((Select eCom_Categories.eCom_Category from eCom_Categories where eCom_items.CategoryID = eCom_Categories.eCOM_CategoryID), '') as Category, " & _
                                "ISNULL((Select eCom_ItemType.eCom_ItemType From eCom_ItemType Where eCom_items.ItemTypeID = eCom_ItemType.eCOM_itemTypeID), '') as ItemType, " & _
                                "ISNULL((Select eCom_ItemInventory.Quantity From eCom_ItemInventory Where eCom_ItemInventory.ItemID = eCom_Items.ItemID), 0) as InventoryQuantity, " & _
                                "ISNULL(RevenueItems.ItemName, '') as RevenueItem, " & _
                                "Invoice.InvoiceSent as ItemSent, " & _
                                "Invoice.DateSent as ItemSentDate, " & _
                                "Invoice.SentBy as ItemSentBy, " & _
                                "Invoice.BillToName,  " & _
                                "Invoice.BillToAddress1,  " & _
                                "Invoice.BillToAddress2,  " & _
                                "Invoice.BillToCity,  " & _
                                "Invoice.BillToState,  " & _
                                "Invoice.BillToZip,  " & _
                                "Invoice.BillToZipExt, " & _
                                "Invoice.ShipToName,  " & _
                                "Invoice.ShipToAddress1,  " & _
                                "Invoice.ShipToAddress2,  " & _
                                "Invoice.ShipToCity,  " & _
                                "Invoice.ShipToState,  " & _
                                "Invoice.ShipToZip,  " & _
                                "Invoice.ShipToZipExt, " & _
                                "Invoice.TrackingNumber, " & _
                                "InvoiceLineItem.* " & _
                                "From  InvoiceLineItem " & _
                                "Inner Join eCom_Items ON InvoiceLineItem.eCommerceitemID = eCom_Items.ItemID " & _
                                "Inner Join Invoice On Invoice.InvoiceNum = InvoiceLineItem.InvoiceNum " & _
                                "Left Outer Join RevenueItems On InvoiceLineItem.ItemNum = RevenueItems.ItemNum " & strWhere

            ' Fill loads the rows into the first table of the form's dataset, matching result
            ' columns by name.
            IG1.GetDataAdapter(txtSQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(Me.DseCommerceTransactions1.Tables(0))
            IG1.Dispose()
        Catch ex As Exception
            ' Any failure goes up to the calling handler, which records it and shows it.
            Throw ex
        End Try
    End Sub

    Private Sub GetItems()
        Try
            ' The table is built by hand so the "All eCommerce Items" row with ItemID 0 sits
            ' first. Fill then appends the active items, sorted by title, into the ItemID and
            ' Title columns.
            Dim tmp As New DataTable
            Dim col1 As New DataColumn("ItemID", GetType(Integer))
            Dim col2 As New DataColumn("Title", GetType(String))
            tmp.Columns.Add(col1)
            tmp.Columns.Add(col2)
            Dim newrow As DataRow = tmp.NewRow
            newrow(1) = "All eCommerce Items"
            newrow(0) = 0
            tmp.Rows.Add(newrow)

            Dim IG As New IG_Data("")
            IG.GetDataAdapter("Select ItemID, Title From eCom_Items Where Inactive = 0 Order by Title ASC ", Nothing, Nothing, CommandType.Text, Nothing).Fill(tmp)

            ' ValueMember and DisplayMember tie the drop-down to the Title and ItemID columns, and
            ' GetTransactions reads ItemID from the selected DataRowView.
            ddItems.DataSource = tmp
            ddItems.DisplayMember = "Title"
            ddItems.ValueMember = "ItemID"
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub cmdRefresh_Click(sender As Object, e As EventArgs) Handles cmdRefresh.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Refresh reruns the query with the current dates and drop-down choices.
            GetTransactions()
        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = Date.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MenuItem1_Click(sender As Object, e As EventArgs) Handles MenuItem1.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Builds an SQL IN list from the selected rows. The first selected row opens it with
            ' "(" and each later row adds a comma. For example, rows with InvoiceNum 101 and 105
            ' give "(101,105)" once the closing parenthesis is added.
            If dgTransactions.DataRows.Count > 0 Then
                Dim row As Xceed.Grid.DataRow
                Dim strInvoiceNums As String = ""
                Dim intCount As Integer = 0
                For Each row In dgTransactions.DataRows
                    If DirectCast(row, Xceed.Grid.Row).IsSelected = True Then
                        intCount += 1
                        If intCount = 1 Then
                            strInvoiceNums = "(" + DirectCast(row, Xceed.Grid.CellRow).Cells("InvoiceNum").Value.ToString
                        Else
                            strInvoiceNums += "," + DirectCast(row, Xceed.Grid.CellRow).Cells("InvoiceNum").Value.ToString
                        End If
                    End If
                Next
                strInvoiceNums += ")"

                ' The invoice form opens as a maximized MDI child in edit mode, with its SQL text
                ' box limited to the gathered invoice numbers.
                Dim frm As New frmInvoicesMain
                frm.MdiParent = Me.ParentForm
                frm.WindowState = FormWindowState.Maximized
                frm.InvoicesEditMode = frmInvoicesMain.EnumInvoicesEditMode.EditInvoice
                frm.txtSQLText.Text = "Select * From Invoice Where InvoiceNum in " & strInvoiceNums
                frm.ShowInSelvaTix()
            End If
        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = Date.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MenuItem3_Click(sender As Object, e As EventArgs) Handles MenuItem3.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Nothing is changed unless the user confirms with Yes.
            Dim result As DialogResult = MessageBox.Show("Are you sure you want to flag the selected items as sent?", "Message", MessageBoxButtons.YesNo)
            If result = System.Windows.Forms.DialogResult.Yes Then
                Dim frm As New frmInvoiceFlagAsSent2
                Dim invoices As New ArrayList
                Dim row As Xceed.Grid.DataRow
                For Each row In dgTransactions.DataRows
                    If DirectCast(row, Xceed.Grid.Row).IsSelected = True Then
                        ' Each selected row passes its InvoiceNum, so several selected lines from
                        ' one invoice pass that number more than once.
                        frm.AddInvoiceNum(CInt(DirectCast(row, Xceed.Grid.CellRow).Cells("InvoiceNum").Value))
                    End If
                Next
                frm.ShowDialog()
                ' The grid is reloaded only on OK, so the sent columns and any status filter show
                ' the new flags.
                If frm.DialogResult = System.Windows.Forms.DialogResult.OK Then
                    GetTransactions()
                    MessageBox.Show("Items flagged as sent.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = Date.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                err.InnerException = ex.InnerException.ToString
            End If
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

        Me.Cursor = Cursors.Default
    End Sub

End Class
