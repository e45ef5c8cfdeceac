Partial Class frmPostTransactions
    Inherits Belbenix.WC_WindowsForm

    Friend WithEvents cellColumnManagerRow1ProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ProfileID As Xceed.Grid.DataCell
    Friend WithEvents colReportName As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ReportName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ReportName As Xceed.Grid.DataCell
    Friend WithEvents cmdReport As System.Windows.Forms.Button
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents colDebitAccountDescr As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1DebitAccountDescr As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1DebitAccountDescr As Xceed.Grid.DataCell
    Friend WithEvents colCreditAccountDescr As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1CreditAccountDescr As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1CreditAccountDescr As Xceed.Grid.DataCell
    Friend WithEvents Column4 As Xceed.Grid.Column
    Friend WithEvents cellColumnManagerRow2Column4 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ddAccountingPackage As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents colAccountingPackageID As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1AccountingPackageID As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1AccountingPackageID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ddTranType As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkShowAllUnpostedTransactions As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkShowMDGPXML As System.Windows.Forms.CheckBox
    Friend WithEvents Column5 As Xceed.Grid.Column
    Friend WithEvents celldataRowTemplate2Column5 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2Column5 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate2Column4 As Xceed.Grid.DataCell
End Class
