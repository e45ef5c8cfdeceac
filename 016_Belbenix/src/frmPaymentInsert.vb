' Declares the controls of a payment entry form and marks each with WithEvents so handler methods
' can attach to its events. Text boxes, combo boxes and two date pickers take the payment's
' details. A SqlDataAdapter working over SqlConnection1 supplies a typed dataset of open invoice
' line items, and an Xceed grid shows those rows through bound columns. Option Explicit On makes
' every variable need a declaration before use.
Option Explicit On

Imports WelviNo.DataStructures
Imports TeltaTia



Partial Public Class frmPaymentInsert
    Inherits WC_WindowsForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label19 As System.Windows.Forms.Label
    ''' <summary>
    ''' The apply date has its own picker, separate from dtePaymentDate, so the two dates can
    ''' differ.
    ''' </summary>
    Friend WithEvents dteApplyDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtBatchNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    ''' <summary>
    ''' The source and type of the payment are picked from combo boxes, not typed in.
    ''' </summary>
    Friend WithEvents ddPaymentSource As System.Windows.Forms.ComboBox
    Friend WithEvents lblProfileName As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCheckNum As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtePaymentDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The amount is held as text, so it must be converted before it can be used as a number.
    ''' </summary>
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtRefno As System.Windows.Forms.TextBox
    Friend WithEvents ddPaymentType As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The adapter's commands run over a SqlConnection, which makes SqlConnection1 the link between
    ''' this adapter and the database.
    ''' </summary>
    Friend WithEvents daOpenInvoiceLineItems As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    ''' <summary>
    ''' The typed dataset holds the open invoice line items that the adapter returns.
    ''' </summary>
    Friend WithEvents DsOpenInvoiceLineItems1 As Belbenix.dsOpenInvoiceLineItems
    ''' <summary>
    ''' The column manager row is the grid's header row, and the ColumnManagerCell fields below are
    ''' its cells.
    ''' </summary>
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    ''' <summary>
    ''' Xceed grids build each displayed data row from this template row, so the DataCell fields
    ''' below are template cells that shape every row.
    ''' </summary>
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    ''' <summary>
    ''' Each bound column is declared next to its header cell and its template cell, and these are
    ''' matched by the suffix of their names.
    ''' </summary>
    Friend WithEvents colInvoiceDate As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1InvoiceDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1InvoiceDate As Xceed.Grid.DataCell
    Friend WithEvents colProfileID As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ProfileID As Xceed.Grid.DataCell
    Friend WithEvents colASF As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ASF As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ASF As Xceed.Grid.DataCell
    Friend WithEvents colItemName As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ItemName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ItemName As Xceed.Grid.DataCell
    Friend WithEvents colPaymentAmount As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1PaymentAmount As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1PaymentAmount As Xceed.Grid.DataCell
    Friend WithEvents colLineItemAdjustmentAmount As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1LineItemAdjustmentAmount As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1LineItemAdjustmentAmount As Xceed.Grid.DataCell
    ''' <summary>
    ''' The payment adjustment column sits beside the line item adjustment column, so the two kinds
    ''' of adjustment are kept in separate columns.
    ''' </summary>
    Friend WithEvents colPaymentAdjustmentAmount As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1PaymentAdjustmentAmount As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1PaymentAdjustmentAmount As Xceed.Grid.DataCell
    Friend WithEvents colAdjustedLineItemAmount As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1AdjustedLineItemAmount As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1AdjustedLineItemAmount As Xceed.Grid.DataCell
    ''' <summary>
    ''' The adjusted payment amount has its own column, next to the adjusted line item amount.
    ''' </summary>
    Friend WithEvents colAdjustedPaymentAmount As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1AdjustedPaymentAmount As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1AdjustedPaymentAmount As Xceed.Grid.DataCell
    Friend WithEvents colLineItemID As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1LineItemID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1LineItemID As Xceed.Grid.DataCell
    Friend WithEvents colInvoiceNum As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1InvoiceNum As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1InvoiceNum As Xceed.Grid.DataCell
    Friend WithEvents colItem As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1Item As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Item As Xceed.Grid.DataCell
    Friend WithEvents colItemNum As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1ItemNum As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ItemNum As Xceed.Grid.DataCell
    Friend WithEvents colUnitPrice As Xceed.Grid.DataBoundColumn
    Friend WithEvents cellColumnManagerRow1UnitPrice As Xceed.Grid.ColumnManagerCell

#Region " Windows Control Code  "


#End Region


End Class
