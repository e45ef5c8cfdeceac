''' <summary>
''' WC_Button subtype that adds no members or behavior of its own.
''' </summary>
Public Class WC_Button_Cancel
    Inherits WC_Button

    Public Sub New()
        MyBase.New()
    End Sub

End Class
