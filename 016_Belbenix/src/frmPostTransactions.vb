' Declares the controls and data components of a Windows Form derived from WC_WindowsForm. These
' include a SQL connection, a data adapter and a typed dataset, two date pickers and a refresh
' button. There are also two Xceed grids with their rows, columns and cells, two context menus,
' and three total text boxes. Every field is Friend WithEvents, so any declaration of this partial
' class can attach handlers to it with Handles clauses. The code here holds only references and
' runs no logic.
Imports System.Data.SqlClient
Imports Belbenix.Support
Imports Belbenix.clsVelocityData
Imports Belbenix.clsConstantContact
Imports System.Runtime.InteropServices.Marshal
Imports Xceed.Grid.Editors
Imports Xceed.Grid
Partial Public Class frmPostTransactions : Inherits WC_WindowsForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' The SqlDataAdapter moves rows between the database and DataSet tables through its commands,
    ''' and it raises events such as RowUpdated that WithEvents lets this class handle.
    ''' </summary>
    Friend WithEvents daTransactions As System.Data.SqlClient.SqlDataAdapter
    ''' <summary>
    ''' This typed dataset, of type Belbenix.dsTransactions, is where an adapter Fill places rows,
    ''' and its tables give the DataBoundColumns below their field names.
    ''' </summary>
    Friend WithEvents DsTransactions1 As Belbenix.dsTransactions
    ''' <summary>
    ''' The adapter's commands open this connection when they run unless it is already open.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    ''' <summary>
    ''' The start and end pickers are separate controls, so no code here makes the start date fall
    ''' on or before the end date.
    ''' </summary>
    Friend WithEvents dteTranStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dteTranEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdRefresh As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' An Xceed grid draws group-by headers, column headers and data rows from these row objects,
    ''' and the data rows are built from the template row's cells.
    ''' </summary>
    Friend WithEvents GroupByRow2 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each of Column1 through Column3 is paired with one ColumnManagerCell for its header and one
    ''' DataCell in dataRowTemplate2, so adding or removing a column means keeping that triple in
    ''' step.
    ''' </summary>
    Friend WithEvents Column1 As Xceed.Grid.Column
    Friend WithEvents cellColumnManagerRow2Column1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate2Column1 As Xceed.Grid.DataCell
    Friend WithEvents Column2 As Xceed.Grid.Column
    Friend WithEvents cellColumnManagerRow2Column2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate2Column2 As Xceed.Grid.DataCell
    Friend WithEvents Column3 As Xceed.Grid.Column
    Friend WithEvents cellColumnManagerRow2Column3 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate2Column3 As Xceed.Grid.DataCell
    Friend WithEvents dgJournalEntries As Xceed.Grid.GridControl
    ''' <summary>
    ''' These are classic Windows Forms ContextMenu objects, which a control shows on right-click
    ''' once they are assigned to its ContextMenu property.
    ''' </summary>
    Friend WithEvents mnuJournalEntries As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuTransactions As System.Windows.Forms.ContextMenu
    ''' <summary>
    ''' The totals are plain TextBoxes, so their text is a string and must be parsed before it is
    ''' used as a number.
    ''' </summary>
    Friend WithEvents txtTotalDebits As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalCredits As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtTotalTransactions As System.Windows.Forms.TextBox
    Friend WithEvents dgTransactions As Xceed.Grid.GridControl
    ''' <summary>
    ''' A DataBoundColumn takes its values from the grid's data source by field name, so renaming a
    ''' dataset column breaks that binding.
    ''' </summary>
    Friend WithEvents colTranType As Xceed.Grid.DataBoundColumn
    Friend WithEvents colTranID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colInvoiceNum As Xceed.Grid.DataBoundColumn
    Friend WithEvents colApplyDate1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colTranAmount As Xceed.Grid.DataBoundColumn
    Friend WithEvents colTranCode As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCheckNum1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colRefno1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAccountNum As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDebitAccount As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCreditAccount As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDescr As Xceed.Grid.DataBoundColumn
    Friend WithEvents colPosted1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDatePosted1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colChangedBy1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colBatch_Creation1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colBatch_Posting1 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colServicePeriod_StartPeriod As Xceed.Grid.DataBoundColumn
    Friend WithEvents colServicePeriod_EndPeriod As Xceed.Grid.DataBoundColumn
    Friend WithEvents colInvoiceAmt As Xceed.Grid.DataBoundColumn
    Friend WithEvents colInvoicePaidAmount As Xceed.Grid.DataBoundColumn
    Friend WithEvents colSalesPerson As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCommissionPercent As Xceed.Grid.DataBoundColumn
    Friend WithEvents colCommissionAmount As Xceed.Grid.DataBoundColumn
    Friend WithEvents colPaymentHeaderID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colNotes3 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAdjustedLineItemAmountDue As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAdjustedLineItemAmount As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAdjustedLineItemPaymentAmount As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateDue As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateCreated10 As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateChanged10 As Xceed.Grid.DataBoundColumn
    ''' <summary>
    ''' This template row holds one DataCell per bound column. DataCell1 sits where the apply-date
    ''' cell would fall but does not follow the naming pattern of the others.
    ''' </summary>
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents celldataRowTemplate1TranType As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1TranID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1InvoiceNum As Xceed.Grid.DataCell
    Friend WithEvents DataCell1 As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1TranAmount As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1TranCode As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1CheckNum As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Refno As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1AccountNum As Xceed.Grid.DataCell

End Class
