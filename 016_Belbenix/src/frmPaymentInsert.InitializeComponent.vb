' Designer code for frmPaymentInsert that no file holds: it creates the controls, components, adapters and commands that
' the form's code uses (the fields its other pieces declare and never create). What the original designer set on
' them (layout, captions, SQL text) is not in the repository.
Partial Class frmPaymentInsert

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtProfileID = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.dteApplyDate = New System.Windows.Forms.DateTimePicker()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtBatchNumber = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ddPaymentSource = New System.Windows.Forms.ComboBox()
        Me.lblProfileName = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCheckNum = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtePaymentDate = New System.Windows.Forms.DateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.txtRefno = New System.Windows.Forms.TextBox()
        Me.ddPaymentType = New System.Windows.Forms.ComboBox()
        Me.daOpenInvoiceLineItems = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.DsOpenInvoiceLineItems1 = New Belbenix.dsOpenInvoiceLineItems()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.DsPaymentTypePickList1 = New Belbenix.dsPaymentTypePickList()
        Me.daPaymentTypePickList = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.dgOpenLineItems = New Xceed.Grid.GridControl()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.cmdProfileLookUp = New Button()
        Me.cmdViewReceipt = New Button()
        Me.txtMaxUnappliedPaymentAmount = New TextBox()
        Me.lblMaxUnappliedPaymentAmount = New Label()
        Me.txtInvoiceNum = New TextBox()
        Me.chkViewReceipt = New CheckBox()
        Me.lblInvoiceNum = New Label()
        Me.MenuStrip1 = New MenuStrip()
        Me.TabControl1 = New TabControl()
        Me.TabPage1 = New TabPage()
        Me.TabPage2 = New TabPage()
        Me.chkCreditCardPayment = New CheckBox()
        Me.Label9 = New Label()
        Me.ToolStripMenuItem1 = New ToolStripMenuItem()
        Me.daOpenInvoiceLineItems.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.daOpenInvoiceLineItems.TableMappings.Add("Table", "Invoice")
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.daPaymentTypePickList.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        ' the controls, laid out in one scrolling flow: their positions and containers are not in the repository
        '
        Dim pnlLayout As New System.Windows.Forms.FlowLayoutPanel()
        pnlLayout.Dock = System.Windows.Forms.DockStyle.Fill
        pnlLayout.AutoScroll = True
        pnlLayout.Name = "pnlLayout"
        Me.txtProfileID.Name = "txtProfileID"
        ' the numbers the code reads before anything is typed (GetSetUp's CInt/CDec, TryParse of the invoice number,
        ' SavePayment's maximum unapplied amount), as the other payment screens' designers give them; "0" is no profile
        Me.txtProfileID.Text = "0"
        pnlLayout.Controls.Add(Me.txtProfileID)
        Me.Label19.Name = "Label19"
        pnlLayout.Controls.Add(Me.Label19)
        Me.dteApplyDate.Name = "dteApplyDate"
        pnlLayout.Controls.Add(Me.dteApplyDate)
        Me.Label17.Name = "Label17"
        pnlLayout.Controls.Add(Me.Label17)
        Me.txtBatchNumber.Name = "txtBatchNumber"
        pnlLayout.Controls.Add(Me.txtBatchNumber)
        Me.Label14.Name = "Label14"
        pnlLayout.Controls.Add(Me.Label14)
        Me.ddPaymentSource.Name = "ddPaymentSource"
        pnlLayout.Controls.Add(Me.ddPaymentSource)
        Me.lblProfileName.Name = "lblProfileName"
        pnlLayout.Controls.Add(Me.lblProfileName)
        Me.Label4.Name = "Label4"
        pnlLayout.Controls.Add(Me.Label4)
        Me.Label2.Name = "Label2"
        pnlLayout.Controls.Add(Me.Label2)
        Me.txtCheckNum.Name = "txtCheckNum"
        pnlLayout.Controls.Add(Me.txtCheckNum)
        Me.Label3.Name = "Label3"
        pnlLayout.Controls.Add(Me.Label3)
        Me.dtePaymentDate.Name = "dtePaymentDate"
        pnlLayout.Controls.Add(Me.dtePaymentDate)
        Me.Label7.Name = "Label7"
        pnlLayout.Controls.Add(Me.Label7)
        Me.Label5.Name = "Label5"
        pnlLayout.Controls.Add(Me.Label5)
        Me.Label1.Name = "Label1"
        pnlLayout.Controls.Add(Me.Label1)
        Me.txtNotes.Name = "txtNotes"
        pnlLayout.Controls.Add(Me.txtNotes)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Text = "0.00"
        pnlLayout.Controls.Add(Me.txtAmount)
        Me.txtRefno.Name = "txtRefno"
        pnlLayout.Controls.Add(Me.txtRefno)
        Me.ddPaymentType.Name = "ddPaymentType"
        ' the payment type list, as frmUnappliedPaymentInsert binds its own: GetPaymentTypes fills the table, the save reads
        ' SelectedValue (PaymentTypeID) and the selected row's CCGatewayID and CreditCardType
        Me.ddPaymentType.DataSource = Me.DsPaymentTypePickList1.Tables("PaymentTypes")
        Me.ddPaymentType.DisplayMember = "PaymentType"
        Me.ddPaymentType.ValueMember = "PaymentTypeID"
        Me.ddPaymentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        pnlLayout.Controls.Add(Me.ddPaymentType)
        Me.Label20.Name = "Label20"
        pnlLayout.Controls.Add(Me.Label20)
        Me.cmdSave.Name = "cmdSave"
        pnlLayout.Controls.Add(Me.cmdSave)
        Me.cmdClose.Name = "cmdClose"
        pnlLayout.Controls.Add(Me.cmdClose)
        Me.dgOpenLineItems.Name = "dgOpenLineItems"
        ' the open line items GetOpenInvoiceLineItems fills, and the unbound column of what is applied to each, which
        ' PopulatePaymentToApplyValues writes and the save reads
        Me.dgOpenLineItems.DataSource = Me.DsOpenInvoiceLineItems1
        Me.dgOpenLineItems.DataMember = "Invoice"
        Me.dgOpenLineItems.Columns.Add(New Xceed.Grid.Column("PaymentToApply", GetType(Decimal)))
        pnlLayout.Controls.Add(Me.dgOpenLineItems)
        Me.cmdProfileLookUp.Name = "cmdProfileLookUp"
        pnlLayout.Controls.Add(Me.cmdProfileLookUp)
        Me.cmdViewReceipt.Name = "cmdViewReceipt"
        pnlLayout.Controls.Add(Me.cmdViewReceipt)
        Me.txtMaxUnappliedPaymentAmount.Name = "txtMaxUnappliedPaymentAmount"
        Me.txtMaxUnappliedPaymentAmount.Text = "0"
        pnlLayout.Controls.Add(Me.txtMaxUnappliedPaymentAmount)
        Me.lblMaxUnappliedPaymentAmount.Name = "lblMaxUnappliedPaymentAmount"
        pnlLayout.Controls.Add(Me.lblMaxUnappliedPaymentAmount)
        Me.txtInvoiceNum.Name = "txtInvoiceNum"
        Me.txtInvoiceNum.Text = "0"
        pnlLayout.Controls.Add(Me.txtInvoiceNum)
        Me.chkViewReceipt.Name = "chkViewReceipt"
        pnlLayout.Controls.Add(Me.chkViewReceipt)
        Me.lblInvoiceNum.Name = "lblInvoiceNum"
        pnlLayout.Controls.Add(Me.lblInvoiceNum)
        Me.TabControl1.Name = "TabControl1"
        pnlLayout.Controls.Add(Me.TabControl1)
        Me.chkCreditCardPayment.Name = "chkCreditCardPayment"
        pnlLayout.Controls.Add(Me.chkCreditCardPayment)
        Me.Label9.Name = "Label9"
        pnlLayout.Controls.Add(Me.Label9)
        Me.TabPage1.Name = "TabPage1"
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabPage2.Name = "TabPage2"
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.Controls.Add(pnlLayout)
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Name = "frmPaymentInsert"
    End Sub

End Class
