''' <summary>
''' A Windows form for maintaining the shipping types stored in eCom_ShippingType, each linked to a
''' revenue item. On load, the revenue-item dropdown is bound and the shipping-type rows are read
''' into dsCodes. Selecting a row in dgCodes copies that row into the edit fields. txtID acts as the
''' mode flag: "0" means a new record, and any other value is the key of the selected row. Save
''' inserts or updates based on that flag, Delete removes by that key, and both reload the list
''' afterwards. The event handlers catch exceptions, record them through IG_Error with the user,
''' database and form name, and then show the message.
''' </summary>
Public Class frmeComShippingType

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim oFormSetUp As New FormSetUp
            oFormSetUp.ApplyDefaults(Me)

            'Get revenue items
            Dim oIGRevenueItem As New IG_RevenueItem
            ' The dropdown shows ItemName and uses ItemNum as its value, so the later
            ' SelectedValue assignments match on ItemNum.
            ddRevenueItem.DataSource = oIGRevenueItem.GetActiveRevenueItems(True, 0)
            ddRevenueItem.DisplayMember = "ItemName"
            ddRevenueItem.ValueMember = "ItemNum"

            ' This must run after the dropdown is bound, because LoadCodes calls GetSelectedCode,
            ' which sets ddRevenueItem.SelectedValue from the selected row's ItemNum.
            LoadCodes()

        Catch ex As Exception
            ' Builds an error record from the exception and the current application session,
            ' stores it with RecordError, and then reports the message to the user.
            Dim oErr As New IG_Error()
            oErr.ErrorDate = Date.Now.ToString()
            oErr.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            oErr.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oErr.StackTrace = ex.StackTrace
            oErr.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                oErr.InnerException = ex.InnerException.ToString()
            End If
            oErr.FormName = Me.Name
            oErr.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        Cursor = Cursors.WaitCursor
        Try
            ' Setting "0" here is what makes cmdSave take the insert branch instead of the update
            ' branch.
            txtID.Text = "0"
            txtCode.Text = ""
            txtDescr.Text = ""
            ' Moves the dropdown to the item whose ItemNum is 0, if there is one.
            ddRevenueItem.SelectedValue = 0
        Catch ex As Exception
            Dim oErr As New IG_Error()
            oErr.ErrorDate = Date.Now.ToString()
            oErr.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            oErr.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oErr.StackTrace = ex.StackTrace
            oErr.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                oErr.InnerException = ex.InnerException.ToString()
            End If
            oErr.FormName = Me.Name
            oErr.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Cursor = Cursors.Default
    End Sub
    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        Cursor = Cursors.WaitCursor
        Dim dlg As DialogResult = New DialogResult
        ' The confirmation comes before the Try, so choosing No skips both the delete and the list
        ' reload.
        dlg = MessageBox.Show("Are you sure you want to delete this code?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If dlg = Windows.Forms.DialogResult.Yes Then
            Try
                'Delete
                Dim o As New IG_eComShippingType
                ' The key is the ID last copied from the grid by GetSelectedCode, or "0" after New
                ' was clicked.
                o.ShippingTypeID = txtID.Text
                o.DeleteeCOM_ShippingType()
                MessageBox.Show("Shipping Type Deleted.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Reloading also runs GetSelectedCode again, so the edit fields are refilled from
                ' whichever grid row is selected afterwards.
                LoadCodes()
            Catch ex As Exception
                Dim oErr As New IG_Error()
                oErr.ErrorDate = Date.Now.ToString()
                oErr.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
                oErr.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
                oErr.StackTrace = ex.StackTrace
                oErr.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then
                    oErr.InnerException = ex.InnerException.ToString()
                End If
                oErr.FormName = Me.Name
                oErr.RecordError()
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        Cursor = Cursors.Default
    End Sub
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Cursor = Cursors.WaitCursor
        Dim dlg As DialogResult = New DialogResult
        dlg = MessageBox.Show("Are you sure you want to save your changes?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If dlg = Windows.Forms.DialogResult.Yes Then
            Try
                'Save
                Dim o As New IG_eComShippingType
                ' For example, after New the ID is "0" and a new row is inserted without an ID.
                ' After selecting a grid row with ShippingTypeID 12, that row is updated instead.
                If txtID.Text = "0" Then
                    ' Code and description are trimmed only on this path, so leading and trailing
                    ' spaces are never saved from this button.
                    o.ShippingType = txtCode.Text.Trim
                    o.Descr = txtDescr.Text.Trim
                    ' ItemNum is read from the selected DataRowView. If no revenue item is
                    ' selected, SelectedItem is Nothing, the indexing throws, and the Catch below
                    ' records the error.
                    o.ItemNum = CType(ddRevenueItem.SelectedItem, DataRowView)("ItemNum")
                    o.InserteCOM_ShippingType()
                Else
                    o.ShippingTypeID = txtID.Text
                    o.ShippingType = txtCode.Text.Trim
                    o.Descr = txtDescr.Text.Trim
                    o.ItemNum = CType(ddRevenueItem.SelectedItem, DataRowView)("ItemNum")
                    o.UpdateeCOM_ShippingType()
                End If
                MessageBox.Show("Shipping Type Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                LoadCodes()
            Catch ex As Exception
                Dim oErr As New IG_Error()
                oErr.ErrorDate = Date.Now.ToString()
                oErr.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
                oErr.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
                oErr.StackTrace = ex.StackTrace
                oErr.ErrorMessage = ex.Message
                If ex.InnerException IsNot Nothing Then
                    oErr.InnerException = ex.InnerException.ToString()
                End If
                oErr.FormName = Me.Name
                oErr.RecordError()
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        Cursor = Cursors.Default
    End Sub
    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Cursor = Cursors.WaitCursor
        Try
            ' Closing happens inside Try so that an exception from closing handlers is logged like
            ' any other.
            Me.Close()
        Catch ex As Exception
            Dim oErr As New IG_Error()
            oErr.ErrorDate = Date.Now.ToString()
            oErr.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            oErr.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oErr.StackTrace = ex.StackTrace
            oErr.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                oErr.InnerException = ex.InnerException.ToString()
            End If
            oErr.FormName = Me.Name
            oErr.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Keeps the edit fields in step with the grid selection each time the selection changes.
    ''' </summary>
    Private Sub dg_SelectedRowsChanged(sender As Object, e As EventArgs) Handles dgCodes.SelectedRowsChanged
        Try
            GetSelectedCode()
        Catch ex As Exception
            Dim oErr As New IG_Error()
            oErr.ErrorDate = Date.Now.ToString()
            oErr.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            oErr.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oErr.StackTrace = ex.StackTrace
            oErr.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                oErr.InnerException = ex.InnerException.ToString()
            End If
            oErr.FormName = Me.Name
            oErr.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub LoadCodes()
        Try
            Dim dl As New IG_Data("")
            ' Clearing first stops Fill from adding the same rows again on every reload after a
            ' save or delete.
            dsCodes.Clear()
            ' Rows are ordered by ShippingType and filled into the first table of dsCodes.
            dl.GetDataAdapter("Select ShippingTypeID, ShippingType, Descr, ItemNum From eCom_ShippingType Order By ShippingType ASC", Nothing, Nothing, CommandType.Text, Nothing).Fill(dsCodes.Tables(0))
            ' The data object is released once the table is filled.
            dl.Dispose()
            GetSelectedCode()
        Catch ex As Exception
            ' Rethrows so the calling event handler records the error and shows it.
            Throw ex
        End Try
    End Sub
    Private Sub GetSelectedCode()
        Try
            Dim dr As Xceed.Grid.DataRow
            ' Scans every grid row. If several rows are selected, the last one wins, and if none
            ' is selected the fields keep their current values.
            For Each dr In dgCodes.DataRows
                If dr.IsSelected = True Then
                    txtCode.Text = dr.Cells("ShippingType").Value.ToString
                    txtDescr.Text = dr.Cells("Descr").Value.ToString
                    txtID.Text = dr.Cells("ShippingTypeID").Value.ToString
                    ' A row whose ItemNum cannot convert to Integer throws here, and the caller
                    ' records the error.
                    ddRevenueItem.SelectedValue = CType(dr.Cells("ItemNum").Value, Integer)
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Resets the same fields as cmdNew, except the revenue-item dropdown.
    ''' </summary>
    Private Sub NewCode()
        txtCode.Text = ""
        txtDescr.Text = ""
        txtID.Text = "0"
    End Sub
    ''' <summary>
    ''' Follows the same "0" insert/update rule as cmdSave, but sets only the code, the description
    ''' and, when updating, the ID, with no trimming.
    ''' </summary>
    Private Sub SaveCode()
        Try
            If txtID.Text = "0" Then
                Dim o As New IG_eComShippingType

                o.ShippingType = txtCode.Text
                o.Descr = txtDescr.Text
                o.InserteCOM_ShippingType()
            Else
                Dim o As New IG_eComShippingType
                o.ShippingType = txtCode.Text
                o.Descr = txtDescr.Text
                o.ShippingTypeID = txtID.Text
                o.UpdateeCOM_ShippingType()
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Deletes by the current txtID with no confirmation and no reload. Any exception goes up to
    ''' the caller.
    ''' </summary>
    Private Sub DeleteCode()
        Try
            'Delete
            Dim o As New IG_eComShippingType
            o.ShippingTypeID = txtID.Text
            o.DeleteeCOM_ShippingType()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
End Class
