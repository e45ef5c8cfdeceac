' Holds, as one part of a partial form class that inherits WC_WindowsForm, the designer-declared
' Xceed grid parts for four grid layouts. Each layout pairs one DataBoundColumn per bound field
' with one DataCell per column in a data row and one ColumnManagerCell per column in a header row.
' The three sets in each layout match one to one by field name. Every grid field is Friend
' WithEvents, so code anywhere in the assembly can reach it, and methods can catch its events
' through Handles clauses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmWebContentMain
    Inherits WC_WindowsForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' First layout has four columns, followed by their matching data cells and header cells. The
    ''' numeric suffixes differ between the column, data-cell and header-cell names, so pair the
    ''' three kinds by the field part of the name, not by the number.
    ''' </summary>
    Friend WithEvents colID5 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colContentID5 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colParameterName2 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colParameterValues1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate3ID1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3ContentID1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3ParameterName1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate3ParameterValues1 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow3ID1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3ContentID1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3ParameterName1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow3ParameterValues1 As Xceed.Grid.ColumnManagerCell
    ''' <summary>
    ''' Second layout has seven columns. Its data cells belong to a row named DataRow1 rather than a
    ''' row template, and its header cells to ColumnManagerRow4.
    ''' </summary>
    Friend WithEvents colID6 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colContentID6 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colParameterName3 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colParameterDescr1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDataType1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colPickListItems1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colPickListSQL1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellDataRow1ID1 As Xceed.Grid.DataCell
    Friend WithEvents cellDataRow1ContentID1 As Xceed.Grid.DataCell
    Friend WithEvents cellDataRow1ParameterName1 As Xceed.Grid.DataCell
    Friend WithEvents cellDataRow1ParameterDescr1 As Xceed.Grid.DataCell
    Friend WithEvents cellDataRow1DataType1 As Xceed.Grid.DataCell
    Friend WithEvents cellDataRow1PickListItems1 As Xceed.Grid.DataCell
    Friend WithEvents cellDataRow1PickListSQL1 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow4ID1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow4ContentID1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow4ParameterName1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow4ParameterDescr1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow4DataType1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow4PickListItems1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow4PickListSQL1 As Xceed.Grid.ColumnManagerCell
    ''' <summary>
    ''' Third layout has three columns. colID7 pairs with celldataRowTemplate1ID2 and
    ''' cellColumnManagerRow1ID2, which shows again that the numbers in these names do not line up
    ''' across kinds.
    ''' </summary>
    Friend WithEvents colID7 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colContentID7 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAffCode2 As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate1ID2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ContentID2 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1AffCode2 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1ID2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ContentID2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1AffCode2 As Xceed.Grid.ColumnManagerCell
    ''' <summary>
    ''' Fourth layout has five columns. Each column has exactly one DataCell in celldataRowTemplate2
    ''' and one ColumnManagerCell in cellColumnManagerRow2 naming the same field.
    ''' </summary>
    Friend WithEvents colID8 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colContentID8 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colProfileID1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateAndTime1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colReportName1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents celldataRowTemplate2ID1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2ContentID1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2ProfileID1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2DateAndTime1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate2ReportName1 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow2ID1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2ContentID1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2ProfileID1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2DateAndTime1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow2ReportName1 As Xceed.Grid.ColumnManagerCell

End Class
