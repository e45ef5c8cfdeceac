Imports System.Data.SqlClient
Imports Xceed.Grid


Partial Public Class frmOverPayDialog
    Inherits WC_WindowsForm
    ''' <summary>
    ''' The control fields below stay Nothing until InitializeComponent assigns them, so any setup
    ''' that touches a control must come after that call.
    ''' </summary>
    Public Sub New()
        MyBase.New

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub
    Public mint_InvoiceNum As System.Int32 = 0
    ''' <summary>
    ''' Decimal keeps money amounts exact, so a surplus such as 0.10 does not pick up binary
    ''' rounding error.
    ''' </summary>
    Public mdec_UnappliedAmount As Decimal = 0

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False the call comes from the finalizer, and other managed objects may
        ' already be finalized, so the component container is released only on the explicit
        ' Dispose path.
        If disposing Then
            ' components stays Nothing when the form holds no designer components, so it is
            ' checked before use.
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        ' The base class is called on both paths so the form's own window handle and child
        ' controls are still released.
        MyBase.Dispose(disposing)
    End Sub
End Class
