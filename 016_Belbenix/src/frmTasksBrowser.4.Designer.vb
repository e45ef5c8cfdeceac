Partial Class frmTasksBrowser
    Inherits WC_WindowsForm

End Class
