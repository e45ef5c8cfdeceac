' Designer code for frmInvoiceAutoGeneratePayment that no file holds: it creates the controls, components, adapters and commands that
' the form's code uses (the fields its other pieces declare and never create). What the original designer set on
' them (layout, captions, SQL text) is not in the repository.
Partial Class frmInvoiceAutoGeneratePayment

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.ddPaymentSource = New ComboBox()
        Me.Label3 = New Label()
        Me.Label19 = New Label()
        Me.dteApplyDate = New DateTimePicker()
        Me.Label4 = New Label()
        Me.dtePaymentDate = New Windows.Forms.DateTimePicker()
        Me.daInvoiceLineItem = New SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand2 = New SqlClient.SqlCommand()
        Me.SqlInsertCommand2 = New SqlClient.SqlCommand()
        Me.SqlSelectCommand1 = New SqlClient.SqlCommand()
        Me.SqlUpdateCommand2 = New SqlClient.SqlCommand()
        Me.DsInvoiceLineItem1 = New dsInvoiceLineItem()
        Me.Label5 = New Label()
        Me.lstAccountingPackage = New ListBox()
        Me.chklstPaymentType = New CheckedListBox()
        Me.dgInvoices = New Xceed.Grid.GridControl()
        Me.cmdSubmit = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.daInvoicesAndProfiles = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.DsInvoicesAndProfiles1 = New dsInvoicesAndProfiles()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.daInvoiceLineItem.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.SqlDeleteCommand2.Connection = Me.SqlConnection1
        Me.SqlInsertCommand2.Connection = Me.SqlConnection1
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand2.Connection = Me.SqlConnection1
        Me.daInvoicesAndProfiles.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.SqlSelectCommand2.Connection = Me.SqlConnection1
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        ' the controls, laid out in one scrolling flow: their positions and containers are not in the repository
        '
        Dim pnlLayout As New System.Windows.Forms.FlowLayoutPanel()
        pnlLayout.Dock = System.Windows.Forms.DockStyle.Fill
        pnlLayout.AutoScroll = True
        pnlLayout.Name = "pnlLayout"
        Me.ddPaymentSource.Name = "ddPaymentSource"
        pnlLayout.Controls.Add(Me.ddPaymentSource)
        Me.Label3.Name = "Label3"
        pnlLayout.Controls.Add(Me.Label3)
        Me.Label19.Name = "Label19"
        pnlLayout.Controls.Add(Me.Label19)
        Me.dteApplyDate.Name = "dteApplyDate"
        pnlLayout.Controls.Add(Me.dteApplyDate)
        Me.Label4.Name = "Label4"
        pnlLayout.Controls.Add(Me.Label4)
        Me.dtePaymentDate.Name = "dtePaymentDate"
        pnlLayout.Controls.Add(Me.dtePaymentDate)
        Me.Label5.Name = "Label5"
        pnlLayout.Controls.Add(Me.Label5)
        Me.lstAccountingPackage.Name = "lstAccountingPackage"
        pnlLayout.Controls.Add(Me.lstAccountingPackage)
        Me.chklstPaymentType.Name = "chklstPaymentType"
        pnlLayout.Controls.Add(Me.chklstPaymentType)
        Me.dgInvoices.Name = "dgInvoices"
        ' the invoices the invoice browser hands over (DsInvoicesAndProfiles1), which the payment walks
        Me.dgInvoices.DataSource = Me.DsInvoicesAndProfiles1
        Me.dgInvoices.DataMember = "Table"
        pnlLayout.Controls.Add(Me.dgInvoices)
        Me.cmdSubmit.Name = "cmdSubmit"
        pnlLayout.Controls.Add(Me.cmdSubmit)
        Me.cmdCancel.Name = "cmdCancel"
        pnlLayout.Controls.Add(Me.cmdCancel)
        Me.Label1.Name = "Label1"
        pnlLayout.Controls.Add(Me.Label1)
        Me.Label2.Name = "Label2"
        pnlLayout.Controls.Add(Me.Label2)
        Me.Controls.Add(pnlLayout)
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Name = "frmInvoiceAutoGeneratePayment"
    End Sub

End Class
