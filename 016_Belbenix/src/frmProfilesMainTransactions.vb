' Declares part of a form class derived from WC_WindowsForm: its action combo box, label,
' transaction menu items and link labels, three fixed text constants and two private state fields,
' with the controls declared WithEvents so Handles clauses in the class can attach their event
' handlers.
Imports System.Web
Imports Telerik.Windows.Controls.Input
Imports Belbenix.WC_GlobalFunctions
Imports Belbenix.frmAccountingPackageCache
Imports Belbenix.QuickFunctionsModule
Imports Belbenix.QuickFunctionsModule.GlobalQuickFunctions
Imports Belbenix.g_DSTransactions
Imports Belbenix.WC_Communication
Imports Dundas.Charting.WinControl.DataManipulator
Imports Belbenix.WC_FileAccess
Imports Belbenix.g_DeshadProfile
Imports Xceed.Grid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmProfilesMainTransactions
    Inherits WC_WindowsForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these are WithEvents fields, assigning a new control instance to one moves any
    ''' Handles-bound event handlers to the new instance automatically.
    ''' </summary>
    Friend WithEvents ddAction As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents mnuTranRefundCreditCard As MenuItem
    Friend WithEvents mnuTranIPPrintInvoice As MenuItem
    Friend WithEvents mnuTranIPPrintInvoicePM As MenuItem
    Friend WithEvents mnuTranAdjViewInvoice As MenuItem
    Friend WithEvents mnuTranAdjPrintInvoice As MenuItem
    Friend WithEvents mnuTranAdjPrintInvoicePM As MenuItem
    Friend WithEvents mnuTranUPApplyPaymentToInvoice As MenuItem
    Friend WithEvents mnuSendReceipt As MenuItem
    Friend WithEvents lnkNewInvoice As LinkLabel
    Friend WithEvents lnkNewPayment As LinkLabel
    Friend WithEvents lnkManageTransactions As LinkLabel


    Private Const const_PbmBothString As String = "both"
    Private Const const_PbmPrintString As String = "print"
    Private Const const_PbmEmailString As String = "e-mail"


    ''' <summary>
    ''' Until assigned, this holds 0 and the Boolean below holds False, so the transaction menu
    ''' starts out as not read-only.
    ''' </summary>
    Private mint_ProfileID As Integer
    Private mbol_TransactionMenuIsReadOnly As Boolean

End Class
