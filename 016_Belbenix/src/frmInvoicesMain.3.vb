' Creates and edits one invoice, and keeps related open forms up to date. Callers set the public
' properties before the form loads, and GetSetUp then picks the new-invoice or edit path from
' InvoicesEditMode. A new invoice and its line items are saved by a BackgroundWorker in one SQL
' transaction. Its completion handler switches the form to edit mode and reloads the data. Closing
' deletes an invoice that has no line items, or offers to save changed invoice fields after
' checking apply dates against the due date. Both saving and closing call UpdateOriginatingForm so
' open profile and event forms refresh.
Option Explicit On

Imports System.ComponentModel
Imports System.Data.SqlClient
Imports BelreNo
Imports WelviNo

Partial Public Class frmInvoicesMain
    Inherits WC_WindowsForm

#Region "Properties"

    Public Property PledgeID() As Integer
        Get
            Return mint_PledgeID
        End Get
        Set(ByVal value As Integer)
            mint_PledgeID = value
        End Set
    End Property

    ''' <summary>
    ''' GetSetUp reads this once at load to choose the path, and the save completion handler sets it
    ''' to EditInvoice after the first successful insert.
    ''' </summary>
    Public Property InvoicesEditMode() As EnumInvoicesEditMode
        Get
            Return mobj_InvoicesEditMode
        End Get
        Set(ByVal value As EnumInvoicesEditMode)
            mobj_InvoicesEditMode = value
        End Set
    End Property

    ''' <summary>
    ''' The background save turns each row of this table into a WC_InvoiceLineItem, so rows must be
    ''' here before SaveNewLineItemsAndNewInvoice runs.
    ''' </summary>
    Public Property InvoiceLineItems() As dsInvoiceLineItem.InvoiceLineItemDataTable
        Get
            Return mtbl_InvoiceLineItems
        End Get
        Set(ByVal value As dsInvoiceLineItem.InvoiceLineItemDataTable)
            mtbl_InvoiceLineItems = value
        End Set
    End Property

    ''' <summary>
    ''' The save completion handler resets this to False after a successful save.
    ''' </summary>
    Public Property AddTaxLineItem() As Boolean
        Get
            Return mbol_AddTaxLineItem
        End Get
        Set(ByVal value As Boolean)
            mbol_AddTaxLineItem = value
        End Set
    End Property

    Public Property InvoiceLineItemNum() As Integer
        Get
            Return mint_InvoiceLineItemNum
        End Get
        Set(ByVal value As Integer)
            mint_InvoiceLineItemNum = value
        End Set
    End Property

    Public Property IsActiveForm As Boolean
        Get
            Return mbol_IsActiveForm
        End Get
        Set(ByVal value As Boolean)
            mbol_IsActiveForm = value
        End Set
    End Property

    ''' <summary>
    ''' Copied onto the new invoice when the background save builds it.
    ''' </summary>
    Public Property CommunicateWithProfileID() As Integer
        Get
            Return mint_CommunicateWithProfileID
        End Get
        Set(ByVal value As Integer)
            mint_CommunicateWithProfileID = value
        End Set
    End Property

    Public Property Attention() As String
        Get
            Return mstr_Attention
        End Get
        Set(ByVal value As String)
            mstr_Attention = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' ImportRow adds a copy of each row, with its values and row state, to mtbl_InvoiceLineItems,
    ''' and the caller's table keeps its rows. The field must already hold a table, or the first
    ''' ImportRow fails on Nothing.
    ''' </summary>
    Public Sub AddLineItemRows(dt As dsInvoiceLineItem.InvoiceLineItemDataTable)
        Try
            For Each dr As dsInvoiceLineItem.InvoiceLineItemRow In dt.Rows
                mtbl_InvoiceLineItems.ImportRow(dr)
            Next dr
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Setup runs first because it can hide controls and fill lists before tooltips are attached.
    ''' </summary>
    Private Sub frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GetSetUp()
        GetToolTips()
    End Sub

    Private Sub GetToolTips()
        ' Delays are in milliseconds: a tip appears after 1 s, stays 5 s, and takes 0.5 s between
        ' controls; ShowAlways shows tips even when the form is inactive.
        m_ToolTip.AutoPopDelay = 5000
        m_ToolTip.InitialDelay = 1000
        m_ToolTip.ReshowDelay = 500
        m_ToolTip.ShowAlways = True
        m_ToolTip.SetToolTip(cmdProfileLookUp, "Launch Profile Selector")
        m_ToolTip.SetToolTip(txtProfileID, "Enter Profile ID Number to Lookup Profile")
    End Sub

    ''' <summary>
    ''' Runs before the form closes, so setting e.Cancel keeps it open. A blank or "0" invoice
    ''' number means nothing was saved, so the check is skipped. An invoice with no line items is
    ''' either deleted or the close is refused.
    ''' </summary>
    Private Sub frmMain_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            If txtInvoiceNum.Text.Trim <> "" And txtInvoiceNum.Text <> "0" Then
                If Not InvoiceHasLineItems(CInt(txtInvoiceNum.Text)) Then
                    Dim dg As DialogResult = MessageBox.Show("The current Invoice has no Invoice Line Items and will be deleted if you continue closing the form.  Would you like to continue?", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Error)
                    If dg = DialogResult.Yes Then
                        DeleteInvoice()
                    Else
                        e.Cancel = True
                    End If
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Runs after the form has closed. EndCurrentEdit pushes any pending edit in the bound controls
    ''' into DsInvoice1 first, so HasChanges and the row versions include it.
    ''' </summary>
    Private Sub frmMain_Close(sender As Object, e As EventArgs) Handles Me.Closed
        Dim rowsChanged As Boolean = False
        Me.BindingContext.Item(DsInvoice1, "Invoice").EndCurrentEdit()

        If DsInvoice1.HasChanges Then
            'CHECK TO SEE IF ANYTHING ACTUALLY CHANGED
            For Each dr As DataRow In DsInvoice1.Tables(0).Rows
                For Each dc As DataColumn In DsInvoice1.Tables(0).Columns
                    ' HasChanges can be true even when a value was edited back to its start.
                    ' Comparing each column's Original and Current text finds a real difference,
                    ' and the first one found stops the column loop for that row.
                    If dr.Item(dc.ColumnName, DataRowVersion.Original).ToString <> dr.Item(dc.ColumnName, DataRowVersion.Current).ToString Then
                        rowsChanged = True
                        Exit For
                    End If
                Next dc
            Next dr

            If rowsChanged Then

                ' The button clicked is compared by its enum name, so only Yes saves.
                If MessageBox.Show("You currently have unsaved changes. Would you like to save them before exiting?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Information).ToString = "Yes" Then

                    ' CHECK IF ANY OF THE INVOICE_LINEITEM WE'RE ABOUT TO UPDATE HAVE APPLY DATE EARLIER THAN THE INVOICES DATE DUE
                    Dim rowList As List(Of Xceed.Grid.DataRow) = New List(Of Xceed.Grid.DataRow)
                    Dim CanSaveWithWarning As Boolean = True
                    rowList = CheckApplyAndDueDates()
                    If rowList.Count > 0 Then
                        Dim EarliestApplyDate As String = ""
                        For Each rw As Xceed.Grid.DataRow In rowList
                            ' Builds one block per flagged grid row: ID, short apply date,
                            ' currency amount and item name, with a blank line between rows.
                            EarliestApplyDate += "Line Item ID: " & rw.Cells.Item("LineItemID").Value & ", Apply Date: " & CDate(rw.Cells.Item("ApplyDate").Value).ToString("d") & ", Amount: " & CDbl(rw.Cells.Item("Amount").Value).ToString("C") & vbCrLf & "Revenue Item: " & rw.Cells.Item("ItemName").Value & vbCrLf & vbCrLf
                        Next
                        Dim dr As DialogResult = New DialogResult
                        ' Yes moves the due date to the earliest apply date before saving, and No
                        ' saves as is. Cancel leaves without saving, which also skips the notify
                        ' and Dispose steps below. Once the warning has been shown,
                        ' UpdateInvoiceTable receives False.
                        dr = MessageBox.Show(mstr_ApplyDateWarning & EarliestApplyDate & mstr_ApplyDateOptions, "Warning", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation)
                        CanSaveWithWarning = False
                        If dr = DialogResult.Yes Then
                            SetDateDueToEarliestApplyDate()
                        ElseIf dr = DialogResult.Cancel Then
                            Exit Sub
                        End If
                    End If
                    '***********************************************************************
                    UpdateInvoiceTable(CanSaveWithWarning)

                End If
            End If
        End If

        ' NOTIFY OTHER FORM AFTTER CLOSING
        UpdateOriginatingForm()

        ' Runs last, after the other forms have been notified.
        MyBase.Dispose()

    End Sub

#Region "Get Set Up"
    ''' <summary>
    ''' Any exception is logged through IG_Error with user, database, stack and inner exception, and
    ''' shown in a message box. It is not rethrown, so the form still opens, partly set up.
    ''' </summary>
    Friend Sub GetSetUp()

        ' The called method repeats this test itself, so it can also be called on its own.
        If WC_AssociationInfoManager.IsAssociatedBuilderAndContractor() Then
            SetupForAssociatedBuildesrAndContractors()
        End If

        Try
            ' GET FORM SET UP
            Dim fs As New FormSetUp
            fs.ApplyDefaults(Me)

            'ADDRESS DATA
            GetAddressTypes()

            ' GET USER NAMES FOR ASSIGNING ATTENTION CONTROL OF INVOICE
            GetUsers()

            ' NOT NEW EQUALS THERE ARE BASIC INVOICE DETAILS TO RETRIEVE TO EDIT THE INVOICE
            If mobj_InvoicesEditMode = EnumInvoicesEditMode.NewInvoice Then

                ' NEW INVOICE SO HIDE INVOICE NUMBER 
                txtInvoiceNum.Visible = False
                Label5.Visible = False
                ' SET VALUE OF TEXTBOX TO 0
                txtInvoiceNum.Text = "0"
                ' CAN'T SET INVOICE ITEM INFO BECAUSE INVOICE HASN'T BEEN SAVED YET SO DISABLE INVOICE ITEM REVENUE TABS
                TabPage2.Enabled = False
                ' These tabs stay disabled until the save completion handler enables them after
                ' the invoice gets a number.
                TabPage4.Enabled = False
                ' Set only after the number box holds "0", so that assignment's TextChanged does
                ' not load child records. Later changes to a nonzero number do load them.
                mbol_InitialLoadComplete = True

                ' IF PROFILE_ID IS SET THEN GET PROFILE NAME AND FILL ATTENTION WITH MAIN CONTACT
                If txtProfileID.Text.Trim <> "" Then
                    GetProfileName()
                    Dim rName As String = ""
                    Dim rProfile As Integer = 0
                    ' Finds one related profile marked as main or billing contact; a NULL name
                    ' becomes ''. BillingContact DESC puts the billing contact first, so if A is
                    ' main and B is billing, B is chosen. The second column is the related
                    ' profile's ID.
                    SqlCommand1.CommandText = String.Format("Select TOP 1 ISNULL(ReportName, ''), Profile.ProfileID as ReportName From ProfileRelations Inner Join Profile On ProfileRelations.RelprofileID = profile.profileiD Where (MainContact = 1 OR BillingContact = 1) and ProfileRelations.ProfileID = {0} ORDER BY BillingContact DESC", CInt(txtProfileID.Text))
                    SqlConnection1.Open()
                    Dim dr As SqlDataReader = SqlCommand1.ExecuteReader
                    While dr.Read
                        ' A blank name leaves rName and rProfile at their defaults, so the
                        ' attention controls stay as they were.
                        If dr.GetString(0).Trim <> "" Then
                            rName = dr.GetString(0).Trim
                            rProfile = dr.GetInt32(1)
                        End If
                    End While
                    dr.Close()
                    SqlConnection1.Close()
                    ' Zero means no usable contact was found.
                    If rProfile <> 0 Then ddAttention.SelectedValue = rProfile
                    If rName <> "" Then txtAttentionTo.Text = rName
                End If
                ' EDIT MODE IS USED WHEN A SPECIFIC INVOICE IS BEING EDITED.  FORM OPENED FROM RESULT GRID
            Else
                ' SET DATA AND ADDRESS INFORMATION
                GetInvoices()
                ' Edit path: loads the invoice and its child data for the invoice given by the
                ' caller.
                GetInvoiceChildRecords()

            End If

            ' Enabled in both modes.
            cmdView.Enabled = True
            cmdPrint.Enabled = True

        Catch eP As Exception
            Dim ex As New IG_Error
            ex.ErrorDate = Date.Now.ToString
            ex.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            ex.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            ex.StackTrace = eP.StackTrace
            ex.ErrorMessage = eP.Message
            If eP.InnerException IsNot Nothing Then ex.InnerException = eP.InnerException.ToString
            ex.FormName = Me.Name
            ex.RecordError()

            ' displays error message to user
            MessageBox.Show(eP.GetBaseException.ToString, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the reference box to 128 wide and shows the invoice type list and its label. The guard
    ''' makes a call for other associations do nothing.
    ''' </summary>
    Private Sub SetupForAssociatedBuildesrAndContractors()

        If Not WC_AssociationInfoManager.IsAssociatedBuilderAndContractor() Then Exit Sub

        txtRefNo.Width = 128
        ddInvoiceType.Visible = True
        lblInvoiceType.Visible = True
    End Sub
#End Region

#Region "Save new Invoice and Line Item Records"

    ''' <summary>
    ''' Starts the worker and disables the form so nothing changes while the save runs. The
    ''' completion handler re-enables it on success and on failure. The Catch only sees errors from
    ''' starting the worker.
    ''' </summary>
    Public Sub SaveNewLineItemsAndNewInvoice()

        Try
            Me.Cursor = Cursors.WaitCursor
            WC_WindowsFormApplication.GetWPFApplicationHelperObject.ShowStatusProgressBar()
            bw_SaveNewInvoiceAndLineItems.RunWorkerAsync()
            Me.Enabled = False

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Runs on the worker thread. Every database step shares SqlConnection1 and one transaction.
    ''' The order is invoice, line items, tax line items, then totals, and any failure rolls back
    ''' all of them. The rethrown exception reaches the completion handler as e.Error.
    ''' </summary>
    Private Sub bw_SaveNewInvoiceAndLineItems_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bw_SaveNewInvoiceAndLineItems.DoWork
        Dim Trans As SqlTransaction

        ' NEED TO HAVE CULTURE SET OR ELSE STORED PROCEDURE RUNS ESPECIALLY EXECUTE OF CRYSTAL ENVIRONMENT APPEARS BE ON SERVER SPECIFICALLY GP SERVER ??
        System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.GetCultureInfo("en-us")
        System.Threading.Thread.CurrentThread.CurrentUICulture = System.Globalization.CultureInfo.GetCultureInfo("en-us")
        ' SET INVOICE PROPERTIES -----------------------------------------------------------------------
        SqlConnection1.Open()
        'Start a local transaction
        Trans = SqlConnection1.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try
            ' CREATE DATA CONNECTION
            Dim invM As New WC_InvoiceManager("")
            Dim ilM As New WC_InvoiceLineItemManager
            Dim newInvoice As New TeltaTia.WC_Invoice()

            ' ASSIGN VALUES TO INVOICE PROPTIES
            newInvoice.ProfileID = CInt(txtProfileID.Text)
            newInvoice.BillToName = txtBTName.Text
            newInvoice.BillToAddress1 = txtBTAddress1.Text
            newInvoice.BillToAddress2 = txtBTAddress2.Text
            newInvoice.BillToCity = txtBTCity.Text
            newInvoice.BillToState = txtBTState.Text
            newInvoice.BillToZip = txtBTZip.Text
            newInvoice.BillToZipExt = txtBTZipExt.Text
            newInvoice.ShipToName = txtSTName.Text
            newInvoice.ShipToAddress1 = txtSTAddress1.Text
            newInvoice.ShipToAddress2 = txtSTAddress2.Text
            newInvoice.ShipToCity = txtSTCity.Text
            newInvoice.ShipToState = txtSTState.Text
            newInvoice.ShipToZip = txtSTZip.Text
            newInvoice.ShipToZipExt = txtSTZipExt.Text
            newInvoice.Attention = txtAttentionTo.Text
            newInvoice.Memo = txtMemo.Text
            newInvoice.CommunicateWithProfileID = mint_CommunicateWithProfileID
            newInvoice.DateDue = dteDateDue.Value.Date
            newInvoice.DateCreated = Date.Today.Date
            newInvoice.DateChanged = Date.Today.Date
            newInvoice.InvoiceDate = dteInvoiceDate.Value.Date
            newInvoice.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username


            'ADD INVOICE TO THE DATABASE
            invM.Insert(newInvoice, SqlConnection1, Trans)

            ' SET INVOICE LINEITEMS --------------------------------------------------------------------------
            Dim cln As New List(Of WC_InvoiceLineItem)

            ' Rows are taken as Object, so each property is looked up by name at run time. Dates
            ' are cut to the day with .Date, and each item takes newInvoice.InvoiceNum as it
            ' stands after the insert above.
            For Each lirow As Object In mtbl_InvoiceLineItems.Rows
                Dim objLI As New WC_InvoiceLineItem
                objLI.Amount = lirow.Amount
                objLI.BasePrice = lirow.BasePrice
                objLI.Descr = lirow.Descr.ToString
                objLI.FlatFee = lirow.FlatFee
                objLI.InvoiceNum = newInvoice.InvoiceNum
                objLI.Item = lirow.ItemName.ToString
                objLI.ItemNum = lirow.ItemNum
                objLI.Options = lirow.Options.ToString
                objLI.Quantity = lirow.Quantity
                objLI.Taxable = lirow.Taxable
                objLI.UnitPrice = lirow.UnitPrice
                objLI.DateCreated = Date.Now.Date
                objLI.DateChanged = Date.Now.Date
                objLI.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username
                objLI.SoldBy = lirow.SoldBy
                objLI.ApplyDate = CDate(lirow.ApplyDate).Date
                objLI.ServicePeriod_StartPeriod = CDate(lirow.ServicePeriod_StartPeriod).Date
                objLI.ServicePeriod_EndPeriod = CDate(lirow.ServicePeriod_EndPeriod).Date
                objLI.CommissionAmount = lirow.CommissionAmount
                objLI.CommissionPercent = lirow.CommissionPercent
                objLI.PledgeID = lirow.PledgeID
                objLI.EventSignUpID = lirow.EventSignUpID

                cln.Add(objLI)

            Next lirow

            ' The tax loop below reads each item's LineItemID after this Save.
            ilM.Save(cln, SqlConnection1, Trans)

            Dim data As New WC_Data("")
            ' INSERTS AUTOMATED TAX (TO BE ADDED IF DOESN'T ALREADY EXIST) LINEITEM IF NECESSARY
            For Each rw As WC_InvoiceLineItem In cln
                ' One stored procedure call per saved item, with the item's ID added to the
                ' command text.
                Dim cmdText As String = "Execute WC_Invoice_InsertRelatedTaxLineItems " & rw.LineItemID.ToString
                data.ExecuteInsertCommand(cmdText, SqlConnection1, Trans)
            Next

            ' ---------------------------------------------------------------------------
            'UPDATE TOTALCOST, MISCCHARGES, PAID
            invM.UpdateTotalCost(newInvoice.InvoiceNum, SqlConnection1, Trans)

            ' ---------------------------------------------------------------------------

            ' COMMIT THE TRANSACTION
            Trans.Commit()
            ' The worker cannot touch the form directly, so the new number is kept in a field for
            ' the completion handler to show.
            mint_InvoiceNum = newInvoice.InvoiceNum

        Catch ex As Exception
            'ROLLBACK THE TRANSACTION TO COMPLETE UNDO
            Call IG_SQLTransaction.RollBackTransaction(Trans, ex)
            Me.Cursor = Cursors.Default
            Throw ex
        Finally
            ' Closes the connection after either commit or rollback.
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Raised on the UI thread after DoWork ends. On error the form is re-enabled, the progress bar
    ''' stops and the message is shown. The form stays in new-invoice mode so the user can retry.
    ''' </summary>
    Private Sub bw_SaveNewInvoiceAndLineItems_Complete(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bw_SaveNewInvoiceAndLineItems.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            Me.Enabled = True
            Me.Cursor = Cursors.Default
            WC_WindowsFormApplication.GetWPFApplicationHelperObject.StopStatusProgressBar()
            MessageBox.Show(e.Error.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' NO ERRORS OCCURRED AT TIME OF SAVE SO PERFORM FINAL STEPS
        Me.Enabled = True
        ' Setting the number raises TextChanged, and since the initial-load flag is set, that also
        ' calls GetInvoiceChildRecords.
        txtInvoiceNum.Text = mint_InvoiceNum.ToString
        ' NOTIFY ORIGINATING FORM WHICH IS PARENT WINDOW THAT NEW INVOICE HAS BEEN SUCCESSFULY SAVED TO THE DATABASE
        UpdateOriginatingForm()
        TabPage2.Enabled = True
        TabPage4.Enabled = True
        txtInvoiceNum.Visible = True
        Label5.Visible = True
        ' From here on the form behaves as when opened on an existing invoice.
        mobj_InvoicesEditMode = EnumInvoicesEditMode.EditInvoice
        txtSQLText.Text = ""
        MessageBox.Show("Invoice saved.", "Saved", MessageBoxButtons.OK, MessageBoxIcon.Information)
        'SET BOOLEAN TO FALSE
        mbol_AddTaxLineItem = False

        ' txtSQLText was cleared just above, so the test passes and the text becomes a query for
        ' the new invoice. For example, invoice 1052 gives "Select * From Invoice Where InvoiceNum
        ' = 1052".
        If txtSQLText.Text = "" Or txtSQLText.Text = "0" Then
            txtSQLText.Text = "Select * From Invoice Where InvoiceNum = " & mint_InvoiceNum.ToString
        End If

        ' UPDATE VIEW
        GetInvoices()
        ' Reloads the invoice and its child records, now including the tax items and totals
        ' written by the transaction.
        GetInvoiceChildRecords()
        Me.Cursor = Cursors.Default
        WC_WindowsFormApplication.GetWPFApplicationHelperObject.StopStatusProgressBar()
    End Sub

#End Region

#Region "Notify Other Forms"
    ''' <summary>
    ''' Forms are matched by Name and then cast, so any open form with one of these names must be of
    ''' that type. Called after a save and when this form closes.
    ''' </summary>
    Private Sub UpdateOriginatingForm()
        ' NOTIFY OTHER FORM AFTTER CLOSING
        Dim f As Form
        Try
            For Each f In WC_WindowsFormApplication.ApplicationInstance.OpenForms
                If f.Name = "frmProfilesMain" Then
                    ' Called with True and Nothing for this refresh.
                    DirectCast(f, frmProfilesMain).GetProfileChildRecords(True, Nothing)
                End If
                If f.Name = "frmEventsMain" Then
                    DirectCast(f, frmEventsMain).GetEventChildRecords()
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region "Getters"


    ''' <summary>
    ''' Users are sorted by name, and then a blank row with UserNum 0 is added at the end, giving an
    ''' empty choice for the attention list.
    ''' </summary>
    Private Sub GetUsers()
        Try
            DsUsers1.Clear()
            daUsers.SelectCommand.CommandText = "Select Username, UserNum From Users Order By Username ASC"
            daUsers.Fill(DsUsers1)
            ' ADD NEW BLANK ROW AND UPDATE
            Dim rw As DataRow = DsUsers1.Tables(0).NewRow()
            rw("Username") = ""
            rw("UserNum") = 0
            DsUsers1.Tables(0).Rows.Add(rw)
        Catch ex As Exception
            Throw ex
        Finally
            If SqlConnection1.State = ConnectionState.Open Then SqlConnection1.Close()
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Reloads child records whenever the number changes to a real value after setup; blank and "0"
    ''' are ignored.
    ''' </summary>
    Private Sub txtInvoiceNum_TextChanged(sender As Object, e As EventArgs) Handles txtInvoiceNum.TextChanged
        If mbol_InitialLoadComplete And txtInvoiceNum.Text.Trim <> "" And txtInvoiceNum.Text.Trim <> "0" Then
            GetInvoiceChildRecords()
        End If
    End Sub

    Private Sub cmdNext_Click(sender As Object, e As EventArgs) Handles cmdNext.Click
        ' Each navigation button sets this flag before moving the binding position. The
        ' CurrencyManager keeps the position within the rows, so Next on the last row or Previous
        ' on the first does nothing.
        mbol_DoNotGetProfileData = True
        Me.BindingContext.Item(DsInvoice1, "Invoice").Position += 1
    End Sub

    Private Sub cmdPrevious_Click(sender As Object, e As EventArgs) Handles cmdPrevious.Click
        mbol_DoNotGetProfileData = True
        Me.BindingContext.Item(DsInvoice1, "Invoice").Position -= 1
    End Sub

    Private Sub cmdFirst_Click(sender As Object, e As EventArgs) Handles cmdFirst.Click
        mbol_DoNotGetProfileData = True
        Me.BindingContext.Item(DsInvoice1, "Invoice").Position = 0
    End Sub

    Private Sub cmdLast_Click(sender As Object, e As EventArgs) Handles cmdLast.Click
        mbol_DoNotGetProfileData = True
        ' The count check avoids setting the position to -1 when no invoices are loaded.
        If DsInvoice1.Tables("Invoice").Rows.Count > 0 Then Me.BindingContext.Item(DsInvoice1, "Invoice").Position = DsInvoice1.Tables("Invoice").Rows.Count - 1
    End Sub

End Class
