''' <summary>
''' Declares the window class, with no members or handlers of its own.
''' </summary>
Public Class MessageWindow

End Class
