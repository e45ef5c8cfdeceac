''' <summary>
''' WPF ContextMenu subtype that adds no members or behavior of its own.
''' </summary>
Public Class WC_ContextMenu
    Inherits Windows.Controls.ContextMenu

    Public Sub New()
        MyBase.New()
    End Sub

End Class
