Partial Class frmInvoicesMain
    Inherits WC_WindowsForm

    Friend WithEvents celldataRowTemplate3InvoiceNum3 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3InvoiceLineItemID3 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3PaymentID3 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3UnappliedPaymentID3 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3AdjustmentTypeID3 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3AdjustmentType3 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3DateCreated3 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3DateChanged3 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3ChangedBy3 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3GLAccount3 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Posted3 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3DatePosted3 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Batch_Creation3 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Batch_Posting3 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2TaxAppliedToLineItemID As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2TaxAppliedToLineItemID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents ddInvoiceType As System.Windows.Forms.ComboBox
    Friend WithEvents lblInvoiceType As System.Windows.Forms.Label
    Friend WithEvents lnkEditInvoice As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdPrint As System.Windows.Forms.Button

End Class
