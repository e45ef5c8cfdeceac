' Declares the controls and data-access components of a credit card payments form as Friend
' WithEvents fields, so handlers in the class can attach to their events with Handles clauses. The
' form inherits Belbenix.WC_WindowsForm and holds an Xceed grid, a SqlDataAdapter with its
' SqlConnection, two date pickers, preview and Excel export buttons, and a two-item context menu.
' The grid's columns are described twice: once as header cells in the column manager row, and once
' as data cells in the template row. Option Strict On rejects implicit narrowing conversions and
' late binding, so values read from grid cells or data rows need explicit casts.
Option Strict On
Option Explicit On

Imports Xceed.Grid
Imports Belbenix.LinkDataView
Imports System.Data.SqlClient
Imports System.Data
Imports Belbenix.OutputBox
Imports Xceed.Grid.Printing

Imports Xceed.Grid.Persistence
Imports Xceed.Grid.Export
Imports Xceed.Grid.Print
Imports System.Drawing.Printing

Imports Belbenix.Globals
Imports BelreNo
Imports System.Web.Security
Imports Microsoft.Dynamics.GP.eConnect
Imports Microsoft.Dynamics.GP.eConnect.MiscRoutines

Partial Public Class frmCreditCardPayments
	Inherits Belbenix.WC_WindowsForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new object to one detaches its
    ''' Handles-bound handlers from the old object and attaches them to the new one.
    ''' </summary>
    Friend WithEvents GroupByRow1 As Xceed.Grid.GroupByRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    ''' <summary>
    ''' Xceed builds each displayed data row from this template row, so a data cell declared here
    ''' sets how that column looks and behaves in every row.
    ''' </summary>
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    ''' <summary>
    ''' The adapter and connection are separate fields, so the connection the adapter's commands use
    ''' is set through the adapter's command objects, not here.
    ''' </summary>
    Friend WithEvents daCCPayment As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    ''' <summary>
    ''' Each grid column has a matching pair of fields: a ColumnManagerCell for its header and a
    ''' DataCell in the template row, both named by the column suffix. Renaming or removing a column
    ''' means changing both fields of the pair.
    ''' </summary>
    Friend WithEvents cellColumnManagerRow1ASF As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ASF As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1CC_PaymentID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1CC_PaymentID As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1ProfileID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ProfileID As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1PaymentHeaderID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1PaymentHeaderID As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1PaymentDate As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1PaymentDate As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Amount As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Amount As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1CardType As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1CardType As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1CardNum As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1CardNum As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1NameOnCard As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1NameOnCard As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Address1 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Address1 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Address2 As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Address2 As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1City As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1City As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1State As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1State As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Zip As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Zip As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1ZipExt As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ZipExt As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1PIN As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1PIN As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1PhoneNum As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1PhoneNum As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1ValidThrough As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ValidThrough As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1Notes As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Notes As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1DateCreated As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1DateCreated As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1DateChanged As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1DateChanged As Xceed.Grid.DataCell
    Friend WithEvents cellColumnManagerRow1ChangedBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1ChangedBy As Xceed.Grid.DataCell
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' These two pickers are separate controls with no enforced ordering, so nothing in these
    ''' declarations keeps the start date on or before the end date.
    ''' </summary>
    Friend WithEvents dteStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dteEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdPreview As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' ContextMenu and MenuItem are the older Windows Forms menu classes, not ContextMenuStrip.
    ''' </summary>
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents dgCCPayments As Xceed.Grid.GridControl
    ''' <summary>
    ''' Country, TransactionResult and Processed still follow the header-cell and data-cell pairing;
    ''' they are simply declared as a block instead of side by side.
    ''' </summary>
    Friend WithEvents cellColumnManagerRow1Country As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1TransactionResult As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1Processed As Xceed.Grid.ColumnManagerCell
    Friend WithEvents celldataRowTemplate1Country As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1TransactionResult As Xceed.Grid.DataCell
    Friend WithEvents celldataRowTemplate1Processed As Xceed.Grid.DataCell
    ''' <summary>
    ''' As a WithEvents field, this button's Click event can be bound through a Handles clause like
    ''' the other buttons.
    ''' </summary>
    Friend WithEvents cmdExcelExport As System.Windows.Forms.Button

End Class
