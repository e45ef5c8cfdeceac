' Designer code for frmInvoiceAddTax that no file holds: it creates the controls, components, adapters and commands that
' the form's code uses (the fields its other pieces declare and never create). What the original designer set on
' them (layout, captions, SQL text) is not in the repository.
Partial Class frmInvoiceAddTax

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.dgInvoices = New Xceed.Grid.GridControl()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdSubmit = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rdoSetAmount = New System.Windows.Forms.RadioButton()
        Me.txtSetAmount = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DsInvoicesAndProfiles1 = New Belbenix.dsInvoicesAndProfiles()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.daInvoicesAndProfiles = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.DsInvoiceLineItem1 = New Belbenix.dsInvoiceLineItem()
        Me.daInvoiceLineItem = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.DsRevenueItemPickList1 = New Belbenix.dsRevenueItemPickList()
        Me.daRevenueItemPickList = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtPercentage = New System.Windows.Forms.TextBox()
        Me.rdoPercentage = New System.Windows.Forms.RadioButton()
        Me.DsInvoiceLineItem2 = New Belbenix.dsInvoiceLineItem()
        Me.lstTaxableRI = New System.Windows.Forms.ListBox()
        Me.chklstTaxRI = New System.Windows.Forms.CheckedListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DsInvoiceLineItem3 = New Belbenix.dsInvoiceLineItem()
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlCommand1.Connection = Me.SqlConnection1
        Me.daInvoicesAndProfiles.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.SqlSelectCommand2.Connection = Me.SqlConnection1
        Me.daInvoiceLineItem.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.SqlDeleteCommand2.Connection = Me.SqlConnection1
        Me.SqlInsertCommand2.Connection = Me.SqlConnection1
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand2.Connection = Me.SqlConnection1
        Me.daRevenueItemPickList.SelectCommand = New System.Data.SqlClient.SqlCommand("", Me.SqlConnection1)
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlCommand2.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        '
        ' the controls, laid out in one scrolling flow: their positions and containers are not in the repository
        '
        Dim pnlLayout As New System.Windows.Forms.FlowLayoutPanel()
        pnlLayout.Dock = System.Windows.Forms.DockStyle.Fill
        pnlLayout.AutoScroll = True
        pnlLayout.Name = "pnlLayout"
        Me.dgInvoices.Name = "dgInvoices"
        ' the invoices the invoice browser hands over (DsInvoicesAndProfiles1), which AddTax walks
        Me.dgInvoices.DataSource = Me.DsInvoicesAndProfiles1
        Me.dgInvoices.DataMember = "Table"
        pnlLayout.Controls.Add(Me.dgInvoices)
        Me.cmdCancel.Name = "cmdCancel"
        pnlLayout.Controls.Add(Me.cmdCancel)
        Me.cmdSubmit.Name = "cmdSubmit"
        pnlLayout.Controls.Add(Me.cmdSubmit)
        Me.GroupBox2.Name = "GroupBox2"
        pnlLayout.Controls.Add(Me.GroupBox2)
        Me.rdoSetAmount.Name = "rdoSetAmount"
        pnlLayout.Controls.Add(Me.rdoSetAmount)
        Me.txtSetAmount.Name = "txtSetAmount"
        pnlLayout.Controls.Add(Me.txtSetAmount)
        Me.Label1.Name = "Label1"
        pnlLayout.Controls.Add(Me.Label1)
        Me.Label3.Name = "Label3"
        pnlLayout.Controls.Add(Me.Label3)
        Me.txtPercentage.Name = "txtPercentage"
        pnlLayout.Controls.Add(Me.txtPercentage)
        Me.rdoPercentage.Name = "rdoPercentage"
        pnlLayout.Controls.Add(Me.rdoPercentage)
        Me.lstTaxableRI.Name = "lstTaxableRI"
        pnlLayout.Controls.Add(Me.lstTaxableRI)
        Me.chklstTaxRI.Name = "chklstTaxRI"
        pnlLayout.Controls.Add(Me.chklstTaxRI)
        Me.Label4.Name = "Label4"
        pnlLayout.Controls.Add(Me.Label4)
        Me.Label5.Name = "Label5"
        pnlLayout.Controls.Add(Me.Label5)
        Me.Controls.Add(pnlLayout)
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Name = "frmInvoiceAddTax"
    End Sub

End Class
