<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreditCardManualRefunds
    Inherits WC_WindowsForm
#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label2 = New System.Windows.Forms.Label
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        Me.txtCCAddress = New System.Windows.Forms.TextBox
        Me.txtOtherAddress = New System.Windows.Forms.TextBox
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand
        Me.daCCTransactions = New System.Data.SqlClient.SqlDataAdapter
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtRefundResults = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtPhone = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.txtRefundAttemptsCount = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.dgManualRefunds = New Xceed.Grid.GridControl
        Me.colID = New Xceed.Grid.DataBoundColumn
        Me.colTranDate = New Xceed.Grid.DataBoundColumn
        Me.colCardType = New Xceed.Grid.DataBoundColumn
        Me.colProcessMethod = New Xceed.Grid.DataBoundColumn
        Me.colAmount = New Xceed.Grid.DataBoundColumn
        Me.colSucceeded = New Xceed.Grid.DataBoundColumn
        Me.colResult = New Xceed.Grid.DataBoundColumn
        Me.colCardNumLast4Digits = New Xceed.Grid.DataBoundColumn
        Me.colIPAddress = New Xceed.Grid.DataBoundColumn
        Me.colProcessedBy = New Xceed.Grid.DataBoundColumn
        Me.colCCGatewayID = New Xceed.Grid.DataBoundColumn
        Me.colTransactionID = New Xceed.Grid.DataBoundColumn
        Me.colAuthorizationCode = New Xceed.Grid.DataBoundColumn
        Me.colRefundRequired = New Xceed.Grid.DataBoundColumn
        Me.colPaymentTransactionID = New Xceed.Grid.DataBoundColumn
        Me.colPurchaseDescr = New Xceed.Grid.DataBoundColumn
        Me.colEventSignUpID = New Xceed.Grid.DataBoundColumn
        Me.colWebInputResponseID = New Xceed.Grid.DataBoundColumn
        Me.colManuallyProcessed = New Xceed.Grid.DataBoundColumn
        Me.colRefundAttempts = New Xceed.Grid.DataBoundColumn
        Me.colRefundReason = New Xceed.Grid.DataBoundColumn
        Me.colProfileID = New Xceed.Grid.DataBoundColumn
        Me.dataRowTemplate1 = New Xceed.Grid.DataRow
        Me.celldataRowTemplate1ID = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1TranDate = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1CardType = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1ProcessMethod = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Amount = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Succeeded = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1Result = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1CardNumLast4Digits = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1IPAddress = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1ProcessedBy = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1CCGatewayID = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1TransactionID = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1AuthorizationCode = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1RefundRequired = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1PaymentTransactionID = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1PurchaseDescr = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1EventSignUpID = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1WebInputResponseID = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1ManuallyProcessed = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1RefundAttempts = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1RefundReason = New Xceed.Grid.DataCell
        Me.celldataRowTemplate1ProfileID = New Xceed.Grid.DataCell
        Me.DsCCTransactions1 = New Belbenix.dsCCTransactions
        Me.GroupByRow1 = New Xceed.Grid.GroupByRow
        Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow
        Me.cellColumnManagerRow1ID = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1TranDate = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1CardType = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1ProcessMethod = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Amount = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Succeeded = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1Result = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1CardNumLast4Digits = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1IPAddress = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1ProcessedBy = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1CCGatewayID = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1TransactionID = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1AuthorizationCode = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1RefundRequired = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1PaymentTransactionID = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1PurchaseDescr = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1EventSignUpID = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1WebInputResponseID = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1ManuallyProcessed = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1RefundAttempts = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1RefundReason = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow1ProfileID = New Xceed.Grid.ColumnManagerCell
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.dgRefundAttempts = New Xceed.Grid.GridControl
        Me.colID1 = New Xceed.Grid.DataBoundColumn
        Me.colTranDate1 = New Xceed.Grid.DataBoundColumn
        Me.colCardType1 = New Xceed.Grid.DataBoundColumn
        Me.colProcessMethod1 = New Xceed.Grid.DataBoundColumn
        Me.colAmount1 = New Xceed.Grid.DataBoundColumn
        Me.colSucceeded1 = New Xceed.Grid.DataBoundColumn
        Me.colResult1 = New Xceed.Grid.DataBoundColumn
        Me.colCardNumLast4Digits1 = New Xceed.Grid.DataBoundColumn
        Me.colIPAddress1 = New Xceed.Grid.DataBoundColumn
        Me.colProcessedBy1 = New Xceed.Grid.DataBoundColumn
        Me.colCCGatewayID1 = New Xceed.Grid.DataBoundColumn
        Me.colTransactionID1 = New Xceed.Grid.DataBoundColumn
        Me.colAuthorizationCode1 = New Xceed.Grid.DataBoundColumn
        Me.colRefundRequired1 = New Xceed.Grid.DataBoundColumn
        Me.colPaymentTransactionID1 = New Xceed.Grid.DataBoundColumn
        Me.colPurchaseDescr1 = New Xceed.Grid.DataBoundColumn
        Me.colEventSignUpID1 = New Xceed.Grid.DataBoundColumn
        Me.colWebInputResponseID1 = New Xceed.Grid.DataBoundColumn
        Me.colManuallyProcessed1 = New Xceed.Grid.DataBoundColumn
        Me.colRefundAttempts1 = New Xceed.Grid.DataBoundColumn
        Me.colRefundReason1 = New Xceed.Grid.DataBoundColumn
        Me.colProfileID1 = New Xceed.Grid.DataBoundColumn
        Me.dataRowTemplate2 = New Xceed.Grid.DataRow
        Me.celldataRowTemplate2ID = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2TranDate = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2CardType = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2ProcessMethod = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2Amount = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2Succeeded = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2Result = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2CardNumLast4Digits = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2IPAddress = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2ProcessedBy = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2CCGatewayID = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2TransactionID = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2AuthorizationCode = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2RefundRequired = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2PaymentTransactionID = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2PurchaseDescr = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2EventSignUpID = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2WebInputResponseID = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2ManuallyProcessed = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2RefundAttempts = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2RefundReason = New Xceed.Grid.DataCell
        Me.celldataRowTemplate2ProfileID = New Xceed.Grid.DataCell
        Me.DsCCTransactions2 = New Belbenix.dsCCTransactions
        Me.GroupByRow2 = New Xceed.Grid.GroupByRow
        Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow
        Me.cellColumnManagerRow2ID = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2TranDate = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2CardType = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2ProcessMethod = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2Amount = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2Succeeded = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2Result = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2CardNumLast4Digits = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2IPAddress = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2ProcessedBy = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2CCGatewayID = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2TransactionID = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2AuthorizationCode = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2RefundRequired = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2PaymentTransactionID = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2PurchaseDescr = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2EventSignUpID = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2WebInputResponseID = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2ManuallyProcessed = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2RefundAttempts = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2RefundReason = New Xceed.Grid.ColumnManagerCell
        Me.cellColumnManagerRow2ProfileID = New Xceed.Grid.ColumnManagerCell
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.dgManualRefunds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsCCTransactions1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgRefundAttempts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsCCTransactions2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(432, 26)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Unsuccessful Credit Card Refunds"
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'txtCCAddress
        '
        Me.txtCCAddress.Location = New System.Drawing.Point(12, 68)
        Me.txtCCAddress.Multiline = True
        Me.txtCCAddress.Name = "txtCCAddress"
        Me.txtCCAddress.ReadOnly = True
        Me.txtCCAddress.Size = New System.Drawing.Size(255, 101)
        Me.txtCCAddress.TabIndex = 5
        '
        'txtOtherAddress
        '
        Me.txtOtherAddress.Location = New System.Drawing.Point(329, 68)
        Me.txtOtherAddress.Multiline = True
        Me.txtOtherAddress.Name = "txtOtherAddress"
        Me.txtOtherAddress.ReadOnly = True
        Me.txtOtherAddress.Size = New System.Drawing.Size(255, 101)
        Me.txtOtherAddress.TabIndex = 6
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'daCCTransactions
        '
        Me.daCCTransactions.DeleteCommand = Me.SqlDeleteCommand1
        Me.daCCTransactions.InsertCommand = Me.SqlInsertCommand1
        Me.daCCTransactions.SelectCommand = Me.SqlSelectCommand1
        Me.daCCTransactions.UpdateCommand = Me.SqlUpdateCommand1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 206)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(184, 14)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Last Refund Attempt Result:"
        '
        'txtRefundResults
        '
        Me.txtRefundResults.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRefundResults.Location = New System.Drawing.Point(202, 203)
        Me.txtRefundResults.Name = "txtRefundResults"
        Me.txtRefundResults.ReadOnly = True
        Me.txtRefundResults.Size = New System.Drawing.Size(476, 22)
        Me.txtRefundResults.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(98, 14)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Billing Address"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(329, 49)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(166, 14)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Other Submitted Address"
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(70, 175)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.ReadOnly = True
        Me.txtPhone.Size = New System.Drawing.Size(197, 22)
        Me.txtPhone.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 178)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 14)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Phone:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(278, 178)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 14)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Email:"
        '
        'txtEmail
        '
        Me.txtEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEmail.Location = New System.Drawing.Point(329, 175)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.ReadOnly = True
        Me.txtEmail.Size = New System.Drawing.Size(349, 22)
        Me.txtEmail.TabIndex = 14
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2, Me.MenuItem4, Me.MenuItem1, Me.MenuItem5, Me.MenuItem3})
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Text = "View refund attempts"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 1
        Me.MenuItem4.Text = "-"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 2
        Me.MenuItem1.Text = "Flag as manually refunded"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 3
        Me.MenuItem5.Text = "-"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 4
        Me.MenuItem3.Text = "Resubmit refund via credit card gateway"
        '
        'txtRefundAttemptsCount
        '
        Me.txtRefundAttemptsCount.Location = New System.Drawing.Point(612, 15)
        Me.txtRefundAttemptsCount.Name = "txtRefundAttemptsCount"
        Me.txtRefundAttemptsCount.ReadOnly = True
        Me.txtRefundAttemptsCount.Size = New System.Drawing.Size(67, 22)
        Me.txtRefundAttemptsCount.TabIndex = 15
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(463, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(142, 14)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "# of Refund Attempts"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 231)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(666, 266)
        Me.TabControl1.TabIndex = 17
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.dgManualRefunds)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(658, 239)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Payments"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'dgManualRefunds
        '
        Me.dgManualRefunds.Columns.Add(Me.colID)
        Me.dgManualRefunds.Columns.Add(Me.colTranDate)
        Me.dgManualRefunds.Columns.Add(Me.colCardType)
        Me.dgManualRefunds.Columns.Add(Me.colProcessMethod)
        Me.dgManualRefunds.Columns.Add(Me.colAmount)
        Me.dgManualRefunds.Columns.Add(Me.colSucceeded)
        Me.dgManualRefunds.Columns.Add(Me.colResult)
        Me.dgManualRefunds.Columns.Add(Me.colCardNumLast4Digits)
        Me.dgManualRefunds.Columns.Add(Me.colIPAddress)
        Me.dgManualRefunds.Columns.Add(Me.colProcessedBy)
        Me.dgManualRefunds.Columns.Add(Me.colCCGatewayID)
        Me.dgManualRefunds.Columns.Add(Me.colTransactionID)
        Me.dgManualRefunds.Columns.Add(Me.colAuthorizationCode)
        Me.dgManualRefunds.Columns.Add(Me.colRefundRequired)
        Me.dgManualRefunds.Columns.Add(Me.colPaymentTransactionID)
        Me.dgManualRefunds.Columns.Add(Me.colPurchaseDescr)
        Me.dgManualRefunds.Columns.Add(Me.colEventSignUpID)
        Me.dgManualRefunds.Columns.Add(Me.colWebInputResponseID)
        Me.dgManualRefunds.Columns.Add(Me.colManuallyProcessed)
        Me.dgManualRefunds.Columns.Add(Me.colRefundAttempts)
        Me.dgManualRefunds.Columns.Add(Me.colRefundReason)
        Me.dgManualRefunds.Columns.Add(Me.colProfileID)
        Me.dgManualRefunds.DataMember = "CC_Transaction"
        Me.dgManualRefunds.DataRowTemplate = Me.dataRowTemplate1
        Me.dgManualRefunds.DataSource = Me.DsCCTransactions1
        Me.dgManualRefunds.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgManualRefunds.FixedHeaderRows.Add(Me.GroupByRow1)
        Me.dgManualRefunds.FixedHeaderRows.Add(Me.ColumnManagerRow1)
        Me.dgManualRefunds.Location = New System.Drawing.Point(3, 3)
        Me.dgManualRefunds.Name = "dgManualRefunds"
        Me.dgManualRefunds.ReadOnly = True
        Me.dgManualRefunds.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.dgManualRefunds.Size = New System.Drawing.Size(652, 233)
        Me.dgManualRefunds.TabIndex = 1
        '
        'colID
        '
        Me.colID.Title = "ID"
        Me.colID.VisibleIndex = 0
        Me.colID.Initialize("ID")
        '
        'colTranDate
        '
        Me.colTranDate.Title = "TranDate"
        Me.colTranDate.VisibleIndex = 1
        Me.colTranDate.Initialize("TranDate")
        '
        'colCardType
        '
        Me.colCardType.Title = "CardType"
        Me.colCardType.VisibleIndex = 2
        Me.colCardType.Initialize("CardType")
        '
        'colProcessMethod
        '
        Me.colProcessMethod.Title = "ProcessMethod"
        Me.colProcessMethod.VisibleIndex = 3
        Me.colProcessMethod.Initialize("ProcessMethod")
        '
        'colAmount
        '
        Me.colAmount.Title = "Amount"
        Me.colAmount.VisibleIndex = 4
        Me.colAmount.Initialize("Amount")
        '
        'colSucceeded
        '
        Me.colSucceeded.Title = "Succeeded"
        Me.colSucceeded.VisibleIndex = 5
        Me.colSucceeded.Initialize("Succeeded")
        '
        'colResult
        '
        Me.colResult.Title = "Result"
        Me.colResult.VisibleIndex = 6
        Me.colResult.Initialize("Result")
        '
        'colCardNumLast4Digits
        '
        Me.colCardNumLast4Digits.Title = "CardNumLast4Digits"
        Me.colCardNumLast4Digits.VisibleIndex = 7
        Me.colCardNumLast4Digits.Initialize("CardNumLast4Digits")
        '
        'colIPAddress
        '
        Me.colIPAddress.Title = "IPAddress"
        Me.colIPAddress.VisibleIndex = 8
        Me.colIPAddress.Initialize("IPAddress")
        '
        'colProcessedBy
        '
        Me.colProcessedBy.Title = "ProcessedBy"
        Me.colProcessedBy.VisibleIndex = 9
        Me.colProcessedBy.Initialize("ProcessedBy")
        '
        'colCCGatewayID
        '
        Me.colCCGatewayID.Title = "CCGatewayID"
        Me.colCCGatewayID.VisibleIndex = 10
        Me.colCCGatewayID.Initialize("CCGatewayID")
        '
        'colTransactionID
        '
        Me.colTransactionID.Title = "TransactionID"
        Me.colTransactionID.VisibleIndex = 11
        Me.colTransactionID.Initialize("TransactionID")
        '
        'colAuthorizationCode
        '
        Me.colAuthorizationCode.Title = "AuthorizationCode"
        Me.colAuthorizationCode.VisibleIndex = 12
        Me.colAuthorizationCode.Initialize("AuthorizationCode")
        '
        'colRefundRequired
        '
        Me.colRefundRequired.Title = "RefundRequired"
        Me.colRefundRequired.VisibleIndex = 13
        Me.colRefundRequired.Initialize("RefundRequired")
        '
        'colPaymentTransactionID
        '
        Me.colPaymentTransactionID.Title = "PaymentTransactionID"
        Me.colPaymentTransactionID.VisibleIndex = 14
        Me.colPaymentTransactionID.Initialize("PaymentTransactionID")
        '
        'colPurchaseDescr
        '
        Me.colPurchaseDescr.Title = "PurchaseDescr"
        Me.colPurchaseDescr.VisibleIndex = 15
        Me.colPurchaseDescr.Initialize("PurchaseDescr")
        '
        'colEventSignUpID
        '
        Me.colEventSignUpID.Title = "EventSignUpID"
        Me.colEventSignUpID.VisibleIndex = 16
        Me.colEventSignUpID.Initialize("EventSignUpID")
        '
        'colWebInputResponseID
        '
        Me.colWebInputResponseID.Title = "WebInputResponseID"
        Me.colWebInputResponseID.VisibleIndex = 17
        Me.colWebInputResponseID.Initialize("WebInputResponseID")
        '
        'colManuallyProcessed
        '
        Me.colManuallyProcessed.Title = "ManuallyProcessed"
        Me.colManuallyProcessed.VisibleIndex = 18
        Me.colManuallyProcessed.Initialize("ManuallyProcessed")
        '
        'colRefundAttempts
        '
        Me.colRefundAttempts.Title = "RefundAttempts"
        Me.colRefundAttempts.Visible = False
        Me.colRefundAttempts.VisibleIndex = 19
        Me.colRefundAttempts.Initialize("RefundAttempts")
        '
        'colRefundReason
        '
        Me.colRefundReason.Title = "RefundReason"
        Me.colRefundReason.VisibleIndex = 20
        Me.colRefundReason.Initialize("RefundReason")
        '
        'colProfileID
        '
        Me.colProfileID.Title = "ProfileID"
        Me.colProfileID.VisibleIndex = 21
        Me.colProfileID.Initialize("ProfileID")
        '
        'dataRowTemplate1
        '
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1TranDate)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CardType)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProcessMethod)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Amount)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Succeeded)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1Result)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CardNumLast4Digits)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1IPAddress)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProcessedBy)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1CCGatewayID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1TransactionID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1AuthorizationCode)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1RefundRequired)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PaymentTransactionID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1PurchaseDescr)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1EventSignUpID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1WebInputResponseID)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ManuallyProcessed)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1RefundAttempts)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1RefundReason)
        Me.dataRowTemplate1.Cells.Add(Me.celldataRowTemplate1ProfileID)
        '
        'celldataRowTemplate1ID
        '
        Me.celldataRowTemplate1ID.Initialize("ID")
        '
        'celldataRowTemplate1TranDate
        '
        Me.celldataRowTemplate1TranDate.Initialize("TranDate")
        '
        'celldataRowTemplate1CardType
        '
        Me.celldataRowTemplate1CardType.Initialize("CardType")
        '
        'celldataRowTemplate1ProcessMethod
        '
        Me.celldataRowTemplate1ProcessMethod.Initialize("ProcessMethod")
        '
        'celldataRowTemplate1Amount
        '
        Me.celldataRowTemplate1Amount.FormatSpecifier = "c"
        Me.celldataRowTemplate1Amount.Initialize("Amount")
        '
        'celldataRowTemplate1Succeeded
        '
        Me.celldataRowTemplate1Succeeded.Visible = False
        Me.celldataRowTemplate1Succeeded.Initialize("Succeeded")
        '
        'celldataRowTemplate1Result
        '
        Me.celldataRowTemplate1Result.Visible = False
        Me.celldataRowTemplate1Result.Initialize("Result")
        '
        'celldataRowTemplate1CardNumLast4Digits
        '
        Me.celldataRowTemplate1CardNumLast4Digits.Visible = True
        Me.celldataRowTemplate1CardNumLast4Digits.Initialize("CardNumLast4Digits")
        '
        'celldataRowTemplate1IPAddress
        '
        Me.celldataRowTemplate1IPAddress.Visible = False
        Me.celldataRowTemplate1IPAddress.Initialize("IPAddress")
        '
        'celldataRowTemplate1ProcessedBy
        '
        Me.celldataRowTemplate1ProcessedBy.Initialize("ProcessedBy")
        '
        'celldataRowTemplate1CCGatewayID
        '
        Me.celldataRowTemplate1CCGatewayID.Visible = False
        Me.celldataRowTemplate1CCGatewayID.Initialize("CCGatewayID")
        '
        'celldataRowTemplate1TransactionID
        '
        Me.celldataRowTemplate1TransactionID.Initialize("TransactionID")
        '
        'celldataRowTemplate1AuthorizationCode
        '
        Me.celldataRowTemplate1AuthorizationCode.Visible = False
        Me.celldataRowTemplate1AuthorizationCode.Initialize("AuthorizationCode")
        '
        'celldataRowTemplate1RefundRequired
        '
        Me.celldataRowTemplate1RefundRequired.Initialize("RefundRequired")
        '
        'celldataRowTemplate1PaymentTransactionID
        '
        Me.celldataRowTemplate1PaymentTransactionID.Visible = False
        Me.celldataRowTemplate1PaymentTransactionID.Initialize("PaymentTransactionID")
        '
        'celldataRowTemplate1PurchaseDescr
        '
        Me.celldataRowTemplate1PurchaseDescr.Initialize("PurchaseDescr")
        '
        'celldataRowTemplate1EventSignUpID
        '
        Me.celldataRowTemplate1EventSignUpID.Visible = False
        Me.celldataRowTemplate1EventSignUpID.Initialize("EventSignUpID")
        '
        'celldataRowTemplate1WebInputResponseID
        '
        Me.celldataRowTemplate1WebInputResponseID.Visible = False
        Me.celldataRowTemplate1WebInputResponseID.Initialize("WebInputResponseID")
        '
        'celldataRowTemplate1ManuallyProcessed
        '
        Me.celldataRowTemplate1ManuallyProcessed.Initialize("ManuallyProcessed")
        '
        'celldataRowTemplate1RefundAttempts
        '
        Me.celldataRowTemplate1RefundAttempts.Initialize("RefundAttempts")
        '
        'celldataRowTemplate1RefundReason
        '
        Me.celldataRowTemplate1RefundReason.Visible = False
        Me.celldataRowTemplate1RefundReason.Initialize("RefundReason")
        '
        'celldataRowTemplate1ProfileID
        '
        Me.celldataRowTemplate1ProfileID.Initialize("ProfileID")
        '
        'DsCCTransactions1
        '
        Me.DsCCTransactions1.DataSetName = "dsCCTransactions"
        Me.DsCCTransactions1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ColumnManagerRow1
        '
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1TranDate)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CardType)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProcessMethod)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Amount)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Succeeded)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1Result)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CardNumLast4Digits)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1IPAddress)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProcessedBy)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1CCGatewayID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1TransactionID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1AuthorizationCode)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1RefundRequired)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PaymentTransactionID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1PurchaseDescr)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1EventSignUpID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1WebInputResponseID)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ManuallyProcessed)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1RefundAttempts)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1RefundReason)
        Me.ColumnManagerRow1.Cells.Add(Me.cellColumnManagerRow1ProfileID)
        '
        'cellColumnManagerRow1ID
        '
        Me.cellColumnManagerRow1ID.Initialize("ID")
        '
        'cellColumnManagerRow1TranDate
        '
        Me.cellColumnManagerRow1TranDate.Initialize("TranDate")
        '
        'cellColumnManagerRow1CardType
        '
        Me.cellColumnManagerRow1CardType.Initialize("CardType")
        '
        'cellColumnManagerRow1ProcessMethod
        '
        Me.cellColumnManagerRow1ProcessMethod.Initialize("ProcessMethod")
        '
        'cellColumnManagerRow1Amount
        '
        Me.cellColumnManagerRow1Amount.Initialize("Amount")
        '
        'cellColumnManagerRow1Succeeded
        '
        Me.cellColumnManagerRow1Succeeded.Initialize("Succeeded")
        '
        'cellColumnManagerRow1Result
        '
        Me.cellColumnManagerRow1Result.Initialize("Result")
        '
        'cellColumnManagerRow1CardNumLast4Digits
        '
        Me.cellColumnManagerRow1CardNumLast4Digits.Initialize("CardNumLast4Digits")
        '
        'cellColumnManagerRow1IPAddress
        '
        Me.cellColumnManagerRow1IPAddress.Initialize("IPAddress")
        '
        'cellColumnManagerRow1ProcessedBy
        '
        Me.cellColumnManagerRow1ProcessedBy.Initialize("ProcessedBy")
        '
        'cellColumnManagerRow1CCGatewayID
        '
        Me.cellColumnManagerRow1CCGatewayID.Initialize("CCGatewayID")
        '
        'cellColumnManagerRow1TransactionID
        '
        Me.cellColumnManagerRow1TransactionID.Initialize("TransactionID")
        '
        'cellColumnManagerRow1AuthorizationCode
        '
        Me.cellColumnManagerRow1AuthorizationCode.Initialize("AuthorizationCode")
        '
        'cellColumnManagerRow1RefundRequired
        '
        Me.cellColumnManagerRow1RefundRequired.Initialize("RefundRequired")
        '
        'cellColumnManagerRow1PaymentTransactionID
        '
        Me.cellColumnManagerRow1PaymentTransactionID.Initialize("PaymentTransactionID")
        '
        'cellColumnManagerRow1PurchaseDescr
        '
        Me.cellColumnManagerRow1PurchaseDescr.Initialize("PurchaseDescr")
        '
        'cellColumnManagerRow1EventSignUpID
        '
        Me.cellColumnManagerRow1EventSignUpID.Initialize("EventSignUpID")
        '
        'cellColumnManagerRow1WebInputResponseID
        '
        Me.cellColumnManagerRow1WebInputResponseID.Initialize("WebInputResponseID")
        '
        'cellColumnManagerRow1ManuallyProcessed
        '
        Me.cellColumnManagerRow1ManuallyProcessed.Initialize("ManuallyProcessed")
        '
        'cellColumnManagerRow1RefundAttempts
        '
        Me.cellColumnManagerRow1RefundAttempts.Initialize("RefundAttempts")
        '
        'cellColumnManagerRow1RefundReason
        '
        Me.cellColumnManagerRow1RefundReason.Initialize("RefundReason")
        '
        'cellColumnManagerRow1ProfileID
        '
        Me.cellColumnManagerRow1ProfileID.Initialize("ProfileID")
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dgRefundAttempts)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(658, 240)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Refund Attempts"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'dgRefundAttempts
        '
        Me.dgRefundAttempts.Columns.Add(Me.colID1)
        Me.dgRefundAttempts.Columns.Add(Me.colTranDate1)
        Me.dgRefundAttempts.Columns.Add(Me.colCardType1)
        Me.dgRefundAttempts.Columns.Add(Me.colProcessMethod1)
        Me.dgRefundAttempts.Columns.Add(Me.colAmount1)
        Me.dgRefundAttempts.Columns.Add(Me.colSucceeded1)
        Me.dgRefundAttempts.Columns.Add(Me.colResult1)
        Me.dgRefundAttempts.Columns.Add(Me.colCardNumLast4Digits1)
        Me.dgRefundAttempts.Columns.Add(Me.colIPAddress1)
        Me.dgRefundAttempts.Columns.Add(Me.colProcessedBy1)
        Me.dgRefundAttempts.Columns.Add(Me.colCCGatewayID1)
        Me.dgRefundAttempts.Columns.Add(Me.colTransactionID1)
        Me.dgRefundAttempts.Columns.Add(Me.colAuthorizationCode1)
        Me.dgRefundAttempts.Columns.Add(Me.colRefundRequired1)
        Me.dgRefundAttempts.Columns.Add(Me.colPaymentTransactionID1)
        Me.dgRefundAttempts.Columns.Add(Me.colPurchaseDescr1)
        Me.dgRefundAttempts.Columns.Add(Me.colEventSignUpID1)
        Me.dgRefundAttempts.Columns.Add(Me.colWebInputResponseID1)
        Me.dgRefundAttempts.Columns.Add(Me.colManuallyProcessed1)
        Me.dgRefundAttempts.Columns.Add(Me.colRefundAttempts1)
        Me.dgRefundAttempts.Columns.Add(Me.colRefundReason1)
        Me.dgRefundAttempts.Columns.Add(Me.colProfileID1)
        Me.dgRefundAttempts.DataMember = "CC_Transaction"
        Me.dgRefundAttempts.DataRowTemplate = Me.dataRowTemplate2
        Me.dgRefundAttempts.DataSource = Me.DsCCTransactions2
        Me.dgRefundAttempts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgRefundAttempts.FixedHeaderRows.Add(Me.GroupByRow2)
        Me.dgRefundAttempts.FixedHeaderRows.Add(Me.ColumnManagerRow2)
        Me.dgRefundAttempts.Location = New System.Drawing.Point(3, 3)
        Me.dgRefundAttempts.Name = "dgRefundAttempts"
        Me.dgRefundAttempts.ReadOnly = True
        Me.dgRefundAttempts.Size = New System.Drawing.Size(652, 234)
        Me.dgRefundAttempts.TabIndex = 0
        '
        'colID1
        '
        Me.colID1.Title = "ID"
        Me.colID1.VisibleIndex = 0
        Me.colID1.Initialize("ID")
        '
        'colTranDate1
        '
        Me.colTranDate1.Title = "TranDate"
        Me.colTranDate1.VisibleIndex = 1
        Me.colTranDate1.Initialize("TranDate")
        '
        'colCardType1
        '
        Me.colCardType1.Title = "CardType"
        Me.colCardType1.VisibleIndex = 2
        Me.colCardType1.Initialize("CardType")
        '
        'colProcessMethod1
        '
        Me.colProcessMethod1.Title = "ProcessMethod"
        Me.colProcessMethod1.VisibleIndex = 3
        Me.colProcessMethod1.Initialize("ProcessMethod")
        '
        'colAmount1
        '
        Me.colAmount1.Title = "Amount"
        Me.colAmount1.VisibleIndex = 4
        Me.colAmount1.Initialize("Amount")
        '
        'colSucceeded1
        '
        Me.colSucceeded1.Title = "Succeeded"
        Me.colSucceeded1.VisibleIndex = 5
        Me.colSucceeded1.Initialize("Succeeded")
        '
        'colResult1
        '
        Me.colResult1.Title = "Result"
        Me.colResult1.VisibleIndex = 6
        Me.colResult1.Initialize("Result")
        '
        'colCardNumLast4Digits1
        '
        Me.colCardNumLast4Digits1.Title = "CardNumLast4Digits"
        Me.colCardNumLast4Digits1.VisibleIndex = 7
        Me.colCardNumLast4Digits1.Initialize("CardNumLast4Digits")
        '
        'colIPAddress1
        '
        Me.colIPAddress1.Title = "IPAddress"
        Me.colIPAddress1.VisibleIndex = 8
        Me.colIPAddress1.Initialize("IPAddress")
        '
        'colProcessedBy1
        '
        Me.colProcessedBy1.Title = "ProcessedBy"
        Me.colProcessedBy1.VisibleIndex = 9
        Me.colProcessedBy1.Initialize("ProcessedBy")
        '
        'colCCGatewayID1
        '
        Me.colCCGatewayID1.Title = "CCGatewayID"
        Me.colCCGatewayID1.VisibleIndex = 10
        Me.colCCGatewayID1.Initialize("CCGatewayID")
        '
        'colTransactionID1
        '
        Me.colTransactionID1.Title = "TransactionID"
        Me.colTransactionID1.VisibleIndex = 11
        Me.colTransactionID1.Initialize("TransactionID")
        '
        'colAuthorizationCode1
        '
        Me.colAuthorizationCode1.Title = "AuthorizationCode"
        Me.colAuthorizationCode1.VisibleIndex = 12
        Me.colAuthorizationCode1.Initialize("AuthorizationCode")
        '
        'colRefundRequired1
        '
        Me.colRefundRequired1.Title = "RefundRequired"
        Me.colRefundRequired1.VisibleIndex = 13
        Me.colRefundRequired1.Initialize("RefundRequired")
        '
        'colPaymentTransactionID1
        '
        Me.colPaymentTransactionID1.Title = "PaymentTransactionID"
        Me.colPaymentTransactionID1.VisibleIndex = 14
        Me.colPaymentTransactionID1.Initialize("PaymentTransactionID")
        '
        'colPurchaseDescr1
        '
        Me.colPurchaseDescr1.Title = "PurchaseDescr"
        Me.colPurchaseDescr1.VisibleIndex = 15
        Me.colPurchaseDescr1.Initialize("PurchaseDescr")
        '
        'colEventSignUpID1
        '
        Me.colEventSignUpID1.Title = "EventSignUpID"
        Me.colEventSignUpID1.VisibleIndex = 16
        Me.colEventSignUpID1.Initialize("EventSignUpID")
        '
        'colWebInputResponseID1
        '
        Me.colWebInputResponseID1.Title = "WebInputResponseID"
        Me.colWebInputResponseID1.VisibleIndex = 17
        Me.colWebInputResponseID1.Initialize("WebInputResponseID")
        '
        'colManuallyProcessed1
        '
        Me.colManuallyProcessed1.Title = "ManuallyProcessed"
        Me.colManuallyProcessed1.VisibleIndex = 18
        Me.colManuallyProcessed1.Initialize("ManuallyProcessed")
        '
        'colRefundAttempts1
        '
        Me.colRefundAttempts1.Title = "RefundAttempts"
        Me.colRefundAttempts1.Visible = False
        Me.colRefundAttempts1.VisibleIndex = 19
        Me.colRefundAttempts1.Initialize("RefundAttempts")
        '
        'colRefundReason1
        '
        Me.colRefundReason1.Title = "RefundReason"
        Me.colRefundReason1.VisibleIndex = 20
        Me.colRefundReason1.Initialize("RefundReason")
        '
        'colProfileID1
        '
        Me.colProfileID1.Title = "ProfileID"
        Me.colProfileID1.VisibleIndex = 21
        Me.colProfileID1.Initialize("ProfileID")
        '
        'dataRowTemplate2
        '
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2TranDate)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2CardType)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ProcessMethod)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Amount)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Succeeded)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2Result)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2CardNumLast4Digits)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2IPAddress)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ProcessedBy)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2CCGatewayID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2TransactionID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2AuthorizationCode)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2RefundRequired)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2PaymentTransactionID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2PurchaseDescr)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2EventSignUpID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2WebInputResponseID)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ManuallyProcessed)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2RefundAttempts)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2RefundReason)
        Me.dataRowTemplate2.Cells.Add(Me.celldataRowTemplate2ProfileID)
        '
        'celldataRowTemplate2ID
        '
        Me.celldataRowTemplate2ID.Initialize("ID")
        '
        'celldataRowTemplate2TranDate
        '
        Me.celldataRowTemplate2TranDate.Initialize("TranDate")
        '
        'celldataRowTemplate2CardType
        '
        Me.celldataRowTemplate2CardType.Initialize("CardType")
        '
        'celldataRowTemplate2ProcessMethod
        '
        Me.celldataRowTemplate2ProcessMethod.Initialize("ProcessMethod")
        '
        'celldataRowTemplate2Amount
        '
        Me.celldataRowTemplate2Amount.FormatSpecifier = "c"
        Me.celldataRowTemplate2Amount.Initialize("Amount")
        '
        'celldataRowTemplate2Succeeded
        '
        Me.celldataRowTemplate2Succeeded.Initialize("Succeeded")
        '
        'celldataRowTemplate2Result
        '
        Me.celldataRowTemplate2Result.Initialize("Result")
        '
        'celldataRowTemplate2CardNumLast4Digits
        '
        Me.celldataRowTemplate2CardNumLast4Digits.Initialize("CardNumLast4Digits")
        '
        'celldataRowTemplate2IPAddress
        '
        Me.celldataRowTemplate2IPAddress.Initialize("IPAddress")
        '
        'celldataRowTemplate2ProcessedBy
        '
        Me.celldataRowTemplate2ProcessedBy.Initialize("ProcessedBy")
        '
        'celldataRowTemplate2CCGatewayID
        '
        Me.celldataRowTemplate2CCGatewayID.Initialize("CCGatewayID")
        '
        'celldataRowTemplate2TransactionID
        '
        Me.celldataRowTemplate2TransactionID.Initialize("TransactionID")
        '
        'celldataRowTemplate2AuthorizationCode
        '
        Me.celldataRowTemplate2AuthorizationCode.Initialize("AuthorizationCode")
        '
        'celldataRowTemplate2RefundRequired
        '
        Me.celldataRowTemplate2RefundRequired.Initialize("RefundRequired")
        '
        'celldataRowTemplate2PaymentTransactionID
        '
        Me.celldataRowTemplate2PaymentTransactionID.Initialize("PaymentTransactionID")
        '
        'celldataRowTemplate2PurchaseDescr
        '
        Me.celldataRowTemplate2PurchaseDescr.Initialize("PurchaseDescr")
        '
        'celldataRowTemplate2EventSignUpID
        '
        Me.celldataRowTemplate2EventSignUpID.Initialize("EventSignUpID")
        '
        'celldataRowTemplate2WebInputResponseID
        '
        Me.celldataRowTemplate2WebInputResponseID.Initialize("WebInputResponseID")
        '
        'celldataRowTemplate2ManuallyProcessed
        '
        Me.celldataRowTemplate2ManuallyProcessed.Initialize("ManuallyProcessed")
        '
        'celldataRowTemplate2RefundAttempts
        '
        Me.celldataRowTemplate2RefundAttempts.Initialize("RefundAttempts")
        '
        'celldataRowTemplate2RefundReason
        '
        Me.celldataRowTemplate2RefundReason.Initialize("RefundReason")
        '
        'celldataRowTemplate2ProfileID
        '
        Me.celldataRowTemplate2ProfileID.Initialize("ProfileID")
        '
        'DsCCTransactions2
        '
        Me.DsCCTransactions2.DataSetName = "dsCCTransactions"
        Me.DsCCTransactions2.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ColumnManagerRow2
        '
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2TranDate)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2CardType)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ProcessMethod)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Amount)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Succeeded)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2Result)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2CardNumLast4Digits)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2IPAddress)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ProcessedBy)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2CCGatewayID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2TransactionID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2AuthorizationCode)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2RefundRequired)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2PaymentTransactionID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2PurchaseDescr)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2EventSignUpID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2WebInputResponseID)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ManuallyProcessed)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2RefundAttempts)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2RefundReason)
        Me.ColumnManagerRow2.Cells.Add(Me.cellColumnManagerRow2ProfileID)
        '
        'cellColumnManagerRow2ID
        '
        Me.cellColumnManagerRow2ID.Initialize("ID")
        '
        'cellColumnManagerRow2TranDate
        '
        Me.cellColumnManagerRow2TranDate.Initialize("TranDate")
        '
        'cellColumnManagerRow2CardType
        '
        Me.cellColumnManagerRow2CardType.Initialize("CardType")
        '
        'cellColumnManagerRow2ProcessMethod
        '
        Me.cellColumnManagerRow2ProcessMethod.Initialize("ProcessMethod")
        '
        'cellColumnManagerRow2Amount
        '
        Me.cellColumnManagerRow2Amount.Initialize("Amount")
        '
        'cellColumnManagerRow2Succeeded
        '
        Me.cellColumnManagerRow2Succeeded.Initialize("Succeeded")
        '
        'cellColumnManagerRow2Result
        '
        Me.cellColumnManagerRow2Result.Initialize("Result")
        '
        'cellColumnManagerRow2CardNumLast4Digits
        '
        Me.cellColumnManagerRow2CardNumLast4Digits.Initialize("CardNumLast4Digits")
        '
        'cellColumnManagerRow2IPAddress
        '
        Me.cellColumnManagerRow2IPAddress.Initialize("IPAddress")
        '
        'cellColumnManagerRow2ProcessedBy
        '
        Me.cellColumnManagerRow2ProcessedBy.Initialize("ProcessedBy")
        '
        'cellColumnManagerRow2CCGatewayID
        '
        Me.cellColumnManagerRow2CCGatewayID.Initialize("CCGatewayID")
        '
        'cellColumnManagerRow2TransactionID
        '
        Me.cellColumnManagerRow2TransactionID.Initialize("TransactionID")
        '
        'cellColumnManagerRow2AuthorizationCode
        '
        Me.cellColumnManagerRow2AuthorizationCode.Initialize("AuthorizationCode")
        '
        'cellColumnManagerRow2RefundRequired
        '
        Me.cellColumnManagerRow2RefundRequired.Initialize("RefundRequired")
        '
        'cellColumnManagerRow2PaymentTransactionID
        '
        Me.cellColumnManagerRow2PaymentTransactionID.Initialize("PaymentTransactionID")
        '
        'cellColumnManagerRow2PurchaseDescr
        '
        Me.cellColumnManagerRow2PurchaseDescr.Initialize("PurchaseDescr")
        '
        'cellColumnManagerRow2EventSignUpID
        '
        Me.cellColumnManagerRow2EventSignUpID.Initialize("EventSignUpID")
        '
        'cellColumnManagerRow2WebInputResponseID
        '
        Me.cellColumnManagerRow2WebInputResponseID.Initialize("WebInputResponseID")
        '
        'cellColumnManagerRow2ManuallyProcessed
        '
        Me.cellColumnManagerRow2ManuallyProcessed.Initialize("ManuallyProcessed")
        '
        'cellColumnManagerRow2RefundAttempts
        '
        Me.cellColumnManagerRow2RefundAttempts.Initialize("RefundAttempts")
        '
        'cellColumnManagerRow2RefundReason
        '
        Me.cellColumnManagerRow2RefundReason.Initialize("RefundReason")
        '
        'cellColumnManagerRow2ProfileID
        '
        Me.cellColumnManagerRow2ProfileID.Initialize("ProfileID")
        '
        'frmCreditCardManualRefunds
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(691, 509)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtRefundAttemptsCount)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtPhone)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtRefundResults)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtOtherAddress)
        Me.Controls.Add(Me.txtCCAddress)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmCreditCardManualRefunds"
        Me.Text = "Unsuccessful Credit Card Refunds"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.dgManualRefunds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsCCTransactions1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgRefundAttempts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsCCTransactions2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents txtCCAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtOtherAddress As System.Windows.Forms.TextBox
    Friend WithEvents DsCCTransactions1 As Belbenix.dsCCTransactions
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents daCCTransactions As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents colRefundTransactionID As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1RefundTransactionID As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1RefundTransactionID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtRefundResults As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents txtRefundAttemptsCount As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents dgManualRefunds As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1ID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1TranDate As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CardType As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ProcessMethod As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Amount As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Succeeded As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Result As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CardNumLast4Digits As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1IPAddress As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ProcessedBy As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CCGatewayID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1TransactionID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1AuthorizationCode As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1RefundRequired As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1PaymentTransactionID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1PurchaseDescr As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1EventSignUpID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1WebInputResponseID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ManuallyProcessed As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1RefundAttempts As Xceed.Grid.DataCell
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cellColumnManagerRow1ID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1TranDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1CardType As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ProcessMethod As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Amount As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Succeeded As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Result As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1CardNumLast4Digits As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1IPAddress As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ProcessedBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1CCGatewayID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1TransactionID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1AuthorizationCode As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1RefundRequired As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1PaymentTransactionID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1PurchaseDescr As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1EventSignUpID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1WebInputResponseID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ManuallyProcessed As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1RefundAttempts As Xceed.Grid.ColumnManagerCell
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents dgRefundAttempts As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Friend WithEvents GroupByRow2 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents DsCCTransactions2 As Belbenix.dsCCTransactions
    Friend WithEvents celldataRowTemplate2ID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2TranDate As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2CardType As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2ProcessMethod As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Amount As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Succeeded As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Result As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2CardNumLast4Digits As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2IPAddress As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2ProcessedBy As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2CCGatewayID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2TransactionID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2AuthorizationCode As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2RefundRequired As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2PaymentTransactionID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2PurchaseDescr As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2EventSignUpID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2WebInputResponseID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2ManuallyProcessed As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2RefundAttempts As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2ID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2TranDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2CardType As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2ProcessMethod As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Amount As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Succeeded As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Result As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2CardNumLast4Digits As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2IPAddress As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2ProcessedBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2CCGatewayID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2TransactionID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2AuthorizationCode As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2RefundRequired As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2PaymentTransactionID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2PurchaseDescr As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2EventSignUpID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2WebInputResponseID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2ManuallyProcessed As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2RefundAttempts As Xceed.Grid.ColumnManagerCell
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents celldataRowTemplate1RefundReason As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1RefundReason As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate2RefundReason As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2RefundReason As Xceed.Grid.ColumnManagerCell
    Friend WithEvents colID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colTranDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCardType As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProcessMethod As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAmount As Xceed.Grid.DataBoundColumn
    Friend WithEvents colSucceeded As Xceed.Grid.DataBoundColumn
    Friend WithEvents colResult As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCardNumLast4Digits As Xceed.Grid.DataBoundColumn
    Friend WithEvents colIPAddress As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProcessedBy As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCCGatewayID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colTransactionID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAuthorizationCode As Xceed.Grid.DataBoundColumn
    Friend WithEvents colRefundRequired As Xceed.Grid.DataBoundColumn
    Friend WithEvents colPaymentTransactionID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colPurchaseDescr As Xceed.Grid.DataBoundColumn
    Friend WithEvents colEventSignUpID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colWebInputResponseID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colManuallyProcessed As Xceed.Grid.DataBoundColumn
    Friend WithEvents colRefundAttempts As Xceed.Grid.DataBoundColumn
    Friend WithEvents colRefundReason As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProfileID As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1ProfileID As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1ProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents colID1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colTranDate1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCardType1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProcessMethod1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAmount1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colSucceeded1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colResult1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCardNumLast4Digits1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colIPAddress1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProcessedBy1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCCGatewayID1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colTransactionID1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAuthorizationCode1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colRefundRequired1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colPaymentTransactionID1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colPurchaseDescr1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colEventSignUpID1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colWebInputResponseID1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colManuallyProcessed1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colRefundAttempts1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colRefundReason1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProfileID1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate2ProfileID As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2ProfileID As Xceed.Grid.ColumnManagerCell
End Class
