' Edits the RevenueItemsOptional table. Each row ties a revenue item to a related revenue item,
' with an action (Add = 1 or Rebalance = 2), either a flat amount or a percent of the line item
' amount, and opt-in, optional, hidden and custom-amount flags. On load, revenue items and
' adjustment types are read into lists for the drop-downs, and the optional rows are read through
' SQL data adapters; a placeholder row with ID 0 is added when none exist. Control handlers write
' each edit straight into the row at bsRevenueItemsOptional.Position and keep paired controls
' consistent. The flags mbol_ChangingRows and mbol_CheckedChanging separate user edits from
' changes made while a row loads or a partner control updates. Saving validates the rows and the
' controls, then sends each changed row to the web API as an insert or update; deletes go to the
' web API directly, and after either the table is read again from the database.
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Globalization
Imports WelviNo
Imports BelreNo
Imports SyvaLio
Public Class frmRevenueItemsOptionalCodes
    
    ''' <summary>
    ''' Web API client that carries every insert, update and delete; the form never writes optional
    ''' rows back through the data adapter.
    ''' </summary>
    Dim mobj_WebClient As New WebAPIClient
    ''' <summary>
    ''' Full adjustment-type list with the "Select Adjustment Type" placeholder at index 0, kept
    ''' whole so the accounting-package filter can be rebuilt from it each time the revenue item
    ''' changes.
    ''' </summary>
    Dim mlst_AdjustmentTypes As New List(Of WC_AdjustmentType)
    ''' <summary>
    ''' Messages gathered by validateAllRows and validateForm during one save attempt and shown
    ''' together in a single warning.
    ''' </summary>
    Private errorStrings As List(Of String)
    ''' <summary>
    ''' Re-entry guard for the chkOptional/chkIsHidden pair, so that one handler changing the other
    ''' box doesn't run the other handler's logic.
    ''' </summary>
    Dim mbol_CheckedChanging As Boolean = False
    ''' <summary>
    ''' True only while bsRevenueItemsOptional_CurrentChanged loads a row into the controls. The
    ''' checkbox handlers skip their work then, and the related-item handler leaves Descr alone, so
    ''' loading a row is not treated as a user edit.
    ''' </summary>
    Dim mbol_ChangingRows As Object = False
    Private Sub frmRevenueItemsOptionalCodes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetSetUp()

    End Sub

    'Function to set up the form
    Private Sub GetSetUp()
        Try
            Dim theFormSetUp As New FormSetUp
            theFormSetUp.ApplyDefaults(Me)
            ' The connection string must be set before any data adapter fills below.
            SqlConnection1.ConnectionString = WC_ApplicationManager.ApplicationInstance.ConnectionString
            ' Must run before NewRow, which reads the first revenue item row for its default
            ' ItemNum.
            Call GetRevenueItems()
            Call GetAdjustmentTypes()
            Dim lst_Actions As New List(Of WC_NameValue)
            lst_Actions.Add(New WC_NameValue("Add", 1))
            lst_Actions.Add(New WC_NameValue("Rebalance", 2))
            Dim r As DataRow = dsActions.Tables(0).NewRow
            Dim rAdd As DataRow = dsActions.Tables(0).NewRow
            Dim rRB As DataRow = dsActions.Tables(0).NewRow
            rAdd.Item("Name") = "Add"
            rAdd.Item("Value") = 1
            rRB.Item("Name") = "Rebalance"
            rRB.Item("Value") = 2
            dsActions.Tables(0).Rows.Add(rAdd)
            dsActions.Tables(0).Rows.Add(rRB)
            bsActions.DataSource = dsActions.Tables(0)
            ddAction.DataSource = bsActions
            ddAction.DisplayMember = "Name"
            ddAction.ValueMember = "Value"
            ' This raises ddAction_SelectedIndexChanged, which does nothing yet because no
            ' optional rows have been loaded.
            ddAction.SelectedIndex = 0


            Call GetRevenueItemsOptional()
            ' With an empty table, a placeholder row is created so that Rows(0) exists on the next
            ' line.
            If DsRevenueItemsOptional.RevenueItemsOptional.Rows.Count = 0 Then
                NewRow()
            End If

            ddAction.SelectedValue = DsRevenueItemsOptional.RevenueItemsOptional.Rows(0).Item("Action")
            ' The adjustment type only applies to Rebalance (value 2).
            ddAdjustmentType.Enabled = (ddAction.SelectedValue = 2)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub GetAdjustmentTypes()
        Dim mngr As New WC_AdjustmentTypeManager
        mlst_AdjustmentTypes = mngr.GetAdjustmentTypes
        ' The placeholder has ID 0. Validation treats 0 as "no adjustment type chosen", the Add
        ' action resets the drop-down to this index, and the filter at the end of the form keeps
        ' it by position.
        mlst_AdjustmentTypes.Insert(0, New WC_AdjustmentType() With {.AdjustmentTypeID = 0, .AdjustmentType = "Select Adjustment Type"})
        bsAdjustmentTypes.DataSource = mlst_AdjustmentTypes
        ddAdjustmentType.ValueMember = "AdjustmentTypeID"
    End Sub

    'Function to get the revenue items
    Private Sub GetRevenueItems()
        Try
            Try
                ' Lets revenue item rows with a null ItemNum load without a constraint error.
                DsRevenueItemCodes.RevenueItems.ItemNumColumn.AllowDBNull = True
                Me.daRevenueItems.SelectCommand.CommandText = "Select ItemNum, ItemName, AccountingPackageID from revenueItems Order By ItemName ASC"
                daRevenueItems.Fill(Me.DsRevenueItemCodes.RevenueItems)
                Dim rRevenueItemsRow As dsRevenueItemCodes.RevenueItemsRow = DsRevenueItemCodes.RevenueItems.NewRow
                rRevenueItemsRow.ItemName = "None"
                ' "None" is appended after the sorted fill, so it is the last row, with ItemNum 0.
                ' The ItemNum_Optional default of 0 from NewRow points at it, and validateForm
                ' rejects 0 once an action is set.
                rRevenueItemsRow.Item("ItemNum") = 0
                DsRevenueItemCodes.RevenueItems.Rows.Add(rRevenueItemsRow)
            Catch ex As Exception
                Throw ex
            End Try
        Finally
            ' Fill opens and closes a closed connection by itself; this only closes one left open.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    'Function to get the related revenue items
    Private Sub GetRevenueItemsOptional()
        Try
            Try
                ' Clear empties every table in the dataset, throwing away unsaved edits and any ID
                ' 0 placeholder, so Fill starts from the stored rows only.
                DsRevenueItemsOptional.Clear()
                Me.daRevenueItemsOptional.SelectCommand.CommandText = "Select * from RevenueItemsOptional"
                daRevenueItemsOptional.Fill(Me.DsRevenueItemsOptional.RevenueItemsOptional)
            Catch ex As Exception
                Throw ex
            End Try
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    'Close button clicked
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    'New button clicked
    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        Try
            NewRow()
        Catch ex As Exception
            ' The failure is logged through IG_Error with the user, database, stack trace and form
            ' name, then shown to the user instead of propagating. The other handlers below repeat
            ' this pattern.
            Dim myError As New IG_Error
            myError.ErrorDate = DateTime.Now.ToString
            myError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            myError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            myError.StackTrace = ex.StackTrace
            myError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                myError.InnerException = ex.InnerException.ToString
            End If
            myError.FormName = Me.Name
            myError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub NewRow()
        Try
            'Set up the initial default values for the row
            Dim newRowDataRowView As DataRow
            Dim datenowvariable As DateTime

            ' Contains looks up the primary key, so an existing unsaved row with ID 0 is reset and
            ' reused. Clicking New repeatedly keeps a single unsaved row.
            If Not DsRevenueItemsOptional.RevenueItemsOptional.Rows.Contains(0) Then
                newRowDataRowView = DsRevenueItemsOptional.RevenueItemsOptional.NewRow
            Else
                newRowDataRowView = DsRevenueItemsOptional.RevenueItemsOptional.Select("ID = 0").FirstOrDefault
            End If
            datenowvariable = Date.Now()
            newRowDataRowView.BeginEdit()
            If Not DsRevenueItemsOptional.RevenueItemsOptional.Rows.Contains(0) Then
                newRowDataRowView("ID") = 0
            End If
            newRowDataRowView("DateChanged") = datenowvariable
            newRowDataRowView("ChangedBy") = WC_ApplicationManager.ApplicationInstance.WC_Username

            ' The default ItemNum is the first revenue item row, which is the alphabetically first
            ' item. If the query returned nothing, it is the "None" row with 0.
            newRowDataRowView("ItemNum") = CInt(DsRevenueItemCodes.RevenueItems.Rows(0).Item("ItemNum"))
            newRowDataRowView("OptIn") = False
            newRowDataRowView("Action") = 1
            newRowDataRowView("ItemNum_Optional") = 0
            newRowDataRowView("PaymentTypeID") = DBNull.Value
            newRowDataRowView("Descr") = ""
            newRowDataRowView("ForceModification") = False
            newRowDataRowView("PercentOfLineItemAmount") = 0
            newRowDataRowView("FlatAmount") = 0
            newRowDataRowView("DateCreated") = datenowvariable
            ' IsOptional True and IsHidden False match what Action 1 (Add) forces in the action
            ' handlers.
            newRowDataRowView("IsOptional") = True
            newRowDataRowView("IsHidden") = False
            newRowDataRowView("IsCustomAmount") = False
            ' 0 is the "Select Adjustment Type" placeholder, so a row switched to Rebalance fails
            ' validation until a type is chosen.
            newRowDataRowView("RebalanceAdjustmentTypeId") = 0
            newRowDataRowView.EndEdit()
            ' The table is empty only when this is the very first row, so the checkboxes and
            ' drop-downs are set directly because no row is bound yet.
            If DsRevenueItemsOptional.RevenueItemsOptional.Rows.Count = 0 Then
                chkOptIn.Checked = False
                chkOptOut.Checked = True
                ddRelatedRevenueItem.SelectedValue = CInt(newRowDataRowView("ItemNum_Optional"))

                ddAction.SelectedValue = 0
            End If
            If Not DsRevenueItemsOptional.RevenueItemsOptional.Rows.Contains(0) Then
                DsRevenueItemsOptional.RevenueItemsOptional.Rows.Add(newRowDataRowView)
            End If

            ' A newly added row lands last, so the last position is selected in both the binding
            ' source and the grid.
            Dim intRowToSelect As Integer = DsRevenueItemsOptional.RevenueItemsOptional.Rows.Count - 1
            bsRevenueItemsOptional.Position = intRowToSelect
            ' Grid selection is separate from the binding source position, so every grid row is
            ' cleared before the matching one is selected.
            For Each oDataRow As Xceed.Grid.DataRow In dgData.DataRows
                oDataRow.IsSelected = False
            Next
            dgData.DataRows(intRowToSelect).IsSelected = True

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Recreated on each save so messages from an earlier attempt don't carry over.
            errorStrings = New List(Of String)
            ' AndAlso short-circuits. validateForm runs only when every row passes, and if
            ' Me.Validate fails the warning shows just its heading because errorStrings is still
            ' empty.
            If Me.Validate AndAlso validateAllRows() AndAlso validateForm() Then
                Dim saveupdates As DialogResult = MessageBox.Show("Are you sure you want to save all your changes?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If saveupdates = Windows.Forms.DialogResult.Yes Then
                    Dim success As Boolean = SaveChanges()
                    If success Then
                        MessageBox.Show("Changes saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show("No changes were saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                End If
            Else
                Dim sbError As New StringBuilder
                sbError.AppendLine("Please fix the following before saving can continue.")
                For Each errorString As String In errorStrings
                    sbError.AppendLine(errorString)
                Next
                MessageBox.Show(sbError.ToString, "Validation Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub

    Private Function validateAllRows() As Boolean
        Dim result As Boolean = True
        ' Checks every row the binding source exposes, not just the current one.
        For Each drv As DataRowView In bsRevenueItemsOptional.List
            With CType(drv.Row, dsRevenueItemsOptional.RevenueItemsOptionalRow)
                ' Example: a row with ID 5 and both amounts 0 adds "ID: 5 - Either Flat Amount or
                ' Percent ..." and blocks the save. The leave handlers reset negatives to 0, so
                ' for values typed in those boxes, nonzero means positive.
                If .FlatAmount = 0.0 AndAlso .PercentOfLineItemAmount = 0 Then
                    result = False
                    errorStrings.Add(String.Format("ID: {0} - Either Flat Amount or Percent of Line Item Amount must be positive.", .ID))
                End If
                ' Rebalance rows (Action 2) need an adjustment type other than the ID 0
                ' placeholder.
                If (.RebalanceAdjustmentTypeId = 0) AndAlso (.Item("Action") = 2) Then
                    result = False
                    errorStrings.Add(String.Format("ID: {0} - Rebalance items must have a valid Adjustment Type selected.", .ID))
                End If
            End With
        Next
        Return result
    End Function


    Private Function validateForm() As Boolean
        Dim result As Boolean = True
        ' Reads only the on-screen controls, that is, the current row. A SelectedValue of 0 in
        ' ddAction skips the check; otherwise the related item must be above 0, so Add with "None"
        ' (0) fails.
        result = (ddAction.SelectedValue = 0) OrElse (ddRelatedRevenueItem.SelectedValue > 0)
        If result = False Then
            errorStrings.Add("Must have a related revenue item selected if an action is set.")
        End If
        If (ddAdjustmentType.SelectedValue = 0 AndAlso ddAction.SelectedValue = 2) Then
            result = False
            errorStrings.Add("ID: {0} - Rebalance items must have a valid Adjustment Type selected.")
        End If

        Return result
    End Function

    'Delete button clicked
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Try
            Dim msgresult As DialogResult
            Dim associateID As Integer
            msgresult = MessageBox.Show("Are you sure you want to delete the current record?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If Not msgresult = Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If
            ' With nothing current, for example an empty list, nothing is deleted.
            If bsRevenueItemsOptional.Current IsNot Nothing Then
                Dim rowView As DataRowView = CType(bsRevenueItemsOptional.Current, DataRowView)
                Dim row As DataRow = rowView.Row
                With row
                    associateID = row("ID")
                    ' The delete goes straight to the web API by ID rather than through the
                    ' dataset.
                    mobj_WebClient.OptionalRevenueItems.Delete(associateID)
                    ' Reloading clears the dataset, so any other unsaved edits on the form are
                    ' lost after a delete.
                    GetRevenueItemsOptional()
                End With
            End If


        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    'Function to save the changes
    Private Function SaveChanges() As Boolean
        Dim success As Boolean = False
        Try
            ' Commits the pending edit on the current row so that HasChanges and GetChanges
            ' include it.
            bsRevenueItemsOptional.EndEdit()

            ' With no changes, success stays False and the caller reports that no changes were
            ' saved.
            If DsRevenueItemsOptional.HasChanges Then
                ' One timestamp is shared by every row sent in this save.
                Dim dateChanged As DateTime = DateTime.Now
                ' GetChanges returns a copy holding only added, modified and deleted rows, so
                ' unchanged rows are never sent.
                For Each row As DataRow In DsRevenueItemsOptional.Tables(0).GetChanges().Rows

                    Dim itemToSend As Object
                    Dim select_row_id As String = row("ID")
                    Dim optionaleitem As New TeltaTia.WC_OptionalRevenueItem
                    ' A deleted row contributes only its ID. Other rows are mapped column by
                    ' column into a WC_OptionalRevenueItem.
                    If Not row.RowState = DataRowState.Deleted Then
                        optionaleitem.Action = row("Action")
                        optionaleitem.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                        optionaleitem.DateChanged = dateChanged
                        optionaleitem.Descr = row("Descr")
                        optionaleitem.FlatAmount = row("FlatAmount")
                        optionaleitem.ID = row("ID")
                        optionaleitem.ItemNum = row("ItemNum")
                        ' Null ItemNum_Optional and PaymentTypeId become 0, and a null
                        ' ForceModification becomes False; the remaining columns are copied as
                        ' they are.
                        If TypeOf row("ItemNum_Optional") Is DBNull Then
                            optionaleitem.ItemNum_Optional = 0
                        Else
                            optionaleitem.ItemNum_Optional = row("ItemNum_Optional")
                        End If

                        optionaleitem.OptIn = row("OptIn")
                        If TypeOf row("PaymentTypeId") Is DBNull Then
                            optionaleitem.PaymentTypeID = 0
                        Else
                            optionaleitem.PaymentTypeID = row("PaymentTypeId")
                        End If
                        If TypeOf row("ForceModification") Is DBNull Then
                            optionaleitem.ForceModification = False
                        Else
                            optionaleitem.ForceModification = row("ForceModification")
                        End If

                        optionaleitem.IsOptional = row("IsOptional")
                        optionaleitem.IsHidden = row("IsHidden")
                        optionaleitem.IsCustomAmount = row("IsCustomAmount")
                        optionaleitem.UseLineItemApplyDate = row("UseLineItemApplyDate")

                        optionaleitem.RebalanceAdjustmentTypeId = row("RebalanceAdjustmentTypeId")

                        optionaleitem.PercentOfLineItemAmount = row("PercentOfLineItemAmount")
                        optionaleitem.Inactive = row("Inactive")
                        itemToSend = optionaleitem
                    Else
                        itemToSend = select_row_id
                    End If

                    Dim strComponent As String = "/RevenueItems/OptionalRevenueItems"
                    Dim HttpMethod As BelreNo.WC_WebAPIHelper.HttpMethod = BelreNo.WC_WebAPIHelper.HttpMethod.Post

                    ' ID 0 marks the row created by NewRow, which goes to Insert; any other ID
                    ' goes to Update.
                    If optionaleitem.ID = 0 Then
                        mobj_WebClient.OptionalRevenueItems.Insert(CType(itemToSend, TeltaTia.WC_OptionalRevenueItem))
                    Else
                        mobj_WebClient.OptionalRevenueItems.Update(CType(itemToSend, TeltaTia.WC_OptionalRevenueItem))
                    End If
                Next

                ' success is set only after every changed row has been sent. If a call throws,
                ' calls already made are not undone here, the dataset isn't reloaded, and False is
                ' returned.
                success = True
                ' Reading the table again shows the rows as stored and removes the ID 0
                ' placeholder.
                Call GetRevenueItemsOptional()
            End If
        Catch ex As Exception
            Dim myError As New IG_Error
            myError.ErrorDate = DateTime.Now.ToString
            myError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            myError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            myError.StackTrace = ex.StackTrace
            myError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                myError.InnerException = ex.InnerException.ToString
            End If
            myError.FormName = Me.Name
            myError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
        Return success
    End Function

    'Flat Amount textbox left
    Private Sub txtFlatAmount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFlatAmount.Leave
        Try
            If DsRevenueItemsOptional.RevenueItemsOptional.Rows.Count > 0 Then
                ' Table rows are indexed by the binding source Position, so the two orders must
                ' line up, with no sort or filter on bsRevenueItemsOptional.
                DsRevenueItemsOptional.RevenueItemsOptional.Rows(bsRevenueItemsOptional.Position).BeginEdit()
                Dim theAmount As Double = 0.0
                ' NumberStyles.Any in the current culture accepts currency symbols and group
                ' separators, so in en-US "$1,250.00" becomes 1250. Unparsable text leaves 0.
                Double.TryParse(txtFlatAmount.Text, NumberStyles.Any, CultureInfo.CurrentCulture, theAmount)
                DsRevenueItemsOptional.RevenueItemsOptional.Rows(bsRevenueItemsOptional.Position).Item("FlatAmount") = theAmount
                ' A negative amount is stored as 0, both in the row and in the following check.
                If theAmount < 0 Then
                    theAmount = 0
                    DsRevenueItemsOptional.RevenueItemsOptional.Rows(bsRevenueItemsOptional.Position).Item("FlatAmount") = 0
                    MessageBox.Show("Flat Amount can't be negative.", "Validation Error")

                End If
                ' Flat amount and percent are exclusive. Example: 1250 sets
                ' PercentOfLineItemAmount to 0 and locks its box, while 0 unlocks it.
                If theAmount <> 0 Then
                    DsRevenueItemsOptional.RevenueItemsOptional.Rows(bsRevenueItemsOptional.Position).Item("PercentOfLineItemAmount") = 0
                    txtPercentOfLineItemAmount.Enabled = False
                Else
                    txtPercentOfLineItemAmount.Enabled = True
                End If
                DsRevenueItemsOptional.RevenueItemsOptional.Rows(bsRevenueItemsOptional.Position).EndEdit()
            End If
        Catch ex As Exception
            Dim myError As New IG_Error
            myError.ErrorDate = DateTime.Now.ToString
            myError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            myError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            myError.StackTrace = ex.StackTrace
            myError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                myError.InnerException = ex.InnerException.ToString
            End If
            myError.FormName = Me.Name
            myError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    'Percent of line item amount textbox left
    Private Sub txtPercentOfLineItemAmount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPercentOfLineItemAmount.Leave
        Try
            If DsRevenueItemsOptional.RevenueItemsOptional.Rows.Count > 0 Then
                DsRevenueItemsOptional.RevenueItemsOptional.Rows(bsRevenueItemsOptional.Position).BeginEdit()
                Dim theAnswer As Double = 0.0
                ' The "%" signs are removed first because NumberStyles doesn't accept them, so
                ' "15%" parses as 15.
                Double.TryParse(Regex.Replace(txtPercentOfLineItemAmount.Text, "%", ""), NumberStyles.Any, CultureInfo.CurrentCulture, theAnswer)
                DsRevenueItemsOptional.RevenueItemsOptional.Rows(bsRevenueItemsOptional.Position).Item("PercentOfLineItemAmount") = theAnswer
                If theAnswer < 0 Then
                    theAnswer = 0
                    DsRevenueItemsOptional.RevenueItemsOptional.Rows(bsRevenueItemsOptional.Position).Item("PercentOfLineItemAmount") = 0
                    MessageBox.Show("Percent of Line Item Amount can't be negative.", "Validation Error")
                End If
                ' Mirrors the flat-amount handler: a nonzero percent zeroes FlatAmount and locks
                ' its box, and 0 unlocks it.
                If theAnswer <> 0 Then
                    DsRevenueItemsOptional.RevenueItemsOptional.Rows(bsRevenueItemsOptional.Position).Item("FlatAmount") = 0
                    ' The text is set too, so the box shows the 0 written to the row.
                    txtFlatAmount.Text = 0
                    txtFlatAmount.Enabled = False
                Else
                    txtFlatAmount.Enabled = True
                End If
                DsRevenueItemsOptional.RevenueItemsOptional.Rows(bsRevenueItemsOptional.Position).EndEdit()
            End If
        Catch ex As Exception
            Dim myError As New IG_Error
            myError.ErrorDate = DateTime.Now.ToString
            myError.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            myError.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            myError.StackTrace = ex.StackTrace
            myError.ErrorMessage = ex.Message
            If ex.InnerException IsNot Nothing Then
                myError.InnerException = ex.InnerException.ToString
            End If
            myError.FormName = Me.Name
            myError.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    'OptIn checkbox changed
    Private Sub chkOptIn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOptIn.CheckedChanged
        ' The two boxes stay opposite. Setting one raises the other's handler, which sets this box
        ' to the value it already has, so no further event fires and the chain stops.
        If chkOptIn.Checked = True Then
            chkOptOut.Checked = False
        Else
            chkOptOut.Checked = True
        End If

        If DsRevenueItemsOptional.RevenueItemsOptional.Rows.Count > 0 Then
            DsRevenueItemsOptional.RevenueItemsOptional.Rows(bsRevenueItemsOptional.Position).BeginEdit()
            ' Both handlers store chkOptIn.Checked, so OptIn reflects the in-state whichever box
            ' was clicked.
            DsRevenueItemsOptional.RevenueItemsOptional.Rows(bsRevenueItemsOptional.Position).Item("OptIn") = chkOptIn.Checked
            DsRevenueItemsOptional.RevenueItemsOptional.Rows(bsRevenueItemsOptional.Position).EndEdit()
        End If
    End Sub

    'OptOut checkbox changed
    Private Sub chkOptOut_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOptOut.CheckedChanged
        If chkOptOut.Checked = True Then
            chkOptIn.Checked = False
        Else
            chkOptIn.Checked = True
        End If

        If DsRevenueItemsOptional.RevenueItemsOptional.Rows.Count > 0 Then
            DsRevenueItemsOptional.RevenueItemsOptional.Rows(bsRevenueItemsOptional.Position).BeginEdit()
            DsRevenueItemsOptional.RevenueItemsOptional.Rows(bsRevenueItemsOptional.Position).Item("OptIn") = chkOptIn.Checked
            DsRevenueItemsOptional.RevenueItemsOptional.Rows(bsRevenueItemsOptional.Position).EndEdit()
        End If
    End Sub

    'Is Optional checkbox changed
    Private Sub chkOptional_CheckedChanged(sender As Object, e As EventArgs) Handles chkOptional.CheckedChanged
        ' While this handler changes chkIsHidden, the flag makes chkIsHidden's handler skip its
        ' logic, so the pair doesn't undo each other.
        If Not mbol_CheckedChanging AndAlso Not mbol_ChangingRows Then
            mbol_CheckedChanging = True
            ' Optional and Hidden are exclusive: making a row optional clears and locks Hidden and
            ' allows opt-in.
            If chkOptional.Checked = True Then
                If DsRevenueItemsOptional.RevenueItemsOptional.Rows.Count > 0 Then
                    chkIsHidden.Checked = False
                    chkIsHidden.Enabled = False
                    chkOptIn.Enabled = True
                End If
            Else
                ' Clearing Optional also clears opt-in; chkOptIn's handler then checks OptOut and
                ' writes OptIn False to the row.
                chkOptIn.Checked = False
                chkIsHidden.Enabled = True
                chkOptIn.Enabled = False
            End If
            mbol_CheckedChanging = False
        End If
    End Sub

    'Is Hidden checkbox changed
    Private Sub chkIsHidden_CheckedChanged(sender As Object, e As EventArgs) Handles chkIsHidden.CheckedChanged
        If Not mbol_CheckedChanging AndAlso Not mbol_ChangingRows Then
            mbol_CheckedChanging = True
            ' Mirrors chkOptional: hiding a row clears and locks Optional and locks opt-in, and
            ' unhiding unlocks both.
            If chkIsHidden.Checked = True Then
                If DsRevenueItemsOptional.RevenueItemsOptional.Rows.Count > 0 Then
                    chkOptional.Checked = False
                    chkOptional.Enabled = False
                    chkOptIn.Enabled = False
                End If
            Else
                chkOptional.Enabled = True
                chkOptIn.Enabled = True
            End If
            mbol_CheckedChanging = False
        End If
    End Sub

    Private Sub ddAction_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddAction.SelectedIndexChanged
        ' SelectedItem is Nothing while the list has no selection, and the row count check covers
        ' the empty table during setup.
        If DsRevenueItemsOptional.RevenueItemsOptional.Rows.Count > 0 AndAlso Not ddAction.SelectedItem Is Nothing Then
            DsRevenueItemsOptional.RevenueItemsOptional.Rows(bsRevenueItemsOptional.Position).BeginEdit()

            ' The value comes from the bsActions row built in GetSetUp: 1 for Add, 2 for
            ' Rebalance.
            Dim theAction As Integer = CType(ddAction.SelectedItem, DataRowView).Item("Value")
            DsRevenueItemsOptional.RevenueItemsOptional.Rows(bsRevenueItemsOptional.Position).Item("Action") = theAction

            ' Add forces the row to optional and not hidden and locks both boxes. The adjustment
            ' type goes back to the ID 0 placeholder and is locked, because only Rebalance uses
            ' it.
            If (theAction = 1) Then
                DsRevenueItemsOptional.RevenueItemsOptional.Rows(bsRevenueItemsOptional.Position).Item("IsOptional") = True
                chkOptional.Enabled = False
                DsRevenueItemsOptional.RevenueItemsOptional.Rows(bsRevenueItemsOptional.Position).Item("IsHidden") = False
                chkIsHidden.Enabled = False
                chkIsCustomAmount.Enabled = True
                ddAdjustmentType.SelectedIndex = 0
                ddAdjustmentType.Enabled = False
            Else
                chkOptional.Enabled = True
                chkIsHidden.Enabled = True
                chkIsCustomAmount.Enabled = False
                DsRevenueItemsOptional.RevenueItemsOptional.Rows(bsRevenueItemsOptional.Position).Item("IsCustomAmount") = False
                If DsRevenueItemsOptional.RevenueItemsOptional.Rows(bsRevenueItemsOptional.Position).Item("IsOptional") = True Then
                    chkIsHidden.Enabled = False
                    chkOptIn.Enabled = True
                ElseIf DsRevenueItemsOptional.RevenueItemsOptional.Rows(bsRevenueItemsOptional.Position).Item("IsHidden") = True Then
                    chkOptional.Enabled = False
                    chkOptIn.Enabled = False
                End If
                ddAdjustmentType.Enabled = True
            End If
            DsRevenueItemsOptional.RevenueItemsOptional.Rows(bsRevenueItemsOptional.Position).EndEdit()
        End If
    End Sub

    'Related Revenue Item combobox changed
    Private Sub ddRelatedRevenueItem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddRelatedRevenueItem.SelectedIndexChanged
        If DsRevenueItemsOptional.RevenueItemsOptional.Rows.Count > 0 AndAlso Not ddRelatedRevenueItem.SelectedItem Is Nothing Then
            DsRevenueItemsOptional.RevenueItemsOptional.Rows(bsRevenueItemsOptional.Position).BeginEdit()
            ' A null ItemNum on the chosen revenue item is stored as a null ItemNum_Optional;
            ' otherwise the number is copied.
            If TypeOf CType(ddRelatedRevenueItem.SelectedItem, DataRowView).Item("ItemNum") Is DBNull Then
                DsRevenueItemsOptional.RevenueItemsOptional.Rows(bsRevenueItemsOptional.Position).Item("ItemNum_Optional") = DBNull.Value
            Else
                DsRevenueItemsOptional.RevenueItemsOptional.Rows(bsRevenueItemsOptional.Position).Item("ItemNum_Optional") = CInt(CType(ddRelatedRevenueItem.SelectedItem, DataRowView).Item("ItemNum"))
                ' Descr is filled from the item name only on user changes, not while a row loads.
                If Not mbol_ChangingRows AndAlso Not TypeOf CType(ddRelatedRevenueItem.SelectedItem, DataRowView).Item("ItemName") Is DBNull Then
                    ' Descr is filled only when it already holds a value, such as the "" from
                    ' NewRow. Example: picking "Parking Fee" on a new row sets Descr to "Parking
                    ' Fee", while a null Descr stays null.
                    If Not TypeOf DsRevenueItemsOptional.RevenueItemsOptional.Rows(bsRevenueItemsOptional.Position).Item("Descr") Is DBNull Then
                        DsRevenueItemsOptional.RevenueItemsOptional.Rows(bsRevenueItemsOptional.Position).Item("Descr") = CType(ddRelatedRevenueItem.SelectedItem, DataRowView).Item("ItemName").ToString
                    End If
                End If
            End If
            DsRevenueItemsOptional.RevenueItemsOptional.Rows(bsRevenueItemsOptional.Position).EndEdit()
        End If
    End Sub

    Private Sub bsRevenueItemsOptional_CurrentChanged(sender As Object, e As EventArgs) Handles bsRevenueItemsOptional.CurrentChanged
        If Not bsRevenueItemsOptional.Current Is Nothing Then
            ' Set first, so the handlers raised by the control changes below treat them as a row
            ' load, not a user edit.
            mbol_ChangingRows = True
            ' Setting chkOptOut drives the pair. The chkOptOut handler doesn't check
            ' mbol_ChangingRows, so it flips chkOptIn and writes OptIn back to this row.
            If bsRevenueItemsOptional.Current.Item("OptIn") = True Then
                chkOptOut.Checked = False
            Else
                chkOptOut.Checked = True
            End If

            ' A box is enabled when its partner is null or 0. Both are enabled when both are 0,
            ' and a nonzero amount locks the other box, matching the leave handlers.
            txtPercentOfLineItemAmount.Enabled = (bsRevenueItemsOptional.Current.Item("FlatAmount") Is DBNull.Value OrElse bsRevenueItemsOptional.Current.Item("FlatAmount") = 0)
            txtFlatAmount.Enabled = (bsRevenueItemsOptional.Current.Item("PercentOfLineItemAmount") Is DBNull.Value OrElse bsRevenueItemsOptional.Current.Item("PercentOfLineItemAmount") = 0)

            If TypeOf bsRevenueItemsOptional.Current.Item("ItemNum_Optional") Is DBNull Then
                ddRelatedRevenueItem.SelectedValue = DBNull.Value
            Else
                ddRelatedRevenueItem.SelectedValue = CInt(bsRevenueItemsOptional.Current.Item("ItemNum_Optional"))
            End If

            ' This can raise ddAction_SelectedIndexChanged, which doesn't check mbol_ChangingRows
            ' and writes Action and the flags to the row. The block below then applies the same
            ' Action rules directly to the current row.
            ddAction.SelectedValue = CInt(bsRevenueItemsOptional.Current.Item("Action"))
            CType(bsRevenueItemsOptional.Current, DataRowView).BeginEdit()
            If bsRevenueItemsOptional.Current.Item("Action") = 1 Then
                chkOptional.Enabled = False
                chkOptIn.Enabled = True
                bsRevenueItemsOptional.Current.Item("IsOptional") = True
                chkIsHidden.Enabled = False
                bsRevenueItemsOptional.Current.Item("IsHidden") = False
                chkIsCustomAmount.Enabled = True
            Else
                chkOptional.Enabled = True
                chkIsHidden.Enabled = True
                If bsRevenueItemsOptional.Current.Item("IsOptional") = True Then
                    chkOptional.Enabled = True
                    chkIsHidden.Enabled = False
                    chkOptIn.Enabled = True
                ElseIf bsRevenueItemsOptional.Current.Item("IsHidden") = True Then
                    chkOptional.Enabled = False
                    chkIsHidden.Enabled = True
                    chkOptIn.Enabled = False
                    ' A hidden row can't be opted in, so OptIn is cleared and OptOut set.
                    bsRevenueItemsOptional.Current.Item("OptIn") = False
                    bsRevenueItemsOptional.Current.Item("OptOut") = True
                End If
                ' Custom amounts are only allowed with Add (Action 1).
                bsRevenueItemsOptional.Current.Item("IsCustomAmount") = False
                chkIsCustomAmount.Enabled = False
            End If
            CType(bsRevenueItemsOptional.Current, DataRowView).EndEdit()
            ' Cleared so later clicks by the user are handled again.
            mbol_ChangingRows = False
        End If
    End Sub

    Private Sub ddRevenueItem_SelectedIndexChanged(sender As Object, e As EventArgs) Handles RevenueItemsBindingSource.PositionChanged
        ' Runs when the main revenue item's position changes and limits the adjustment types to
        ' that item's accounting package.
        If RevenueItemsBindingSource.Current IsNot Nothing Then
            Dim dr As dsRevenueItemCodes.RevenueItemsRow = CType(CType(RevenueItemsBindingSource.Current, DataRowView).Row, dsRevenueItemCodes.RevenueItemsRow)
            Dim accpkgid As Integer = 0
            ' A null AccountingPackageID counts as 0, so only types with package 0 remain, plus
            ' the placeholder.
            If Not dr.IsAccountingPackageIDNull Then accpkgid = dr.AccountingPackageID
            ' Index 0 keeps the placeholder. Example: package 3 shows the placeholder and every
            ' type whose AccountingPackageID is 3. Where is lazy, and IndexOf searches the full
            ' mlst_AdjustmentTypes, which is kept unfiltered for that reason.
            bsAdjustmentTypes.DataSource = mlst_AdjustmentTypes.Where(Function(x) (mlst_AdjustmentTypes.IndexOf(x) = 0) OrElse (x.AccountingPackageID = accpkgid))
        End If
    End Sub
End Class
