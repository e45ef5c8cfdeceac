' Builds one-time invoices for a group of profiles: the user picks profiles, fills one invoice
' header and any number of line items, and the filled dataset goes to an internal web service that
' creates the invoices in the background. On load the form fetches a batch number and the user's
' email, then adds a blank header row and a first line item row to DsOneTimeInvoice1. Editing a
' line item triggers a lookup of the chosen revenue item, which fills in its name, description,
' price, taxability and amount. Saving ends all pending edits and checks dates, counts and items.
' It then starts the asynchronous call and returns at once; a completion handler only reports
' errors.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports BelreNo

Public Class frmInvoicesInsert
    Inherits WC_WindowsForm

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub


    ''' <summary>
    ''' Re-entry guard for SetAmountValue. GetRowDefaultValues writes grid cells, and each write
    ''' raises CellValueChanged again, so the flag stops those nested events from starting another
    ''' lookup.
    ''' </summary>
    Private mbol_SettingValues As Boolean = False
    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setup runs on Load rather than in the constructor, so the designer components and
        ' bindings already exist when the default rows are added.
        GetSetUp()
    End Sub

    'This event now pertains to all forms.
    ''' <summary>
    ''' Performs any last-minute action before the form is closed.
    ''' Also calls the base class Dispose to perform
    ''' any parent-class actions.
    ''' </summary>
    Private Sub frmMain_Close(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Closed
        ' When this form closes, any open profiles main form has its child records reloaded, so
        ' new invoices can show there, and then this form is disposed.
        Dim frm As Form
        For Each frm In WC_WindowsFormApplication.ApplicationInstance.OpenForms()
            If frm.Name = "frmProfilesMain" Then
                Dim ProfileForm As frmProfilesMain = CType(frm, frmProfilesMain)
                ProfileForm.GetProfileChildRecords(True, Nothing)
            End If
        Next
        MyBase.Dispose()
    End Sub

    Friend Sub GetSetUp()
        Dim myFormSetUp As FormSetUp
        Dim IGBatch As IG_Batch
        'get screen defaults
        myFormSetUp = New FormSetUp()
        myFormSetUp.ApplyDefaults(Me)
        IGBatch = New IG_Batch
        ' The batch number must be set before GetNewInvoiceRow runs, because that method copies
        ' txtBatchNumber.Text into the header's Batch_Creation column.
        txtBatchNumber.Text = IGBatch.GetBatchNumber(Date.Now.Year)
        IGBatch = Nothing

        txtEmail.Text = WC_ApplicationManager.ApplicationInstance.WC_Email

        ' The header row must exist before the line item row, and both must exist before the user
        ' edits, since the save checks reject empty Invoice or InvoiceLineItem tables.
        GetNewInvoiceRow()
        GetNewLineItemRow()


    End Sub

    Private Sub GetNewInvoiceRow()
        Try
            ' Every column gets a value, with zeros, empty strings or today's date, so the service
            ' receives no DBNull fields. The numeric keys stay 0 here and the dates can be changed
            ' through the form's bindings.
            Dim myRow As System.Data.DataRow = DsOneTimeInvoice1.Tables("Invoice").NewRow
            myRow("ProfileID") = 0
            myRow("InvoiceNum") = 0
            myRow("InvoiceDate") = Date.Today
            myRow("AmountPaid") = 0
            myRow("BillToName") = ""
            myRow("BillToAddress1") = ""
            myRow("BillToAddress2") = ""
            myRow("BillToCity") = ""
            myRow("BillToState") = ""
            myRow("BillToZip") = ""
            myRow("ShipToZipExt") = ""
            myRow("ShipToName") = ""
            myRow("ShipToAddress1") = ""
            myRow("ShipToAddress2") = ""
            myRow("ShipToCity") = ""
            myRow("ShipToState") = ""
            myRow("ShipToZip") = ""
            myRow("ShipToZipExt") = ""
            myRow("Attention") = ""
            myRow("DateDue") = Date.Today
            myRow("Terms") = ""
            myRow("PO") = ""
            myRow("Rep") = ""
            myRow("ShipVia") = ""
            myRow("DiscountType") = ""
            myRow("DiscountAmount") = 0
            myRow("TaxType") = ""
            myRow("TaxAmount") = 0
            myRow("ShippingCost") = 0
            myRow("TotalCost") = 0
            myRow("ReferenceNum") = ""
            myRow("Memo") = ""
            myRow("CustComments") = ""
            myRow("DateCreated") = Date.Today
            myRow("DateChanged") = Date.Today
            ' The current user is stamped as ChangedBy on the header; the line item row does the
            ' same below.
            myRow("ChangedBy") = WC_ApplicationManager.ApplicationInstance.WC_Username
            myRow("Posted") = 0
            myRow("DatePosted") = Date.Today
            myRow("Batch_Creation") = txtBatchNumber.Text
            myRow("Batch_Posting") = ""
            myRow("InvoiceSent") = 0
            myRow("DateSent") = Date.Today
            myRow("SentBy") = ""
            myRow("CollectionRep") = 0
            DsOneTimeInvoice1.Tables("Invoice").Rows.Add(myRow)
        Catch ex As Exception : Throw ex
        End Try
    End Sub


    Private Sub GetNewLineItemRow()
        Try
            ' Adds one blank line item. Quantity starts at 1 so that GetRowDefaultValues can
            ' compute an amount from the looked-up price alone. This method runs on load and again
            ' each time MenuItem1 is clicked.
            Dim myRow As System.Data.DataRow = DsOneTimeInvoice1.Tables("InvoiceLineItem").NewRow
            myRow("ItemNum") = 0
            myRow("Item") = ""
            myRow("InvoiceNum") = 0
            myRow("UnitPrice") = 0
            myRow("Quantity") = 1
            myRow("BasePrice") = 0
            myRow("FlatFee") = 0
            myRow("Descr") = ""
            myRow("Amount") = 0
            myRow("Taxable") = 0
            myRow("Options") = ""
            myRow("DateCreated") = Date.Today
            myRow("DateChanged") = Date.Today
            myRow("ChangedBy") = WC_ApplicationManager.ApplicationInstance.WC_Username
            myRow("SoldBy") = 0
            myRow("ApplyDate") = Date.Today
            myRow("ServicePeriod_StartPeriod") = Date.Today
            myRow("ServicePeriod_EndPeriod") = Date.Today
            myRow("CommissionPercent") = 0
            myRow("CommissionAmount") = 0
            myRow("EventSignUpID") = 0
            myRow("BillingID") = 0
            myRow("PledgeID") = 0
            DsOneTimeInvoice1.Tables("InvoiceLineItem").Rows.Add(myRow)

            'set up the editors and code if 1st time
            If DsRevenueItemPickList1.Tables(0).Rows.Count = 0 Then
                If DsRevenueItemPickList1.Tables(0).Rows.Count = 0 Then
                    DsRevenueItemPickList1.Clear()
                    ' Only active revenue items are listed, sorted by name, and the same rule
                    ' applies to users below. These lists feed the two drop-down editors.
                    daRevenueItems.SelectCommand.CommandText = "Select ItemName, ItemNum From RevenueItems Where Inactive = 0 Order By ItemName ASC"
                    daRevenueItems.Fill(DsRevenueItemPickList1.Tables(0))
                End If

                If DsUserPickList1.Tables(0).Rows.Count = 0 Then
                    DsUserPickList1.Clear()
                    daUsers.SelectCommand.CommandText = "Select Username, Usernum From Users Where Inactive = 0 Order By Username"
                    daUsers.Fill(DsUserPickList1.Tables(0))
                End If

                Dim myRevenueItemEditor As New Xceed.Grid.Editors.ComboBoxEditor
                myRevenueItemEditor.Columns.Add(New Xceed.Editors.ColumnInfo("ItemName", GetType(String)))
                myRevenueItemEditor.Columns(0).Width = 250
                myRevenueItemEditor.Columns.Add(New Xceed.Editors.ColumnInfo("ItemNum", GetType(Integer)))

                ' The combo shows the item name but stores ItemNum in the cell, and ItemNum is the
                ' column that GetRowDefaultValues and the save check read.
                myRevenueItemEditor.ValueMember = "ItemNum"
                Dim Row As System.Data.DataRow
                For Each Row In DsRevenueItemPickList1.Tables(0).Rows
                    myRevenueItemEditor.Items.Add(New Object() {Row("ItemName").ToString, CInt(Row("ItemNum"))})
                Next

                ' CellEditorManager is assigned to the column, so every line item row, including
                ' rows added later, uses this revenue item drop-down.
                dgLineItems.Columns("ItemNum").CellEditorManager = myRevenueItemEditor

                Dim colApplyDateEditor As Xceed.Grid.Editors.GridDateTimePicker
                colApplyDateEditor = New Xceed.Grid.Editors.GridDateTimePicker
                Me.dgLineItems.Columns("ApplyDate").CellEditor = colApplyDateEditor
                colApplyDateEditor.Format = DateTimePickerFormat.Short

                Dim colServicePeriod_StartPeriodEditor As Xceed.Grid.Editors.GridDateTimePicker
                colServicePeriod_StartPeriodEditor = New Xceed.Grid.Editors.GridDateTimePicker
                Me.dgLineItems.Columns("ServicePeriod_StartPeriod").CellEditor = colServicePeriod_StartPeriodEditor
                colServicePeriod_StartPeriodEditor.Format = DateTimePickerFormat.Short

                Dim colServicePeriod_EndPeriodEditor As Xceed.Grid.Editors.GridDateTimePicker
                colServicePeriod_EndPeriodEditor = New Xceed.Grid.Editors.GridDateTimePicker
                Me.dgLineItems.Columns("ServicePeriod_EndPeriod").CellEditor = colServicePeriod_EndPeriodEditor
                colServicePeriod_EndPeriodEditor.Format = DateTimePickerFormat.Short

                Dim colSoldByEditor As Xceed.Grid.Editors.GridComboBox
                colSoldByEditor = New Xceed.Grid.Editors.GridComboBox
                Me.dgLineItems.Columns("SoldBy").CellEditor = colSoldByEditor
                ' DropDownList lets the user pick only an existing active user; the cell stores
                ' the user number and shows the user name.
                colSoldByEditor.DropDownStyle = ComboBoxStyle.DropDownList
                colSoldByEditor.DataSource = DsUserPickList1.Tables(0)
                colSoldByEditor.ValueMember = "UserNum"
                colSoldByEditor.DisplayMember = "UserName"
            End If
            ' Runs after the row is added so the new grid row also gets the CellValueChanged
            ' handler that recalculates values.
            Call GridCellEvents()

        Catch ex As Exception : Throw ex
        End Try
    End Sub

    Private Sub GridCellEvents()
        For Each Row As Xceed.Grid.DataRow In dgLineItems.DataRows
            ' Each data row present at this moment is hooked to SetAmountValue.
            AddHandler Row.CellValueChanged, AddressOf SetAmountValue
        Next
    End Sub

    ''' <summary>
    ''' Runs on any cell change in a hooked line item row. Errors are logged through IG_Error and
    ''' shown to the user instead of being thrown back into the grid.
    ''' </summary>
    Private Sub SetAmountValue(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If mbol_SettingValues = False Then
                mbol_SettingValues = True
                Dim myRow As Xceed.Grid.DataRow = CType(sender, Xceed.Grid.DataRow)
                Dim cell As Xceed.Grid.DataCell
                For Each cell In myRow.Cells
                    ' The test looks at the row's field names, not at which cell changed. Since a
                    ' line item row holds all three fields, any change in the row runs the lookup
                    ' once for each of them.
                    If cell.FieldName = "ItemNum" Or cell.FieldName = "Quantity" Or cell.FieldName = "UnitPrice" Then
                        Call GetRowDefaultValues(myRow)
                    End If
                Next
                ' The guard is cleared only after all nested writes from the lookup have fired
                ' their events.
                mbol_SettingValues = False
            End If
        Catch ex As Exception
            Dim err As New IG_Error
            err.ErrorDate = Date.Now.ToString
            err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            err.StackTrace = ex.StackTrace
            err.ErrorMessage = ex.Message
            If Not ex.InnerException Is Nothing Then err.InnerException = ex.InnerException.ToString
            err.FormName = Me.Name
            err.RecordError()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    'this is an update to the BLL for AR Items 
    Private Sub GetRowDefaultValues(ByVal Row As Xceed.Grid.DataRow)
        Dim IGData As IG_Data  'data object used to open data readers
        Try
            Try
                'check for item
                If CInt(Row.Cells("ItemNum").Value) > 0 Then
                    IGData = New IG_Data("")
                    ' The item number is turned into integer text before it is joined into the
                    ' query. Top 1 means the loop below runs at most once.
                    IGData.OpenDataReader("Select Top 1 ItemName, Descr, UnitPrice, Taxable from RevenueItems Where ItemNum = " + CInt(Row.Cells("ItemNum").Value).ToString)
                    Do While IGData.DataReader.Read
                        Row.Cells("Item").Value = IGData.DataReader.GetString(0)
                        Row.Cells("Descr").Value = IGData.DataReader.GetString(1)
                        'the description comes from the RevItems table
                        'First, check to see if the unit price is zero... if so then get it from the RevItems table
                        If CDbl(Row.Cells("UnitPrice").Value) = 0 Then
                            Row.Cells("UnitPrice").Value = IGData.DataReader.GetDouble(2)
                        End If
                        If CDbl(Row.Cells("Quantity").Value) = 0 Then
                            'First, check to see if the Quantity is zero... if so then set it to 1 (cause it wasn't set yet)
                            Row.Cells("Quantity").Value = 1.0
                        End If
                        Row.Cells("Taxable").Value = IGData.DataReader.GetBoolean(3)
                        '(we already know the Quantity and Price are set because we check for them when we first arrived)
                        Row.Cells("Amount").Value = CDbl(Row.Cells("UnitPrice").Value) * CDbl(Row.Cells("Quantity").Value)
                    Loop
                    ' The reader is closed only when the lookup succeeds. The Finally block below
                    ' closes SqlConnection1 on every path, including after an error.
                    IGData.CloseDataReader()
                End If
            Catch ex As Exception
                Dim err As New IG_Error
                err.ErrorDate = Date.Now.ToString
                err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
                err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
                err.StackTrace = ex.StackTrace
                err.ErrorMessage = ex.Message
                If Not ex.InnerException Is Nothing Then err.InnerException = ex.InnerException.ToString
                err.FormName = Me.Name
                err.RecordError()
                MessageBox.Show(ex.GetBaseException.ToString, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub


    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Me.Cursor = Cursors.WaitCursor
        ' The DialogResult is compared through its text, so only the Yes button continues; No
        ' skips to resetting the cursor.
        If MessageBox.Show("Are you sure you want to create these Invoices?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then
            ' Runs on the grid cell values before edits are committed, so a due date earlier than
            ' any apply date stops the save before anything else.
            If Not CheckApplyAndDueDates() Then
                MessageBox.Show("The Invoice Due Date cannot be older than any associated Line Item's Apply Date.", "Notice!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            Dim rowLine As Xceed.Grid.DataRow

            'Force the end edit on all rows before saving
            For Each rowLine In dgLineItems.DataRows
                ' Ending the edits in both grids and on all three binding managers pushes pending
                ' input into DsOneTimeInvoice1. Without this step the row counts below and the
                ' dataset sent to the service could miss the last typed value.
                rowLine.EndEdit()
            Next
            For Each rowLine In dgProfiles.DataRows
                rowLine.EndEdit()
            Next

            'Force the end edit on all bindings before saving
            Me.BindingContext(DsOneTimeInvoice1, "Profile").EndCurrentEdit()
            Me.BindingContext(DsOneTimeInvoice1, "Invoice").EndCurrentEdit()
            Me.BindingContext(DsOneTimeInvoice1, "InvoiceLineItem").EndCurrentEdit()

            'This ensures that everything is here to create the invoice.
            If DsOneTimeInvoice1.Tables("Profile").Rows.Count = 0 Then
                MessageBox.Show("You select at least 1 Profile before proceeding.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            If DsOneTimeInvoice1.Tables("Invoice").Rows.Count = 0 Then
                MessageBox.Show("You must enter some Invoice Header Information before proceeding.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            If DsOneTimeInvoice1.Tables("InvoiceLineItem").Rows.Count = 0 Then
                MessageBox.Show("You enter at least 1 Invoice Line Item before proceeding.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            'also, wen need to make sure that each line item has a valid revenue item
            For Each row As Xceed.Grid.DataRow In dgLineItems.DataRows
                If CInt(row.Cells("ItemNum").Value) = 0 Then
                    MessageBox.Show("An Invoice Line Item may not have a Revenue Item Number of 0.  Please select a valid Revenue Item Number.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                ElseIf CDec(row.Cells("Amount").Value) = 0 Then
                    MessageBox.Show("An Invoice Line Item may not have a zero amount.  Please enter a valid amount.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            Next

            'below here we just launch it and let it run
            AddHandler WC_ApplicationManager.ApplicationInstance.WCInternalService().AutoGenerateOneTimeInvoicesCompleted, AddressOf AutoGenerateInvoicesCompletedHandler
            ' The whole dataset is sent with the licence key, catalog, email, user name and
            ' connection string, and the method returns without waiting.
            WC_ApplicationManager.ApplicationInstance.WCInternalService().AutoGenerateOneTimeInvoicesAsync("evrator_request", DsOneTimeInvoice1, WC_ApplicationManager.ApplicationInstance.LicKey, WC_ApplicationManager.ApplicationInstance.InitialCatalog, txtEmail.Text, WC_ApplicationManager.ApplicationInstance.WC_Username, WC_ApplicationManager.ApplicationInstance.ConnectionString)
            ' This message appears right away, before the service has finished; any later failure
            ' is reported only by the completion handler.
            MessageBox.Show("The Invoices are being processed.  An email will be sent to " & txtEmail.Text & " when they are complete.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Returns False at the first line item whose ApplyDate falls after the header's due date. For
    ''' example, a due date on the 1st with an apply date on the 5th fails. An empty grid returns
    ''' True.
    ''' </summary>
    Private Function CheckApplyAndDueDates() As Boolean
        CheckApplyAndDueDates = True
        For Each row As Xceed.Grid.DataRow In dgLineItems.DataRows
            If dteDateDue.Value < CDate(row.Cells("ApplyDate").Value) Then
                CheckApplyAndDueDates = False
                Exit For
            End If
        Next
    End Function


    Private Sub AutoGenerateInvoicesCompletedHandler(ByVal sender As Object, ByVal e As ws_WCInternalService.AutoGenerateOneTimeInvoicesCompletedEventArgs)
        ' Only errors are shown; a successful run produces no message here, because the service's
        ' email is the notice of completion.
        If Not e.Error Is Nothing Then
            MessageBox.Show(e.Error.Message, "Auto Generate One Time Invoices Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        RemoveHandler WC_ApplicationManager.ApplicationInstance.WCInternalService().AutoGenerateOneTimeInvoicesCompleted, AddressOf AutoGenerateInvoicesCompletedHandler
    End Sub

    Private Sub txtAmountFields_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FormatAmountTextBoxes()
    End Sub

    Private Sub FormatAmountTextBoxes()
        Try

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Formats numeric text with two decimals, for example "12.5" becomes "12.50". Text that is not
    ''' numeric makes CDec throw, and that exception is rethrown. Blank input falls through without
    ''' setting the result, so the caller gets Nothing.
    ''' </summary>
    Private Function GetNumberFormat(ByVal NumberToFormat As String) As String
        Try
            If Trim(NumberToFormat) <> "" Then
                GetNumberFormat = Format(CDec(NumberToFormat), "0.00").ToString
                Exit Function
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Private Sub cmdDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDone.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds an IN list from every ID in the list box, not just the selected ones. For example,
    ''' IDs 12 and 40 give " Where ProfileID in (12, 40)". Nothing is loaded while the list is
    ''' empty.
    ''' </summary>
    Private Sub lstProfileIDs_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstProfileIDs.SelectedIndexChanged
        If lstProfileIDs.Items.Count > 0 Then
            Dim strWhereCriteria As String = ""
            Dim i As Integer
            For i = 0 To lstProfileIDs.Items.Count - 1
                If strWhereCriteria = "" Then
                    strWhereCriteria = " Where ProfileID in (" & CLng(lstProfileIDs.Items(i)).ToString
                Else
                    strWhereCriteria &= ", " & CLng(lstProfileIDs.Items(i)).ToString
                End If
            Next
            strWhereCriteria &= ")"

            daOneTimeInvoice.SelectCommand.CommandText = "Select ProfileID, ASF from Profile " & strWhereCriteria
            ' The matching profiles are filled into the dataset's Profile table, which the save
            ' requires to hold at least one row.
            Call daOneTimeInvoice.Fill(DsOneTimeInvoice1, "Profile")
        End If
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Call GetNewLineItemRow()
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Dim RowsToDelete As New ArrayList()
        Dim Row As Xceed.Grid.DataRow
        ' Selected rows are collected first and removed afterwards, because removing rows while
        ' enumerating DataRows would invalidate the enumeration. The same two-step pattern is used
        ' for profiles below.
        For Each Row In dgLineItems.DataRows
            If Row.IsSelected = True Then
                RowsToDelete.Add(Row)
            End If
        Next

        Dim RowToDelete As Xceed.Grid.DataRow
        For Each RowToDelete In RowsToDelete
            dgLineItems.DataRows.Remove(RowToDelete)
        Next
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click

        Dim RowsToDelete As New ArrayList()
        Dim Row As Xceed.Grid.DataRow
        For Each Row In dgProfiles.DataRows
            If Row.IsSelected = True Then
                RowsToDelete.Add(Row)
            End If
        Next

        Dim RowToDelete As Xceed.Grid.DataRow
        For Each RowToDelete In RowsToDelete
            dgProfiles.DataRows.Remove(RowToDelete)
        Next
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Me.Cursor = Cursors.WaitCursor
        ' Re-enables saving and opens the profile browser as a sibling MDI child. The browser is
        ' told this form's name and lstProfileIDs as the control to fill, and it allows several
        ' profiles to be returned.
        cmdSave.Enabled = True
        Dim BrowserForm As New frmProfilesBrowser
        BrowserForm.MdiParent = MdiParent
        BrowserForm.WindowState = FormWindowState.Maximized
        BrowserForm.CallingFormsName = "frmInvoicesInsert"
        BrowserForm.CallingFormsControlToPopulate = "lstProfileIDs"
        BrowserForm.MultipleProfilesToReturn = True
        BrowserForm.ShowInSelvaTix()
        Me.Cursor = Cursors.Default

    End Sub
End Class
