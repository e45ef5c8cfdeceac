' Builds the form's controls on construction, and on disposal releases its component container
' before the base cleanup runs; its private fields start as an empty string, empty lists and
' False.
Imports System.ComponentModel
Imports Belbenix.ModWC_Globals
Imports Belbenix.ModServerDL

Partial Public Class frmCreditCardPayments
    Inherits WC_WindowsForm

    Private mstr_WhereStatement As String = ""
    Private mary_RefundedIDs As New ArrayList()
    Private mary_NotRefundedIDs As New ArrayList()

    Private mbol_CardsAreDecrypted As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on explicit disposal, not from the finalizer path.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
