<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPostPayments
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
    Friend WithEvents txtBatchNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblBatchNumber As System.Windows.Forms.Label
    Friend WithEvents dtePostDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblPostDate As System.Windows.Forms.Label
    Friend WithEvents dgItems As System.Windows.Forms.DataGridView
    Friend WithEvents txtSQL As System.Windows.Forms.TextBox
    Friend WithEvents lblSQL As System.Windows.Forms.Label
    Friend WithEvents txtPaymentHeaderIDs As System.Windows.Forms.TextBox
    Friend WithEvents lblPaymentHeaderIDs As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdPost As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtBatchNumber = New System.Windows.Forms.TextBox()
        Me.lblBatchNumber = New System.Windows.Forms.Label()
        Me.dtePostDate = New System.Windows.Forms.DateTimePicker()
        Me.lblPostDate = New System.Windows.Forms.Label()
        Me.dgItems = New System.Windows.Forms.DataGridView()
        Me.txtSQL = New System.Windows.Forms.TextBox()
        Me.lblSQL = New System.Windows.Forms.Label()
        Me.txtPaymentHeaderIDs = New System.Windows.Forms.TextBox()
        Me.lblPaymentHeaderIDs = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdPost = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblBatchNumber
        '
        Me.lblBatchNumber.AutoSize = True
        Me.lblBatchNumber.Location = New System.Drawing.Point(12, 15)
        Me.lblBatchNumber.Name = "lblBatchNumber"
        Me.lblBatchNumber.Text = "Posting Batch #"
        '
        'txtBatchNumber
        '
        Me.txtBatchNumber.Location = New System.Drawing.Point(140, 12)
        Me.txtBatchNumber.Name = "txtBatchNumber"
        Me.txtBatchNumber.Size = New System.Drawing.Size(560, 20)
        '
        'lblPostDate
        '
        Me.lblPostDate.AutoSize = True
        Me.lblPostDate.Location = New System.Drawing.Point(12, 43)
        Me.lblPostDate.Name = "lblPostDate"
        Me.lblPostDate.Text = "Date Posted"
        '
        'dtePostDate
        '
        Me.dtePostDate.Location = New System.Drawing.Point(140, 40)
        Me.dtePostDate.Name = "dtePostDate"
        Me.dtePostDate.Size = New System.Drawing.Size(560, 20)
        '
        'dgItems
        '
        Me.dgItems.Location = New System.Drawing.Point(12, 68)
        Me.dgItems.Name = "dgItems"
        Me.dgItems.Size = New System.Drawing.Size(680, 160)
        Me.dgItems.AllowUserToAddRows = False
        Me.dgItems.ReadOnly = True
        Me.dgItems.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'lblSQL
        '
        Me.lblSQL.AutoSize = True
        Me.lblSQL.Location = New System.Drawing.Point(12, 239)
        Me.lblSQL.Name = "lblSQL"
        Me.lblSQL.Text = "SQL"
        '
        'txtSQL
        '
        Me.txtSQL.Location = New System.Drawing.Point(140, 236)
        Me.txtSQL.Name = "txtSQL"
        Me.txtSQL.Size = New System.Drawing.Size(560, 20)
        '
        'lblPaymentHeaderIDs
        '
        Me.lblPaymentHeaderIDs.AutoSize = True
        Me.lblPaymentHeaderIDs.Location = New System.Drawing.Point(12, 267)
        Me.lblPaymentHeaderIDs.Name = "lblPaymentHeaderIDs"
        Me.lblPaymentHeaderIDs.Text = "IDs"
        '
        'txtPaymentHeaderIDs
        '
        Me.txtPaymentHeaderIDs.Location = New System.Drawing.Point(140, 264)
        Me.txtPaymentHeaderIDs.Name = "txtPaymentHeaderIDs"
        Me.txtPaymentHeaderIDs.Size = New System.Drawing.Size(560, 20)
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(621, 300)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(80, 24)
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdPost
        '
        Me.cmdPost.Location = New System.Drawing.Point(534, 300)
        Me.cmdPost.Name = "cmdPost"
        Me.cmdPost.Size = New System.Drawing.Size(80, 24)
        Me.cmdPost.Text = "Post"
        '
        'frmPostPayments
        '
        Me.ClientSize = New System.Drawing.Size(720, 336)
        Me.Controls.Add(Me.lblBatchNumber)
        Me.Controls.Add(Me.txtBatchNumber)
        Me.Controls.Add(Me.lblPostDate)
        Me.Controls.Add(Me.dtePostDate)
        Me.Controls.Add(Me.dgItems)
        Me.Controls.Add(Me.lblSQL)
        Me.Controls.Add(Me.txtSQL)
        Me.Controls.Add(Me.lblPaymentHeaderIDs)
        Me.Controls.Add(Me.txtPaymentHeaderIDs)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdPost)
        Me.Name = "frmPostPayments"
        Me.Text = "Post Payments"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region
End Class
