' Edits the AccountingPackages table through a data-bound grid. Load binds the column-wide lookup
' lists first, then fills the typed dataset, then gives each row its own revenue-item and
' payment-type lists; the per-row lists need rows, so they must come last. Each row's package-type
' value drives FormatGridViewRow, which unlocks only the credential cells that type uses and sets
' the test-connection link text, with the shared mbol_InFormatGridRow flag blocking reentry. Save
' pushes every pending dataset change through the table adapter and re-checks the licensed package
' cap, which gates the New button. Clicking the test cell runs a per-type connection test; type 4
' first renews or obtains tokens, writes them into the row and saves.
Imports System.Data.SqlClient
Imports BelreNo
Imports WelviNo

Public Class frmAccountingPackages
    
    ''' <summary>
    ''' Reentry guard owned by FormatGridViewRow. It is set on entry and cleared in that method's
    ''' Finally. Any call made while one row is being formatted returns at once without touching its
    ''' row. The Finally reset means a logged exception cannot leave later formatting switched off.
    ''' </summary>
    Dim mbol_InFormatGridRow As Boolean = False

    '***************************************************************
    '*************** FORM LOAD/UNLOAD SECTION **********************
    '***************************************************************

    Private Sub frmAccountingPackages_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The order matters. GetDropDownData binds the column lookups before GetData fills rows,
        ' so combo cells can find their display items. GetRevenueItems and GetPaymentTypes loop
        ' over grid rows, so they only do work after GetData has bound the rows. An exception in
        ' any step jumps to the Catch, leaving the form open with whatever was already loaded.
        Try
            'Load all the dropdown data for the form
            Me.GetDropDownData()

            'Load the Grid Data
            Me.GetData()

            'Load the revenue items in the drop down
            Me.GetRevenueItems()

            'Load the Payment Types In the drop down
            Me.GetPaymentTypes()

            'Disable the New button if necessary
            Me.cmdNew.Enabled = Me.CanAddAccountingPackges()

        Catch ex As Exception
            'Write error to db error table
            Dim objError As New Belbenix.IG_Error
            ' This catch pattern repeats across the form. An IG_Error record receives the time,
            ' user, database name, stack trace, message, the inner exception text when one exists,
            ' and the form name. RecordError writes it, and then the message is shown to the user.
            objError.ErrorDate = DateTime.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()

            'Display Error to user.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try
    End Sub

#Region "   Form Load Methods   "

    ''' <summary>
    ''' Gives each row's ItemNum combo cell its own list: the active revenue items of that row's
    ''' accounting package. The list is converted to a DataTable so the cell can show ItemName and
    ''' store ItemNum. This makes one manager call per row. The package id is read from the cell as
    ''' is, with no check for an unsaved row.
    ''' </summary>
    Private Sub GetRevenueItems()
        For Each Row As DataGridViewRow In dgAccountingPackages.Rows
            Dim revenueItemMngr As New WC_RevenueItemManager
            Dim revItemList As New List(Of WC_RevenueItem)
            revItemList = revenueItemMngr.GetActiveRevenueItemsByAccountingPackage(Row.Cells("AccountingPackageIDColumn").Value, True)
            Dim revItemDt As DataTable = WC_ListHelper.ConvertListToDataTable(revItemList)

            Dim ItemNumCell As DataGridViewComboBoxCell = Row.Cells.Item("ItemNumColumn")
            ' A cell-level DataSource applies to this cell only. Two rows belonging to different
            ' packages therefore offer different item choices in the same column.
            ItemNumCell.DataSource = revItemDt
            ItemNumCell.DisplayMember = "ItemName"
            ItemNumCell.ValueMember = "ItemNum"
        Next
    End Sub

#Region "Combo Box Customization"

    ''' <summary>
    ''' The grid reuses one editing control per cell type, so the same ComboBox instance comes back
    ''' for later edits. Removing each handler before adding it keeps exactly one subscription. The
    ''' handlers are attached only when the package-type column is edited, but they stay on the
    ''' reused combo when it later edits other combo columns. That is why the commit handler checks
    ''' the column name again.
    ''' </summary>
    Private Sub dgvSurveyQuestions_EditingControlShowing(sender As Object, e As _
          DataGridViewEditingControlShowingEventArgs) Handles dgAccountingPackages.EditingControlShowing

        ' Reference the combo box from the control.
        Dim combo As ComboBox = TryCast(e.Control, ComboBox)
        If combo IsNot Nothing Then
            If DirectCast(sender, DataGridView).CurrentCell.OwningColumn.Name = "PackageTypeColumn" Then
                ' Remove an existing event-handler, if present, to avoid 
                ' adding multiple handlers when the editing control is reused.
                RemoveHandler combo.SelectionChangeCommitted, _
                    New EventHandler(AddressOf PackageTypeComboBox_SelectionChangeComitted)
                RemoveHandler combo.Disposed, _
                        New EventHandler(AddressOf PackageTypeComboBox_Disposd)


                ' Add the event handler. 
                AddHandler combo.SelectionChangeCommitted, _
                    New EventHandler(AddressOf PackageTypeComboBox_SelectionChangeComitted)
                AddHandler combo.Disposed, _
                        New EventHandler(AddressOf PackageTypeComboBox_Disposd)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the newly committed package type straight into the bound AccountingPackagesRow at the
    ''' moment of selection, instead of waiting for the cell edit to end. A formatting pass that
    ''' reads the row afterwards, such as the one CellValidating runs, therefore already sees the
    ''' new type and locks or unlocks the credential cells to match.
    ''' </summary>
    Private Sub PackageTypeComboBox_SelectionChangeComitted(ByVal sender As Object, ByVal e As EventArgs)
        ' This event handler is called when the selection in the combo box has
        ' actually changed. If the PackageTypeColumn is being validated.

        If DirectCast(sender, DataGridViewComboBoxEditingControl).EditingControlDataGridView.CurrentCell.OwningColumn.Name = "PackageTypeColumn" Then

            'Holds Current Control being modified.
            Dim combo As ComboBox = DirectCast(sender, ComboBox)

            'Data Row to be modified.
            Dim currentRow As dsAccountingPackages.AccountingPackagesRow
            ' For rows bound to the table, DataBoundItem is a DataRowView. If the cast or the Row
            ' access fails, the empty Catch absorbs it and currentRow stays Nothing, so no write
            ' happens below.
            Try
                currentRow = DirectCast(DirectCast(sender, DataGridViewComboBoxEditingControl).EditingControlDataGridView.CurrentCell.OwningRow.DataBoundItem, DataRowView).Row
            Catch
            End Try

            'check to make sure we have a control and the value has chagned before making a change
            If Not combo Is Nothing AndAlso
                Not currentRow Is Nothing AndAlso
                currentRow.PackageType <> combo.SelectedValue Then

                'QuickBooks Online
                If combo.SelectedValue = 4 Then
                End If

            End If
            ' The value is assigned whether or not it changed. SelectedValue is the PackageTypeID
            ' value member built in GetDropDownData; for example, choosing the entry with id 0
            ' sets PackageType to 0.
            If Not currentRow Is Nothing Then
                currentRow.PackageType = combo.SelectedValue
            End If

        End If

    End Sub
    ''' <summary>
    ''' Runs when the grid disposes the editing combo, and detaches the handler from that control.
    ''' </summary>
    Private Sub PackageTypeComboBox_Disposd(ByVal sender As Object, ByVal e As EventArgs)
        RemoveHandler DirectCast(sender, DataGridViewComboBoxEditingControl).SelectionChangeCommitted, _
                    AddressOf Me.PackageTypeComboBox_SelectionChangeComitted
        RemoveHandler DirectCast(sender, DataGridViewComboBoxEditingControl).Disposed, _
               AddressOf Me.PackageTypeComboBox_SelectionChangeComitted
    End Sub

#End Region

#Region "  Cell Mouse Clicks  "

    Private Sub dgAccountingPackagesOnCellMouseUp(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles dgAccountingPackages.CellMouseUp
        'Check to see which cell has been clicked
        If DirectCast(sender, DataGridView).SelectedCells(0).OwningColumn.HeaderText = "Item Num (Bigcommerce Setting)" Then
            Dim RowIndex As Integer = DirectCast(sender, DataGridView).SelectedCells(0).RowIndex
            Dim cmbbx As DataGridViewComboBoxCell = dgAccountingPackages.Rows(RowIndex).Cells("ItemNumColumn")
        End If
    End Sub

    ''' <summary>
    ''' Wraps the single revenue item id in a one-element list and asks the manager for the taxable
    ''' revenue items tied to it. The result is returned as a DataTable built by the same list
    ''' converter used for the grid's combo cells.
    ''' </summary>
    Private Function GetRevenueTaxItems(ByVal RevItem As Integer) As DataTable
        Dim DT As New DataTable
        Dim RevList As New List(Of Integer)
        RevList.Add(RevItem)
        Dim revMngr As New WC_RevenueItemManager
        Dim TaxRevItems As New List(Of WC_RevenueItem)
        TaxRevItems = revMngr.GetTaxableRevenueItemsForTaxRevenueItem(RevList)
        DT = WC_ListHelper.ConvertListToDataTable(TaxRevItems)

        Return DT
    End Function

