Partial Class frmInvoicesMain
    Inherits WC_WindowsForm

    Friend WithEvents celldataRowTemplate1CC_BillingAddress21 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CC_BillingCity1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CC_BillingState1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CC_BillingZip1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CC_BillingZipExt1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CC_PIN1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CC_PhoneNum1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3AdjustmentTypeDisplay1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3AdjustmentID1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3AdjustmentAmount1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3AdjustmentDate1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3ApplyDate1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Descr1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3ProfileID1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3ReferenceNum1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3InvoiceNum1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3InvoiceLineItemID1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3PaymentID1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3UnappliedPaymentID1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3AdjustmentTypeID1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3AdjustmentType1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3DateCreated1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3DateChanged1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3ChangedBy1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3GLAccount1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Posted1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3DatePosted1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Batch_Creation1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Batch_Posting1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2BillingID As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2BillingID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate2ProjectID As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2ProjectID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate2PledgeID As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2PledgeID As Xceed.Grid.ColumnManagerCell
End Class
