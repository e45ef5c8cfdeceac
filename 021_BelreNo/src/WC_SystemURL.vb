''' <summary>
''' Adds nothing of its own; every member comes from WC_SystemURLManager.
''' </summary>
Public Class WC_SystemURL
    Inherits WC_SystemURLManager


End Class
