' Declares fields for a Windows form that derives from WC_WindowsForm: Xceed grid column-manager
' cells, a typed dataset, and private tables, lists, a flag and a mode value that hold the form's
' state.
Imports Belbenix.clsUtilities
Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmInvoiceAddTax
    Inherits Belbenix.WC_WindowsForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers attach to these grid header cells through Handles clauses.
    ''' </summary>
    Friend WithEvents cellColumnManagerRow1Batch_Posting As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1PostedBy As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1SalesID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents cellColumnManagerRow1TaxAppliedToLineItemID As Xceed.Grid.ColumnManagerCell
    Friend WithEvents DsInvoiceLineItem3 As Belbenix.dsInvoiceLineItem

#Region " Private Member Variables "

    ''' <summary>
    ''' Each of these fields starts as Nothing, False or zero, so the DataTables and ArrayLists must
    ''' be created before they are used.
    ''' </summary>
    Private mdt_RevenueItems As DataTable
    Private mdt_TaxableRevenueItems As DataTable
    Private mdt_TaxRevenueItems As DataTable
    Private mbol_InitialLoad As Boolean
    Private mint_AccountingPackageID As Integer
    Private mary_TaxableRevenueItems As ArrayList
    Private mobj_InvoiceAddTaxMode As EnumInvoiceAddTaxMode
    Private mdt_TaxAndTaxableRevenueItems As DataTable
    Private mary_TaxableLineItems As ArrayList

#End Region

End Class
