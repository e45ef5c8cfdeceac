Partial Class frmAdCampaign
    Inherits WC_WindowsForm

    Friend WithEvents cellColumnManagerRow1Closed As Xceed.Grid.ColumnManagerCell

    Friend WithEvents cellColumnManagerRow1WorkingWithProfileID As Xceed.Grid.ColumnManagerCell

    Friend WithEvents cellColumnManagerRow1ReportName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Website As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Email As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ReportName_WorkingWith As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Website_WorkingWith As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Email_WorkingWith As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1SalesOpportunity_ItemName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1AssignedToName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1AssignedToEmail As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1TotalOrdersAmount As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1TotalInitialPayments As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1AmountPaid As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1AmountInvoiced As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ContractDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ProjectID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1AgreementType As Xceed.Grid.ColumnManagerCell
    Friend WithEvents mnuAgreement As ContextMenu
    Friend WithEvents MenuItem1 As MenuItem
    Friend WithEvents MenuItem2 As MenuItem
    Friend WithEvents MenuItem4 As MenuItem
    Friend WithEvents MenuItem3 As MenuItem
    Friend WithEvents dgAdCampaign As Xceed.Grid.GridControl
    Friend WithEvents colAdCampaignID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAgreementID1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProfileID1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colSalesID1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAdCampaignTypeID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDescr1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colNotes1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colQuota1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colTarget1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colInitialInvestmentRecoup1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colSplit_Client1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colSplit_Seller1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAssignedTo1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colStartDate1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colEndDate1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colClosed1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colWorkingWithProfileID1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colReportName1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colWebsite1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colEmail1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colReportName_WorkingWith1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colWebsite_WorkingWith1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colEmail_WorkingWith1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colSalesOpportunity_ItemName1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAssignedToName1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAssignedToEmail1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colTotalOrdersAmount1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colTotalInitialPayments1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAmountPaid1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAmountInvoiced1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colStatus As Xceed.Grid.DataBoundColumn
    Friend WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate2AdCampaignID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2AgreementID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2ProfileID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2SalesID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2AdCampaignTypeID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Descr As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Notes As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Quota As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Target As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2InitialInvestmentRecoup As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Split_Client As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2Split_Seller As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2AssignedTo As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2StartDate As Xceed.Grid.DataCell

End Class
