Partial Public Class frmPaymentInsert
    Inherits WC_WindowsForm

    Friend WithEvents cellColumnManagerRow1DateDue As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1DateDue As Xceed.Grid.DataCell
    Friend WithEvents cmdProfileLookUp As Button
    Friend WithEvents cmdViewReceipt As Button
    Friend WithEvents txtMaxUnappliedPaymentAmount As TextBox
    Friend WithEvents lblMaxUnappliedPaymentAmount As Label
    Friend WithEvents txtInvoiceNum As TextBox
    Friend WithEvents chkViewReceipt As CheckBox
    Friend WithEvents lblInvoiceNum As Label
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents chkCreditCardPayment As CheckBox
    Friend WithEvents Label9 As Label
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
End Class
