' Holds a form's optional revenue items, settings, and two invoice instances, and releases
' designer components when disposed.
Imports TeltaTia
Imports WelviNo
Imports System
Imports BelreNo
Imports SyvaLio
Imports ElsaRo

Partial Public Class frmOptionaRevItemModifyInvoice
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    'Invoice, Proposed Invoice
    Private mlst_OptionalRevItems As New List(Of WC_OptionalRevenueItem)
    Private mlst_Settings As New List(Of WC_OptionalRevenueItemSetting)
    Private mobj_Invoice As New WC_Invoice
    Private mobj_ProposedInvoice As New WC_Invoice
    Private mobj_WebClient As New WebAPIClient
    ''' <summary>
    ''' Starts False, so payments stay excluded unless something sets it.
    ''' </summary>
    Private mbol_IncludePaymentsInModification As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit disposal, not finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally, so base cleanup runs even if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
