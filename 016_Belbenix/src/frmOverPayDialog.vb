' Declares the controls and data components of a dialog form built on WC_WindowsForm. It has four
' radio buttons, select, cancel and add-line-item buttons, group boxes, text boxes, date pickers
' and combo boxes, and an Xceed grid whose columns are bound one by one to line-item fields. Three
' SQL data adapters are paired with typed pick-list datasets. Every control and component field is
' Friend WithEvents, so handlers in any part of this partial class can attach with Handles
' clauses, and assigning a new instance to a field moves those handlers to it. Besides the
' controls, the class keeps one private payment header reference.
Partial Public Class frmOverPayDialog
    Inherits WC_WindowsForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Windows Forms makes radio buttons exclusive only within the container that holds them, so
    ''' which of these four options exclude each other depends on which GroupBox or form each is
    ''' added to.
    ''' </summary>
    Friend WithEvents rdoUnappliedPayment As System.Windows.Forms.RadioButton
    Friend WithEvents cmdSelect As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoLineItem As System.Windows.Forms.RadioButton
    Friend WithEvents rdoInvoice As System.Windows.Forms.RadioButton
    Friend WithEvents rdoFix As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblAmountRemaining As System.Windows.Forms.Label
    Friend WithEvents grpInvoice As System.Windows.Forms.GroupBox
    Friend WithEvents grpUnappliedPayment As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The typed dataset gives strongly typed tables and rows for the payment type list, and
    ''' daPaymentTypePickList fills it. Each pick list follows the same dataset-and-adapter pairing.
    ''' </summary>
    Friend WithEvents DsPaymentTypePickList1 As dsPaymentTypePickList
    Friend WithEvents daPaymentTypePickList As System.Data.SqlClient.SqlDataAdapter
    ''' <summary>
    ''' The numbered SqlCommand fields are the select, insert, update and delete slots a
    ''' SqlDataAdapter can hold. Their number suffixes do not show which adapter owns each one, so
    ''' check the adapter's command properties before editing one.
    ''' </summary>
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' When a SqlDataAdapter fills a table and finds its connection closed, it opens the connection
    ''' and closes it again afterwards, so the fills do not need a connection that is already open.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents ddPaymentType As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ddItemName As System.Windows.Forms.ComboBox
    Friend WithEvents dteStartPeriod As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents dteEndPeriod As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label14 As System.Windows.Forms.Label
    ''' <summary>
    ''' These are plain TextBoxes, so the amount and percent arrive as text. Parse them before any
    ''' arithmetic, and expect empty or non-numeric input.
    ''' </summary>
    Friend WithEvents txtCommissionAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtCommissionPercent As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ddSoldBy As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents daUserPickList As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlDeleteCommand12 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand21 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand25 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand12 As System.Data.SqlClient.SqlCommand
    Friend WithEvents daRevenueItemPickList As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlCommand3 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlCommand4 As System.Data.SqlClient.SqlCommand
    Friend WithEvents DsRevenueItemPickList1 As dsRevenueItemPickList
    Friend WithEvents DsUserPickList1 As dsUserPickList
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' The grid builds each displayed row from dataRowTemplate1, so cell settings made on the
    ''' template apply to every data row. ColumnManagerRow1 is the header row of column captions.
    ''' </summary>
    Friend WithEvents dgLineItems As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents cmdAddLineItem As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    ''' <summary>
    ''' The amount is free text like the commission fields, so it must also be parsed and
    ''' range-checked before it is used as money.
    ''' </summary>
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each DataBoundColumn binds one field of the grid's data source by name, so renaming a column
    ''' in the source data breaks that binding.
    ''' </summary>
    Friend WithEvents colItemName As Xceed.Grid.DataBoundColumn
    Friend WithEvents colUsername As Xceed.Grid.DataBoundColumn
    Friend WithEvents colLineItemID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colInvoiceNum As Xceed.Grid.DataBoundColumn
    Friend WithEvents colItem As Xceed.Grid.DataBoundColumn
    Friend WithEvents colItemNum As Xceed.Grid.DataBoundColumn
    Friend WithEvents colUnitPrice As Xceed.Grid.DataBoundColumn
    Friend WithEvents colQuantity As Xceed.Grid.DataBoundColumn
    Friend WithEvents colBasePrice As Xceed.Grid.DataBoundColumn
    Friend WithEvents colFlatFee As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDescr As Xceed.Grid.DataBoundColumn
    Friend WithEvents colAmount As Xceed.Grid.DataBoundColumn
    Friend WithEvents colTaxable As Xceed.Grid.DataBoundColumn
    Friend WithEvents colOptions As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateCreated As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDateChanged As Xceed.Grid.DataBoundColumn
    Friend WithEvents colChangedBy As Xceed.Grid.DataBoundColumn
    Friend WithEvents coleCommerceItemID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colPosted As Xceed.Grid.DataBoundColumn
    Friend WithEvents colDatePosted As Xceed.Grid.DataBoundColumn
    Friend WithEvents colBatch_Creation As Xceed.Grid.DataBoundColumn
    Friend WithEvents colBatch_Posting As Xceed.Grid.DataBoundColumn
    Friend WithEvents colPostedBy As Xceed.Grid.DataBoundColumn
    Friend WithEvents colSalesID As Xceed.Grid.DataBoundColumn
    Friend WithEvents colTaxAppliedToLineItemID As Xceed.Grid.DataBoundColumn
    ''' <summary>
    ''' Template cells exist only for the last eight bound columns, from eCommerceItemID through
    ''' TaxAppliedToLineItemID. Per-cell events or settings can therefore be wired through these
    ''' fields only for those columns.
    ''' </summary>
    Friend WithEvents celldataRowTemplate1eCommerceItemID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Posted As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1DatePosted As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Batch_Creation As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Batch_Posting As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1PostedBy As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1SalesID As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1TaxAppliedToLineItemID As Xceed.Grid.DataCell
    ''' <summary>
    ''' These are the header cells for the same eight columns, kept as separate fields so their
    ''' captions or events can be reached directly.
    ''' </summary>
    Friend WithEvents cellColumnManagerRow1eCommerceItemID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Posted As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DatePosted As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Batch_Creation As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Batch_Posting As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1PostedBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1SalesID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1TaxAppliedToLineItemID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents txtDescr As System.Windows.Forms.TextBox

    ''' <summary>
    ''' This is the one non-control field. Because it is Private and not WithEvents, no Handles
    ''' clause can attach to events of IG_PaymentHeader, and it holds Nothing until code assigns it.
    ''' </summary>
    Private mobj_PaymentObject As IG_PaymentHeader
End Class
