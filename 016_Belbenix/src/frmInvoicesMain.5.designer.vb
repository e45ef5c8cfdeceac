Partial Class frmInvoicesMain
    Inherits WC_WindowsForm

    Friend WithEvents SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ddCollectionRep As System.Windows.Forms.ComboBox
    Friend WithEvents daUsers As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand8 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsUsers1 As dsUsers
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents celldataRowTemplate1PaymentTypeDisplay1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1PaymentID1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1PaymentHeaderID1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1InvoiceNumber1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1InvoiceLineItemID1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1AppliedFromUnappliedPaymentID1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ProfileID1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1PaymentDate1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ApplyDate1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1PaymentTypeID1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1PaymentType1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Amount1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Refno1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CheckNum1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Notes1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DateCreated1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DateChanged1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ChangedBy1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Posted1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DatePosted1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Batch_Creation1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Batch_Posting1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1PaymentSource1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CC_CreditCardNum1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CC_ValidThrough1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CC_NameOnCard1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CC_BillingAddress11 As Xceed.Grid.DataCell
End Class
