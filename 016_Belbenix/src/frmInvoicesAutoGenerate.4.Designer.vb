Partial Class frmInvoicesAutoGenerate
    Inherits WC_WindowsForm

    Friend WithEvents celldataRowTemplate1STState As Xceed.Grid.DataCell
    Friend WithEvents colSTZip As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1STZip As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1STZip As Xceed.Grid.DataCell
    Friend WithEvents colSTZipExt As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1STZipExt As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1STZipExt As Xceed.Grid.DataCell
    Friend WithEvents chkViewXML As System.Windows.Forms.CheckBox
    Friend WithEvents colAllowMultipleRecords As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1AllowMultipleRecords As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1AllowMultipleRecords As Xceed.Grid.ColumnManagerCell
    Friend WithEvents chkIncludeManual As System.Windows.Forms.CheckBox
End Class
