''' <summary>
''' WPF CheckBox subtype that adds no members or behavior of its own.
''' </summary>
Public Class WC_CheckBox
    Inherits Windows.Controls.CheckBox

    Public Sub New()
        MyBase.New()
    End Sub

End Class
