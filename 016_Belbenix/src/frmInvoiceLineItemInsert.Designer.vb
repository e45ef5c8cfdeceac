<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInvoiceLineItemInsert
#Region "Windows Form Designer generated code"
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents txtInvoiceNum As System.Windows.Forms.TextBox
    Friend WithEvents lblInvoiceNum As System.Windows.Forms.Label
    Friend WithEvents ddRevenueItem As System.Windows.Forms.ComboBox
    Friend WithEvents lblRevenueItem As System.Windows.Forms.Label
    Friend WithEvents txtDescr As System.Windows.Forms.TextBox
    Friend WithEvents lblDescr As System.Windows.Forms.Label
    Friend WithEvents numQuantity As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblQuantity As System.Windows.Forms.Label
    Friend WithEvents numUnitPrice As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUnitPrice As System.Windows.Forms.Label
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents dteApplyDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblApplyDate As System.Windows.Forms.Label
    Friend WithEvents dteServicePeriodStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblServicePeriodStart As System.Windows.Forms.Label
    Friend WithEvents dteServicePeriodEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblServicePeriodEnd As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtInvoiceNum = New System.Windows.Forms.TextBox()
        Me.lblInvoiceNum = New System.Windows.Forms.Label()
        Me.ddRevenueItem = New System.Windows.Forms.ComboBox()
        Me.lblRevenueItem = New System.Windows.Forms.Label()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.lblDescr = New System.Windows.Forms.Label()
        Me.numQuantity = New System.Windows.Forms.NumericUpDown()
        Me.lblQuantity = New System.Windows.Forms.Label()
        Me.numUnitPrice = New System.Windows.Forms.NumericUpDown()
        Me.lblUnitPrice = New System.Windows.Forms.Label()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.dteApplyDate = New System.Windows.Forms.DateTimePicker()
        Me.lblApplyDate = New System.Windows.Forms.Label()
        Me.dteServicePeriodStart = New System.Windows.Forms.DateTimePicker()
        Me.lblServicePeriodStart = New System.Windows.Forms.Label()
        Me.dteServicePeriodEnd = New System.Windows.Forms.DateTimePicker()
        Me.lblServicePeriodEnd = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblInvoiceNum
        '
        Me.lblInvoiceNum.AutoSize = True
        Me.lblInvoiceNum.Location = New System.Drawing.Point(12, 15)
        Me.lblInvoiceNum.Name = "lblInvoiceNum"
        Me.lblInvoiceNum.Text = "Invoice #"
        '
        'txtInvoiceNum
        '
        Me.txtInvoiceNum.Location = New System.Drawing.Point(140, 12)
        Me.txtInvoiceNum.Name = "txtInvoiceNum"
        Me.txtInvoiceNum.Size = New System.Drawing.Size(260, 20)
        '
        'lblRevenueItem
        '
        Me.lblRevenueItem.AutoSize = True
        Me.lblRevenueItem.Location = New System.Drawing.Point(12, 43)
        Me.lblRevenueItem.Name = "lblRevenueItem"
        Me.lblRevenueItem.Text = "Revenue Item"
        '
        'ddRevenueItem
        '
        Me.ddRevenueItem.Location = New System.Drawing.Point(140, 40)
        Me.ddRevenueItem.Name = "ddRevenueItem"
        Me.ddRevenueItem.Size = New System.Drawing.Size(260, 20)
        Me.ddRevenueItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblDescr
        '
        Me.lblDescr.AutoSize = True
        Me.lblDescr.Location = New System.Drawing.Point(12, 71)
        Me.lblDescr.Name = "lblDescr"
        Me.lblDescr.Text = "Description"
        '
        'txtDescr
        '
        Me.txtDescr.Location = New System.Drawing.Point(140, 68)
        Me.txtDescr.Name = "txtDescr"
        Me.txtDescr.Size = New System.Drawing.Size(260, 60)
        Me.txtDescr.Multiline = True
        Me.txtDescr.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lblQuantity
        '
        Me.lblQuantity.AutoSize = True
        Me.lblQuantity.Location = New System.Drawing.Point(12, 139)
        Me.lblQuantity.Name = "lblQuantity"
        Me.lblQuantity.Text = "Quantity"
        '
        'numQuantity
        '
        Me.numQuantity.Location = New System.Drawing.Point(140, 136)
        Me.numQuantity.Name = "numQuantity"
        Me.numQuantity.Size = New System.Drawing.Size(260, 20)
        Me.numQuantity.DecimalPlaces = 2
        Me.numQuantity.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numQuantity.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        '
        'lblUnitPrice
        '
        Me.lblUnitPrice.AutoSize = True
        Me.lblUnitPrice.Location = New System.Drawing.Point(12, 167)
        Me.lblUnitPrice.Name = "lblUnitPrice"
        Me.lblUnitPrice.Text = "Unit Price"
        '
        'numUnitPrice
        '
        Me.numUnitPrice.Location = New System.Drawing.Point(140, 164)
        Me.numUnitPrice.Name = "numUnitPrice"
        Me.numUnitPrice.Size = New System.Drawing.Size(260, 20)
        Me.numUnitPrice.DecimalPlaces = 2
        Me.numUnitPrice.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numUnitPrice.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        '
        'lblAmount
        '
        Me.lblAmount.AutoSize = True
        Me.lblAmount.Location = New System.Drawing.Point(12, 195)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Text = "Amount"
        '
        'txtAmount
        '
        Me.txtAmount.Location = New System.Drawing.Point(140, 192)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(260, 20)
        '
        'lblApplyDate
        '
        Me.lblApplyDate.AutoSize = True
        Me.lblApplyDate.Location = New System.Drawing.Point(12, 223)
        Me.lblApplyDate.Name = "lblApplyDate"
        Me.lblApplyDate.Text = "Apply Date"
        '
        'dteApplyDate
        '
        Me.dteApplyDate.Location = New System.Drawing.Point(140, 220)
        Me.dteApplyDate.Name = "dteApplyDate"
        Me.dteApplyDate.Size = New System.Drawing.Size(260, 20)
        '
        'lblServicePeriodStart
        '
        Me.lblServicePeriodStart.AutoSize = True
        Me.lblServicePeriodStart.Location = New System.Drawing.Point(12, 251)
        Me.lblServicePeriodStart.Name = "lblServicePeriodStart"
        Me.lblServicePeriodStart.Text = "Service Period Start"
        '
        'dteServicePeriodStart
        '
        Me.dteServicePeriodStart.Location = New System.Drawing.Point(140, 248)
        Me.dteServicePeriodStart.Name = "dteServicePeriodStart"
        Me.dteServicePeriodStart.Size = New System.Drawing.Size(260, 20)
        '
        'lblServicePeriodEnd
        '
        Me.lblServicePeriodEnd.AutoSize = True
        Me.lblServicePeriodEnd.Location = New System.Drawing.Point(12, 279)
        Me.lblServicePeriodEnd.Name = "lblServicePeriodEnd"
        Me.lblServicePeriodEnd.Text = "Service Period End"
        '
        'dteServicePeriodEnd
        '
        Me.dteServicePeriodEnd.Location = New System.Drawing.Point(140, 276)
        Me.dteServicePeriodEnd.Name = "dteServicePeriodEnd"
        Me.dteServicePeriodEnd.Size = New System.Drawing.Size(260, 20)
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(321, 312)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(80, 24)
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(234, 312)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(80, 24)
        Me.cmdSave.Text = "Save"
        '
        'frmInvoiceLineItemInsert
        '
        Me.ClientSize = New System.Drawing.Size(420, 348)
        Me.Controls.Add(Me.lblInvoiceNum)
        Me.Controls.Add(Me.txtInvoiceNum)
        Me.Controls.Add(Me.lblRevenueItem)
        Me.Controls.Add(Me.ddRevenueItem)
        Me.Controls.Add(Me.lblDescr)
        Me.Controls.Add(Me.txtDescr)
        Me.Controls.Add(Me.lblQuantity)
        Me.Controls.Add(Me.numQuantity)
        Me.Controls.Add(Me.lblUnitPrice)
        Me.Controls.Add(Me.numUnitPrice)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.txtAmount)
        Me.Controls.Add(Me.lblApplyDate)
        Me.Controls.Add(Me.dteApplyDate)
        Me.Controls.Add(Me.lblServicePeriodStart)
        Me.Controls.Add(Me.dteServicePeriodStart)
        Me.Controls.Add(Me.lblServicePeriodEnd)
        Me.Controls.Add(Me.dteServicePeriodEnd)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Name = "frmInvoiceLineItemInsert"
        Me.Text = "New Invoice Line Item"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region
End Class
