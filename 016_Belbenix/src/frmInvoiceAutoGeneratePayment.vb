' Declares the form's designer-managed controls (grid column header cells, a payment source combo
' box, date pickers, list boxes, a SQL data adapter with separate command objects and a typed
' dataset) plus a few private state fields.
Imports Xceed.Grid
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmInvoiceAutoGeneratePayment
    Inherits WC_WindowsForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class handle events of these grid header cells through
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents cellColumnManagerRow1AssignedTo As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1BillManually As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1PreferredPaymentMethod As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1CreditRating As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1DBA As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1CollectionRepName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1RevenueItem As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1MemberSince As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1SoldByName As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1InvoiceAnchorMonth As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1ProfileDuesAnchorMonth As Xceed.Grid.ColumnManagerCell
    Friend WithEvents ddPaymentSource As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents dteApplyDate As DateTimePicker
    Friend WithEvents Label4 As Label
    Friend WithEvents dtePaymentDate As Windows.Forms.DateTimePicker
    ''' <summary>
    ''' The adapter and the four SqlCommand fields below are declared separately.
    ''' </summary>
    Friend WithEvents daInvoiceLineItem As SqlClient.SqlDataAdapter
    Friend WithEvents SqlDeleteCommand2 As SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand2 As SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand1 As SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand2 As SqlClient.SqlCommand
    Friend WithEvents DsInvoiceLineItem1 As dsInvoiceLineItem
    Friend WithEvents Label5 As Label
    Friend WithEvents lstAccountingPackage As ListBox
    Friend WithEvents chklstPaymentType As CheckedListBox

    Private mint_PaymentHeaderID As Integer
    ''' <summary>
    ''' Declared without New, so it is Nothing until something assigns it and must be checked or set
    ''' before use.
    ''' </summary>
    Private mary_AccountingPackageIDs As ArrayList
    ''' <summary>
    ''' Like the other Boolean flags here, it starts False until assigned.
    ''' </summary>
    Private mbol_InitialLoad As Boolean
    ''' <summary>
    ''' Created with New when the form is constructed, so it starts as an empty table rather than
    ''' Nothing.
    ''' </summary>
    Private mdt_PaymentTypes As New DataTable
    Private mbol_InitialLoop As Boolean
    Private mbol_IncludeNone As Boolean

End Class
