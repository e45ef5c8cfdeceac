''' <summary>
''' WPF ComboBox subtype that adds no members or behavior of its own.
''' </summary>
Public Class WC_ComboBox
    Inherits Windows.Controls.ComboBox

    Public Sub New()
        MyBase.New()
    End Sub

End Class
