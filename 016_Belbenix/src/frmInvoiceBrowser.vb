' Declares the components of an invoice browsing form: a SQL connection, commands, a data adapter
' and a typed dataset for invoice and profile data, plus date pickers, an invoice-number list and
' an Xceed grid whose columns mirror the invoice and profile fields. The Imports lets Xceed.Grid
' types be written without qualification, although the declarations below spell out the full
' names. Each control is a Friend WithEvents field. Any part of this partial class can therefore
' attach handlers with Handles clauses, and assigning a new object to such a field moves those
' handlers to it.
Imports Xceed.Grid

Partial Public Class frmInvoiceBrowser
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Private constants are fixed and visible only inside this class. The hyphen in the e-mail
    ''' text is part of the value, so any exact comparison against these strings must match it
    ''' character for character.
    ''' </summary>
    Private Const const_PbmBothString As String = "both"
    Private Const const_PbmPrintString As String = "print"
    Private Const const_PbmEmailString As String = "e-mail"

    ''' <summary>
    ''' Held as an IContainer. In the standard Windows Forms designer pattern, non-visual components
    ''' registered here are disposed together with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' One connection object is available to the commands and adapter declared below. It does
    ''' nothing until opened, and SqlDataAdapter.Fill opens a closed connection itself and closes it
    ''' again afterwards.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents cmdSelect As System.Windows.Forms.Button
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdPreview As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Paired with dteEndDate as the two bounds of a date range. A DateTimePicker's Value includes
    ''' a time of day, so date-only comparisons need to use its Date part.
    ''' </summary>
    Friend WithEvents dteStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dteEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label


    ''' <summary>
    ''' A SqlDataAdapter's Fill appends rows to its target table, merging only when the table has a
    ''' primary key. Refilling the typed dataset below without clearing it first can therefore
    ''' repeat rows.
    ''' </summary>
    Friend WithEvents daInvoicesAndProfiles As System.Data.SqlClient.SqlDataAdapter

    Friend WithEvents SqlSelectCommand2 As System.Data.SqlClient.SqlCommand


    ''' <summary>
    ''' A typed dataset from the project's own namespace. The grid's DataBoundColumn members bind to
    ''' its columns by field name, so renaming a dataset column breaks the matching grid column.
    ''' </summary>
    Friend WithEvents DsInvoicesAndProfiles1 As Belbenix.dsInvoicesAndProfiles
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Together with txtInvoiceNum, cmdRemove and cmdAdd, this list forms an entry group for
    ''' invoice numbers. ListBox.Items accepts duplicate entries, so any uniqueness must be enforced
    ''' by the code that adds them.
    ''' </summary>
    Friend WithEvents lstInvoiceNumbers As System.Windows.Forms.ListBox
    Friend WithEvents txtInvoiceNum As System.Windows.Forms.TextBox
    Friend WithEvents cmdRemove As System.Windows.Forms.Button
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    ''' <summary>
    ''' The grid is built from three pieces: GroupByRow1, where users drop column headers to group
    ''' by them; ColumnManagerRow1, the header row; and dataRowTemplate1, the template from which
    ''' each displayed data row is created.
    ''' </summary>
    Friend WithEvents dgInvoices As Xceed.Grid.GridControl
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    ''' <summary>
    ''' Shortcut menu holding MenuItem1. It only appears on a control whose ContextMenu property is
    ''' set to it.
    ''' </summary>
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Each data field gets three members: a DataBoundColumn, its header cell in ColumnManagerRow1
    ''' and its cell in dataRowTemplate1. Adding, renaming or removing a column means changing all
    ''' three together.
    ''' </summary>
    Friend WithEvents colInvoiceNum As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1InvoiceNum As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1InvoiceNum As Xceed.Grid.DataCell
    Friend WithEvents colInvoiceDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1InvoiceDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1InvoiceDate As Xceed.Grid.DataCell
    ''' <summary>
    ''' Holds a monetary amount. The display format and alignment of this column come from the grid
    ''' column and its cells, not from the dataset.
    ''' </summary>
    Friend WithEvents colAmountPaid As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1AmountPaid As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1AmountPaid As Xceed.Grid.DataCell
    ''' <summary>
    ''' Binds a profile ID field. colProfileId1 below is a separate column, so two profile ID fields
    ''' can be shown side by side.
    ''' </summary>
    Friend WithEvents colProfileID As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ProfileID As Xceed.Grid.DataCell
    Friend WithEvents colBillToName As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1BillToName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1BillToName As Xceed.Grid.DataCell
    Friend WithEvents colBillToAddress1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1BillToAddress1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1BillToAddress1 As Xceed.Grid.DataCell
    Friend WithEvents colBillToAddress2 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1BillToAddress2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1BillToAddress2 As Xceed.Grid.DataCell
    Friend WithEvents colBillToCity As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1BillToCity As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1BillToCity As Xceed.Grid.DataCell
    Friend WithEvents colBillToState As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1BillToState As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1BillToState As Xceed.Grid.DataCell
    Friend WithEvents colBillToZip As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1BillToZip As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1BillToZip As Xceed.Grid.DataCell
    ''' <summary>
    ''' The ZIP extension is a separate column from colBillToZip. Code that shows a full postal code
    ''' has to join the two values, and either one may be empty.
    ''' </summary>
    Friend WithEvents colBillToZipExt As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1BillToZipExt As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1BillToZipExt As Xceed.Grid.DataCell
    Friend WithEvents colShipToName As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ShipToName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ShipToName As Xceed.Grid.DataCell
    Friend WithEvents colShipToAddress1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ShipToAddress1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ShipToAddress1 As Xceed.Grid.DataCell
    Friend WithEvents colShipToAddress2 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Batch_Creation As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Batch_Creation As Xceed.Grid.DataCell
    ''' <summary>
    ''' A batch column placed among the address columns. Its header cell and template cell follow
    ''' the same three-member pattern as every other column.
    ''' </summary>
    Friend WithEvents colBatch_Posting As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Batch_Posting As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Batch_Posting As Xceed.Grid.DataCell
    ''' <summary>
    ''' Separate from colProfileID and given a different name so that both profile ID fields can
    ''' bind without clashing.
    ''' </summary>
    Friend WithEvents colProfileId1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ProfileId1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ProfileId1 As Xceed.Grid.DataCell
    ''' <summary>
    ''' An indicator field shown next to the organisation and personal name columns that follow.
    ''' </summary>
    Friend WithEvents colOrgInd As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1OrgInd As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1OrgInd As Xceed.Grid.DataCell
    Friend WithEvents colOrgName As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1OrgName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1OrgName As Xceed.Grid.DataCell
    Friend WithEvents colFirstName As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1FirstName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1FirstName As Xceed.Grid.DataCell
    Friend WithEvents colLastName As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1LastName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1LastName As Xceed.Grid.DataCell
    Friend WithEvents colMi As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Mi As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Mi As Xceed.Grid.DataCell
    Friend WithEvents colPrefix As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Prefix As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Prefix As Xceed.Grid.DataCell
    Friend WithEvents colSuffix As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Suffix As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Suffix As Xceed.Grid.DataCell
    Friend WithEvents colTitle As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Title As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Title As Xceed.Grid.DataCell
    Friend WithEvents colDepartment As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Department As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Department As Xceed.Grid.DataCell
    ''' <summary>
    ''' An address key column, followed by the address fields themselves. The key and the visible
    ''' address parts come from the same row of the typed dataset.
    ''' </summary>
    Friend WithEvents colAddressId As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1AddressId As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1AddressId As Xceed.Grid.DataCell
    Friend WithEvents colAddress1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Address1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Address1 As Xceed.Grid.DataCell
    Friend WithEvents colAddress2 As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Address2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Address2 As Xceed.Grid.DataCell
    Friend WithEvents colCity As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1City As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1City As Xceed.Grid.DataCell
    Friend WithEvents colState As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1State As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1State As Xceed.Grid.DataCell
    Friend WithEvents colZip As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Zip As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Zip As Xceed.Grid.DataCell
    Friend WithEvents colZipExt As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ZipExt As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ZipExt As Xceed.Grid.DataCell
    Friend WithEvents colCounty As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1County As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1County As Xceed.Grid.DataCell
    Friend WithEvents colCountry As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Country As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Country As Xceed.Grid.DataCell
    ''' <summary>
    ''' Work, default, home and cell phone numbers each get their own column. Showing one preferred
    ''' number means choosing among these per row.
    ''' </summary>
    Friend WithEvents colWorkPhone As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1WorkPhone As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1WorkPhone As Xceed.Grid.DataCell
    Friend WithEvents colPhoneDefault As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1PhoneDefault As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1PhoneDefault As Xceed.Grid.DataCell
    Friend WithEvents colHomePhone As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1HomePhone As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1HomePhone As Xceed.Grid.DataCell
    Friend WithEvents colCellPhone As Xceed.Grid.DataBoundColumn
    ''' <summary>
    ''' Header cell for the cell phone column in ColumnManagerRow1. Like the other header cells, its
    ''' caption is separate from the dataset's column name.
    ''' </summary>
    Friend WithEvents cellColumnManagerRow1CellPhone As Xceed.Grid.ColumnManagerCell
End Class
