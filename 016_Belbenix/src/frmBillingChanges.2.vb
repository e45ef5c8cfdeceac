' Builds the form through InitializeComponent and, on disposal, releases its components container
' before the base class disposes itself.
Partial Public Class frmBillingChanges
    Inherits WC_WindowsForm

    Private mbol_GettingPreviewInitialValues As Boolean = False

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose, not during finalization.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
