Partial Class frmPledgeMain
    Inherits WC_WindowsForm

    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents txtPledgeCampaignID As System.Windows.Forms.TextBox
    Friend WithEvents colBillingID1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProjectID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colPledgeID As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate2BillingID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2ProjectID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2PledgeID As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2BillingID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2ProjectID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2PledgeID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents coleCommerceItemID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colPosted As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDatePosted As Xceed.Grid.DataBoundColumn
    Friend WithEvents colBatch_Creation As Xceed.Grid.DataBoundColumn
    Friend WithEvents colBatch_Posting As Xceed.Grid.DataBoundColumn
    Friend WithEvents colPostedBy As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate2eCommerceItemID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Posted As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2DatePosted As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Batch_Creation As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Batch_Posting As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2PostedBy As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2eCommerceItemID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Posted As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2DatePosted As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Batch_Creation As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2Batch_Posting As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2PostedBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents colSalesID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colTaxAppliedToLineItemID As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate2SalesID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2TaxAppliedToLineItemID As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2SalesID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2TaxAppliedToLineItemID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2PaymentApplyDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2PaymentType As Xceed.Grid.ColumnManagerCell
    Friend WithEvents lblAmountPerCycle As System.Windows.Forms.Label
    Friend WithEvents tbAmountPerCycle As System.Windows.Forms.TextBox
    Friend WithEvents lblAmountPaid As System.Windows.Forms.Label
    Friend WithEvents lblAmountDue As System.Windows.Forms.Label
    Friend WithEvents tbAmountPaid As System.Windows.Forms.TextBox
    Friend WithEvents tbAmountDue As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
End Class
