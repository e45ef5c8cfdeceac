''' <summary>
''' WPF MenuItem subtype that adds no members or behavior of its own.
''' </summary>
Public Class WC_ContextMenuItem
    Inherits Windows.Controls.MenuItem

    Public Sub New()
        MyBase.New()
    End Sub

End Class
