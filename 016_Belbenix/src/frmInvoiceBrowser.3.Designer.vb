Partial Class frmInvoiceBrowser
    Inherits Belbenix.WC_WindowsForm

#Region " WC_WindowsForm Generated Code "

    Friend WithEvents colTaxID As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1TaxID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1TaxID As Xceed.Grid.DataCell
    Friend WithEvents colBirthDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1BirthDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1BirthDate As Xceed.Grid.DataCell
    Friend WithEvents colDateCreated1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1DateCreated1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1DateCreated1 As Xceed.Grid.DataCell
    Friend WithEvents colDateChanged1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1DateChanged1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1DateChanged1 As Xceed.Grid.DataCell
    Friend WithEvents colUC1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1UC1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1UC1 As Xceed.Grid.DataCell
    Friend WithEvents colUC2 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1UC2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1UC2 As Xceed.Grid.DataCell
    Friend WithEvents colUC3 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1UC3 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1UC3 As Xceed.Grid.DataCell
    Friend WithEvents colUC4 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1UC4 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1UC4 As Xceed.Grid.DataCell
    Friend WithEvents colUC5 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1UC5 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1UC5 As Xceed.Grid.DataCell
    Friend WithEvents colUC6 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1UC6 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1UC6 As Xceed.Grid.DataCell
    Friend WithEvents colUC7 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1UC7 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1UC7 As Xceed.Grid.DataCell
    Friend WithEvents colUC8 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1UC8 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1UC8 As Xceed.Grid.DataCell
    Friend WithEvents colUC9 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1UC9 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1UC9 As Xceed.Grid.DataCell
    Friend WithEvents colUC10 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1UC10 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1UC10 As Xceed.Grid.DataCell
    Friend WithEvents colUserName As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1UserName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1UserName As Xceed.Grid.DataCell
    Friend WithEvents colPassword As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Password As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Password As Xceed.Grid.DataCell
    Friend WithEvents colPreferedContact As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1PreferedContact As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1PreferedContact As Xceed.Grid.DataCell
    Friend WithEvents colInactive As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Inactive As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Inactive As Xceed.Grid.DataCell
    Friend WithEvents colDateInactive As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1DateInactive As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1DateInactive As Xceed.Grid.DataCell
    Friend WithEvents colCustStatus As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1CustStatus As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1CustStatus As Xceed.Grid.DataCell
    Friend WithEvents colSoldBy As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1SoldBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1SoldBy As Xceed.Grid.DataCell
    Friend WithEvents colAssignedTo As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1AssignedTo As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1AssignedTo As Xceed.Grid.DataCell
    Friend WithEvents colBillManually As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1BillManually As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1BillManually As Xceed.Grid.DataCell
    Friend WithEvents colPreferredPaymentMethod As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1PreferredPaymentMethod As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1PreferredPaymentMethod As Xceed.Grid.DataCell
#End Region

End Class
