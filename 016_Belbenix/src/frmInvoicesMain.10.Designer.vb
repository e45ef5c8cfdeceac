Partial Class frmInvoicesMain
    Inherits WC_WindowsForm

    Friend WithEvents celldataRowTemplate1PaymentTypeID2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1PaymentType2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Amount2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Refno2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CheckNum2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Notes2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DateCreated2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DateChanged2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ChangedBy2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Posted2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DatePosted2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Batch_Creation2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Batch_Posting2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1PaymentSource2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CC_CreditCardNum2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CC_ValidThrough2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CC_NameOnCard2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CC_BillingAddress12 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CC_BillingAddress22 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CC_BillingCity2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CC_BillingState2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CC_BillingZip2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CC_BillingZipExt2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CC_PIN2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CC_PhoneNum2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3AdjustmentTypeDisplay3 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3AdjustmentID3 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3AdjustmentAmount3 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3AdjustmentDate3 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3ApplyDate3 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3Descr3 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3ProfileID3 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3ReferenceNum3 As Xceed.Grid.DataCell
End Class
