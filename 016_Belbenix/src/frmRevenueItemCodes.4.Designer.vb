Partial Class frmRevenueItemCodes
    Inherits WC_WindowsForm

    Friend WithEvents cellColumnManagerRow1DeferredRevenue2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DebitAccount2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1CreditAccount2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1CashBasis2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1TaxType2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1TaxPercent2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1TaxFlatAmount2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Pledge2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Inactive2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ProposalDescr2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1AccountingPackageID2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1PercentNotToDefer2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1QboClassId As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ddClass As ComboBox
    Friend WithEvents lblIntacctDepartments As Label
    Friend WithEvents lblLoadingIntacctDepartments As Label
    Friend WithEvents lblLoadingIntacctDepartmentsFailed As Label
    Friend WithEvents ddIntacctDepartments As ComboBox
    Friend WithEvents lblIntacctLocations As Label
    Friend WithEvents lblLoadingIntacctLocations As Label
    Friend WithEvents lblLoadingIntacctLocationsFailed As Label
    Friend WithEvents ddIntacctLocations As ComboBox
    Friend WithEvents ContextMenu1 As ContextMenu
End Class
