' Holds the shared state of an invoice form: its line item table, invoice and line item numbers,
' profile and pledge identifiers, flags that steer event handling, a background worker for saving
' a new invoice with its line items, a tooltip, and the text of a Date Due warning. The
' constructor builds the controls. Dispose releases the component container before the base form
' cleans up.
Imports Belbenix.Web_Objects
Imports BelreNo
Imports TeltaTia
Imports TelviTo

Partial Public Class frmInvoicesMain
    Inherits WC_WindowsForm

    'Used to see if we have initialized the form, used in managing flow control based events
    Friend mbol_InitialLoadComplete As Boolean = False
    ''' <summary>
    ''' Starts as an empty table rather than Nothing.
    ''' </summary>
    Friend mtbl_InvoiceLineItems As dsInvoiceLineItem.InvoiceLineItemDataTable = New dsInvoiceLineItem.InvoiceLineItemDataTable
    Friend mint_InvoiceNum As Integer = 0
    Friend mint_InvoiceLineItemNum As Integer = 0
    Friend mbol_AddTaxLineItem As Boolean = False
    Friend mbol_IsActiveForm As Boolean = True

    Friend mint_CommunicateWithProfileID As Integer = 0
    Public mstr_Attention As String = ""
    Public mbol_DoNotGetProfileData As Boolean = False

    'Donations
    Friend mint_PledgeID As Integer = 0

    ''' <summary>
    ''' Declared WithEvents so that Handles clauses can bind to its work and completion events.
    ''' </summary>
    Private WithEvents bw_SaveNewInvoiceAndLineItems As System.ComponentModel.BackgroundWorker = New System.ComponentModel.BackgroundWorker

    Private m_ToolTip As ToolTip = New ToolTip

    'Invoice Apply Date Warnings
    Friend mstr_ApplyDateWarning As String = "The attempted changes will set the Date Due of the Invoice to be before the Apply Dates on the following Invoice Line Item(s):" + vbCrLf + vbCrLf
    ''' <summary>
    ''' Follows the warning text, and its three choices correspond to Yes, No and Cancel answers.
    ''' </summary>
    Friend mstr_ApplyDateOptions As String = "This can cause revenue recognition issues when recognizing payments applied to this invoice." + vbCrLf + vbCrLf +
                                             "Would you like to automatically correct this issue?" + vbCrLf + vbCrLf +
                                             "Click ""Yes"" to set the Date Due to the earliest Line Item Apply Date." + vbCrLf +
                                             "Click ""No"" to proceed with the currently set dates." + vbCrLf +
                                             "Click ""Cancel"" to return without saving."

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose, not during finalization, while the
        ' base call runs in both cases.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Public WithEvents txtProfileID As System.Windows.Forms.TextBox
    Public WithEvents txtSQLText As System.Windows.Forms.TextBox
End Class
