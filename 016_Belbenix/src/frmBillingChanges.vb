' Declares the controls and data components of a Windows form, derived from WC_WindowsForm, that
' shows billing rows in an Xceed grid. This part holds only Friend WithEvents fields and an empty
' Variables region, so construction, layout and loading of data happen in code outside these
' lines. A SQL connection, a select command, an adapter and a typed data set are declared
' alongside grid cells named after the same columns. Because every field is WithEvents, a method
' with a Handles clause binds to whichever object is currently assigned to that field.
Partial Public Class frmBillingChanges
    Inherits WC_WindowsForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Labels hold no data of their own, but renaming one breaks any code or Handles clause that
    ''' refers to it by name.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' This is the only text input declared here, and its Text is a string, so using it as an
    ''' amount means parsing it and handling empty or non-numeric input.
    ''' </summary>
    Friend WithEvents txtFixedAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' When Fill is called, a SqlDataAdapter runs its SelectCommand on that command's connection,
    ''' and it opens and closes the connection itself if the connection is closed; SqlSelectCommand1
    ''' is the only command declared here.
    ''' </summary>
    Friend WithEvents daBillingSelector As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' When Fill loads this typed data set, rows whose primary key matches an existing row refresh
    ''' that row, and other rows are appended, unless the table is cleared first.
    ''' </summary>
    Friend WithEvents DsBillingSelector1 As dsBillingSelector
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    ''' <summary>
    ''' The grid has one data row template and one column manager row. Xceed builds each displayed
    ''' data row from dataRowTemplate1, so the template's cells decide what each row shows.
    ''' </summary>
    Friend WithEvents dgBillingItems As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    ''' <summary>
    ''' Each DataCell, from ASF through FairShare, is named for a column. Rename or add these cells
    ''' whenever the DsBillingSelector1 columns change.
    ''' </summary>
    Friend WithEvents celldataRowTemplate1ASF As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ItemName As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1BillingID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ProfileID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1AnchorMonth As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1AnchorDay As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1StartingYear As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1RevenueItem As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ItemNum As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Quantity As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1UnitPrice As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1BasePrice As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1FlatFee As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1BillingCycle As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1AmountPerCycle As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1YearlyAmount As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Notes As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DateCreated As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DateChanged As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ChangedBy As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1SoldBy As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Taxable As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Descr As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Options As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Attention As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1InvoiceSeparately As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1BillManually As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ServicePeriod_StartPeriodDay As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ServicePeriod_EndPeriodDay As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1ApplyDateDay As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Inactive As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DateInactive As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1BillingExpires As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1BillingExpireDate As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Contract As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1FairShare As Xceed.Grid.DataCell
    ''' <summary>
    ''' A GroupByRow lets users drag column headers into it to group the grid's rows by those
    ''' columns.
    ''' </summary>
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    ''' <summary>
    ''' ColumnManagerCell fields are declared only for ASF through DateChanged, which is a subset of
    ''' the data cells above.
    ''' </summary>
    Friend WithEvents cellColumnManagerRow1ASF As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ItemName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1BillingID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1AnchorMonth As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1AnchorDay As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1StartingYear As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1RevenueItem As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ItemNum As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Quantity As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1UnitPrice As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1BasePrice As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1FlatFee As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1BillingCycle As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1AmountPerCycle As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1YearlyAmount As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Notes As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DateCreated As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DateChanged As Xceed.Grid.ColumnManagerCell

#Region "Variables"
#End Region
End Class
