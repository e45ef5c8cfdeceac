<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmAdCampaignOrderCreateInvoicesDialog
    Inherits WC_WindowsForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtInvoiceBatchNum = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ddPaymentType = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ddTaxItem = New System.Windows.Forms.ComboBox()
        Me.cmdCreateInvoices = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Invoice Batch"
        '
        'txtInvoiceBatchNum
        '
        Me.txtInvoiceBatchNum.Location = New System.Drawing.Point(170, 13)
        Me.txtInvoiceBatchNum.Name = "txtInvoiceBatchNum"
        Me.txtInvoiceBatchNum.Size = New System.Drawing.Size(230, 22)
        Me.txtInvoiceBatchNum.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 14)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Payment Type"
        '
        'ddPaymentType
        '
        Me.ddPaymentType.Location = New System.Drawing.Point(170, 45)
        Me.ddPaymentType.Name = "ddPaymentType"
        Me.ddPaymentType.Size = New System.Drawing.Size(230, 22)
        Me.ddPaymentType.TabIndex = 3
        Me.ddPaymentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 14)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Tax Revenue Item"
        '
        'ddTaxItem
        '
        Me.ddTaxItem.Location = New System.Drawing.Point(170, 77)
        Me.ddTaxItem.Name = "ddTaxItem"
        Me.ddTaxItem.Size = New System.Drawing.Size(230, 22)
        Me.ddTaxItem.TabIndex = 5
        Me.ddTaxItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'cmdCreateInvoices
        '
        Me.cmdCreateInvoices.Location = New System.Drawing.Point(260, 120)
        Me.cmdCreateInvoices.Name = "cmdCreateInvoices"
        Me.cmdCreateInvoices.Size = New System.Drawing.Size(140, 23)
        Me.cmdCreateInvoices.TabIndex = 6
        Me.cmdCreateInvoices.Text = "Create Invoices"
        Me.cmdCreateInvoices.UseVisualStyleBackColor = True
        '
        'frmAdCampaignOrderCreateInvoicesDialog
        '
        Me.AcceptButton = Me.cmdCreateInvoices
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 170)
        Me.Controls.Add(Me.cmdCreateInvoices)
        Me.Controls.Add(Me.ddTaxItem)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ddPaymentType)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtInvoiceBatchNum)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmAdCampaignOrderCreateInvoicesDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Create Invoices For Orders"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtInvoiceBatchNum As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ddPaymentType As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ddTaxItem As System.Windows.Forms.ComboBox
    Friend WithEvents cmdCreateInvoices As System.Windows.Forms.Button
End Class
