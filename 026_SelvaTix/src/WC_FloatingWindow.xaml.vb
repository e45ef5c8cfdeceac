''' <summary>
''' Window type that adds nothing in code to its base window.
''' </summary>
Public Class WC_FloatingWindow
    Inherits BeltaNo.WC_Window

End Class
