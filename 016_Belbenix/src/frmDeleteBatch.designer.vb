<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDeleteBatch
    Inherits WC_WindowsForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents txtBatchNum As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdDeleteBatch As System.Windows.Forms.Button
    Friend WithEvents rdoInvoice As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents rdoPayment As System.Windows.Forms.RadioButton
    Friend WithEvents rdoAdjustment As System.Windows.Forms.RadioButton
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtBatchNum = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdDeleteBatch = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.rdoInvoice = New System.Windows.Forms.RadioButton()
        Me.rdoPayment = New System.Windows.Forms.RadioButton()
        Me.rdoAdjustment = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtBatchNum
        '
        Me.txtBatchNum.Location = New System.Drawing.Point(16, 88)
        Me.txtBatchNum.Name = "txtBatchNum"
        Me.txtBatchNum.Size = New System.Drawing.Size(152, 22)
        Me.txtBatchNum.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(184, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Creation Batch Number"
        '
        'cmdDeleteBatch
        '
        Me.cmdDeleteBatch.Location = New System.Drawing.Point(16, 296)
        Me.cmdDeleteBatch.Name = "cmdDeleteBatch"
        Me.cmdDeleteBatch.Size = New System.Drawing.Size(136, 23)
        Me.cmdDeleteBatch.TabIndex = 2
        Me.cmdDeleteBatch.Text = "Delete Batch"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(16, 128)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(264, 152)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "IMPORTANT"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(232, 96)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Deleting an entire creation batch will permanently remove all history associated " & _
    "with all entries in that batch.  You will not be able to delete any entries in a" & _
    " batch if it has been posted."
        '
        'rdoInvoice
        '
        Me.rdoInvoice.Checked = True
        Me.rdoInvoice.Location = New System.Drawing.Point(16, 40)
        Me.rdoInvoice.Name = "rdoInvoice"
        Me.rdoInvoice.Size = New System.Drawing.Size(80, 24)
        Me.rdoInvoice.TabIndex = 4
        Me.rdoInvoice.TabStop = True
        Me.rdoInvoice.Text = "Invoice"
        '
        'rdoPayment
        '
        Me.rdoPayment.Location = New System.Drawing.Point(96, 40)
        Me.rdoPayment.Name = "rdoPayment"
        Me.rdoPayment.Size = New System.Drawing.Size(80, 24)
        Me.rdoPayment.TabIndex = 5
        Me.rdoPayment.Text = "Payment"
        '
        'rdoAdjustment
        '
        Me.rdoAdjustment.Location = New System.Drawing.Point(184, 40)
        Me.rdoAdjustment.Name = "rdoAdjustment"
        Me.rdoAdjustment.Size = New System.Drawing.Size(100, 24)
        Me.rdoAdjustment.TabIndex = 6
        Me.rdoAdjustment.Text = "Adjustment"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(144, 16)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Batch Type"
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = Global.BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'frmDeleteBatch
        '
        Me.AcceptButton = Me.cmdDeleteBatch
        Me.ClientSize = New System.Drawing.Size(296, 333)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.rdoAdjustment)
        Me.Controls.Add(Me.rdoPayment)
        Me.Controls.Add(Me.rdoInvoice)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdDeleteBatch)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtBatchNum)
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmDeleteBatch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Delete Invoice Batch Entries"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
