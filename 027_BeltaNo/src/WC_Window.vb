''' <summary>
''' Base window of the program's windows and dialogs; adds no members to Window.
''' </summary>
Public Class WC_Window
    Inherits System.Windows.Window

End Class
