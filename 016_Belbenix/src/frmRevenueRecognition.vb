' Designer-generated partial declaration of a Windows form derived from WC_WindowsForm, holding
' its controls: year combo boxes, a posted-only check box, a menu item and an Xceed grid's bound
' columns with their cells. Each field is declared WithEvents, so event handlers can attach to it
' through Handles clauses.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmRevenueRecognition
    Inherits WC_WindowsForm

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The start, as-of and end years are picked through three separate combo boxes.
    ''' </summary>
    Friend WithEvents ddStartYear As System.Windows.Forms.ComboBox
    Friend WithEvents ddAsOfYear As System.Windows.Forms.ComboBox
    Friend WithEvents ddEndYear As System.Windows.Forms.ComboBox
    Friend WithEvents chkPostedTransactionsOnly As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Each bound column below comes with a fixed set of cells: one in the data row template, one
    ''' in the column manager row, and one in each of two summary rows.
    ''' </summary>
    Friend WithEvents colPosted As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDatePosted As Xceed.Grid.DataBoundColumn
    ''' <summary>
    ''' Cell names join the row name to the column name, so a column added or removed here needs all
    ''' four of its matching cell fields changed too.
    ''' </summary>
    Friend WithEvents celldataRowTemplate1Posted As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DatePosted As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Posted As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DatePosted As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellSummaryRow2Posted As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow2DatePosted As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1Posted As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1DatePosted As Xceed.Grid.SummaryCell
    ''' <summary>
    ''' A menu item, declared WithEvents so that a Click handler can attach to it.
    ''' </summary>
    Friend WithEvents mnuPostDeferredRevenueRecognitionEntries As System.Windows.Forms.MenuItem
    Friend WithEvents colSalesID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colRevenueItems_DuesType As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1SalesID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1RevenueItems_DuesType As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1SalesID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1RevenueItems_DuesType As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellSummaryRow2SalesID As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow2RevenueItems_DuesType As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1SalesID As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1RevenueItems_DuesType As Xceed.Grid.SummaryCell
    ''' <summary>
    ''' The revenue group has two columns, one for its ID and one for its name, each with its own
    ''' set of four cells.
    ''' </summary>
    Friend WithEvents colRevenueGroup_RevenueGroupID As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1RevenueGroup_RevenueGroupID As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1RevenueGroup_RevenueGroupID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellSummaryRow2RevenueGroup_RevenueGroupID As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1RevenueGroup_RevenueGroupID As Xceed.Grid.SummaryCell
    Friend WithEvents colRevenueGroup_RevenueGroup As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1RevenueGroup_RevenueGroup As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1RevenueGroup_RevenueGroup As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellSummaryRow2RevenueGroup_RevenueGroup As Xceed.Grid.SummaryCell
    Friend WithEvents cellSummaryRow1RevenueGroup_RevenueGroup As Xceed.Grid.SummaryCell
End Class
