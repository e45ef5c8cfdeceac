Partial Class frmInvoicesMain
    Inherits WC_WindowsForm

    Friend WithEvents celldataRowTemplate2ItemName1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Username1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2LineItemID1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2InvoiceNum1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Item1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2ItemNum1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2UnitPrice1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Quantity1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2BasePrice1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2FlatFee1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Descr1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Amount1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Taxable1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Options1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2DateCreated1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2DateChanged1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2ChangedBy1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2SoldBy1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2ApplyDate1 As Xceed.Grid.DataCell
End Class
