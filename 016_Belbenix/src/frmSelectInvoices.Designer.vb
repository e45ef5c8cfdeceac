<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectInvoices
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
    Friend WithEvents dteStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblStartDate As System.Windows.Forms.Label
    Friend WithEvents dteEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblEndDate As System.Windows.Forms.Label
    Friend WithEvents txtBatchNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblBatchNumber As System.Windows.Forms.Label
    Friend WithEvents dtePostDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblPostDate As System.Windows.Forms.Label
    Friend WithEvents dgInvoices As System.Windows.Forms.DataGridView
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdPost As System.Windows.Forms.Button
    Friend WithEvents cmdPreview As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.dteStartDate = New System.Windows.Forms.DateTimePicker()
        Me.lblStartDate = New System.Windows.Forms.Label()
        Me.dteEndDate = New System.Windows.Forms.DateTimePicker()
        Me.lblEndDate = New System.Windows.Forms.Label()
        Me.txtBatchNumber = New System.Windows.Forms.TextBox()
        Me.lblBatchNumber = New System.Windows.Forms.Label()
        Me.dtePostDate = New System.Windows.Forms.DateTimePicker()
        Me.lblPostDate = New System.Windows.Forms.Label()
        Me.dgInvoices = New System.Windows.Forms.DataGridView()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdPost = New System.Windows.Forms.Button()
        Me.cmdPreview = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblStartDate
        '
        Me.lblStartDate.AutoSize = True
        Me.lblStartDate.Location = New System.Drawing.Point(12, 15)
        Me.lblStartDate.Name = "lblStartDate"
        Me.lblStartDate.Text = "Apply Date From"
        '
        'dteStartDate
        '
        Me.dteStartDate.Location = New System.Drawing.Point(140, 12)
        Me.dteStartDate.Name = "dteStartDate"
        Me.dteStartDate.Size = New System.Drawing.Size(560, 20)
        '
        'lblEndDate
        '
        Me.lblEndDate.AutoSize = True
        Me.lblEndDate.Location = New System.Drawing.Point(12, 43)
        Me.lblEndDate.Name = "lblEndDate"
        Me.lblEndDate.Text = "Apply Date To"
        '
        'dteEndDate
        '
        Me.dteEndDate.Location = New System.Drawing.Point(140, 40)
        Me.dteEndDate.Name = "dteEndDate"
        Me.dteEndDate.Size = New System.Drawing.Size(560, 20)
        '
        'lblBatchNumber
        '
        Me.lblBatchNumber.AutoSize = True
        Me.lblBatchNumber.Location = New System.Drawing.Point(12, 71)
        Me.lblBatchNumber.Name = "lblBatchNumber"
        Me.lblBatchNumber.Text = "Posting Batch #"
        '
        'txtBatchNumber
        '
        Me.txtBatchNumber.Location = New System.Drawing.Point(140, 68)
        Me.txtBatchNumber.Name = "txtBatchNumber"
        Me.txtBatchNumber.Size = New System.Drawing.Size(560, 20)
        '
        'lblPostDate
        '
        Me.lblPostDate.AutoSize = True
        Me.lblPostDate.Location = New System.Drawing.Point(12, 99)
        Me.lblPostDate.Name = "lblPostDate"
        Me.lblPostDate.Text = "Date Posted"
        '
        'dtePostDate
        '
        Me.dtePostDate.Location = New System.Drawing.Point(140, 96)
        Me.dtePostDate.Name = "dtePostDate"
        Me.dtePostDate.Size = New System.Drawing.Size(560, 20)
        '
        'dgInvoices
        '
        Me.dgInvoices.Location = New System.Drawing.Point(12, 124)
        Me.dgInvoices.Name = "dgInvoices"
        Me.dgInvoices.Size = New System.Drawing.Size(680, 160)
        Me.dgInvoices.AllowUserToAddRows = False
        Me.dgInvoices.ReadOnly = True
        Me.dgInvoices.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(621, 300)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(80, 24)
        Me.cmdClose.Text = "Close"
        '
        'cmdPost
        '
        Me.cmdPost.Location = New System.Drawing.Point(534, 300)
        Me.cmdPost.Name = "cmdPost"
        Me.cmdPost.Size = New System.Drawing.Size(80, 24)
        Me.cmdPost.Text = "Post"
        '
        'cmdPreview
        '
        Me.cmdPreview.Location = New System.Drawing.Point(447, 300)
        Me.cmdPreview.Name = "cmdPreview"
        Me.cmdPreview.Size = New System.Drawing.Size(80, 24)
        Me.cmdPreview.Text = "Preview"
        '
        'frmSelectInvoices
        '
        Me.ClientSize = New System.Drawing.Size(720, 336)
        Me.Controls.Add(Me.lblStartDate)
        Me.Controls.Add(Me.dteStartDate)
        Me.Controls.Add(Me.lblEndDate)
        Me.Controls.Add(Me.dteEndDate)
        Me.Controls.Add(Me.lblBatchNumber)
        Me.Controls.Add(Me.txtBatchNumber)
        Me.Controls.Add(Me.lblPostDate)
        Me.Controls.Add(Me.dtePostDate)
        Me.Controls.Add(Me.dgInvoices)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdPost)
        Me.Controls.Add(Me.cmdPreview)
        Me.Name = "frmSelectInvoices"
        Me.Text = "Post Invoices"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region
End Class
