Partial Class frmInvoicesMain
    Inherits WC_WindowsForm

    Friend WithEvents chkShowMessage As System.Windows.Forms.CheckBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtTrackingNumber As System.Windows.Forms.TextBox
    Friend WithEvents celldataRowTemplate2eCommerceItemID As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2eCommerceItemID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate2Posted As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2DatePosted As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Batch_Creation As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Batch_Posting As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2PostedBy As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2Posted As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2DatePosted As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Batch_Creation As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Batch_Posting As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2PostedBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents dteEstimatedCollectionDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents celldataRowTemplate2SalesID As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2SalesID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1PaymentTypeDisplay2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1PaymentID2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1PaymentHeaderID2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1InvoiceNumber2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1InvoiceLineItemID2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1AppliedFromUnappliedPaymentID2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ProfileID2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1PaymentDate2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ApplyDate2 As Xceed.Grid.DataCell
End Class