#End Region

    ''' <summary>
    ''' Fills the typed dataset's AccountingPackages table with every row, ordered by Name, using an
    ''' adapter from a new IG_Data. It then runs FormatGridView so each row's read-only cells and
    ''' link text match its type. There is no local handling: exceptions go up to the Load handler's
    ''' Catch.
    ''' </summary>
    Private Sub GetData()
        Dim ctrlData As IG_Data
        Try
            ctrlData = New IG_Data("")
            ' prepare the grid for formating
            ctrlData.GetDataAdapter("Select * From AccountingPackages Order by Name", Nothing, Nothing, CommandType.Text, Nothing).Fill(Me.DsAccountingPackages.AccountingPackages)

            ctrlData.Dispose()

            Me.FormatGridView()

        Catch ex As Exception
            ' rethrow the error
            Throw ex


        End Try
    End Sub

    ''' <summary>
    ''' Gives each row's payment-type combo cell a list scoped to that row's package id. When the id
    ''' does not parse to a positive number, the row keeps no per-cell list, because TryParse leaves
    ''' intAcctPkID at 0.
    ''' </summary>
    Private Sub GetPaymentTypes()
        '
        ' Will loop through each data row and set the payment type combo box based on the Accounting Package ID
        '

        For Each dgRow In dgAccountingPackages.Rows

            If Not dgRow.Cells("PaymentTypeIDColumn") Is Nothing Then
                Dim ComboCell As DataGridViewComboBoxCell = dgRow.Cells("PaymentTypeIDColumn")

                Dim intAcctPkID As Integer = 0
                Int32.TryParse(CStr(dgRow.Cells("AccountingPackageIDColumn").Value), intAcctPkID)

                If intAcctPkID > 0 Then
                    ' Get the payment type data
                    Dim ctrlPayTypes As New IG_PaymentType
                    ' The True, id, True arguments are passed through unchanged. The returned
                    ' table is bound with PaymentType displayed and PaymentTypeID stored.
                    Dim dt As DataTable = ctrlPayTypes.GetPaymentTypes(True, intAcctPkID, True)

                    ComboCell.DataSource = dt
                    ComboCell.DisplayMember = "PaymentType"
                    ComboCell.ValueMember = "PaymentTypeID"
                End If
            End If

        Next


    End Sub

    ''' <summary>
    ''' Binds the three column-wide lookups: entities from IG_Entity, a package-type table built in
    ''' memory, and adjustment types from the manager. Types 1 and 4 are always added. Type 2 or 3
    ''' is added only when the license manager reports the matching license or IsEvratorAdmin is
    ''' set. Type 0 always comes last. For example, a non-admin whose license has HasIntAcct only
    ''' gets ids 1, 4, 3, 0, in that order.
    ''' </summary>
    Private Sub GetDropDownData()
        Try
            Dim EntityCtrl As New IG_Entity
            Dim entityDT As DataTable = EntityCtrl.GetEntitys()
            Dim licManager As WC_ProductLicenseManager = WC_WindowsFormApplication.GetProductLicenseManager

            ' Get EntityI Drop Down List
            Dim dgEntityColumn As DataGridViewComboBoxColumn = dgAccountingPackages.Columns("EntityIDColumn")
            dgEntityColumn.DataSource = entityDT
            dgEntityColumn.DisplayMember = "EntityName"
            dgEntityColumn.ValueMember = "EntityID"

            'Populate the PackageTypeColumn dropdown.
            Dim PackageTypeDT As New DataTable("PackageType")
            ' Column 0 holds the display text and column 1 the id. The rows below fill them by
            ' index in that order.
            Dim PackageTypeColumn As New DataColumn("PackageType", GetType(String))
            Dim PackageTypeIDColumn As New DataColumn("PackageTypeID", GetType(Integer))
            PackageTypeDT.Columns.Add(PackageTypeColumn)
            PackageTypeDT.Columns.Add(PackageTypeIDColumn)
            'Populate PackageTypeDT with the Accounting Package Types we will use.
            Dim PackageTypeRow As DataRow = PackageTypeDT.NewRow()
            PackageTypeRow(0) = "Quickbooks"
            PackageTypeRow(1) = 1
            PackageTypeDT.Rows.Add(PackageTypeRow)
            Dim PackageTypeRow4 As DataRow = PackageTypeDT.NewRow()
            PackageTypeRow4(0) = "QuickBooks Online"
            PackageTypeRow4(1) = 4
            PackageTypeDT.Rows.Add(PackageTypeRow4)
            Dim verCls As New IG_Version
            ' If a stored row's type is missing from this list (for example 2 without the
            ' license), its combo cell has no matching item. The empty DataError handler keeps the
            ' grid from showing its default error dialog for such a value.
            If licManager.HasMsDynamicsGp OrElse WC_ApplicationManager.ApplicationInstance.IsEvratorAdmin Then
                Dim PackageTypeRow2 As DataRow = PackageTypeDT.NewRow()
                PackageTypeRow2(0) = "Microsoft Dynamics GP"
                PackageTypeRow2(1) = 2
                PackageTypeDT.Rows.Add(PackageTypeRow2)
            End If

            If licManager.HasIntAcct OrElse WC_ApplicationManager.ApplicationInstance.IsEvratorAdmin Then
                Dim PackageTypeRow3 As DataRow = PackageTypeDT.NewRow()
                PackageTypeRow3(0) = "Intacct"
                PackageTypeRow3(1) = 3
                PackageTypeDT.Rows.Add(PackageTypeRow3)
            End If
            Dim PackageTypeRow0 As DataRow = PackageTypeDT.NewRow()
            PackageTypeRow0(0) = "None"
            PackageTypeRow0(1) = 0
            PackageTypeDT.Rows.Add(PackageTypeRow0)
            'set the datasource
            Dim dgPackageTypeColumn As DataGridViewComboBoxColumn = dgAccountingPackages.Columns("PackageTypeColumn")
            dgPackageTypeColumn.DataSource = PackageTypeDT
            dgPackageTypeColumn.DisplayMember = "PackageType"
            dgPackageTypeColumn.ValueMember = "PackageTypeID"

            'AdjusmentType
            Dim adjustMngr As New WC_AdjustmentTypeManager
            Dim typeList As New List(Of WC_AdjustmentType)
            typeList = adjustMngr.GetAdjustmentTypes()
            ' The adjustment type list is converted the same way as the revenue items, and is
            ' shared by every row through the column rather than scoped per row.
            Dim typeDt As DataTable = WC_ListHelper.ConvertListToDataTable(typeList)
            Dim dgAdjustmentTypeIDColumn As DataGridViewComboBoxColumn = dgAccountingPackages.Columns("AdjustmentTypeIDColumn")
            dgAdjustmentTypeIDColumn.DataSource = typeDt
            dgAdjustmentTypeIDColumn.DisplayMember = "AdjustmentType"
            dgAdjustmentTypeIDColumn.ValueMember = "AdjustmentTypeID"
        Catch ex As Exception
            'Rethrow the error to the calling method.
            Throw ex
        End Try
    End Sub

#End Region

#Region "  Save Routine  "

    ''' <summary>
    ''' Shows the wait cursor during the save. The Finally restores it whether SaveData succeeds or
    ''' its exception is logged and shown.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSave.Click
        ' set the cursor
        Me.Cursor = Cursors.WaitCursor

        Try
            Me.SaveData()

        Catch ex As Exception
            'Write error to db error table
            Dim objError As New Belbenix.IG_Error
            objError.ErrorDate = DateTime.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()

            'Display Error to user.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' set the cursor
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' EndEdit runs first to commit any pending edit from the binding source into the dataset row;
    ''' without it, the row being edited would be missing from the Update.
    ''' </summary>
    Private Sub SaveData()
        Dim dta As IG_Data

        Me.AccountingPackagesBindingSource.EndEdit()
        dta = New IG_Data("")
        ' The table adapter is pointed at a new IG_Data's connection. Update then writes every
        ' added, modified and deleted row in the table.
        Me.AccountingPackagesTableAdapter.Connection = dta.Connection
        Me.AccountingPackagesTableAdapter.Update(Me.DsAccountingPackages.AccountingPackages)
        dta.Dispose()

        Dim acctPkgMngr As New WC_AccountingPackageManager
        ' Shows or hides a top-navigation menu item, based on the manager's check of which package
        ' types are in use. The check runs after the update, so it sees the saved state.
        WC_WindowsFormApplication.GetWPFApplicationHelperObject.GetMainTopNavigationContainer() _
            .ShowQboDesktopRevenueClassTypeCodesMenuItem(acctPkgMngr.UsesQuickBooksAccountingPackage)


        ' Recomputed because a save can follow an add or a delete. SaveData is also called by
        ' cmdDelete and by the type-4 authorization flow, so those paths show the same
        ' confirmation.
        Me.cmdNew.Enabled = Me.CanAddAccountingPackges()
        MessageBox.Show("Accounting Packages Saved.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

#End Region

    '***************************************************************
    '**************** Close Form Button SECTION ************************
    '***************************************************************

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub


    '***************************************************************
    '*************** DATA ENTRY VALIDATION SECTION ****************
    '***************************************************************

    Private Sub DeleteSelectRowsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteSelectRowsToolStripMenuItem.Click
        ' Removes the binding source's current row from the table. A row loaded from the database
        ' is only marked deleted, and is removed from the database on the next save. Unlike
        ' cmdDelete, no dependent-record count is checked here.
        Me.AccountingPackagesBindingSource.RemoveAt(Me.AccountingPackagesBindingSource.Position)
        Me.AccountingPackagesBindingSource.EndEdit()
    End Sub

    ''' <summary>
    ''' Left empty on purpose: handling the event stops the grid from showing its default error
    ''' dialog, for example when a combo cell holds a value missing from its list.
    ''' </summary>
    Private Sub dgAccountingPackages_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgAccountingPackages.DataError

    End Sub

    ''' <summary>
    ''' Re-formats every row, not only the edited one, each time any cell validates. This keeps the
    ''' lock state in step after the commit handler has written a new package type into the data
    ''' row.
    ''' </summary>
    Private Sub dgAccountingPackages_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles dgAccountingPackages.CellValidating
        Try
            Me.FormatGridView()
        Catch ex As Exception
            'Write error to db error table
            Dim objError As New Belbenix.IG_Error
            objError.ErrorDate = DateTime.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()

            'Display Error to user.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

#Region "  Format Grid  "

    ''' <summary>
    ''' Applies FormatGridViewRow to each row. It passes True as firstLoad, which FormatGridViewRow
    ''' accepts but does not read. Each row call catches its own exceptions, so one failing row does
    ''' not stop the loop.
    ''' </summary>
    Private Sub FormatGridView()
        Try
            ' Go through each row
            For Each Row As DataGridViewRow In dgAccountingPackages.Rows
                ' Pass the logic off to has another method for each
                Me.FormatGridViewRow(Row, True)
            Next

        Catch ex As Exception
            'Write error to db error table
            Dim objError As New Belbenix.IG_Error
            objError.ErrorDate = DateTime.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()

            'Display Error to user.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try
    End Sub

    ''' <summary>
    ''' Locks and greys all six credential cells, then unlocks and whitens only the cells the row's
    ''' type uses, and sets the test link text. Type 1 unlocks the directory and company file cells,
    ''' type 2 the connection string, and type 3 its customer, user and password cells. Type 4
    ''' unlocks none, and type 0 or any other value leaves everything locked with empty link text.
    ''' For example, switching a row from 1 to 3 relocks the type-1 cells and opens the type-3 ones.
    ''' </summary>
    Private Sub FormatGridViewRow(ByVal Row As DataGridViewRow, Optional ByVal firstLoad As Boolean = False)
        ' guard against recursion
        If mbol_InFormatGridRow Then Exit Sub
        mbol_InFormatGridRow = True

        Try

            ' A row with no type yet keeps its current cell states untouched.
            If Not Row.Cells("PackageTypeColumn").Value Is DBNull.Value Then
                'disable all cells and set as needed.  This allows me to cleanup all code in this event and just let it do its thing
                Row.Cells("QB_ApplicationDirectoryColumn").ReadOnly = True
                Row.Cells("QB_CompanyFileColumn").ReadOnly = True
                Row.Cells("MDGP_ConnectionStringColumn").ReadOnly = True
                Row.Cells("Intacct_CustomerIDColumn").ReadOnly = True
                Row.Cells("Intacct_UserIDColumn").ReadOnly = True
                Row.Cells("Intacct_PasswordColumn").ReadOnly = True

                'Set background color to reflect read only cells.

                Row.Cells("QB_ApplicationDirectoryColumn").Style.BackColor = SystemColors.Control
                Row.Cells("QB_CompanyFileColumn").Style.BackColor = SystemColors.Control
                Row.Cells("MDGP_ConnectionStringColumn").Style.BackColor = SystemColors.Control
                Row.Cells("Intacct_CustomerIDColumn").Style.BackColor = SystemColors.Control
                Row.Cells("Intacct_UserIDColumn").Style.BackColor = SystemColors.Control
                Row.Cells("Intacct_PasswordColumn").Style.BackColor = SystemColors.Control

                'Clear the test connection link text.
                Row.Cells("TestConnectionColumn").Value = ""

                'lets deal with the package type

                Select Case CInt(Row.Cells("PackageTypeColumn").Value)
                    Case 1 'Quickbooks
                        Row.Cells("QB_ApplicationDirectoryColumn").ReadOnly = False
                        Row.Cells("QB_CompanyFileColumn").ReadOnly = False
                        Row.Cells("QB_ApplicationDirectoryColumn").Style.BackColor = SystemColors.Window
                        Row.Cells("QB_CompanyFileColumn").Style.BackColor = SystemColors.Window
                        Row.Cells("TestConnectionColumn").Value = "Test Quickbooks Connection"

                    Case 2 'Microsoft Dynamics GP
                        Row.Cells("MDGP_ConnectionStringColumn").ReadOnly = False
                        Row.Cells("MDGP_ConnectionStringColumn").Style.BackColor = SystemColors.Window
                        Row.Cells("TestConnectionColumn").Value = "Test Microsoft Dynamics GP Connection"

                    Case 3 'Intacct
                        Row.Cells("Intacct_CustomerIDColumn").ReadOnly = False
                        Row.Cells("Intacct_UserIDColumn").ReadOnly = False
                        Row.Cells("Intacct_PasswordColumn").ReadOnly = False
                        Row.Cells("Intacct_CustomerIDColumn").Style.BackColor = SystemColors.Window
                        Row.Cells("Intacct_UserIDColumn").Style.BackColor = SystemColors.Window
                        Row.Cells("Intacct_PasswordColumn").Style.BackColor = SystemColors.Window
                        Row.Cells("TestConnectionColumn").Value = "Test Intacct Connection"

                    ' No credential cells are unlocked for type 4: its tokens are written by the
                    ' authorization flow in the click handler, not typed in.
                    Case 4 'QuickBooks Online
                        'For QuickBooks Online, we will leverage an embeded WPF WebBrowser window.
                        Row.Cells("TestConnectionColumn").Value = "Authorize and Test Connection"


                End Select
            End If
        Catch ex As Exception
            'Write error to db error table
            Dim objError As New Belbenix.IG_Error
            objError.ErrorDate = DateTime.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()

            'Display Error to user.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' Cleared in the Finally so that a logged exception cannot leave the guard set, which
            ' would otherwise skip all later formatting.
            mbol_InFormatGridRow = False
        End Try
    End Sub
    ''' <summary>
    ''' True while the bound row count is below the license's allowed number. For example, with 2
    ''' allowed and one row it returns True; after a second row is added it returns False and New is
    ''' disabled. The count includes added rows that are not yet saved.
    ''' </summary>
    Private Function CanAddAccountingPackges() As Boolean
        Return Me.AccountingPackagesBindingSource.Count < WC_WindowsFormApplication.GetProductLicenseManager.GetNumberOfAccountingPackagesAllowed
    End Function

#End Region

    ''' <summary>
    ''' Handles the grid's single Click, despite the method's name. It finds the cell under the
    ''' mouse pointer by hit-testing the cursor's client position. Only a click on a data cell in
    ''' the test-connection column starts a test. The wait cursor is reset at the end, after the
    ''' outer Catch.
    ''' </summary>
    Private Sub dgAccountingPackages_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgAccountingPackages.Click

        ' set the cursor
        Me.Cursor = Cursors.WaitCursor

        Try

            Dim p As Point = dgAccountingPackages.PointToClient(Cursor.Position)
            Dim hti As System.Windows.Forms.DataGridView.HitTestInfo = dgAccountingPackages.HitTest(p.X, p.Y)
            ' A Cell hit excludes headers and empty space, so the row and column indexes point at
            ' a real cell.
            If hti.Type = DataGridViewHitTestType.Cell Then
                If hti.ColumnIndex < dgAccountingPackages.Columns.Count Then 'columns
                    Dim row As DataGridViewRow = dgAccountingPackages.Rows(hti.RowIndex)

                    Dim PackageType As Integer = 0
                    ' Defaults to 0 when the type is unset, so that case shows no result message.
                    If Not row.Cells("PackageTypeColumn").Value Is DBNull.Value Then
                        PackageType = CInt(row.Cells("PackageTypeColumn").Value)
                    End If

                    If dgAccountingPackages.Columns(hti.ColumnIndex).Name = Me.TestConnectionColumn.Name Then
                        'Create New IG_Accounting Packages Object to test the connection.
                        Dim AcctPkgCtrl As New IG_AccountingPackages
                        Dim TestResult As Boolean = False

                        'Test The Documents Connection.
                        Try
                            ' Re-read inside the inner Try, so a failure here is logged and shown
                            ' by the inner Catch. TestResult then stays False, and "Connection
                            ' Failed." follows the error box for any nonzero type.
                            PackageType = row.Cells("PackageTypeColumn").Value
                            Select Case PackageType
                                ' Type 0 tests nothing and, through the check below, shows no
                                ' message.
                                Case 0
                                    'nothing to test
                                Case 1
                                    'Handle Quickbooks
                                    TestResult = AcctPkgCtrl.TestAccountingPackageConnection(
                                         IG_AccountingPackages.AccountingPackageType.Quickbooks,
                                         row.Cells("QB_ApplicationDirectoryColumn").Value.ToString,
                                         row.Cells("QB_CompanyFileColumn").Value.ToString,
                                         "", "", "", "", Nothing)
                                Case 2
                                    'Handle Microsoft Dynamics GP
                                    TestResult = AcctPkgCtrl.TestAccountingPackageConnection(
                                        IG_AccountingPackages.AccountingPackageType.MicrosoftDynamicsGP,
                                        "", "",
                                        row.Cells("MDGP_ConnectionStringColumn").Value.ToString,
                                        "", "", "", Nothing)
                                Case 3
                                    'Handle Intacct
                                    Dim CustomerID As String = row.Cells("Intacct_CustomerIDColumn").Value.ToString
                                    Dim UserID As String = row.Cells("Intacct_UserIDColumn").Value.ToString
                                    Dim Password As String = row.Cells("Intacct_PasswordColumn").Value.ToString
                                    ' Type 3 passes its three credentials as the last three
                                    ' strings, with the other strings empty and no package id.
                                    TestResult = AcctPkgCtrl.TestAccountingPackageConnection(
                                        IG_AccountingPackages.AccountingPackageType.Intacct,
                                        "", "", "",
                                        CustomerID,
                                        UserID,
                                        Password,
                                        Nothing)

                                Case 4
                                    'Handle QuickBooks Online
                                    Dim _tokenValue As String = row.Cells("QboTokenColumn").Value
                                    ' By the end of this block, _hasToken is True when a fresh
                                    ' authorization must be requested. An empty token gives True.
                                    ' A token plus a secret also gives True. A token without a
                                    ' secret calls ReconnectRealm: a returned token is stored with
                                    ' the current date and sets False, and no token leaves it
                                    ' False. A PlatformResponseException with code 212 gives
                                    ' False; any other code gives True.
                                    Dim _hasToken As Boolean = String.IsNullOrWhiteSpace(_tokenValue)
                                    Dim _acctPackageID As Integer = row.Cells("AccountingPackageIDColumn").Value
                                    If Not String.IsNullOrWhiteSpace(_tokenValue) Then
                                        Try
                                            Dim _tokenSecretValue As String = row.Cells("QboTokenSecretcolumn").Value
                                            If Not String.IsNullOrWhiteSpace(_tokenSecretValue) Then
                                                _hasToken = True
                                            Else
                                                Dim _qboToken As TeltaTia.QuickBooksOnline.Dto.QboToken = Me.RenewQuickBooksOnlineAccessToken(_acctPackageID)
                                                If _qboToken IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(_qboToken.Token) Then
                                                    row.Cells("QboTokenColumn").Value = _qboToken.Token
                                                    row.Cells("AcquiredDateColumn").Value = Date.Now
                                                    _hasToken = False
                                                End If
                                            End If

                                        Catch ex As TeltaTia.QuickBooksOnline.Dto.PlatformResponseException
                                            If ex.ErrorCode = 212 Then
                                                _hasToken = False
                                            Else
                                                _hasToken = True
                                            End If
                                        End Try
                                    End If
                                    ' _reauth marks a failed new authorization. It skips the
                                    ' connection test, so TestResult stays False and "Connection
                                    ' Failed." is shown.
                                    Dim _reauth As Boolean = False
                                    If _hasToken Then
                                        'get new tokens
                                        Dim _qboToken As TeltaTia.QuickBooksOnline.Dto.QboToken = Me.GetNewQuickBooksOnlineAccessToken()
                                        If _qboToken IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(_qboToken.AccessToken) Then
                                            row.Cells("QboTokenColumn").Value = _qboToken.RefreshToken
                                            row.Cells("QboTokenSecretColumn").Value = ""
                                            row.Cells("QboCompanyIdColumn").Value = If(_qboToken.CompanyId, "")
                                            row.Cells("AcquiredDateColumn").Value = Date.Now
                                            _hasToken = False
                                            SaveData()
                                        Else
                                            _reauth = True
                                        End If
                                    End If

                                    If Not _reauth Then
                                        AcctPkgCtrl.TestAccountingPackageConnection(
                                                                IG_AccountingPackages.AccountingPackageType.QuickbooksOnline,
                                                                "", "", "", "", "", "",
                                                                _acctPackageID)
                                        ' TestResult becomes True once the test call returns
                                        ' without throwing; the call's return value is not read.
                                        TestResult = True
                                    End If

                            End Select
                        Catch ex As Exception
                            'Write error to db error table
                            Dim objError As New Belbenix.IG_Error
                            objError.ErrorDate = DateTime.Now.ToString
                            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                            objError.StackTrace = ex.StackTrace
                            objError.ErrorMessage = ex.Message
                            If Not ex.InnerException Is Nothing Then
                                objError.InnerException = ex.InnerException.ToString
                            End If
                            objError.FormName = Me.Name
                            objError.RecordError()

                            'Display Error to user.
                            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End Try

                        'Display Message if connection is successful or failed
                        If Not PackageType = 0 Then
                            If TestResult Then
                                MessageBox.Show("Connection Successful.", "Message")
                            Else
                                MessageBox.Show("Connection Failed.", "Message")
                            End If
                        End If
                    End If
                End If

            End If

        Catch ex As Exception
            'Write error to db error table
            Dim objError As New Belbenix.IG_Error
            objError.ErrorDate = DateTime.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()

            'Display Error to user.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

        ' set the cursor
        Me.Cursor = Cursors.Default
    End Sub


    '***************************************************************
    ' ****************** ADD/DELETE BUTTON CLICKS *****************
    '***************************************************************

    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        Try
            Dim v As New IG_Version
            ' The standard version allows a single row. When one already exists, the user gets an
            ' information box and no row is added. The Else branch below repeats the same default
            ' row without that limit.
            If v.IsStandardVersion Then
                ' Only allow one card in the standard edition
                If (Me.dgAccountingPackages.RowCount > 0) Then
                    MessageBox.Show("Support for multiple CC Gateways is available in the BelbeNix CONNECT Enterprise version.  Contact support@vendor.example if you would like to see how this feature can help your organization.", "Enterprise Version Feature", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    ' The new row gets empty strings, zero ids and type 1, so every field has a
                    ' value before the grid shows it.
                    Dim rowNew As dsAccountingPackages.AccountingPackagesRow = Me.DsAccountingPackages.AccountingPackages.NewAccountingPackagesRow()
                    rowNew.EntityID = 0
                    rowNew.MDGP_ConnectionString = ""

                    rowNew.Name = ""
                    rowNew.PackageType = 1 'Quickbooks
                    rowNew.QB_ApplicationDirectory = ""
                    rowNew.QB_CompanyFile = ""
                    rowNew.Intacct_CustomerID = ""
                    rowNew.Intacct_UserID = ""
                    rowNew.Intacct_Password = ""
                    rowNew.ItemNum = 0
                    rowNew.TaxItemNum = 0
                    rowNew.PaymentTypeID = 0
                    rowNew.AdjustmentTypeID = 0

                    ' Adding the row to the table makes it appear in the grid, but it reaches the
                    ' database only on Save. CanAddAccountingPackges below counts it at once.
                    Me.DsAccountingPackages.AccountingPackages.Rows.Add(rowNew)
                End If
            Else

                Dim rowNew As dsAccountingPackages.AccountingPackagesRow = Me.DsAccountingPackages.AccountingPackages.NewAccountingPackagesRow()
                rowNew.EntityID = 0
                rowNew.MDGP_ConnectionString = ""

                rowNew.Name = ""
                rowNew.PackageType = 1 'Quickbooks
                rowNew.QB_ApplicationDirectory = ""
                rowNew.QB_CompanyFile = ""
                rowNew.Intacct_CustomerID = ""
                rowNew.Intacct_UserID = ""
                rowNew.Intacct_Password = ""
                rowNew.ItemNum = 0
                rowNew.TaxItemNum = 0
                rowNew.PaymentTypeID = 0
                rowNew.AdjustmentTypeID = 0

                Me.DsAccountingPackages.AccountingPackages.Rows.Add(rowNew)

            End If

            ' Disable the New Button if necessary
            Me.cmdNew.Enabled = Me.CanAddAccountingPackges()

        Catch ex As Exception
            'Write error to db error table
            Dim objError As New Belbenix.IG_Error
            objError.ErrorDate = DateTime.Now.ToString
            objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            objError.StackTrace = ex.StackTrace
            objError.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then
                objError.InnerException = ex.InnerException.ToString
            End If
            objError.FormName = Me.Name
            objError.RecordError()

            'Display Error to user.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        Dim answer As String

        ' The DialogResult is compared through its text, so only the Yes button continues.
        answer = MessageBox.Show("Are you sure you want to delete this accounting package?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString

        If answer = "Yes" Then
            Try
                Dim DT As New DataTable
                Dim WLCDATA As New WC_Data("")

                'The row currently selected in the grid
                Dim currentPackageRow As DataRow = DirectCast(Me.AccountingPackagesBindingSource.Current, DataRowView).Row

                ' One query returns a single row whose four columns hold counts of revenue items,
                ' payment types, adjustment types and accounts, all using the same parameter.
                Dim QueryString As String = "SELECT "
                Dim AcctkPkgID As Integer = currentPackageRow("AccountingPackageID")
                QueryString &= "ISNULL((SELECT COUNT(*) FROM RevenueItems WHERE AccountingPackageID = @AccountingPackageID), 0) as RevenueItems,"
                QueryString &= "ISNULL((SELECT COUNT(*) FROM PaymentTypes WHERE AccountingPackageID = @AccountingPackageID), 0) as PaymentTypes,"
                QueryString &= "ISNULL((SELECT COUNT(*) FROM AdjustmentType WHERE AccountingPackageID = @AccountingPackageID), 0) as AdjustmentTypes,"
                QueryString &= "ISNULL((SELECT COUNT(*) FROM Accounts WHERE AccountingPackageID = @AccountingPackageID), 0) as AccountCodes"

                Dim QueryParams As New List(Of SqlParameter)
                QueryParams.Add(New SqlParameter("@AccountingPackageID", SqlDbType.Int) With {.Value = AcctkPkgID})

                WLCDATA.GetDataAdapter(QueryString, Nothing, Nothing, CommandType.Text, QueryParams).Fill(DT)
                Dim RevItemCount As Integer = DT(0)("RevenueItems")
                Dim PayTypesCount As Integer = DT(0)("PaymentTypes")
                Dim AdjustTypesCount As Integer = DT(0)("AdjustmentTypes")
                Dim AccountCodeCount As Integer = DT(0)("AccountCodes")

                ' Any nonzero count blocks the delete. For example, 2 revenue items and 1 account
                ' build "You currently have 2 Revenue Items, 0 Payment Types, 0 Adjustment Types
                ' and 1 Accounts…", which is thrown into the Catch to be logged and shown, and the
                ' row stays.
                If RevItemCount > 0 Or PayTypesCount > 0 Or AdjustTypesCount > 0 Or AccountCodeCount > 0 Then
                    Dim ErrorString As String = "You currently have " & RevItemCount.ToString & " Revenue Items, " & PayTypesCount.ToString & " Payment Types, " & AdjustTypesCount.ToString & " Adjustment Types and "
                    ErrorString += AccountCodeCount.ToString & " Accounts associated with this Accounting Package." & vbCrLf & vbCrLf & "Please remove these associations before deleting this Accounting Package."
                    Throw New Exception(ErrorString)
                End If
                ' Marks the row deleted; SaveData then writes the delete and recomputes the New
                ' button.
                currentPackageRow.Delete()
                Me.SaveData()
            Catch ex As Exception
                'Write error to db error table
                Dim objError As New Belbenix.IG_Error
                objError.ErrorDate = DateTime.Now.ToString
                objError.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                objError.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                objError.StackTrace = ex.StackTrace
                objError.ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then
                    objError.InnerException = ex.InnerException.ToString
                End If
                objError.FormName = Me.Name
                objError.RecordError()

                'Display Error to user.
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Finally
                ' set the cursor
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

#Region "Private Connect To QBO Methods"

    ''' <summary>
    ''' Reconnects the QuickBooks Online realm of an accounting package
    ''' </summary>
    ''' <param name="acctPackageId">The id of the AccountingPackage to reconnect</param>
    ''' <returns>A new Token if successful, otherwise null</returns>
    Private Function RenewQuickBooksOnlineAccessToken(acctPackageId As Integer) As TeltaTia.QuickBooksOnline.Dto.QboToken
        ' Asks a new web API client to reconnect the realm for the package id and returns its
        ' result unchanged. The caller accepts Nothing or a token without text, and handles a
        ' PlatformResponseException by its error code.
        Dim _qboWebApiCl As New SyvaLio.WebAPIClient
        Dim result As TeltaTia.QuickBooksOnline.Dto.QboToken = _qboWebApiCl.QuickBooksOnline.ReconnectRealm(acctPackageId)

        Return result
    End Function


    Private Function GetNewQuickBooksOnlineAccessToken() As TeltaTia.QuickBooksOnline.Dto.QboToken
        ' Get New AccessToken
        Dim result As TeltaTia.QuickBooksOnline.Dto.QboToken = WC_WindowsFormApplication.GetWPFCommandObject.DoQuickBooksOnlineAuthorizationWithEmbededBrowser()

        Return result
    End Function

#End Region

End Class
