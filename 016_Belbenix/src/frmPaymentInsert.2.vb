' Declares fields, the constructor and disposal for one part of the partial frmPaymentInsert form,
' which inherits WC_WindowsForm; every field starts at False, zero or an empty string before
' construction finishes.
Imports Belbenix.clsCustomerMaintenance
Imports System.Data.SqlClient
Imports WelviNo
Imports ElsaRo.MUP_PaymentInsert
Imports Belbenix.BrightEarthDataAccessor
Imports BelreNo
Imports TeltaTia
Imports Xceed.Grid
Imports TelviTo
Imports ElsaRo

Partial Public Class frmPaymentInsert
#Region "Variables"
    Inherits WC_WindowsForm
    Private mbol_CreateFromUnappliedPayment As Boolean = False
    Private mint_OpenPaymentsForInvoiceNumber As Integer = 0
    Private mbol_CloseAfterSave As Boolean = False

    Private mint_SavedPaymentHeaderID As Integer = 0
    Private mbol_AlreadyAskedToApplyUnappliedPayment As Boolean = False
    Private mbol_IsActiveForm As Boolean = True
    Private mbol_AlreadyAdjustedOptionalItems As Boolean = False

    Private mdbl_Amount As Double = 0
    ''' <summary>
    ''' These fields start as empty strings rather than Nothing, so string operations on them need
    ''' no null check.
    ''' </summary>
    Private mstr_CCNameOnCard As String = ""
    Private mstr_CCAddress1 As String = ""
    Private mstr_CCAddress2 As String = ""
    Private mstr_CCCity As String = ""
    Private mstr_CCState As String = ""
    Private mstr_CCZip As String = ""
    Private mstr_CCCardNumber As String = ""
    Private mstr_CCSecurityCode As String = ""
    Private mstr_CCValidThruMonth As String = ""
    Private mstr_CCValidThruYear As String = ""
    Private mstr_CCTypeOfCard As String = ""

    Private mlst_InvoiceModificationOptionalRevenueItems As New List(Of WC_OptionalRevenueItem)
    ''' <summary>
    ''' Created with each form instance, so every open form has its own client.
    ''' </summary>
    Private mobj_WebClient As New SyvaLio.WebAPIClient

#End Region

    ''' <summary>
    ''' InitializeComponent runs first so designer-built controls exist before other code touches
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Child components are released only when disposing is True, while the base cleanup always
        ' runs.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in this partial class bind to this TextBox's
    ''' events.
    ''' </summary>
    Public WithEvents txtProfileID As System.Windows.Forms.TextBox

#Region "Methods"
#End Region
#Region "Events"
#End Region
End Class
