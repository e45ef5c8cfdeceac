' Declares the designer-managed parts of a budget form built on WC_WindowsForm: Xceed grid header
' and row-template cells, data-bound grid columns, a context menu with three items, and one
' integer field. Because the fields are declared WithEvents, methods elsewhere in the class can
' attach to their events through Handles clauses. Being Friend, they can also be reached from
' other code in the same assembly.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmBudget
    Inherits WC_WindowsForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The cells come in pairs per field: a ColumnManagerCell for the header row and a DataCell in
    ''' the data row template. The pairs cover UserNum through BudgetTypeName. BudgetID,
    ''' BudgetTypeID and Descr have columns below but no cell pair here.
    ''' </summary>
    Friend WithEvents cellColumnManagerRow1UserNum1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1UserNum1 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1UserName1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1UserName1 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1ItemNum1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ItemNum1 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1ItemName1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ItemName1 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1ProfileID1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ProfileID1 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1ProfileName1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ProfileName1 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Month1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Month1 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Year1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Year1 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Quota1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Quota1 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Target1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Target1 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Actual1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Actual1 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1DateCreated1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1DateCreated1 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1DateChanged1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1DateChanged1 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1ChangedBy1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ChangedBy1 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1BudgetTypeName1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1BudgetTypeName1 As Xceed.Grid.DataCell
    ''' <summary>
    ''' There is one DataBoundColumn per field shown in the grid. A renamed field needs this column,
    ''' and any header and template cell pair above, changed together.
    ''' </summary>
    Friend WithEvents colBudgetID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colBudgetTypeID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDescr As Xceed.Grid.DataBoundColumn
    Friend WithEvents colUserNum As Xceed.Grid.DataBoundColumn
    Friend WithEvents colUserName As Xceed.Grid.DataBoundColumn
    Friend WithEvents colItemNum As Xceed.Grid.DataBoundColumn
    Friend WithEvents colItemName As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProfileID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProfileName As Xceed.Grid.DataBoundColumn
    Friend WithEvents colMonth As Xceed.Grid.DataBoundColumn
    Friend WithEvents colYear As Xceed.Grid.DataBoundColumn
    Friend WithEvents colQuota As Xceed.Grid.DataBoundColumn
    Friend WithEvents colTarget As Xceed.Grid.DataBoundColumn
    Friend WithEvents colActual As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateCreated As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateChanged As Xceed.Grid.DataBoundColumn
    Friend WithEvents colChangedBy As Xceed.Grid.DataBoundColumn
    Friend WithEvents colBudgetTypeName As Xceed.Grid.DataBoundColumn
    ''' <summary>
    ''' This uses the older Windows Forms ContextMenu with MenuItem entries, not ContextMenuStrip.
    ''' Handlers written for these items must use the MenuItem types.
    ''' </summary>
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem

    ''' <summary>
    ''' A class-level Dim is Private and starts at 0. Nothing in this part of the class reads or
    ''' writes it.
    ''' </summary>
    Dim mint_ActiveDataGridRow As Integer

End Class
