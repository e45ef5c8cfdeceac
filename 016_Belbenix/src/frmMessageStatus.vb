' Sets up a form on the shared Belbenix base form and releases its designer components when
' disposed.
Partial Public Class frmMessageStatus
    Inherits Belbenix.WC_WindowsForm

    Public Sub New()
        ' Cleared first, so the flag is already false while InitializeComponent runs.
        mbol_IntialLoadDone = False
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
